Partial Class frmSalesContainer
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tbrButtons = New System.Windows.Forms.ToolBar()
        Me.tbrSave = New System.Windows.Forms.ToolBarButton()
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton()
        Me.tbrClose = New System.Windows.Forms.ToolBarButton()
        Me.tbrPrint = New System.Windows.Forms.ToolBarButton()
        Me.tbrNew = New System.Windows.Forms.ToolBarButton()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.lblDueDate = New System.Windows.Forms.Label()
        Me.dtpDueDate = New System.Windows.Forms.DateTimePicker()
        Me.cmbSalesOrder = New System.Windows.Forms.ComboBox()
        Me.lblSalesOrder = New System.Windows.Forms.Label()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.grpPaymentModeAnalysis = New System.Windows.Forms.GroupBox()
        Me.lblPaymentModeAnalysis = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.cmbPaymentMode = New System.Windows.Forms.ComboBox()
        Me.lblPaymentMode = New System.Windows.Forms.Label()
        Me.txtTotalRewardPoints = New System.Windows.Forms.TextBox()
        Me.lblTotalRewardPoints = New System.Windows.Forms.Label()
        Me.txtTotalPoints = New System.Windows.Forms.TextBox()
        Me.lblTotalPoints = New System.Windows.Forms.Label()
        Me.txtLoyaltyPoints = New System.Windows.Forms.TextBox()
        Me.lblLoyaltyPoints = New System.Windows.Forms.Label()
        Me.lblCustomerBarcode = New System.Windows.Forms.Label()
        Me.txtCustomerBarcode = New System.Windows.Forms.TextBox()
        Me.dgvSearchItem = New System.Windows.Forms.DataGridView()
        Me.DataGridViewLinkColumn1 = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.clmSearchItemCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmSearchStockItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmSearchQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmSearchPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmSearchCostPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmSearchUnitMeasure = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmSearchBottleQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmSearchBottleDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDiscountRate2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtSearchItem = New System.Windows.Forms.TextBox()
        Me.cmbServiceMan = New System.Windows.Forms.ComboBox()
        Me.lblServiceMan = New System.Windows.Forms.Label()
        Me.txtCustomer = New System.Windows.Forms.TextBox()
        Me.cmbCustomer = New System.Windows.Forms.ComboBox()
        Me.cmbCustomerType = New System.Windows.Forms.ComboBox()
        Me.lblCustomerType = New System.Windows.Forms.Label()
        Me.LinkAdd = New System.Windows.Forms.LinkLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkChange = New System.Windows.Forms.CheckBox()
        Me.txtChange = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTender = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBarcode = New System.Windows.Forms.TextBox()
        Me.cmbLocation = New System.Windows.Forms.ComboBox()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.grpSalesTotal = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtExtraCharge = New System.Windows.Forms.TextBox()
        Me.txtExtraChargePer = New System.Windows.Forms.TextBox()
        Me.lblExtraCharge = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNetSalesValue = New System.Windows.Forms.TextBox()
        Me.txtTotalItems = New System.Windows.Forms.TextBox()
        Me.txtCommissionPer = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtDiscountPer = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDiscount = New System.Windows.Forms.TextBox()
        Me.txtCommission = New System.Windows.Forms.TextBox()
        Me.txtVAT = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtVATPer = New System.Windows.Forms.TextBox()
        Me.txtLessDiscount = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dgvSales = New System.Windows.Forms.DataGridView()
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmEdit = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.clmStockItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmScreenQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmScreenPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmBottleQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmBottleDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmCostPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmStockItemCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmLoyaltyPoint = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDiscountRate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAltPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmBulkRetFact = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAltQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmGLAccount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.btnLookup = New System.Windows.Forms.Button()
        Me.txtSalesNumber = New System.Windows.Forms.TextBox()
        Me.lblSalesNumber = New System.Windows.Forms.Label()
        Me.chkRewardPoints = New System.Windows.Forms.CheckBox()
        Me.grpPaymentModeAnalysis.SuspendLayout()
        CType(Me.dgvSearchItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.grpSalesTotal.SuspendLayout()
        CType(Me.dgvSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.tbrButtons.Size = New System.Drawing.Size(759, 26)
        Me.tbrButtons.TabIndex = 264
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
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'lblDueDate
        '
        Me.lblDueDate.AutoSize = True
        Me.lblDueDate.Location = New System.Drawing.Point(469, 99)
        Me.lblDueDate.Name = "lblDueDate"
        Me.lblDueDate.Size = New System.Drawing.Size(53, 13)
        Me.lblDueDate.TabIndex = 339
        Me.lblDueDate.Text = "Due Date"
        '
        'dtpDueDate
        '
        Me.dtpDueDate.Location = New System.Drawing.Point(525, 94)
        Me.dtpDueDate.Name = "dtpDueDate"
        Me.dtpDueDate.Size = New System.Drawing.Size(137, 20)
        Me.dtpDueDate.TabIndex = 338
        '
        'cmbSalesOrder
        '
        Me.cmbSalesOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSalesOrder.FormattingEnabled = True
        Me.cmbSalesOrder.Items.AddRange(New Object() {"Regular", "Registered"})
        Me.cmbSalesOrder.Location = New System.Drawing.Point(485, 120)
        Me.cmbSalesOrder.Name = "cmbSalesOrder"
        Me.cmbSalesOrder.Size = New System.Drawing.Size(217, 21)
        Me.cmbSalesOrder.TabIndex = 337
        '
        'lblSalesOrder
        '
        Me.lblSalesOrder.AutoSize = True
        Me.lblSalesOrder.Location = New System.Drawing.Point(386, 123)
        Me.lblSalesOrder.Name = "lblSalesOrder"
        Me.lblSalesOrder.Size = New System.Drawing.Size(79, 13)
        Me.lblSalesOrder.TabIndex = 336
        Me.lblSalesOrder.Text = "Sales Order No"
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Location = New System.Drawing.Point(10, 162)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(102, 13)
        Me.lblPhone.TabIndex = 335
        Me.lblPhone.Text = "Customer Phone No"
        Me.lblPhone.Visible = False
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(129, 155)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(230, 20)
        Me.txtPhone.TabIndex = 334
        Me.txtPhone.Visible = False
        '
        'grpPaymentModeAnalysis
        '
        Me.grpPaymentModeAnalysis.Controls.Add(Me.lblPaymentModeAnalysis)
        Me.grpPaymentModeAnalysis.Location = New System.Drawing.Point(9, 447)
        Me.grpPaymentModeAnalysis.Name = "grpPaymentModeAnalysis"
        Me.grpPaymentModeAnalysis.Size = New System.Drawing.Size(146, 108)
        Me.grpPaymentModeAnalysis.TabIndex = 320
        Me.grpPaymentModeAnalysis.TabStop = False
        Me.grpPaymentModeAnalysis.Text = "Payment Mode Analysis"
        Me.grpPaymentModeAnalysis.Visible = False
        '
        'lblPaymentModeAnalysis
        '
        Me.lblPaymentModeAnalysis.AutoSize = True
        Me.lblPaymentModeAnalysis.Location = New System.Drawing.Point(6, 36)
        Me.lblPaymentModeAnalysis.Name = "lblPaymentModeAnalysis"
        Me.lblPaymentModeAnalysis.Size = New System.Drawing.Size(39, 13)
        Me.lblPaymentModeAnalysis.TabIndex = 291
        Me.lblPaymentModeAnalysis.Text = "Label8"
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescription.Location = New System.Drawing.Point(129, 117)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(214, 36)
        Me.txtDescription.TabIndex = 333
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(6, 135)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(60, 13)
        Me.lblDescription.TabIndex = 332
        Me.lblDescription.Text = "Description"
        '
        'cmbPaymentMode
        '
        Me.cmbPaymentMode.FormattingEnabled = True
        Me.cmbPaymentMode.Location = New System.Drawing.Point(484, 95)
        Me.cmbPaymentMode.Name = "cmbPaymentMode"
        Me.cmbPaymentMode.Size = New System.Drawing.Size(217, 21)
        Me.cmbPaymentMode.Sorted = True
        Me.cmbPaymentMode.TabIndex = 330
        '
        'lblPaymentMode
        '
        Me.lblPaymentMode.AutoSize = True
        Me.lblPaymentMode.Location = New System.Drawing.Point(385, 98)
        Me.lblPaymentMode.Name = "lblPaymentMode"
        Me.lblPaymentMode.Size = New System.Drawing.Size(78, 13)
        Me.lblPaymentMode.TabIndex = 331
        Me.lblPaymentMode.Text = "Payment Mode"
        '
        'txtTotalRewardPoints
        '
        Me.txtTotalRewardPoints.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalRewardPoints.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalRewardPoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalRewardPoints.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalRewardPoints.Location = New System.Drawing.Point(273, 555)
        Me.txtTotalRewardPoints.Name = "txtTotalRewardPoints"
        Me.txtTotalRewardPoints.ReadOnly = True
        Me.txtTotalRewardPoints.Size = New System.Drawing.Size(166, 20)
        Me.txtTotalRewardPoints.TabIndex = 329
        Me.txtTotalRewardPoints.Text = "0"
        Me.txtTotalRewardPoints.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalRewardPoints
        '
        Me.lblTotalRewardPoints.AutoSize = True
        Me.lblTotalRewardPoints.Location = New System.Drawing.Point(115, 558)
        Me.lblTotalRewardPoints.Name = "lblTotalRewardPoints"
        Me.lblTotalRewardPoints.Size = New System.Drawing.Size(152, 13)
        Me.lblTotalRewardPoints.TabIndex = 328
        Me.lblTotalRewardPoints.Text = "Total Points needed for reward"
        '
        'txtTotalPoints
        '
        Me.txtTotalPoints.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalPoints.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalPoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalPoints.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalPoints.Location = New System.Drawing.Point(273, 532)
        Me.txtTotalPoints.Name = "txtTotalPoints"
        Me.txtTotalPoints.ReadOnly = True
        Me.txtTotalPoints.Size = New System.Drawing.Size(166, 20)
        Me.txtTotalPoints.TabIndex = 327
        Me.txtTotalPoints.Text = "0"
        Me.txtTotalPoints.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalPoints
        '
        Me.lblTotalPoints.AutoSize = True
        Me.lblTotalPoints.Location = New System.Drawing.Point(168, 535)
        Me.lblTotalPoints.Name = "lblTotalPoints"
        Me.lblTotalPoints.Size = New System.Drawing.Size(99, 13)
        Me.lblTotalPoints.TabIndex = 326
        Me.lblTotalPoints.Text = "Total Loyalty Points"
        '
        'txtLoyaltyPoints
        '
        Me.txtLoyaltyPoints.Location = New System.Drawing.Point(129, 114)
        Me.txtLoyaltyPoints.Multiline = True
        Me.txtLoyaltyPoints.Name = "txtLoyaltyPoints"
        Me.txtLoyaltyPoints.ReadOnly = True
        Me.txtLoyaltyPoints.Size = New System.Drawing.Size(230, 20)
        Me.txtLoyaltyPoints.TabIndex = 325
        Me.txtLoyaltyPoints.Text = "0"
        Me.txtLoyaltyPoints.Visible = False
        '
        'lblLoyaltyPoints
        '
        Me.lblLoyaltyPoints.AutoSize = True
        Me.lblLoyaltyPoints.Location = New System.Drawing.Point(6, 117)
        Me.lblLoyaltyPoints.Name = "lblLoyaltyPoints"
        Me.lblLoyaltyPoints.Size = New System.Drawing.Size(72, 13)
        Me.lblLoyaltyPoints.TabIndex = 324
        Me.lblLoyaltyPoints.Text = "Loyalty Points"
        Me.lblLoyaltyPoints.Visible = False
        '
        'lblCustomerBarcode
        '
        Me.lblCustomerBarcode.AutoSize = True
        Me.lblCustomerBarcode.Location = New System.Drawing.Point(428, 156)
        Me.lblCustomerBarcode.Name = "lblCustomerBarcode"
        Me.lblCustomerBarcode.Size = New System.Drawing.Size(121, 13)
        Me.lblCustomerBarcode.TabIndex = 323
        Me.lblCustomerBarcode.Text = "Customer Barcode Input"
        Me.lblCustomerBarcode.Visible = False
        '
        'txtCustomerBarcode
        '
        Me.txtCustomerBarcode.Location = New System.Drawing.Point(427, 181)
        Me.txtCustomerBarcode.Name = "txtCustomerBarcode"
        Me.txtCustomerBarcode.Size = New System.Drawing.Size(119, 20)
        Me.txtCustomerBarcode.TabIndex = 322
        Me.txtCustomerBarcode.Visible = False
        '
        'dgvSearchItem
        '
        Me.dgvSearchItem.AllowUserToAddRows = False
        Me.dgvSearchItem.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedHeaders
        Me.dgvSearchItem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvSearchItem.ColumnHeadersHeight = 18
        Me.dgvSearchItem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewLinkColumn1, Me.clmSearchItemCode, Me.clmSearchStockItem, Me.clmSearchQty, Me.clmSearchPrice, Me.clmSearchCostPrice, Me.clmSearchUnitMeasure, Me.clmSearchBottleQty, Me.clmSearchBottleDesc, Me.clmDiscountRate2})
        Me.dgvSearchItem.EnableHeadersVisualStyles = False
        Me.dgvSearchItem.Location = New System.Drawing.Point(9, 208)
        Me.dgvSearchItem.Name = "dgvSearchItem"
        Me.dgvSearchItem.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvSearchItem.Size = New System.Drawing.Size(733, 233)
        Me.dgvSearchItem.TabIndex = 321
        Me.dgvSearchItem.Visible = False
        '
        'DataGridViewLinkColumn1
        '
        Me.DataGridViewLinkColumn1.HeaderText = ""
        Me.DataGridViewLinkColumn1.Name = "DataGridViewLinkColumn1"
        Me.DataGridViewLinkColumn1.Text = ""
        '
        'clmSearchItemCode
        '
        Me.clmSearchItemCode.HeaderText = "Item Code"
        Me.clmSearchItemCode.Name = "clmSearchItemCode"
        Me.clmSearchItemCode.Visible = False
        '
        'clmSearchStockItem
        '
        Me.clmSearchStockItem.HeaderText = "Stock Item"
        Me.clmSearchStockItem.Name = "clmSearchStockItem"
        Me.clmSearchStockItem.ReadOnly = True
        Me.clmSearchStockItem.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmSearchStockItem.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmSearchStockItem.ToolTipText = "Select Stock Item"
        Me.clmSearchStockItem.Width = 200
        '
        'clmSearchQty
        '
        Me.clmSearchQty.HeaderText = "Qty"
        Me.clmSearchQty.Name = "clmSearchQty"
        Me.clmSearchQty.Width = 70
        '
        'clmSearchPrice
        '
        Me.clmSearchPrice.HeaderText = "Price"
        Me.clmSearchPrice.Name = "clmSearchPrice"
        Me.clmSearchPrice.Width = 90
        '
        'clmSearchCostPrice
        '
        Me.clmSearchCostPrice.HeaderText = "Cost Price"
        Me.clmSearchCostPrice.Name = "clmSearchCostPrice"
        Me.clmSearchCostPrice.Visible = False
        '
        'clmSearchUnitMeasure
        '
        Me.clmSearchUnitMeasure.HeaderText = "Unit of Measure"
        Me.clmSearchUnitMeasure.Name = "clmSearchUnitMeasure"
        Me.clmSearchUnitMeasure.Visible = False
        '
        'clmSearchBottleQty
        '
        Me.clmSearchBottleQty.HeaderText = "Qty In Bottles"
        Me.clmSearchBottleQty.Name = "clmSearchBottleQty"
        '
        'clmSearchBottleDesc
        '
        Me.clmSearchBottleDesc.HeaderText = "Desc Of Bottle"
        Me.clmSearchBottleDesc.Name = "clmSearchBottleDesc"
        '
        'clmDiscountRate2
        '
        Me.clmDiscountRate2.HeaderText = "DiscountRate2"
        Me.clmDiscountRate2.Name = "clmDiscountRate2"
        Me.clmDiscountRate2.ReadOnly = True
        Me.clmDiscountRate2.Visible = False
        '
        'txtSearchItem
        '
        Me.txtSearchItem.Location = New System.Drawing.Point(9, 181)
        Me.txtSearchItem.Name = "txtSearchItem"
        Me.txtSearchItem.Size = New System.Drawing.Size(412, 20)
        Me.txtSearchItem.TabIndex = 319
        Me.txtSearchItem.Text = "Find Items To Populate the Grid"
        '
        'cmbServiceMan
        '
        Me.cmbServiceMan.FormattingEnabled = True
        Me.cmbServiceMan.Location = New System.Drawing.Point(485, 71)
        Me.cmbServiceMan.Name = "cmbServiceMan"
        Me.cmbServiceMan.Size = New System.Drawing.Size(217, 21)
        Me.cmbServiceMan.Sorted = True
        Me.cmbServiceMan.TabIndex = 317
        Me.cmbServiceMan.Visible = False
        '
        'lblServiceMan
        '
        Me.lblServiceMan.AutoSize = True
        Me.lblServiceMan.Location = New System.Drawing.Point(386, 75)
        Me.lblServiceMan.Name = "lblServiceMan"
        Me.lblServiceMan.Size = New System.Drawing.Size(96, 13)
        Me.lblServiceMan.TabIndex = 318
        Me.lblServiceMan.Text = "Sales Service Man"
        Me.lblServiceMan.Visible = False
        '
        'txtCustomer
        '
        Me.txtCustomer.Location = New System.Drawing.Point(129, 89)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Size = New System.Drawing.Size(230, 20)
        Me.txtCustomer.TabIndex = 305
        '
        'cmbCustomer
        '
        Me.cmbCustomer.FormattingEnabled = True
        Me.cmbCustomer.Location = New System.Drawing.Point(129, 87)
        Me.cmbCustomer.Name = "cmbCustomer"
        Me.cmbCustomer.Size = New System.Drawing.Size(249, 21)
        Me.cmbCustomer.TabIndex = 316
        Me.cmbCustomer.Visible = False
        '
        'cmbCustomerType
        '
        Me.cmbCustomerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCustomerType.FormattingEnabled = True
        Me.cmbCustomerType.Items.AddRange(New Object() {"Regular", "Registered"})
        Me.cmbCustomerType.Location = New System.Drawing.Point(129, 62)
        Me.cmbCustomerType.Name = "cmbCustomerType"
        Me.cmbCustomerType.Size = New System.Drawing.Size(140, 21)
        Me.cmbCustomerType.TabIndex = 315
        '
        'lblCustomerType
        '
        Me.lblCustomerType.AutoSize = True
        Me.lblCustomerType.Location = New System.Drawing.Point(6, 65)
        Me.lblCustomerType.Name = "lblCustomerType"
        Me.lblCustomerType.Size = New System.Drawing.Size(78, 13)
        Me.lblCustomerType.TabIndex = 314
        Me.lblCustomerType.Text = "Customer Type"
        '
        'LinkAdd
        '
        Me.LinkAdd.AutoSize = True
        Me.LinkAdd.BackColor = System.Drawing.Color.Transparent
        Me.LinkAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkAdd.Location = New System.Drawing.Point(678, 189)
        Me.LinkAdd.Name = "LinkAdd"
        Me.LinkAdd.Size = New System.Drawing.Size(69, 16)
        Me.LinkAdd.TabIndex = 313
        Me.LinkAdd.TabStop = True
        Me.LinkAdd.Text = "Add Line"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkChange)
        Me.GroupBox1.Controls.Add(Me.txtChange)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtTender)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(154, 443)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(319, 84)
        Me.GroupBox1.TabIndex = 312
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Cash Drawer"
        '
        'chkChange
        '
        Me.chkChange.AutoSize = True
        Me.chkChange.Location = New System.Drawing.Point(206, 50)
        Me.chkChange.Name = "chkChange"
        Me.chkChange.Size = New System.Drawing.Size(112, 30)
        Me.chkChange.TabIndex = 276
        Me.chkChange.Text = "Add Change To " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Customer Balance"
        Me.chkChange.UseVisualStyleBackColor = True
        '
        'txtChange
        '
        Me.txtChange.BackColor = System.Drawing.SystemColors.Window
        Me.txtChange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChange.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtChange.Location = New System.Drawing.Point(206, 21)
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
        Me.Label3.Location = New System.Drawing.Point(161, 23)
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
        Me.txtTender.Location = New System.Drawing.Point(52, 19)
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(586, 156)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 311
        Me.Label1.Text = "Barcode Input"
        '
        'txtBarcode
        '
        Me.txtBarcode.Location = New System.Drawing.Point(552, 183)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(124, 20)
        Me.txtBarcode.TabIndex = 310
        '
        'cmbLocation
        '
        Me.cmbLocation.FormattingEnabled = True
        Me.cmbLocation.Location = New System.Drawing.Point(484, 47)
        Me.cmbLocation.Name = "cmbLocation"
        Me.cmbLocation.Size = New System.Drawing.Size(217, 21)
        Me.cmbLocation.Sorted = True
        Me.cmbLocation.TabIndex = 308
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(385, 51)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(84, 13)
        Me.lblLocation.TabIndex = 309
        Me.lblLocation.Text = "Stock Locations"
        '
        'grpSalesTotal
        '
        Me.grpSalesTotal.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.grpSalesTotal.BackColor = System.Drawing.Color.Transparent
        Me.grpSalesTotal.Controls.Add(Me.Label5)
        Me.grpSalesTotal.Controls.Add(Me.txtExtraCharge)
        Me.grpSalesTotal.Controls.Add(Me.txtExtraChargePer)
        Me.grpSalesTotal.Controls.Add(Me.lblExtraCharge)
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
        Me.grpSalesTotal.Location = New System.Drawing.Point(472, 436)
        Me.grpSalesTotal.Name = "grpSalesTotal"
        Me.grpSalesTotal.Size = New System.Drawing.Size(280, 179)
        Me.grpSalesTotal.TabIndex = 307
        Me.grpSalesTotal.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(175, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 13)
        Me.Label5.TabIndex = 237
        Me.Label5.Text = "%"
        Me.Label5.Visible = False
        '
        'txtExtraCharge
        '
        Me.txtExtraCharge.BackColor = System.Drawing.SystemColors.Window
        Me.txtExtraCharge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExtraCharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExtraCharge.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExtraCharge.Location = New System.Drawing.Point(192, 111)
        Me.txtExtraCharge.Name = "txtExtraCharge"
        Me.txtExtraCharge.Size = New System.Drawing.Size(84, 20)
        Me.txtExtraCharge.TabIndex = 236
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
        Me.txtExtraChargePer.Location = New System.Drawing.Point(128, 111)
        Me.txtExtraChargePer.MaxLength = 3
        Me.txtExtraChargePer.Name = "txtExtraChargePer"
        Me.txtExtraChargePer.Size = New System.Drawing.Size(44, 20)
        Me.txtExtraChargePer.TabIndex = 235
        Me.txtExtraChargePer.Text = "0"
        Me.txtExtraChargePer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtExtraChargePer.Visible = False
        '
        'lblExtraCharge
        '
        Me.lblExtraCharge.AutoSize = True
        Me.lblExtraCharge.Location = New System.Drawing.Point(9, 113)
        Me.lblExtraCharge.Name = "lblExtraCharge"
        Me.lblExtraCharge.Size = New System.Drawing.Size(68, 13)
        Me.lblExtraCharge.TabIndex = 234
        Me.lblExtraCharge.Text = "Extra Charge"
        Me.lblExtraCharge.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 136)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(62, 13)
        Me.Label15.TabIndex = 230
        Me.Label15.Text = "Commission"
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
        'txtNetSalesValue
        '
        Me.txtNetSalesValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtNetSalesValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetSalesValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetSalesValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNetSalesValue.Location = New System.Drawing.Point(128, 156)
        Me.txtNetSalesValue.Name = "txtNetSalesValue"
        Me.txtNetSalesValue.ReadOnly = True
        Me.txtNetSalesValue.Size = New System.Drawing.Size(148, 20)
        Me.txtNetSalesValue.TabIndex = 212
        Me.txtNetSalesValue.Text = "0"
        Me.txtNetSalesValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        'txtCommissionPer
        '
        Me.txtCommissionPer.BackColor = System.Drawing.SystemColors.Window
        Me.txtCommissionPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCommissionPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommissionPer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCommissionPer.Location = New System.Drawing.Point(128, 134)
        Me.txtCommissionPer.MaxLength = 3
        Me.txtCommissionPer.Name = "txtCommissionPer"
        Me.txtCommissionPer.Size = New System.Drawing.Size(38, 20)
        Me.txtCommissionPer.TabIndex = 231
        Me.txtCommissionPer.Text = "0"
        Me.txtCommissionPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 158)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 13)
        Me.Label12.TabIndex = 211
        Me.Label12.Text = "Net Sales Value"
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
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(175, 93)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 13)
        Me.Label11.TabIndex = 210
        Me.Label11.Text = "%"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(173, 137)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 13)
        Me.Label16.TabIndex = 233
        Me.Label16.Text = "%"
        '
        'txtDiscountPer
        '
        Me.txtDiscountPer.BackColor = System.Drawing.SystemColors.Window
        Me.txtDiscountPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiscountPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscountPer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDiscountPer.Location = New System.Drawing.Point(128, 40)
        Me.txtDiscountPer.Name = "txtDiscountPer"
        Me.txtDiscountPer.Size = New System.Drawing.Size(38, 20)
        Me.txtDiscountPer.TabIndex = 202
        Me.txtDiscountPer.Text = "0"
        Me.txtDiscountPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        'txtCommission
        '
        Me.txtCommission.BackColor = System.Drawing.SystemColors.Window
        Me.txtCommission.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCommission.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommission.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCommission.Location = New System.Drawing.Point(192, 134)
        Me.txtCommission.Name = "txtCommission"
        Me.txtCommission.Size = New System.Drawing.Size(84, 20)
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
        Me.txtVAT.Location = New System.Drawing.Point(192, 89)
        Me.txtVAT.Name = "txtVAT"
        Me.txtVAT.Size = New System.Drawing.Size(84, 20)
        Me.txtVAT.TabIndex = 208
        Me.txtVAT.Text = "0"
        Me.txtVAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 91)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(28, 13)
        Me.Label9.TabIndex = 206
        Me.Label9.Text = "VAT"
        '
        'dgvSales
        '
        Me.dgvSales.AllowUserToAddRows = False
        Me.dgvSales.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedHeaders
        Me.dgvSales.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvSales.ColumnHeadersHeight = 18
        Me.dgvSales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSN, Me.clmEdit, Me.clmStockItem, Me.clmScreenQty, Me.clmScreenPrice, Me.clmBottleQty, Me.clmBottleDesc, Me.clmTotal, Me.clmQty, Me.clmPrice, Me.clmCostPrice, Me.clmStockItemCode, Me.clmLoyaltyPoint, Me.clmDiscountRate, Me.clmAltPrice, Me.clmBulkRetFact, Me.clmAltQty, Me.clmGLAccount})
        Me.dgvSales.EnableHeadersVisualStyles = False
        Me.dgvSales.Location = New System.Drawing.Point(9, 225)
        Me.dgvSales.Name = "dgvSales"
        Me.dgvSales.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvSales.Size = New System.Drawing.Size(743, 197)
        Me.dgvSales.TabIndex = 306
        '
        'clmSN
        '
        Me.clmSN.HeaderText = "SN"
        Me.clmSN.Name = "clmSN"
        Me.clmSN.ReadOnly = True
        Me.clmSN.Width = 40
        '
        'clmEdit
        '
        Me.clmEdit.HeaderText = ""
        Me.clmEdit.Name = "clmEdit"
        Me.clmEdit.Width = 50
        '
        'clmStockItem
        '
        Me.clmStockItem.HeaderText = "Stock Item"
        Me.clmStockItem.Name = "clmStockItem"
        Me.clmStockItem.ReadOnly = True
        Me.clmStockItem.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmStockItem.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmStockItem.ToolTipText = "Select Stock Item"
        Me.clmStockItem.Width = 130
        '
        'clmScreenQty
        '
        Me.clmScreenQty.HeaderText = "Qty"
        Me.clmScreenQty.Name = "clmScreenQty"
        Me.clmScreenQty.ReadOnly = True
        '
        'clmScreenPrice
        '
        Me.clmScreenPrice.HeaderText = "Price"
        Me.clmScreenPrice.Name = "clmScreenPrice"
        Me.clmScreenPrice.ReadOnly = True
        '
        'clmBottleQty
        '
        Me.clmBottleQty.HeaderText = "Qty In Bottles"
        Me.clmBottleQty.Name = "clmBottleQty"
        Me.clmBottleQty.Width = 80
        '
        'clmBottleDesc
        '
        Me.clmBottleDesc.HeaderText = "Desc Of Bottle"
        Me.clmBottleDesc.Name = "clmBottleDesc"
        Me.clmBottleDesc.Width = 80
        '
        'clmTotal
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmTotal.DefaultCellStyle = DataGridViewCellStyle1
        Me.clmTotal.HeaderText = "Total Amount"
        Me.clmTotal.Name = "clmTotal"
        Me.clmTotal.ReadOnly = True
        Me.clmTotal.Width = 120
        '
        'clmQty
        '
        Me.clmQty.HeaderText = "Qty"
        Me.clmQty.Name = "clmQty"
        Me.clmQty.Visible = False
        Me.clmQty.Width = 40
        '
        'clmPrice
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmPrice.DefaultCellStyle = DataGridViewCellStyle2
        Me.clmPrice.HeaderText = "Price"
        Me.clmPrice.Name = "clmPrice"
        Me.clmPrice.Visible = False
        Me.clmPrice.Width = 80
        '
        'clmCostPrice
        '
        Me.clmCostPrice.HeaderText = "Cost Price"
        Me.clmCostPrice.Name = "clmCostPrice"
        Me.clmCostPrice.Visible = False
        '
        'clmStockItemCode
        '
        Me.clmStockItemCode.HeaderText = "Item Code"
        Me.clmStockItemCode.Name = "clmStockItemCode"
        Me.clmStockItemCode.Visible = False
        '
        'clmLoyaltyPoint
        '
        Me.clmLoyaltyPoint.HeaderText = "LoyaltyPoint"
        Me.clmLoyaltyPoint.Name = "clmLoyaltyPoint"
        Me.clmLoyaltyPoint.ReadOnly = True
        Me.clmLoyaltyPoint.Visible = False
        '
        'clmDiscountRate
        '
        Me.clmDiscountRate.HeaderText = "Dsc Rate"
        Me.clmDiscountRate.Name = "clmDiscountRate"
        Me.clmDiscountRate.ReadOnly = True
        Me.clmDiscountRate.Width = 60
        '
        'clmAltPrice
        '
        Me.clmAltPrice.HeaderText = "AltPrice"
        Me.clmAltPrice.Name = "clmAltPrice"
        Me.clmAltPrice.ReadOnly = True
        Me.clmAltPrice.Visible = False
        '
        'clmBulkRetFact
        '
        Me.clmBulkRetFact.HeaderText = "BulkRetFact"
        Me.clmBulkRetFact.Name = "clmBulkRetFact"
        Me.clmBulkRetFact.ReadOnly = True
        Me.clmBulkRetFact.Visible = False
        '
        'clmAltQty
        '
        Me.clmAltQty.HeaderText = "AltQty"
        Me.clmAltQty.Name = "clmAltQty"
        Me.clmAltQty.ReadOnly = True
        Me.clmAltQty.Visible = False
        '
        'clmGLAccount
        '
        Me.clmGLAccount.HeaderText = "GLAccount"
        Me.clmGLAccount.Name = "clmGLAccount"
        Me.clmGLAccount.ReadOnly = True
        Me.clmGLAccount.Visible = False
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.Location = New System.Drawing.Point(6, 92)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(82, 13)
        Me.lblCustomer.TabIndex = 304
        Me.lblCustomer.Text = "Customer Name"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(384, 33)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(89, 13)
        Me.lblDate.TabIndex = 303
        Me.lblDate.Text = "Transaction Date"
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(484, 27)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(217, 20)
        Me.dtpDate.TabIndex = 302
        '
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(322, 36)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 301
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'txtSalesNumber
        '
        Me.txtSalesNumber.Location = New System.Drawing.Point(129, 38)
        Me.txtSalesNumber.Name = "txtSalesNumber"
        Me.txtSalesNumber.Size = New System.Drawing.Size(187, 20)
        Me.txtSalesNumber.TabIndex = 299
        '
        'lblSalesNumber
        '
        Me.lblSalesNumber.AutoSize = True
        Me.lblSalesNumber.Location = New System.Drawing.Point(6, 45)
        Me.lblSalesNumber.Name = "lblSalesNumber"
        Me.lblSalesNumber.Size = New System.Drawing.Size(73, 13)
        Me.lblSalesNumber.TabIndex = 300
        Me.lblSalesNumber.Text = "Sales Number"
        '
        'chkRewardPoints
        '
        Me.chkRewardPoints.AutoSize = True
        Me.chkRewardPoints.Location = New System.Drawing.Point(186, 591)
        Me.chkRewardPoints.Name = "chkRewardPoints"
        Me.chkRewardPoints.Size = New System.Drawing.Size(253, 17)
        Me.chkRewardPoints.TabIndex = 340
        Me.chkRewardPoints.Text = "Reward Customer with Points for this transaction"
        Me.chkRewardPoints.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRewardPoints.UseVisualStyleBackColor = True
        '
        'frmSalesContainer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(759, 643)
        Me.Controls.Add(Me.chkRewardPoints)
        Me.Controls.Add(Me.lblDueDate)
        Me.Controls.Add(Me.dtpDueDate)
        Me.Controls.Add(Me.cmbSalesOrder)
        Me.Controls.Add(Me.lblSalesOrder)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.grpPaymentModeAnalysis)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.cmbPaymentMode)
        Me.Controls.Add(Me.lblPaymentMode)
        Me.Controls.Add(Me.txtTotalRewardPoints)
        Me.Controls.Add(Me.lblTotalRewardPoints)
        Me.Controls.Add(Me.txtTotalPoints)
        Me.Controls.Add(Me.lblTotalPoints)
        Me.Controls.Add(Me.txtLoyaltyPoints)
        Me.Controls.Add(Me.lblLoyaltyPoints)
        Me.Controls.Add(Me.lblCustomerBarcode)
        Me.Controls.Add(Me.txtCustomerBarcode)
        Me.Controls.Add(Me.dgvSearchItem)
        Me.Controls.Add(Me.txtSearchItem)
        Me.Controls.Add(Me.cmbServiceMan)
        Me.Controls.Add(Me.lblServiceMan)
        Me.Controls.Add(Me.txtCustomer)
        Me.Controls.Add(Me.cmbCustomer)
        Me.Controls.Add(Me.cmbCustomerType)
        Me.Controls.Add(Me.lblCustomerType)
        Me.Controls.Add(Me.LinkAdd)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtBarcode)
        Me.Controls.Add(Me.cmbLocation)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.grpSalesTotal)
        Me.Controls.Add(Me.dgvSales)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.txtSalesNumber)
        Me.Controls.Add(Me.lblSalesNumber)
        Me.Controls.Add(Me.tbrButtons)
        Me.Name = "frmSalesContainer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Point Of Sales Window"
        Me.grpPaymentModeAnalysis.ResumeLayout(False)
        Me.grpPaymentModeAnalysis.PerformLayout()
        CType(Me.dgvSearchItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpSalesTotal.ResumeLayout(False)
        Me.grpSalesTotal.PerformLayout()
        CType(Me.dgvSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
