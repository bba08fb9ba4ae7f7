Partial Class frmSalesReport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.btnDisplay = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.CmbStartStockItem = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.CmbEndStockItem = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbEndSaleMan = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbStartSaleMan = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbEndLocation = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbStartLocation = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtStartCustomer = New System.Windows.Forms.TextBox()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.cmbCustomerType = New System.Windows.Forms.ComboBox()
        Me.cmbStartCustomer = New System.Windows.Forms.ComboBox()
        Me.lblCustomerType = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtEndCustomer = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbEndCustomer = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblServiceMan = New System.Windows.Forms.Label()
        Me.cmbEndServiceMan = New System.Windows.Forms.ComboBox()
        Me.lblEndServiceMan = New System.Windows.Forms.Label()
        Me.cmbStartServiceMan = New System.Windows.Forms.ComboBox()
        Me.lblStartServiceMan = New System.Windows.Forms.Label()
        Me.cmbCashier = New System.Windows.Forms.ComboBox()
        Me.lblCashier = New System.Windows.Forms.Label()
        Me.cmbFormat = New System.Windows.Forms.ComboBox()
        Me.lblFormat = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbPaymentMode = New System.Windows.Forms.ComboBox()
        Me.cmbPeriod = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbTransSource = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LinkAnalysis = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.CrystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(18, 368)
        Me.CrystalReportViewer1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.SelectionFormula = ""
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(1583, 470)
        Me.CrystalReportViewer1.TabIndex = 220
        Me.CrystalReportViewer1.ViewTimeSelectionFormula = ""
        '
        'btnDisplay
        '
        Me.btnDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDisplay.Location = New System.Drawing.Point(20, 298)
        Me.btnDisplay.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnDisplay.Name = "btnDisplay"
        Me.btnDisplay.Size = New System.Drawing.Size(164, 58)
        Me.btnDisplay.TabIndex = 219
        Me.btnDisplay.Text = "Display Report"
        Me.btnDisplay.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(192, 298)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(102, 58)
        Me.btnClose.TabIndex = 218
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'CmbStartStockItem
        '
        Me.CmbStartStockItem.DropDownWidth = 500
        Me.CmbStartStockItem.FormattingEnabled = True
        Me.CmbStartStockItem.Location = New System.Drawing.Point(136, 202)
        Me.CmbStartStockItem.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmbStartStockItem.Name = "CmbStartStockItem"
        Me.CmbStartStockItem.Size = New System.Drawing.Size(352, 28)
        Me.CmbStartStockItem.Sorted = True
        Me.CmbStartStockItem.TabIndex = 228
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 206)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 20)
        Me.Label13.TabIndex = 227
        Me.Label13.Text = "FROM"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(1066, 322)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(528, 35)
        Me.ProgressBar1.TabIndex = 226
        Me.ProgressBar1.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 134)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 20)
        Me.Label3.TabIndex = 225
        Me.Label3.Text = "TO"
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Location = New System.Drawing.Point(136, 125)
        Me.dtpEndDate.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(210, 26)
        Me.dtpEndDate.TabIndex = 224
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 94)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 20)
        Me.Label1.TabIndex = 223
        Me.Label1.Text = "FROM"
        '
        'dtpStartDate
        '
        Me.dtpStartDate.Location = New System.Drawing.Point(136, 85)
        Me.dtpStartDate.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Size = New System.Drawing.Size(210, 26)
        Me.dtpStartDate.TabIndex = 221
        '
        'CmbEndStockItem
        '
        Me.CmbEndStockItem.DropDownWidth = 500
        Me.CmbEndStockItem.FormattingEnabled = True
        Me.CmbEndStockItem.Location = New System.Drawing.Point(136, 237)
        Me.CmbEndStockItem.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmbEndStockItem.Name = "CmbEndStockItem"
        Me.CmbEndStockItem.Size = New System.Drawing.Size(352, 28)
        Me.CmbEndStockItem.Sorted = True
        Me.CmbEndStockItem.TabIndex = 230
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 242)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 20)
        Me.Label2.TabIndex = 229
        Me.Label2.Text = "TO"
        '
        'cmbEndSaleMan
        '
        Me.cmbEndSaleMan.DropDownWidth = 500
        Me.cmbEndSaleMan.FormattingEnabled = True
        Me.cmbEndSaleMan.Location = New System.Drawing.Point(1180, 125)
        Me.cmbEndSaleMan.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbEndSaleMan.Name = "cmbEndSaleMan"
        Me.cmbEndSaleMan.Size = New System.Drawing.Size(412, 28)
        Me.cmbEndSaleMan.Sorted = True
        Me.cmbEndSaleMan.TabIndex = 234
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(1080, 129)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 20)
        Me.Label4.TabIndex = 233
        Me.Label4.Text = "TO"
        '
        'cmbStartSaleMan
        '
        Me.cmbStartSaleMan.DropDownWidth = 500
        Me.cmbStartSaleMan.FormattingEnabled = True
        Me.cmbStartSaleMan.Location = New System.Drawing.Point(1180, 86)
        Me.cmbStartSaleMan.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbStartSaleMan.Name = "cmbStartSaleMan"
        Me.cmbStartSaleMan.Size = New System.Drawing.Size(412, 28)
        Me.cmbStartSaleMan.Sorted = True
        Me.cmbStartSaleMan.TabIndex = 232
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(1080, 91)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 20)
        Me.Label5.TabIndex = 231
        Me.Label5.Text = "FROM"
        '
        'cmbEndLocation
        '
        Me.cmbEndLocation.DropDownWidth = 500
        Me.cmbEndLocation.FormattingEnabled = True
        Me.cmbEndLocation.Location = New System.Drawing.Point(632, 242)
        Me.cmbEndLocation.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbEndLocation.Name = "cmbEndLocation"
        Me.cmbEndLocation.Size = New System.Drawing.Size(415, 28)
        Me.cmbEndLocation.Sorted = True
        Me.cmbEndLocation.TabIndex = 238
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(506, 246)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 20)
        Me.Label6.TabIndex = 237
        Me.Label6.Text = "TO"
        '
        'cmbStartLocation
        '
        Me.cmbStartLocation.DropDownWidth = 500
        Me.cmbStartLocation.FormattingEnabled = True
        Me.cmbStartLocation.Location = New System.Drawing.Point(632, 203)
        Me.cmbStartLocation.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbStartLocation.Name = "cmbStartLocation"
        Me.cmbStartLocation.Size = New System.Drawing.Size(415, 28)
        Me.cmbStartLocation.Sorted = True
        Me.cmbStartLocation.TabIndex = 236
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(506, 208)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 20)
        Me.Label7.TabIndex = 235
        Me.Label7.Text = "FROM"
        '
        'txtStartCustomer
        '
        Me.txtStartCustomer.Location = New System.Drawing.Point(632, 94)
        Me.txtStartCustomer.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtStartCustomer.Name = "txtStartCustomer"
        Me.txtStartCustomer.Size = New System.Drawing.Size(370, 26)
        Me.txtStartCustomer.TabIndex = 247
        Me.txtStartCustomer.Visible = False
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.Location = New System.Drawing.Point(506, 97)
        Me.lblCustomer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(56, 20)
        Me.lblCustomer.TabIndex = 246
        Me.lblCustomer.Text = "FROM"
        '
        'cmbCustomerType
        '
        Me.cmbCustomerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCustomerType.FormattingEnabled = True
        Me.cmbCustomerType.Items.AddRange(New Object() {"Both", "Regular", "Registered"})
        Me.cmbCustomerType.Location = New System.Drawing.Point(632, 48)
        Me.cmbCustomerType.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbCustomerType.Name = "cmbCustomerType"
        Me.cmbCustomerType.Size = New System.Drawing.Size(208, 28)
        Me.cmbCustomerType.TabIndex = 245
        '
        'cmbStartCustomer
        '
        Me.cmbStartCustomer.DropDownWidth = 500
        Me.cmbStartCustomer.FormattingEnabled = True
        Me.cmbStartCustomer.Location = New System.Drawing.Point(632, 91)
        Me.cmbStartCustomer.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbStartCustomer.Name = "cmbStartCustomer"
        Me.cmbStartCustomer.Size = New System.Drawing.Size(415, 28)
        Me.cmbStartCustomer.Sorted = True
        Me.cmbStartCustomer.TabIndex = 243
        '
        'lblCustomerType
        '
        Me.lblCustomerType.AutoSize = True
        Me.lblCustomerType.Location = New System.Drawing.Point(506, 52)
        Me.lblCustomerType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCustomerType.Name = "lblCustomerType"
        Me.lblCustomerType.Size = New System.Drawing.Size(116, 20)
        Me.lblCustomerType.TabIndex = 244
        Me.lblCustomerType.Text = "Customer Type"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(180, 57)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(116, 22)
        Me.Label10.TabIndex = 248
        Me.Label10.Text = "Date Range"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(646, 14)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(159, 22)
        Me.Label11.TabIndex = 249
        Me.Label11.Text = "Customer Range"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(180, 171)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(167, 22)
        Me.Label12.TabIndex = 250
        Me.Label12.Text = "Stock Item Range"
        '
        'txtEndCustomer
        '
        Me.txtEndCustomer.Location = New System.Drawing.Point(632, 131)
        Me.txtEndCustomer.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtEndCustomer.Name = "txtEndCustomer"
        Me.txtEndCustomer.Size = New System.Drawing.Size(370, 26)
        Me.txtEndCustomer.TabIndex = 253
        Me.txtEndCustomer.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(506, 134)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(30, 20)
        Me.Label14.TabIndex = 252
        Me.Label14.Text = "TO"
        '
        'cmbEndCustomer
        '
        Me.cmbEndCustomer.DropDownWidth = 500
        Me.cmbEndCustomer.FormattingEnabled = True
        Me.cmbEndCustomer.Location = New System.Drawing.Point(632, 128)
        Me.cmbEndCustomer.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbEndCustomer.Name = "cmbEndCustomer"
        Me.cmbEndCustomer.Size = New System.Drawing.Size(415, 28)
        Me.cmbEndCustomer.Sorted = True
        Me.cmbEndCustomer.TabIndex = 251
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(699, 174)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(206, 22)
        Me.Label15.TabIndex = 254
        Me.Label15.Text = "Sales Location Range"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(1216, 51)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(167, 22)
        Me.Label16.TabIndex = 255
        Me.Label16.Text = "Sales Man Range"
        '
        'lblServiceMan
        '
        Me.lblServiceMan.AutoSize = True
        Me.lblServiceMan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServiceMan.Location = New System.Drawing.Point(1216, 168)
        Me.lblServiceMan.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblServiceMan.Name = "lblServiceMan"
        Me.lblServiceMan.Size = New System.Drawing.Size(240, 22)
        Me.lblServiceMan.TabIndex = 260
        Me.lblServiceMan.Text = "Sales Service Man Range"
        Me.lblServiceMan.Visible = False
        '
        'cmbEndServiceMan
        '
        Me.cmbEndServiceMan.DropDownWidth = 500
        Me.cmbEndServiceMan.FormattingEnabled = True
        Me.cmbEndServiceMan.Location = New System.Drawing.Point(1180, 242)
        Me.cmbEndServiceMan.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbEndServiceMan.Name = "cmbEndServiceMan"
        Me.cmbEndServiceMan.Size = New System.Drawing.Size(412, 28)
        Me.cmbEndServiceMan.Sorted = True
        Me.cmbEndServiceMan.TabIndex = 259
        Me.cmbEndServiceMan.Visible = False
        '
        'lblEndServiceMan
        '
        Me.lblEndServiceMan.AutoSize = True
        Me.lblEndServiceMan.Location = New System.Drawing.Point(1080, 246)
        Me.lblEndServiceMan.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEndServiceMan.Name = "lblEndServiceMan"
        Me.lblEndServiceMan.Size = New System.Drawing.Size(30, 20)
        Me.lblEndServiceMan.TabIndex = 258
        Me.lblEndServiceMan.Text = "TO"
        Me.lblEndServiceMan.Visible = False
        '
        'cmbStartServiceMan
        '
        Me.cmbStartServiceMan.DropDownWidth = 500
        Me.cmbStartServiceMan.FormattingEnabled = True
        Me.cmbStartServiceMan.Location = New System.Drawing.Point(1180, 203)
        Me.cmbStartServiceMan.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbStartServiceMan.Name = "cmbStartServiceMan"
        Me.cmbStartServiceMan.Size = New System.Drawing.Size(412, 28)
        Me.cmbStartServiceMan.Sorted = True
        Me.cmbStartServiceMan.TabIndex = 257
        Me.cmbStartServiceMan.Visible = False
        '
        'lblStartServiceMan
        '
        Me.lblStartServiceMan.AutoSize = True
        Me.lblStartServiceMan.Location = New System.Drawing.Point(1080, 208)
        Me.lblStartServiceMan.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStartServiceMan.Name = "lblStartServiceMan"
        Me.lblStartServiceMan.Size = New System.Drawing.Size(56, 20)
        Me.lblStartServiceMan.TabIndex = 256
        Me.lblStartServiceMan.Text = "FROM"
        Me.lblStartServiceMan.Visible = False
        '
        'cmbCashier
        '
        Me.cmbCashier.FormattingEnabled = True
        Me.cmbCashier.Location = New System.Drawing.Point(399, 326)
        Me.cmbCashier.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbCashier.Name = "cmbCashier"
        Me.cmbCashier.Size = New System.Drawing.Size(247, 28)
        Me.cmbCashier.TabIndex = 262
        '
        'lblCashier
        '
        Me.lblCashier.AutoSize = True
        Me.lblCashier.Location = New System.Drawing.Point(332, 331)
        Me.lblCashier.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCashier.Name = "lblCashier"
        Me.lblCashier.Size = New System.Drawing.Size(63, 20)
        Me.lblCashier.TabIndex = 261
        Me.lblCashier.Text = "Cashier"
        '
        'cmbFormat
        '
        Me.cmbFormat.FormattingEnabled = True
        Me.cmbFormat.Items.AddRange(New Object() {"Format A", "Format B", "Products Only", "By Customer", "By Customer - Date View", "By Customer - Show Groups", "By Customer - Products View", "Small Paper (80mm)", "Dynamic With Details", "Dynamic Without Details"})
        Me.cmbFormat.Location = New System.Drawing.Point(792, 331)
        Me.cmbFormat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbFormat.Name = "cmbFormat"
        Me.cmbFormat.Size = New System.Drawing.Size(211, 28)
        Me.cmbFormat.TabIndex = 264
        Me.cmbFormat.Visible = False
        '
        'lblFormat
        '
        Me.lblFormat.AutoSize = True
        Me.lblFormat.Location = New System.Drawing.Point(676, 335)
        Me.lblFormat.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFormat.Name = "lblFormat"
        Me.lblFormat.Size = New System.Drawing.Size(113, 20)
        Me.lblFormat.TabIndex = 263
        Me.lblFormat.Text = "Report Format"
        Me.lblFormat.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(332, 291)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 20)
        Me.Label8.TabIndex = 265
        Me.Label8.Text = "Paymode Mode"
        '
        'cmbPaymentMode
        '
        Me.cmbPaymentMode.FormattingEnabled = True
        Me.cmbPaymentMode.Location = New System.Drawing.Point(456, 286)
        Me.cmbPaymentMode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbPaymentMode.Name = "cmbPaymentMode"
        Me.cmbPaymentMode.Size = New System.Drawing.Size(193, 28)
        Me.cmbPaymentMode.Sorted = True
        Me.cmbPaymentMode.TabIndex = 288
        '
        'cmbPeriod
        '
        Me.cmbPeriod.FormattingEnabled = True
        Me.cmbPeriod.Items.AddRange(New Object() {"Date Range", "Last 7 Days", "Last Month", "This Month", "This Year", "Today", "Yesterday"})
        Me.cmbPeriod.Location = New System.Drawing.Point(142, 18)
        Me.cmbPeriod.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbPeriod.Name = "cmbPeriod"
        Me.cmbPeriod.Size = New System.Drawing.Size(193, 28)
        Me.cmbPeriod.Sorted = True
        Me.cmbPeriod.TabIndex = 290
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 23)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(103, 20)
        Me.Label9.TabIndex = 289
        Me.Label9.Text = "Select Period"
        '
        'cmbTransSource
        '
        Me.cmbTransSource.FormattingEnabled = True
        Me.cmbTransSource.Items.AddRange(New Object() {"", "Invoice", "Sales"})
        Me.cmbTransSource.Location = New System.Drawing.Point(792, 286)
        Me.cmbTransSource.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbTransSource.Name = "cmbTransSource"
        Me.cmbTransSource.Size = New System.Drawing.Size(211, 28)
        Me.cmbTransSource.Sorted = True
        Me.cmbTransSource.TabIndex = 292
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(668, 291)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(104, 20)
        Me.Label17.TabIndex = 291
        Me.Label17.Text = "Trans Source"
        '
        'LinkAnalysis
        '
        Me.LinkAnalysis.AutoSize = True
        Me.LinkAnalysis.Location = New System.Drawing.Point(1080, 291)
        Me.LinkAnalysis.Name = "LinkAnalysis"
        Me.LinkAnalysis.Size = New System.Drawing.Size(149, 20)
        Me.LinkAnalysis.TabIndex = 293
        Me.LinkAnalysis.TabStop = True
        Me.LinkAnalysis.Text = "View Sales Analysis"
        Me.LinkAnalysis.Visible = False
        '
        'frmSalesReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1610, 857)
        Me.Controls.Add(Me.LinkAnalysis)
        Me.Controls.Add(Me.cmbTransSource)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.cmbPeriod)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmbPaymentMode)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbFormat)
        Me.Controls.Add(Me.lblFormat)
        Me.Controls.Add(Me.cmbCashier)
        Me.Controls.Add(Me.lblCashier)
        Me.Controls.Add(Me.lblServiceMan)
        Me.Controls.Add(Me.cmbEndServiceMan)
        Me.Controls.Add(Me.lblEndServiceMan)
        Me.Controls.Add(Me.cmbStartServiceMan)
        Me.Controls.Add(Me.lblStartServiceMan)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtEndCustomer)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmbEndCustomer)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtStartCustomer)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.cmbCustomerType)
        Me.Controls.Add(Me.cmbStartCustomer)
        Me.Controls.Add(Me.lblCustomerType)
        Me.Controls.Add(Me.cmbEndLocation)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbStartLocation)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbEndSaleMan)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbStartSaleMan)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CmbEndStockItem)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CmbStartStockItem)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtpEndDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpStartDate)
        Me.Controls.Add(Me.CrystalReportViewer1)
        Me.Controls.Add(Me.btnDisplay)
        Me.Controls.Add(Me.btnClose)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmSalesReport"
        Me.Text = "SALES REPORT"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
