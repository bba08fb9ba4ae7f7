''' <summary>
''' Financial statements from GLTransactions, in base currency (amount times exchange rate):
''' ReportType "Trial Balance" (each account's balance as at the end date, opening balances
''' included), "Profit and Loss" (income and expense movements between the dates) and "Balance
''' Sheet" (asset and liability balances as at the end date, with the year's profit). ds2
''' (GLDataset) holds the result for frmBalanceSheetRpt.
''' </summary>
Public Class frmFinancialStatement
    ''' <summary>
    ''' Nothing until the first Display; each Display replaces it with a new GLDataset, and
    ''' btnPrint_Click refuses to print while it is Nothing.
    ''' </summary>
    Public ds2 As DataSet
    ''' <summary>
    ''' The GL menu sets it before Show; the branches compare it with the exact texts "Trial
    ''' Balance", "Profit and Loss" and "Balance Sheet".
    ''' </summary>
    Public ReportType As Object = "Trial Balance"

    Private Sub frmFinancialStatement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
            Me.Text = ReportType & ""
            dtpStartDate.Format = DateTimePickerFormat.Custom
            dtpStartDate.CustomFormat = frmParent.Dateformat
            dtpEndDate.Format = DateTimePickerFormat.Custom
            dtpEndDate.CustomFormat = frmParent.Dateformat
            ' Both pickers start at the accounting year's bounds kept on frmParent.
            dtpStartDate.Value = frmParent.StartYearDate
            dtpEndDate.Value = frmParent.EndYearDate
            ' Balances as at a date need no start date.
            lblStartDate.Visible = ReportType = "Profit and Loss"
            dtpStartDate.Visible = lblStartDate.Visible
            ' Only the trial balance uses separate Debit and Credit columns; the other reports put
            ' their signed figure under Credit, renamed Amount.
            If ReportType <> "Trial Balance" Then
                clmDebit.Visible = False
                clmCredit.HeaderText = "Amount"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        Try
            ' Only Profit and Loss reads the start date, so only it checks the order of the dates.
            If ReportType = "Profit and Loss" And dtpEndDate.Value.Date < dtpStartDate.Value.Date Then
                MsgBox("End Date must not be lower than Start Date", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            BuildStatement()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Debits less credits per account: up to the end date, from the start date on when
    ''' Movement is True (opening balances then left out).
    ''' </summary>
    Private Function Balances(ByVal Movement As Boolean) As Dictionary(Of String, Double)
        Dim Result As New Dictionary(Of String, Double)
        ' Every transaction of the company and year is read; the date limits are applied in the
        ' loop, not in the query.
        Dim Trans As DataTable = PostQuery(2, "select AccountNumber,DebitCredit,TransAmount,ExchangeRate,TransDate,TransSource from GLTransactions " & _
                                           "where CompanyCode=? and AcctYear=?", frmParent.CoyCode & "", frmParent.AcctYear & "")
        For Each r As DataRow In Trans.Rows
            ' Rows with no usable TransDate are skipped instead of failing the whole statement.
            If Not IsDate(r("TransDate")) Then Continue For
            Dim TransDate As Date = CDate(r("TransDate")).Date
            If TransDate > dtpEndDate.Value.Date Then Continue For
            If Movement Then
                ' For a movement, opening-balance entries and anything before the start date drop
                ' out, leaving only transactions between the two dates.
                If r("TransSource") & "" = "Opening Balance" Or TransDate < dtpStartDate.Value.Date Then Continue For
            End If
            Dim Rate As Double = PostNum(r("ExchangeRate"))
            ' A rate of 0, as PostNum gives it, counts as 1, so the amount is kept as it stands.
            If Rate = 0 Then Rate = 1
            Dim Amount As Double = PostNum(r("TransAmount")) * Rate
            ' Credits count negative: a 500 debit and a 200 credit on one account give 300 at rate
            ' 1 and 600 at rate 2.
            If r("DebitCredit") & "" = "C" Then Amount = -Amount
            Dim Key As String = r("AccountNumber") & ""
            ' Accounts with no qualifying transaction get no key, which every caller below treats
            ' as no line.
            If Result.ContainsKey(Key) Then Result(Key) = Result(Key) + Amount Else Result(Key) = Amount
        Next
        Return Result
    End Function

    Private Sub BuildStatement()
        Dim Accounts As DataTable = PostQuery(2, "select AcctCode,AcctName,AccountGroup,AccountHead from GLAccounts where CompanyCode=? order by AccountGroup,AcctCode", frmParent.CoyCode & "")
        Dim Movement As Boolean = ReportType = "Profit and Loss"
        Dim Bal As Dictionary(Of String, Double) = Balances(Movement)
        ' For Trial Balance and Profit and Loss YearBal is the same dictionary as Bal; the Balance
        ' Sheet reads the year's balances a second time for its profit line.
        Dim YearBal As Dictionary(Of String, Double) = Bal
        If ReportType = "Balance Sheet" Then YearBal = Balances(False)

        ds2 = New GLDataset
        Dim Period As String = " as at " & dtpEndDate.Text
        If Movement Then Period = " from " & dtpStartDate.Text & " to " & dtpEndDate.Text
        ' A single CompanyName row carries the heading, e.g. "Profit and Loss from" start "to"
        ' end, or "Balance Sheet as at" end.
        Dim Head As DataRow = ds2.Tables("CompanyName").Rows.Add()
        Head("CoyName") = frmParent.CoyName
        Head("OtherInfo") = ReportType & Period
        Head("Currency") = frmParent.BaseCurrencyCode
        Head("DisplayType") = ReportType
        dgvStatement.Rows.Clear()

        If ReportType = "Trial Balance" Then
            Dim TotalDebit As Double = 0, TotalCredit As Double = 0
            For Each a As DataRow In Accounts.Rows
                ' Head accounts get no line of their own.
                If a("AccountHead") & "" = "Y" Then Continue For
                Dim Amount As Double = 0
                ' Accounts without transactions and balances that round to 0.00 are skipped: 0.003
                ' gives no line, 0.01 does.
                If Not Bal.TryGetValue(a("AcctCode") & "", Amount) OrElse Math.Round(Amount, 2) = 0 Then Continue For
                ' The sign picks the column: -250.50 gives Debit 0 and Credit 250.50, and both
                ' totals add up positive figures.
                Dim Debit As Double = Math.Max(Amount, 0), Credit As Double = Math.Max(-Amount, 0)
                TotalDebit += Debit : TotalCredit += Credit
                Dim Line As DataRow = ds2.Tables("TrialBalanceReport").Rows.Add()
                Line("AccountNo") = a("AcctCode") & "" : Line("AccountName") = a("AcctName") & ""
                Line("AccountGroup") = a("AccountGroup") & "" : Line("Debits") = Debit : Line("Credits") = Credit
                dgvStatement.Rows.Add(a("AcctCode") & "", a("AcctName") & "", Format(Debit, "Standard"), Format(Credit, "Standard"))
            Next
            dgvStatement.Rows.Add("", "TOTAL", Format(TotalDebit, "Standard"), Format(TotalCredit, "Standard"))
            ' The trial balance ends here; the grouped layout below serves the other two reports.
            Exit Sub
        End If

        ' Profit and loss: income and expenses; balance sheet: assets and liabilities.
        Dim Groups() As String = {"Income", "Expenses"}
        If ReportType = "Balance Sheet" Then Groups = New String() {"Assets", "Liability"}
        Dim GroupTotals As New List(Of Double)
        For Each Group As String In Groups
            AddLine(Group, "", "", Nothing, 0)
            Dim Total As Double = 0
            For Each a As DataRow In Accounts.Rows
                ' Accounts come in the query's AccountGroup, AcctCode order, so each group lists
                ' its accounts by code.
                If a("AccountHead") & "" = "Y" Or a("AccountGroup") & "" <> Group Then Continue For
                Dim Amount As Double = 0
                If Not Bal.TryGetValue(a("AcctCode") & "", Amount) OrElse Math.Round(Amount, 2) = 0 Then Continue For
                ' Income and liabilities are credit balances, shown as positive figures.
                If Group = "Income" Or Group = "Liability" Then Amount = -Amount
                Total += Amount
                AddLine(Group, a("AcctCode") & "", a("AcctName") & "", Amount, 1)
            Next
            ' The balance sheet adds the year's result to the liability side from YearBal's income
            ' and expense balances: income -1000 and expenses 600 give a profit of 400.
            If Group = "Liability" Then
                Dim Profit As Double = 0
                For Each a As DataRow In Accounts.Rows
                    Dim Amount As Double = 0
                    If a("AccountGroup") & "" = "Income" Or a("AccountGroup") & "" = "Expenses" Then
                        If YearBal.TryGetValue(a("AcctCode") & "", Amount) Then Profit -= Amount
                    End If
                Next
                Total += Profit
                ' The profit line is labelled with frmParent's retained earnings account, which
                ' the GL menu reads from SystemParameters.
                AddLine(Group, frmParent.RetainedEarningsAccount & "", "Profit / (Loss) for the Year", Profit, 1)
            End If
            AddLine(Group, "", "Total " & Group, Total, 2)
            GroupTotals.Add(Total)
        Next
        If ReportType = "Profit and Loss" Then
            ' GroupTotals follows Groups order, so index 0 is Income or Assets and 1 is Expenses
            ' or Liability with the profit; income 1000 less expenses 600 shows 400.
            AddLine("", "", "Net Profit / (Loss)", GroupTotals(0) - GroupTotals(1), 2)
        Else
            AddLine("", "", "Assets less Liabilities", GroupTotals(0) - GroupTotals(1), 2)
        End If
    End Sub

    ''' <summary>
    ''' One statement line in the grid and in ds2's FinancialStatement table; ItemInd 0 is a
    ''' group heading, 1 an account and 2 a total.
    ''' </summary>
    Private Sub AddLine(ByVal Group As String, ByVal Code As String, ByVal Name As String, ByVal Amount As Object, ByVal ItemInd As Integer)
        Dim Line As DataRow = ds2.Tables("FinancialStatement").Rows.Add()
        Line("AccountHead") = Group
        Line("AccountCode") = Code
        Line("AccountName") = Name
        Line("ItemDesc") = Name
        Line("ItemInd") = ItemInd
        ' Headings pass Nothing, so their row keeps CurYtdTotal empty and the grid shows only the
        ' upper-cased group name.
        If Amount IsNot Nothing Then Line("CurYtdTotal") = CDbl(Amount)
        If ItemInd = 0 Then
            dgvStatement.Rows.Add("", Group.ToUpper(), "", "")
        ElseIf Amount IsNot Nothing Then
            dgvStatement.Rows.Add(Code, Name, "", Format(CDbl(Amount), "Standard"))
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If ds2 Is Nothing Then
            MsgBox("Please display the statement before printing", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' Closing the default instance first makes Show build a new report form whose Load reads
        ' the current ds2.
        frmBalanceSheetRpt.Close()
        frmBalanceSheetRpt.Show()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
