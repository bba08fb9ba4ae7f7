<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashLodgementLK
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
        Me.CmbCashAccount = New System.Windows.Forms.ComboBox
        Me.radCashAccount = New System.Windows.Forms.RadioButton
        Me.txtTotalAmountLodged = New System.Windows.Forms.TextBox
        Me.radTotalAmountLodged = New System.Windows.Forms.RadioButton
        Me.btnClose = New System.Windows.Forms.Button
        Me.dgvCS = New System.Windows.Forms.DataGridView
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.radDate = New System.Windows.Forms.RadioButton
        Me.radDescription = New System.Windows.Forms.RadioButton
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.txtVoucherNumber = New System.Windows.Forms.TextBox
        Me.radVoucherNumber = New System.Windows.Forms.RadioButton
        Me.cmbCurrency = New System.Windows.Forms.ComboBox
        Me.radCurrency = New System.Windows.Forms.RadioButton
        Me.radLodgersName = New System.Windows.Forms.RadioButton
        Me.txtLodgersName = New System.Windows.Forms.TextBox
        Me.clmVoucherNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDates = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmLodgersName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmTotalAmountLodged = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgvCS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmbCashAccount
        '
        Me.CmbCashAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCashAccount.Enabled = False
        Me.CmbCashAccount.FormattingEnabled = True
        Me.CmbCashAccount.Location = New System.Drawing.Point(416, 13)
        Me.CmbCashAccount.Name = "CmbCashAccount"
        Me.CmbCashAccount.Size = New System.Drawing.Size(156, 21)
        Me.CmbCashAccount.TabIndex = 229
        '
        'radCashAccount
        '
        Me.radCashAccount.AutoSize = True
        Me.radCashAccount.Location = New System.Drawing.Point(313, 16)
        Me.radCashAccount.Name = "radCashAccount"
        Me.radCashAccount.Size = New System.Drawing.Size(100, 17)
        Me.radCashAccount.TabIndex = 228
        Me.radCashAccount.TabStop = True
        Me.radCashAccount.Text = "Source Of Cash"
        Me.radCashAccount.UseVisualStyleBackColor = True
        '
        'txtTotalAmountLodged
        '
        Me.txtTotalAmountLodged.Enabled = False
        Me.txtTotalAmountLodged.Location = New System.Drawing.Point(153, 108)
        Me.txtTotalAmountLodged.Name = "txtTotalAmountLodged"
        Me.txtTotalAmountLodged.Size = New System.Drawing.Size(143, 20)
        Me.txtTotalAmountLodged.TabIndex = 227
        Me.txtTotalAmountLodged.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'radTotalAmountLodged
        '
        Me.radTotalAmountLodged.AutoSize = True
        Me.radTotalAmountLodged.Location = New System.Drawing.Point(7, 109)
        Me.radTotalAmountLodged.Name = "radTotalAmountLodged"
        Me.radTotalAmountLodged.Size = New System.Drawing.Size(127, 17)
        Me.radTotalAmountLodged.TabIndex = 226
        Me.radTotalAmountLodged.TabStop = True
        Me.radTotalAmountLodged.Text = "Total Amount Lodged"
        Me.radTotalAmountLodged.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(504, 127)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 225
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvCS
        '
        Me.dgvCS.AllowUserToAddRows = False
        Me.dgvCS.AllowUserToDeleteRows = False
        Me.dgvCS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvCS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmVoucherNo, Me.clmDates, Me.clmLodgersName, Me.clmTotalAmountLodged})
        Me.dgvCS.Location = New System.Drawing.Point(7, 171)
        Me.dgvCS.Name = "dgvCS"
        Me.dgvCS.ReadOnly = True
        Me.dgvCS.Size = New System.Drawing.Size(565, 302)
        Me.dgvCS.TabIndex = 224
        '
        'dtpDate
        '
        Me.dtpDate.Enabled = False
        Me.dtpDate.Location = New System.Drawing.Point(153, 83)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(143, 20)
        Me.dtpDate.TabIndex = 223
        '
        'radDate
        '
        Me.radDate.AutoSize = True
        Me.radDate.Location = New System.Drawing.Point(7, 86)
        Me.radDate.Name = "radDate"
        Me.radDate.Size = New System.Drawing.Size(91, 17)
        Me.radDate.TabIndex = 222
        Me.radDate.TabStop = True
        Me.radDate.Text = "Voucher Date"
        Me.radDate.UseVisualStyleBackColor = True
        '
        'radDescription
        '
        Me.radDescription.AutoSize = True
        Me.radDescription.Location = New System.Drawing.Point(7, 49)
        Me.radDescription.Name = "radDescription"
        Me.radDescription.Size = New System.Drawing.Size(78, 17)
        Me.radDescription.TabIndex = 221
        Me.radDescription.TabStop = True
        Me.radDescription.Text = "Description"
        Me.radDescription.UseVisualStyleBackColor = True
        '
        'txtDescription
        '
        Me.txtDescription.Enabled = False
        Me.txtDescription.Location = New System.Drawing.Point(153, 32)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(143, 45)
        Me.txtDescription.TabIndex = 220
        '
        'txtVoucherNumber
        '
        Me.txtVoucherNumber.Enabled = False
        Me.txtVoucherNumber.Location = New System.Drawing.Point(153, 8)
        Me.txtVoucherNumber.Name = "txtVoucherNumber"
        Me.txtVoucherNumber.Size = New System.Drawing.Size(143, 20)
        Me.txtVoucherNumber.TabIndex = 218
        '
        'radVoucherNumber
        '
        Me.radVoucherNumber.AutoSize = True
        Me.radVoucherNumber.Location = New System.Drawing.Point(7, 9)
        Me.radVoucherNumber.Name = "radVoucherNumber"
        Me.radVoucherNumber.Size = New System.Drawing.Size(105, 17)
        Me.radVoucherNumber.TabIndex = 219
        Me.radVoucherNumber.TabStop = True
        Me.radVoucherNumber.Text = "Voucher Number"
        Me.radVoucherNumber.UseVisualStyleBackColor = True
        '
        'cmbCurrency
        '
        Me.cmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrency.Enabled = False
        Me.cmbCurrency.FormattingEnabled = True
        Me.cmbCurrency.Location = New System.Drawing.Point(416, 40)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Size = New System.Drawing.Size(156, 21)
        Me.cmbCurrency.TabIndex = 231
        '
        'radCurrency
        '
        Me.radCurrency.AutoSize = True
        Me.radCurrency.Location = New System.Drawing.Point(313, 41)
        Me.radCurrency.Name = "radCurrency"
        Me.radCurrency.Size = New System.Drawing.Size(67, 17)
        Me.radCurrency.TabIndex = 230
        Me.radCurrency.TabStop = True
        Me.radCurrency.Text = "Currency"
        Me.radCurrency.UseVisualStyleBackColor = True
        '
        'radLodgersName
        '
        Me.radLodgersName.AutoSize = True
        Me.radLodgersName.Location = New System.Drawing.Point(313, 81)
        Me.radLodgersName.Name = "radLodgersName"
        Me.radLodgersName.Size = New System.Drawing.Size(96, 17)
        Me.radLodgersName.TabIndex = 233
        Me.radLodgersName.TabStop = True
        Me.radLodgersName.Text = "Lodger's Name"
        Me.radLodgersName.UseVisualStyleBackColor = True
        '
        'txtLodgersName
        '
        Me.txtLodgersName.Enabled = False
        Me.txtLodgersName.Location = New System.Drawing.Point(416, 67)
        Me.txtLodgersName.Multiline = True
        Me.txtLodgersName.Name = "txtLodgersName"
        Me.txtLodgersName.Size = New System.Drawing.Size(156, 45)
        Me.txtLodgersName.TabIndex = 232
        '
        'clmVoucherNo
        '
        Me.clmVoucherNo.HeaderText = "Voucher Number"
        Me.clmVoucherNo.Name = "clmVoucherNo"
        Me.clmVoucherNo.ReadOnly = True
        Me.clmVoucherNo.Width = 150
        '
        'clmDates
        '
        Me.clmDates.HeaderText = "Trans Date"
        Me.clmDates.Name = "clmDates"
        Me.clmDates.ReadOnly = True
        '
        'clmLodgersName
        '
        Me.clmLodgersName.HeaderText = "Lodger's Name"
        Me.clmLodgersName.Name = "clmLodgersName"
        Me.clmLodgersName.ReadOnly = True
        Me.clmLodgersName.Width = 120
        '
        'clmTotalAmountLodged
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmTotalAmountLodged.DefaultCellStyle = DataGridViewCellStyle1
        Me.clmTotalAmountLodged.HeaderText = "Total Amount Lodged"
        Me.clmTotalAmountLodged.Name = "clmTotalAmountLodged"
        Me.clmTotalAmountLodged.ReadOnly = True
        Me.clmTotalAmountLodged.Width = 150
        '
        'frmCashLodgementLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(578, 477)
        Me.Controls.Add(Me.radLodgersName)
        Me.Controls.Add(Me.txtLodgersName)
        Me.Controls.Add(Me.cmbCurrency)
        Me.Controls.Add(Me.radCurrency)
        Me.Controls.Add(Me.CmbCashAccount)
        Me.Controls.Add(Me.radCashAccount)
        Me.Controls.Add(Me.txtTotalAmountLodged)
        Me.Controls.Add(Me.radTotalAmountLodged)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgvCS)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.radDate)
        Me.Controls.Add(Me.radDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtVoucherNumber)
        Me.Controls.Add(Me.radVoucherNumber)
        Me.Name = "frmCashLodgementLK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retrieve Information for Cash Lodgement"
        CType(Me.dgvCS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmbCashAccount As System.Windows.Forms.ComboBox
    Friend WithEvents radCashAccount As System.Windows.Forms.RadioButton
    Friend WithEvents txtTotalAmountLodged As System.Windows.Forms.TextBox
    Friend WithEvents radTotalAmountLodged As System.Windows.Forms.RadioButton
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvCS As System.Windows.Forms.DataGridView
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents radDate As System.Windows.Forms.RadioButton
    Friend WithEvents radDescription As System.Windows.Forms.RadioButton
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents radVoucherNumber As System.Windows.Forms.RadioButton
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents radCurrency As System.Windows.Forms.RadioButton
    Friend WithEvents radLodgersName As System.Windows.Forms.RadioButton
    Friend WithEvents txtLodgersName As System.Windows.Forms.TextBox
    Friend WithEvents clmVoucherNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDates As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmLodgersName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTotalAmountLodged As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
