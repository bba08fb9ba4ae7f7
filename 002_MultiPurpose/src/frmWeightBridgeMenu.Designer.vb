<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWeightBridgeMenu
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
        Me.mnWBSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnPrinterSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnClose = New System.Windows.Forms.ToolStripMenuItem
        Me.mnTransactions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnCustMgt = New System.Windows.Forms.ToolStripMenuItem
        Me.mnCustOpenBal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnCustDeposit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnWeightBill = New System.Windows.Forms.ToolStripMenuItem
        Me.mnManagePriceList = New System.Windows.Forms.ToolStripMenuItem
        Me.mnProcessing = New System.Windows.Forms.ToolStripMenuItem
        Me.mnEndOfYear = New System.Windows.Forms.ToolStripMenuItem
        Me.mnReports = New System.Windows.Forms.ToolStripMenuItem
        Me.mnSalesReport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnSalesSummary = New System.Windows.Forms.ToolStripMenuItem
        Me.mnSalesAnalysis = New System.Windows.Forms.ToolStripMenuItem
        Me.msMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'msMenu
        '
        Me.msMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSettings, Me.mnTransactions, Me.mnProcessing, Me.mnReports})
        Me.msMenu.Location = New System.Drawing.Point(0, 0)
        Me.msMenu.Name = "msMenu"
        Me.msMenu.Size = New System.Drawing.Size(778, 24)
        Me.msMenu.TabIndex = 0
        Me.msMenu.Text = "MenuStrip1"
        '
        'mnSettings
        '
        Me.mnSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnEntriesDef, Me.mnParameters, Me.mnWBSettings, Me.mnPrinterSettings, Me.mnClose})
        Me.mnSettings.Name = "mnSettings"
        Me.mnSettings.Text = "Settings"
        '
        'mnEntriesDef
        '
        Me.mnEntriesDef.Name = "mnEntriesDef"
        Me.mnEntriesDef.Size = New System.Drawing.Size(260, 22)
        Me.mnEntriesDef.Text = "Entries Definition"
        '
        'mnParameters
        '
        Me.mnParameters.Name = "mnParameters"
        Me.mnParameters.Size = New System.Drawing.Size(260, 22)
        Me.mnParameters.Text = "Weight Bridge Parameters"
        '
        'mnWBSettings
        '
        Me.mnWBSettings.Name = "mnWBSettings"
        Me.mnWBSettings.Size = New System.Drawing.Size(260, 22)
        Me.mnWBSettings.Text = "Weight Bridge Settings"
        '
        'mnPrinterSettings
        '
        Me.mnPrinterSettings.Name = "mnPrinterSettings"
        Me.mnPrinterSettings.Size = New System.Drawing.Size(260, 22)
        Me.mnPrinterSettings.Text = "Printer / Receipt Settings"
        '
        'mnClose
        '
        Me.mnClose.Name = "mnClose"
        Me.mnClose.Size = New System.Drawing.Size(260, 22)
        Me.mnClose.Text = "Close Weight Bridge"
        '
        'mnTransactions
        '
        Me.mnTransactions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnCustMgt, Me.mnCustOpenBal, Me.mnCustDeposit, Me.mnWeightBill, Me.mnManagePriceList})
        Me.mnTransactions.Name = "mnTransactions"
        Me.mnTransactions.Text = "Transactions"
        '
        'mnCustMgt
        '
        Me.mnCustMgt.Name = "mnCustMgt"
        Me.mnCustMgt.Size = New System.Drawing.Size(260, 22)
        Me.mnCustMgt.Text = "Customer Management"
        '
        'mnCustOpenBal
        '
        Me.mnCustOpenBal.Name = "mnCustOpenBal"
        Me.mnCustOpenBal.Size = New System.Drawing.Size(260, 22)
        Me.mnCustOpenBal.Text = "Enter Customers Opening Balances"
        '
        'mnCustDeposit
        '
        Me.mnCustDeposit.Name = "mnCustDeposit"
        Me.mnCustDeposit.Size = New System.Drawing.Size(260, 22)
        Me.mnCustDeposit.Text = "Customer Direct Deposit"
        '
        'mnWeightBill
        '
        Me.mnWeightBill.Name = "mnWeightBill"
        Me.mnWeightBill.Size = New System.Drawing.Size(260, 22)
        Me.mnWeightBill.Text = "Generate Weight Bill"
        '
        'mnManagePriceList
        '
        Me.mnManagePriceList.Name = "mnManagePriceList"
        Me.mnManagePriceList.Size = New System.Drawing.Size(260, 22)
        Me.mnManagePriceList.Text = "Manage Price List"
        '
        'mnProcessing
        '
        Me.mnProcessing.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnEndOfYear})
        Me.mnProcessing.Name = "mnProcessing"
        Me.mnProcessing.Text = "Processing"
        '
        'mnEndOfYear
        '
        Me.mnEndOfYear.Name = "mnEndOfYear"
        Me.mnEndOfYear.Size = New System.Drawing.Size(260, 22)
        Me.mnEndOfYear.Text = "Run End Of Year Wizard"
        '
        'mnReports
        '
        Me.mnReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSalesReport, Me.mnSalesSummary, Me.mnSalesAnalysis})
        Me.mnReports.Name = "mnReports"
        Me.mnReports.Text = "Reports"
        '
        'mnSalesReport
        '
        Me.mnSalesReport.Name = "mnSalesReport"
        Me.mnSalesReport.Size = New System.Drawing.Size(260, 22)
        Me.mnSalesReport.Text = "Sales Report"
        '
        'mnSalesSummary
        '
        Me.mnSalesSummary.Name = "mnSalesSummary"
        Me.mnSalesSummary.Size = New System.Drawing.Size(260, 22)
        Me.mnSalesSummary.Text = "Sales Summary"
        '
        'mnSalesAnalysis
        '
        Me.mnSalesAnalysis.Name = "mnSalesAnalysis"
        Me.mnSalesAnalysis.Size = New System.Drawing.Size(260, 22)
        Me.mnSalesAnalysis.Text = "Sales Analysis"
        '
        'frmWeightBridgeMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 281)
        Me.Controls.Add(Me.msMenu)
        Me.MainMenuStrip = Me.msMenu
        Me.Name = "frmWeightBridgeMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Weight Bridge Management Menu"
        Me.msMenu.ResumeLayout(False)
        Me.msMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents msMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnEntriesDef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnParameters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnWBSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnPrinterSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnTransactions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnCustMgt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnCustOpenBal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnCustDeposit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnWeightBill As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnManagePriceList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnProcessing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnEndOfYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSalesReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSalesSummary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSalesAnalysis As System.Windows.Forms.ToolStripMenuItem
End Class
