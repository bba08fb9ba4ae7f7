' Shows a bank account's ledger activity between two chosen dates with a running balance, and
' prepares the same rows for a printed report. Loading fills the bank list. Committing a bank
' choice reads that bank's ledger account and currency. FetchTransactions then pulls the ledger
' and bank rows in one batch, asks OpeningBalance for the starting figure, and walks the ledger
' rows to build both the grid and the report dataset. The account code is kept in a field that the
' fetch and opening-balance queries both read, so it must be set before either runs.
Option Explicit On

Imports System.Windows.Forms
Imports [Interface]

Public Class frmBankTransactions
    ''' <summary>
    ''' Holds the whole dataset from the last fetch, with ledger rows in table 0 and bank rows in
    ''' table 1. It is public, so it can be read from outside the form.
    ''' </summary>
    Public BankDs As DataSet
    ''' <summary>
    ''' Report dataset rebuilt on each fetch, holding one GlTransactions row per listed entry plus
    ''' one CompanyName header row.
    ''' </summary>
    Public ds2 As DataSet
    Private dr As DataRow
    Private dr2
    ''' <summary>
    ''' Class-level loop counter used by FetchTransactions.
    ''' </summary>
    Private i As Integer
    Private j As Integer
    ''' <summary>
    ''' Ledger account of the selected bank, set from GLBanks when a bank is committed and read by
    ''' every ledger query in the fetch and the opening balance.
    ''' </summary>
    Public AccountCode

    Private Function SqlText(ByVal Value As Object) As String
        ' Doubles each single quote so the value can sit inside a quoted SQL literal, so it's
        ' becomes it''s. Concatenating with an empty string first turns Nothing into an empty
        ' string, so an unselected combo yields ''.
        Return CStr(Value & "").Replace("'", "''")
    End Function

    Private Sub frmBankTransactions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            dtpStartDate.Format = DateTimePickerFormat.Custom
            dtpStartDate.CustomFormat = frmParent.Dateformat

            dtpEndDate.Format = DateTimePickerFormat.Custom
            dtpEndDate.CustomFormat = frmParent.Dateformat

            ' The pickers start at the accounting year's bounds, which OpeningBalance compares
            ' against.
            dtpStartDate.Value = frmParent.StartYearDate
            dtpEndDate.Value = frmParent.EndYearDate

            Dim Query
            Query = " 02select * from GLBanks where CompanyCode='" & SqlText(frmParent.CoyCode) & "' order by BankName"
            Dim BankCodeDs As DataSet = Nothing
            LoadDataset(Query, BankCodeDs, "", "M")
            cmbBank.DataSource = BankCodeDs.Tables(0)
            cmbBank.DisplayMember = "BankName"
            cmbBank.ValueMember = "BankCode"
            ' No bank is chosen at start, and fetching waits for the user to commit a choice,
            ' since SelectionChangeCommitted does not fire for programmatic changes.
            cmbBank.SelectedValue = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub cmbBank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBank.SelectedIndexChanged

    End Sub

    Private Sub cmbBank_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBank.SelectionChangeCommitted
        Try
            frmParent.DBIndex = 2
            Cx()
            Dim CurrencyCode = ""
            frmParent.Conn.Open()
            DBSelect("select * from GLBanks where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & _
            "and BankCode='" & SqlText(cmbBank.SelectedValue) & "'")
            If frmParent.display.Read = True Then
                ' The bank's ledger account and currency drive every later query and are read from
                ' the first matching GLBanks row.
                AccountCode = frmParent.display.Item("GLAccountCode")
                CurrencyCode = frmParent.display.Item("CurrencyCode")
            Else
                MsgBox("Bank not found on the Banks table", MsgBoxStyle.Information, Me.Text)
                ' The connection is closed on this path too, so the next selection can open it
                ' again.
                frmParent.Conn.Close()
                Exit Sub
            End If
            frmParent.Conn.Close()

            Dim ErrorInd = ""
            FetchTransactions(ErrorInd, CurrencyCode, cmbBank.SelectedValue)
            If ErrorInd = "Y" Then
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Public Sub FetchTransactions(ByRef ErrorInd, ByVal CurrencyCode, ByVal BankCode)
        ds2 = New GLDataset
        ' Two statements in one batch. The first gets the bank's ledger entries for the period,
        ' ordered by date then voucher. The second gets the bank's own records for the same
        ' period, which supply cheque numbers. The ledger query does not filter by currency, while
        ' OpeningBalance does.
        Dim dq = " 02Select * from GLTransactions where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & _
        "and AcctYear='" & SqlText(frmParent.AcctYear) & "' " & _
        "and AccountNumber='" & SqlText(AccountCode) & "' and TransDate>=" & _
        ConvertDate(Format(dtpStartDate.Value, "yyyy/MM/dd")) & " " & _
        "and TransDate<=" & ConvertDate(Format(dtpEndDate.Value, "yyyy/MM/dd")) & " order by TransDate,VoucherNo asc; " & _
        "02Select * from BankTransactions where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & _
        "and AcctYear='" & SqlText(frmParent.AcctYear) & "' " & _
        "and BankCode='" & SqlText(BankCode) & "' and TransDate>=" & _
        ConvertDate(Format(dtpStartDate.Value, "yyyy/MM/dd")) & " " & _
        "and TransDate<=" & ConvertDate(Format(dtpEndDate.Value, "yyyy/MM/dd")) & " order by TransDate"

        Dim ds As DataSet = Nothing
        LoadDataset(dq, ds, "", "M")
        BankDs = ds
        ' When the ledger has no rows for the period, the grid is emptied, the BankDs-based report
        ' data are not rebuilt, and ErrorInd tells the caller to stop.
        If ds.Tables(0).Rows.Count = 0 Then
            dgvBank.Rows.Clear()
            MsgBox("Transaction Not Found")
            ErrorInd = "Y"
            Exit Sub
        End If
        ' The grid is cleared before OpeningBalance because that routine adds the blank and
        ' opening rows at the top, and clearing afterwards would remove them.
        dgvBank.Rows.Clear()
        Dim Balance = 0.0
        Dim OpeningBalanceForPeriod = 0.0
        OpeningBalance(Balance, CurrencyCode)
        ' Kept apart because Balance becomes the running, then closing, balance in the loop.
        OpeningBalanceForPeriod = Balance

        ProgressBar1.Visible = True
        ' The value is set to the row index, so the bar reaches at most one less than this
        ' maximum.
        ProgressBar1.Maximum = ds.Tables(0).Rows.Count
        For i = 0 To ds.Tables(0).Rows.Count - 1
            dr = ds.Tables(0).Rows(i)
            ' Opening Balance entries are skipped here because OpeningBalance has already counted
            ' them in the starting figure.
            If dr("TransSource") = "Opening Balance" Then
            Else
                Dim TransAmount = 0.0 : Dim TransAmountC = 0.0
                ' Debits raise and credits lower the running balance. Starting at 1,000.00, a
                ' debit of 500.00 gives 1,500.00, and a following credit of 200.00 gives 1,300.00.
                ' A row with any other flag shows zero in both columns and leaves the balance
                ' unchanged.
                If dr("DebitCredit") = "D" Then
                    TransAmount = dr("TransAmount")
                    Balance = Balance + TransAmount
                End If
                If dr("DebitCredit") = "C" Then
                    TransAmountC = dr("TransAmount")
                    Balance = Balance - TransAmountC
                End If
                Dim ChequeNo = ""
                ' Looks up bank records with the same voucher number. Only the first match
                ' supplies the cheque number, and no match leaves it blank.
                Dim dr1 As DataRow() = ds.Tables(1).Select("VoucherNo='" & dr("VoucherNo") & "'")
                If dr1.GetUpperBound(0) >= 0 Then
                    ChequeNo = dr1(0)("ChequeNumber")
                End If
                dr2 = ds2.Tables("GlTransactions").Rows.Add
                ' Report rows store dates as yyyy/MM/dd text, while the grid below shows
                ' dd/MMM/yyyy.
                dr2("TransDate") = Format(dr("TransDate"), "yyyy/MM/dd")
                dr2("PostedDate") = Format(dr("PostedDate"), "yyyy/MM/dd")
                dr2("VoucherNo") = dr("VoucherNo")
                dr2("TransSource") = dr("TransSource")
                dr2("Debits") = TransAmount
                dr2("Credits") = TransAmountC
                dr2("ChequeNo") = ChequeNo
                dr2("Balance") = Balance
                dgvBank.Rows.Add(Format(dr("TransDate"), "dd/MMM/yyyy"), Format(dr("PostedDate"), "dd/MMM/yyyy"), dr("VoucherNo"), _
                                 ChequeNo, dr("TransSource"), Format(TransAmount, "Standard"), Format(TransAmountC, "Standard"), _
                                 Format(Balance, "Standard"))
                ProgressBar1.Value = i
            End If
        Next
        ProgressBar1.Visible = False

        ' One header row for the report. CurrentYear receives the opening balance for the period,
        ' and PrevYear the closing balance after the last entry.
        dr2 = ds2.Tables("CompanyName").Rows.Add
        dr2("CoyName") = frmParent.CoyName
        dr2("OtherInfo") = "Bank  Transactions  with Bank Code  " & cmbBank.SelectedValue & "  between  " & dtpStartDate.Text _
        & "  and  " & dtpEndDate.Text
        dr2("Currency") = CurrencyCode
        dr2("CurrentYear") = Format(OpeningBalanceForPeriod, "Standard")
        dr2("PrevYear") = Format(Balance, "Standard")
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Computes the balance as of the start date: debit minus credit opening entries for the year,
    ''' plus movements from the year start up to the day before the start date. Only the first
    ''' matching opening row on each side is read.
    ''' </summary>
    Private Sub OpeningBalance(ByRef Balance, ByVal CurrencyCode)
        Dim PreviousYearDbT
        Dim PreviousYearCrT
        PreviousYearDbT = 0.0
        PreviousYearCrT = 0.0

        frmParent.Conn.Open()
        DBSelect("select * from GLTransactions where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & _
        "and AcctYear='" & SqlText(frmParent.AcctYear) & "' and AccountNumber='" & SqlText(AccountCode) & "' " & _
        "and CurrencyCode='" & SqlText(CurrencyCode) & "' and DebitCredit='D' and TransSource='Opening Balance'")
        If frmParent.display.Read = True Then
            PreviousYearDbT = frmParent.display.Item("TransAmount")
        End If
        frmParent.Conn.Close()
        frmParent.Conn.Open()
        DBSelect("select * from GLTransactions where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & _
        "and AcctYear='" & SqlText(frmParent.AcctYear) & "' and AccountNumber='" & SqlText(AccountCode) & "' " & _
        "and CurrencyCode='" & SqlText(CurrencyCode) & "' and DebitCredit='C' and TransSource='Opening Balance'")
        If frmParent.display.Read = True Then
            PreviousYearCrT = frmParent.display.Item("TransAmount")
        End If
        frmParent.Conn.Close()

        ' Movements are added only when the period starts after the year start. An opening debit
        ' of 10,000.00 with earlier debits of 2,000.00 and credits of 500.00 gives 11,500.00. The
        ' range ends one day before the start date, so start-date entries appear only in the main
        ' listing.
        If CDate(dtpStartDate.Text) > frmParent.StartYearDate Then
            Dim StartDate
            Dim EndDate
            StartDate = Format(CDate(frmParent.StartYearDate), "yyyy/MM/dd")
            EndDate = Format(DateAdd("d", -1, CDate(dtpStartDate.Text)), "yyyy/MM/dd")
            frmParent.Conn.Open()
            DBSelect("select * from GLTransactions where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & _
            "and AcctYear='" & SqlText(frmParent.AcctYear) & "' and AccountNumber='" & SqlText(AccountCode) & "' " & _
            "and TransSource<>'Opening Balance' and CurrencyCode='" & SqlText(CurrencyCode) & "' " & _
            "and TransDate>=" & ConvertDate(StartDate) & " and TransDate<=" & ConvertDate(EndDate) & "")
            Do While frmParent.display.Read = True
                ' Any flag other than D counts as a credit here, whereas the main loop handles
                ' only D and C.
                If frmParent.display.Item("DebitCredit") = "D" Then
                    PreviousYearDbT = PreviousYearDbT + frmParent.display.Item("TransAmount")
                Else
                    PreviousYearCrT = PreviousYearCrT + frmParent.display.Item("TransAmount")
                End If
            Loop
            frmParent.Conn.Close()
        End If
        Balance = PreviousYearDbT - PreviousYearCrT
        ' Three grid rows frame the opening figure: a blank row, then the start date in both date
        ' cells with the label and balance, then another blank row. None of them are added to the
        ' report dataset.
        dgvBank.Rows.Add("", "", "", "", "", "", "", "")
        dgvBank.Rows.Add(dtpStartDate.Text, dtpStartDate.Text, "", "", "", "Opening Balance", "", Format(Balance, "Standard"))
        dgvBank.Rows.Add("", "", "", "", "", "", "", "")
    End Sub

    Private Sub dgvBank_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBank.CellContentClick

    End Sub

    Private Sub dgvBank_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvBank.DoubleClick
        Try
            ' Blank and opening rows pass empty values. A failure from TransTypeCheck or a missing
            ' current row is shown as a message.
            TransTypeCheck(dgvBank.CurrentRow.Cells("clmSource").Value, dgvBank.CurrentRow.Cells("clmVoucherNo").Value)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The opening rows are added on every successful fetch, so the count is zero only before
        ' the first fetch or after a fetch that found no entries.
        If dgvBank.Rows.Count = 0 Then
            MsgBox("There are no Bank Transactions found in the grid", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' Closing the default instance first makes Show open a fresh report form rather than bring
        ' back an existing one.
        frmBankTransactionsRpt.Close()
        frmBankTransactionsRpt.Show()
    End Sub
End Class
