''' <summary>
''' Prepares the accounting year after the one loaded (frmParent.AcctYear): defines its periods
''' from this year's PeriodDefinition rows moved on one year, and carries each item's closing
''' balance per location forward as an 'Opening Balance' stock line of the new year. Running it
''' again keeps periods already defined and replaces the carried balances.
''' </summary>
Public Class frmNewYearWizard
    ''' <summary>
    ''' NewYear is the loaded accounting year plus one, set in Load; btnRun_Click uses it for every
    ''' row it writes.
    ''' </summary>
    Dim NewYear As Integer

    Private Sub frmNewYearWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            ' A non-numeric AcctYear means no year is loaded, so the wizard cannot be run.
            If Not IsNumeric(frmParent.AcctYear & "") Then
                lblInfo.Text = "Accounting periods have not been set for the system."
                btnRun.Enabled = False
                Exit Sub
            End If
            NewYear = CInt(frmParent.AcctYear) + 1
            lblInfo.Text = "This wizard closes the accounting year " & frmParent.AcctYear & " and prepares the year " & NewYear & "."
            ' Carrying stock forward is offered only when the inventory or POS module is on.
            chkStock.Enabled = (frmParent.ModuleINV = 1 Or frmParent.ModulePOS = 1)
            chkStock.Checked = chkStock.Enabled
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' ReadRows opens frmParent.Conn for the given DBIndex, reads without a transaction, and closes
    ''' the connection even when the read fails.
    ''' </summary>
    Private Function ReadRows(ByVal DBIndex As Integer, ByVal Sql As String, ByVal ParamArray Values() As Object) As DataTable
        frmParent.DBIndex = DBIndex
        DBCONN.Cx()
        frmParent.Conn.Open()
        Try
            Return PostVouchers.PostRows(frmParent.Conn, Nothing, Sql, Values)
        Finally
            frmParent.Conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' The same day one year on; a period that ends on a month's last day still does.
    ''' </summary>
    Private Function NextYearDate(ByVal d As Date) As Date
        ' AddYears moves 29 February to 28 February, and the next line keeps month ends at month
        ' ends: 28/Feb/2023 becomes 29/Feb/2024, while 15/Mar/2023 becomes 15/Mar/2024.
        Dim n As Date = d.AddYears(1)
        If d.Day = Date.DaysInMonth(d.Year, d.Month) Then n = New Date(n.Year, n.Month, Date.DaysInMonth(n.Year, n.Month))
        Return n
    End Function

    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        Dim Done As String = ""
        Try
            If MsgBox("Run the end of year wizard for " & frmParent.AcctYear & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.No Then Exit Sub
            Dim Periods As DataTable = ReadRows(1, "select * from PeriodDefinition where CompanyCode=? and AcctYear=? order by PeriodNo", _
                                                frmParent.CoyCode & "", frmParent.AcctYear & "")
            If Periods.Rows.Count = 0 Then MsgBox("There are no accounting periods for " & frmParent.AcctYear & ", please define them first", MsgBoxStyle.Information, Me.Text) : Exit Sub
            ' The rows are ordered by PeriodNo, so the last row's PeriodEnd is the year end; stock
            ' balances are taken as at that date.
            Dim YearEnd As Date = CDate(Periods.Rows(Periods.Rows.Count - 1)("PeriodEnd"))
            ' The opening balance lines are dated at the first period's start moved on one year.
            Dim NewYearStart As Date = NextYearDate(CDate(Periods.Rows(0)("PeriodStart")))

            If chkPeriods.Checked Then
                Dim Existing As DataTable = ReadRows(1, "select * from PeriodDefinition where CompanyCode=? and AcctYear=?", frmParent.CoyCode & "", NewYear & "")
                ' Periods that already exist for the new year are kept exactly as they are, and
                ' none are added to them.
                If Existing.Rows.Count > 0 Then
                    Done = Done & "The periods of " & NewYear & " were already defined and are kept." & vbCrLf
                Else
                    frmParent.DBIndex = 1
                    DBCONN.AudCx()
                    frmParent.AudConn.Open()
                    frmParent.AudTx = frmParent.AudConn.BeginTransaction
                    DBCONN.DBAudTransactions()
                    For Each r As DataRow In Periods.Rows
                        ' The values are positional: company, year, period number, description,
                        ' then start and end as dd/MMM/yyyy text; for example, 31/Jan/2023 is
                        ' written as 31/Jan/2024.
                        PostVouchers.PostExec(frmParent.AudConn, frmParent.AudTx, "insert into PeriodDefinition values(?,?,?,?,?,?)", frmParent.CoyCode & "", NewYear & "", _
                                              r("PeriodNo") & "", r("Description") & "", Format(NextYearDate(CDate(r("PeriodStart"))), "dd/MMM/yyyy"), _
                                              Format(NextYearDate(CDate(r("PeriodEnd"))), "dd/MMM/yyyy"))
                    Next
                    ' The audit entry shares AudTx with the period inserts, so they commit
                    ' together. This commit happens before the stock part, so the new periods
                    ' remain even if the stock part later fails.
                    AutoVoucherNo.AuditTransaction("End Of Year Wizard", "Defined Periods", "Defined the periods of " & NewYear & " from " & frmParent.AcctYear)
                    frmParent.AudTx.Commit()
                    frmParent.AudConn.Close()
                    Done = Done & "The periods of " & NewYear & " have been defined." & vbCrLf
                End If
            End If

            If chkStock.Checked Then
                ' The year's transactions are read once; the same table serves to list the item
                ' and location pairs and to compute each balance.
                Dim Trans As DataTable = ReadRows(3, "select * from StockTransactions where CompanyCode=? and AcctYear=? order by TransDate,StockTakeIndex", _
                                                  frmParent.CoyCode & "", frmParent.AcctYear & "")
                ' Seen keys each item and location pair once. The tab separator keeps item "A" at
                ' location "BC" apart from item "AB" at location "C".
                Dim Seen As New List(Of String)
                frmParent.DBIndex = 3
                DBCONN.StockPostCx()
                frmParent.StockPostConn.Open()
                frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
                DBCONN.DBStockPostTransactions()
                frmParent.DBIndex = 1
                DBCONN.AudCx()
                frmParent.AudConn.Open()
                frmParent.AudTx = frmParent.AudConn.BeginTransaction
                DBCONN.DBAudTransactions()
                ' Opening balance lines already in the new year are deleted first, so running the
                ' wizard again replaces them instead of doubling them.
                PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "delete from StockTransactions where CompanyCode=? and AcctYear=? and TransSource='Opening Balance'", _
                                      frmParent.CoyCode & "", NewYear & "")
                Dim Count As Integer = 0
                For Each r As DataRow In Trans.Rows
                    Dim Item As String = r("ItemCode") & "", Location As String = r("StockLocations") & ""
                    If Seen.Contains(Item & vbTab & Location) Then Continue For
                    Seen.Add(Item & vbTab & Location)
                    Dim Balance As Object = 0
                    ' Balance starts at 0 and is read after the call. The date is passed as
                    ' yyyy/MM/dd text, so only movements up to the year end count.
                    AutoVoucherNo.GetStockBalance(Trans, Format(YearEnd, "yyyy/MM/dd"), Location, Item, Balance)
                    ' Zero or negative balances, such as 0 or -3, are not carried forward.
                    If Val(Balance & "") <= 0 Then Continue For
                    ' Laid out as frmStockOpenBalances writes an opening balance.
                    PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, _
                        "insert into StockTransactions(CompanyCode,AcctYear,VoucherNumber,StockLocations,TransSource,ItemCode,ItemQty," & _
                        "TransDate,SerialNo,BulkRetFact,ItemAmount,DebitCredit,StockTakeIndex) values(?,?,?,?,?,?,?,?,?,?,?,?,?)", _
                        frmParent.CoyCode & "", NewYear & "", Item & Location, Location, "Opening Balance", Item, Val(Balance & ""), _
                        NewYearStart, 0, 1, 0, "D", 2)
                    ' Count includes only the lines inserted. Each line's VoucherNumber is the
                    ' item code followed by the location; for example, item A1 at MAIN gives
                    ' A1MAIN.
                    Count = Count + 1
                Next
                ' The audit entry is written even when Count is 0.
                AutoVoucherNo.AuditTransaction("End Of Year Wizard", "Carried Stock Balances", Count & " stock balances carried from " & frmParent.AcctYear & " to " & NewYear)
                frmParent.StockTx.Commit()
                frmParent.AudTx.Commit()
                frmParent.StockPostConn.Close()
                frmParent.AudConn.Close()
                Done = Done & Count & " stock balances have been carried to " & NewYear & "." & vbCrLf
            End If
            MsgBox(Done & "Click the accounting year on the main window to change to " & NewYear & ".", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Try
                ' Each rollback has its own Try, so AudTx is still rolled back when StockTx was
                ' never opened or was already committed.
                frmParent.StockTx.Rollback()
            Catch ex1 As Exception
            End Try
            Try
                frmParent.AudTx.Rollback()
            Catch ex1 As Exception
            End Try
        End Try
    End Sub
End Class
