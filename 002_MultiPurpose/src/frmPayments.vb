''' <summary>
''' Payment voucher: a header (payment mode and paying bank or cash account, payee, date,
''' currency) and GL lines that are debited; the paying account is credited through
''' InitialisePostings.Payments. When payment vouchers need authorisation a new voucher waits in
''' Payments2 for frmAuthorisationTrans. Print fills ds (GLDataset) for frmPaymentPrint.
''' </summary>
Public Class frmPayments
    ''' <summary>
    ''' This is public so frmPaymentPrint can read it, and each print replaces it with a new
    ''' GLDataset.
    ''' </summary>
    Public ds As DataSet
    ''' <summary>
    ''' The caller can set this before showing the form to open a given voucher; Load uses it once
    ''' and then clears it, so the next load proposes a new number.
    ''' </summary>
    Public VoucherNo As Object = ""
    ''' <summary>
    ''' This holds "", "ADD" or "MODIFY". RetrieveData sets it from the user's permissions,
    ''' ClearControls empties it, and btnPrint only prints when it is "MODIFY".
    ''' </summary>
    Dim VarAction As String = ""
    ''' <summary>
    ''' NextNumber fills this, and ManageData passes it to ValidateVoucherNumber when a new voucher
    ''' is added.
    ''' </summary>
    Dim Prefix As Object = ""
    ''' <summary>
    ''' While this is True, txtVoucherNumber losing focus does not reload, and removed grid rows do
    ''' not trigger CalculateTotal; it is set while controls are filled by code.
    ''' </summary>
    Dim Loading As Boolean

    Private Sub frmPayments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' This check comes first because the currency combo and the exchange rate default both
            ' come from the base currency.
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("No Base Currency Selected, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
                Exit Sub
            End If
            formProperties(Me)
            Me.DoubleBuffered = True
            Loading = True
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            ' The label text is converted to a Date on assignment.
            dtpDate.Value = frmParent.lblSysDate.Text

            ' Currencies are Entries rows of type "Currency" for the company, and EntryCode is the
            ' value compared with BaseCurrencyCode.
            cmbCurrency.DataSource = PostQuery(1, "select EntryCode,Description from Entries where CompanyCode=? and EntryType=? order by Description", frmParent.CoyCode & "", "Currency")
            cmbCurrency.DisplayMember = "Description"
            cmbCurrency.ValueMember = "EntryCode"
            cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode
            ' The base currency always has a rate of 1; the "Standard" format shows it as "1.00".
            txtExchangeRate.Text = Format(1, "Standard")

            cmbPaymentMode.DataSource = frmParent.PaymentModeDatatable
            cmbPaymentMode.DisplayMember = "PaymentDesc"
            cmbPaymentMode.ValueMember = "PaymentCode"
            ' An empty value leaves no mode chosen, so LoadBankCash leaves the paying account list
            ' empty.
            cmbPaymentMode.SelectedValue = ""

            Dim Vendors As DataTable = PostQuery(3, "select VendorNo,VendorName from Vendors where CompanyCode=? order by VendorName", frmParent.CoyCode & "")
            cmbVendor.DataSource = Vendors
            cmbVendor.DisplayMember = "VendorName"
            cmbVendor.ValueMember = "VendorNo"
            cmbPayeeType.SelectedItem = "Others"
            ShowPayee()
            LoadAccounts()
            ' Loading is cleared before RetrieveData, which sets and clears it again around its
            ' own filling.
            Loading = False

            ClearControls()
            NextNumber("LastPvNumber", "PvPrefix", txtVoucherNumber.Text, Prefix)
            ' A number passed in through VoucherNo replaces the number NextNumber proposed.
            If VoucherNo & "" <> "" Then
                txtVoucherNumber.Text = VoucherNo
                VoucherNo = ""
            End If
            RetrieveData()
        Catch ex As Exception
            ' Loading is reset here so that a failed load does not leave the voucher-number reload
            ' switched off.
            Loading = False
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The GL accounts of the voucher's currency for the item lines.
    ''' </summary>
    Private Sub LoadAccounts()
        ' The column is unbound first, then bound again to the table that LoadDataSets.GLAccounts
        ' has just reloaded for the selected currency.
        clmGlAccount.DataSource = Nothing
        LoadDataSets.GLAccounts(cmbCurrency.SelectedValue, "Load", "", "Y")
        clmGlAccount.DataSource = frmParent.GLDs.Tables(0)
        clmGlAccount.DisplayMember = "AcctName"
        clmGlAccount.ValueMember = "AcctCode"
    End Sub

    ''' <summary>
    ''' The banks or cash accounts of the payment mode and currency.
    ''' </summary>
    Private Sub LoadBankCash()
        cmbBankCash.DataSource = Nothing
        ' With no payment mode the paying account list stays empty, and CheckData then reports the
        ' paying account as missing.
        If cmbPaymentMode.SelectedValue & "" = "" Then Exit Sub
        LoadDataSets.PaymentModeAccounts("Load", cmbPaymentMode.SelectedValue, cmbCurrency.SelectedValue)
        cmbBankCash.DataSource = frmParent.PaymentReceiptAccountDS.Tables(0)
        cmbBankCash.DisplayMember = "AccontName"
        cmbBankCash.ValueMember = "AccontCode"
        ' No account is preselected, so the user must pick one; ShowCaption then hides the
        ' reference field until they do.
        cmbBankCash.SelectedIndex = -1
        ShowCaption()
    End Sub

    Private Sub ShowCaption()
        Dim Caption As String = ""
        ' The chosen account's TransRefCaption decides the reference field. A caption such as
        ' "Cheque Number" shows the field with that label, while "" or "No Caption" hides it.
        If cmbBankCash.SelectedIndex >= 0 Then Caption = CType(cmbBankCash.SelectedItem, DataRowView)("TransRefCaption") & ""
        lblChequeNumber.Visible = Not (Caption = "" Or Caption = "No Caption")
        txtChequeNumber.Visible = lblChequeNumber.Visible
        If lblChequeNumber.Visible Then lblChequeNumber.Text = Caption
        ' For example, a payment mode shown as "Bank" gives "Paying Bank".
        lblBankCash.Text = "Paying " & cmbPaymentMode.Text
    End Sub

    Private Sub ShowPayee()
        lblVendor.Visible = cmbPayeeType.SelectedItem & "" = "Vendor"
        cmbVendor.Visible = lblVendor.Visible
    End Sub

    Private Sub cmbCurrency_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectionChangeCommitted
        ' Any other currency sets the rate to 0, which CheckData rejects, so the user must type a
        ' rate.
        If cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode Then txtExchangeRate.Text = Format(1, "Standard") Else txtExchangeRate.Text = 0
        ' Both lists depend on the currency, so both are reloaded.
        LoadAccounts()
        LoadBankCash()
    End Sub

    Private Sub cmbPaymentMode_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPaymentMode.SelectionChangeCommitted
        LoadBankCash()
    End Sub

    Private Sub cmbBankCash_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBankCash.SelectionChangeCommitted
        ShowCaption()
    End Sub

    Private Sub cmbPayeeType_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPayeeType.SelectionChangeCommitted
        ShowPayee()
    End Sub

    Private Sub cmbVendor_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVendor.SelectionChangeCommitted
        ' The vendor name is copied in as the payee name, which the user can still edit.
        If cmbVendor.SelectedIndex >= 0 Then txtPayeeName.Text = cmbVendor.Text
    End Sub

    Private Sub ClearControls()
        VarAction = ""
        cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode
        txtExchangeRate.Text = Format(1, "Standard")
        dtpDate.Value = frmParent.lblSysDate.Text
        cmbPaymentMode.SelectedValue = ""
        LoadBankCash()
        txtChequeNumber.Text = ""
        cmbPayeeType.SelectedItem = "Others"
        ShowPayee()
        txtPayeeName.Text = ""
        txtDesc.Text = ""
        txtTotal.Text = Format(0, "Standard")
        ' Clearing the rows fires RowsRemoved; when not loading, that recalculates the total to 0.
        dgvPayments.Rows.Clear()
    End Sub

    Private Sub txtVoucherNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVoucherNumber.LostFocus
        Try
            ' Programmatic changes during loading and an empty number are ignored.
            If Loading Or txtVoucherNumber.Text = "" Then Exit Sub
            ' Fields are cleared first so that an unused number does not keep showing the previous
            ' voucher.
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the voucher in txtVoucherNumber. A number not yet used is a new voucher (ADD); an
    ''' existing one may be changed or deleted (MODIFY) with the modify permission.
    ''' </summary>
    Private Sub RetrieveData()
        ' SerialNo 0 is the header row and higher numbers are item lines; ordering by SerialNo
        ' brings the header first.
        Dim Rows As DataTable = PostQuery(2, "select * from Payments where CompanyCode=? and AcctYear=? and VoucherNumber=? order by SerialNo", _
                                          frmParent.CoyCode & "", frmParent.AcctYear & "", txtVoucherNumber.Text)
        ' An unused number becomes a new voucher only for users with data-entry permission;
        ' otherwise VarAction stays empty.
        If Rows.Rows.Count = 0 Then
            If frmParent.GLTrPvDAT = 1 Then VarAction = "ADD"
            Exit Sub
        End If
        ' Without enquiry permission an existing voucher is not shown, and the fields stay
        ' cleared.
        If frmParent.GLTrPvENQ <> 1 Then
            MsgBox("User not authorised to do Payment Voucher Enquiry", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        VarAction = ""
        ' Without modify permission the voucher is shown but VarAction stays empty, which also
        ' blocks printing.
        If frmParent.GLTrPvMOD = 1 Then VarAction = "MODIFY"
        Loading = True
        Try
            For Each r As DataRow In Rows.Rows
                If CInt(r("SerialNo")) = 0 Then
                    ' The order matters. The currency is set before LoadAccounts so the item rows
                    ' bind to that currency's accounts, and the payment mode is set before
                    ' LoadBankCash so PaymentCode can be found in the reloaded list.
                    cmbCurrency.SelectedValue = r("CurrencyCode") & ""
                    LoadAccounts()
                    txtExchangeRate.Text = Format(r("ExchangeRate"), "Standard")
                    If IsDate(r("TransDate")) Then dtpDate.Value = CDate(r("TransDate"))
                    cmbPaymentMode.SelectedValue = r("PaymentMode") & ""
                    LoadBankCash()
                    cmbBankCash.SelectedValue = r("PaymentCode") & ""
                    ShowCaption()
                    txtChequeNumber.Text = r("ChequeNumber") & ""
                    If r("CustomerMode") & "" = "Vendor" Then cmbPayeeType.SelectedItem = "Vendor" Else cmbPayeeType.SelectedItem = "Others"
                    ShowPayee()
                    If r("CustomerMode") & "" = "Vendor" Then cmbVendor.SelectedValue = r("CustomerCode") & ""
                    txtPayeeName.Text = r("PayeeName") & ""
                    txtDesc.Text = r("ItemDesc") & ""
                Else
                    ' The values follow the grid column order: serial number, description, GL
                    ' account, amount.
                    dgvPayments.Rows.Add(r("SerialNo"), r("ItemDesc") & "", r("ItemGlAccount") & "", Format(r("ItemAmount"), "Standard"))
                End If
            Next
        Finally
            ' Loading is cleared even if a row fails to convert.
            Loading = False
        End Try
        ' The total is rebuilt from the item lines rather than read from TotalAmountPaid.
        CalculateTotal()
    End Sub

    Private Sub CalculateTotal()
        Dim Total As Double = 0
        For i As Integer = 0 To dgvPayments.Rows.Count - 1
            If dgvPayments.Rows(i).IsNewRow Then Continue For
            ' Rows are renumbered from 1 in display order. If row 2 of 3 is deleted, the old row 3
            ' becomes 2. AddData stores these numbers as SerialNo, so item numbers never clash
            ' with the header's 0.
            dgvPayments.Rows(i).Cells("clmSN").Value = i + 1
            Total = Total + PostNum(dgvPayments.Rows(i).Cells("clmAmount").Value)
        Next
        txtTotal.Text = Format(Total, "Standard")
    End Sub

    Private Sub dgvPayments_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPayments.CellEndEdit
        PostAmountCell(dgvPayments, e)
        CalculateTotal()
    End Sub

    Private Sub dgvPayments_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgvPayments.RowsRemoved
        If Not Loading Then CalculateTotal()
    End Sub

    Private Sub dgvPayments_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles dgvPayments.DataError
        ' Stored GL codes missing from the column's current list, for example after a currency
        ' change, would otherwise raise the grid's error dialog.
        e.ThrowException = False
    End Sub

    ' "--New GL Account--" in the account column opens GL accounts, as in the journal voucher.
    Private Sub dgvPayments_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles dgvPayments.EditingControlShowing
        Dim comboBox As ComboBox = TryCast(e.Control, ComboBox)
        If comboBox Is Nothing Then Exit Sub
        ' The handler is removed before being added because the grid reuses its editing control,
        ' and it would otherwise be attached more than once.
        RemoveHandler comboBox.SelectionChangeCommitted, AddressOf clmGLAccount_SelectionChangeCommitted
        AddHandler comboBox.SelectionChangeCommitted, AddressOf clmGLAccount_SelectionChangeCommitted
    End Sub

    Private Sub clmGLAccount_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)
        Dim ComboBox As ComboBox = sender
        Dim ErrMsg As Object = ""
        ' Only the "New" entry starts account creation.
        If ComboBox.SelectedValue & "" <> "New" Then Exit Sub
        AutoAddCodes.GLAccounts(ComboBox, ErrMsg, cmbCurrency.SelectedValue, "", "Grid")
        If ErrMsg <> "" Then MsgBox(ErrMsg, MsgBoxStyle.Information, Me.Text) : Exit Sub
        ' Both the column and the open editor are bound again to the reloaded GLDs table, and the
        ' editor is set to the returned account code.
        clmGlAccount.DataSource = frmParent.GLDs.Tables(0)
        ComboBox.DataSource = frmParent.GLDs.Tables(0)
        ComboBox.SelectedValue = frmParent.ComboBoxReturnedValue
    End Sub

    Private Function ItemRows() As List(Of DataGridViewRow)
        Return PostGridRows(dgvPayments)
    End Function

    Private Sub CheckData(ByRef ErrorInd As Object)
        Dim Msg As String = ""
        Dim PeriodNo As Object = 0
        ' The checks run in order, and Msg keeps only the first failure.
        If txtVoucherNumber.Text = "" Then Msg = "Payment Voucher Number cannot be blank"
        If Msg = "" And dtpDate.Value.Date > Now.Date Then Msg = "Payment Voucher Date cannot be greater than Today"
        If Msg = "" Then
            ' The date must fall in a period of the accounting year; GetPeriodNo's message is kept
            ' only if it sets ErrorInd to "Y".
            GetPeriodNo(frmParent.AcctYear, dtpDate.Text, PeriodNo, Msg, ErrorInd)
            If ErrorInd <> "Y" Then Msg = ""
        End If
        If Msg = "" And cmbCurrency.SelectedValue & "" = "" Then Msg = "Currency cannot be blank"
        ' This also catches the 0 that a non-base currency starts with.
        If Msg = "" And PostNum(txtExchangeRate.Text) <= 0 Then Msg = "Exchange Rate must be greater than zero"
        If Msg = "" And cmbPaymentMode.SelectedValue & "" = "" Then Msg = "Payment Mode must be selected"
        If Msg = "" And cmbBankCash.SelectedValue & "" = "" Then Msg = "Paying " & cmbPaymentMode.Text & " Account must be selected"
        ' A vendor is required only when the payee type is Vendor.
        If Msg = "" And cmbPayeeType.SelectedItem & "" = "Vendor" And cmbVendor.SelectedValue & "" = "" Then Msg = "Vendor must be selected"
        If Msg = "" And txtPayeeName.Text = "" Then Msg = "Payee Name cannot be blank"
        If Msg = "" And txtDesc.Text = "" Then Msg = "Voucher Description cannot be blank"
        If Msg = "" And ItemRows.Count = 0 Then Msg = "There must be at least one item for Payment Voucher"
        If Msg = "" Then
            For Each r As DataGridViewRow In ItemRows()
                ' The "New" placeholder counts as blank. r.Index + 1 matches the row number shown
                ' to the user.
                If r.Cells("clmGlAccount").Value & "" = "" Or r.Cells("clmGlAccount").Value & "" = "New" Then Msg = "GL Account on Row-> " & r.Index + 1 & " must not be blank" : Exit For
                ' OrElse keeps CDbl from running on text. "abc", "0" and "-5" all fail this check.
                If Not IsNumeric(r.Cells("clmAmount").Value) OrElse CDbl(r.Cells("clmAmount").Value) <= 0 Then Msg = "Amount on Row-> " & r.Index + 1 & " must be a number greater than zero" : Exit For
            Next
        End If
        ' ErrorInd is set in both branches, so the caller's earlier value never leaks through.
        If Msg <> "" Then
            MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        Else
            ErrorInd = ""
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Any cell still being edited is committed first, so validation and the total see what the
        ' user typed.
        CommitGridEdit(Me)
        CalculateTotal()
        If PostCanSave(VarAction) Then ManageData(VarAction)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If PostConfirmDelete(VarAction, Me.Text) Then ManageData("DELETE")
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            ClearControls()
            NextNumber("LastPvNumber", "PvPrefix", txtVoucherNumber.Text, Prefix)
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Saves (ADD/MODIFY) or deletes the voucher and its postings in one set of transactions:
    ''' GL (voucher rows, GL and bank lines), operations (vendor line), system (voucher counter)
    ''' and audit. Any failure rolls all of them back.
    ''' </summary>
    Private Sub ManageData(ByVal Action As String)
        Dim Opened As Boolean = False
        Try
            Dim ErrorInd As Object = ""
            Dim Msg As Object = ""
            ' A delete skips validation, so the voucher can be removed whatever is on screen.
            If Action <> "DELETE" Then
                CheckData(ErrorInd)
                If ErrorInd = "Y" Then Exit Sub
            End If

            PostOpenAll(True)
            ' Opened tells the Catch whether there are open transactions to roll back.
            Opened = True

            If Action = "ADD" Then
                ' Only a new voucher has its number validated against the LastPvNumber counter; a
                ' failure rolls back the transactions just opened.
                ValidateVoucherNumber("Payments", "VoucherNumber", txtVoucherNumber.Text, "LastPvNumber", ErrorInd, Prefix, "Y", Me.Text, "Payment Voucher", frmParent.MaxVoucherNo, 2, "Yes")
                If ErrorInd = "Y" Then RollbackOpen() : Exit Sub
            End If
            If Action = "MODIFY" Or Action = "DELETE" Then
                ' A modify removes every row of the voucher and AddData inserts them again, all
                ' inside GLTx, so a failure restores the old rows.
                PostExec(frmParent.GLPostConn, frmParent.GLTx, "delete from Payments where CompanyCode=? and AcctYear=? and VoucherNumber=?", _
                         frmParent.CoyCode & "", frmParent.AcctYear & "", txtVoucherNumber.Text)
            End If

            ' Only a new voucher waits for authorisation. Modifies and deletes always post at
            ' once.
            Dim Pending As Boolean = Action = "ADD" And frmParent.AuthPaymentVoucher = 1
            If Action <> "DELETE" Then AddData(Pending)

            If Not Pending Then
                ' The grid lines are passed to InitialisePostings as a "Payments" table. A delete
                ' builds this table from the grid too, and Action tells InitialisePostings what to
                ' do with it.
                InitialisePostings.ds = New DataSet
                Dim dt As New DataTable("Payments")
                dt.Columns.Add("SN") : dt.Columns.Add("ItemDesc") : dt.Columns.Add("GLAccount") : dt.Columns.Add("ItemAmount")
                InitialisePostings.ds.Tables.Add(dt)
                For Each r As DataGridViewRow In ItemRows()
                    dt.Rows.Add(r.Cells("clmSN").Value, r.Cells("clmDesc").Value & "", r.Cells("clmGlAccount").Value & "", CDbl(r.Cells("clmAmount").Value))
                Next
                InitialisePostings.Payments(Action, Msg, ErrorInd, txtChequeNumber.Text, txtVoucherNumber.Text, PostNum(txtTotal.Text), dtpDate.Text, txtDesc.Text, _
                                            cmbCurrency.SelectedValue, PostNum(txtExchangeRate.Text), cmbPaymentMode.SelectedValue, cmbBankCash.SelectedValue, _
                                            cmbPayeeType.SelectedItem, cmbVendor.SelectedValue, "", Now)
                If ErrorInd = "Y" Then
                    RollbackOpen()
                    MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            End If

            Dim AuditMessage As String = PostAuditMessage(Action, "Payment Voucher")
            ' For example, the key starts "Voucher Number=PV12/Currency
            ' Code=USD/ExchangeRate=1.00", and each item line is added after it.
            Dim AuditKey As String = "Voucher Number=" & txtVoucherNumber.Text & "/Currency Code=" & cmbCurrency.SelectedValue & "/ExchangeRate=" & txtExchangeRate.Text & _
                "/Voucher Date=" & dtpDate.Text & "/PaymentMode=" & cmbPaymentMode.SelectedValue & "/PayingAccount=" & cmbBankCash.SelectedValue & _
                "/Payee=" & txtPayeeName.Text & "/Desc=" & txtDesc.Text
            For Each r As DataGridViewRow In ItemRows()
                AuditKey = AuditKey & "/---Items Created--- GLAccountCode=" & r.Cells("clmGlAccount").Value & "/Amount=" & r.Cells("clmAmount").Value
            Next
            AuditTransaction("Payment Vouchers", AuditMessage, AuditKey)

            ' Commit happens only after the voucher rows, postings and audit row have all
            ' succeeded.
            PostCommitAll(True)

            PostDoneMessage(Action, "Payment Voucher", txtVoucherNumber.Text, Me.Text)
            ' The number is kept across ClearControls so RetrieveData reloads the saved voucher
            ' and sets VarAction again. After a delete the number is unused, so it returns as ADD
            ' for users allowed to add.
            Dim SavedNo As String = txtVoucherNumber.Text
            ClearControls()
            txtVoucherNumber.Text = SavedNo
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' A failure before PostOpenAll has nothing to roll back.
            If Opened Then RollbackOpen()
        End Try
    End Sub

    ''' <summary>
    ''' The header row (SerialNo 0) and the item rows, in Payments or, while waiting for
    ''' authorisation, in Payments2.
    ''' </summary>
    Private Sub AddData(ByVal Pending As Boolean)
        Dim TableName As String = "Payments"
        ' A voucher saved directly records the current user as authoriser; a pending one leaves
        ' this empty for whoever authorises it.
        Dim Authorise As String = frmParent.UID & ""
        If Pending Then TableName = "Payments2" : Authorise = ""
        Dim Vendor As String = ""
        If cmbPayeeType.SelectedItem & "" = "Vendor" Then Vendor = cmbVendor.SelectedValue & ""
        Dim Columns As String = "CompanyCode,AcctYear,VoucherNumber,SerialNo,CurrencyCode,ExchangeRate,TotalAmountPaid,PaymentMode,PaymentCode,ChequeNumber," & _
                                "TransDate,CustomerMode,CustomerCode,PayeeName,ItemDesc,Authorise,PreparedBy,IncludeCost"
        ' The values match Columns one to one, and the header row takes SerialNo 0.
        Dim Values As New List(Of Object) From {frmParent.CoyCode & "", frmParent.AcctYear & "", txtVoucherNumber.Text, 0, cmbCurrency.SelectedValue & "", _
            PostNum(txtExchangeRate.Text), PostNum(txtTotal.Text), cmbPaymentMode.SelectedValue & "", cmbBankCash.SelectedValue & "", txtChequeNumber.Text, _
            dtpDate.Value.Date, cmbPayeeType.SelectedItem & "", Vendor, txtPayeeName.Text, txtDesc.Text, Authorise, frmParent.UID & "", "No"}
        If Pending Then
            ' Only Payments2 rows record PostedDate, the time the voucher was sent for
            ' authorisation.
            Columns = Columns & ",PostedDate"
            Values.Add(Now)
        End If
        ' One "?" is made per value: 18 placeholders normally, or 19 with PostedDate.
        PostExec(frmParent.GLPostConn, frmParent.GLTx, "insert into " & TableName & "(" & Columns & ") values(" & _
                 String.Join(",", Enumerable.Repeat("?", Values.Count)) & ")", Values.ToArray())
        For Each r As DataGridViewRow In ItemRows()
            ' Each item line is stored with a quantity of 1 and its grid serial number.
            PostExec(frmParent.GLPostConn, frmParent.GLTx, "insert into " & TableName & "(CompanyCode,AcctYear,VoucherNumber,SerialNo,ItemDesc,ItemGlAccount,ItemAmount,Qty) " & _
                     "values(?,?,?,?,?,?,?,?)", frmParent.CoyCode & "", frmParent.AcctYear & "", txtVoucherNumber.Text, CInt(r.Cells("clmSN").Value), _
                     r.Cells("clmDesc").Value & "", r.Cells("clmGlAccount").Value & "", CDbl(r.Cells("clmAmount").Value), 1)
        Next
    End Sub

    ''' <summary>
    ''' Fills ds (GLDataset PaymentHead and Payments) with the saved voucher and shows it through
    ''' frmPaymentPrint.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            ' Only a voucher loaded from the database with modify permission prints; an unsaved
            ' one is refused.
            If VarAction <> "MODIFY" Then
                MsgBox("record not in Database for print, please save record before printing", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            Dim Words As String = ""
            ' Words receives the total written out in words for the voucher's currency.
            NumberToWords.Convert(PostNum(txtTotal.Text), Words, cmbCurrency.SelectedValue & "")
            ds = New GLDataset
            Dim Head As DataRow = ds.Tables("PaymentHead").Rows.Add()
            Head("CoyName") = frmParent.CoyName
            Head("ReportTitle") = "PAYMENT VOUCHER"
            Head("VoucherNumber") = txtVoucherNumber.Text
            Head("TransDate") = dtpDate.Value.Date
            Head("PaymentMode") = cmbPaymentMode.Text
            Head("PayeesName") = txtPayeeName.Text
            Head("TotalAmountPaid") = PostNum(txtTotal.Text)
            Head("BankCashLabel") = lblBankCash.Text
            Head("BankCash") = cmbBankCash.Text
            Head("ChequeNumberLabel") = lblChequeNumber.Text
            Head("ChequeNumber") = txtChequeNumber.Text
            Head("CustomerLabel") = cmbPayeeType.Text
            Head("CustomerName") = cmbVendor.Text
            Head("AmountInWords") = Words
            Head("PaymentsDescription") = txtDesc.Text
            Head("PreparedBy") = frmParent.UID
            For Each r As DataGridViewRow In ItemRows()
                Dim Line As DataRow = ds.Tables("Payments").Rows.Add()
                Line("SerialNumber") = r.Cells("clmSN").Value
                Line("Description") = r.Cells("clmDesc").Value & ""
                Line("GlAccount") = r.Cells("clmGlAccount").Value & ""
                Line("Amount") = PostNum(r.Cells("clmAmount").Value)
            Next
            ' Closing the default instance first means Show opens a fresh form that reads the new
            ' ds.
            frmPaymentPrint.Close()
            frmPaymentPrint.ProgramSource = "Payments"
            frmPaymentPrint.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
