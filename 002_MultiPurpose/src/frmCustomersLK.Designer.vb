<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomersLK
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblSearch = New System.Windows.Forms.Label
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.dgvCustomers = New System.Windows.Forms.DataGridView
        Me.clmCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmCurrency = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmPhone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.dgvCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSearch
        '
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Location = New System.Drawing.Point(12, 15)
        Me.lblSearch.Size = New System.Drawing.Size(160, 13)
        Me.lblSearch.Text = "Customer Code or Name"
        Me.lblSearch.AutoSize = True
        '
        'txtSearch
        '
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Location = New System.Drawing.Point(180, 12)
        Me.txtSearch.Size = New System.Drawing.Size(300, 20)
        Me.txtSearch.TabIndex = 0
        '
        'dgvCustomers
        '
        Me.dgvCustomers.Name = "dgvCustomers"
        Me.dgvCustomers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmCode, Me.clmName, Me.clmCurrency, Me.clmPhone})
        Me.dgvCustomers.AllowUserToAddRows = False
        Me.dgvCustomers.AllowUserToDeleteRows = False
        Me.dgvCustomers.ReadOnly = True
        Me.dgvCustomers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCustomers.Location = New System.Drawing.Point(12, 42)
        Me.dgvCustomers.Size = New System.Drawing.Size(660, 330)
        Me.dgvCustomers.TabIndex = 1
        '
        'clmCode
        '
        Me.clmCode.Name = "clmCode"
        Me.clmCode.HeaderText = "Customer Code"
        Me.clmCode.Width = 110
        Me.clmCode.ReadOnly = True
        '
        'clmName
        '
        Me.clmName.Name = "clmName"
        Me.clmName.HeaderText = "Customer Name"
        Me.clmName.Width = 300
        Me.clmName.ReadOnly = True
        '
        'clmCurrency
        '
        Me.clmCurrency.Name = "clmCurrency"
        Me.clmCurrency.HeaderText = "Currency"
        Me.clmCurrency.Width = 80
        Me.clmCurrency.ReadOnly = True
        '
        'clmPhone
        '
        Me.clmPhone.Name = "clmPhone"
        Me.clmPhone.HeaderText = "Phone"
        Me.clmPhone.Width = 120
        Me.clmPhone.ReadOnly = True
        '
        'btnClose
        '
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Location = New System.Drawing.Point(597, 380)
        Me.btnClose.Size = New System.Drawing.Size(75, 25)
        Me.btnClose.Text = "Close"
        Me.btnClose.TabIndex = 2
        '
        'frmCustomersLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 415)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Customers Look Up"
        Me.MaximizeBox = False
        Me.Controls.Add(Me.lblSearch)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.dgvCustomers)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmCustomersLK"
        CType(Me.dgvCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents dgvCustomers As System.Windows.Forms.DataGridView
    Friend WithEvents clmCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCurrency As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPhone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
