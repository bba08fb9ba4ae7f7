''' <summary>
''' Accounts Receivable / Payable module menu, opened from frmParent's PicActRecPay. Each item opens
''' its screen only when the flag frmusers' ARP permission tree gives it is exactly 1.
''' </summary>
Public Class frmARPMenu

    ''' <summary>
    ''' Runs when the menu opens: applies the shared form look, checks the base currency, then loads
    ''' the ARP parameters. Any exception from these steps is shown in a message box instead of
    ''' escaping the Load event.
    ''' </summary>
    Private Sub frmARPMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True

            ' An empty BaseCurrencyCode is the only condition tested here. A code that was never
            ' set also compares equal to the empty string.
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("There is no Base Currency set for this System, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                Me.Close()
            End If

            LoadParameters()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the ARP rows of SystemParameters (AutoVoucherNo.ARPArrayFill names them) into the
    ''' frmParent values the receivable and payable screens use, and the sales income account,
    ''' which the program keeps only as the POS parameter POSSalesGLAccount (InitialisePostings.Sales
    ''' credits it). A parameter without a row keeps its earlier value. Read again as the sales form
    ''' opens, since the POS menu puts its own values in the same frmParent fields.
    ''' </summary>
    Public Sub LoadParameters()
        ' NewConnection(1) picks the connection by its index. The table is filled while the
        ' connection is open and then closed, so the loop below works only on the in-memory rows.
        Dim ParamConn As Object = NewConnection(1)
        ParamConn.Open()
        ' ARP-module rows and the single POS sales account row come back in one query. CoyCode &
        ' "" passes an empty string when no company is set, which matches only rows whose
        ' CompanyCode is empty.
        Dim Params As DataTable = ParamTable(ParamConn, "select FieldName,ParamValue from SystemParameters where CompanyCode=? and (ModuleName=? or FieldName=?)", _
                                             frmParent.CoyCode & "", "ARP", "POSSalesGLAccount")
        ParamConn.Close()

        ' Rows are applied in the order returned. If two rows carry the same FieldName the later
        ' one wins, and a FieldName not listed below is ignored.
        For Each Row As DataRow In Params.Rows
            ' Appending an empty string turns a DBNull ParamValue into an empty string, so a row
            ' with no value clears its frmParent field rather than failing the assignment.
            Dim Value As Object = Row("ParamValue") & ""
            Select Case Row("FieldName") & ""
                Case "PostSales"
                    frmParent.PostSales = Value
                Case "VATAccount"
                    frmParent.VATAccount = Value
                Case "CommissionAccount"
                    ' The frmParent field keeps its own spelling, CommisionAccount, while the
                    ' parameter row is named CommissionAccount.
                    frmParent.CommisionAccount = Value
                Case "SalesStockDeliver"
                    frmParent.SalesStockDeliver = Value
                Case "ReceivablesAccount"
                    frmParent.ReceivablesAccount = Value
                Case "CostOfSalesAccount"
                    frmParent.CostOfSalesAccount = Value
                Case "MobMoneyBankCashAcct"
                    frmParent.MobMoneyBankCashAcct = Value
                Case "MobMoneySalesAcct"
                    frmParent.MobMoneySalesAcct = Value
                Case "MobileMoneyAcct"
                    frmParent.MobileMoneyAcct = Value
                ' This row is matched only because the query's FieldName clause brings it in,
                ' whatever its ModuleName.
                Case "POSSalesGLAccount"
                    frmParent.POSSalesGLAccount = Value
            End Select
        Next
    End Sub

    ''' <summary>
    ''' The receiving modes the sales and receipt screens offer, in frmParent.PaymentReceiptModeDS:
    ''' Cash (cash accounts) and Bank (bank accounts, whose reference is a cheque number), after a
    ''' blank row. LoadDataSets.PaymentModeAccounts lists cash accounts for "Cash" and bank
    ''' accounts for any other mode.
    ''' </summary>
    Public Shared Sub LoadReceivingModes()
        ' The table is built once per run. While PaymentReceiptModeDS is set, later calls return
        ' at once and the table keeps its first contents.
        If frmParent.PaymentReceiptModeDS IsNot Nothing Then Exit Sub
        ' Columns are declared in the EntryCode, Description, ExtraInfo1 order that the Rows.Add
        ' calls below fill by position.
        Dim Modes As New DataTable("ReceivingModes")
        Modes.Columns.Add("EntryCode")
        Modes.Columns.Add("Description")
        Modes.Columns.Add("ExtraInfo1")
        Modes.Rows.Add("", " ", "")
        ' ExtraInfo1 carries the caption text for the reference: 'No Caption' for Cash and 'Cheque
        ' Number' for Bank.
        Modes.Rows.Add("Cash", "Cash", "No Caption")
        Modes.Rows.Add("Bank", "Bank", "Cheque Number")
        frmParent.PaymentReceiptModeDS = New DataSet
        frmParent.PaymentReceiptModeDS.Tables.Add(Modes)
    End Sub

    ''' <summary>
    ''' This is the denial message shared by every menu item below. The caller still has to Exit Sub
    ''' after it.
    ''' </summary>
    Private Sub Denied()
        MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Permission Denied")
    End Sub

