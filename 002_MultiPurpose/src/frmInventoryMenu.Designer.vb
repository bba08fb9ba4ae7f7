<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInventoryMenu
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.msMenu = New System.Windows.Forms.MenuStrip()
        Me.mnSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnEntriesDef = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnParameters = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnEnableBrand = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnStocks = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnStockItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnBarcodeTags = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnStockTake = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnOpenBalance = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnTransactions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnGoodsReceived = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnStockIssues = New System.Windows.Forms.ToolStripMenuItem()
        Me.mStockTransfer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnDeliveryNote = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnProcessing = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnEndOfYearWizard = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnMaxLevel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnReorderLevel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnReserveLevel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnDangerLevels = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnStockValuation = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnListStockBalances = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnListStockStatement = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnStockBalancesLoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.msMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'msMenu
        '
        Me.msMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSettings, Me.mnStocks, Me.mnTransactions, Me.mnProcessing, Me.mnReports})
        Me.msMenu.Location = New System.Drawing.Point(0, 0)
        Me.msMenu.Name = "msMenu"
        Me.msMenu.Size = New System.Drawing.Size(665, 24)
        Me.msMenu.TabIndex = 12
        Me.msMenu.Text = "MenuStrip2"
        '
        'mnSettings
        '
        Me.mnSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnEntriesDef, Me.mnParameters, Me.mnEnableBrand, Me.mnClose})
        Me.mnSettings.Name = "mnSettings"
        Me.mnSettings.Size = New System.Drawing.Size(61, 20)
        Me.mnSettings.Text = "Settings"
        '
        'mnEntriesDef
        '
        Me.mnEntriesDef.Name = "mnEntriesDef"
        Me.mnEntriesDef.Size = New System.Drawing.Size(202, 22)
        Me.mnEntriesDef.Text = "Entries Definition"
        '
        'mnParameters
        '
        Me.mnParameters.Name = "mnParameters"
        Me.mnParameters.Size = New System.Drawing.Size(202, 22)
        Me.mnParameters.Text = "Inventory Parameters"
        '
        'mnEnableBrand
        '
        Me.mnEnableBrand.Name = "mnEnableBrand"
        Me.mnEnableBrand.Size = New System.Drawing.Size(202, 22)
        Me.mnEnableBrand.Text = "Enable Brand Restriction"
        '
        'mnClose
        '
        Me.mnClose.Name = "mnClose"
        Me.mnClose.Size = New System.Drawing.Size(202, 22)
        Me.mnClose.Text = "Close Inventory"
        '
        'mnStocks
        '
        Me.mnStocks.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnStockItem, Me.mnBarcodeTags, Me.mnStockTake, Me.mnOpenBalance})
        Me.mnStocks.Name = "mnStocks"
        Me.mnStocks.Size = New System.Drawing.Size(53, 20)
        Me.mnStocks.Text = "Stocks"
        '
        'mnStockItem
        '
        Me.mnStockItem.Name = "mnStockItem"
        Me.mnStockItem.Size = New System.Drawing.Size(231, 22)
        Me.mnStockItem.Text = "Stock Item Management"
        '
        'mnBarcodeTags
        '
        Me.mnBarcodeTags.Name = "mnBarcodeTags"
        Me.mnBarcodeTags.Size = New System.Drawing.Size(231, 22)
        Me.mnBarcodeTags.Text = "Print Barcode Tags"
        '
        'mnStockTake
        '
        Me.mnStockTake.Name = "mnStockTake"
        Me.mnStockTake.Size = New System.Drawing.Size(231, 22)
        Me.mnStockTake.Text = "Stock Take"
        '
        'mnOpenBalance
        '
        Me.mnOpenBalance.Name = "mnOpenBalance"
        Me.mnOpenBalance.Size = New System.Drawing.Size(231, 22)
        Me.mnOpenBalance.Text = "Enter Opening Stock Balances"
        '
        'mnTransactions
        '
        Me.mnTransactions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnGoodsReceived, Me.mnStockIssues, Me.mStockTransfer, Me.mnDeliveryNote})
        Me.mnTransactions.Name = "mnTransactions"
        Me.mnTransactions.Size = New System.Drawing.Size(86, 20)
        Me.mnTransactions.Text = "Transactions"
        '
        'mnGoodsReceived
        '
        Me.mnGoodsReceived.Name = "mnGoodsReceived"
        Me.mnGoodsReceived.Size = New System.Drawing.Size(187, 22)
        Me.mnGoodsReceived.Text = "Goods Received Note"
        '
        'mnStockIssues
        '
        Me.mnStockIssues.Name = "mnStockIssues"
        Me.mnStockIssues.Size = New System.Drawing.Size(187, 22)
        Me.mnStockIssues.Text = "Stock Issues"
        '
        'mStockTransfer
        '
        Me.mStockTransfer.Name = "mStockTransfer"
        Me.mStockTransfer.Size = New System.Drawing.Size(187, 22)
        Me.mStockTransfer.Text = "Stock Transfer"
        '
        'mnDeliveryNote
        '
        Me.mnDeliveryNote.Name = "mnDeliveryNote"
        Me.mnDeliveryNote.Size = New System.Drawing.Size(187, 22)
        Me.mnDeliveryNote.Text = "Delivery Note"
        '
        'mnProcessing
        '
        Me.mnProcessing.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnProcessing.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnEndOfYearWizard})
        Me.mnProcessing.Name = "mnProcessing"
        Me.mnProcessing.Size = New System.Drawing.Size(76, 20)
        Me.mnProcessing.Text = "Processing"
        '
        'mnEndOfYearWizard
        '
        Me.mnEndOfYearWizard.Name = "mnEndOfYearWizard"
        Me.mnEndOfYearWizard.Size = New System.Drawing.Size(199, 22)
        Me.mnEndOfYearWizard.Text = "Run End Of Year Wizard"
        '
        'mnReports
        '
        Me.mnReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnMaxLevel, Me.mnReorderLevel, Me.mnReserveLevel, Me.mnDangerLevels, Me.mnStockValuation, Me.mnListStockBalances, Me.mnListStockStatement, Me.mnStockBalancesLoc})
        Me.mnReports.Name = "mnReports"
        Me.mnReports.Size = New System.Drawing.Size(59, 20)
        Me.mnReports.Text = "Reports"
        '
        'mnMaxLevel
        '
        Me.mnMaxLevel.Name = "mnMaxLevel"
        Me.mnMaxLevel.Size = New System.Drawing.Size(243, 22)
        Me.mnMaxLevel.Text = "Items Above Maximum Levels"
        '
        'mnReorderLevel
        '
        Me.mnReorderLevel.Name = "mnReorderLevel"
        Me.mnReorderLevel.Size = New System.Drawing.Size(243, 22)
        Me.mnReorderLevel.Text = "Items Below ReOrder Levels"
        '
        'mnReserveLevel
        '
        Me.mnReserveLevel.Name = "mnReserveLevel"
        Me.mnReserveLevel.Size = New System.Drawing.Size(243, 22)
        Me.mnReserveLevel.Text = "Items Below Reserve Level"
        '
        'mnDangerLevels
        '
        Me.mnDangerLevels.Name = "mnDangerLevels"
        Me.mnDangerLevels.Size = New System.Drawing.Size(243, 22)
        Me.mnDangerLevels.Text = "Items Below Danger Levels"
        '
        'mnStockValuation
        '
        Me.mnStockValuation.Name = "mnStockValuation"
        Me.mnStockValuation.Size = New System.Drawing.Size(243, 22)
        Me.mnStockValuation.Text = "Stock Valuation Report"
        '
        'mnListStockBalances
        '
        Me.mnListStockBalances.Name = "mnListStockBalances"
        Me.mnListStockBalances.Size = New System.Drawing.Size(243, 22)
        Me.mnListStockBalances.Text = "List Stock Balances"
        '
        'mnListStockStatement
        '
        Me.mnListStockStatement.Name = "mnListStockStatement"
        Me.mnListStockStatement.Size = New System.Drawing.Size(243, 22)
        Me.mnListStockStatement.Text = "List Stock Statement"
        '
        'mnStockBalancesLoc
        '
        Me.mnStockBalancesLoc.Name = "mnStockBalancesLoc"
        Me.mnStockBalancesLoc.Size = New System.Drawing.Size(243, 22)
        Me.mnStockBalancesLoc.Text = "List Stock Balances by Locations"
        '
        'frmInventoryMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 262)
        Me.Controls.Add(Me.msMenu)
        Me.Name = "frmInventoryMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inventory Management Menu"
        Me.msMenu.ResumeLayout(False)
        Me.msMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents msMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnParameters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnStocks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnStockItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnStockTake As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnTransactions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnGoodsReceived As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnStockIssues As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mStockTransfer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnDeliveryNote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnProcessing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnEndOfYearWizard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnMaxLevel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnReorderLevel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnReserveLevel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnStockValuation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnOpenBalance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnEntriesDef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnListStockBalances As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnDangerLevels As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnBarcodeTags As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnEnableBrand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnListStockStatement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnStockBalancesLoc As System.Windows.Forms.ToolStripMenuItem

End Class
