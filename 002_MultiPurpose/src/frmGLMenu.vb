''' <summary>
''' The General Ledger module menu (frmParent PicGL). Each item opens its screen when the
''' user's permission flag for it (frmusers' GL branch) is 1.
''' </summary>
Public Class frmGLMenu

    Private Sub frmGLMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
            ' Without a base currency the menu closes itself from inside Load, so none of its
            ' items can be reached.
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("There is no Base Currency set for this System, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                Me.Close()
                Exit Sub
            End If
            ' The retained earnings account is refreshed from SystemParameters on each opening of
            ' the menu.
            SetGLParameters()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the GL settings kept on frmParent (the retained earnings account) from
    ''' SystemParameters; frmSystemParameters calls it again after GL parameters are saved.
    ''' </summary>
    Public Sub SetGLParameters()
        Dim Conn As Object = NewConnection(1)
        ' The connection is opened before the Try, and the Finally closes it whether the query
        ' succeeds or throws.
        Conn.Open()
        Try
            ' Only GL parameters of the current company are read, and of those only
            ' RetainedEarningsAccount is used; with no such row frmParent keeps the value it
            ' already had.
            Dim Params As DataTable = ParamTable(Conn, "select FieldName,ParamValue from SystemParameters where CompanyCode=? and ModuleName=?", frmParent.CoyCode & "", "GL")
            For Each Row As DataRow In Params.Rows
                If Row("FieldName") & "" = "RetainedEarningsAccount" Then frmParent.RetainedEarningsAccount = Row("ParamValue") & ""
            Next
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Flag is late-bound, so an unset flag compares as 0 and is refused like any value other than
    ''' 1; the message is shown here, so callers only need to exit.
    ''' </summary>
    Private Function Allowed(ByVal Flag As Object) As Boolean
        If Flag <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Permission Denied")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Closing the menu also closes the screens it opened, since each was given Owner = Me and
    ''' WinForms closes owned forms with their owner.
    ''' </summary>
    Private Sub mnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnClose.Click
        Me.Close()
    End Sub

    Private Sub mnEntriesDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnEntriesDef.Click
        If Not Allowed(frmParent.GLStEntDef) Then Exit Sub
        ' Every item that opens a screen follows one order: check the flag, close the default
        ' instance, set what the screen needs, then Show; the fresh instance made on the next
        ' reference has those values before its Load runs.
        frmEntriesDefinition.Close()
        ' The entries screen is given the GL source and the GL enquiry, entry and modify flags
        ' from frmParent.
        frmEntriesDefinition.TransSource = "GL"
        frmEntriesDefinition.EntriesENQ = frmParent.GLStEntDefENQ
        frmEntriesDefinition.EntriesDAT = frmParent.GLStEntDefDAT
        frmEntriesDefinition.EntriesMOD = frmParent.GLStEntDefMOD
        frmEntriesDefinition.Owner = Me
        frmEntriesDefinition.Show()
    End Sub

    Private Sub mnParameters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnParameters.Click
        If Not Allowed(frmParent.GLStGLParam) Then Exit Sub
        frmSystemParameters.Close()
        ' The module is set on frmParent rather than on the parameters form, and the caption comes
        ' from here.
        frmParent.ModuleName = "GL"
        frmSystemParameters.Text = "General Ledger Parameters Settings"
        frmSystemParameters.Owner = Me
        frmSystemParameters.Show()
    End Sub

    Private Sub mnGLAccounts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnGLAccounts.Click
        If Not Allowed(frmParent.GLTrAcctMgtManGlAccts) Then Exit Sub
        frmGLAccounts.Close()
        ' AddItem is "N" on every opening from this menu; the bank and cash screens below get the
        ' same.
        frmGLAccounts.AddItem = "N"
        frmGLAccounts.Owner = Me
        frmGLAccounts.Show()
    End Sub

    Private Sub mnAccountHeads_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnAccountHeads.Click
        ' Account heads are guarded by the same flag as GL accounts.
        If Not Allowed(frmParent.GLTrAcctMgtManGlAccts) Then Exit Sub
        frmAccountHeads.Close()
        frmAccountHeads.Owner = Me
        frmAccountHeads.Show()
    End Sub

    Private Sub mnOpeningBalances_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnOpeningBalances.Click
        ' Opening balances have a flag of their own, apart from account management.
        If Not Allowed(frmParent.GLTrAcctMgtEntOpenBal) Then Exit Sub
        frmOpeningBalances.Close()
        frmOpeningBalances.Owner = Me
        frmOpeningBalances.Show()
    End Sub

    Private Sub mnPayments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnPayments.Click
        ' Payments, journal vouchers and cash lodgements each check their own transaction flag.
        If Not Allowed(frmParent.GLTrPv) Then Exit Sub
        frmPayments.Close()
        frmPayments.Owner = Me
        frmPayments.Show()
    End Sub

    Private Sub mnJournalVoucher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnJournalVoucher.Click
        If Not Allowed(frmParent.GLTrJv) Then Exit Sub
        frmJournalVoucher.Close()
        frmJournalVoucher.Owner = Me
        frmJournalVoucher.Show()
    End Sub

    Private Sub mnCashLodgement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCashLodgement.Click
        If Not Allowed(frmParent.GLTrCl) Then Exit Sub
        frmCashLodgement.Close()
        frmCashLodgement.Owner = Me
        frmCashLodgement.Show()
    End Sub

    Private Sub mnBankMgt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnBankMgt.Click
        If Not Allowed(frmParent.GLBnBanlMgt) Then Exit Sub
        frmBankMgt.Close()
        frmBankMgt.AddItem = "N"
        frmBankMgt.Owner = Me
        frmBankMgt.Show()
    End Sub

    Private Sub mnCashMgt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCashMgt.Click
        If Not Allowed(frmParent.GLBnCashMgt) Then Exit Sub
        frmCashMgt.Close()
        frmCashMgt.AddItem = "N"
        frmCashMgt.Owner = Me
        frmCashMgt.Show()
    End Sub

    Private Sub mnBankRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnBankRec.Click
        If Not Allowed(frmParent.GLBnBankRec) Then Exit Sub
        frmBankReconciliation.Close()
        frmBankReconciliation.Owner = Me
        frmBankReconciliation.Show()
    End Sub

    Private Sub mnPeriodDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnPeriodDef.Click
        If Not Allowed(frmParent.GLStPrdDef) Then Exit Sub
        ' Period definition has its own setup flag alongside the entries and parameters items.
        frmPeriodDefinition.Close()
        frmPeriodDefinition.Owner = Me
        frmPeriodDefinition.Show()
    End Sub

    Private Sub mnEndOfYearWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnEndOfYearWizard.Click
        ' The end-of-year wizard is guarded by its own processing flag, GLProcEndOfYearWizard.
        If Not Allowed(frmParent.GLProcEndOfYearWizard) Then Exit Sub
        frmNewYearWizard.Close()
        frmNewYearWizard.Owner = Me
        frmNewYearWizard.Show()
    End Sub

    Private Sub mnGLReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnGLReport.Click
        If Not Allowed(frmParent.GLRptAcctsGLReports) Then Exit Sub
        frmGLReport.Close()
        frmGLReport.Owner = Me
        frmGLReport.Show()
    End Sub

    Private Sub mnTrialBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnTrialBalance.Click
        If Not Allowed(frmParent.GLRptFinStTB) Then Exit Sub
        ' The three statement items open the same form and differ only in the ReportType set here,
        ' which its Load and Display read.
        frmFinancialStatement.Close()
        frmFinancialStatement.ReportType = "Trial Balance"
        frmFinancialStatement.Owner = Me
        frmFinancialStatement.Show()
    End Sub

    Private Sub mnProfitLoss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnProfitLoss.Click
        If Not Allowed(frmParent.GLRptFinStPL) Then Exit Sub
        frmFinancialStatement.Close()
        frmFinancialStatement.ReportType = "Profit and Loss"
        frmFinancialStatement.Owner = Me
        frmFinancialStatement.Show()
    End Sub

    Private Sub mnBalanceSheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnBalanceSheet.Click
        If Not Allowed(frmParent.GLRptFinStBS) Then Exit Sub
        ' Closing first means a statement form left open under another ReportType is replaced, not
        ' reused.
        frmFinancialStatement.Close()
        frmFinancialStatement.ReportType = "Balance Sheet"
        frmFinancialStatement.Owner = Me
        frmFinancialStatement.Show()
    End Sub

    Private Sub mnBankTransactions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnBankTransactions.Click
        If Not Allowed(frmParent.GLRptBnListBnTrans) Then Exit Sub
        ' The two bank reports check separate listing flags, GLRptBnListBnTrans and
        ' GLRptBnListBnBal.
        frmBankTransactions.Close()
        frmBankTransactions.Owner = Me
        frmBankTransactions.Show()
    End Sub

    Private Sub mnBankBalances_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnBankBalances.Click
        If Not Allowed(frmParent.GLRptBnListBnBal) Then Exit Sub
        frmBankBalances.Close()
        frmBankBalances.Owner = Me
        frmBankBalances.Show()
    End Sub

End Class
