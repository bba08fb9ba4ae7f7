Imports System.Data.OleDb

''' <summary>
''' Automatic monthly depreciation of fixed assets (frmParent Timer1 / BackgroundWorker1).
''' PostDepreciationsVariables runs on the window's thread and takes the settings it needs;
''' PostDepreciations runs on the worker thread and so reads nothing from the forms (a form's
''' default instance on another thread would be a new, empty form).
''' </summary>
Module DepreciationPosting
    ''' <summary>
    ''' Only PostDepreciationsVariables sets this. While it is False, PostDepreciations returns at
    ''' once.
    ''' </summary>
    Private DepReady As Boolean
    Private DepCoyCode, DepUID, DepAccount, DepCurrency, DepLastPost As String
    Private DepDay As Integer
    Private DepConnSystem, DepConnGL, DepConnFA As String

    ''' <summary>
    ''' After a login and as frmAssetMgt opens: reads the FA depreciation settings and the last
    ''' posting date into frmParent and keeps what PostDepreciations needs.
    ''' </summary>
    Public Sub PostDepreciationsVariables()
        ' Cleared first, so an early exit or an exception during the read leaves posting disabled
        ' instead of keeping the previous login's settings.
        DepReady = False
        ' Appending "" turns Nothing into an empty string. An accounting year of "yyyy" counts as
        ' unset.
        If frmParent.UID & "" = "" Or frmParent.CoyCode & "" = "" Or frmParent.AcctYear & "" = "" Or frmParent.AcctYear & "" = "yyyy" Then Exit Sub
        Dim Conn As Object = NewConnection(1)
        Conn.Open()
        Try
            Dim Params As DataTable = ParamTable(Conn, "select FieldName,ParamValue from SystemParameters where CompanyCode=? " &
                "and ((ModuleName='FA' and FieldName in ('DepreciationAccount','DepreciationStarts','DepreciationMethod','AutoDepreciationDay')) " &
                "or (ModuleName='System Admin' and FieldName='LastDepreciationPost'))", frmParent.CoyCode & "")
            For Each Row As DataRow In Params.Rows
                ' Rows matching no case are ignored, and a parameter missing from the table leaves
                ' the frmParent value as it was.
                Select Case Row("FieldName") & ""
                    Case "DepreciationAccount" : frmParent.DepreciationAccount = Row("ParamValue") & ""
                    Case "DepreciationStarts" : frmParent.DepreciationStarts = Row("ParamValue") & ""
                    Case "DepreciationMethod" : frmParent.DepreciationMethod = Row("ParamValue") & ""
                    Case "AutoDepreciationDay" : frmParent.AutoDepreciationDay = Row("ParamValue") & ""
                    Case "LastDepreciationPost" : frmParent.LastDepreciationPostDate = Row("ParamValue") & ""
                End Select
            Next
        Finally
            Conn.Close()
        End Try
        DepCoyCode = frmParent.CoyCode & ""
        DepUID = frmParent.UID & ""
        DepAccount = frmParent.DepreciationAccount & ""
        DepCurrency = frmParent.BaseCurrencyCode & ""
        DepLastPost = frmParent.LastDepreciationPostDate & ""
        ' Val gives 0 for blank or non-numeric text, and a 0 day keeps DepReady False below.
        DepDay = CInt(Val(frmParent.AutoDepreciationDay & ""))
        DepConnSystem = frmParent.ConnStringInd1 & ""
        DepConnGL = frmParent.ConnStringInd2 & ""
        DepConnFA = frmParent.ConnStringInd3 & ""
        ' Every condition must hold. LastDepreciationPost must parse as a date because
        ' PostDepreciations starts from the month after it.
        DepReady = DepAccount <> "" And DepDay > 0 And IsDate(DepLastPost) And DepConnSystem <> "" And DepConnGL <> "" And DepConnFA <> ""
    End Sub

    ''' <summary>
    ''' Posts every month that is due since the last posting date (the current month once its
    ''' posting day has come): each asset's scheduled depreciation for the month (FADepreciations,
    ''' the asset's own row and its components' rows summed)
    ''' goes to FATransactions and to the GL (debit the depreciation account, credit the asset's
    ''' accumulated depreciation account), then LastDepreciationPost moves to that month. A month
    ''' outside the defined accounting periods stops the run.
    ''' </summary>
    Public Sub PostDepreciations()
        If Not DepReady Then Exit Sub
        Dim LastPost As Date = CDate(DepLastPost)
        ' Moved to the first of the month so AddMonths never clips a day. For example, a last post
        ' on 31/Jan/2024 makes February 2024 the first month tried.
        Dim Month As New Date(LastPost.Year, LastPost.Month, 1)
        Month = Month.AddMonths(1)
        Do
            ' The posting day is capped at the month's length, so a day of 31 posts February 2024
            ' on the 29th.
            Dim PostDay As Integer = Math.Min(DepDay, Date.DaysInMonth(Month.Year, Month.Month))
            Dim PostDate As New Date(Month.Year, Month.Month, PostDay)
            ' Overdue months are caught up in one run. With a last post of 15/Mar, day 10 and
            ' today 20/May, April 10 and May 10 post, and June 10 stops the loop.
            If PostDate > Now.Date Then Exit Do
            ' An exception from PostMonth is not caught here, so it leaves the loop and reaches
            ' the caller after PostMonth's rollbacks.
            If Not PostMonth(PostDate) Then Exit Do
            Month = Month.AddMonths(1)
        Loop
    End Sub

    ''' <summary>
    ''' Returns True once the month's lines and the new last posting date are committed.
    ''' </summary>
    Private Function PostMonth(ByVal PostDate As Date) As Boolean
        Dim AcctYear As String = "", PeriodNo As Integer = 0
        Using SysConn As New OleDbConnection(DepConnSystem)
            SysConn.Open()
            Dim Periods As DataTable = ParamTable(SysConn, "select * from PeriodDefinition where CompanyCode=?", DepCoyCode)
            For Each Row As DataRow In Periods.Rows
                ' Periods of all the company's accounting years are scanned. If several rows hold
                ' the date, the last matching row wins.
                If IsDate(Row("PeriodStart")) AndAlso IsDate(Row("PeriodEnd")) AndAlso PostDate >= CDate(Row("PeriodStart")).Date AndAlso PostDate <= CDate(Row("PeriodEnd")).Date Then
                    AcctYear = Row("AcctYear") & "" : PeriodNo = CInt(Row("PeriodNo"))
                End If
            Next
            If PeriodNo = 0 Then Return False

            ' One voucher per month (for example DEP202404) shared by every asset's lines. The
            ' duplicate check below also uses it, so posting the same month again skips assets
            ' already recorded.
            Dim VoucherNo As String = "DEP" & Format(PostDate, "yyyyMM")
            Using FAConn As New OleDbConnection(DepConnFA), GLConn As New OleDbConnection(DepConnGL)
                FAConn.Open() : GLConn.Open()
                Dim FATx As OleDbTransaction = FAConn.BeginTransaction()
                Dim GLTx As OleDbTransaction = GLConn.BeginTransaction()
                ' There is one transaction per database. An exception before the commits discards
                ' the asset lines, the GL lines and the date update together.
                Dim SysTx As OleDbTransaction = SysConn.BeginTransaction()
                Try
                    ' Grouping by AssetNumber adds the asset's and its components' scheduled
                    ' amounts for that year and month.
                    Dim Schedule As DataTable = ParamTableNamed("", FAConn, FATx, "select AssetNumber,sum(MonthlyDep) as AssetDep from FADepreciations where CompanyCode=? and DepYear=? and DepMonth=? group by AssetNumber",
                                                       DepCoyCode, CStr(PostDate.Year), CStr(PostDate.Month))
                    Dim SerialNo As Integer = 0
                    For Each Dep As DataRow In Schedule.Rows
                        Dim Amount As Double = Val(Dep("AssetDep") & "")
                        ' Zero amounts, unknown or disposed assets, and assets already carrying
                        ' this voucher produce neither an FATransactions line nor GL lines.
                        If Amount = 0 Then Continue For
                        Dim Asset As DataTable = ParamTableNamed("", FAConn, FATx, "select AccumLedger,AssetStatus from FixedAsset where CompanyCode=? and AssetNumber=?", DepCoyCode, Dep("AssetNumber") & "")
                        If Asset.Rows.Count = 0 OrElse Asset.Rows(0)("AssetStatus") & "" = "Disposed" Then Continue For
                        Dim Posted As DataTable = ParamTableNamed("", FAConn, FATx, "select AssetNumber from FATransactions where CompanyCode=? and AssetNumber=? and VoucherNumber=? and TransSource='Depreciations'",
                                                          DepCoyCode, Dep("AssetNumber") & "", VoucherNo)
                        If Posted.Rows.Count > 0 Then Continue For
                        ' Positional insert, so the nine values must follow FATransactions' column
                        ' order.
                        TxExec(FAConn, FATx, "insert into FATransactions values(?,?,?,?,?,?,?,?,?)",
                               DepCoyCode, AcctYear, Dep("AssetNumber") & "", VoucherNo, "Depreciations", PeriodNo, PostDate, Amount, "C")
                        ' Serial numbers run through the whole voucher: the first asset gets 1
                        ' (debit) and 2 (credit), the next 3 and 4.
                        SerialNo += 1
                        GLLine(GLConn, GLTx, AcctYear, PeriodNo, DepAccount, VoucherNo, SerialNo, PostDate, "D", Amount, "Depreciation of Asset " & Dep("AssetNumber"))
                        SerialNo += 1
                        GLLine(GLConn, GLTx, AcctYear, PeriodNo, Asset.Rows(0)("AccumLedger") & "", VoucherNo, SerialNo, PostDate, "C", Amount, "Depreciation of Asset " & Dep("AssetNumber"))
                    Next
                    ' Runs even when no asset line was written, so a month with nothing scheduled
                    ' still advances the last posting date.
                    TxExec(SysConn, SysTx, "update SystemParameters set ParamValue=? where CompanyCode=? and ModuleName='System Admin' and FieldName='LastDepreciationPost'",
                           Format(PostDate, "dd/MMM/yyyy"), DepCoyCode)
                    FATx.Commit() : GLTx.Commit() : SysTx.Commit()
                Catch ex As Exception
                    ' After the rollback, the original exception is rethrown and DepLastPost keeps
                    ' its old value.
                    FATx.Rollback() : GLTx.Rollback() : SysTx.Rollback()
                    Throw
                End Try
            End Using
        End Using
        ' Keeps the in-memory date equal to the value just stored, in the same format.
        DepLastPost = Format(PostDate, "dd/MMM/yyyy")
        Return True
    End Function

    Private Sub GLLine(ByVal Conn As OleDbConnection, ByVal Tx As OleDbTransaction, ByVal AcctYear As String, ByVal PeriodNo As Integer, ByVal Account As String,
                       ByVal VoucherNo As String, ByVal SerialNo As Integer, ByVal PostDate As Date, ByVal DebitCredit As String, ByVal Amount As Double, ByVal ItemDesc As String)
        ' Each line gets a blank ChequeNumber, the base currency at exchange rate 1, and the
        ' current time as PostedDate.
        TxExec(Conn, Tx, "insert into GLTransactions(CompanyCode,AcctYear,PeriodNo,AccountNumber,VoucherNo,SerialNumber,ChequeNumber," &
               "TransDate,PostedDate,DebitCredit,TransAmount,ItemDesc,TransSource,CurrencyCode,ExchangeRate,UserID) values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)",
               DepCoyCode, AcctYear, PeriodNo, Account, VoucherNo, SerialNo, "", PostDate, Now, DebitCredit, Amount, ItemDesc, "Depreciations", DepCurrency, 1, DepUID)
    End Sub

    ''' <summary>
    ''' Values bind in order to the ? marks of Sql.
    ''' </summary>
    Private Sub TxExec(ByVal Conn As OleDbConnection, ByVal Tx As OleDbTransaction, ByVal Sql As String, ByVal ParamArray Values() As Object)
        DBCONN.NewCommand(Sql, Conn, Tx, Values).ExecuteNonQuery()
    End Sub
End Module
