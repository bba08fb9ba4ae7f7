<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBankTransactions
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.cmbBank = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.dgvBank = New System.Windows.Forms.DataGridView
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.clmDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmPostedDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmVoucherNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmChequeNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmSource = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDeposit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmWithdrawal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmBalance = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgvBank, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbBank
        '
        Me.cmbBank.FormattingEnabled = True
        Me.cmbBank.Location = New System.Drawing.Point(75, 13)
        Me.cmbBank.Name = "cmbBank"
        Me.cmbBank.Size = New System.Drawing.Size(335, 21)
        Me.cmbBank.TabIndex = 193
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 192
        Me.Label1.Text = "Select Bank"
        '
        'dtpStartDate
        '
        Me.dtpStartDate.Location = New System.Drawing.Point(73, 54)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Size = New System.Drawing.Size(172, 20)
        Me.dtpStartDate.TabIndex = 194
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 195
        Me.Label5.Text = "Start Date"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 197
        Me.Label3.Text = "End Date"
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Location = New System.Drawing.Point(73, 80)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(172, 20)
        Me.dtpEndDate.TabIndex = 196
        '
        'dgvBank
        '
        Me.dgvBank.AllowUserToAddRows = False
        Me.dgvBank.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvBank.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBank.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmDate, Me.clmPostedDate, Me.clmVoucherNo, Me.clmChequeNo, Me.clmSource, Me.clmDeposit, Me.clmWithdrawal, Me.clmBalance})
        Me.dgvBank.Location = New System.Drawing.Point(7, 118)
        Me.dgvBank.Name = "dgvBank"
        Me.dgvBank.Size = New System.Drawing.Size(944, 470)
        Me.dgvBank.TabIndex = 198
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(632, 89)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(319, 23)
        Me.ProgressBar1.TabIndex = 215
        Me.ProgressBar1.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(394, 72)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(83, 38)
        Me.btnPrint.TabIndex = 217
        Me.btnPrint.Text = "Print List"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(483, 72)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 216
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'clmDate
        '
        Me.clmDate.HeaderText = "Date"
        Me.clmDate.Name = "clmDate"
        Me.clmDate.ReadOnly = True
        '
        'clmPostedDate
        '
        Me.clmPostedDate.HeaderText = "Posted Date"
        Me.clmPostedDate.Name = "clmPostedDate"
        Me.clmPostedDate.ReadOnly = True
        '
        'clmVoucherNo
        '
        Me.clmVoucherNo.HeaderText = "Voucher Number"
        Me.clmVoucherNo.Name = "clmVoucherNo"
        Me.clmVoucherNo.ReadOnly = True
        Me.clmVoucherNo.Width = 110
        '
        'clmChequeNo
        '
        Me.clmChequeNo.HeaderText = "Cheque No"
        Me.clmChequeNo.Name = "clmChequeNo"
        Me.clmChequeNo.ReadOnly = True
        '
        'clmSource
        '
        Me.clmSource.HeaderText = "Transaction Source"
        Me.clmSource.Name = "clmSource"
        Me.clmSource.ReadOnly = True
        Me.clmSource.Width = 140
        '
        'clmDeposit
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmDeposit.DefaultCellStyle = DataGridViewCellStyle1
        Me.clmDeposit.HeaderText = "Deposit"
        Me.clmDeposit.Name = "clmDeposit"
        Me.clmDeposit.ReadOnly = True
        Me.clmDeposit.Width = 105
        '
        'clmWithdrawal
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmWithdrawal.DefaultCellStyle = DataGridViewCellStyle2
        Me.clmWithdrawal.HeaderText = "Withdrawal"
        Me.clmWithdrawal.Name = "clmWithdrawal"
        Me.clmWithdrawal.ReadOnly = True
        Me.clmWithdrawal.Width = 105
        '
        'clmBalance
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmBalance.DefaultCellStyle = DataGridViewCellStyle3
        Me.clmBalance.HeaderText = "Balance"
        Me.clmBalance.Name = "clmBalance"
        Me.clmBalance.ReadOnly = True
        Me.clmBalance.Width = 140
        '
        'frmBankTransactions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(953, 591)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.dgvBank)
        Me.Controls.Add(Me.dtpStartDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtpEndDate)
        Me.Controls.Add(Me.cmbBank)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmBankTransactions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "List Bank Transactions"
        CType(Me.dgvBank, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbBank As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dgvBank As System.Windows.Forms.DataGridView
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents clmDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPostedDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmVoucherNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmChequeNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSource As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDeposit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmWithdrawal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBalance As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
