<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerOpenBalances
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
        Me.lblCurrency = New System.Windows.Forms.Label
        Me.cmbCurrency = New System.Windows.Forms.ComboBox
        Me.lblNote = New System.Windows.Forms.Label
        Me.dgvOpenBal = New System.Windows.Forms.DataGridView
        Me.clmCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmBalance = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.dgvOpenBal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCurrency
        '
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Location = New System.Drawing.Point(12, 15)
        Me.lblCurrency.Size = New System.Drawing.Size(60, 13)
        Me.lblCurrency.Text = "Currency"
        Me.lblCurrency.AutoSize = True
        '
        'cmbCurrency
        '
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Location = New System.Drawing.Point(80, 12)
        Me.cmbCurrency.Size = New System.Drawing.Size(220, 21)
        Me.cmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrency.TabIndex = 0
        '
        'lblNote
        '
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Location = New System.Drawing.Point(320, 15)
        Me.lblNote.Size = New System.Drawing.Size(400, 13)
        Me.lblNote.Text = "Enter debit balances as positive and credit balances as negative amounts"
        Me.lblNote.AutoSize = True
        '
        'dgvOpenBal
        '
        Me.dgvOpenBal.Name = "dgvOpenBal"
        Me.dgvOpenBal.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmCode, Me.clmName, Me.clmBalance})
        Me.dgvOpenBal.AllowUserToAddRows = False
        Me.dgvOpenBal.AllowUserToDeleteRows = False
        Me.dgvOpenBal.Location = New System.Drawing.Point(12, 42)
        Me.dgvOpenBal.Size = New System.Drawing.Size(660, 330)
        Me.dgvOpenBal.TabIndex = 1
        '
        'clmCode
        '
        Me.clmCode.Name = "clmCode"
        Me.clmCode.HeaderText = "Customer Code"
        Me.clmCode.Width = 120
        Me.clmCode.ReadOnly = True
        '
        'clmName
        '
        Me.clmName.Name = "clmName"
        Me.clmName.HeaderText = "Customer Name"
        Me.clmName.Width = 330
        Me.clmName.ReadOnly = True
        '
        'clmBalance
        '
        Me.clmBalance.Name = "clmBalance"
        Me.clmBalance.HeaderText = "Opening Balance"
        Me.clmBalance.Width = 150
        Me.clmBalance.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'btnUpdate
        '
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Location = New System.Drawing.Point(516, 380)
        Me.btnUpdate.Size = New System.Drawing.Size(75, 25)
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.TabIndex = 2
        '
        'btnClose
        '
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Location = New System.Drawing.Point(597, 380)
        Me.btnClose.Size = New System.Drawing.Size(75, 25)
        Me.btnClose.Text = "Close"
        Me.btnClose.TabIndex = 3
        '
        'frmCustomerOpenBalances
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 415)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customers Opening Balances"
        Me.Controls.Add(Me.lblCurrency)
        Me.Controls.Add(Me.cmbCurrency)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.dgvOpenBal)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmCustomerOpenBalances"
        CType(Me.dgvOpenBal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents dgvOpenBal As System.Windows.Forms.DataGridView
    Friend WithEvents clmCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBalance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
