Partial Class frmSalesTouchScreen
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesTouchScreen))
        Me.btnLvwTitle = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtBarcode = New System.Windows.Forms.TextBox
        Me.dgvSales = New System.Windows.Forms.DataGridView
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmStockItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmScreenQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmScreenPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmAltQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmAltPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmBulkRetFact = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmCostPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmStockItemCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmGLAccount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmLoyaltyPoint = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDiscountRate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnSell = New System.Windows.Forms.Button
        Me.lvwStockItems = New System.Windows.Forms.ListView
        Me.ImgLstStockItem = New System.Windows.Forms.ImageList(Me.components)
        Me.grpAdd = New System.Windows.Forms.GroupBox
        Me.lblUnitPrice = New System.Windows.Forms.Label
        Me.lblBulkQty = New System.Windows.Forms.Label
        Me.lblBulkPrice = New System.Windows.Forms.Label
        Me.lblDscRate = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblUnitCostPrice = New System.Windows.Forms.Label
        Me.lblAltUnitCostPrice = New System.Windows.Forms.Label
        Me.lblBulkRetFact = New System.Windows.Forms.Label
        Me.lblQty2 = New System.Windows.Forms.Label
        Me.lblStockCode = New System.Windows.Forms.Label
        Me.lblStockName = New System.Windows.Forms.Label
        Me.btnAddItem = New System.Windows.Forms.Button
        Me.lblAltUnit = New System.Windows.Forms.Label
        Me.txtAltQty = New System.Windows.Forms.TextBox
        Me.txtAltPrice = New System.Windows.Forms.TextBox
        Me.lblUnit = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.lblQty = New System.Windows.Forms.Label
        Me.txtPrice = New System.Windows.Forms.TextBox
        Me.lblPrice = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtChange = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTender = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.grpSalesTotal = New System.Windows.Forms.GroupBox
        Me.lblPaymentModeAnalysis = New System.Windows.Forms.Label
        Me.txtTotalRewardPoints = New System.Windows.Forms.TextBox
        Me.chkRewardPoints = New System.Windows.Forms.CheckBox
        Me.lblTotalRewardPoints = New System.Windows.Forms.Label
        Me.txtExtraCharge = New System.Windows.Forms.TextBox
        Me.txtExtraChargePer = New System.Windows.Forms.TextBox
        Me.lblExtraCharge = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTotalPoints = New System.Windows.Forms.TextBox
        Me.lblNetSalesValue = New System.Windows.Forms.Label
        Me.lblTotalPoints = New System.Windows.Forms.Label
        Me.lblTotalItems = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCommissionPer = New System.Windows.Forms.TextBox
        Me.txtLessDiscount = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDiscountPer = New System.Windows.Forms.TextBox
        Me.txtDiscount = New System.Windows.Forms.TextBox
        Me.txtCommission = New System.Windows.Forms.TextBox
        Me.txtVAT = New System.Windows.Forms.TextBox
        Me.txtVATPer = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtLoyaltyPoints = New System.Windows.Forms.TextBox
        Me.lblPhone = New System.Windows.Forms.Label
        Me.lblLoyaltyPoints = New System.Windows.Forms.Label
        Me.cmbSalesOrder = New System.Windows.Forms.ComboBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblSalesOrder = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.cmbPaymentMode = New System.Windows.Forms.ComboBox
        Me.lblPaymentMode = New System.Windows.Forms.Label
        Me.txtSalesNumber = New System.Windows.Forms.TextBox
        Me.cmbServiceMan = New System.Windows.Forms.ComboBox
        Me.lblSalesNumber = New System.Windows.Forms.Label
        Me.lblServiceMan = New System.Windows.Forms.Label
        Me.txtCustomer = New System.Windows.Forms.TextBox
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.cmbCustomer = New System.Windows.Forms.ComboBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.cmbCustomerType = New System.Windows.Forms.ComboBox
        Me.lblCustomer = New System.Windows.Forms.Label
        Me.lblCustomerType = New System.Windows.Forms.Label
        Me.lblLocation = New System.Windows.Forms.Label
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.btnRetrieve = New System.Windows.Forms.Button
        Me.lblCustomerBarcode = New System.Windows.Forms.Label
        Me.txtCustomerBarcode = New System.Windows.Forms.TextBox
        Me.cmbLocation = New System.Windows.Forms.ComboBox
        CType(Me.dgvSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAdd.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpSalesTotal.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnLvwTitle
        '
        Me.btnLvwTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLvwTitle.BackColor = System.Drawing.Color.ForestGreen
        Me.btnLvwTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLvwTitle.ForeColor = System.Drawing.SystemColors.Control
        Me.btnLvwTitle.Location = New System.Drawing.Point(4, 214)
        Me.btnLvwTitle.Name = "btnLvwTitle"
        Me.btnLvwTitle.Size = New System.Drawing.Size(470, 49)
        Me.btnLvwTitle.TabIndex = 329
        Me.btnLvwTitle.Text = "ITEM SUBGROUPS"
        Me.btnLvwTitle.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(379, 173)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(96, 15)
        Me.Label20.TabIndex = 328
        Me.Label20.Text = "Barcode Input"
        '
        'txtBarcode
        '
        Me.txtBarcode.Location = New System.Drawing.Point(351, 191)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(165, 20)
        Me.txtBarcode.TabIndex = 326
        '
        'dgvSales
        '
        Me.dgvSales.AllowUserToAddRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.ForestGreen
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvSales.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvSales.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.dgvSales.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedHeaders
        Me.dgvSales.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvSales.ColumnHeadersHeight = 18
        Me.dgvSales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSN, Me.clmStockItem, Me.clmScreenQty, Me.clmScreenPrice, Me.clmTotal, Me.clmQty, Me.clmAltQty, Me.clmPrice, Me.clmAltPrice, Me.clmBulkRetFact, Me.clmCostPrice, Me.clmStockItemCode, Me.clmGLAccount, Me.clmLoyaltyPoint, Me.clmDiscountRate})
        Me.dgvSales.EnableHeadersVisualStyles = False
        Me.dgvSales.Location = New System.Drawing.Point(475, 373)
        Me.dgvSales.Name = "dgvSales"
        Me.dgvSales.ReadOnly = True
        Me.dgvSales.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSales.Size = New System.Drawing.Size(383, 225)
        Me.dgvSales.TabIndex = 325
        '
        'clmSN
        '
        Me.clmSN.HeaderText = "SN"
        Me.clmSN.Name = "clmSN"
        Me.clmSN.ReadOnly = True
        Me.clmSN.Visible = False
        Me.clmSN.Width = 40
        '
        'clmStockItem
        '
        Me.clmStockItem.HeaderText = "Stock Item"
        Me.clmStockItem.Name = "clmStockItem"
        Me.clmStockItem.ReadOnly = True
        Me.clmStockItem.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmStockItem.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmStockItem.ToolTipText = "Select Stock Item"
        Me.clmStockItem.Width = 120
        '
        'clmScreenQty
        '
        Me.clmScreenQty.HeaderText = "Qty"
        Me.clmScreenQty.Name = "clmScreenQty"
        Me.clmScreenQty.ReadOnly = True
        Me.clmScreenQty.Width = 70
        '
        'clmScreenPrice
        '
        Me.clmScreenPrice.HeaderText = "Price"
        Me.clmScreenPrice.Name = "clmScreenPrice"
        Me.clmScreenPrice.ReadOnly = True
        Me.clmScreenPrice.Width = 70
        '
        'clmTotal
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmTotal.DefaultCellStyle = DataGridViewCellStyle3
        Me.clmTotal.HeaderText = "Total Amount"
        Me.clmTotal.Name = "clmTotal"
        Me.clmTotal.ReadOnly = True
        Me.clmTotal.Width = 80
        '
        'clmQty
        '
        Me.clmQty.HeaderText = "Qty"
        Me.clmQty.Name = "clmQty"
        Me.clmQty.ReadOnly = True
        Me.clmQty.Visible = False
        Me.clmQty.Width = 70
        '
        'clmAltQty
        '
        Me.clmAltQty.HeaderText = "Qty(Retail)"
        Me.clmAltQty.Name = "clmAltQty"
        Me.clmAltQty.ReadOnly = True
        Me.clmAltQty.Visible = False
        Me.clmAltQty.Width = 60
        '
        'clmPrice
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmPrice.DefaultCellStyle = DataGridViewCellStyle4
        Me.clmPrice.HeaderText = "Price"
        Me.clmPrice.Name = "clmPrice"
        Me.clmPrice.ReadOnly = True
        Me.clmPrice.Visible = False
        Me.clmPrice.Width = 80
        '
        'clmAltPrice
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmAltPrice.DefaultCellStyle = DataGridViewCellStyle5
        Me.clmAltPrice.HeaderText = "Price(Retail)"
        Me.clmAltPrice.Name = "clmAltPrice"
        Me.clmAltPrice.ReadOnly = True
        Me.clmAltPrice.Visible = False
        Me.clmAltPrice.Width = 80
        '
        'clmBulkRetFact
        '
        Me.clmBulkRetFact.HeaderText = "Bulk Ret Factor"
        Me.clmBulkRetFact.Name = "clmBulkRetFact"
        Me.clmBulkRetFact.ReadOnly = True
        Me.clmBulkRetFact.Visible = False
        '
        'clmCostPrice
        '
        Me.clmCostPrice.HeaderText = "Cost Price"
        Me.clmCostPrice.Name = "clmCostPrice"
        Me.clmCostPrice.ReadOnly = True
        Me.clmCostPrice.Visible = False
        '
        'clmStockItemCode
        '
        Me.clmStockItemCode.HeaderText = "Item Code"
        Me.clmStockItemCode.Name = "clmStockItemCode"
        Me.clmStockItemCode.ReadOnly = True
        Me.clmStockItemCode.Visible = False
        '
        'clmGLAccount
        '
        Me.clmGLAccount.HeaderText = "GLAccount"
        Me.clmGLAccount.Name = "clmGLAccount"
        Me.clmGLAccount.ReadOnly = True
        Me.clmGLAccount.Visible = False
        '
        'clmLoyaltyPoint
        '
        Me.clmLoyaltyPoint.HeaderText = "Loyalty Point"
        Me.clmLoyaltyPoint.Name = "clmLoyaltyPoint"
        Me.clmLoyaltyPoint.ReadOnly = True
        Me.clmLoyaltyPoint.Visible = False
        '
        'clmDiscountRate
        '
        Me.clmDiscountRate.HeaderText = "Dsc Rate"
        Me.clmDiscountRate.Name = "clmDiscountRate"
        Me.clmDiscountRate.ReadOnly = True
        '
        'btnSell
        '
        Me.btnSell.BackColor = System.Drawing.Color.ForestGreen
        Me.btnSell.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSell.ForeColor = System.Drawing.SystemColors.Control
        Me.btnSell.Location = New System.Drawing.Point(351, 38)
        Me.btnSell.Name = "btnSell"
        Me.btnSell.Size = New System.Drawing.Size(175, 92)
        Me.btnSell.TabIndex = 324
        Me.btnSell.Text = "SELL"
        Me.btnSell.UseVisualStyleBackColor = False
        '
        'lvwStockItems
        '
        Me.lvwStockItems.BackColor = System.Drawing.Color.SeaGreen
        Me.lvwStockItems.ForeColor = System.Drawing.SystemColors.Info
        Me.lvwStockItems.LargeImageList = Me.ImgLstStockItem
        Me.lvwStockItems.Location = New System.Drawing.Point(4, 259)
        Me.lvwStockItems.Name = "lvwStockItems"
        Me.lvwStockItems.Size = New System.Drawing.Size(470, 339)
        Me.lvwStockItems.SmallImageList = Me.ImgLstStockItem
        Me.lvwStockItems.TabIndex = 323
        Me.lvwStockItems.UseCompatibleStateImageBehavior = False
        '
        'ImgLstStockItem
        '
        Me.ImgLstStockItem.ImageStream = CType(resources.GetObject("ImgLstStockItem.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLstStockItem.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgLstStockItem.Images.SetKeyName(0, "ItemGroupIcon.png")
        '
        'grpAdd
        '
        Me.grpAdd.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.grpAdd.Controls.Add(Me.lblUnitPrice)
        Me.grpAdd.Controls.Add(Me.lblBulkQty)
        Me.grpAdd.Controls.Add(Me.lblBulkPrice)
        Me.grpAdd.Controls.Add(Me.lblDscRate)
        Me.grpAdd.Controls.Add(Me.btnClose)
        Me.grpAdd.Controls.Add(Me.lblUnitCostPrice)
        Me.grpAdd.Controls.Add(Me.lblAltUnitCostPrice)
        Me.grpAdd.Controls.Add(Me.lblBulkRetFact)
        Me.grpAdd.Controls.Add(Me.lblQty2)
        Me.grpAdd.Controls.Add(Me.lblStockCode)
        Me.grpAdd.Controls.Add(Me.lblStockName)
        Me.grpAdd.Controls.Add(Me.btnAddItem)
        Me.grpAdd.Controls.Add(Me.lblAltUnit)
        Me.grpAdd.Controls.Add(Me.txtAltQty)
        Me.grpAdd.Controls.Add(Me.txtAltPrice)
        Me.grpAdd.Controls.Add(Me.lblUnit)
        Me.grpAdd.Controls.Add(Me.Label8)
        Me.grpAdd.Controls.Add(Me.txtQty)
        Me.grpAdd.Controls.Add(Me.lblQty)
        Me.grpAdd.Controls.Add(Me.txtPrice)
        Me.grpAdd.Controls.Add(Me.lblPrice)
        Me.grpAdd.Location = New System.Drawing.Point(480, 231)
        Me.grpAdd.Name = "grpAdd"
        Me.grpAdd.Size = New System.Drawing.Size(378, 136)
        Me.grpAdd.TabIndex = 322
        Me.grpAdd.TabStop = False
        Me.grpAdd.Text = "Add / Remove Sales on the Grid"
        '
        'lblUnitPrice
        '
        Me.lblUnitPrice.AutoSize = True
        Me.lblUnitPrice.Location = New System.Drawing.Point(230, 43)
        Me.lblUnitPrice.Name = "lblUnitPrice"
        Me.lblUnitPrice.Size = New System.Drawing.Size(13, 13)
        Me.lblUnitPrice.TabIndex = 328
        Me.lblUnitPrice.Text = "0"
        Me.lblUnitPrice.Visible = False
        '
        'lblBulkQty
        '
        Me.lblBulkQty.AutoSize = True
        Me.lblBulkQty.Location = New System.Drawing.Point(279, 43)
        Me.lblBulkQty.Name = "lblBulkQty"
        Me.lblBulkQty.Size = New System.Drawing.Size(13, 13)
        Me.lblBulkQty.TabIndex = 327
        Me.lblBulkQty.Text = "0"
        Me.lblBulkQty.Visible = False
        '
        'lblBulkPrice
        '
        Me.lblBulkPrice.AutoSize = True
        Me.lblBulkPrice.Location = New System.Drawing.Point(249, 43)
        Me.lblBulkPrice.Name = "lblBulkPrice"
        Me.lblBulkPrice.Size = New System.Drawing.Size(13, 13)
        Me.lblBulkPrice.TabIndex = 326
        Me.lblBulkPrice.Text = "0"
        Me.lblBulkPrice.Visible = False
        '
        'lblDscRate
        '
        Me.lblDscRate.AutoSize = True
        Me.lblDscRate.Location = New System.Drawing.Point(302, 64)
        Me.lblDscRate.Name = "lblDscRate"
        Me.lblDscRate.Size = New System.Drawing.Size(52, 13)
        Me.lblDscRate.TabIndex = 325
        Me.lblDscRate.Text = "Dsc Rate"
        Me.lblDscRate.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(358, 7)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(19, 19)
        Me.btnClose.TabIndex = 324
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblUnitCostPrice
        '
        Me.lblUnitCostPrice.AutoSize = True
        Me.lblUnitCostPrice.Location = New System.Drawing.Point(320, 16)
        Me.lblUnitCostPrice.Name = "lblUnitCostPrice"
        Me.lblUnitCostPrice.Size = New System.Drawing.Size(13, 13)
        Me.lblUnitCostPrice.TabIndex = 323
        Me.lblUnitCostPrice.Text = "0"
        Me.lblUnitCostPrice.Visible = False
        '
        'lblAltUnitCostPrice
        '
        Me.lblAltUnitCostPrice.AutoSize = True
        Me.lblAltUnitCostPrice.Location = New System.Drawing.Point(320, 37)
        Me.lblAltUnitCostPrice.Name = "lblAltUnitCostPrice"
        Me.lblAltUnitCostPrice.Size = New System.Drawing.Size(13, 13)
        Me.lblAltUnitCostPrice.TabIndex = 322
        Me.lblAltUnitCostPrice.Text = "0"
        Me.lblAltUnitCostPrice.Visible = False
        '
        'lblBulkRetFact
        '
        Me.lblBulkRetFact.AutoSize = True
        Me.lblBulkRetFact.Location = New System.Drawing.Point(273, 25)
        Me.lblBulkRetFact.Name = "lblBulkRetFact"
        Me.lblBulkRetFact.Size = New System.Drawing.Size(13, 13)
        Me.lblBulkRetFact.TabIndex = 321
        Me.lblBulkRetFact.Text = "1"
        Me.lblBulkRetFact.Visible = False
        '
        'lblQty2
        '
        Me.lblQty2.AutoSize = True
        Me.lblQty2.Location = New System.Drawing.Point(175, 37)
        Me.lblQty2.Name = "lblQty2"
        Me.lblQty2.Size = New System.Drawing.Size(38, 13)
        Me.lblQty2.TabIndex = 320
        Me.lblQty2.Text = "Alt Qty"
        '
        'lblStockCode
        '
        Me.lblStockCode.AutoSize = True
        Me.lblStockCode.Location = New System.Drawing.Point(186, 16)
        Me.lblStockCode.Name = "lblStockCode"
        Me.lblStockCode.Size = New System.Drawing.Size(60, 13)
        Me.lblStockCode.TabIndex = 319
        Me.lblStockCode.Text = "stock code"
        Me.lblStockCode.Visible = False
        '
        'lblStockName
        '
        Me.lblStockName.AutoSize = True
        Me.lblStockName.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.lblStockName.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStockName.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblStockName.Location = New System.Drawing.Point(65, 16)
        Me.lblStockName.Name = "lblStockName"
        Me.lblStockName.Size = New System.Drawing.Size(58, 25)
        Me.lblStockName.TabIndex = 318
        Me.lblStockName.Text = "CRT"
        '
        'btnAddItem
        '
        Me.btnAddItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddItem.BackColor = System.Drawing.Color.ForestGreen
        Me.btnAddItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddItem.ForeColor = System.Drawing.SystemColors.Control
        Me.btnAddItem.Location = New System.Drawing.Point(241, 87)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Size = New System.Drawing.Size(137, 49)
        Me.btnAddItem.TabIndex = 317
        Me.btnAddItem.Text = "ADD"
        Me.btnAddItem.UseVisualStyleBackColor = False
        '
        'lblAltUnit
        '
        Me.lblAltUnit.AutoSize = True
        Me.lblAltUnit.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.lblAltUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAltUnit.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblAltUnit.Location = New System.Drawing.Point(229, 59)
        Me.lblAltUnit.Name = "lblAltUnit"
        Me.lblAltUnit.Size = New System.Drawing.Size(58, 25)
        Me.lblAltUnit.TabIndex = 311
        Me.lblAltUnit.Text = "CRT"
        '
        'txtAltQty
        '
        Me.txtAltQty.Location = New System.Drawing.Point(163, 53)
        Me.txtAltQty.Multiline = True
        Me.txtAltQty.Name = "txtAltQty"
        Me.txtAltQty.Size = New System.Drawing.Size(60, 38)
        Me.txtAltQty.TabIndex = 308
        '
        'txtAltPrice
        '
        Me.txtAltPrice.Location = New System.Drawing.Point(163, 95)
        Me.txtAltPrice.Multiline = True
        Me.txtAltPrice.Name = "txtAltPrice"
        Me.txtAltPrice.Size = New System.Drawing.Size(61, 38)
        Me.txtAltPrice.TabIndex = 310
        '
        'lblUnit
        '
        Me.lblUnit.AutoSize = True
        Me.lblUnit.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.lblUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnit.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblUnit.Location = New System.Drawing.Point(102, 59)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(58, 25)
        Me.lblUnit.TabIndex = 306
        Me.lblUnit.Text = "CRT"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 13)
        Me.Label8.TabIndex = 299
        Me.Label8.Text = "Stock Item"
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(40, 55)
        Me.txtQty.Multiline = True
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(60, 38)
        Me.txtQty.TabIndex = 301
        '
        'lblQty
        '
        Me.lblQty.AutoSize = True
        Me.lblQty.Location = New System.Drawing.Point(9, 64)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(23, 13)
        Me.lblQty.TabIndex = 300
        Me.lblQty.Text = "Qty"
        '
        'txtPrice
        '
        Me.txtPrice.Location = New System.Drawing.Point(40, 95)
        Me.txtPrice.Multiline = True
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(60, 38)
        Me.txtPrice.TabIndex = 305
        '
        'lblPrice
        '
        Me.lblPrice.AutoSize = True
        Me.lblPrice.Location = New System.Drawing.Point(5, 111)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(31, 13)
        Me.lblPrice.TabIndex = 304
        Me.lblPrice.Text = "Price"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.GroupBox2.Controls.Add(Me.txtChange)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtTender)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(532, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(325, 47)
        Me.GroupBox2.TabIndex = 321
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Cash Drawer"
        '
        'txtChange
        '
        Me.txtChange.BackColor = System.Drawing.SystemColors.Window
        Me.txtChange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChange.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtChange.Location = New System.Drawing.Point(194, 17)
        Me.txtChange.Name = "txtChange"
        Me.txtChange.ReadOnly = True
        Me.txtChange.Size = New System.Drawing.Size(95, 20)
        Me.txtChange.TabIndex = 237
        Me.txtChange.Text = "0"
        Me.txtChange.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(149, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 236
        Me.Label3.Text = "Change"
        '
        'txtTender
        '
        Me.txtTender.BackColor = System.Drawing.SystemColors.Window
        Me.txtTender.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTender.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTender.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTender.Location = New System.Drawing.Point(52, 17)
        Me.txtTender.Name = "txtTender"
        Me.txtTender.Size = New System.Drawing.Size(95, 20)
        Me.txtTender.TabIndex = 235
        Me.txtTender.Text = "0"
        Me.txtTender.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 234
        Me.Label2.Text = "Tender"
        '
        'grpSalesTotal
        '
        Me.grpSalesTotal.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.grpSalesTotal.BackColor = System.Drawing.Color.Transparent
        Me.grpSalesTotal.Controls.Add(Me.lblPaymentModeAnalysis)
        Me.grpSalesTotal.Controls.Add(Me.txtTotalRewardPoints)
        Me.grpSalesTotal.Controls.Add(Me.chkRewardPoints)
        Me.grpSalesTotal.Controls.Add(Me.lblTotalRewardPoints)
        Me.grpSalesTotal.Controls.Add(Me.txtExtraCharge)
        Me.grpSalesTotal.Controls.Add(Me.txtExtraChargePer)
        Me.grpSalesTotal.Controls.Add(Me.lblExtraCharge)
        Me.grpSalesTotal.Controls.Add(Me.Label1)
        Me.grpSalesTotal.Controls.Add(Me.txtTotalPoints)
        Me.grpSalesTotal.Controls.Add(Me.lblNetSalesValue)
        Me.grpSalesTotal.Controls.Add(Me.lblTotalPoints)
        Me.grpSalesTotal.Controls.Add(Me.lblTotalItems)
        Me.grpSalesTotal.Controls.Add(Me.Label4)
        Me.grpSalesTotal.Controls.Add(Me.Label7)
        Me.grpSalesTotal.Controls.Add(Me.txtCommissionPer)
        Me.grpSalesTotal.Controls.Add(Me.txtLessDiscount)
        Me.grpSalesTotal.Controls.Add(Me.Label12)
        Me.grpSalesTotal.Controls.Add(Me.Label6)
        Me.grpSalesTotal.Controls.Add(Me.txtDiscountPer)
        Me.grpSalesTotal.Controls.Add(Me.txtDiscount)
        Me.grpSalesTotal.Controls.Add(Me.txtCommission)
        Me.grpSalesTotal.Controls.Add(Me.txtVAT)
        Me.grpSalesTotal.Controls.Add(Me.txtVATPer)
        Me.grpSalesTotal.Controls.Add(Me.Label9)
        Me.grpSalesTotal.Location = New System.Drawing.Point(532, 52)
        Me.grpSalesTotal.Name = "grpSalesTotal"
        Me.grpSalesTotal.Size = New System.Drawing.Size(326, 180)
        Me.grpSalesTotal.TabIndex = 320
        Me.grpSalesTotal.TabStop = False
        '
        'lblPaymentModeAnalysis
        '
        Me.lblPaymentModeAnalysis.AutoSize = True
        Me.lblPaymentModeAnalysis.Location = New System.Drawing.Point(201, 103)
        Me.lblPaymentModeAnalysis.Name = "lblPaymentModeAnalysis"
        Me.lblPaymentModeAnalysis.Size = New System.Drawing.Size(39, 13)
        Me.lblPaymentModeAnalysis.TabIndex = 300
        Me.lblPaymentModeAnalysis.Text = "Label8"
        Me.lblPaymentModeAnalysis.Visible = False
        '
        'txtTotalRewardPoints
        '
        Me.txtTotalRewardPoints.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalRewardPoints.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalRewardPoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalRewardPoints.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalRewardPoints.Location = New System.Drawing.Point(221, 63)
        Me.txtTotalRewardPoints.Name = "txtTotalRewardPoints"
        Me.txtTotalRewardPoints.ReadOnly = True
        Me.txtTotalRewardPoints.Size = New System.Drawing.Size(96, 20)
        Me.txtTotalRewardPoints.TabIndex = 299
        Me.txtTotalRewardPoints.Text = "0"
        Me.txtTotalRewardPoints.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkRewardPoints
        '
        Me.chkRewardPoints.AutoSize = True
        Me.chkRewardPoints.Location = New System.Drawing.Point(216, 84)
        Me.chkRewardPoints.Name = "chkRewardPoints"
        Me.chkRewardPoints.Size = New System.Drawing.Size(110, 17)
        Me.chkRewardPoints.TabIndex = 297
        Me.chkRewardPoints.Text = "Reward Customer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chkRewardPoints.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRewardPoints.UseVisualStyleBackColor = True
        '
        'lblTotalRewardPoints
        '
        Me.lblTotalRewardPoints.AutoSize = True
        Me.lblTotalRewardPoints.Location = New System.Drawing.Point(216, 49)
        Me.lblTotalRewardPoints.Name = "lblTotalRewardPoints"
        Me.lblTotalRewardPoints.Size = New System.Drawing.Size(102, 13)
        Me.lblTotalRewardPoints.TabIndex = 298
        Me.lblTotalRewardPoints.Text = "Total Points needed"
        '
        'txtExtraCharge
        '
        Me.txtExtraCharge.BackColor = System.Drawing.SystemColors.Window
        Me.txtExtraCharge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExtraCharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExtraCharge.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExtraCharge.Location = New System.Drawing.Point(132, 124)
        Me.txtExtraCharge.Name = "txtExtraCharge"
        Me.txtExtraCharge.Size = New System.Drawing.Size(63, 20)
        Me.txtExtraCharge.TabIndex = 239
        Me.txtExtraCharge.Text = "0"
        Me.txtExtraCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtExtraCharge.Visible = False
        '
        'txtExtraChargePer
        '
        Me.txtExtraChargePer.BackColor = System.Drawing.SystemColors.Window
        Me.txtExtraChargePer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExtraChargePer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExtraChargePer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExtraChargePer.Location = New System.Drawing.Point(87, 124)
        Me.txtExtraChargePer.MaxLength = 3
        Me.txtExtraChargePer.Name = "txtExtraChargePer"
        Me.txtExtraChargePer.Size = New System.Drawing.Size(44, 20)
        Me.txtExtraChargePer.TabIndex = 238
        Me.txtExtraChargePer.Text = "0"
        Me.txtExtraChargePer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtExtraChargePer.Visible = False
        '
        'lblExtraCharge
        '
        Me.lblExtraCharge.AutoSize = True
        Me.lblExtraCharge.Location = New System.Drawing.Point(8, 127)
        Me.lblExtraCharge.Name = "lblExtraCharge"
        Me.lblExtraCharge.Size = New System.Drawing.Size(82, 13)
        Me.lblExtraCharge.TabIndex = 237
        Me.lblExtraCharge.Text = "Extra Charge(%)"
        Me.lblExtraCharge.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(87, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 236
        Me.Label1.Text = "Commission(%)"
        '
        'txtTotalPoints
        '
        Me.txtTotalPoints.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalPoints.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalPoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalPoints.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalPoints.Location = New System.Drawing.Point(219, 26)
        Me.txtTotalPoints.Name = "txtTotalPoints"
        Me.txtTotalPoints.ReadOnly = True
        Me.txtTotalPoints.Size = New System.Drawing.Size(96, 20)
        Me.txtTotalPoints.TabIndex = 296
        Me.txtTotalPoints.Text = "0"
        Me.txtTotalPoints.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNetSalesValue
        '
        Me.lblNetSalesValue.AutoSize = True
        Me.lblNetSalesValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetSalesValue.ForeColor = System.Drawing.Color.DarkRed
        Me.lblNetSalesValue.Location = New System.Drawing.Point(95, 149)
        Me.lblNetSalesValue.Name = "lblNetSalesValue"
        Me.lblNetSalesValue.Size = New System.Drawing.Size(25, 25)
        Me.lblNetSalesValue.TabIndex = 235
        Me.lblNetSalesValue.Text = "0"
        '
        'lblTotalPoints
        '
        Me.lblTotalPoints.AutoSize = True
        Me.lblTotalPoints.Location = New System.Drawing.Point(216, 12)
        Me.lblTotalPoints.Name = "lblTotalPoints"
        Me.lblTotalPoints.Size = New System.Drawing.Size(99, 13)
        Me.lblTotalPoints.TabIndex = 295
        Me.lblTotalPoints.Text = "Total Loyalty Points"
        '
        'lblTotalItems
        '
        Me.lblTotalItems.AutoSize = True
        Me.lblTotalItems.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalItems.ForeColor = System.Drawing.Color.DarkRed
        Me.lblTotalItems.Location = New System.Drawing.Point(128, 10)
        Me.lblTotalItems.Name = "lblTotalItems"
        Me.lblTotalItems.Size = New System.Drawing.Size(25, 25)
        Me.lblTotalItems.TabIndex = 230
        Me.lblTotalItems.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 13)
        Me.Label4.TabIndex = 199
        Me.Label4.Text = "Total Sales Items Value"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(110, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 13)
        Me.Label7.TabIndex = 204
        Me.Label7.Text = "Sales Less Discount"
        '
        'txtCommissionPer
        '
        Me.txtCommissionPer.BackColor = System.Drawing.SystemColors.Window
        Me.txtCommissionPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCommissionPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommissionPer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCommissionPer.Location = New System.Drawing.Point(161, 82)
        Me.txtCommissionPer.MaxLength = 3
        Me.txtCommissionPer.Name = "txtCommissionPer"
        Me.txtCommissionPer.Size = New System.Drawing.Size(34, 20)
        Me.txtCommissionPer.TabIndex = 231
        Me.txtCommissionPer.Text = "0"
        Me.txtCommissionPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLessDiscount
        '
        Me.txtLessDiscount.BackColor = System.Drawing.SystemColors.Window
        Me.txtLessDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLessDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLessDiscount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLessDiscount.Location = New System.Drawing.Point(110, 55)
        Me.txtLessDiscount.Name = "txtLessDiscount"
        Me.txtLessDiscount.ReadOnly = True
        Me.txtLessDiscount.Size = New System.Drawing.Size(100, 20)
        Me.txtLessDiscount.TabIndex = 205
        Me.txtLessDiscount.Text = "0"
        Me.txtLessDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 155)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 13)
        Me.Label12.TabIndex = 211
        Me.Label12.Text = "Net Sales Value"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 201
        Me.Label6.Text = "Discount(%)"
        '
        'txtDiscountPer
        '
        Me.txtDiscountPer.BackColor = System.Drawing.SystemColors.Window
        Me.txtDiscountPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiscountPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscountPer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDiscountPer.Location = New System.Drawing.Point(69, 38)
        Me.txtDiscountPer.MaxLength = 3
        Me.txtDiscountPer.Name = "txtDiscountPer"
        Me.txtDiscountPer.Size = New System.Drawing.Size(38, 20)
        Me.txtDiscountPer.TabIndex = 202
        Me.txtDiscountPer.Text = "0"
        Me.txtDiscountPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDiscount
        '
        Me.txtDiscount.BackColor = System.Drawing.SystemColors.Window
        Me.txtDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDiscount.Location = New System.Drawing.Point(10, 59)
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.Size = New System.Drawing.Size(98, 20)
        Me.txtDiscount.TabIndex = 203
        Me.txtDiscount.Text = "0"
        Me.txtDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCommission
        '
        Me.txtCommission.BackColor = System.Drawing.SystemColors.Window
        Me.txtCommission.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCommission.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommission.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCommission.Location = New System.Drawing.Point(92, 103)
        Me.txtCommission.Name = "txtCommission"
        Me.txtCommission.Size = New System.Drawing.Size(103, 20)
        Me.txtCommission.TabIndex = 232
        Me.txtCommission.Text = "0"
        Me.txtCommission.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVAT
        '
        Me.txtVAT.BackColor = System.Drawing.SystemColors.Window
        Me.txtVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVAT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVAT.Location = New System.Drawing.Point(10, 101)
        Me.txtVAT.Name = "txtVAT"
        Me.txtVAT.Size = New System.Drawing.Size(78, 20)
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
        Me.txtVATPer.Location = New System.Drawing.Point(44, 80)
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
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 82)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 12)
        Me.Label9.TabIndex = 206
        Me.Label9.Text = "VAT(%)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbLocation)
        Me.GroupBox1.Controls.Add(Me.txtLoyaltyPoints)
        Me.GroupBox1.Controls.Add(Me.lblPhone)
        Me.GroupBox1.Controls.Add(Me.lblLoyaltyPoints)
        Me.GroupBox1.Controls.Add(Me.cmbSalesOrder)
        Me.GroupBox1.Controls.Add(Me.lblDescription)
        Me.GroupBox1.Controls.Add(Me.txtDescription)
        Me.GroupBox1.Controls.Add(Me.lblSalesOrder)
        Me.GroupBox1.Controls.Add(Me.txtPhone)
        Me.GroupBox1.Controls.Add(Me.cmbPaymentMode)
        Me.GroupBox1.Controls.Add(Me.lblPaymentMode)
        Me.GroupBox1.Controls.Add(Me.txtSalesNumber)
        Me.GroupBox1.Controls.Add(Me.cmbServiceMan)
        Me.GroupBox1.Controls.Add(Me.lblSalesNumber)
        Me.GroupBox1.Controls.Add(Me.lblServiceMan)
        Me.GroupBox1.Controls.Add(Me.txtCustomer)
        Me.GroupBox1.Controls.Add(Me.dtpDate)
        Me.GroupBox1.Controls.Add(Me.cmbCustomer)
        Me.GroupBox1.Controls.Add(Me.lblDate)
        Me.GroupBox1.Controls.Add(Me.cmbCustomerType)
        Me.GroupBox1.Controls.Add(Me.lblCustomer)
        Me.GroupBox1.Controls.Add(Me.lblCustomerType)
        Me.GroupBox1.Controls.Add(Me.lblLocation)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(339, 205)
        Me.GroupBox1.TabIndex = 319
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Basic Inputs"
        '
        'txtLoyaltyPoints
        '
        Me.txtLoyaltyPoints.Location = New System.Drawing.Point(245, 71)
        Me.txtLoyaltyPoints.Multiline = True
        Me.txtLoyaltyPoints.Name = "txtLoyaltyPoints"
        Me.txtLoyaltyPoints.ReadOnly = True
        Me.txtLoyaltyPoints.Size = New System.Drawing.Size(88, 20)
        Me.txtLoyaltyPoints.TabIndex = 334
        Me.txtLoyaltyPoints.Text = "0"
        Me.txtLoyaltyPoints.Visible = False
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Location = New System.Drawing.Point(231, 167)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(102, 13)
        Me.lblPhone.TabIndex = 340
        Me.lblPhone.Text = "Customer Phone No"
        Me.lblPhone.Visible = False
        '
        'lblLoyaltyPoints
        '
        Me.lblLoyaltyPoints.AutoSize = True
        Me.lblLoyaltyPoints.Location = New System.Drawing.Point(261, 48)
        Me.lblLoyaltyPoints.Name = "lblLoyaltyPoints"
        Me.lblLoyaltyPoints.Size = New System.Drawing.Size(72, 13)
        Me.lblLoyaltyPoints.TabIndex = 333
        Me.lblLoyaltyPoints.Text = "Loyalty Points"
        Me.lblLoyaltyPoints.Visible = False
        '
        'cmbSalesOrder
        '
        Me.cmbSalesOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSalesOrder.FormattingEnabled = True
        Me.cmbSalesOrder.Items.AddRange(New Object() {"Regular", "Registered"})
        Me.cmbSalesOrder.Location = New System.Drawing.Point(87, 181)
        Me.cmbSalesOrder.Name = "cmbSalesOrder"
        Me.cmbSalesOrder.Size = New System.Drawing.Size(139, 21)
        Me.cmbSalesOrder.TabIndex = 336
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(250, 48)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(60, 13)
        Me.lblDescription.TabIndex = 337
        Me.lblDescription.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescription.Location = New System.Drawing.Point(230, 64)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(103, 102)
        Me.txtDescription.TabIndex = 338
        '
        'lblSalesOrder
        '
        Me.lblSalesOrder.AutoSize = True
        Me.lblSalesOrder.Location = New System.Drawing.Point(9, 184)
        Me.lblSalesOrder.Name = "lblSalesOrder"
        Me.lblSalesOrder.Size = New System.Drawing.Size(79, 13)
        Me.lblSalesOrder.TabIndex = 335
        Me.lblSalesOrder.Text = "Sales Order No"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(232, 182)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(78, 20)
        Me.txtPhone.TabIndex = 339
        Me.txtPhone.Visible = False
        '
        'cmbPaymentMode
        '
        Me.cmbPaymentMode.FormattingEnabled = True
        Me.cmbPaymentMode.Location = New System.Drawing.Point(87, 161)
        Me.cmbPaymentMode.Name = "cmbPaymentMode"
        Me.cmbPaymentMode.Size = New System.Drawing.Size(139, 21)
        Me.cmbPaymentMode.Sorted = True
        Me.cmbPaymentMode.TabIndex = 333
        '
        'lblPaymentMode
        '
        Me.lblPaymentMode.AutoSize = True
        Me.lblPaymentMode.Location = New System.Drawing.Point(9, 164)
        Me.lblPaymentMode.Name = "lblPaymentMode"
        Me.lblPaymentMode.Size = New System.Drawing.Size(78, 13)
        Me.lblPaymentMode.TabIndex = 334
        Me.lblPaymentMode.Text = "Payment Mode"
        '
        'txtSalesNumber
        '
        Me.txtSalesNumber.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtSalesNumber.Location = New System.Drawing.Point(88, 19)
        Me.txtSalesNumber.Name = "txtSalesNumber"
        Me.txtSalesNumber.Size = New System.Drawing.Size(230, 20)
        Me.txtSalesNumber.TabIndex = 276
        '
        'cmbServiceMan
        '
        Me.cmbServiceMan.FormattingEnabled = True
        Me.cmbServiceMan.Location = New System.Drawing.Point(88, 138)
        Me.cmbServiceMan.Name = "cmbServiceMan"
        Me.cmbServiceMan.Size = New System.Drawing.Size(138, 21)
        Me.cmbServiceMan.Sorted = True
        Me.cmbServiceMan.TabIndex = 288
        Me.cmbServiceMan.Visible = False
        '
        'lblSalesNumber
        '
        Me.lblSalesNumber.AutoSize = True
        Me.lblSalesNumber.Location = New System.Drawing.Point(8, 26)
        Me.lblSalesNumber.Name = "lblSalesNumber"
        Me.lblSalesNumber.Size = New System.Drawing.Size(73, 13)
        Me.lblSalesNumber.TabIndex = 277
        Me.lblSalesNumber.Text = "Sales Number"
        '
        'lblServiceMan
        '
        Me.lblServiceMan.AutoSize = True
        Me.lblServiceMan.Location = New System.Drawing.Point(9, 142)
        Me.lblServiceMan.Name = "lblServiceMan"
        Me.lblServiceMan.Size = New System.Drawing.Size(67, 13)
        Me.lblServiceMan.TabIndex = 289
        Me.lblServiceMan.Text = "Service Man"
        Me.lblServiceMan.Visible = False
        '
        'txtCustomer
        '
        Me.txtCustomer.Location = New System.Drawing.Point(88, 69)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Size = New System.Drawing.Size(127, 20)
        Me.txtCustomer.TabIndex = 282
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(88, 94)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(116, 20)
        Me.dtpDate.TabIndex = 279
        '
        'cmbCustomer
        '
        Me.cmbCustomer.FormattingEnabled = True
        Me.cmbCustomer.Location = New System.Drawing.Point(88, 67)
        Me.cmbCustomer.Name = "cmbCustomer"
        Me.cmbCustomer.Size = New System.Drawing.Size(138, 21)
        Me.cmbCustomer.TabIndex = 287
        Me.cmbCustomer.Visible = False
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(7, 100)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(30, 13)
        Me.lblDate.TabIndex = 280
        Me.lblDate.Text = "Date"
        '
        'cmbCustomerType
        '
        Me.cmbCustomerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCustomerType.FormattingEnabled = True
        Me.cmbCustomerType.Items.AddRange(New Object() {"Regular", "Registered"})
        Me.cmbCustomerType.Location = New System.Drawing.Point(88, 43)
        Me.cmbCustomerType.Name = "cmbCustomerType"
        Me.cmbCustomerType.Size = New System.Drawing.Size(116, 21)
        Me.cmbCustomerType.TabIndex = 286
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.Location = New System.Drawing.Point(8, 72)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(82, 13)
        Me.lblCustomer.TabIndex = 281
        Me.lblCustomer.Text = "Customer Name"
        '
        'lblCustomerType
        '
        Me.lblCustomerType.AutoSize = True
        Me.lblCustomerType.Location = New System.Drawing.Point(8, 46)
        Me.lblCustomerType.Name = "lblCustomerType"
        Me.lblCustomerType.Size = New System.Drawing.Size(78, 13)
        Me.lblCustomerType.TabIndex = 285
        Me.lblCustomerType.Text = "Customer Type"
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(8, 118)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(48, 13)
        Me.lblLocation.TabIndex = 284
        Me.lblLocation.Text = "Location"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'btnRetrieve
        '
        Me.btnRetrieve.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRetrieve.BackColor = System.Drawing.Color.ForestGreen
        Me.btnRetrieve.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRetrieve.ForeColor = System.Drawing.SystemColors.Control
        Me.btnRetrieve.Location = New System.Drawing.Point(351, 6)
        Me.btnRetrieve.Name = "btnRetrieve"
        Me.btnRetrieve.Size = New System.Drawing.Size(175, 32)
        Me.btnRetrieve.TabIndex = 330
        Me.btnRetrieve.Text = "Retrieve Sales"
        Me.btnRetrieve.UseVisualStyleBackColor = False
        '
        'lblCustomerBarcode
        '
        Me.lblCustomerBarcode.AutoSize = True
        Me.lblCustomerBarcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerBarcode.Location = New System.Drawing.Point(357, 132)
        Me.lblCustomerBarcode.Name = "lblCustomerBarcode"
        Me.lblCustomerBarcode.Size = New System.Drawing.Size(161, 15)
        Me.lblCustomerBarcode.TabIndex = 332
        Me.lblCustomerBarcode.Text = "Customer Barcode Input"
        '
        'txtCustomerBarcode
        '
        Me.txtCustomerBarcode.Location = New System.Drawing.Point(348, 152)
        Me.txtCustomerBarcode.Name = "txtCustomerBarcode"
        Me.txtCustomerBarcode.Size = New System.Drawing.Size(165, 20)
        Me.txtCustomerBarcode.TabIndex = 331
        '
        'cmbLocation
        '
        Me.cmbLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocation.FormattingEnabled = True
        Me.cmbLocation.Items.AddRange(New Object() {"Regular", "Registered"})
        Me.cmbLocation.Location = New System.Drawing.Point(88, 115)
        Me.cmbLocation.Name = "cmbLocation"
        Me.cmbLocation.Size = New System.Drawing.Size(139, 21)
        Me.cmbLocation.TabIndex = 341
        '
        'frmSalesTouchScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.YellowGreen
        Me.ClientSize = New System.Drawing.Size(862, 605)
        Me.Controls.Add(Me.lblCustomerBarcode)
        Me.Controls.Add(Me.txtCustomerBarcode)
        Me.Controls.Add(Me.btnRetrieve)
        Me.Controls.Add(Me.btnLvwTitle)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtBarcode)
        Me.Controls.Add(Me.dgvSales)
        Me.Controls.Add(Me.btnSell)
        Me.Controls.Add(Me.lvwStockItems)
        Me.Controls.Add(Me.grpAdd)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grpSalesTotal)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.Name = "frmSalesTouchScreen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Point Of Sales Window"
        CType(Me.dgvSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAdd.ResumeLayout(False)
        Me.grpAdd.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpSalesTotal.ResumeLayout(False)
        Me.grpSalesTotal.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
