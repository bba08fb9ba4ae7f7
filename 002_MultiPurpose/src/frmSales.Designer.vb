Partial Class frmSales
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lblDate = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.btnLookup = New System.Windows.Forms.Button
        Me.txtSalesNumber = New System.Windows.Forms.TextBox
        Me.lblSalesNumber = New System.Windows.Forms.Label
        Me.lblCustomer = New System.Windows.Forms.Label
        Me.cmbCustomerType = New System.Windows.Forms.ComboBox
        Me.cmbCustomer = New System.Windows.Forms.ComboBox
        Me.lblCustomerType = New System.Windows.Forms.Label
        Me.txtCustomer = New System.Windows.Forms.TextBox
        Me.txtCustAddress = New System.Windows.Forms.TextBox
        Me.lblCustAddress = New System.Windows.Forms.Label
        Me.cmbSalesMan = New System.Windows.Forms.ComboBox
        Me.lblSalesMan = New System.Windows.Forms.Label
        Me.txtTotalSalesValue = New System.Windows.Forms.TextBox
        Me.lblTotalSalesValue = New System.Windows.Forms.Label
        Me.dgvSales = New System.Windows.Forms.DataGridView
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmStockItem = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.clmLocation = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.clmQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmBulkRetFact = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmUnitQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmAltUnitQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmUnitSellPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmAltUnitSellPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmGLAccount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtTotalItems = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDiscountPer = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDiscount = New System.Windows.Forms.TextBox
        Me.txtLessDiscount = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtVAT = New System.Windows.Forms.TextBox
        Me.txtVATPer = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtNetSalesValue = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.grpSalesTotal = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtCommissionPer = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtCommission = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtExchangeRate = New System.Windows.Forms.TextBox
        Me.cmbCurrency = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.lblChequeNumber = New System.Windows.Forms.Label
        Me.txtChequeNumber = New System.Windows.Forms.TextBox
        Me.CmbBankCash = New System.Windows.Forms.ComboBox
        Me.lblBankCash = New System.Windows.Forms.Label
        Me.CmbReceivingMode = New System.Windows.Forms.ComboBox
        Me.lblReceivingMode = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        Me.tbrPrint = New System.Windows.Forms.ToolBarButton
        Me.tbrNew = New System.Windows.Forms.ToolBarButton
        CType(Me.dgvSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSalesTotal.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(414, 86)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(89, 13)
        Me.lblDate.TabIndex = 184
        Me.lblDate.Text = "Transaction Date"
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(514, 80)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(217, 20)
        Me.dtpDate.TabIndex = 183
        '
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(321, 29)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 182
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'txtSalesNumber
        '
        Me.txtSalesNumber.Location = New System.Drawing.Point(128, 31)
        Me.txtSalesNumber.Name = "txtSalesNumber"
        Me.txtSalesNumber.Size = New System.Drawing.Size(187, 20)
        Me.txtSalesNumber.TabIndex = 180
        '
        'lblSalesNumber
        '
        Me.lblSalesNumber.AutoSize = True
        Me.lblSalesNumber.Location = New System.Drawing.Point(5, 38)
        Me.lblSalesNumber.Name = "lblSalesNumber"
        Me.lblSalesNumber.Size = New System.Drawing.Size(73, 13)
        Me.lblSalesNumber.TabIndex = 181
        Me.lblSalesNumber.Text = "Sales Number"
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.Location = New System.Drawing.Point(5, 127)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(51, 13)
        Me.lblCustomer.TabIndex = 190
        Me.lblCustomer.Text = "Customer"
        Me.lblCustomer.Visible = False
        '
        'cmbCustomerType
        '
        Me.cmbCustomerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCustomerType.FormattingEnabled = True
        Me.cmbCustomerType.Items.AddRange(New Object() {"Regular", "Registered"})
        Me.cmbCustomerType.Location = New System.Drawing.Point(128, 97)
        Me.cmbCustomerType.Name = "cmbCustomerType"
        Me.cmbCustomerType.Size = New System.Drawing.Size(140, 21)
        Me.cmbCustomerType.TabIndex = 189
        '
        'cmbCustomer
        '
        Me.cmbCustomer.FormattingEnabled = True
        Me.cmbCustomer.Location = New System.Drawing.Point(128, 120)
        Me.cmbCustomer.Name = "cmbCustomer"
        Me.cmbCustomer.Size = New System.Drawing.Size(278, 21)
        Me.cmbCustomer.TabIndex = 187
        Me.cmbCustomer.Visible = False
        '
        'lblCustomerType
        '
        Me.lblCustomerType.AutoSize = True
        Me.lblCustomerType.Location = New System.Drawing.Point(5, 100)
        Me.lblCustomerType.Name = "lblCustomerType"
        Me.lblCustomerType.Size = New System.Drawing.Size(78, 13)
        Me.lblCustomerType.TabIndex = 188
        Me.lblCustomerType.Text = "Customer Type"
        '
        'txtCustomer
        '
        Me.txtCustomer.Location = New System.Drawing.Point(128, 122)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Size = New System.Drawing.Size(248, 20)
        Me.txtCustomer.TabIndex = 191
        Me.txtCustomer.Visible = False
        '
        'txtCustAddress
        '
        Me.txtCustAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtCustAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCustAddress.Location = New System.Drawing.Point(128, 146)
        Me.txtCustAddress.MaxLength = 50
        Me.txtCustAddress.Multiline = True
        Me.txtCustAddress.Name = "txtCustAddress"
        Me.txtCustAddress.Size = New System.Drawing.Size(278, 41)
        Me.txtCustAddress.TabIndex = 193
        '
        'lblCustAddress
        '
        Me.lblCustAddress.AutoSize = True
        Me.lblCustAddress.Location = New System.Drawing.Point(5, 161)
        Me.lblCustAddress.Name = "lblCustAddress"
        Me.lblCustAddress.Size = New System.Drawing.Size(99, 13)
        Me.lblCustAddress.TabIndex = 192
        Me.lblCustAddress.Text = "Customer's Address"
        '
        'cmbSalesMan
        '
        Me.cmbSalesMan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSalesMan.FormattingEnabled = True
        Me.cmbSalesMan.Location = New System.Drawing.Point(514, 105)
        Me.cmbSalesMan.Name = "cmbSalesMan"
        Me.cmbSalesMan.Size = New System.Drawing.Size(278, 21)
        Me.cmbSalesMan.TabIndex = 194
        '
        'lblSalesMan
        '
        Me.lblSalesMan.AutoSize = True
        Me.lblSalesMan.Location = New System.Drawing.Point(414, 107)
        Me.lblSalesMan.Name = "lblSalesMan"
        Me.lblSalesMan.Size = New System.Drawing.Size(57, 13)
        Me.lblSalesMan.TabIndex = 195
        Me.lblSalesMan.Text = "Sales Man"
        '
        'txtTotalSalesValue
        '
        Me.txtTotalSalesValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalSalesValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalSalesValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalSalesValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalSalesValue.Location = New System.Drawing.Point(128, 190)
        Me.txtTotalSalesValue.Name = "txtTotalSalesValue"
        Me.txtTotalSalesValue.Size = New System.Drawing.Size(179, 20)
        Me.txtTotalSalesValue.TabIndex = 197
        Me.txtTotalSalesValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalSalesValue
        '
        Me.lblTotalSalesValue.AutoSize = True
        Me.lblTotalSalesValue.Location = New System.Drawing.Point(5, 192)
        Me.lblTotalSalesValue.Name = "lblTotalSalesValue"
        Me.lblTotalSalesValue.Size = New System.Drawing.Size(90, 13)
        Me.lblTotalSalesValue.TabIndex = 196
        Me.lblTotalSalesValue.Text = "Total Sales Value"
        '
        'dgvSales
        '
        Me.dgvSales.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedHeaders
        Me.dgvSales.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvSales.ColumnHeadersHeight = 18
        Me.dgvSales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSN, Me.clmStockItem, Me.clmLocation, Me.clmQty, Me.clmPrice, Me.clmTotal, Me.clmBulkRetFact, Me.clmUnitQty, Me.clmAltUnitQty, Me.clmUnitSellPrice, Me.clmAltUnitSellPrice, Me.clmGLAccount})
        Me.dgvSales.EnableHeadersVisualStyles = False
        Me.dgvSales.Location = New System.Drawing.Point(8, 228)
        Me.dgvSales.Name = "dgvSales"
        Me.dgvSales.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvSales.Size = New System.Drawing.Size(880, 255)
        Me.dgvSales.TabIndex = 198
        '
        'clmSN
        '
        Me.clmSN.HeaderText = "SN"
        Me.clmSN.Name = "clmSN"
        Me.clmSN.ReadOnly = True
        Me.clmSN.Width = 140
        '
        'clmStockItem
        '
        Me.clmStockItem.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.clmStockItem.DropDownWidth = 500
        Me.clmStockItem.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmStockItem.HeaderText = "Stock Item"
        Me.clmStockItem.Name = "clmStockItem"
        Me.clmStockItem.ToolTipText = "Select Stock Item"
        Me.clmStockItem.Width = 140
        '
        'clmLocation
        '
        Me.clmLocation.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.clmLocation.DropDownWidth = 500
        Me.clmLocation.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmLocation.HeaderText = "Stock Location"
        Me.clmLocation.Name = "clmLocation"
        Me.clmLocation.ToolTipText = "Select Stock Location"
        Me.clmLocation.Width = 139
        '
        'clmQty
        '
        Me.clmQty.HeaderText = "Quantity"
        Me.clmQty.Name = "clmQty"
        Me.clmQty.ReadOnly = True
        Me.clmQty.Width = 140
        '
        'clmPrice
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmPrice.DefaultCellStyle = DataGridViewCellStyle1
        Me.clmPrice.HeaderText = "Selling Price"
        Me.clmPrice.Name = "clmPrice"
        Me.clmPrice.ReadOnly = True
        Me.clmPrice.Width = 140
        '
        'clmTotal
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmTotal.DefaultCellStyle = DataGridViewCellStyle2
        Me.clmTotal.HeaderText = "Total Amount"
        Me.clmTotal.Name = "clmTotal"
        Me.clmTotal.ReadOnly = True
        Me.clmTotal.Width = 140
        '
        'clmBulkRetFact
        '
        Me.clmBulkRetFact.HeaderText = "Bulk Ret Factor"
        Me.clmBulkRetFact.Name = "clmBulkRetFact"
        Me.clmBulkRetFact.ReadOnly = True
        Me.clmBulkRetFact.Visible = False
        '
        'clmUnitQty
        '
        Me.clmUnitQty.HeaderText = "UnitQty"
        Me.clmUnitQty.Name = "clmUnitQty"
        Me.clmUnitQty.ReadOnly = True
        Me.clmUnitQty.Visible = False
        '
        'clmAltUnitQty
        '
        Me.clmAltUnitQty.HeaderText = "AltUnitQty"
        Me.clmAltUnitQty.Name = "clmAltUnitQty"
        Me.clmAltUnitQty.ReadOnly = True
        Me.clmAltUnitQty.Visible = False
        '
        'clmUnitSellPrice
        '
        Me.clmUnitSellPrice.HeaderText = "UnitSellPrice"
        Me.clmUnitSellPrice.Name = "clmUnitSellPrice"
        Me.clmUnitSellPrice.ReadOnly = True
        Me.clmUnitSellPrice.Visible = False
        '
        'clmAltUnitSellPrice
        '
        Me.clmAltUnitSellPrice.HeaderText = "AltUnitSellPrice"
        Me.clmAltUnitSellPrice.Name = "clmAltUnitSellPrice"
        Me.clmAltUnitSellPrice.ReadOnly = True
        Me.clmAltUnitSellPrice.Visible = False
        '
        'clmGLAccount
        '
        Me.clmGLAccount.HeaderText = "GLAccount"
        Me.clmGLAccount.Name = "clmGLAccount"
        Me.clmGLAccount.ReadOnly = True
        Me.clmGLAccount.Visible = False
        '
        'txtTotalItems
        '
        Me.txtTotalItems.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalItems.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalItems.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalItems.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalItems.Location = New System.Drawing.Point(128, 14)
        Me.txtTotalItems.Name = "txtTotalItems"
        Me.txtTotalItems.ReadOnly = True
        Me.txtTotalItems.Size = New System.Drawing.Size(148, 20)
        Me.txtTotalItems.TabIndex = 200
        Me.txtTotalItems.Text = "0"
        Me.txtTotalItems.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 13)
        Me.Label4.TabIndex = 199
        Me.Label4.Text = "Total Sales Items Value"
        '
        'txtDiscountPer
        '
        Me.txtDiscountPer.BackColor = System.Drawing.SystemColors.Window
        Me.txtDiscountPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiscountPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscountPer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDiscountPer.Location = New System.Drawing.Point(128, 40)
        Me.txtDiscountPer.MaxLength = 3
        Me.txtDiscountPer.Name = "txtDiscountPer"
        Me.txtDiscountPer.Size = New System.Drawing.Size(38, 20)
        Me.txtDiscountPer.TabIndex = 202
        Me.txtDiscountPer.Text = "0"
        Me.txtDiscountPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 201
        Me.Label6.Text = "Discount"
        '
        'txtDiscount
        '
        Me.txtDiscount.BackColor = System.Drawing.SystemColors.Window
        Me.txtDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDiscount.Location = New System.Drawing.Point(192, 40)
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.Size = New System.Drawing.Size(84, 20)
        Me.txtDiscount.TabIndex = 203
        Me.txtDiscount.Text = "0"
        Me.txtDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLessDiscount
        '
        Me.txtLessDiscount.BackColor = System.Drawing.SystemColors.Window
        Me.txtLessDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLessDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLessDiscount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLessDiscount.Location = New System.Drawing.Point(128, 65)
        Me.txtLessDiscount.Name = "txtLessDiscount"
        Me.txtLessDiscount.ReadOnly = True
        Me.txtLessDiscount.Size = New System.Drawing.Size(148, 20)
        Me.txtLessDiscount.TabIndex = 205
        Me.txtLessDiscount.Text = "0"
        Me.txtLessDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 13)
        Me.Label7.TabIndex = 204
        Me.Label7.Text = "Sales Less Discount"
        '
        'txtVAT
        '
        Me.txtVAT.BackColor = System.Drawing.SystemColors.Window
        Me.txtVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVAT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVAT.Location = New System.Drawing.Point(192, 89)
        Me.txtVAT.Name = "txtVAT"
        Me.txtVAT.Size = New System.Drawing.Size(84, 20)
        Me.txtVAT.TabIndex = 208
        Me.txtVAT.Text = "0"
        Me.txtVAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVATPer
        '
        Me.txtVATPer.BackColor = System.Drawing.SystemColors.Window
        Me.txtVATPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVATPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVATPer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVATPer.Location = New System.Drawing.Point(128, 89)
        Me.txtVATPer.MaxLength = 3
        Me.txtVATPer.Name = "txtVATPer"
        Me.txtVATPer.Size = New System.Drawing.Size(44, 20)
        Me.txtVATPer.TabIndex = 207
        Me.txtVATPer.Text = "0"
        Me.txtVATPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 91)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(28, 13)
        Me.Label9.TabIndex = 206
        Me.Label9.Text = "VAT"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(173, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 13)
        Me.Label10.TabIndex = 209
        Me.Label10.Text = "%"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(175, 93)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 13)
        Me.Label11.TabIndex = 210
        Me.Label11.Text = "%"
        '
        'txtNetSalesValue
        '
        Me.txtNetSalesValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtNetSalesValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetSalesValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetSalesValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNetSalesValue.Location = New System.Drawing.Point(128, 139)
        Me.txtNetSalesValue.Name = "txtNetSalesValue"
        Me.txtNetSalesValue.ReadOnly = True
        Me.txtNetSalesValue.Size = New System.Drawing.Size(148, 20)
        Me.txtNetSalesValue.TabIndex = 212
        Me.txtNetSalesValue.Text = "0"
        Me.txtNetSalesValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 141)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 13)
        Me.Label12.TabIndex = 211
        Me.Label12.Text = "Net Sales Value"
        '
        'grpSalesTotal
        '
        Me.grpSalesTotal.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.grpSalesTotal.BackColor = System.Drawing.Color.Transparent
        Me.grpSalesTotal.Controls.Add(Me.Label15)
        Me.grpSalesTotal.Controls.Add(Me.Label4)
        Me.grpSalesTotal.Controls.Add(Me.txtNetSalesValue)
        Me.grpSalesTotal.Controls.Add(Me.txtTotalItems)
        Me.grpSalesTotal.Controls.Add(Me.txtCommissionPer)
        Me.grpSalesTotal.Controls.Add(Me.Label12)
        Me.grpSalesTotal.Controls.Add(Me.Label6)
        Me.grpSalesTotal.Controls.Add(Me.Label11)
        Me.grpSalesTotal.Controls.Add(Me.Label16)
        Me.grpSalesTotal.Controls.Add(Me.txtDiscountPer)
        Me.grpSalesTotal.Controls.Add(Me.Label10)
        Me.grpSalesTotal.Controls.Add(Me.txtDiscount)
        Me.grpSalesTotal.Controls.Add(Me.txtCommission)
        Me.grpSalesTotal.Controls.Add(Me.txtVAT)
        Me.grpSalesTotal.Controls.Add(Me.Label7)
        Me.grpSalesTotal.Controls.Add(Me.txtVATPer)
        Me.grpSalesTotal.Controls.Add(Me.txtLessDiscount)
        Me.grpSalesTotal.Controls.Add(Me.Label9)
        Me.grpSalesTotal.Location = New System.Drawing.Point(612, 487)
        Me.grpSalesTotal.Name = "grpSalesTotal"
        Me.grpSalesTotal.Size = New System.Drawing.Size(280, 167)
        Me.grpSalesTotal.TabIndex = 213
        Me.grpSalesTotal.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 115)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(62, 13)
        Me.Label15.TabIndex = 230
        Me.Label15.Text = "Commission"
        '
        'txtCommissionPer
        '
        Me.txtCommissionPer.BackColor = System.Drawing.SystemColors.Window
        Me.txtCommissionPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCommissionPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommissionPer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCommissionPer.Location = New System.Drawing.Point(128, 113)
        Me.txtCommissionPer.MaxLength = 3
        Me.txtCommissionPer.Name = "txtCommissionPer"
        Me.txtCommissionPer.Size = New System.Drawing.Size(38, 20)
        Me.txtCommissionPer.TabIndex = 231
        Me.txtCommissionPer.Text = "0"
        Me.txtCommissionPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(173, 116)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 13)
        Me.Label16.TabIndex = 233
        Me.Label16.Text = "%"
        '
        'txtCommission
        '
        Me.txtCommission.BackColor = System.Drawing.SystemColors.Window
        Me.txtCommission.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCommission.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommission.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCommission.Location = New System.Drawing.Point(192, 113)
        Me.txtCommission.Name = "txtCommission"
        Me.txtCommission.Size = New System.Drawing.Size(84, 20)
        Me.txtCommission.TabIndex = 232
        Me.txtCommission.Text = "0"
        Me.txtCommission.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 13)
        Me.Label8.TabIndex = 217
        Me.Label8.Text = "Exchange Rate"
        '
        'txtExchangeRate
        '
        Me.txtExchangeRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExchangeRate.Location = New System.Drawing.Point(128, 74)
        Me.txtExchangeRate.Name = "txtExchangeRate"
        Me.txtExchangeRate.Size = New System.Drawing.Size(140, 18)
        Me.txtExchangeRate.TabIndex = 216
        Me.txtExchangeRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbCurrency
        '
        Me.cmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrency.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCurrency.FormattingEnabled = True
        Me.cmbCurrency.Location = New System.Drawing.Point(128, 53)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Size = New System.Drawing.Size(140, 20)
        Me.cmbCurrency.TabIndex = 214
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(5, 60)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(49, 13)
        Me.Label27.TabIndex = 215
        Me.Label27.Text = "Currency"
        '
        'lblChequeNumber
        '
        Me.lblChequeNumber.AutoSize = True
        Me.lblChequeNumber.Location = New System.Drawing.Point(657, 35)
        Me.lblChequeNumber.Name = "lblChequeNumber"
        Me.lblChequeNumber.Size = New System.Drawing.Size(84, 13)
        Me.lblChequeNumber.TabIndex = 227
        Me.lblChequeNumber.Text = "Cheque Number"
        Me.lblChequeNumber.Visible = False
        '
        'txtChequeNumber
        '
        Me.txtChequeNumber.Location = New System.Drawing.Point(751, 32)
        Me.txtChequeNumber.Name = "txtChequeNumber"
        Me.txtChequeNumber.Size = New System.Drawing.Size(137, 20)
        Me.txtChequeNumber.TabIndex = 226
        Me.txtChequeNumber.Visible = False
        '
        'CmbBankCash
        '
        Me.CmbBankCash.FormattingEnabled = True
        Me.CmbBankCash.Location = New System.Drawing.Point(514, 56)
        Me.CmbBankCash.Name = "CmbBankCash"
        Me.CmbBankCash.Size = New System.Drawing.Size(371, 21)
        Me.CmbBankCash.TabIndex = 224
        '
        'lblBankCash
        '
        Me.lblBankCash.AutoSize = True
        Me.lblBankCash.Location = New System.Drawing.Point(414, 63)
        Me.lblBankCash.Name = "lblBankCash"
        Me.lblBankCash.Size = New System.Drawing.Size(83, 13)
        Me.lblBankCash.TabIndex = 225
        Me.lblBankCash.Text = "Receiving Bank"
        '
        'CmbReceivingMode
        '
        Me.CmbReceivingMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbReceivingMode.FormattingEnabled = True
        Me.CmbReceivingMode.Location = New System.Drawing.Point(514, 29)
        Me.CmbReceivingMode.Name = "CmbReceivingMode"
        Me.CmbReceivingMode.Size = New System.Drawing.Size(135, 21)
        Me.CmbReceivingMode.TabIndex = 222
        '
        'lblReceivingMode
        '
        Me.lblReceivingMode.AutoSize = True
        Me.lblReceivingMode.Location = New System.Drawing.Point(414, 34)
        Me.lblReceivingMode.Name = "lblReceivingMode"
        Me.lblReceivingMode.Size = New System.Drawing.Size(85, 13)
        Me.lblReceivingMode.TabIndex = 223
        Me.lblReceivingMode.Text = "Receiving Mode"
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescription.Location = New System.Drawing.Point(514, 130)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(371, 57)
        Me.txtDescription.TabIndex = 229
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(414, 153)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(60, 13)
        Me.lblDescription.TabIndex = 228
        Me.lblDescription.Text = "Description"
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
        Me.tbrButtons.Size = New System.Drawing.Size(896, 26)
        Me.tbrButtons.TabIndex = 230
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
        'frmSales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(896, 657)
        Me.Controls.Add(Me.tbrButtons)
        Me.Controls.Add(Me.txtDescription)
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
        Me.Controls.Add(Me.grpSalesTotal)
        Me.Controls.Add(Me.dgvSales)
        Me.Controls.Add(Me.txtTotalSalesValue)
        Me.Controls.Add(Me.lblTotalSalesValue)
        Me.Controls.Add(Me.cmbSalesMan)
        Me.Controls.Add(Me.lblSalesMan)
        Me.Controls.Add(Me.txtCustAddress)
        Me.Controls.Add(Me.lblCustAddress)
        Me.Controls.Add(Me.txtCustomer)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.cmbCustomerType)
        Me.Controls.Add(Me.cmbCustomer)
        Me.Controls.Add(Me.lblCustomerType)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.txtSalesNumber)
        Me.Controls.Add(Me.lblSalesNumber)
        Me.Name = "frmSales"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Point Of Sales--Sales Point"
        CType(Me.dgvSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSalesTotal.ResumeLayout(False)
        Me.grpSalesTotal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
