Partial Class frmPOSMenu
    Inherits System.Windows.Forms.Form


    Friend WithEvents StockValuationReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListStockBalancesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnBarcodeTags As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnDisplayPoleSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSalesSummary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSalesAnalysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnExpensesManager As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnPrinterReceiptSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnCustomerLoyalty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnEnableBrand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnListStockStatement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnReceipt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSalesReturns As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnProformaInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnInvoiceReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnDebtorsList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnListCustomers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnDebtorsPaymentReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSendSMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSMSSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnUndeliveredSales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSalesOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnCustMgt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnDebitNote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnCreditNote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnVATReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnExcludeSales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnExcludeSales2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnViewExcludeSales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSummaryByDate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSimpleReceipt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnStandardReceipt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnOutstandingInv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnStockBalancesLoc As System.Windows.Forms.ToolStripMenuItem
End Class
