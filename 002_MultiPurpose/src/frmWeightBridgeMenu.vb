''' <summary>
''' Weight bridge module menu, opened from frmParent's PicWeightBridge. Each item opens its screen
''' only when the flag frmusers' Weight Bridge permission tree gives it is exactly 1.
''' </summary>
Public Class frmWeightBridgeMenu

    Private Sub frmWeightBridgeMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            ' Double buffering cuts flicker while the menu repaints.
            Me.DoubleBuffered = True

            ' Without a base currency the menu closes at once and SetWeightBridgeParameters does
            ' not run, so frmParent's account values stay as they were.
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("There is no Base Currency set for this System, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                Me.Close()
                Exit Sub
            End If

            ' The posting accounts are reloaded each time the menu opens, so screens opened from
            ' it use the current company's values.
            SetWeightBridgeParameters()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the WeightBridge rows of SystemParameters (AutoVoucherNo.WeightBridgeArrayFill names
    ''' them) into the frmParent values the weight bill posts with: the sales, receivables, cost of
    ''' sales and customer discount accounts. frmSystemParameters calls it again after a save.
    ''' </summary>
    Public Sub SetWeightBridgeParameters()
        ' System database 1; the connection is open only for this one query.
        Dim Conn As Object = NewConnection(1)
        Conn.Open()
        Dim Params As DataTable = ParamTable(Conn, "select FieldName,ParamValue from SystemParameters where CompanyCode=? and ModuleName=?", _
                                             frmParent.CoyCode & "", "WeightBridge")
        Conn.Close()

        For Each Row As DataRow In Params.Rows
            ' & "" turns a null ParamValue into "", so that account is set to empty rather than
            ' left alone.
            Dim Value As Object = Row("ParamValue") & ""
            ' Field names not listed here are ignored. An account with no row keeps its earlier
            ' frmParent value, and when a field name appears twice, the row read last wins.
            Select Case Row("FieldName") & ""
                Case "WBSalesGLAccount"
                    ' The weight bridge sales account is stored in POSSalesGLAccount and
                    ' overwrites whatever that field held.
                    frmParent.POSSalesGLAccount = Value
                Case "WBReceivablesAccount"
                    frmParent.ReceivablesAccount = Value
                Case "WBCostOfSalesAccount"
                    frmParent.CostOfSalesAccount = Value
                Case "WBCustDiscountDebitGLAccount"
                    frmParent.WBDiscountDebAccount = Value
                Case "WBCustDiscountCreditGLAccount"
                    frmParent.WBDiscountCredAccount = Value
            End Select
        Next
    End Sub

    ''' <summary>
    ''' The one refusal message shared by every gated item below.
    ''' </summary>
    Private Sub Denied()
        MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Permission Denied")
    End Sub

#Region "Settings"
    Private Sub mnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnClose.Click
        Me.Close()
    End Sub

    Private Sub mnEntriesDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnEntriesDef.Click
        ' Each item opens only when its flag is exactly 1, so 0 or any other value denies. Closing
        ' the default instance first means the values set next go to a fresh form, not to one
        ' already open with other settings.
        If frmParent.WeightBridgeSettingsEntDef <> 1 Then Denied() : Exit Sub
        frmEntriesDefinition.Close()
        frmEntriesDefinition.TransSource = "WeightBridge"
        ' The ENQ, DAT and MOD rights of the weight bridge entries definitions are handed to the
        ' shared entries form along with its source.
        frmEntriesDefinition.EntriesENQ = frmParent.WeightBridgeSettingsEntDefENQ
        frmEntriesDefinition.EntriesDAT = frmParent.WeightBridgeSettingsEntDefDAT
        frmEntriesDefinition.EntriesMOD = frmParent.WeightBridgeSettingsEntDefMOD
        frmEntriesDefinition.Owner = Me
        frmEntriesDefinition.Show()
    End Sub

    Private Sub mnParameters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnParameters.Click
        If frmParent.WeightBridgeSettingsParameters <> 1 Then Denied() : Exit Sub
        frmSystemParameters.Close()
        ' The parameters screen gets its module through frmParent.ModuleName, which is set here
        ' before Show.
        frmParent.ModuleName = "WeightBridge"
        frmSystemParameters.Text = "Weight Bridge Parameters Settings"
        frmSystemParameters.Owner = Me
        frmSystemParameters.Show()
    End Sub

    Private Sub mnWBSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnWBSettings.Click
        If frmParent.WeightBridgeSettingsWBSettings <> 1 Then Denied() : Exit Sub
        frmWeightBridgeSettings.Close()
        frmWeightBridgeSettings.Owner = Me
        frmWeightBridgeSettings.Show()
    End Sub

    Private Sub mnPrinterSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnPrinterSettings.Click
        If frmParent.WeightBridgeSettingsDefaultPrinter <> 1 Then Denied() : Exit Sub
        ' This item and the opening balances item skip Close, so when the screen is already open,
        ' Show just brings the same instance forward.
        frmPrinterReceiptSet.Owner = Me
        frmPrinterReceiptSet.Show()
    End Sub
#End Region

#Region "Transactions"
    ''' <summary>
    ''' The customers screen checks the receivables customer rights, so the weight bridge ones
    ''' are passed on first, as the POS menu does.
    ''' </summary>
    Private Sub mnCustMgt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCustMgt.Click
        If frmParent.WeightBridgeTrCustCustMgt <> 1 Then Denied() : Exit Sub
        ' The receivables rights are only ever raised to 1 here, never lowered, and they stay 1
        ' after the customers screen closes.
        If frmParent.WeightBridgeTrCustCustMgtENQ = 1 Then frmParent.ARPRecCustMgtENQ = 1
        If frmParent.WeightBridgeTrCustCustMgtDAT = 1 Then frmParent.ARPRecCustMgtDAT = 1
        If frmParent.WeightBridgeTrCustCustMgtMOD = 1 Then frmParent.ARPRecCustMgtMOD = 1
        frmCustomers.Close()
        frmCustomers.AddItem = "N"
        frmCustomers.TranSource = "WeightBridge"
        frmCustomers.Owner = Me
        frmCustomers.Show()
    End Sub

    Private Sub mnCustOpenBal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCustOpenBal.Click
        If frmParent.WeightBridgeTrCustCustOpBal <> 1 Then Denied() : Exit Sub
        frmCustomerOpenBalances.Owner = Me
        frmCustomerOpenBalances.Show()
    End Sub

    Private Sub mnCustDeposit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCustDeposit.Click
        If frmParent.WeightBridgeTrCustDirCustDep <> 1 Then Denied() : Exit Sub
        frmReceipt.Close()
        ' The receipt screen is reused for deposits and told so through TransSource and its
        ' caption.
        frmReceipt.TransSource = "CustDeposit"
        frmReceipt.Text = "Direct Customer Deposit"
        frmReceipt.Owner = Me
        frmReceipt.Show()
    End Sub

    Private Sub mnWeightBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnWeightBill.Click
        If frmParent.WeightBridgeTrGenWeightBill <> 1 Then Denied() : Exit Sub
        ' Each remaining item follows the same pattern: check the flag, close any open instance,
        ' set the owner, show.
        frmGenerateWeightBill.Close()
        frmGenerateWeightBill.Owner = Me
        frmGenerateWeightBill.Show()
    End Sub

    Private Sub mnManagePriceList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnManagePriceList.Click
        If frmParent.WeightBridgeTrManPriceList <> 1 Then Denied() : Exit Sub
        frmManagePriceList.Close()
        frmManagePriceList.TransSource = "WeightBridge"
        frmManagePriceList.Owner = Me
        frmManagePriceList.Show()
    End Sub
#End Region

#Region "Processing"
    Private Sub mnEndOfYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnEndOfYear.Click
        If frmParent.WeightBridgeProcEndYear <> 1 Then Denied() : Exit Sub
        frmNewYearWizard.Close()
        frmNewYearWizard.Owner = Me
        frmNewYearWizard.Show()
    End Sub
#End Region

#Region "Reports"
    ''' <summary>
    ''' Shared by the three report items, which differ only in caption and ReportSource; Excluded is
    ''' always "No" from this menu.
    ''' </summary>
    Private Sub ShowSalesReport(ByVal Title As String, ByVal Source As String)
        frmSalesReport.Close()
        frmSalesReport.Text = Title
        frmSalesReport.ReportSource = Source
        frmSalesReport.Excluded = "No"
        frmSalesReport.Owner = Me
        frmSalesReport.Show()
    End Sub

    Private Sub mnSalesReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSalesReport.Click
        If frmParent.WeightBridgeRptSalesRpt <> 1 Then Denied() : Exit Sub
        ShowSalesReport("SALES REPORT", "Sales Report")
    End Sub

    Private Sub mnSalesSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSalesSummary.Click
        If frmParent.WeightBridgeRptSalesSum <> 1 Then Denied() : Exit Sub
        ShowSalesReport("SALES SUMMARY", "Sales Summary")
    End Sub

    Private Sub mnSalesAnalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSalesAnalysis.Click
        If frmParent.WeightBridgeRptSalesAnal <> 1 Then Denied() : Exit Sub
        ShowSalesReport("SALES ANALAYSIS", "Sales Analysis")
    End Sub
#End Region

End Class
