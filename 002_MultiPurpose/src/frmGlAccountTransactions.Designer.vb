<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGlAccountTransactions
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.dgvGlAcctTrans = New System.Windows.Forms.DataGridView()
        Me.lblinfo = New System.Windows.Forms.Label()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblcurrency = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.clmDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPostedDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmVoucherNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmSource = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDebit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmCredit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmBalance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvGlAcctTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(211, 43)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(305, 23)
        Me.ProgressBar1.TabIndex = 13
        Me.ProgressBar1.Visible = False
        '
        'dgvGlAcctTrans
        '
        Me.dgvGlAcctTrans.AllowUserToAddRows = False
        Me.dgvGlAcctTrans.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvGlAcctTrans.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGlAcctTrans.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmDate, Me.clmPostedDate, Me.clmVoucherNo, Me.clmSN, Me.clmDesc, Me.clmSource, Me.clmDebit, Me.clmCredit, Me.clmBalance})
        Me.dgvGlAcctTrans.Location = New System.Drawing.Point(12, 72)
        Me.dgvGlAcctTrans.Name = "dgvGlAcctTrans"
        Me.dgvGlAcctTrans.Size = New System.Drawing.Size(1016, 508)
        Me.dgvGlAcctTrans.TabIndex = 178
        '
        'lblinfo
        '
        Me.lblinfo.AutoSize = True
        Me.lblinfo.Location = New System.Drawing.Point(12, 43)
        Me.lblinfo.Name = "lblinfo"
        Me.lblinfo.Size = New System.Drawing.Size(39, 13)
        Me.lblinfo.TabIndex = 179
        Me.lblinfo.Text = "Label1"
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(746, 43)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(142, 23)
        Me.btnPrint.TabIndex = 181
        Me.btnPrint.Text = "Print Transactions"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(892, 43)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 23)
        Me.btnClose.TabIndex = 180
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblcurrency
        '
        Me.lblcurrency.AutoSize = True
        Me.lblcurrency.Location = New System.Drawing.Point(70, 13)
        Me.lblcurrency.Name = "lblcurrency"
        Me.lblcurrency.Size = New System.Drawing.Size(39, 13)
        Me.lblcurrency.TabIndex = 182
        Me.lblcurrency.Text = "Label2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 183
        Me.Label1.Text = "Currency"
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
        Me.clmVoucherNo.Width = 120
        '
        'clmSN
        '
        Me.clmSN.HeaderText = "SN"
        Me.clmSN.Name = "clmSN"
        Me.clmSN.ReadOnly = True
        Me.clmSN.Width = 30
        '
        'clmDesc
        '
        Me.clmDesc.HeaderText = "Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.ReadOnly = True
        Me.clmDesc.Width = 170
        '
        'clmSource
        '
        Me.clmSource.HeaderText = "Trans Source"
        Me.clmSource.Name = "clmSource"
        Me.clmSource.ReadOnly = True
        '
        'clmDebit
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmDebit.DefaultCellStyle = DataGridViewCellStyle1
        Me.clmDebit.HeaderText = "Debit"
        Me.clmDebit.Name = "clmDebit"
        Me.clmDebit.ReadOnly = True
        Me.clmDebit.Width = 110
        '
        'clmCredit
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmCredit.DefaultCellStyle = DataGridViewCellStyle2
        Me.clmCredit.HeaderText = "Credit"
        Me.clmCredit.Name = "clmCredit"
        Me.clmCredit.ReadOnly = True
        Me.clmCredit.Width = 120
        '
        'clmBalance
        '
        Me.clmBalance.HeaderText = "Balance"
        Me.clmBalance.Name = "clmBalance"
        Me.clmBalance.ReadOnly = True
        Me.clmBalance.Width = 120
        '
        'frmGlAccountTransactions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1031, 592)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblcurrency)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblinfo)
        Me.Controls.Add(Me.dgvGlAcctTrans)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Name = "frmGlAccountTransactions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "General ledger Account Transactions"
        CType(Me.dgvGlAcctTrans, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents dgvGlAcctTrans As System.Windows.Forms.DataGridView
    Friend WithEvents lblinfo As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblcurrency As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents clmDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPostedDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmVoucherNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSource As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDebit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCredit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBalance As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
