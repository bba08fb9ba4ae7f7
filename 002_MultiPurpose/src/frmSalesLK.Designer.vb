<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalesLK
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
        Me.dgvSales = New System.Windows.Forms.DataGridView
        Me.clmVoucherNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmCustomer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.dgvSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSearch
        '
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Location = New System.Drawing.Point(12, 15)
        Me.lblSearch.Size = New System.Drawing.Size(160, 13)
        Me.lblSearch.Text = "Number, Customer or Description"
        Me.lblSearch.AutoSize = True
        '
        'txtSearch
        '
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Location = New System.Drawing.Point(190, 12)
        Me.txtSearch.Size = New System.Drawing.Size(300, 20)
        Me.txtSearch.TabIndex = 0
        '
        'dgvSales
        '
        Me.dgvSales.Name = "dgvSales"
        Me.dgvSales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmVoucherNumber, Me.clmDate, Me.clmCustomer, Me.clmDescription, Me.clmAmount})
        Me.dgvSales.AllowUserToAddRows = False
        Me.dgvSales.AllowUserToDeleteRows = False
        Me.dgvSales.ReadOnly = True
        Me.dgvSales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSales.Location = New System.Drawing.Point(12, 42)
        Me.dgvSales.Size = New System.Drawing.Size(700, 330)
        Me.dgvSales.TabIndex = 1
        '
        'clmVoucherNumber
        '
        Me.clmVoucherNumber.Name = "clmVoucherNumber"
        Me.clmVoucherNumber.HeaderText = "Number"
        Me.clmVoucherNumber.Width = 100
        Me.clmVoucherNumber.ReadOnly = True
        '
        'clmDate
        '
        Me.clmDate.Name = "clmDate"
        Me.clmDate.HeaderText = "Date"
        Me.clmDate.Width = 90
        Me.clmDate.ReadOnly = True
        '
        'clmCustomer
        '
        Me.clmCustomer.Name = "clmCustomer"
        Me.clmCustomer.HeaderText = "Customer"
        Me.clmCustomer.Width = 180
        Me.clmCustomer.ReadOnly = True
        '
        'clmDescription
        '
        Me.clmDescription.Name = "clmDescription"
        Me.clmDescription.HeaderText = "Description"
        Me.clmDescription.Width = 180
        Me.clmDescription.ReadOnly = True
        '
        'clmAmount
        '
        Me.clmAmount.Name = "clmAmount"
        Me.clmAmount.HeaderText = "Amount"
        Me.clmAmount.Width = 100
        Me.clmAmount.ReadOnly = True
        Me.clmAmount.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'btnClose
        '
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Location = New System.Drawing.Point(637, 380)
        Me.btnClose.Size = New System.Drawing.Size(75, 25)
        Me.btnClose.Text = "Close"
        Me.btnClose.TabIndex = 2
        '
        'frmSalesLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(724, 415)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Sales Look Up"
        Me.MaximizeBox = False
        Me.Controls.Add(Me.lblSearch)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.dgvSales)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmSalesLK"
        CType(Me.dgvSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents dgvSales As System.Windows.Forms.DataGridView
    Friend WithEvents clmVoucherNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCustomer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
