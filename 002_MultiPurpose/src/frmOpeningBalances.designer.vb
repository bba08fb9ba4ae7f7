<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpeningBalances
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvOpeningBalance = New System.Windows.Forms.DataGridView()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.cmbCurrency = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.clmAccountCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAccountName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDebit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmCredit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmExchangeRate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvOpeningBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvOpeningBalance
        '
        Me.dgvOpeningBalance.AllowUserToAddRows = False
        Me.dgvOpeningBalance.AllowUserToDeleteRows = False
        Me.dgvOpeningBalance.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvOpeningBalance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOpeningBalance.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmAccountCode, Me.clmAccountName, Me.clmDebit, Me.clmCredit, Me.clmTotal, Me.clmExchangeRate})
        Me.dgvOpeningBalance.Location = New System.Drawing.Point(12, 99)
        Me.dgvOpeningBalance.Name = "dgvOpeningBalance"
        Me.dgvOpeningBalance.Size = New System.Drawing.Size(785, 402)
        Me.dgvOpeningBalance.TabIndex = 178
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(577, 70)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(220, 23)
        Me.ProgressBar1.TabIndex = 181
        Me.ProgressBar1.Visible = False
        '
        'btnUpdate
        '
        Me.btnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Location = New System.Drawing.Point(11, 55)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(112, 38)
        Me.btnUpdate.TabIndex = 180
        Me.btnUpdate.Text = "Update Balance"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(128, 55)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 179
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'cmbCurrency
        '
        Me.cmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrency.FormattingEnabled = True
        Me.cmbCurrency.Location = New System.Drawing.Point(309, 65)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Size = New System.Drawing.Size(190, 21)
        Me.cmbCurrency.TabIndex = 182
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(236, 69)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(49, 13)
        Me.Label27.TabIndex = 183
        Me.Label27.Text = "Currency"
        '
        'clmAccountCode
        '
        Me.clmAccountCode.HeaderText = "Account Code"
        Me.clmAccountCode.Name = "clmAccountCode"
        Me.clmAccountCode.ReadOnly = True
        Me.clmAccountCode.Width = 110
        '
        'clmAccountName
        '
        Me.clmAccountName.HeaderText = "Account Name"
        Me.clmAccountName.Name = "clmAccountName"
        Me.clmAccountName.ReadOnly = True
        Me.clmAccountName.Width = 220
        '
        'clmDebit
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.NullValue = "0"
        Me.clmDebit.DefaultCellStyle = DataGridViewCellStyle2
        Me.clmDebit.HeaderText = "Debit Balance"
        Me.clmDebit.Name = "clmDebit"
        Me.clmDebit.Width = 130
        '
        'clmCredit
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmCredit.DefaultCellStyle = DataGridViewCellStyle3
        Me.clmCredit.HeaderText = "Credit Balance"
        Me.clmCredit.Name = "clmCredit"
        Me.clmCredit.Width = 130
        '
        'clmTotal
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmTotal.DefaultCellStyle = DataGridViewCellStyle4
        Me.clmTotal.HeaderText = "Total Balance"
        Me.clmTotal.Name = "clmTotal"
        Me.clmTotal.ReadOnly = True
        Me.clmTotal.Width = 150
        '
        'clmExchangeRate
        '
        Me.clmExchangeRate.HeaderText = "Exchange Rate"
        Me.clmExchangeRate.Name = "clmExchangeRate"
        Me.clmExchangeRate.Visible = False
        '
        'frmOpeningBalances
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(799, 513)
        Me.Controls.Add(Me.cmbCurrency)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgvOpeningBalance)
        Me.Name = "frmOpeningBalances"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enter Opening Balances for General Ledger Accounts"
        CType(Me.dgvOpeningBalance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvOpeningBalance As System.Windows.Forms.DataGridView
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents clmAccountCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAccountName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDebit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCredit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmExchangeRate As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
