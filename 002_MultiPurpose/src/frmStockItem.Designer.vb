Partial Class frmStockItem
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents txtItemCode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PicStocks As System.Windows.Forms.PictureBox
    Friend WithEvents cmbItemSubGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cmbItemGroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtBulkRetFactor As System.Windows.Forms.TextBox
    Friend WithEvents lblBulkRetFactor As System.Windows.Forms.Label
    Friend WithEvents txtAltUnit As System.Windows.Forms.TextBox
    Friend WithEvents lblRetailUnit As System.Windows.Forms.Label
    Friend WithEvents txtUnit As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents fdimage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dgvStock As System.Windows.Forms.DataGridView
    Friend WithEvents cmbLocations As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnDisplay As System.Windows.Forms.Button
    Friend WithEvents clmDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmVoucherNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTransSource As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmIN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmOut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBalance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblBulkRetFactor2 As System.Windows.Forms.Label
    Friend WithEvents txtMaximum As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtReserve As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDanger As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtReorder As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtAltUnitPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblAltUnitPrice As System.Windows.Forms.Label
    Friend WithEvents txtUnitPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblUnitPrice As System.Windows.Forms.Label
    Friend WithEvents LinkLoad As System.Windows.Forms.LinkLabel
    Friend WithEvents txtAltUnitCostPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblAltUnitCostPrice As System.Windows.Forms.Label
    Friend WithEvents txtUnitCostPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblUnitCostPrice As System.Windows.Forms.Label
    Friend WithEvents txtUPC As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label

    'Code-only designer part: builds the toolbar, the item code line with its links, and two tab pages
    '(item details with the opening balance box, and the stock card).
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tbrButtons = New System.Windows.Forms.ToolBar : Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton : Me.tbrClose = New System.Windows.Forms.ToolBarButton
        Me.Label1 = New System.Windows.Forms.Label : Me.txtItemCode = New System.Windows.Forms.TextBox
        Me.btnLookup = New System.Windows.Forms.Button : Me.LinkLoad = New System.Windows.Forms.LinkLabel
        Me.LinkExport = New System.Windows.Forms.LinkLabel : Me.LinkMutipleStock = New System.Windows.Forms.LinkLabel
        Me.TabControl1 = New System.Windows.Forms.TabControl : Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label4 = New System.Windows.Forms.Label : Me.txtDesc = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label : Me.txtUPC = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label : Me.cmbItemGroup = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label : Me.cmbItemSubGroup = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label : Me.cmbBrand = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label : Me.txtUnit = New System.Windows.Forms.TextBox
        Me.lblRetailUnit = New System.Windows.Forms.Label : Me.txtAltUnit = New System.Windows.Forms.TextBox
        Me.lblBulkRetFactor = New System.Windows.Forms.Label : Me.txtBulkRetFactor = New System.Windows.Forms.TextBox
        Me.lblBulkRetFactor2 = New System.Windows.Forms.Label
        Me.lblUnitPrice = New System.Windows.Forms.Label : Me.txtUnitPrice = New System.Windows.Forms.TextBox
        Me.lblUnitCostPrice = New System.Windows.Forms.Label : Me.txtUnitCostPrice = New System.Windows.Forms.TextBox
        Me.lblAltUnitPrice = New System.Windows.Forms.Label : Me.txtAltUnitPrice = New System.Windows.Forms.TextBox
        Me.lblAltUnitCostPrice = New System.Windows.Forms.Label : Me.txtAltUnitCostPrice = New System.Windows.Forms.TextBox
        Me.lblUnitPrice2 = New System.Windows.Forms.Label : Me.txtUnitPrice2 = New System.Windows.Forms.TextBox
        Me.lblBulkQty = New System.Windows.Forms.Label : Me.txtBulkQty = New System.Windows.Forms.TextBox
        Me.lblDiscountRate = New System.Windows.Forms.Label : Me.txtDiscountRate = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label : Me.txtReorder = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label : Me.txtReserve = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label : Me.txtDanger = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label : Me.txtMaximum = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label : Me.dtpManDate = New System.Windows.Forms.DateTimePicker
        Me.Label18 = New System.Windows.Forms.Label : Me.dtpExpDate = New System.Windows.Forms.DateTimePicker
        Me.chkRemove = New System.Windows.Forms.CheckBox : Me.PicStocks = New System.Windows.Forms.PictureBox
        Me.tabOpeningBalance = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label : Me.cmbOpeningLocation = New System.Windows.Forms.ComboBox
        Me.lblOpenQty = New System.Windows.Forms.Label : Me.txtOpenQty = New System.Windows.Forms.TextBox
        Me.lblAltOpenQty = New System.Windows.Forms.Label : Me.txtAltOpenQty = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label : Me.cmbLocations = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label : Me.dtpStartDate = New System.Windows.Forms.DateTimePicker
        Me.Label8 = New System.Windows.Forms.Label : Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.btnDisplay = New System.Windows.Forms.Button : Me.Label12 = New System.Windows.Forms.Label
        Me.dgvStock = New System.Windows.Forms.DataGridView : Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.clmDate = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.clmVoucherNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmTransSource = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.clmIN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmOut = New System.Windows.Forms.DataGridViewTextBoxColumn : Me.clmBalance = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fdimage = New System.Windows.Forms.OpenFileDialog
        CType(Me.PicStocks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrButtons
        '
        Me.tbrButtons.AutoSize = False
        Me.tbrButtons.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrSave, Me.tbrDelete, Me.tbrClose})
        Me.tbrButtons.DropDownArrows = True
        Me.tbrButtons.Name = "tbrButtons"
        Me.tbrButtons.ShowToolTips = True
        Me.tbrButtons.Size = New System.Drawing.Size(784, 26)
        Me.tbrButtons.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        Me.tbrSave.ImageIndex = 0 : Me.tbrSave.Name = "tbrSave" : Me.tbrSave.Text = "Save"
        Me.tbrDelete.ImageIndex = 1 : Me.tbrDelete.Name = "tbrDelete" : Me.tbrDelete.Text = "Delete"
        Me.tbrClose.ImageIndex = 2 : Me.tbrClose.Name = "tbrClose" : Me.tbrClose.Text = "Close"
        '
        'Item code line
        '
        Place(Me, Me.Label1, "Label1", "Item Code", 12, 40, 80)
        Place(Me, Me.txtItemCode, "txtItemCode", "", 100, 37, 150)
        Me.txtItemCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Place(Me, Me.btnLookup, "btnLookup", "---", 255, 36, 24)
        Place(Me, Me.LinkLoad, "LinkLoad", "Load Stock Items from Excel", 400, 32, 170)
        Place(Me, Me.LinkExport, "LinkExport", "Export Stock Items", 590, 32, 150)
        Place(Me, Me.LinkMutipleStock, "LinkMutipleStock", "Modify Multiple Stock Items", 400, 52, 170)
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 76)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(760, 490)
        Me.TabPage1.Name = "TabPage1" : Me.TabPage1.Text = "Stock Item Details" : Me.TabPage1.UseVisualStyleBackColor = True
        Me.TabPage2.Name = "TabPage2" : Me.TabPage2.Text = "Stock Card" : Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage1: item details
        '
        Place(Me.TabPage1, Me.Label4, "Label4", "Description", 10, 15, 125)
        Place(Me.TabPage1, Me.txtDesc, "txtDesc", "", 140, 12, 330)
        Place(Me.TabPage1, Me.Label16, "Label16", "UPC / Barcode", 10, 42, 125)
        Place(Me.TabPage1, Me.txtUPC, "txtUPC", "", 140, 39, 200)
        Place(Me.TabPage1, Me.Label10, "Label10", "Item Group", 10, 69, 125)
        Place(Me.TabPage1, Me.cmbItemGroup, "cmbItemGroup", "", 140, 66, 200)
        Place(Me.TabPage1, Me.Label11, "Label11", "Item Sub Group", 10, 96, 125)
        Place(Me.TabPage1, Me.cmbItemSubGroup, "cmbItemSubGroup", "", 140, 93, 200)
        Place(Me.TabPage1, Me.Label14, "Label14", "Item Brand", 10, 123, 125)
        Place(Me.TabPage1, Me.cmbBrand, "cmbBrand", "", 140, 120, 200)
        Place(Me.TabPage1, Me.Label2, "Label2", "Unit of Measure", 10, 150, 125)
        Place(Me.TabPage1, Me.txtUnit, "txtUnit", "", 140, 147, 120)
        Place(Me.TabPage1, Me.lblRetailUnit, "lblRetailUnit", "Alternative Unit", 10, 177, 125)
        Place(Me.TabPage1, Me.txtAltUnit, "txtAltUnit", "", 140, 174, 120)
        Place(Me.TabPage1, Me.lblBulkRetFactor, "lblBulkRetFactor", "No of Alt. Units in a Unit", 10, 204, 125)
        Place(Me.TabPage1, Me.txtBulkRetFactor, "txtBulkRetFactor", "1", 140, 201, 60)
        Place(Me.TabPage1, Me.lblBulkRetFactor2, "lblBulkRetFactor2", "", 205, 204, 265)
        Place(Me.TabPage1, Me.lblUnitPrice, "lblUnitPrice", "Unit Price", 10, 231, 125)
        Place(Me.TabPage1, Me.txtUnitPrice, "txtUnitPrice", "0.00", 140, 228, 100)
        Place(Me.TabPage1, Me.lblUnitCostPrice, "lblUnitCostPrice", "Unit Cost Price", 250, 231, 105)
        Place(Me.TabPage1, Me.txtUnitCostPrice, "txtUnitCostPrice", "0.00", 360, 228, 100)
        Place(Me.TabPage1, Me.lblAltUnitPrice, "lblAltUnitPrice", "Alt. Unit Price", 10, 258, 125)
        Place(Me.TabPage1, Me.txtAltUnitPrice, "txtAltUnitPrice", "0.00", 140, 255, 100)
        Place(Me.TabPage1, Me.lblAltUnitCostPrice, "lblAltUnitCostPrice", "Alt. Unit Cost Price", 250, 258, 105)
        Place(Me.TabPage1, Me.txtAltUnitCostPrice, "txtAltUnitCostPrice", "0.00", 360, 255, 100)
        Place(Me.TabPage1, Me.lblUnitPrice2, "lblUnitPrice2", "Bulk Price", 10, 285, 125)
        Place(Me.TabPage1, Me.txtUnitPrice2, "txtUnitPrice2", "0.00", 140, 282, 100)
        Place(Me.TabPage1, Me.lblBulkQty, "lblBulkQty", "Bulk Qty", 250, 285, 105)
        Place(Me.TabPage1, Me.txtBulkQty, "txtBulkQty", "0.00", 360, 282, 100)
        Place(Me.TabPage1, Me.lblDiscountRate, "lblDiscountRate", "Sales Discount Rate (%)", 10, 312, 125)
        Place(Me.TabPage1, Me.txtDiscountRate, "txtDiscountRate", "0", 140, 309, 60)
        Place(Me.TabPage1, Me.Label13, "Label13", "Reorder Level", 10, 339, 125)
        Place(Me.TabPage1, Me.txtReorder, "txtReorder", "0", 140, 336, 60)
        Place(Me.TabPage1, Me.Label5, "Label5", "Reserve Level", 250, 339, 105)
        Place(Me.TabPage1, Me.txtReserve, "txtReserve", "0", 360, 336, 60)
        Place(Me.TabPage1, Me.Label7, "Label7", "Danger Level", 10, 366, 125)
        Place(Me.TabPage1, Me.txtDanger, "txtDanger", "0", 140, 363, 60)
        Place(Me.TabPage1, Me.Label3, "Label3", "Maximum Level", 250, 366, 105)
        Place(Me.TabPage1, Me.txtMaximum, "txtMaximum", "0", 360, 363, 60)
        Place(Me.TabPage1, Me.Label17, "Label17", "Manufacture Date", 10, 393, 125)
        Place(Me.TabPage1, Me.dtpManDate, "dtpManDate", "", 140, 390, 110)
        Place(Me.TabPage1, Me.Label18, "Label18", "Expiry Date", 250, 393, 105)
        Place(Me.TabPage1, Me.dtpExpDate, "dtpExpDate", "", 360, 390, 110)
        Place(Me.TabPage1, Me.chkRemove, "chkRemove", "Remove from Reports", 140, 420, 200)
        Place(Me.TabPage1, Me.PicStocks, "PicStocks", "", 500, 12, 242)
        Me.PicStocks.Size = New System.Drawing.Size(242, 190)
        Me.PicStocks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicStocks.Cursor = System.Windows.Forms.Cursors.Hand
        Place(Me.TabPage1, Me.tabOpeningBalance, "tabOpeningBalance", "Opening Balance", 500, 215, 242)
        Me.tabOpeningBalance.Size = New System.Drawing.Size(242, 110)
        Place(Me.tabOpeningBalance, Me.Label19, "Label19", "Location", 8, 24, 70)
        Place(Me.tabOpeningBalance, Me.cmbOpeningLocation, "cmbOpeningLocation", "", 90, 21, 140)
        Place(Me.tabOpeningBalance, Me.lblOpenQty, "lblOpenQty", "Unit Qty", 8, 52, 80)
        Place(Me.tabOpeningBalance, Me.txtOpenQty, "txtOpenQty", "", 90, 49, 70)
        Place(Me.tabOpeningBalance, Me.lblAltOpenQty, "lblAltOpenQty", "Alt. Unit Qty", 8, 80, 80)
        Place(Me.tabOpeningBalance, Me.txtAltOpenQty, "txtAltOpenQty", "", 90, 77, 70)
        Me.cmbItemGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbItemSubGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBrand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOpeningLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocations.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'TabPage2: stock card
        '
        Place(Me.TabPage2, Me.Label6, "Label6", "Location", 10, 15, 60)
        Place(Me.TabPage2, Me.cmbLocations, "cmbLocations", "", 75, 12, 200)
        Place(Me.TabPage2, Me.Label9, "Label9", "Start Date", 290, 15, 60)
        Place(Me.TabPage2, Me.dtpStartDate, "dtpStartDate", "", 355, 12, 110)
        Place(Me.TabPage2, Me.Label8, "Label8", "End Date", 480, 15, 55)
        Place(Me.TabPage2, Me.dtpEndDate, "dtpEndDate", "", 540, 12, 110)
        Place(Me.TabPage2, Me.btnDisplay, "btnDisplay", "Display", 665, 10, 75)
        Place(Me.TabPage2, Me.Label12, "Label12", "", 10, 42, 730)
        Me.clmDate.HeaderText = "Date" : Me.clmDate.Name = "clmDate" : Me.clmDate.Width = 100
        Me.clmVoucherNo.HeaderText = "Voucher No" : Me.clmVoucherNo.Name = "clmVoucherNo" : Me.clmVoucherNo.Width = 150
        Me.clmTransSource.HeaderText = "Transaction Source" : Me.clmTransSource.Name = "clmTransSource" : Me.clmTransSource.Width = 150
        Me.clmIN.HeaderText = "In" : Me.clmIN.Name = "clmIN" : Me.clmIN.Width = 100
        Me.clmOut.HeaderText = "Out" : Me.clmOut.Name = "clmOut" : Me.clmOut.Width = 100
        Me.clmBalance.HeaderText = "Balance" : Me.clmBalance.Name = "clmBalance" : Me.clmBalance.Width = 110
        Me.dgvStock.AllowUserToAddRows = False
        Me.dgvStock.AllowUserToDeleteRows = False
        Me.dgvStock.ReadOnly = True
        Me.dgvStock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStock.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmDate, Me.clmVoucherNo, Me.clmTransSource, Me.clmIN, Me.clmOut, Me.clmBalance})
        Place(Me.TabPage2, Me.dgvStock, "dgvStock", "", 10, 62, 730)
        Me.dgvStock.Size = New System.Drawing.Size(730, 370)
        Place(Me.TabPage2, Me.ProgressBar1, "ProgressBar1", "", 10, 440, 730)
        Me.ProgressBar1.Visible = False
        Me.fdimage.FileName = ""
        '
        'frmStockItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 576)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.tbrButtons)
        Me.MaximizeBox = False
        Me.Name = "frmStockItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stock Item Management"
        CType(Me.PicStocks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    'Adds ctl to parent at (x, y) with the given width, name and text.
    Private Shared Sub Place(ByVal parent As System.Windows.Forms.Control, ByVal ctl As System.Windows.Forms.Control, ByVal name As String, ByVal text As String, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer)
        ctl.Name = name
        ctl.Text = text
        ctl.Location = New System.Drawing.Point(x, y)
        If TypeOf ctl Is System.Windows.Forms.Label Then
            ctl.Size = New System.Drawing.Size(width, 16)
        ElseIf TypeOf ctl Is System.Windows.Forms.Button Then
            ctl.Size = New System.Drawing.Size(width, 24)
        Else
            ctl.Width = width
        End If
        parent.Controls.Add(ctl)
    End Sub
End Class
