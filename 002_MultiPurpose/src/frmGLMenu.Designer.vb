<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGLMenu
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.msMenu = New System.Windows.Forms.MenuStrip
        Me.mnSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnEntriesDef = New System.Windows.Forms.ToolStripMenuItem
        Me.mnParameters = New System.Windows.Forms.ToolStripMenuItem
        Me.mnPeriodDef = New System.Windows.Forms.ToolStripMenuItem
        Me.mnClose = New System.Windows.Forms.ToolStripMenuItem
        Me.mnAccounts = New System.Windows.Forms.ToolStripMenuItem
        Me.mnGLAccounts = New System.Windows.Forms.ToolStripMenuItem
        Me.mnAccountHeads = New System.Windows.Forms.ToolStripMenuItem
        Me.mnOpeningBalances = New System.Windows.Forms.ToolStripMenuItem
        Me.mnTransactions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnPayments = New System.Windows.Forms.ToolStripMenuItem
        Me.mnJournalVoucher = New System.Windows.Forms.ToolStripMenuItem
        Me.mnCashLodgement = New System.Windows.Forms.ToolStripMenuItem
        Me.mnBank = New System.Windows.Forms.ToolStripMenuItem
        Me.mnBankMgt = New System.Windows.Forms.ToolStripMenuItem
        Me.mnCashMgt = New System.Windows.Forms.ToolStripMenuItem
        Me.mnBankRec = New System.Windows.Forms.ToolStripMenuItem
        Me.mnProcessing = New System.Windows.Forms.ToolStripMenuItem
        Me.mnEndOfYearWizard = New System.Windows.Forms.ToolStripMenuItem
        Me.mnReports = New System.Windows.Forms.ToolStripMenuItem
        Me.mnGLReport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnTrialBalance = New System.Windows.Forms.ToolStripMenuItem
        Me.mnProfitLoss = New System.Windows.Forms.ToolStripMenuItem
        Me.mnBalanceSheet = New System.Windows.Forms.ToolStripMenuItem
        Me.mnBankTransactions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnBankBalances = New System.Windows.Forms.ToolStripMenuItem
        Me.msMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'msMenu
        '
        Me.msMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSettings, Me.mnAccounts, Me.mnTransactions, Me.mnBank, Me.mnProcessing, Me.mnReports})
        Me.msMenu.Location = New System.Drawing.Point(0, 0)
        Me.msMenu.Name = "msMenu"
        Me.msMenu.Size = New System.Drawing.Size(778, 24)
        Me.msMenu.TabIndex = 13
        Me.msMenu.Text = "MenuStrip1"
        '
        'mnSettings
        '
        Me.mnSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnEntriesDef, Me.mnParameters, Me.mnPeriodDef, Me.mnClose})
        Me.mnSettings.Name = "mnSettings"
        Me.mnSettings.Text = "Settings"
        '
        'mnEntriesDef
        '
        Me.mnEntriesDef.Name = "mnEntriesDef"
        Me.mnEntriesDef.Size = New System.Drawing.Size(220, 22)
        Me.mnEntriesDef.Text = "Entries Definition"
        '
        'mnParameters
        '
        Me.mnParameters.Name = "mnParameters"
        Me.mnParameters.Size = New System.Drawing.Size(220, 22)
        Me.mnParameters.Text = "GL Parameters"
        '
        'mnPeriodDef
        '
        Me.mnPeriodDef.Name = "mnPeriodDef"
        Me.mnPeriodDef.Size = New System.Drawing.Size(220, 22)
        Me.mnPeriodDef.Text = "Period Definition"
        '
        'mnClose
        '
        Me.mnClose.Name = "mnClose"
        Me.mnClose.Size = New System.Drawing.Size(220, 22)
        Me.mnClose.Text = "Close General Ledger"
        '
        'mnAccounts
        '
        Me.mnAccounts.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnGLAccounts, Me.mnAccountHeads, Me.mnOpeningBalances})
        Me.mnAccounts.Name = "mnAccounts"
        Me.mnAccounts.Text = "Accounts"
        '
        'mnGLAccounts
        '
        Me.mnGLAccounts.Name = "mnGLAccounts"
        Me.mnGLAccounts.Size = New System.Drawing.Size(220, 22)
        Me.mnGLAccounts.Text = "GL Accounts Management"
        '
        'mnAccountHeads
        '
        Me.mnAccountHeads.Name = "mnAccountHeads"
        Me.mnAccountHeads.Size = New System.Drawing.Size(220, 22)
        Me.mnAccountHeads.Text = "GL Account Heads"
        '
        'mnOpeningBalances
        '
        Me.mnOpeningBalances.Name = "mnOpeningBalances"
        Me.mnOpeningBalances.Size = New System.Drawing.Size(220, 22)
        Me.mnOpeningBalances.Text = "Enter Opening Balances"
        '
        'mnTransactions
        '
        Me.mnTransactions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnPayments, Me.mnJournalVoucher, Me.mnCashLodgement})
        Me.mnTransactions.Name = "mnTransactions"
        Me.mnTransactions.Text = "Transactions"
        '
        'mnPayments
        '
        Me.mnPayments.Name = "mnPayments"
        Me.mnPayments.Size = New System.Drawing.Size(220, 22)
        Me.mnPayments.Text = "Payment Voucher"
        '
        'mnJournalVoucher
        '
        Me.mnJournalVoucher.Name = "mnJournalVoucher"
        Me.mnJournalVoucher.Size = New System.Drawing.Size(220, 22)
        Me.mnJournalVoucher.Text = "Journal Voucher"
        '
        'mnCashLodgement
        '
        Me.mnCashLodgement.Name = "mnCashLodgement"
        Me.mnCashLodgement.Size = New System.Drawing.Size(220, 22)
        Me.mnCashLodgement.Text = "Cash Lodgement"
        '
        'mnBank
        '
        Me.mnBank.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnBankMgt, Me.mnCashMgt, Me.mnBankRec})
        Me.mnBank.Name = "mnBank"
        Me.mnBank.Text = "Bank / Cash"
        '
        'mnBankMgt
        '
        Me.mnBankMgt.Name = "mnBankMgt"
        Me.mnBankMgt.Size = New System.Drawing.Size(220, 22)
        Me.mnBankMgt.Text = "Bank Management"
        '
        'mnCashMgt
        '
        Me.mnCashMgt.Name = "mnCashMgt"
        Me.mnCashMgt.Size = New System.Drawing.Size(220, 22)
        Me.mnCashMgt.Text = "Cash Management"
        '
        'mnBankRec
        '
        Me.mnBankRec.Name = "mnBankRec"
        Me.mnBankRec.Size = New System.Drawing.Size(220, 22)
        Me.mnBankRec.Text = "Bank Reconciliation"
        '
        'mnProcessing
        '
        Me.mnProcessing.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnEndOfYearWizard})
        Me.mnProcessing.Name = "mnProcessing"
        Me.mnProcessing.Text = "Processing"
        '
        'mnEndOfYearWizard
        '
        Me.mnEndOfYearWizard.Name = "mnEndOfYearWizard"
        Me.mnEndOfYearWizard.Size = New System.Drawing.Size(220, 22)
        Me.mnEndOfYearWizard.Text = "End of Year Wizard"
        '
        'mnReports
        '
        Me.mnReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnGLReport, Me.mnTrialBalance, Me.mnProfitLoss, Me.mnBalanceSheet, Me.mnBankTransactions, Me.mnBankBalances})
        Me.mnReports.Name = "mnReports"
        Me.mnReports.Text = "Reports"
        '
        'mnGLReport
        '
        Me.mnGLReport.Name = "mnGLReport"
        Me.mnGLReport.Size = New System.Drawing.Size(220, 22)
        Me.mnGLReport.Text = "General Ledger Report"
        '
        'mnTrialBalance
        '
        Me.mnTrialBalance.Name = "mnTrialBalance"
        Me.mnTrialBalance.Size = New System.Drawing.Size(220, 22)
        Me.mnTrialBalance.Text = "Trial Balance"
        '
        'mnProfitLoss
        '
        Me.mnProfitLoss.Name = "mnProfitLoss"
        Me.mnProfitLoss.Size = New System.Drawing.Size(220, 22)
        Me.mnProfitLoss.Text = "Profit and Loss"
        '
        'mnBalanceSheet
        '
        Me.mnBalanceSheet.Name = "mnBalanceSheet"
        Me.mnBalanceSheet.Size = New System.Drawing.Size(220, 22)
        Me.mnBalanceSheet.Text = "Balance Sheet"
        '
        'mnBankTransactions
        '
        Me.mnBankTransactions.Name = "mnBankTransactions"
        Me.mnBankTransactions.Size = New System.Drawing.Size(220, 22)
        Me.mnBankTransactions.Text = "List Bank Transactions"
        '
        'mnBankBalances
        '
        Me.mnBankBalances.Name = "mnBankBalances"
        Me.mnBankBalances.Size = New System.Drawing.Size(220, 22)
        Me.mnBankBalances.Text = "List Bank Balances"
        '
        'frmGLMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 281)
        Me.Controls.Add(Me.msMenu)
        Me.MainMenuStrip = Me.msMenu
        Me.Name = "frmGLMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "General Ledger Menu"
        Me.msMenu.ResumeLayout(False)
        Me.msMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents msMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnEntriesDef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnParameters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnPeriodDef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnAccounts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnGLAccounts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnAccountHeads As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnOpeningBalances As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnTransactions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnPayments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnJournalVoucher As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnCashLodgement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnBank As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnBankMgt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnCashMgt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnBankRec As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnProcessing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnEndOfYearWizard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnGLReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnTrialBalance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnProfitLoss As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnBalanceSheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnBankTransactions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnBankBalances As System.Windows.Forms.ToolStripMenuItem
End Class
