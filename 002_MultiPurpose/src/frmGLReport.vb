''' <summary>
''' Builds a general ledger report for the current company, showing each account's balance at the
''' start date followed by its transactions with a running balance, displayed through a Crystal
''' Reports viewer. On load, the form fills two account pickers from GLAccounts and sets default
''' dates and choices. The Display button reads the chosen account range, all transactions for the
''' accounting year and the currency entries into the shared field ds. It then builds rows in the
''' report dataset ds2 and binds ds2 to a new report. GetOpeningBalance reads ds and must only be
''' called after the Display handler has loaded it.
''' </summary>
Public Class frmGLReport
    ''' <summary>
    ''' Filled by btnDisplay_Click and also read by GetOpeningBalance; the code reads Tables(0) as
    ''' accounts, Tables(1) as transactions and Tables(2) as currency entries.
    ''' </summary>
    Public ds As DataSet
    Public ds2 As DataSet
    Dim dr, dr2 As DataRow
    Dim MyLen As Integer
    ''' <summary>
    ''' Untyped loop counters shared at form level; j is used by both btnDisplay_Click and
    ''' GetOpeningBalance, which runs before the Display loop reuses j.
    ''' </summary>
    Dim i, j, MyPos As Object
    Dim mytable As CrystalDecisions.CrystalReports.Engine.Table
    Dim mylogin As CrystalDecisions.Shared.TableLogOnInfo
    Dim crpt As Object

    Private Sub frmGLReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            ' DBIndex is set to 2 before DBConn.Cx builds the connection that is opened on the
            ' next lines.
            frmParent.DBIndex = 2
            Call DBConn.Cx()
            frmParent.Conn.Open()
            ' Any apostrophe in the company code is doubled so it stays inside the SQL string
            ' literal.
            DBConn.DBSelect("select * from GLAccounts where CompanyCode='" & Replace(frmParent.CoyCode & "", "'", "''") & "'")
            Do While frmParent.display.Read = True
                ' Each item is stored as "Name = Code"; btnDisplay_Click recovers the code by
                ' taking the text after the "= ".
                CmbStartAccount.Items.Add(frmParent.display("AcctName") & " = " & frmParent.display("AcctCode"))
                CmbEndAccount.Items.Add(frmParent.display("AcctName") & " = " & frmParent.display("AcctCode"))
            Loop
            frmParent.Conn.Close()
            SetDefaultValue()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub SetDefaultValue()
        dtpStartDate.Format = DateTimePickerFormat.Custom
        dtpStartDate.CustomFormat = frmParent.Dateformat
        dtpEndDate.Format = DateTimePickerFormat.Custom
        dtpEndDate.CustomFormat = frmParent.Dateformat
        ' The start and end pickers default to the items whose text matches these literals
        ' exactly.
        CmbStartAccount.SelectedItem = " =0000"
        CmbEndAccount.SelectedItem = " =zzzz"
        cmbDisplayType.SelectedItem = "Details"
        dtpStartDate.Value = frmParent.StartYearDate
        dtpEndDate.Value = frmParent.EndYearDate
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        Try
            ' sql is reused, first as a character count when the codes are split out, and later as
            ' the query text.
            Dim StartAcctCode, EndAcctCode, sql, DebitTransactions, CreditTransactions As Object
            Dim OpeningBalance As Object
            Dim drTrans() As DataRow
            Dim HeadName, CurrArray As Object
            Dim drArray(), BalanceResult() As DataRow
            Dim RowCount, TransDate, EndDate, Account, ClosingBalance As Object

            'query string
            'get the starting account code
            MyLen = Len(CmbStartAccount.SelectedItem)
            MyPos = InStr(CmbStartAccount.SelectedItem, "=")
            ' The count of characters to keep is the length minus the "=" position minus one,
            ' which skips the space after "=". For "Cash = 1001": length 11, "=" at 6, 11-6-1=4,
            ' giving "1001".
            sql = MyLen - MyPos - 1
            StartAcctCode = Strings.Right(CmbStartAccount.SelectedItem, sql)

            'Get the Ending Account code
            MyLen = Len(CmbEndAccount.SelectedItem)
            MyPos = InStr(CmbEndAccount.SelectedItem, "=")
            sql = MyLen - MyPos - 1
            EndAcctCode = Strings.Right(CmbEndAccount.SelectedItem, sql)

            ' Both codes are strings, so they are compared as text, not as numbers: "900" ranks
            ' above "1000".
            If StartAcctCode > EndAcctCode Then
                MsgBox("Start GL Account code must not be greater than End GL Account Code", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            Else
                ' Three statements go in one batch: accounts in the chosen range, every
                ' transaction for the accounting year ordered by date, and the currency entries.
                ' Date filtering happens later, in memory.
                sql = " 02select * from GLAccounts where CompanyCode='" & Replace(frmParent.CoyCode & "", "'", "''") & "' " & _
                      "and AcctCode>='" & Replace(StartAcctCode & "", "'", "''") & "' and AcctCode<='" & Replace(EndAcctCode & "", "'", "''") & "'; " & _
                      "02select * from GLTransactions where CompanyCode='" & Replace(frmParent.CoyCode & "", "'", "''") & "' " & _
                      "and AcctYear='" & Replace(frmParent.AcctYear & "", "'", "''") & "' order by TransDate asc; " & _
                      "01select * from Entries where CompanyCode='" & Replace(frmParent.CoyCode & "", "'", "''") & "' and EntryType='Currency'"
                ds = Nothing
                Call DBConn.LoadDataset(sql, ds, , "M")
                ' An empty account table means nothing in the range; an empty transaction table
                ' means nothing for the year. Either case stops before any report is built.
                If ds.Tables(0).Rows.Count = 0 Then
                    MsgBox("There are no GL Accounts defined for the system", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                ElseIf ds.Tables(1).Rows.Count = 0 Then
                    MsgBox("There are no General Ledger transactions found for account year-> " & frmParent.AcctYear, MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                Else
                    ds2 = New GLDataset
                    ' A single CompanyName row carries the report header text: company name, the
                    ' chosen range and dates, and the display type.
                    dr2 = ds2.Tables("CompanyName").Rows.Add
                    dr2("CoyName") = frmParent.CoyName
                    dr2("OtherInfo") = "Start Account Code-> " & StartAcctCode & "    End Account Code -> " & EndAcctCode & _
                    "     Start Transaction Date-> " & dtpStartDate.Text & "     End Transaction Date-> " & dtpEndDate.Text
                    dr2("DisplayType") = cmbDisplayType.SelectedItem
                    'loop through the gl accounts
                    For i = 0 To ds.Tables(0).Rows.Count - 1
                        dr = ds.Tables(0).Rows(i)
                        ' Head accounts get no rows of their own; they only supply the head name,
                        ' through the SumAcct lookup below.
                        If dr("AccountHead") = "Y" Then
                            Continue For
                        Else
                            RowCount = 0
                            HeadName = ""

                            'Get the name of the head account
                            drArray = ds.Tables(0).Select("AcctCode= '" & dr("SumAcct") & "'")
                            If drArray.GetUpperBound(0) >= 0 Then HeadName = drArray(0)("AcctName")

                            'get the debit, credit totals for all opening balance transactions for the account
                            DebitTransactions = 0
                            CreditTransactions = 0

                            ' Only the first matching opening-balance row is used for each side.
                            ' If no row matches, that side stays 0.
                            drTrans = ds.Tables(1).Select("AccountNumber='" & dr("AcctCode") & "' and CurrencyCode='" & dr("CurrencyCode") & "' and DebitCredit='D' and TransSource='Opening Balance'")
                            If drTrans.GetUpperBound(0) >= 0 Then DebitTransactions = drTrans(0)("TransAmount")

                            drTrans = ds.Tables(1).Select("AccountNumber='" & dr("AcctCode") & "' " & _
                                                          "and CurrencyCode='" & dr("CurrencyCode") & "' and DebitCredit='C' and TransSource='Opening Balance'")
                            If drTrans.GetUpperBound(0) >= 0 Then CreditTransactions = drTrans(0)("TransAmount")
                            CurrArray = dr("CurrencyCode")

                            'Get the currency Name
                            drArray = ds.Tables(2).Select("EntryCode='" & CurrArray & "'")
                            If drArray.GetUpperBound(0) >= 0 Then CurrArray = drArray(0)("Description")

                            Account = dr("AcctCode")
                            ' The year's opening balance is debits minus credits, for example D
                            ' 500 and C 200 give 300.
                            ClosingBalance = DebitTransactions - CreditTransactions
                            ' When the report starts after the year start, movements from the year
                            ' start up to the day before the start date are added to the balance.
                            ' A start date of 1 March rolls in everything from the year start to
                            ' the end of February.
                            If CDate(dtpStartDate.Text) > CDate(frmParent.StartYearDate) Then GetOpeningBalance(ClosingBalance, Account, dr("CurrencyCode"))
                            'Let's start getting the normal transactions for an Accntcode
                            TransDate = Format(dtpStartDate.Value, "yyyy/MM/dd")
                            EndDate = Format(dtpEndDate.Value, "yyyy/MM/dd")
                            ' From here OpeningBalance serves as the running balance, while
                            ' ClosingBalance keeps the balance at the start date.
                            OpeningBalance = ClosingBalance
                            ' Opening-balance rows are left out because they are already counted.
                            ' Rows are sorted by date, then by serial number, so the running
                            ' balance follows posting order.
                            BalanceResult = ds.Tables(1).Select("AccountNumber='" & dr("AcctCode") & "' and TransSource<>'Opening Balance'" _
                                                                & "and TransDate>=" & AutoVoucherNo.ConvertDate(TransDate) & " and TransDate<=" & AutoVoucherNo.ConvertDate(EndDate) & " " & _
                                                                    "and CurrencyCode='" & dr("CurrencyCode") & "'", "TransDate,SerialNumber ASC")

                            For j = 0 To BalanceResult.GetUpperBound(0)
                                dr2 = ds2.Tables("GlTransactions").Rows.Add
                                dr2("AccountNo") = dr("AcctCode")
                                dr2("AccountName") = dr("AcctName")
                                dr2("AccountHeadName") = HeadName
                                dr2("AccountGroup") = dr("AccountGroup")
                                dr2("TransDate") = BalanceResult(j)("TransDate")
                                dr2("VoucherNo") = BalanceResult(j)("VoucherNo")
                                dr2("SN") = BalanceResult(j)("SerialNumber")
                                ' Any value other than "D" is treated as a credit. Starting at
                                ' 300, a debit of 100 gives 400, then a credit of 50 gives 350.
                                If BalanceResult(j)("DebitCredit") = "D" Then
                                    dr2("Debits") = BalanceResult(j)("TransAmount")
                                    OpeningBalance = OpeningBalance + BalanceResult(j)("TransAmount")
                                Else
                                    dr2("Credits") = BalanceResult(j)("TransAmount")
                                    OpeningBalance = OpeningBalance - BalanceResult(j)("TransAmount")
                                End If
                                dr2("TransSource") = BalanceResult(j)("TransSource")
                                dr2("CurrencyName") = CurrArray
                                ' Every row repeats the start balance, while ClosingBalance and
                                ' Balance both carry the running balance after that row.
                                dr2("OpeningBalance") = ClosingBalance
                                dr2("ClosingBalance") = OpeningBalance
                                dr2("Balance") = OpeningBalance
                                RowCount = RowCount + 1
                            Next

                            ' An account with no movements in the range still gets one row, with
                            ' equal opening and closing balances, so it still shows in the report.
                            If RowCount = 0 Then
                                dr2 = ds2.Tables("GlTransactions").Rows.Add
                                dr2("AccountNo") = dr("AcctCode")
                                dr2("AccountName") = dr("AcctName")
                                dr2("AccountHeadName") = HeadName
                                dr2("AccountGroup") = dr("AccountGroup")
                                dr2("CurrencyName") = CurrArray
                                dr2("OpeningBalance") = ClosingBalance
                                dr2("ClosingBalance") = ClosingBalance
                            End If
                        End If
                    Next
                    ' The previous report object is passed to ReleaseReport before a new report
                    ' replaces it as the viewer's source.
                    ReleaseReport(CrystalReportViewer1, crpt)
                    crpt = New GLReportCR
                    crpt.SetDataSource(ds2)
                    CrystalReportViewer1.ReportSource = crpt
                    CrystalReportViewer1.Refresh()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub


    ''' <summary>
    ''' Adds net movements to the caller's balance through ByRef. Debits increase it and everything
    ''' else decreases it, matching the per-row logic in btnDisplay_Click.
    ''' </summary>
    Private Sub GetOpeningBalance(ByRef OpeningBalance As Object, ByVal AccountCode As Object, ByVal CurrencyCode As Object)
        Dim EndDate, TransDate As Object
        Dim ArraDif() As DataRow
        TransDate = Format(CDate(frmParent.StartYearDate), "yyyy/MM/dd")
        ' The range ends the day before the report start date, so transactions dated on the start
        ' date appear as report rows rather than in the opening balance.
        EndDate = Format(DateAdd("d", -1, CDate(dtpStartDate.Text)), "yyyy/MM/dd")
        ArraDif = ds.Tables(1).Select("AccountNumber= '" & AccountCode & "' and TransSource<>'Opening Balance' " & "and TransDate>=" & AutoVoucherNo.ConvertDate(TransDate) & " and TransDate<=" & AutoVoucherNo.ConvertDate(EndDate) & " and CurrencyCode='" & CurrencyCode & "'")
        For j = 0 To ArraDif.GetUpperBound(0)
            If ArraDif(j)("DebitCredit") = "D" Then
                OpeningBalance = OpeningBalance + ArraDif(j)("TransAmount")
            Else
                OpeningBalance = OpeningBalance - ArraDif(j)("TransAmount")
            End If
        Next
    End Sub

End Class
