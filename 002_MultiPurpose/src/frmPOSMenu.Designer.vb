Partial Class frmPOSMenu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Legend5 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series9 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.msMenu = New System.Windows.Forms.MenuStrip()
        Me.mnSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnEntriesDef = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnParameters = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnPrinterReceiptSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnQuickEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnDisplayPoleSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSMSSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnExcludeSales = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnExcludeSales2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnViewExcludeSales = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnClosePOS = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnTransactions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCustomer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCustMgt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnDebitNote = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCreditNote = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSalesMain = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSales = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnReceipt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSimpleReceipt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnStandardReceipt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSalesReturns = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnProformaInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSalesOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCustOpenBal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnManagePriceList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnExpensesManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCustomerLoyalty = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSendSMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnProcessing = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRepostSales = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnEndOfYearWizard = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSalesRpt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSalesSummary = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSalesAnalysis = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSummaryByDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnInvoiceReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnOutstandingInv = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnDebtorsList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnListCustomers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnDebtorsPaymentReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnUndeliveredSales = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnVATReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntriesDefinitionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DfffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventoryParametersToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnEnableBrand = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventoryParametersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockItemManagementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnBarcodeTags = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnStockTake = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnOpenBalance = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransactionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoodsReceivedNoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockIssuesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockTransferToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeliveryNoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProcessingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunEndOfYearWizardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemsAboveMaximumLevelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemsBelowReOrderLevelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemsBelowReserveLevelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemsBelowDangerLevelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockValuationReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListStockBalancesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnListStockStatement = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnStockBalancesLoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.dgvToday = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgvMonth = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chtDailySales = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.msMenu.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.dgvToday, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.chtDailySales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'msMenu
        '
        Me.msMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSettings, Me.mnTransactions, Me.mnProcessing, Me.mnReports, Me.InventoryToolStripMenuItem})
        Me.msMenu.Location = New System.Drawing.Point(0, 0)
        Me.msMenu.Name = "msMenu"
        Me.msMenu.Padding = New System.Windows.Forms.Padding(9, 3, 0, 3)
        Me.msMenu.Size = New System.Drawing.Size(1514, 35)
        Me.msMenu.TabIndex = 13
        Me.msMenu.Text = "MenuStrip2"
        '
        'mnSettings
        '
        Me.mnSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnEntriesDef, Me.mnParameters, Me.mnPrinterReceiptSettings, Me.mnQuickEntry, Me.mnDisplayPoleSettings, Me.mnSMSSettings, Me.mnExcludeSales, Me.mnClosePOS})
        Me.mnSettings.Name = "mnSettings"
        Me.mnSettings.Size = New System.Drawing.Size(88, 29)
        Me.mnSettings.Text = "Settings"
        '
        'mnEntriesDef
        '
        Me.mnEntriesDef.Name = "mnEntriesDef"
        Me.mnEntriesDef.Size = New System.Drawing.Size(356, 30)
        Me.mnEntriesDef.Text = "Entries Definition"
        '
        'mnParameters
        '
        Me.mnParameters.Name = "mnParameters"
        Me.mnParameters.Size = New System.Drawing.Size(356, 30)
        Me.mnParameters.Text = "POS Parameters"
        '
        'mnPrinterReceiptSettings
        '
        Me.mnPrinterReceiptSettings.Name = "mnPrinterReceiptSettings"
        Me.mnPrinterReceiptSettings.Size = New System.Drawing.Size(356, 30)
        Me.mnPrinterReceiptSettings.Text = "Printer / Receipt Settings"
        '
        'mnQuickEntry
        '
        Me.mnQuickEntry.Name = "mnQuickEntry"
        Me.mnQuickEntry.Size = New System.Drawing.Size(356, 30)
        Me.mnQuickEntry.Text = "Quick Default POS Entries Settings"
        '
        'mnDisplayPoleSettings
        '
        Me.mnDisplayPoleSettings.Name = "mnDisplayPoleSettings"
        Me.mnDisplayPoleSettings.Size = New System.Drawing.Size(356, 30)
        Me.mnDisplayPoleSettings.Text = "Display Pole Settings"
        '
        'mnSMSSettings
        '
        Me.mnSMSSettings.Name = "mnSMSSettings"
        Me.mnSMSSettings.Size = New System.Drawing.Size(356, 30)
        Me.mnSMSSettings.Text = "SMS Settings"
        '
        'mnExcludeSales
        '
        Me.mnExcludeSales.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnExcludeSales2, Me.mnViewExcludeSales})
        Me.mnExcludeSales.Name = "mnExcludeSales"
        Me.mnExcludeSales.Size = New System.Drawing.Size(356, 30)
        Me.mnExcludeSales.Text = "Exclude Sales"
        '
        'mnExcludeSales2
        '
        Me.mnExcludeSales2.Name = "mnExcludeSales2"
        Me.mnExcludeSales2.Size = New System.Drawing.Size(230, 30)
        Me.mnExcludeSales2.Text = "Exclude Sales"
        '
        'mnViewExcludeSales
        '
        Me.mnViewExcludeSales.Name = "mnViewExcludeSales"
        Me.mnViewExcludeSales.Size = New System.Drawing.Size(230, 30)
        Me.mnViewExcludeSales.Text = "View Exclude Sales"
        Me.mnViewExcludeSales.Visible = False
        '
        'mnClosePOS
        '
        Me.mnClosePOS.Name = "mnClosePOS"
        Me.mnClosePOS.Size = New System.Drawing.Size(356, 30)
        Me.mnClosePOS.Text = "Close POS"
        '
        'mnTransactions
        '
        Me.mnTransactions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnCustomer, Me.mnSalesMain, Me.mnCustOpenBal, Me.mnManagePriceList, Me.mnExpensesManager, Me.mnCustomerLoyalty, Me.mnSendSMS})
        Me.mnTransactions.Name = "mnTransactions"
        Me.mnTransactions.Size = New System.Drawing.Size(120, 29)
        Me.mnTransactions.Text = "Transactions"
        '
        'mnCustomer
        '
        Me.mnCustomer.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnCustMgt, Me.mnDebitNote, Me.mnCreditNote})
        Me.mnCustomer.Name = "mnCustomer"
        Me.mnCustomer.Size = New System.Drawing.Size(352, 30)
        Me.mnCustomer.Text = "Customert"
        '
        'mnCustMgt
        '
        Me.mnCustMgt.Name = "mnCustMgt"
        Me.mnCustMgt.ShortcutKeys = CType((((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnCustMgt.Size = New System.Drawing.Size(415, 30)
        Me.mnCustMgt.Text = "Customer Management"
        '
        'mnDebitNote
        '
        Me.mnDebitNote.Name = "mnDebitNote"
        Me.mnDebitNote.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnDebitNote.Size = New System.Drawing.Size(415, 30)
        Me.mnDebitNote.Text = "Debit Note"
        '
        'mnCreditNote
        '
        Me.mnCreditNote.Name = "mnCreditNote"
        Me.mnCreditNote.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnCreditNote.Size = New System.Drawing.Size(415, 30)
        Me.mnCreditNote.Text = "Credit Note"
        '
        'mnSalesMain
        '
        Me.mnSalesMain.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSales, Me.mnInvoice, Me.mnReceipt, Me.mnSalesReturns, Me.mnProformaInvoice, Me.mnSalesOrder})
        Me.mnSalesMain.Name = "mnSalesMain"
        Me.mnSalesMain.Size = New System.Drawing.Size(352, 30)
        Me.mnSalesMain.Text = "Sales"
        '
        'mnSales
        '
        Me.mnSales.Name = "mnSales"
        Me.mnSales.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnSales.Size = New System.Drawing.Size(298, 30)
        Me.mnSales.Text = "Sales"
        '
        'mnInvoice
        '
        Me.mnInvoice.Name = "mnInvoice"
        Me.mnInvoice.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.mnInvoice.Size = New System.Drawing.Size(298, 30)
        Me.mnInvoice.Text = "Invoice"
        '
        'mnReceipt
        '
        Me.mnReceipt.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSimpleReceipt, Me.mnStandardReceipt})
        Me.mnReceipt.Name = "mnReceipt"
        Me.mnReceipt.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnReceipt.Size = New System.Drawing.Size(298, 30)
        Me.mnReceipt.Text = "Receipt"
        '
        'mnSimpleReceipt
        '
        Me.mnSimpleReceipt.Name = "mnSimpleReceipt"
        Me.mnSimpleReceipt.Size = New System.Drawing.Size(217, 30)
        Me.mnSimpleReceipt.Text = "Simple Receipt"
        '
        'mnStandardReceipt
        '
        Me.mnStandardReceipt.Name = "mnStandardReceipt"
        Me.mnStandardReceipt.Size = New System.Drawing.Size(217, 30)
        Me.mnStandardReceipt.Text = "Standard Receipt"
        '
        'mnSalesReturns
        '
        Me.mnSalesReturns.Name = "mnSalesReturns"
        Me.mnSalesReturns.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnSalesReturns.Size = New System.Drawing.Size(298, 30)
        Me.mnSalesReturns.Text = "Sales Returns"
        '
        'mnProformaInvoice
        '
        Me.mnProformaInvoice.Name = "mnProformaInvoice"
        Me.mnProformaInvoice.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnProformaInvoice.Size = New System.Drawing.Size(298, 30)
        Me.mnProformaInvoice.Text = "Proforma Invoice"
        '
        'mnSalesOrder
        '
        Me.mnSalesOrder.Name = "mnSalesOrder"
        Me.mnSalesOrder.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnSalesOrder.Size = New System.Drawing.Size(298, 30)
        Me.mnSalesOrder.Text = "Sales Order"
        '
        'mnCustOpenBal
        '
        Me.mnCustOpenBal.Name = "mnCustOpenBal"
        Me.mnCustOpenBal.Size = New System.Drawing.Size(352, 30)
        Me.mnCustOpenBal.Text = "Enter Customer Opening Balances"
        '
        'mnManagePriceList
        '
        Me.mnManagePriceList.Name = "mnManagePriceList"
        Me.mnManagePriceList.Size = New System.Drawing.Size(352, 30)
        Me.mnManagePriceList.Text = "Manage Price List"
        '
        'mnExpensesManager
        '
        Me.mnExpensesManager.Name = "mnExpensesManager"
        Me.mnExpensesManager.Size = New System.Drawing.Size(352, 30)
        Me.mnExpensesManager.Text = "Expenses Manager"
        '
        'mnCustomerLoyalty
        '
        Me.mnCustomerLoyalty.Name = "mnCustomerLoyalty"
        Me.mnCustomerLoyalty.Size = New System.Drawing.Size(352, 30)
        Me.mnCustomerLoyalty.Text = "Customer Loyalty Management"
        '
        'mnSendSMS
        '
        Me.mnSendSMS.Name = "mnSendSMS"
        Me.mnSendSMS.Size = New System.Drawing.Size(352, 30)
        Me.mnSendSMS.Text = "Send SMS"
        '
        'mnProcessing
        '
        Me.mnProcessing.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnProcessing.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnRepostSales, Me.mnEndOfYearWizard})
        Me.mnProcessing.Name = "mnProcessing"
        Me.mnProcessing.Size = New System.Drawing.Size(109, 29)
        Me.mnProcessing.Text = "Processing"
        '
        'mnRepostSales
        '
        Me.mnRepostSales.Name = "mnRepostSales"
        Me.mnRepostSales.Size = New System.Drawing.Size(330, 30)
        Me.mnRepostSales.Text = "Repost Sales To General Ledger"
        '
        'mnEndOfYearWizard
        '
        Me.mnEndOfYearWizard.Name = "mnEndOfYearWizard"
        Me.mnEndOfYearWizard.Size = New System.Drawing.Size(330, 30)
        Me.mnEndOfYearWizard.Text = "Run End Of Year Wizard"
        '
        'mnReports
        '
        Me.mnReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSalesRpt, Me.mnSalesSummary, Me.mnSalesAnalysis, Me.mnSummaryByDate, Me.mnInvoiceReport, Me.mnOutstandingInv, Me.mnDebtorsList, Me.mnListCustomers, Me.mnDebtorsPaymentReport, Me.mnUndeliveredSales, Me.mnVATReport})
        Me.mnReports.Name = "mnReports"
        Me.mnReports.Size = New System.Drawing.Size(85, 29)
        Me.mnReports.Text = "Reports"
        '
        'mnSalesRpt
        '
        Me.mnSalesRpt.Name = "mnSalesRpt"
        Me.mnSalesRpt.Size = New System.Drawing.Size(279, 30)
        Me.mnSalesRpt.Text = "Sales Report"
        '
        'mnSalesSummary
        '
        Me.mnSalesSummary.Name = "mnSalesSummary"
        Me.mnSalesSummary.Size = New System.Drawing.Size(279, 30)
        Me.mnSalesSummary.Text = "Sales Summary"
        '
        'mnSalesAnalysis
        '
        Me.mnSalesAnalysis.Name = "mnSalesAnalysis"
        Me.mnSalesAnalysis.Size = New System.Drawing.Size(279, 30)
        Me.mnSalesAnalysis.Text = "Sales Analysis"
        '
        'mnSummaryByDate
        '
        Me.mnSummaryByDate.Name = "mnSummaryByDate"
        Me.mnSummaryByDate.Size = New System.Drawing.Size(279, 30)
        Me.mnSummaryByDate.Text = "Sales Summary By Dates"
        '
        'mnInvoiceReport
        '
        Me.mnInvoiceReport.Name = "mnInvoiceReport"
        Me.mnInvoiceReport.Size = New System.Drawing.Size(279, 30)
        Me.mnInvoiceReport.Text = "Invoice Report"
        '
        'mnOutstandingInv
        '
        Me.mnOutstandingInv.Name = "mnOutstandingInv"
        Me.mnOutstandingInv.Size = New System.Drawing.Size(279, 30)
        Me.mnOutstandingInv.Text = "Outstanding Invoice"
        '
        'mnDebtorsList
        '
        Me.mnDebtorsList.Name = "mnDebtorsList"
        Me.mnDebtorsList.Size = New System.Drawing.Size(279, 30)
        Me.mnDebtorsList.Text = "Debtors List"
        '
        'mnListCustomers
        '
        Me.mnListCustomers.Name = "mnListCustomers"
        Me.mnListCustomers.Size = New System.Drawing.Size(279, 30)
        Me.mnListCustomers.Text = "List Customers"
        '
        'mnDebtorsPaymentReport
        '
        Me.mnDebtorsPaymentReport.Name = "mnDebtorsPaymentReport"
        Me.mnDebtorsPaymentReport.Size = New System.Drawing.Size(279, 30)
        Me.mnDebtorsPaymentReport.Text = "Debtors Payment Report"
        '
        'mnUndeliveredSales
        '
        Me.mnUndeliveredSales.Name = "mnUndeliveredSales"
        Me.mnUndeliveredSales.Size = New System.Drawing.Size(279, 30)
        Me.mnUndeliveredSales.Text = "List Of Undelivered Sales"
        '
        'mnVATReport
        '
        Me.mnVATReport.Name = "mnVATReport"
        Me.mnVATReport.Size = New System.Drawing.Size(279, 30)
        Me.mnVATReport.Text = "VAT Analysis Report"
        '
        'InventoryToolStripMenuItem
        '
        Me.InventoryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntriesDefinitionToolStripMenuItem, Me.InventoryParametersToolStripMenuItem, Me.TransactionsToolStripMenuItem, Me.ProcessingToolStripMenuItem, Me.ReportsToolStripMenuItem})
        Me.InventoryToolStripMenuItem.Name = "InventoryToolStripMenuItem"
        Me.InventoryToolStripMenuItem.Size = New System.Drawing.Size(99, 29)
        Me.InventoryToolStripMenuItem.Text = "Inventory"
        '
        'EntriesDefinitionToolStripMenuItem
        '
        Me.EntriesDefinitionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DfffToolStripMenuItem, Me.InventoryParametersToolStripMenuItem1, Me.mnEnableBrand})
        Me.EntriesDefinitionToolStripMenuItem.Name = "EntriesDefinitionToolStripMenuItem"
        Me.EntriesDefinitionToolStripMenuItem.Size = New System.Drawing.Size(180, 30)
        Me.EntriesDefinitionToolStripMenuItem.Text = "Settings"
        '
        'DfffToolStripMenuItem
        '
        Me.DfffToolStripMenuItem.Name = "DfffToolStripMenuItem"
        Me.DfffToolStripMenuItem.Size = New System.Drawing.Size(274, 30)
        Me.DfffToolStripMenuItem.Text = "Entries Definition"
        '
        'InventoryParametersToolStripMenuItem1
        '
        Me.InventoryParametersToolStripMenuItem1.Name = "InventoryParametersToolStripMenuItem1"
        Me.InventoryParametersToolStripMenuItem1.Size = New System.Drawing.Size(274, 30)
        Me.InventoryParametersToolStripMenuItem1.Text = "Inventory Parameters"
        '
        'mnEnableBrand
        '
        Me.mnEnableBrand.Name = "mnEnableBrand"
        Me.mnEnableBrand.Size = New System.Drawing.Size(274, 30)
        Me.mnEnableBrand.Text = "Enable Brand Restriction"
        '
        'InventoryParametersToolStripMenuItem
        '
        Me.InventoryParametersToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StockItemManagementToolStripMenuItem, Me.mnBarcodeTags, Me.mnStockTake, Me.mnOpenBalance})
        Me.InventoryParametersToolStripMenuItem.Name = "InventoryParametersToolStripMenuItem"
        Me.InventoryParametersToolStripMenuItem.Size = New System.Drawing.Size(180, 30)
        Me.InventoryParametersToolStripMenuItem.Text = "Stocks"
        '
        'StockItemManagementToolStripMenuItem
        '
        Me.StockItemManagementToolStripMenuItem.Name = "StockItemManagementToolStripMenuItem"
        Me.StockItemManagementToolStripMenuItem.Size = New System.Drawing.Size(318, 30)
        Me.StockItemManagementToolStripMenuItem.Text = "Stock Item Management"
        '
        'mnBarcodeTags
        '
        Me.mnBarcodeTags.Name = "mnBarcodeTags"
        Me.mnBarcodeTags.Size = New System.Drawing.Size(318, 30)
        Me.mnBarcodeTags.Text = "Print Barcode Tags"
        '
        'mnStockTake
        '
        Me.mnStockTake.Name = "mnStockTake"
        Me.mnStockTake.Size = New System.Drawing.Size(318, 30)
        Me.mnStockTake.Text = "Stock Take"
        '
        'mnOpenBalance
        '
        Me.mnOpenBalance.Name = "mnOpenBalance"
        Me.mnOpenBalance.Size = New System.Drawing.Size(318, 30)
        Me.mnOpenBalance.Text = "Enter Opening Stock Balances"
        '
        'TransactionsToolStripMenuItem
        '
        Me.TransactionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GoodsReceivedNoteToolStripMenuItem, Me.StockIssuesToolStripMenuItem, Me.StockTransferToolStripMenuItem, Me.DeliveryNoteToolStripMenuItem})
        Me.TransactionsToolStripMenuItem.Name = "TransactionsToolStripMenuItem"
        Me.TransactionsToolStripMenuItem.Size = New System.Drawing.Size(180, 30)
        Me.TransactionsToolStripMenuItem.Text = "Transactions"
        '
        'GoodsReceivedNoteToolStripMenuItem
        '
        Me.GoodsReceivedNoteToolStripMenuItem.Name = "GoodsReceivedNoteToolStripMenuItem"
        Me.GoodsReceivedNoteToolStripMenuItem.Size = New System.Drawing.Size(255, 30)
        Me.GoodsReceivedNoteToolStripMenuItem.Text = "Goods Received Note"
        '
        'StockIssuesToolStripMenuItem
        '
        Me.StockIssuesToolStripMenuItem.Name = "StockIssuesToolStripMenuItem"
        Me.StockIssuesToolStripMenuItem.Size = New System.Drawing.Size(255, 30)
        Me.StockIssuesToolStripMenuItem.Text = "Stock Issues"
        '
        'StockTransferToolStripMenuItem
        '
        Me.StockTransferToolStripMenuItem.Name = "StockTransferToolStripMenuItem"
        Me.StockTransferToolStripMenuItem.Size = New System.Drawing.Size(255, 30)
        Me.StockTransferToolStripMenuItem.Text = "Stock Transfer"
        '
        'DeliveryNoteToolStripMenuItem
        '
        Me.DeliveryNoteToolStripMenuItem.Name = "DeliveryNoteToolStripMenuItem"
        Me.DeliveryNoteToolStripMenuItem.Size = New System.Drawing.Size(255, 30)
        Me.DeliveryNoteToolStripMenuItem.Text = "Delivery Note"
        '
        'ProcessingToolStripMenuItem
        '
        Me.ProcessingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RunEndOfYearWizardToolStripMenuItem})
        Me.ProcessingToolStripMenuItem.Name = "ProcessingToolStripMenuItem"
        Me.ProcessingToolStripMenuItem.Size = New System.Drawing.Size(180, 30)
        Me.ProcessingToolStripMenuItem.Text = "Processing"
        '
        'RunEndOfYearWizardToolStripMenuItem
        '
        Me.RunEndOfYearWizardToolStripMenuItem.Name = "RunEndOfYearWizardToolStripMenuItem"
        Me.RunEndOfYearWizardToolStripMenuItem.Size = New System.Drawing.Size(272, 30)
        Me.RunEndOfYearWizardToolStripMenuItem.Text = "Run End Of Year Wizard"
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemsAboveMaximumLevelsToolStripMenuItem, Me.ItemsBelowReOrderLevelsToolStripMenuItem, Me.ItemsBelowReserveLevelToolStripMenuItem, Me.ItemsBelowDangerLevelsToolStripMenuItem, Me.StockValuationReportToolStripMenuItem, Me.ListStockBalancesToolStripMenuItem, Me.mnListStockStatement, Me.mnStockBalancesLoc})
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsToolStripMenuItem.Size = New System.Drawing.Size(180, 30)
        Me.ReportsToolStripMenuItem.Text = "Reports"
        '
        'ItemsAboveMaximumLevelsToolStripMenuItem
        '
        Me.ItemsAboveMaximumLevelsToolStripMenuItem.Name = "ItemsAboveMaximumLevelsToolStripMenuItem"
        Me.ItemsAboveMaximumLevelsToolStripMenuItem.Size = New System.Drawing.Size(335, 30)
        Me.ItemsAboveMaximumLevelsToolStripMenuItem.Text = "Items Above Maximum Levels"
        '
        'ItemsBelowReOrderLevelsToolStripMenuItem
        '
        Me.ItemsBelowReOrderLevelsToolStripMenuItem.Name = "ItemsBelowReOrderLevelsToolStripMenuItem"
        Me.ItemsBelowReOrderLevelsToolStripMenuItem.Size = New System.Drawing.Size(335, 30)
        Me.ItemsBelowReOrderLevelsToolStripMenuItem.Text = "Items Below ReOrder Levels"
        '
        'ItemsBelowReserveLevelToolStripMenuItem
        '
        Me.ItemsBelowReserveLevelToolStripMenuItem.Name = "ItemsBelowReserveLevelToolStripMenuItem"
        Me.ItemsBelowReserveLevelToolStripMenuItem.Size = New System.Drawing.Size(335, 30)
        Me.ItemsBelowReserveLevelToolStripMenuItem.Text = "Items Below Reserve Level"
        '
        'ItemsBelowDangerLevelsToolStripMenuItem
        '
        Me.ItemsBelowDangerLevelsToolStripMenuItem.Name = "ItemsBelowDangerLevelsToolStripMenuItem"
        Me.ItemsBelowDangerLevelsToolStripMenuItem.Size = New System.Drawing.Size(335, 30)
        Me.ItemsBelowDangerLevelsToolStripMenuItem.Text = "Items Below Danger Levels"
        '
        'StockValuationReportToolStripMenuItem
        '
        Me.StockValuationReportToolStripMenuItem.Name = "StockValuationReportToolStripMenuItem"
        Me.StockValuationReportToolStripMenuItem.Size = New System.Drawing.Size(335, 30)
        Me.StockValuationReportToolStripMenuItem.Text = "Stock Valuation Report"
        '
        'ListStockBalancesToolStripMenuItem
        '
        Me.ListStockBalancesToolStripMenuItem.Name = "ListStockBalancesToolStripMenuItem"
        Me.ListStockBalancesToolStripMenuItem.Size = New System.Drawing.Size(335, 30)
        Me.ListStockBalancesToolStripMenuItem.Text = "List Stock Balances"
        '
        'mnListStockStatement
        '
        Me.mnListStockStatement.Name = "mnListStockStatement"
        Me.mnListStockStatement.Size = New System.Drawing.Size(335, 30)
        Me.mnListStockStatement.Text = "List Stock Statement"
        '
        'mnStockBalancesLoc
        '
        Me.mnStockBalancesLoc.Name = "mnStockBalancesLoc"
        Me.mnStockBalancesLoc.Size = New System.Drawing.Size(335, 30)
        Me.mnStockBalancesLoc.Text = "List Stock Balances by Locations"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 35)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.chtDailySales)
        Me.SplitContainer1.Size = New System.Drawing.Size(1514, 970)
        Me.SplitContainer1.SplitterDistance = 377
        Me.SplitContainer1.SplitterWidth = 6
        Me.SplitContainer1.TabIndex = 14
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.dgvToday)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.dgvMonth)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer2.Size = New System.Drawing.Size(1514, 377)
        Me.SplitContainer2.SplitterDistance = 715
        Me.SplitContainer2.SplitterWidth = 6
        Me.SplitContainer2.TabIndex = 0
        '
        'dgvToday
        '
        Me.dgvToday.AllowUserToAddRows = False
        Me.dgvToday.AllowUserToDeleteRows = False
        Me.dgvToday.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvToday.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvToday.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvToday.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8})
        Me.dgvToday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvToday.EnableHeadersVisualStyles = False
        Me.dgvToday.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.dgvToday.Location = New System.Drawing.Point(0, 29)
        Me.dgvToday.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dgvToday.Name = "dgvToday"
        Me.dgvToday.ReadOnly = True
        Me.dgvToday.Size = New System.Drawing.Size(715, 348)
        Me.dgvToday.TabIndex = 254
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Trans No"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn7.HeaderText = "Total Amount"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 150
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Trans Source"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 130
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(715, 29)
        Me.Panel1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Corbel", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 24)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Today Sales"
        '
        'dgvMonth
        '
        Me.dgvMonth.AllowUserToAddRows = False
        Me.dgvMonth.AllowUserToDeleteRows = False
        Me.dgvMonth.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvMonth.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvMonth.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMonth.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        Me.dgvMonth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMonth.EnableHeadersVisualStyles = False
        Me.dgvMonth.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.dgvMonth.Location = New System.Drawing.Point(0, 29)
        Me.dgvMonth.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dgvMonth.Name = "dgvMonth"
        Me.dgvMonth.ReadOnly = True
        Me.dgvMonth.Size = New System.Drawing.Size(793, 348)
        Me.dgvMonth.TabIndex = 253
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Trans No"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn3.HeaderText = "Total Amount"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 150
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Trans Source"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 130
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(793, 29)
        Me.Panel2.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Corbel", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 6)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(153, 24)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "This Month Sales"
        '
        'chtDailySales
        '
        Me.chtDailySales.BackColor = System.Drawing.SystemColors.Control
        ChartArea4.BackColor = System.Drawing.SystemColors.Control
        ChartArea4.Name = "ChartArea1"
        Me.chtDailySales.ChartAreas.Add(ChartArea4)
        Me.chtDailySales.Dock = System.Windows.Forms.DockStyle.Fill
        Legend5.Name = "Legend1"
        Me.chtDailySales.Legends.Add(Legend5)
        Me.chtDailySales.Location = New System.Drawing.Point(0, 0)
        Me.chtDailySales.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chtDailySales.Name = "chtDailySales"
        Series9.ChartArea = "ChartArea1"
        Series9.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series9.Legend = "Legend1"
        Series9.Name = "Sales Chart for the Year"
        Series9.XValueMember = "MonthName"
        Series9.YValueMembers = "TransAmount"
        Me.chtDailySales.Series.Add(Series9)
        Me.chtDailySales.Size = New System.Drawing.Size(1514, 587)
        Me.chtDailySales.TabIndex = 265
        Me.chtDailySales.Text = "Sales Chart for the Year"
        '
        'frmPOSMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1514, 1005)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.msMenu)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmPOSMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Point Of Sales Menu"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.msMenu.ResumeLayout(False)
        Me.msMenu.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.dgvToday, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvMonth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.chtDailySales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
