Partial Class frmReceipt
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblChequeNumber = New System.Windows.Forms.Label
        Me.txtChequeNumber = New System.Windows.Forms.TextBox
        Me.CmbBankCash = New System.Windows.Forms.ComboBox
        Me.lblBankCash = New System.Windows.Forms.Label
        Me.CmbReceivingMode = New System.Windows.Forms.ComboBox
        Me.lblReceivingMode = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtExchangeRate = New System.Windows.Forms.TextBox
        Me.cmbCurrency = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.txtTotalItems = New System.Windows.Forms.TextBox
        Me.txtTotalReceiptValue = New System.Windows.Forms.TextBox
        Me.lblTotalSalesValue = New System.Windows.Forms.Label
        Me.lblCustomer = New System.Windows.Forms.Label
        Me.cmbCustomer = New System.Windows.Forms.ComboBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.btnLookup = New System.Windows.Forms.Button
        Me.txtReceiptNumber = New System.Windows.Forms.TextBox
        Me.lblRceiptNumber = New System.Windows.Forms.Label
        Me.lblterm = New System.Windows.Forms.Label
        Me.cmbTerm = New System.Windows.Forms.ComboBox
        Me.dgvReceipt = New System.Windows.Forms.DataGridView
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmInvoiceNumber = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.clmGLAccount = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.clmTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmInvoiceAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmInvoiceBalance = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmOldReceiptAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        Me.tbrPrint = New System.Windows.Forms.ToolBarButton
        Me.tbrNew = New System.Windows.Forms.ToolBarButton
        CType(Me.dgvReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescription.Location = New System.Drawing.Point(482, 83)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(278, 41)
        Me.txtDescription.TabIndex = 263
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(389, 98)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(60, 13)
        Me.lblDescription.TabIndex = 262
        Me.lblDescription.Text = "Description"
        '
        'lblChequeNumber
        '
        Me.lblChequeNumber.AutoSize = True
        Me.lblChequeNumber.Location = New System.Drawing.Point(592, 36)
        Me.lblChequeNumber.Name = "lblChequeNumber"
        Me.lblChequeNumber.Size = New System.Drawing.Size(84, 13)
        Me.lblChequeNumber.TabIndex = 261
        Me.lblChequeNumber.Text = "Cheque Number"
        Me.lblChequeNumber.Visible = False
        '
        'txtChequeNumber
        '
        Me.txtChequeNumber.Location = New System.Drawing.Point(682, 33)
        Me.txtChequeNumber.Name = "txtChequeNumber"
        Me.txtChequeNumber.Size = New System.Drawing.Size(78, 20)
        Me.txtChequeNumber.TabIndex = 260
        Me.txtChequeNumber.Visible = False
        '
        'CmbBankCash
        '
        Me.CmbBankCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbBankCash.FormattingEnabled = True
        Me.CmbBankCash.Location = New System.Drawing.Point(480, 59)
        Me.CmbBankCash.Name = "CmbBankCash"
        Me.CmbBankCash.Size = New System.Drawing.Size(278, 21)
        Me.CmbBankCash.Sorted = True
        Me.CmbBankCash.TabIndex = 258
        '
        'lblBankCash
        '
        Me.lblBankCash.AutoSize = True
        Me.lblBankCash.Location = New System.Drawing.Point(390, 62)
        Me.lblBankCash.Name = "lblBankCash"
        Me.lblBankCash.Size = New System.Drawing.Size(83, 13)
        Me.lblBankCash.TabIndex = 259
        Me.lblBankCash.Text = "Receiving Bank"
        '
        'CmbReceivingMode
        '
        Me.CmbReceivingMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbReceivingMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbReceivingMode.FormattingEnabled = True
        Me.CmbReceivingMode.Location = New System.Drawing.Point(480, 34)
        Me.CmbReceivingMode.Name = "CmbReceivingMode"
        Me.CmbReceivingMode.Size = New System.Drawing.Size(110, 20)
        Me.CmbReceivingMode.TabIndex = 256
        '
        'lblReceivingMode
        '
        Me.lblReceivingMode.AutoSize = True
        Me.lblReceivingMode.Location = New System.Drawing.Point(390, 37)
        Me.lblReceivingMode.Name = "lblReceivingMode"
        Me.lblReceivingMode.Size = New System.Drawing.Size(85, 13)
        Me.lblReceivingMode.TabIndex = 257
        Me.lblReceivingMode.Text = "Receiving Mode"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 83)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 13)
        Me.Label8.TabIndex = 251
        Me.Label8.Text = "Exchange Rate"
        '
        'txtExchangeRate
        '
        Me.txtExchangeRate.Location = New System.Drawing.Point(104, 77)
        Me.txtExchangeRate.Name = "txtExchangeRate"
        Me.txtExchangeRate.Size = New System.Drawing.Size(140, 20)
        Me.txtExchangeRate.TabIndex = 250
        Me.txtExchangeRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbCurrency
        '
        Me.cmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrency.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCurrency.FormattingEnabled = True
        Me.cmbCurrency.Location = New System.Drawing.Point(104, 56)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Size = New System.Drawing.Size(140, 20)
        Me.cmbCurrency.TabIndex = 248
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(11, 63)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(49, 13)
        Me.Label27.TabIndex = 249
        Me.Label27.Text = "Currency"
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(480, 456)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(129, 13)
        Me.lblTotal.TabIndex = 199
        Me.lblTotal.Text = "Total Receipt Items Value"
        '
        'txtTotalItems
        '
        Me.txtTotalItems.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalItems.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalItems.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalItems.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalItems.Location = New System.Drawing.Point(611, 454)
        Me.txtTotalItems.Name = "txtTotalItems"
        Me.txtTotalItems.ReadOnly = True
        Me.txtTotalItems.Size = New System.Drawing.Size(148, 20)
        Me.txtTotalItems.TabIndex = 200
        Me.txtTotalItems.Text = "0"
        Me.txtTotalItems.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalReceiptValue
        '
        Me.txtTotalReceiptValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalReceiptValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalReceiptValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalReceiptValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalReceiptValue.Location = New System.Drawing.Point(480, 130)
        Me.txtTotalReceiptValue.Name = "txtTotalReceiptValue"
        Me.txtTotalReceiptValue.Size = New System.Drawing.Size(179, 20)
        Me.txtTotalReceiptValue.TabIndex = 245
        Me.txtTotalReceiptValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalSalesValue
        '
        Me.lblTotalSalesValue.AutoSize = True
        Me.lblTotalSalesValue.Location = New System.Drawing.Point(387, 132)
        Me.lblTotalSalesValue.Name = "lblTotalSalesValue"
        Me.lblTotalSalesValue.Size = New System.Drawing.Size(74, 13)
        Me.lblTotalSalesValue.TabIndex = 244
        Me.lblTotalSalesValue.Text = "Receipt Value"
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.Location = New System.Drawing.Point(11, 128)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(51, 13)
        Me.lblCustomer.TabIndex = 238
        Me.lblCustomer.Text = "Customer"
        '
        'cmbCustomer
        '
        Me.cmbCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCustomer.FormattingEnabled = True
        Me.cmbCustomer.Location = New System.Drawing.Point(104, 125)
        Me.cmbCustomer.Name = "cmbCustomer"
        Me.cmbCustomer.Size = New System.Drawing.Size(278, 21)
        Me.cmbCustomer.TabIndex = 235
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(11, 106)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(89, 13)
        Me.lblDate.TabIndex = 234
        Me.lblDate.Text = "Transaction Date"
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(104, 102)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(140, 20)
        Me.dtpDate.TabIndex = 233
        '
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(294, 32)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 232
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'txtReceiptNumber
        '
        Me.txtReceiptNumber.Location = New System.Drawing.Point(104, 34)
        Me.txtReceiptNumber.Name = "txtReceiptNumber"
        Me.txtReceiptNumber.Size = New System.Drawing.Size(187, 20)
        Me.txtReceiptNumber.TabIndex = 230
        '
        'lblRceiptNumber
        '
        Me.lblRceiptNumber.AutoSize = True
        Me.lblRceiptNumber.Location = New System.Drawing.Point(11, 41)
        Me.lblRceiptNumber.Name = "lblRceiptNumber"
        Me.lblRceiptNumber.Size = New System.Drawing.Size(84, 13)
        Me.lblRceiptNumber.TabIndex = 231
        Me.lblRceiptNumber.Text = "Receipt Number"
        '
        'lblterm
        '
        Me.lblterm.AutoSize = True
        Me.lblterm.BackColor = System.Drawing.Color.Transparent
        Me.lblterm.Location = New System.Drawing.Point(11, 158)
        Me.lblterm.Name = "lblterm"
        Me.lblterm.Size = New System.Drawing.Size(31, 13)
        Me.lblterm.TabIndex = 268
        Me.lblterm.Text = "Term"
        Me.lblterm.Visible = False
        '
        'cmbTerm
        '
        Me.cmbTerm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTerm.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTerm.FormattingEnabled = True
        Me.cmbTerm.Items.AddRange(New Object() {"1ST", "2ND", "3RD"})
        Me.cmbTerm.Location = New System.Drawing.Point(104, 153)
        Me.cmbTerm.Name = "cmbTerm"
        Me.cmbTerm.Size = New System.Drawing.Size(121, 20)
        Me.cmbTerm.TabIndex = 267
        Me.cmbTerm.Visible = False
        '
        'dgvReceipt
        '
        Me.dgvReceipt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvReceipt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvReceipt.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSN, Me.clmDesc, Me.clmInvoiceNumber, Me.clmGLAccount, Me.clmTotal, Me.clmInvoiceAmount, Me.clmInvoiceBalance, Me.clmOldReceiptAmount})
        Me.dgvReceipt.Location = New System.Drawing.Point(14, 193)
        Me.dgvReceipt.Name = "dgvReceipt"
        Me.dgvReceipt.Size = New System.Drawing.Size(746, 254)
        Me.dgvReceipt.TabIndex = 246
        '
        'clmSN
        '
        Me.clmSN.HeaderText = "SN"
        Me.clmSN.Name = "clmSN"
        Me.clmSN.ReadOnly = True
        Me.clmSN.Width = 40
        '
        'clmDesc
        '
        Me.clmDesc.HeaderText = "Item Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.Width = 200
        '
        'clmInvoiceNumber
        '
        Me.clmInvoiceNumber.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.clmInvoiceNumber.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmInvoiceNumber.HeaderText = "Invoice Number"
        Me.clmInvoiceNumber.Name = "clmInvoiceNumber"
        Me.clmInvoiceNumber.Width = 120
        '
        'clmGLAccount
        '
        Me.clmGLAccount.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.clmGLAccount.DropDownWidth = 500
        Me.clmGLAccount.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmGLAccount.HeaderText = "Receivables Account to Credit"
        Me.clmGLAccount.Name = "clmGLAccount"
        Me.clmGLAccount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.clmGLAccount.ToolTipText = "Select GLAccount"
        Me.clmGLAccount.Width = 200
        '
        'clmTotal
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmTotal.DefaultCellStyle = DataGridViewCellStyle1
        Me.clmTotal.HeaderText = "Total Amount"
        Me.clmTotal.Name = "clmTotal"
        Me.clmTotal.Width = 140
        '
        'clmInvoiceAmount
        '
        Me.clmInvoiceAmount.HeaderText = "Invoice Amount"
        Me.clmInvoiceAmount.Name = "clmInvoiceAmount"
        Me.clmInvoiceAmount.ReadOnly = True
        Me.clmInvoiceAmount.Visible = False
        '
        'clmInvoiceBalance
        '
        Me.clmInvoiceBalance.HeaderText = "Invoice Balance"
        Me.clmInvoiceBalance.Name = "clmInvoiceBalance"
        Me.clmInvoiceBalance.ReadOnly = True
        Me.clmInvoiceBalance.Visible = False
        '
        'clmOldReceiptAmount
        '
        Me.clmOldReceiptAmount.HeaderText = "Old Receipt Amount"
        Me.clmOldReceiptAmount.Name = "clmOldReceiptAmount"
        Me.clmOldReceiptAmount.ReadOnly = True
        Me.clmOldReceiptAmount.Visible = False
        '
        'tbrButtons
        '
        Me.tbrButtons.AutoSize = False
        Me.tbrButtons.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrSave, Me.tbrDelete, Me.tbrClose, Me.tbrPrint, Me.tbrNew})
        Me.tbrButtons.ButtonSize = New System.Drawing.Size(5, 12)
        Me.tbrButtons.DropDownArrows = True
        Me.tbrButtons.Location = New System.Drawing.Point(0, 0)
        Me.tbrButtons.Name = "tbrButtons"
        Me.tbrButtons.ShowToolTips = True
        Me.tbrButtons.Size = New System.Drawing.Size(767, 26)
        Me.tbrButtons.TabIndex = 270
        Me.tbrButtons.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'tbrSave
        '
        Me.tbrSave.ImageIndex = 0
        Me.tbrSave.Name = "tbrSave"
        Me.tbrSave.Text = "Save"
        '
        'tbrDelete
        '
        Me.tbrDelete.ImageIndex = 1
        Me.tbrDelete.Name = "tbrDelete"
        Me.tbrDelete.Text = "Delete"
        '
        'tbrClose
        '
        Me.tbrClose.ImageIndex = 2
        Me.tbrClose.Name = "tbrClose"
        Me.tbrClose.Text = "Close"
        '
        'tbrPrint
        '
        Me.tbrPrint.ImageIndex = 3
        Me.tbrPrint.Name = "tbrPrint"
        Me.tbrPrint.Text = "Print"
        '
        'tbrNew
        '
        Me.tbrNew.ImageIndex = 4
        Me.tbrNew.Name = "tbrNew"
        Me.tbrNew.Text = "New"
        '
        'frmReceipt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(767, 477)
        Me.Controls.Add(Me.tbrButtons)
        Me.Controls.Add(Me.lblterm)
        Me.Controls.Add(Me.cmbTerm)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtTotalItems)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblChequeNumber)
        Me.Controls.Add(Me.txtChequeNumber)
        Me.Controls.Add(Me.CmbBankCash)
        Me.Controls.Add(Me.lblBankCash)
        Me.Controls.Add(Me.CmbReceivingMode)
        Me.Controls.Add(Me.lblReceivingMode)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtExchangeRate)
        Me.Controls.Add(Me.cmbCurrency)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.dgvReceipt)
        Me.Controls.Add(Me.txtTotalReceiptValue)
        Me.Controls.Add(Me.lblTotalSalesValue)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.cmbCustomer)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.txtReceiptNumber)
        Me.Controls.Add(Me.lblRceiptNumber)
        Me.Name = "frmReceipt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Receipt Generation"
        CType(Me.dgvReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblChequeNumber As System.Windows.Forms.Label
    Friend WithEvents txtChequeNumber As System.Windows.Forms.TextBox
    Friend WithEvents CmbBankCash As System.Windows.Forms.ComboBox
    Friend WithEvents lblBankCash As System.Windows.Forms.Label
    Friend WithEvents CmbReceivingMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblReceivingMode As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtExchangeRate As System.Windows.Forms.TextBox
End Class
