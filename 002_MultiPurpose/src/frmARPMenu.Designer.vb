<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmARPMenu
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.msMenu = New System.Windows.Forms.MenuStrip
        Me.mnSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnEntriesDef = New System.Windows.Forms.ToolStripMenuItem
        Me.mnParameters = New System.Windows.Forms.ToolStripMenuItem
        Me.mnClose = New System.Windows.Forms.ToolStripMenuItem
        Me.mnReceivables = New System.Windows.Forms.ToolStripMenuItem
        Me.mnCustMgt = New System.Windows.Forms.ToolStripMenuItem
        Me.mnCustOpenBal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnManagePriceList = New System.Windows.Forms.ToolStripMenuItem
        Me.mnRecTransactions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnInvoices = New System.Windows.Forms.ToolStripMenuItem
        Me.mnSales = New System.Windows.Forms.ToolStripMenuItem
        Me.mnReceipts = New System.Windows.Forms.ToolStripMenuItem
        Me.mnCustDeposit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnDebitNote = New System.Windows.Forms.ToolStripMenuItem
        Me.mnCreditNote = New System.Windows.Forms.ToolStripMenuItem
        Me.mnMobileMoney = New System.Windows.Forms.ToolStripMenuItem
        Me.mnPayables = New System.Windows.Forms.ToolStripMenuItem
        Me.mnVendors = New System.Windows.Forms.ToolStripMenuItem
        Me.mnSuppInvoices = New System.Windows.Forms.ToolStripMenuItem
        Me.mnPayments = New System.Windows.Forms.ToolStripMenuItem
        Me.mnReports = New System.Windows.Forms.ToolStripMenuItem
        Me.mnSalesReport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnMobMoneyReport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnCustTrans = New System.Windows.Forms.ToolStripMenuItem
        Me.msMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'msMenu
        '
        Me.msMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSettings, Me.mnReceivables, Me.mnRecTransactions, Me.mnPayables, Me.mnReports})
        Me.msMenu.Location = New System.Drawing.Point(0, 0)
        Me.msMenu.Name = "msMenu"
        Me.msMenu.Size = New System.Drawing.Size(778, 24)
        Me.msMenu.TabIndex = 0
        Me.msMenu.Text = "MenuStrip1"
        '
        'mnSettings
        '
        Me.mnSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnEntriesDef, Me.mnParameters, Me.mnClose})
        Me.mnSettings.Name = "mnSettings"
        Me.mnSettings.Text = "Settings"
        '
        'mnEntriesDef
        '
        Me.mnEntriesDef.Name = "mnEntriesDef"
        Me.mnEntriesDef.Size = New System.Drawing.Size(230, 22)
        Me.mnEntriesDef.Text = "Entries Definition"
        '
        'mnParameters
        '
        Me.mnParameters.Name = "mnParameters"
        Me.mnParameters.Size = New System.Drawing.Size(230, 22)
        Me.mnParameters.Text = "AR/AP Parameters"
        '
        'mnClose
        '
        Me.mnClose.Name = "mnClose"
        Me.mnClose.Size = New System.Drawing.Size(230, 22)
        Me.mnClose.Text = "Close Receivables / Payables"
        '
        'mnReceivables
        '
        Me.mnReceivables.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnCustMgt, Me.mnCustOpenBal, Me.mnManagePriceList})
        Me.mnReceivables.Name = "mnReceivables"
        Me.mnReceivables.Text = "Receivables"
        '
        'mnCustMgt
        '
        Me.mnCustMgt.Name = "mnCustMgt"
        Me.mnCustMgt.Size = New System.Drawing.Size(230, 22)
        Me.mnCustMgt.Text = "Customers Management"
        '
        'mnCustOpenBal
        '
        Me.mnCustOpenBal.Name = "mnCustOpenBal"
        Me.mnCustOpenBal.Size = New System.Drawing.Size(230, 22)
        Me.mnCustOpenBal.Text = "Customers Opening Balances"
        '
        'mnManagePriceList
        '
        Me.mnManagePriceList.Name = "mnManagePriceList"
        Me.mnManagePriceList.Size = New System.Drawing.Size(230, 22)
        Me.mnManagePriceList.Text = "Manage Price List"
        '
        'mnRecTransactions
        '
        Me.mnRecTransactions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnInvoices, Me.mnSales, Me.mnReceipts, Me.mnCustDeposit, Me.mnDebitNote, Me.mnCreditNote, Me.mnMobileMoney})
        Me.mnRecTransactions.Name = "mnRecTransactions"
        Me.mnRecTransactions.Text = "Receivable Transactions"
        '
        'mnInvoices
        '
        Me.mnInvoices.Name = "mnInvoices"
        Me.mnInvoices.Size = New System.Drawing.Size(230, 22)
        Me.mnInvoices.Text = "Invoices"
        '
        'mnSales
        '
        Me.mnSales.Name = "mnSales"
        Me.mnSales.Size = New System.Drawing.Size(230, 22)
        Me.mnSales.Text = "Sales"
        '
        'mnReceipts
        '
        Me.mnReceipts.Name = "mnReceipts"
        Me.mnReceipts.Size = New System.Drawing.Size(230, 22)
        Me.mnReceipts.Text = "Receipts"
        '
        'mnCustDeposit
        '
        Me.mnCustDeposit.Name = "mnCustDeposit"
        Me.mnCustDeposit.Size = New System.Drawing.Size(230, 22)
        Me.mnCustDeposit.Text = "Direct Customer Deposit"
        '
        'mnDebitNote
        '
        Me.mnDebitNote.Name = "mnDebitNote"
        Me.mnDebitNote.Size = New System.Drawing.Size(230, 22)
        Me.mnDebitNote.Text = "Debit Note"
        '
        'mnCreditNote
        '
        Me.mnCreditNote.Name = "mnCreditNote"
        Me.mnCreditNote.Size = New System.Drawing.Size(230, 22)
        Me.mnCreditNote.Text = "Credit Note"
        '
        'mnMobileMoney
        '
        Me.mnMobileMoney.Name = "mnMobileMoney"
        Me.mnMobileMoney.Size = New System.Drawing.Size(230, 22)
        Me.mnMobileMoney.Text = "Mobile Money"
        '
        'mnPayables
        '
        Me.mnPayables.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnVendors, Me.mnSuppInvoices, Me.mnPayments})
        Me.mnPayables.Name = "mnPayables"
        Me.mnPayables.Text = "Payables"
        '
        'mnVendors
        '
        Me.mnVendors.Name = "mnVendors"
        Me.mnVendors.Size = New System.Drawing.Size(230, 22)
        Me.mnVendors.Text = "Vendors Management"
        '
        'mnSuppInvoices
        '
        Me.mnSuppInvoices.Name = "mnSuppInvoices"
        Me.mnSuppInvoices.Size = New System.Drawing.Size(230, 22)
        Me.mnSuppInvoices.Text = "Supplier Invoices"
        '
        'mnPayments
        '
        Me.mnPayments.Name = "mnPayments"
        Me.mnPayments.Size = New System.Drawing.Size(230, 22)
        Me.mnPayments.Text = "Payments"
        '
        'mnReports
        '
        Me.mnReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSalesReport, Me.mnMobMoneyReport, Me.mnCustTrans})
        Me.mnReports.Name = "mnReports"
        Me.mnReports.Text = "Reports"
        '
        'mnSalesReport
        '
        Me.mnSalesReport.Name = "mnSalesReport"
        Me.mnSalesReport.Size = New System.Drawing.Size(230, 22)
        Me.mnSalesReport.Text = "Sales Report"
        '
        'mnMobMoneyReport
        '
        Me.mnMobMoneyReport.Name = "mnMobMoneyReport"
        Me.mnMobMoneyReport.Size = New System.Drawing.Size(230, 22)
        Me.mnMobMoneyReport.Text = "Mobile Money Report"
        '
        'mnCustTrans
        '
        Me.mnCustTrans.Name = "mnCustTrans"
        Me.mnCustTrans.Size = New System.Drawing.Size(230, 22)
        Me.mnCustTrans.Text = "Customer Transactions"
        '
        'frmARPMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 281)
        Me.Controls.Add(Me.msMenu)
        Me.MainMenuStrip = Me.msMenu
        Me.Name = "frmARPMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Account Receivables / Payables Menu"
        Me.msMenu.ResumeLayout(False)
        Me.msMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents msMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnEntriesDef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnParameters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnReceivables As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnCustMgt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnCustOpenBal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnManagePriceList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnRecTransactions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnInvoices As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnReceipts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnCustDeposit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnDebitNote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnCreditNote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnMobileMoney As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnPayables As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnVendors As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSuppInvoices As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnPayments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSalesReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnMobMoneyReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnCustTrans As System.Windows.Forms.ToolStripMenuItem
End Class