#Region "Settings"
    Private Sub mnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnClose.Click
        Me.Close()
    End Sub

    Private Sub mnEntriesDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnEntriesDef.Click
        ' A flag of 0, or any value other than 1, denies the item. The same one-line guard opens
        ' each handler in this form.
        If frmParent.ARPStEntDef <> 1 Then Denied() : Exit Sub
        ' Closing the default instance first discards any open copy. The next reference then
        ' creates a new form whose Load sees the settings made below; without it, an open screen
        ' would keep its earlier TransSource and rights.
        frmEntriesDefinition.Close()
        frmEntriesDefinition.TransSource = "ARP"
        ' The three ARP sub-flags are passed in, so the shared definition screen applies this
        ' module's rights. frmAdminMenu passes the SAFl ones to the same form.
        frmEntriesDefinition.EntriesENQ = frmParent.ARPStEntDefENQ
        frmEntriesDefinition.EntriesDAT = frmParent.ARPStEntDefDAT
        frmEntriesDefinition.EntriesMOD = frmParent.ARPStEntDefMOD
        frmEntriesDefinition.Owner = Me
        frmEntriesDefinition.Show()
    End Sub

    Private Sub mnParameters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnParameters.Click
        If frmParent.ARPStParam <> 1 Then Denied() : Exit Sub
        frmSystemParameters.Close()
        ' ModuleName is set on frmParent before Show. LoadParameters reads back the rows stored
        ' under the same 'ARP' module name.
        frmParent.ModuleName = "ARP"
        frmSystemParameters.Text = "Account Receivables / Payables Parameters Settings"
        frmSystemParameters.Owner = Me
        frmSystemParameters.Show()
    End Sub
#End Region

