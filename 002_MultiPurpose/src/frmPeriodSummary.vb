''' <summary>
''' Shows, for one general-ledger account, accounting year and currency, the debit and credit totals
''' of each period from GLTransactions, followed by a year-sum row, a prior-year balance row built
''' from opening-balance entries, and a closing-balance row. Loading the form and committing a new
''' currency both run the same sequence: set frmParent.DBIndex to 2, call GLSelectCx, clear the grid
''' and arrays, then recalculate. Double-clicking a period row or pressing the transactions button
''' builds a query string and display details, puts them on frmGlAccountTransactions, and shows that
''' form owned by frmGLMenu. The shared connection frmParent.GLSelectConn is opened and closed
''' around each reader pass.
''' </summary>
Public Class frmPeriodSummary
    ''' <summary>
    ''' Loop counter shared by the loops in CalculateSummary.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Totals indexed directly by PeriodNo; slot 0 is a placeholder, so slot k holds the debit
    ''' total for period k.
    ''' </summary>
    Public ArrTotalDebit As New ArrayList
    Public ArrTotalCredit As New ArrayList

    Private Sub PeriodSummary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True

            ' DBIndex is assigned before GLSelectCx runs, the same pair repeated when the currency
            ' changes.
            frmParent.DBIndex = 2
            DBCONN.GLSelectCx()

            ' CalculateSummary only appends to the grid and arrays, so without this clear a second
            ' run would double the rows and shift every period index.
            ClearControls()
            CalculateSummary()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub ClearControls()
        dgvPeriodSummary.Rows.Clear()
        ArrTotalDebit.Clear()
        ArrTotalCredit.Clear()
    End Sub

    Private Sub CalculateSummary()
        ' With 12 rows in PeriodDefinition the arrays end with 13 slots, 0 to 12, matching
        ' PeriodNo values 1 to 12.
        ArrTotalDebit.Add(0)
        ArrTotalCredit.Add(0)

        For i = 0 To frmParent.PeriodDs.Tables("PeriodDefinition").Rows.Count - 1
            ArrTotalDebit.Add(0)
            ArrTotalCredit.Add(0)
        Next

        ' Object-typed, so the additions below are late-bound against whatever numeric type
        ' TransAmount returns; these sum every non-opening transaction of the year.
        Dim AcctPeriodDebit As Object = 0.0
        Dim AcctPeriodCredit As Object = 0.0

        ' Each of the three queries repeats this open, read, close pattern on the one shared
        ' connection.
        frmParent.GLSelectConn.Open()
        ' Only the account code has its quotes doubled; company, year and currency are
        ' concatenated as they are. Opening-balance rows are excluded here and read separately
        ' below.
        DBCONN.DBGlPostSelect("select * from GLTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                                    "and AcctYear='" & frmParent.AcctYear & "' and AccountNumber='" & Replace(txtAcctCode.Text, "'", "''") & "' " & _
                                    "and CurrencyCode='" & cmbCurrency.SelectedValue & "' and TransSource<>'Opening Balance' " & _
                                    "order by PeriodNo asc")
        While frmParent.GlPostdisplay.Read
            ' Any DebitCredit value other than "D" is counted as a credit. For example, a "D" row
            ' of 100 in period 3 adds 100 to ArrTotalDebit(3) and to AcctPeriodDebit. A PeriodNo
            ' beyond the array raises an error that the callers' Try blocks report.
            If frmParent.GlPostdisplay("DebitCredit") = "D" Then
                ArrTotalDebit(CInt(frmParent.GlPostdisplay("PeriodNo"))) = ArrTotalDebit(CInt(frmParent.GlPostdisplay("PeriodNo"))) + frmParent.GlPostdisplay("TransAmount")
                AcctPeriodDebit = AcctPeriodDebit + frmParent.GlPostdisplay("TransAmount")
            Else
                ArrTotalCredit(CInt(frmParent.GlPostdisplay("PeriodNo"))) = ArrTotalCredit(CInt(frmParent.GlPostdisplay("PeriodNo"))) + frmParent.GlPostdisplay("TransAmount")
                AcctPeriodCredit = AcctPeriodCredit + frmParent.GlPostdisplay("TransAmount")
            End If
        End While
        frmParent.GLSelectConn.Close()

        '-------------------------------------------------------------
        ' ADD IN OPENING BALANCE
        '-------------------------------------------------------------
        Dim OpeningBalanceDebit As Object = 0.0
        Dim OpeningBalanceCredit As Object = 0.0

        frmParent.GLSelectConn.Open()
        DBCONN.DBGlPostSelect("Select * from GLTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                                    "and AcctYear='" & frmParent.AcctYear & "' and AccountNumber='" & Replace(txtAcctCode.Text, "'", "''") & "' " & _
                                    "and CurrencyCode='" & cmbCurrency.SelectedValue & "' and DebitCredit='D' " & _
                                    "and TransSource='Opening Balance'")
        ' Only the first matching row is read; with no opening entry the value stays 0.0.
        If frmParent.GlPostdisplay.Read = True Then
            OpeningBalanceDebit = frmParent.GlPostdisplay("TransAmount")
        End If
        frmParent.GLSelectConn.Close()

        frmParent.GLSelectConn.Open()
        DBCONN.DBGlPostSelect("Select * from GLTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                                   "and AcctYear='" & frmParent.AcctYear & "' and AccountNumber='" & Replace(txtAcctCode.Text, "'", "''") & "' " & _
                                   "and CurrencyCode='" & cmbCurrency.SelectedValue & "' and DebitCredit='C' " & _
                                   "and TransSource='Opening Balance'")
        ' Same single-row read for the credit side of the opening balance.
        If frmParent.GlPostdisplay.Read = True Then
            OpeningBalanceCredit = frmParent.GlPostdisplay("TransAmount")
        End If
        frmParent.GLSelectConn.Close()


        '--------------------------------------------------------------------------
        ' ADD ROWS IN GRID
        '--------------------------------------------------------------------------
        For i = 0 To ArrTotalDebit.Count - 2
            ' i runs from 0 to Count-2, so i+1 covers periods 1 to the last and slot 0 is never
            ' shown. The net column is debit minus credit: debit 500 and credit 200 give 300.00 in
            ' "Standard" format.
            dgvPeriodSummary.Rows.Add(i + 1, Format(ArrTotalDebit(i + 1), "Standard"), Format(ArrTotalCredit(i + 1), "Standard"), Format(ArrTotalDebit(i + 1) - ArrTotalCredit(i + 1), "Standard"))
        Next

        ' Blank separator row; its period cell is not numeric, so a double-click on it does
        ' nothing.
        dgvPeriodSummary.Rows.Add("", "", "", "")

        '--------------------------------------------------------------------------
        ' DISPLAY PERIOD SUM AND LAST YEAR BALANCE
        '--------------------------------------------------------------------------
        dgvPeriodSummary.Rows.Add(frmParent.AcctYear & " Sum", Format(AcctPeriodDebit, "Standard"), Format(AcctPeriodCredit, "Standard"), _
                                  Format((AcctPeriodDebit - AcctPeriodCredit), "Standard"))

        ' AcctYear - 1 forces a numeric conversion of AcctYear, labelling the opening entries as
        ' the previous year's balance.
        dgvPeriodSummary.Rows.Add(frmParent.AcctYear - 1 & " Balance", Format(OpeningBalanceDebit, "Standard"), Format(OpeningBalanceCredit, "Standard"), _
                                   Format((OpeningBalanceDebit - OpeningBalanceCredit), "Standard"))

        ' Closing balance adds the opening amounts to the year's movements on each side. For
        ' example, opening D 1,000 / C 0 with year D 500 / C 200 gives 1,500.00, 200.00 and a net
        ' of 1,300.00.
        dgvPeriodSummary.Rows.Add(frmParent.AcctYear & " Balance", Format((AcctPeriodDebit + OpeningBalanceDebit), "Standard"), Format((AcctPeriodCredit + OpeningBalanceCredit), "Standard"), _
                                   Format(((AcctPeriodDebit + OpeningBalanceDebit) - (AcctPeriodCredit + OpeningBalanceCredit)), "Standard"))


    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnTransactions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransactions.Click
        Try

            ' Rejects a reversed date range before any query text is built.
            If dtpEndDate.Value < dtpStartDate.Value Then
                MsgBox("End Transaction Date must not be lower than Start Transaction Date")
            Else
                frmGlAccountTransactions.TransInfo = "Transactions for GL Account Code-> " & txtAcctCode.Text & _
                                                     " Account Name-> " & txtAccountName.Text & " Dates Between " & _
                                                    dtpStartDate.Text & " and " & dtpEndDate.Text


                '--------------------------------------------------------------------
                'Table - GLTransactions

                Dim opendate As Object = ""
                Dim closedate As Object = ""

                ' opendate and closedate span from the year start to the day before the chosen
                ' start date. When the start date is not after StartYearDate, both bounds fall on
                ' the year start.
                If CDate(dtpStartDate.Text) > frmParent.StartYearDate Then
                    opendate = Format(CDate(frmParent.StartYearDate), "yyyy/MM/dd")
                    closedate = Format(DateAdd("d", -1, CDate(dtpStartDate.Text)), "yyyy/MM/dd")
                Else
                    opendate = Format(CDate(frmParent.StartYearDate), "yyyy/MM/dd")
                    closedate = Format(CDate(frmParent.StartYearDate), "yyyy/MM/dd")
                End If

                If CDate(dtpStartDate.Text) > frmParent.StartYearDate Then
                    ' OpeningDate shows the day before the chosen start date, or the start date
                    ' text itself when it is not after the year start.
                    frmGlAccountTransactions.OpeningDate = Format(DateAdd("d", -1, CDate(dtpStartDate.Text)), "dd/MMM/yyyy")
                Else
                    frmGlAccountTransactions.OpeningDate = dtpStartDate.Text
                End If


                ' Two selects, each prefixed with "02" and joined by "; ". The first covers the
                ' chosen date range and the second covers the span before it; all dates pass
                ' through AutoVoucherNo.ConvertDate. Currency comes from cmbCurrency2 here, not
                ' from the cmbCurrency used by the summary.
                frmGlAccountTransactions.strquery = " " & _
                "02select * from GLTransactions where " & _
                "CompanyCode='" & frmParent.CoyCode & "' " & _
                "and AcctYear='" & frmParent.AcctYear & "' " & _
                "and AccountNumber='" & Replace(txtAcctCode.Text, "'", "''") & "' " & _
                "and CurrencyCode='" & cmbCurrency2.SelectedValue & "' " & _
                "and TransDate>=" & AutoVoucherNo.ConvertDate(Format(dtpStartDate.Value, "yyyy/MM/dd")) & " " & _
                "and TransDate<=" & AutoVoucherNo.ConvertDate(Format(dtpEndDate.Value, "yyyy/MM/dd")) & " " & _
                "order by TransDate asc; " & _
                "02select * from GLTransactions where " & _
                "CompanyCode='" & frmParent.CoyCode & "' " & _
                "and AcctYear='" & frmParent.AcctYear & "' " & _
                "and AccountNumber='" & Replace(txtAcctCode.Text, "'", "''") & "' " & _
                "and CurrencyCode='" & cmbCurrency2.SelectedValue & "' " & _
                "and TransDate>= " & AutoVoucherNo.ConvertDate(opendate) & " " & _
                "and TransDate<= " & AutoVoucherNo.ConvertDate(closedate) & " " & _
                "order by TransDate"

                ' "No" marks a date-range listing; the period double-click sets "Yes".
                frmGlAccountTransactions.PeriodSource = "No"
                DisplayTransactions(cmbCurrency2.SelectedValue)

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Left empty; recalculation runs on SelectionChangeCommitted instead, which fires only on a
    ''' user's choice and not on programmatic changes to the selection.
    ''' </summary>
    Private Sub cmbCurrency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Repeats the load sequence so the grid reflects the newly chosen currency.
    ''' </summary>
    Private Sub cmbCurrency_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectionChangeCommitted
        Try
            frmParent.DBIndex = 2
            DBCONN.GLSelectCx()

            ClearControls()
            CalculateSummary()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Callers pass either the combo's SelectedValue (date-range button) or its Text (period
    ''' double-click), and that value is shown as the currency label.
    ''' </summary>
    Private Sub DisplayTransactions(ByVal CurrencyDisplay)
        frmGlAccountTransactions.lblcurrency.Text = CurrencyDisplay
        frmGlAccountTransactions.TransStartDate = dtpStartDate.Text
        frmGlAccountTransactions.Owner = frmGLMenu
        frmGlAccountTransactions.Show()
    End Sub

    Private Sub dgvPeriodSummary_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPeriodSummary.CellContentClick

    End Sub

    Private Sub dgvPeriodSummary_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPeriodSummary.CellDoubleClick
        Try
            ' Only period rows hold numbers in clmPeriod; the blank row and the "Sum"/"Balance"
            ' rows are skipped here.
            If IsNumeric(dgvPeriodSummary.CurrentRow.Cells("clmPeriod").Value) = False Then
                Exit Sub
            End If

            frmGlAccountTransactions.TransInfo = "Transactions for GL Account Code-> " & txtAcctCode.Text & _
                                                  " Account Name-> " & txtAccountName.Text & " Period-> " & _
                                                 dgvPeriodSummary.CurrentRow.Cells("clmPeriod").Value

            ' Lists one period's transactions, ordered by date, voucher and serial number, using
            ' the period number taken from the clicked row.
            frmGlAccountTransactions.strquery = " " & _
            "02select * from GLTransactions where " & _
            "CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmParent.AcctYear & "' " & _
            "and AccountNumber='" & Replace(txtAcctCode.Text, "'", "''") & "' " & _
            "and CurrencyCode='" & cmbCurrency.SelectedValue & "' " & _
            "and PeriodNo=" & dgvPeriodSummary.CurrentRow.Cells("clmPeriod").Value & " " & _
            "order by TransDate,VoucherNo,SerialNumber asc"

            frmGlAccountTransactions.PeriodSource = "Yes"
            DisplayTransactions(cmbCurrency.Text)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub
End Class
