<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBankBalances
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
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.dgvBank = New System.Windows.Forms.DataGridView
        Me.clmBankCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmBankName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmCurrency = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmOpBal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmClBal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dtpBalanceDate = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        CType(Me.dgvBank, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(278, 13)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(83, 38)
        Me.btnPrint.TabIndex = 225
        Me.btnPrint.Text = "Print List"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(367, 13)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 224
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(441, 28)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(287, 23)
        Me.ProgressBar1.TabIndex = 223
        Me.ProgressBar1.Visible = False
        '
        'dgvBank
        '
        Me.dgvBank.AllowUserToAddRows = False
        Me.dgvBank.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvBank.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBank.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmBankCode, Me.clmBankName, Me.clmCurrency, Me.clmOpBal, Me.clmClBal})
        Me.dgvBank.Location = New System.Drawing.Point(12, 57)
        Me.dgvBank.Name = "dgvBank"
        Me.dgvBank.Size = New System.Drawing.Size(716, 470)
        Me.dgvBank.TabIndex = 222
        '
        'clmBankCode
        '
        Me.clmBankCode.HeaderText = "Bank Code"
        Me.clmBankCode.Name = "clmBankCode"
        Me.clmBankCode.ReadOnly = True
        '
        'clmBankName
        '
        Me.clmBankName.HeaderText = "Bank Name"
        Me.clmBankName.Name = "clmBankName"
        Me.clmBankName.ReadOnly = True
        Me.clmBankName.Width = 150
        '
        'clmCurrency
        '
        Me.clmCurrency.HeaderText = "Currency"
        Me.clmCurrency.Name = "clmCurrency"
        Me.clmCurrency.ReadOnly = True
        Me.clmCurrency.Width = 110
        '
        'clmOpBal
        '
        Me.clmOpBal.HeaderText = "Opening Balance"
        Me.clmOpBal.Name = "clmOpBal"
        Me.clmOpBal.ReadOnly = True
        Me.clmOpBal.Width = 170
        '
        'clmClBal
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmClBal.DefaultCellStyle = DataGridViewCellStyle1
        Me.clmClBal.HeaderText = "Closing Balance"
        Me.clmClBal.Name = "clmClBal"
        Me.clmClBal.ReadOnly = True
        Me.clmClBal.Width = 140
        '
        'dtpBalanceDate
        '
        Me.dtpBalanceDate.Location = New System.Drawing.Point(102, 28)
        Me.dtpBalanceDate.Name = "dtpBalanceDate"
        Me.dtpBalanceDate.Size = New System.Drawing.Size(147, 20)
        Me.dtpBalanceDate.TabIndex = 218
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 219
        Me.Label5.Text = "Balances As At"
        '
        'frmBankBalances
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(731, 532)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.dgvBank)
        Me.Controls.Add(Me.dtpBalanceDate)
        Me.Controls.Add(Me.Label5)
        Me.MaximizeBox = False
        Me.Name = "frmBankBalances"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "List of Bank Balances"
        CType(Me.dgvBank, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents dgvBank As System.Windows.Forms.DataGridView
    Friend WithEvents dtpBalanceDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents clmBankCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBankName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCurrency As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmOpBal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmClBal As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