#Region "Receivables"
    Private Sub mnCustMgt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCustMgt.Click
        If frmParent.ARPRecCustMgt <> 1 Then Denied() : Exit Sub
        ' The opening steps are the same as for Customer Transactions below, which then moves on
        ' to the statement page.
        frmCustomers.Close()
        frmCustomers.AddItem = "N"
        frmCustomers.TranSource = "ARP"
        frmCustomers.Owner = Me
        frmCustomers.Show()
    End Sub

    Private Sub mnCustOpenBal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCustOpenBal.Click
        If frmParent.ARPRecCustOpBal <> 1 Then Denied() : Exit Sub
        ' There is no Close here, so an opening-balances screen that is already open is reused
        ' with whatever it already shows.
        frmCustomerOpenBalances.Owner = Me
        frmCustomerOpenBalances.Show()
    End Sub

    Private Sub mnManagePriceList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnManagePriceList.Click
        If frmParent.ARPRecManPriceList <> 1 Then Denied() : Exit Sub
        frmManagePriceList.Close()
        frmManagePriceList.Owner = Me
        frmManagePriceList.Show()
    End Sub

    Private Sub mnInvoices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnInvoices.Click
        If frmParent.ARPRecTrInvoices <> 1 Then Denied() : Exit Sub
        ' The form is closed before LoadParameters and the TransType change, so the new frmSales
        ' instance is created only after the ARP values are back in frmParent.
        frmSales.Close()
        LoadParameters()
        ' Invoices and Sales share frmSales; only TransType and the caption tell the two apart.
        frmSales.TransType = "Invoice"
        frmSales.Text = "Invoice Generation"
        frmSales.Owner = Me
        frmSales.Show()
    End Sub

    Private Sub mnSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSales.Click
        If frmParent.ARPRecTrSales <> 1 Then Denied() : Exit Sub
        frmSales.Close()
        LoadParameters()
        frmSales.TransType = "Sales"
        frmSales.Text = "Sales Generation"
        frmSales.Owner = Me
        frmSales.Show()
    End Sub

    Private Sub mnReceipts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnReceipts.Click
        If frmParent.ARPRecTrReceipts <> 1 Then Denied() : Exit Sub
        ' frmReceipt serves both receipts and direct deposits. Closing it first means that
        ' switching from one to the other reopens it with the new TransSource.
        frmReceipt.Close()
        frmReceipt.TransSource = "ARP"
        frmReceipt.Text = "Receipt Generation"
        frmReceipt.Owner = Me
        frmReceipt.Show()
    End Sub

    Private Sub mnCustDeposit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCustDeposit.Click
        If frmParent.ARPRecTrDirCustDep <> 1 Then Denied() : Exit Sub
        frmReceipt.Close()
        frmReceipt.TransSource = "CustDeposit"
        frmReceipt.Text = "Direct Customer Deposit"
        frmReceipt.Owner = Me
        frmReceipt.Show()
    End Sub

    Private Sub mnDebitNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnDebitNote.Click
        If frmParent.ARPRecTrDebNote <> 1 Then Denied() : Exit Sub
        ' Debit and credit notes share one form, told apart by TransType.
        frmDebitCreditNote.Close()
        frmDebitCreditNote.TransType = "DebitNote"
        frmDebitCreditNote.Owner = Me
        frmDebitCreditNote.Show()
    End Sub

    Private Sub mnCreditNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCreditNote.Click
        If frmParent.ARPRecTrCrNote <> 1 Then Denied() : Exit Sub
        frmDebitCreditNote.Close()
        frmDebitCreditNote.TransType = "CreditNote"
        frmDebitCreditNote.Owner = Me
        frmDebitCreditNote.Show()
    End Sub

    Private Sub mnMobileMoney_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnMobileMoney.Click
        ' The charges table on the same screen is guarded by ARPRecTrMobMoneySetCharges.
        If frmParent.ARPRecTrMobMoney <> 1 Then Denied() : Exit Sub
        frmMobileMoney.Close()
        frmMobileMoney.Owner = Me
        frmMobileMoney.Show()
    End Sub

    Private Sub mnSalesReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSalesReport.Click
        If frmParent.ARPRecRptSalesRpt <> 1 Then Denied() : Exit Sub
        frmSalesReport.Close()
        frmSalesReport.Text = "SALES REPORT"
        ' ReportSource and Excluded are the two values the report screen receives from this menu.
        ' Excluded is fixed at 'No' here.
        frmSalesReport.ReportSource = "Sales Report"
        frmSalesReport.Excluded = "No"
        frmSalesReport.Owner = Me
        frmSalesReport.Show()
    End Sub

    Private Sub mnMobMoneyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnMobMoneyReport.Click
        If frmParent.ARPRecRptMobMoneyRpt <> 1 Then Denied() : Exit Sub
        frmMobileMoneyReport.Close()
        frmMobileMoneyReport.Owner = Me
        frmMobileMoneyReport.Show()
    End Sub

    Private Sub mnCustTrans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCustTrans.Click
        ' Customer transactions are listed on the statement page of the customers screen.
        If frmParent.ARPRecRptCustTrans <> 1 Then Denied() : Exit Sub
        frmCustomers.Close()
        frmCustomers.AddItem = "N"
        frmCustomers.TranSource = "ARP"
        frmCustomers.Owner = Me
        frmCustomers.Show()
        ' The tab is set after Show, once the fresh instance has loaded, so this choice is applied
        ' last and the statement page is the one that opens.
        frmCustomers.TabControl1.SelectedTab = frmCustomers.TabPage4
    End Sub
#End Region

#Region "Payables"
    Private Sub mnVendors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnVendors.Click
        If frmParent.ARPPayVendorsMgt <> 1 Then Denied() : Exit Sub
        ' The vendor screen is closed first so that it restarts with AddItem 'N' each time.
        frmVendors.Close()
        frmVendors.AddItem = "N"
        frmVendors.Owner = Me
        frmVendors.Show()
    End Sub

    Private Sub mnSuppInvoices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSuppInvoices.Click
        If frmParent.ARPPayTrSuppInvoices <> 1 Then Denied() : Exit Sub
        ' Both payables screens are closed and reopened, so each call starts a new instance.
        frmSupplierInvoice.Close()
        frmSupplierInvoice.Owner = Me
        frmSupplierInvoice.Show()
    End Sub

    Private Sub mnPayments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnPayments.Click
        If frmParent.ARPPayTrPayments <> 1 Then Denied() : Exit Sub
        frmPayments.Close()
        frmPayments.Owner = Me
        frmPayments.Show()
    End Sub
#End Region

End Class
