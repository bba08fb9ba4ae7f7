''' <summary>
''' Lists the general ledger accounts of one currency with their opening debit, credit, net balance
''' and exchange rate, lets the user edit them row by row, and posts them back as 'Opening Balance'
''' transactions. Load and a user currency choice both build an account query and pass it to
''' SearchGLAccount, which reads any existing opening-balance rows for each account. The currency
''' combo holds "Name = Code" strings, and both btnUpdate_Click and the currency handler split them
''' on "=" to get the code. Posting first runs CheckData, deletes the old opening-balance rows,
''' posts each non-zero amount, then commits the audit and GL transactions together.
''' </summary>
Public Class frmOpeningBalances

    ''' <summary>
    ''' Class-level loop counter shared by CheckData and btnUpdate_Click; these run one after the
    ''' other, so reusing it is harmless.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' The latest account query, set just before each call to SearchGLAccount.
    ''' </summary>
    Public PublicStrquery

    Private Sub frmOpeningBalances_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Per the labels, DBIndex is set to 1 before the global-files helper and to 2 before
            ' the company-files helpers, so each assignment has to stay ahead of its call.
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True

            'Set Database Name
            frmParent.DBIndex = 1
            'Open Global Files Connection
            Cx3()
            'Set Database Name
            frmParent.DBIndex = 2
            'Open Company Files Connection
            Cx()
            Cx2()


            'Define Query 
            PublicStrquery = "select AcctCode,AcctName,CurrencyCode from GLAccounts where CompanyCode='" & frmParent.CoyCode & "' " _
            & "and CurrencyCode='" & frmParent.BaseCurrencyCode & "' order by AcctCode ASC"
            'Populate DataGridView
            Call SearchGLAccount(PublicStrquery)

            'Populate Currency
            frmParent.Conn3.Open()
            ' Each item is "Description = EntryCode"; for example "US Dollar = USD" splits on "="
            ' into "US Dollar " and " USD", and trimming the second part gives "USD".
            Call DBSelect3("select * from Entries where CompanyCode='" & frmParent.CoyCode & "' and EntryType='Currency'")
            While frmParent.display3.Read = True
                cmbCurrency.Items.Add(frmParent.display3("Description") & " = " & frmParent.display3("EntryCode"))
            End While
            frmParent.Conn3.Close()
            ' Builds the same "Name = Code" text to preselect the base currency. Setting
            ' SelectedItem in code does not raise SelectionChangeCommitted, so the base-currency
            ' grid already loaded above is kept.
            cmbCurrency.SelectedItem = frmParent.BaseCurrencyName & " = " & frmParent.BaseCurrencyCode

        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' For each account returned by Strquery, looks up its opening-balance debit ('D') row and
    ''' credit ('C') row for the company, year and the account's own currency, using only the first
    ''' row of each. The rate comes from the credit row if one exists, otherwise from the debit row,
    ''' otherwise it stays 1. The net column is debit minus credit, so 500 and 200 give 300.00.
    ''' </summary>
    Private Sub SearchGLAccount(ByVal Strquery)

        'Populate General Ledger Accounts
        frmParent.Conn.Open()
        Call DBSelect(Strquery)
        ' Cleared here so a reload after a currency change replaces the rows rather than appending
        ' to them.
        dgvOpeningBalance.Rows.Clear()
        While frmParent.display.Read
            ' Defaults for an account with no opening-balance rows: zero debit and credit, and
            ' rate 1.
            Dim TrnDebit = 0
            Dim TrnCredit = 0
            Dim ExchangeRate = 1
            'Get Opening Balance
            frmParent.Conn2.Open()
            Call DBSelect2("Select * from GLTransactions where CompanyCode='" & frmParent.CoyCode & "' " _
            & "and AcctYear='" & frmParent.AcctYear & "' and AccountNumber='" & frmParent.display("AcctCode") & "' " _
            & "and CurrencyCode='" & frmParent.display("CurrencyCode") & "' and DebitCredit='D' and TransSource='Opening Balance'")
            If frmParent.display2.Read = True Then
                TrnDebit = frmParent.display2("TransAmount")
                ExchangeRate = frmParent.display2("ExchangeRate")
            End If
            frmParent.Conn2.Close()
            ' Conn2 is closed after the debit lookup and reopened so the credit lookup can run
            ' through the same reader.
            frmParent.Conn2.Open()
            Call DBSelect2("Select * from GLTransactions where CompanyCode='" & frmParent.CoyCode & "' " _
            & "and AcctYear='" & frmParent.AcctYear & "' and AccountNumber='" & frmParent.display("AcctCode") & "' " _
            & "and CurrencyCode='" & frmParent.display("CurrencyCode") & "' and DebitCredit='C' and TransSource='Opening Balance'")
            If frmParent.display2.Read = True Then
                TrnCredit = frmParent.display2("TransAmount")
                ExchangeRate = frmParent.display2("ExchangeRate")
            End If
            frmParent.Conn2.Close()
            ' Cells are added in column order: code, name, debit, credit, net, rate. "Standard"
            ' format gives two decimals and group separators, so 1234.5 becomes "1,234.50"; later
            ' checks parse these strings back with IsNumeric and CDbl.
            dgvOpeningBalance.Rows.Add(New Object() {frmParent.display("AcctCode"), _
            frmParent.display("AcctName"), Format(TrnDebit, "Standard"), Format(TrnCredit, "Standard"), _
            Format(TrnDebit - TrnCredit, "Standard"), Format(ExchangeRate, "Standard")})
        End While
        frmParent.Conn.Close()

    End Sub

    Private Sub dgvOpeningBalance_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvOpeningBalance.CellContentClick

    End Sub

    Private Sub dgvOpeningBalance_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvOpeningBalance.DataError
        ' Matches the exact exception text. A value that is missing from the combo column's list
        ' is added to the list so the cell can show it, and the exception is suppressed; any other
        ' data error is shown to the user.
        If e.Exception.Message = "DataGridViewComboBoxCell value is not valid." Then
            Dim value = dgvOpeningBalance.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If Not CType(dgvOpeningBalance.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Contains(value) Then
                CType(dgvOpeningBalance.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Add(value)
                e.ThrowException = False
            End If
        Else
            MsgBox(e.Exception.Message, vbInformation, "Data Input Error")
        End If
    End Sub

    ''' <summary>
    ''' Runs as the user leaves a row and works on CurrentRow. EndEdit commits the pending edit so
    ''' the checks below see the typed value. Blank cells get defaults (0 for amounts, 1 for the
    ''' rate). Checks then run in order: debit, credit, rate, rate above zero. On the first failure
    ''' the cell is cleared, the message is shown, ErrorText is set and the row change is cancelled.
    ''' </summary>
    Private Sub dgvOpeningBalance_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvOpeningBalance.RowValidating
        Try
            dgvOpeningBalance.EndEdit()

            If dgvOpeningBalance.CurrentRow.Cells("clmDebit").Value = Nothing Then
                dgvOpeningBalance.CurrentRow.Cells("clmDebit").Value = 0
            End If
            If dgvOpeningBalance.CurrentRow.Cells("clmCredit").Value = Nothing Then
                dgvOpeningBalance.CurrentRow.Cells("clmCredit").Value = 0
            End If
            If dgvOpeningBalance.CurrentRow.Cells("clmTotal").Value = Nothing Then
                dgvOpeningBalance.CurrentRow.Cells("clmTotal").Value = 0
            End If
            If dgvOpeningBalance.CurrentRow.Cells("clmExchangeRate").Value = Nothing Then
                dgvOpeningBalance.CurrentRow.Cells("clmExchangeRate").Value = 1
            End If

            If Not IsNumeric(dgvOpeningBalance.CurrentRow.Cells("clmDebit").Value) Then
                dgvOpeningBalance.CurrentRow.Cells("clmDebit").Value = ""
                MsgBox("Debit Balance must be Numeric")
                dgvOpeningBalance.CurrentRow.Cells("clmDebit").ErrorText = "Debit Balance must be Numeric"
                e.Cancel = True
                Exit Sub
            End If

            If Not IsNumeric(dgvOpeningBalance.CurrentRow.Cells("clmCredit").Value) Then
                dgvOpeningBalance.CurrentRow.Cells("clmCredit").Value = ""
                MsgBox("Credit Balance must be Numeric")
                dgvOpeningBalance.CurrentRow.Cells("clmCredit").ErrorText = "Credit Balance must be Numeric"
                e.Cancel = True
                Exit Sub
            End If

            If Not IsNumeric(dgvOpeningBalance.CurrentRow.Cells("clmExchangeRate").Value) Then
                dgvOpeningBalance.CurrentRow.Cells("clmExchangeRate").Value = ""
                MsgBox("Exchange Rate must be Numeric")
                dgvOpeningBalance.CurrentRow.Cells("clmExchangeRate").ErrorText = "Exchange Rate must be Numeric"
                e.Cancel = True
                Exit Sub
            End If

            ' A rate of 0 or -1.5 is rejected here, because posting multiplies or divides by it in
            ' foreign currency.
            If CDbl(dgvOpeningBalance.CurrentRow.Cells("clmExchangeRate").Value) <= 0 Then
                dgvOpeningBalance.CurrentRow.Cells("clmExchangeRate").Value = ""
                MsgBox("Exchange Rate must not be less than or equal to zero")
                dgvOpeningBalance.CurrentRow.Cells("clmExchangeRate").ErrorText = "Exchange Rate must not be less than or equal to zero"
                e.Cancel = True
                Exit Sub
            End If

            ' ErrorText is cleared only after every check has passed, so marks left by earlier
            ' failed attempts disappear together.
            dgvOpeningBalance.CurrentRow.Cells("clmDebit").ErrorText = ""
            dgvOpeningBalance.CurrentRow.Cells("clmCredit").ErrorText = ""
            dgvOpeningBalance.CurrentRow.Cells("clmExchangeRate").ErrorText = ""

            'Recalculate Total
            dgvOpeningBalance.CurrentRow.Cells("clmTotal").Value = CDbl(dgvOpeningBalance.CurrentRow.Cells("clmDebit").Value) - CDbl(dgvOpeningBalance.CurrentRow.Cells("clmCredit").Value)


            'Format
            dgvOpeningBalance.CurrentRow.Cells("clmDebit").Value = Format(dgvOpeningBalance.CurrentRow.Cells("clmDebit").Value, "Standard")
            ' Formatting comes last because the total above is computed from the unformatted
            ' values. For example, "1500" and "250.5" give 1249.5, which is then shown as
            ' "1,249.50".
            dgvOpeningBalance.CurrentRow.Cells("clmCredit").Value = Format(dgvOpeningBalance.CurrentRow.Cells("clmCredit").Value, "Standard")
            dgvOpeningBalance.CurrentRow.Cells("clmTotal").Value = Format(dgvOpeningBalance.CurrentRow.Cells("clmTotal").Value, "Standard")
            dgvOpeningBalance.CurrentRow.Cells("clmExchangeRate").Value = Format(dgvOpeningBalance.CurrentRow.Cells("clmExchangeRate").Value, "Standard")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Caller passes ErrorInd as "" and it is set to "Y" on the first problem, followed by an
    ''' immediate exit. Every row must have numeric debit, credit and rate values and a rate above
    ''' zero. The debit and credit sums must then match after rounding to two decimals, so 100.004
    ''' against 100.001 passes because both round to 100.00.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        Dim Debit = 0.0
        Dim Credit = 0.0
        For i = 0 To dgvOpeningBalance.Rows.Count - 1
            If Not IsNumeric(dgvOpeningBalance.Rows(i).Cells("clmDebit").Value) Then
                MsgBox("Debit Balance on Row-> " & i + 1 & " must be numeric", vbInformation, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If Not IsNumeric(dgvOpeningBalance.Rows(i).Cells("clmCredit").Value) Then
                MsgBox("Credit Balance on Row-> " & i + 1 & " must be numeric", vbInformation, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If Not IsNumeric(dgvOpeningBalance.Rows(i).Cells("clmExchangeRate").Value) Then
                MsgBox("Exchange Rate on Row-> " & i + 1 & " must be numeric", vbInformation, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If CDbl(dgvOpeningBalance.Rows(i).Cells("clmExchangeRate").Value) <= 0 Then
                MsgBox("Exchange Rate on Row-> " & i + 1 & " must not be less than or equal to zero", vbInformation, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            'Assign Debits and Credits
            Debit += CDbl(dgvOpeningBalance.Rows(i).Cells("clmDebit").Value)
            Credit += CDbl(dgvOpeningBalance.Rows(i).Cells("clmCredit").Value)
        Next
        If Math.Round(Debit, 2) <> Math.Round(Credit, 2) Then
            MsgBox("Total Debit Balance=" & Format(Debit, "Standard") & " and Total Credit Balance=" & Format(Credit, "Standard") & ". Total Debit Balance must be equal to Total Credit Balance", vbInformation, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        Else

        End If

    End Sub

    ''' <summary>
    ''' Order matters here. The audit connection and AudTx are opened on database 1 and the GL
    ''' posting connection and GLTx on database 2. CheckData then runs before anything is deleted.
    ''' Both transactions are committed only after every posting and the audit record have
    ''' succeeded. Early failures call RollbackOpen, and exceptions roll back both transactions.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Try
            'Set Database Name
            frmParent.DBIndex = 1
            'Open Audit file on global database
            AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            Call DBAudTransactions()
            'Set Database Name
            frmParent.DBIndex = 2
            GLPostCx()
            frmParent.GLPostConn.Open()
            frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
            Call DBGLPostTransactions()


            'Read GLPost Installation Params Record
            Call GLSelectCx()

            'Check Data
            Dim ErrorInd = ""
            CheckData(ErrorInd)
            If ErrorInd = "Y" Then
                RollbackOpen() : Exit Sub
            End If
            ' Takes the code after "=" from the selected combo text, the same way as
            ' cmbCurrency_SelectionChangeCommitted.
            Dim varAcct() = CStr(cmbCurrency.SelectedItem).Split("=")
            Dim Currency = Trim(varAcct(1).ToString)

            'Delete Transactions
            If Currency = frmParent.BaseCurrencyCode Then
                ' For the base currency, deletes every base-currency opening balance for the
                ' company and year. For another currency, the loop deletes opening balances only
                ' for the accounts shown in the grid, whatever their currency.
                Call DBGLPostTransQuery("delete from GLTransactions where CompanyCode='" & frmParent.CoyCode & "' " _
                & "and AcctYear='" & frmParent.AcctYear & "' and TransSource='Opening Balance' " _
                & "and CurrencyCode='" & frmParent.BaseCurrencyCode & "'")
            Else
                For i = 0 To dgvOpeningBalance.Rows.Count - 1
                    Call DBGLPostTransQuery("delete from GLTransactions where CompanyCode='" & frmParent.CoyCode & "' " _
                    & "and AcctYear='" & frmParent.AcctYear & "' and TransSource='Opening Balance' " _
                    & "and AccountNumber='" & dgvOpeningBalance.Rows(i).Cells("clmAccountCode").Value & "'")
                Next
            End If
            'Post Opening Balances
            ProgressBar1.Maximum = dgvOpeningBalance.Rows.Count
            For i = 0 To dgvOpeningBalance.Rows.Count - 1
                ' Base-currency postings always use rate 1 and ignore the grid's rate column.
                ' Otherwise the rate comes from the formatted cell text, which is converted
                ' implicitly to Double.
                Dim ExchangeRate = 1.0
                If Currency <> frmParent.BaseCurrencyCode Then
                    ExchangeRate = dgvOpeningBalance.Rows(i).Cells("clmExchangeRate").Value
                End If
                Dim Message = ""

                ' Zero amounts are not posted, so an account with 0 debit and 0 credit gets no row
                ' and shows zeros on the next load.
                If CDbl(dgvOpeningBalance.Rows(i).Cells("clmDebit").Value) <> 0 Then
                    'DEBIT
                    Message = ""
                    ' Posted under the start-of-year date with source 'Opening Balance', which is
                    ' the value that SearchGLAccount and the deletes above filter on.
                    Call GLDebitCredit(frmParent.CoyCode, frmParent.AcctYear, dgvOpeningBalance.Rows(i).Cells("clmAccountCode").Value, _
                    dgvOpeningBalance.Rows(i).Cells("clmAccountCode").Value, "0", "", _
                    CDbl(dgvOpeningBalance.Rows(i).Cells("clmDebit").Value), frmParent.StartYearDate, _
                    "D", "Opening Balance", "Opening Balance", Currency, ExchangeRate, Message, ErrorInd, Format(Now, "dd/MMM/yyyy"))
                    ' ErrorInd and Message are read after each call as its failure signal; one
                    ' failed posting abandons the whole run.
                    If ErrorInd = "Y" Then
                        MsgBox(Message, vbInformation, Me.Text)
                        RollbackOpen() : Exit Sub
                    End If
                End If
                If CDbl(dgvOpeningBalance.Rows(i).Cells("clmCredit").Value) <> 0 Then
                    'CREDIT
                    Message = ""
                    Call GLDebitCredit(frmParent.CoyCode, frmParent.AcctYear, dgvOpeningBalance.Rows(i).Cells("clmAccountCode").Value, _
                    dgvOpeningBalance.Rows(i).Cells("clmAccountCode").Value, "1", "", _
                    CDbl(dgvOpeningBalance.Rows(i).Cells("clmCredit").Value), frmParent.StartYearDate, _
                    "C", "Opening Balance", "Opening Balance", Currency, ExchangeRate, Message, ErrorInd, Format(Now, "dd/MMM/yyyy"))
                    If ErrorInd = "Y" Then
                        MsgBox(Message, vbInformation, Me.Text)
                        RollbackOpen() : Exit Sub
                    End If
                End If
                ' ProgressBar1.Maximum was set to the row count before the loop.
                ProgressBar1.Value = i
            Next
            ProgressBar1.Visible = False 'remove progress bar
            ' The audit record is written inside AudTx, so it commits or rolls back together with
            ' the postings.
            Call AuditTransaction("GL Opening Balances", "GL Opening Balances", "Updated GL Opening Balances")
            'Commit Transaction
            frmParent.AudTx.Commit()
            frmParent.GLTx.Commit()
            'Close Connection
            frmParent.AudConn.Close()
            frmParent.GLPostConn.Close()
            MsgBox("Account Balances Updated Successfully", vbInformation, Me.Text)

        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, Me.Text)
            Try
                ' Both transactions are rolled back inside their own Try, so a rollback error is
                ' reported rather than raised from the handler.
                frmParent.AudTx.Rollback()
                frmParent.GLTx.Rollback()
            Catch ex2 As Exception
                MsgBox(ex2.Message, vbInformation, Me.Text)
            End Try
        End Try
    End Sub

    Private Sub cmbCurrency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Fires only on a user choice. It reloads the grid with the accounts of the chosen currency. A
    ''' non-base currency with at least one account shows the rate column and widens the form and
    ''' grid by 100 pixels. The base currency hides the column and restores the narrower size. A
    ''' non-base currency with no accounts leaves the column and size as they were.
    ''' </summary>
    Private Sub cmbCurrency_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectionChangeCommitted
        Try
            Dim varAcct() = CStr(cmbCurrency.SelectedItem).Split("=")
            Dim Currency = Trim(varAcct(1).ToString)
            'Set Database Name
            frmParent.DBIndex = 2
            'Open Company Files Connection
            Cx()
            'Define Query 
            PublicStrquery = "select AcctCode,AcctName,CurrencyCode from GLAccounts where CompanyCode='" & frmParent.CoyCode & "' " _
            & "and CurrencyCode='" & Currency & "' order by AcctCode ASC"
            'Populate DataGridView
            Call SearchGLAccount(PublicStrquery)
            If Currency <> frmParent.BaseCurrencyCode Then
                If dgvOpeningBalance.Rows.Count > 0 Then
                    dgvOpeningBalance.Columns("clmExchangeRate").Visible = True
                    Me.Size = New Size(915, 551)
                    dgvOpeningBalance.Size = New Size(885, 402)
                End If
            Else
                dgvOpeningBalance.Columns("clmExchangeRate").Visible = False
                Me.Size = New Size(815, 551)
                dgvOpeningBalance.Size = New Size(785, 402)
            End If


        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, Me.Text)
        End Try
    End Sub
End Class
