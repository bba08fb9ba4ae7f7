' Windows Forms screen for entering, viewing, changing and deleting journal vouchers. A voucher is
' a header (currency, exchange rate, date, description) plus a grid of GL account lines, each with
' a debit or a credit amount. Load prepares the currency list and a new voucher number.
' RetrieveData then reads one stored header row (SerialNo 0) and its item rows, and keeps a
' snapshot that ModifyCheck compares against. The VarAction field holds the mode that the toolbar
' and ManageData act on: "ADD" for an unknown number, "DELETE" for a loaded record, and "MODIFY"
' once a save finds changes. ManageData does its validation, deletes, inserts, postings and audit
' write inside three open transactions, then commits them all or rolls them back.
Imports MultiPurpose.FormDesign
Imports MultiPurpose.DBCONN
Imports MultiPurpose.AutoVoucherNo
Imports MultiPurpose.LoadDataSets
Imports MultiPurpose.AutoAddCodes
Imports MultiPurpose.PostVouchers
Imports MultiPurpose.InitialisePostings


Public Class frmJournalVoucher

    ''' <summary>
    ''' i is the loop index shared by every grid loop in the form; it is declared As Object, so each
    ''' loop runs late-bound.
    ''' </summary>
    Dim MyLen As Integer, i, MyPos As Object
    ''' <summary>
    ''' VarAction is "" (nothing loaded or no right), "ADD" (number not on file), "DELETE" (stored
    ''' record shown) or "MODIFY" (set by Save when ModifyCheck finds a change); the Old fields hold
    ''' the header as loaded, for ModifyCheck.
    ''' </summary>
    Public VarAction, CurrencyOld, ExchangeRateOld, DateOld As Object
    ''' <summary>
    ''' When VoucherNo is non-empty at load, that voucher is opened and ExtVoucherNumber becomes
    ''' "Y", which makes the form read-only and stops LostFocus from reloading; Prefix is filled by
    ''' NextNumber and passed back to ValidateVoucherNumber.
    ''' </summary>
    Public Prefix, VoucherNo, ExtVoucherNumber, Authorise, PreparedBy, DescOld As Object
    ''' <summary>
    ''' These four lists hold the stored item rows in grid order, index for index, so ModifyCheck
    ''' can compare grid row i with element i; they are emptied by ClearOldControls before each
    ''' reload.
    ''' </summary>
    Public ArrSN As New ArrayList
    Public ArrGlAccount As New ArrayList
    Public ArrDebitAmount As New ArrayList
    Public ArrCreditAmount As New ArrayList

    ''' <summary>
    ''' The order matters: the currency list must be bound before LoadList reads its selected value,
    ''' and NextNumber runs before any retrieval so a fresh number shows unless an external or audit
    ''' voucher number replaces it.
    ''' </summary>
    Private Sub frmJournalVoucher_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ds As DataSet
        Dim SqlStr

        Try
            ' A base currency is needed because LoadList and ClearControls both compare or reset
            ' the currency against it.
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("No Base Currency Selected, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
            End If

            'Decorating Form control
            formProperties(Me)
            DoubleBuffered = True

            tbrButtons.ImageList = frmParent.ImageList1

            'Loading forms
            VarAction = ""
            ' Add mode depends only on the data-entry right; without it VarAction stays empty.
            If frmParent.GLTrJvDAT = 1 Then VarAction = "ADD"
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            ' The label text is converted implicitly to a Date, so it must parse under the current
            ' culture.
            dtpDate.Value = frmParent.lblSysDate.Text

            'load Currency
            SqlStr = " 01" & "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " _
                            & "and EntryType='Currency' order by Description"
            ds = Nothing
            ' ds is reset and LoadDataset is relied on to return the filled DataSet through it,
            ' since Tables(0) is read straight after.
            LoadDataset(SqlStr, ds, "", "M")
            cmbCurrency.DataSource = ds.Tables(0)
            cmbCurrency.DisplayMember = "Description"
            cmbCurrency.ValueMember = "EntryCode"
            ' Selecting the base currency here means LoadList below sets the exchange rate to 1
            ' and loads the base-currency accounts.
            cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode

            'loadList of gl accounts
            LoadList()

            'initialise exchange rate and comboBoxes
            txtExchangeRate.Text = Format(1, "Standard")

            ' NextNumber is relied on to fill the voucher number box and Prefix; a later
            ' RetrieveData on this number finds no rows and so sets "ADD".
            NextNumber("LastJVNumber", "JVPrefix", txtVoucherNumber.Text, Prefix)
            'Retrieving Data
            ExtVoucherNumber = ""
            If VoucherNo <> "" Then
                txtVoucherNumber.Text = VoucherNo
                ' VoucherNo is cleared once used so a later load of this form does not reopen the
                ' same voucher.
                VoucherNo = ""
                ExtVoucherNumber = "Y"
                RetrieveData()
            ElseIf frmAuditing.AudVoucherNumber <> "" Then
                ' The audit number is not cleared here; RetrieveData clears it after choosing the
                ' temporary table.
                txtVoucherNumber.Text = frmAuditing.AudVoucherNumber
                ExtVoucherNumber = "Y"
                RetrieveData()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub LoadList()
        ' Rate is 1 for the base currency and 0 otherwise, so CheckData rejects a foreign-currency
        ' voucher until a rate is typed; RetrieveData sets the stored rate after calling this.
        If cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode Then
            txtExchangeRate.Text = 1
        Else
            txtExchangeRate.Text = 0
        End If
        ' The account column is unbound first so that it rebinds to the table GLAccounts rebuilds
        ' for the chosen currency.
        clmGlAccount.DataSource = Nothing
        LoadDataSets.GLAccounts(cmbCurrency.SelectedValue, "Load", "", "Y")
        clmGlAccount.DataSource = frmParent.GLDs.Tables(0)
        clmGlAccount.DisplayMember = "AcctName"
        clmGlAccount.ValueMember = "AcctCode"
    End Sub

    ''' <summary>
    ''' Rows come ordered by SerialNo, so the header row (0) sets the currency and reloads the
    ''' account list before any item row is added; item accounts must be in that list or the grid
    ''' raises DataError.
    ''' </summary>
    Private Sub RetrieveData()
        Dim VarSqlStr
        Dim DebitAmount, CreditAmount

        ' Retrieving Journal Voucher record details from database
        VarSqlStr = "select * from JournalVoucher where CompanyCode='" & frmParent.CoyCode & "' " _
                        & "and AcctYear='" & frmParent.AcctYear & "' " _
                        & "and VoucherNumber='" & txtVoucherNumber.Text.Replace("'", "''") & "' order by SerialNo asc"
        'If Auditing selected data
        If frmAuditing.AudVoucherNumber <> "" Then
            ' The audit number is used once; the next retrieval reads the live JournalVoucher
            ' table again, with DBIndex 2.
            frmAuditing.AudVoucherNumber = ""
            frmParent.DBIndex = 1
            VarSqlStr = "select * from TempJournalVoucher where CompanyCode='" & frmParent.CoyCode & "' " _
                    & "and AcctYear='" & frmAuditing.AudYear & "' and OpDate=" & ConvertDate(frmAuditing.AudDate) & " " _
                    & "and VoucherNumber='" & txtVoucherNumber.Text.Replace("'", "''") & "' order by SerialNo asc"
        Else
            frmParent.DBIndex = 2
        End If
        Cx()
        frmParent.Conn.Open()
        DBSelect(VarSqlStr)

        ' No rows means the number is new: the grid is left empty and add mode is set only for
        ' users with the data-entry right.
        If frmParent.display.HasRows = False Then
            frmParent.Conn.Close()
            If frmParent.GLTrJvDAT = 1 Then VarAction = "ADD"
        Else
            ' A stored voucher without the enquiry right is not shown, and VarAction keeps its
            ' cleared value.
            If frmParent.GLTrJvENQ <> 1 Then
                frmParent.Conn.Close()
                MsgBox("User not authorised to do Journal Voucher Enquiry", MsgBoxStyle.Information, Me.Text)
            Else
                ' "DELETE" marks a loaded record; Delete acts on it directly, and Save turns it
                ' into "MODIFY" only if ModifyCheck finds a change.
                If frmParent.GLTrJvMOD = 1 Then VarAction = "DELETE"
                txtTotalDebits.Text = 0
                txtTotalCredits.Text = 0
                While frmParent.display.Read
                    ' SerialNo 0 is the header row; all other serial numbers are item lines.
                    If frmParent.display("SerialNo") = 0 Then
                        Authorise = frmParent.display("Authorise")
                        PreparedBy = frmParent.display("PreparedBy")
                        cmbCurrency.SelectedValue = frmParent.display("CurrencyCode")
                        LoadList()
                        txtExchangeRate.Text = Format(frmParent.display("ExchangeRate"), "Standard")
                        dtpDate.Value = frmParent.display("TransDate")
                        txtDesc.Text = frmParent.display("Description")
                    Else
                        DebitAmount = 0.0
                        CreditAmount = 0.0
                        If frmParent.display("DebitCredit") = "D" Then
                            ' Format returns text, e.g. an ItemAmount of 1250 gives "1,250.00";
                            ' the other column stays 0.0.
                            DebitAmount = Format(frmParent.display("ItemAmount"), "Standard")
                        End If
                        If frmParent.display("DebitCredit") = "C" Then
                            CreditAmount = Format(frmParent.display("ItemAmount"), "Standard")
                        End If

                        ' Next row of Items list displayed
                        dgvJV.Rows.Add(frmParent.display("SerialNo"), frmParent.display("ItemGlAccount"), DebitAmount, CreditAmount)
                        ' Running totals add the formatted text numerically, e.g. debits 100 and
                        ' 250.5 give 350.5, which is shown as "350.50" once the loop ends.
                        txtTotalDebits.Text = CDbl(txtTotalDebits.Text) + DebitAmount
                        txtTotalCredits.Text = CDbl(txtTotalCredits.Text) + CreditAmount

                        ' The below arraylists are used to check whether any changes were made to the record 
                        ' in ModifyCheck routine
                        ArrSN.Add(frmParent.display("SerialNo"))
                        ArrGlAccount.Add(frmParent.display("ItemGlAccount"))
                        ArrDebitAmount.Add(DebitAmount)
                        ArrCreditAmount.Add(CreditAmount)
                    End If
                End While

                frmParent.Conn.Close()
                txtTotalDebits.Text = Format(txtTotalDebits.Text, "standard")
                txtTotalCredits.Text = Format(txtTotalCredits.Text, "standard")

                ' An externally opened voucher is view-only, so no snapshot is taken; otherwise
                ' the header as loaded is kept for ModifyCheck.
                If ExtVoucherNumber <> "" Then
                    DisableControls()
                Else
                    ' This data is used to check if any changes were made to the original record
                    ' while changing the record under modification
                    CurrencyOld = cmbCurrency.SelectedValue
                    ExchangeRateOld = txtExchangeRate.Text
                    DateOld = dtpDate.Text
                    DescOld = txtDesc.Text
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Disabling the whole toolbar removes Save, Delete, Print, New and Close together, and the
    ''' lookup button is hidden too.
    ''' </summary>
    Private Sub DisableControls()
        txtVoucherNumber.Enabled = False
        tbrButtons.Enabled = False
        btnLookup.Visible = False
    End Sub

    Private Sub EnableControls()
        ' Re-enables the number box and toolbar; btnLookup's visibility is not restored here.
        txtVoucherNumber.Enabled = True
        tbrButtons.Enabled = True
    End Sub

    Private Sub txtVoucherNumber_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVoucherNumber.LostFocus
        Try
            ' Skipped for a form opened on a given voucher and for a blank number; otherwise
            ' leaving the box loads whatever number was typed.
            If ExtVoucherNumber <> "" Then Exit Sub
            If txtVoucherNumber.Text = "" Then Exit Sub
            ' Clearing first empties the grid and the comparison lists so the reload does not add
            ' rows to the old ones.
            ClearControls()
            RetrieveData()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtVoucherNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVoucherNumber.TextChanged

    End Sub

    ''' <summary>
    ''' Resets to a blank base-currency voucher but leaves the voucher number and VarAction empty,
    ''' so a RetrieveData call is what sets the mode again.
    ''' </summary>
    Private Sub ClearControls()
        VarAction = ""
        cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode
        txtExchangeRate.Text = Format(1, "Standard")
        txtTotalDebits.Text = 0
        txtTotalCredits.Text = 0
        dtpDate.Value = frmParent.lblSysDate.Text
        txtDesc.Text = ""
        Authorise = ""
        PreparedBy = ""

        ' LoadList runs after the currency reset so the account list and exchange rate follow the
        ' base currency.
        LoadList()
        ClearOldControls()
        dgvJV.Rows.Clear()
    End Sub

    ''' <summary>
    ''' The snapshot is set to the blank form's values, so an untouched cleared form shows no
    ''' changes to ModifyCheck.
    ''' </summary>
    Private Sub ClearOldControls()
        DescOld = ""
        DateOld = frmParent.lblSysDate.Text
        CurrencyOld = frmParent.BaseCurrencyCode
        ExchangeRateOld = Format(1, "Standard")

        ArrSN.Clear()
        ArrGlAccount.Clear()
        ArrDebitAmount.Clear()
        ArrCreditAmount.Clear()
    End Sub

    ''' <summary>
    ''' Stops at the first failed rule with one message; ErrorInd is only ever set to "Y" here, so
    ''' the caller must clear it before the call.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd As Object)
        Dim ErrMsg As String

        If txtVoucherNumber.Text = "" Then
            MsgBox("Journal Voucher Number cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        
        ' A future date is reset to Now so the user can retry at once.
        If dtpDate.Value > Now Then
            MsgBox("Journal Voucher Date cannot be greater than Today")
            dtpDate.Value = Now
            ErrorInd = "Y"
            Exit Sub
        End If

        ErrMsg = ""
        ' GetPeriodNo is relied on to set ErrorInd and ErrMsg when the date is not within an open
        ' period of the accounting year.
        GetPeriodNo(frmParent.AcctYear, dtpDate.Text, "0", ErrMsg, ErrorInd)
        If ErrorInd = "Y" Then
            MsgBox(ErrMsg, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ' The displayed totals must match exactly, e.g. 500.00 against 499.99 is rejected.
        If CDbl(txtTotalDebits.Text) <> CDbl(txtTotalCredits.Text) Then
            MsgBox("Total Debits must be equal to Total Credits", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If cmbCurrency.SelectedValue = "" Then
            MsgBox("Currency cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If txtExchangeRate.Text = 0 Then
            MsgBox("Exchange Rate cannot be zero", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If txtDesc.Text = "" Then
            MsgBox("Voucher Description cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        ' The grid keeps a trailing new-entry row, so Count - 2 is the last real row and a count
        ' of 1 means no items.
        If dgvJV.Rows.Count - 2 < 0 Then
            MsgBox("There must be at least one item for Journal Voucher", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        For i = 0 To dgvJV.Rows.Count - 2

            If Not IsNumeric(dgvJV.Rows(i).Cells("clmDebit").Value) Then
                MsgBox("Item Debit Amount on Row-> " & i + 1 & " must be numeric", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit For
            End If

            If Not IsNumeric(dgvJV.Rows(i).Cells("clmCredit").Value) Then
                MsgBox("Item Credit Amount on Row-> " & i + 1 & " must be numeric", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit For
            End If

            ' Each row must carry exactly one positive side: both zero here, both positive below.
            If dgvJV.Rows(i).Cells("clmDebit").Value = 0 And dgvJV.Rows(i).Cells("clmCredit").Value = 0 Then
                MsgBox("Both Debit and Credit Amount on Row-> " & i + 1 & " must not be zero", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit For
            End If

            If dgvJV.Rows(i).Cells("clmDebit").Value > 0 And dgvJV.Rows(i).Cells("clmCredit").Value > 0 Then
                MsgBox("Debit and Credit Amount cannot both be greater than zero", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit For
            End If

            If dgvJV.Rows(i).Cells("clmGlAccount").Value = "" Then
                MsgBox("GL Account on Row-> " & i + 1 & " must not be blank", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit For
            End If

        Next

    End Sub

    ''' <summary>
    ''' Writes the header row with SerialNo 0. Authorise is filled with the current user only when
    ''' no separate authorisation is required; with it, a modified voucher keeps the Authorise it had.
    ''' PreparedBy is always the current user.
    ''' </summary>
    Private Sub AddData()
        Dim UpdID

        UpdID = ""

        If frmParent.AuthJournalVoucher <> 1 Then UpdID = frmParent.UID
        If frmParent.AuthJournalVoucher = 1 And VarAction = "MODIFY" Then UpdID = Authorise & ""

        ' The header is written with SerialNo 0, which is how RetrieveData tells it apart; the
        ' rate goes through CDbl so "1.00" is stored as 1, and the date uses the picker's custom
        ' format text.
        DBGLPostTransQuery("insert into JournalVoucher(CompanyCode,AcctYear,VoucherNumber,SerialNo," _
         & "CurrencyCode,ExchangeRate, Description,TransDate,Authorise,PreparedBy) " _
         & "values('" & frmParent.CoyCode & "','" & frmParent.AcctYear & "', " _
         & "'" & txtVoucherNumber.Text.Replace("'", "''") & "','0','" & SqlText(cmbCurrency.SelectedValue) & "','" & CDbl(txtExchangeRate.Text) & "', " _
         & "'" & txtDesc.Text.Replace("'", "''") & "','" & dtpDate.Text & "', " _
         & "'" & UpdID & "','" & frmParent.UID & "')")

        ' Items go into the same transaction as the header, so they share one commit or rollback.
        AddItems()

    End Sub

    ''' <summary>
    ''' Each real grid row becomes one row with a D or C flag and a positive amount, e.g. debit
    ''' "250.00" and credit "0.00" give D with 250; SerialNo comes from clmSN, which
    ''' CalculateItemTotal numbers 1 to n.
    ''' </summary>
    Private Sub AddItems()
        Dim CreditDebit, ItemAmount

        For i = 0 To dgvJV.Rows.Count - 2
            ItemAmount = 0
            CreditDebit = ""
            If CDbl(dgvJV.Rows(i).Cells("clmDebit").Value) > 0 Then
                ItemAmount = CDbl(dgvJV.Rows(i).Cells("clmDebit").Value)
                CreditDebit = "D"
            End If

            ' CheckData has already refused rows with both sides positive, so at most one of these
            ' branches sets the amount.
            If CDbl(dgvJV.Rows(i).Cells("clmCredit").Value) > 0 Then
                ItemAmount = CDbl(dgvJV.Rows(i).Cells("clmCredit").Value)
                CreditDebit = "C"
            End If

            DBGLPostTransQuery("insert into JournalVoucher(CompanyCode,AcctYear,VoucherNumber,SerialNo," _
             & "ItemGlAccount, DebitCredit,ItemAmount) " _
             & "values('" & frmParent.CoyCode & "','" & frmParent.AcctYear & "', " _
             & "'" & txtVoucherNumber.Text.Replace("'", "''") & "','" & SqlText(dgvJV.Rows(i).Cells("clmSN").Value) & "', " _
             & "'" & SqlText(dgvJV.Rows(i).Cells("clmGlAccount").Value) & "','" & CreditDebit & "','" & ItemAmount & "')")
        Next
    End Sub

    ''' <summary>
    ''' Convert.ToString turns Nothing into "" and each quote is doubled so the value fits inside a
    ''' quoted SQL literal.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Removes the header and all item rows of the voucher in the current year together; a modify
    ''' runs this first and AddData then writes the rows again.
    ''' </summary>
    Private Sub DeleteData()
        ' Delete transactions by Voucher Type
        DBGLPostTransQuery("delete from JournalVoucher where CompanyCode='" & frmParent.CoyCode & "' " _
                     & "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & txtVoucherNumber.Text.Replace("'", "''") & "'")
    End Sub

    Private Sub dgvJV_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvJV.CellContentClick
    End Sub

    ' For handling error generated by the newly added values over the combobox
    Private Sub dgvJV_DataError(ByVal sender As Object, _
ByVal e As DataGridViewDataErrorEventArgs) Handles dgvJV.DataError
        Dim CBOld
        ' An account code missing from the list (for example, from a stored voucher) is added to
        ' an unbound column's items, so the row can display instead of raising the error; for a
        ' bound column the error is only passed over.
        If e.Exception.Message = "DataGridViewComboBoxCell value is not valid." Then
            CBOld = dgvJV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If Not (CType(dgvJV.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Contains(CBOld)) Then
                If CType(dgvJV.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).DataSource Is Nothing Then CType(dgvJV.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Add(CBOld)
                e.ThrowException = False
            End If
        Else
            ' Any other grid data error is shown in a message box; e.ThrowException is left
            ' unchanged for it.
            MsgBox(e.Exception.Message, MsgBoxStyle.Information, "Data Input Error")
        End If
    End Sub

    ' For addition of new account at the same time on the comboBox
    Private Sub dgvJV_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles dgvJV.EditingControlShowing
        Dim comboBox As ComboBox

        ' Column 1 is the GL account column (second in RetrieveData's Rows.Add order). The grid
        ' can reuse one editing ComboBox, so the handler is removed before it is added to keep it
        ' from being attached twice.
        If dgvJV.CurrentCell.ColumnIndex = 1 Then
            comboBox = TryCast(e.Control, ComboBox)
            If comboBox IsNot Nothing Then
                RemoveHandler comboBox.SelectionChangeCommitted, _
                   AddressOf clmGLAccount_SelectionChangeCommitted
                AddHandler comboBox.SelectionChangeCommitted, _
                   AddressOf clmGLAccount_SelectionChangeCommitted
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picking the "New" entry opens AutoAddCodes.GLAccounts to create an account; on success the
    ''' column and the editing box are rebound to the refreshed GLDs and the returned code is
    ''' selected.
    ''' </summary>
    Private Sub clmGLAccount_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)
        Dim ComboBox As ComboBox
        Dim ErrMsg
        If dgvJV.CurrentCell.ColumnIndex = 1 Then

            ComboBox = TryCast(sender, ComboBox)
            If ComboBox Is Nothing Then Exit Sub

            If ComboBox.SelectedValue <> "" Then
                If ComboBox.SelectedValue = "New" Then
                    ErrMsg = ""
                    AutoAddCodes.GLAccounts(ComboBox, ErrMsg, cmbCurrency.SelectedValue, "", "Grid")
                    If ErrMsg <> "" Then
                        MsgBox(ErrMsg, MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    Else
                        ' The column is rebound as well as the editing box, so other rows can list
                        ' the new account and its cell value stays valid.
                        clmGlAccount.DataSource = frmParent.GLDs.Tables(0)
                        clmGlAccount.DisplayMember = "AcctName"
                        clmGlAccount.ValueMember = "AcctCode"
                        ComboBox.DataSource = frmParent.GLDs.Tables(0)
                        ComboBox.SelectedValue = frmParent.ComboBoxReturnedValue
                        If ComboBox.SelectedValue = "" Then Exit Sub
                    End If
                End If
            End If

            ' The handler detaches itself once a selection is done; on the early exits it stays
            ' attached until the next EditingControlShowing re-adds it.
            RemoveHandler ComboBox.SelectionChangeCommitted, _
    AddressOf clmGLAccount_SelectionChangeCommitted
        End If
    End Sub

    Private Sub dgvJV_RowValidating(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles dgvJV.RowValidating
        Try
            ' EndEdit commits the cell being typed so the checks below see its new value.
            dgvJV.EndEdit()

            ' An empty or blank cell equals Nothing under loose comparison, so a left-blank amount
            ' becomes 0 before the numeric checks.
            If dgvJV.CurrentRow.Cells("clmDebit").Value = Nothing Then
                dgvJV.CurrentRow.Cells("clmDebit").Value = 0
            End If
            If dgvJV.CurrentRow.Cells("clmCredit").Value = Nothing Then
                dgvJV.CurrentRow.Cells("clmCredit").Value = 0
            End If

            If Not IsNumeric(dgvJV.CurrentRow.Cells("clmDebit").Value) Then
                MsgBox("Debit Amount must be numeric", MsgBoxStyle.Information, Me.Text)
                dgvJV.CurrentRow.Cells("clmDebit").ErrorText = "Debit Amount must be numeric"
                ' Cancelling keeps the user on the row until the amount is fixed.
                e.Cancel = True
                Exit Sub
            End If

            If Not IsNumeric(dgvJV.CurrentRow.Cells("clmCredit").Value) Then
                MsgBox("Credit Amount must be numeric", MsgBoxStyle.Information, Me.Text)
                dgvJV.CurrentRow.Cells("clmCredit").ErrorText = "Credit Amount must be numeric"
                e.Cancel = True
                Exit Sub
            End If

            If dgvJV.CurrentRow.Cells("clmDebit").Value > 0 And dgvJV.CurrentRow.Cells("clmCredit").Value > 0 Then
                MsgBox("Debit and Credit Amount cannot both be greater than zero", MsgBoxStyle.Information, Me.Text)
                dgvJV.CurrentRow.Cells("clmCredit").ErrorText = "Debit and Credit Amount cannot both be greater than zero"
                dgvJV.CurrentRow.Cells("clmDebit").ErrorText = "Debit and Credit Amount cannot both be greater than zero"
                e.Cancel = True
                Exit Sub
            End If

            dgvJV.CurrentRow.Cells("clmDebit").ErrorText = ""
            dgvJV.CurrentRow.Cells("clmCredit").ErrorText = ""

            ' Totals are recomputed only after the row passes, so the header totals never count a
            ' rejected row.
            CalculateItemTotal()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Renumbers clmSN from 1 in grid order, which closes gaps after deletes, reformats each amount
    ''' and rebuilds both totals, e.g. debits 100 and 50.25 give "150.25".
    ''' </summary>
    Private Sub CalculateItemTotal()
        txtTotalDebits.Text = 0
        txtTotalCredits.Text = 0
        For i = 0 To dgvJV.Rows.Count - 2
            dgvJV.Rows(i).Cells("clmSN").Value = i + 1
            dgvJV.Rows(i).Cells("clmDebit").Value = Format(dgvJV.Rows(i).Cells("clmDebit").Value, "Standard")
            dgvJV.Rows(i).Cells("clmCredit").Value = Format(dgvJV.Rows(i).Cells("clmCredit").Value, "Standard")
            txtTotalDebits.Text = CDbl(txtTotalDebits.Text) + PostNum(dgvJV.Rows(i).Cells("clmDebit").Value)
            txtTotalCredits.Text = CDbl(txtTotalCredits.Text) + PostNum(dgvJV.Rows(i).Cells("clmCredit").Value)
        Next
        txtTotalDebits.Text = Format(txtTotalDebits.Text, "Standard")
        txtTotalCredits.Text = Format(txtTotalCredits.Text, "Standard")

    End Sub

    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try

            ' Lookup requires the enquiry right, the same right RetrieveData checks before showing
            ' a stored voucher.
            If frmParent.GLTrJvENQ <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If

            ClearControls()
            ' The number is blanked so the lookup dialog is relied on to put the chosen number in
            ' it before RetrieveData reads it.
            txtVoucherNumber.Text = ""

            frmJournalVoucherLK.Location = New System.Drawing.Point(400, 600)
            frmJournalVoucherLK.ShowDialog()

            RetrieveData()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub dgvJV_UserDeletedRow(ByVal sender As Object, _
ByVal e As DataGridViewRowEventArgs) Handles dgvJV.UserDeletedRow
        ' Recomputing after a delete renumbers the remaining rows and updates the totals.
        CalculateItemTotal()
    End Sub
    Private Sub dgvJV_UserDeletingRow(ByVal sender As Object, _
    ByVal e As DataGridViewRowCancelEventArgs) Handles dgvJV.UserDeletingRow
        Dim Message, result, style
        ' The blank new-entry row needs no confirmation; DefaultButton2 makes No the default
        ' answer.
        If Not e.Row.IsNewRow Then
            Message = "Are you sure you want to Remove Journal Voucher Item from List?"
            style = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2
            result = MsgBox(Message, style)
            If result = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged

    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim ModInd
        Dim ButtonClicked As ToolBarButton = e.Button
        ModInd = "N"
        ' Pending grid edits are committed first so Save, ModifyCheck and the totals include the
        ' cell being typed.
        CommitGridEdit(Me)

        If ButtonClicked.Equals(tbrSave) Then
            ' Action for Modify operation
            If VarAction = "DELETE" Then
                ModifyCheck(ModInd)
                If ModInd = "Y" Then
                    VarAction = "MODIFY"
                Else
                    MsgBox("There are no changes made to the record, Save operation cancelled", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            End If

            ManageData()
        End If

        If ButtonClicked.Equals(tbrDelete) Then
            ' Delete works only on a voucher loaded from the database, which is the "DELETE" mode.
            If VarAction <> "DELETE" Then
                MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            ManageData()
        End If

        If ButtonClicked.Equals(tbrPrint) Then
            ' Printing is allowed only for a stored, unchanged record.
            If VarAction = "ADD" Then
                MsgBox("record not in Database for print, please save record before printing", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            ElseIf VarAction = "DELETE" Then
                ModifyCheck(ModInd)
                If ModInd = "Y" Then
                    MsgBox("Changes made to record, Please save record before printing", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            ElseIf VarAction = "MODIFY" Then
                MsgBox("Please save record before printing", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            PrintData()
        End If

        If ButtonClicked.Equals(tbrClose) Then
            Me.Close()
        End If

        If ButtonClicked.Equals(tbrNew) Then
            Try
                ClearControls()
                ' A fresh number is taken and retrieved; since that number is not on file,
                ' RetrieveData sets "ADD" for users with the data-entry right.
                NextNumber("LastJVNumber", "JVPrefix", txtVoucherNumber.Text, Prefix)
                RetrieveData()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Only ever sets ModInd to "Y", so the caller seeds "N"; amounts are compared through CDbl, so
    ''' "1,000.00" and 1000 count as equal.
    ''' </summary>
    Private Sub ModifyCheck(ByRef ModInd)

        If cmbCurrency.SelectedValue <> CurrencyOld Then
            ModInd = "Y"
        End If

        If CDbl(txtExchangeRate.Text) <> CDbl(ExchangeRateOld) Then
            ModInd = "Y"
        End If

        If txtDesc.Text <> DescOld Then
            ModInd = "Y"
        End If

        If CDate(dtpDate.Text) <> CDate(DateOld) Then
            ModInd = "Y"
        End If

        ' The grid count includes the new-entry row, e.g. 3 stored items against a grid count of 4
        ' go on to the row checks; any other count is a change, and the row loop is skipped.
        If dgvJV.Rows.Count - 1 <> ArrGlAccount.Count Then
            ModInd = "Y"
            Exit Sub
        End If

        For i = 0 To dgvJV.Rows.Count - 2
            If dgvJV.Rows(i).Cells("clmGlAccount").Value <> ArrGlAccount(i).ToString Then
                ModInd = "Y"
            End If

            If CDbl(dgvJV.Rows(i).Cells("clmDebit").Value) <> CDbl(ArrDebitAmount(i).ToString) Then
                ModInd = "Y"
            End If

            If CDbl(dgvJV.Rows(i).Cells("clmCredit").Value) <> CDbl(ArrCreditAmount(i).ToString) Then
                ModInd = "Y"
            End If
        Next
    End Sub

    ''' <summary>
    ''' All three transactions are opened before validation, so every early exit calls RollbackOpen
    ''' and the Catch rolls all three back. The steps run in order: validate, confirm, delete old
    ''' rows, check a new number, write rows, build postings, JVs, audit, then commit.
    ''' </summary>
    Private Sub ManageData()
        Try
            Dim DataRw As DataRow
            Dim ErrorInd, ErrMsg, Message, result, style
            Dim AuditMessage
            Dim AuditKey

            ' DBIndex is set to 2 before the GL posting connection and to 1 before the class
            ' connection is opened.
            frmParent.DBIndex = 2
            GLPostCx()

            frmParent.GLPostConn.Open()
            frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
            DBGLPostTransactions()

            GLSelectCx()
            ClassSelectCx()
            frmParent.DBIndex = 1
            ClassCx()
            frmParent.ClassConn.Open()
            frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
            DBClassTransactions()

            AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBAudTransactions()

            ErrorInd = ""
            ErrMsg = ""

            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                ErrorInd = ""
                CheckData(ErrorInd)
                ' Validation runs inside the open transactions, so a failure must roll them back
                ' before leaving.
                If ErrorInd = "Y" Then RollbackOpen() : Exit Sub
            End If

            ' Delete transactions by Voucher Type
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                If VarAction = "DELETE" Then
                    Message = "Are you sure you want to delete the Record"
                    style = MsgBoxStyle.OkCancel
                    result = MsgBox(Message, style, Me.Text)
                    If result = MsgBoxResult.Cancel Then
                        RollbackOpen() : Exit Sub
                    End If
                End If
                ' A modify removes the stored rows here and AddData writes the edited ones; both
                ' run in the same transaction, so a later failure brings back the original rows.
                DeleteData()
            End If

            ' Adding and Modifying transactions 
            If VarAction = "ADD" Then
                ErrorInd = ""
                ' The number is checked only for new vouchers, since modify and delete reuse the
                ' number already on file.
                ValidateVoucherNumber("JournalVoucher", "VoucherNumber", txtVoucherNumber.Text, "LastJVNumber", _
                ErrorInd, Prefix, "Y", Me.Text, "Journal Vouchers", frmParent.MaxVoucherNo, 2, "No")
                If ErrorInd = "Y" Then RollbackOpen() : Exit Sub
            End If

            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                AddData()
                ' When an added voucher, or a modified one still waiting, needs authorisation
                ' (AuthJournalVoucher = 1), the posting table and the JVs call are skipped. Only the
                ' voucher rows and the audit entry are written.
                If (VarAction = "ADD" Or Authorise & "" = "") And frmParent.AuthJournalVoucher = 1 Then GoTo GoOn

                ' A fresh DataSet is built on each save so no rows from an earlier save remain; it
                ' carries one JournalVoucher table of the grid items with amounts as numbers.
                InitialisePostings.ds = New DataSet
                InitialisePostings.ds.Tables.Clear()

                Dim dt1 As New DataTable("JournalVoucher")
                dt1.Columns.Add("SN")
                dt1.Columns.Add("GLAccount")
                dt1.Columns.Add("ItemDebit")
                dt1.Columns.Add("ItemCredit")
                InitialisePostings.ds.Tables.Add(dt1)

                For i = 0 To dgvJV.Rows.Count - 2
                    DataRw = InitialisePostings.ds.Tables("JournalVoucher").Rows.Add()
                    DataRw("SN") = dgvJV.Rows(i).Cells("clmSN").Value
                    DataRw("GLAccount") = dgvJV.Rows(i).Cells("clmGlAccount").Value
                    DataRw("ItemDebit") = CDbl(dgvJV.Rows(i).Cells("clmDebit").Value)
                    DataRw("ItemCredit") = CDbl(dgvJV.Rows(i).Cells("clmCredit").Value)
                Next
            End If

            ErrMsg = ""
            ' The description is passed with quotes already doubled; ErrorInd and ErrMsg are read
            ' back to decide whether to roll back.
            JVs(VarAction, ErrMsg, ErrorInd, txtVoucherNumber.Text, dtpDate.Text, txtDesc.Text.Replace("'", "''"), cmbCurrency.SelectedValue, CDbl(txtExchangeRate.Text))

            If ErrorInd = "Y" Then
                MsgBox(ErrMsg, MsgBoxStyle.Information, Me.Text)
                RollbackOpen() : Exit Sub
            End If

' Reached either after JVs or directly from the authorisation skip; the audit entry is written in
' both cases.
GoOn:
            AuditMessage = ""
            AuditKey = ""
            If VarAction = "ADD" Then AuditMessage = "Created New Journal Voucher"
            If VarAction = "MODIFY" Then AuditMessage = "Modified Existing Journal Voucher"
            If VarAction = "DELETE" Then AuditMessage = "Deleted Existing Journal Voucher"
            ' The audit key joins the header values and then, per grid row, a "/---Items
            ' Created--- GLAccountCode=.../Debit=.../Credit=..." part; on delete the grid still
            ' holds the removed rows, so they are recorded.
            AuditKey = "Voucher Number=" & txtVoucherNumber.Text & _
                    "/Currency Code=" & cmbCurrency.SelectedValue & _
                    "/ExchangeRate=" & txtExchangeRate.Text & _
                    "/Voucher Date=" & dtpDate.Text & _
                    "/Desc=" & txtDesc.Text

            For i = 0 To dgvJV.Rows.Count - 2
                AuditKey = AuditKey & "/---Items Created--- " & _
                    "GLAccountCode=" & dgvJV.Rows(i).Cells("clmGlAccount").Value & _
                    "/Debit=" & dgvJV.Rows(i).Cells("clmDebit").Value & _
                    "/Credit=" & dgvJV.Rows(i).Cells("clmCredit").Value
            Next
            AuditTransaction("Journal Vouchers", AuditMessage, AuditKey)

            ' if all the above processes are successful, commit transaction
            frmParent.GLTx.Commit()
            frmParent.ClassTx.Commit()
            frmParent.AudTx.Commit()
            frmParent.GLPostConn.Close()
            frmParent.ClassConn.Close()
            frmParent.AudConn.Close()

            If VarAction = "ADD" Then MsgBox("Journal Voucher-> " & txtVoucherNumber.Text & " Added Successfully", MsgBoxStyle.Information, Me.Text)
            If VarAction = "MODIFY" Then MsgBox("Journal Voucher-> " & txtVoucherNumber.Text & " Modified Successfully", MsgBoxStyle.Information, Me.Text)
            If VarAction = "DELETE" Then MsgBox("Journal Voucher-> " & txtVoucherNumber.Text & " Deleted Successfully", MsgBoxStyle.Information, Me.Text)
            ' ClearControls leaves the voucher number in place, so RetrieveData shows the saved
            ' voucher again; after a delete the same number comes back as a new voucher in add
            ' mode.
            ClearControls()
            RetrieveData()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)

            ' Rollback failures get their own message so the first error has already been shown.
            Try
                frmParent.GLTx.Rollback()
                frmParent.ClassTx.Rollback()
                frmParent.AudTx.Rollback()
            Catch ex1 As Exception
                MsgBox(ex1.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try
    End Sub

    Private Sub PrintData()

    End Sub

End Class
