''' <summary>
''' Customer debit note (TransType "DebitNote") or credit note ("CreditNote"): a header and GL
''' lines in DebitCreditNote (GL database), posted by InitialisePostings.DBCRNote to the
''' customer and, with the GL module, to the ledger. A debit note debits the customer and credits
''' the lines' accounts; a credit note does the reverse. With AuthCreditDebitNote = 1 a new note
''' waits in DebitCreditNote2 and posts when frmAuthorisationTrans approves it.
''' </summary>
Public Class frmDebitCreditNote
    ''' <summary>
    ''' VarAction drives saving: "" means no permitted action, "ADD" a new note, "DELETE" a
    ''' called-up note, which Save turns into "MODIFY" once something has changed. Prefix goes to
    ''' NextNumber and ValidateVoucherNumber; Authorise keeps the stored approval value of a
    ''' called-up note.
    ''' </summary>
    Public VarAction, Prefix, Authorise As Object
    Dim TransTypeValue As Object = "DebitNote"
    ''' <summary>
    ''' Set to "Y" while Load runs, so the TransType setter and the voucher-number LostFocus handler
    ''' do not reload the screen during start-up.
    ''' </summary>
    Dim PageLoad As String = ""
    ''' <summary>
    ''' Header values captured after a stored note is loaded; Modified compares the screen against
    ''' them, and ClearControls empties them.
    ''' </summary>
    Dim DateOld, CurrencyOld, ExchangeRateOld, CustomerOld, BeneficiaryOld, TotalAmountOld, DescriptionOld As Object
    ''' <summary>
    ''' Description, account and amount of each loaded item, in grid order, so Modified can compare
    ''' by position.
    ''' </summary>
    Dim ArrDesc As New ArrayList, ArrGLAccount As New ArrayList, ArrAmount As New ArrayList

    ''' <summary>
    ''' "DebitNote" or "CreditNote". The menus may switch an open window; it then starts a new
    ''' note of that kind.
    ''' </summary>
    Public Property TransType() As Object
        Get
            Return TransTypeValue
        End Get
        Set(ByVal value As Object)
            TransTypeValue = value
            ' Before the form is first shown the handle does not exist, so setting TransType then
            ' only stores the value and Load does the setup.
            If Me.IsHandleCreated And PageLoad = "" Then
                SetUpTransType()
                ClearControls()
                NewNoteNumber()
                RetrieveData()
            End If
        End Set
    End Property

    Private Sub SetUpTransType()
        If TransType = "CreditNote" Then
            Me.Text = "Customer Credit Note"
        Else
            Me.Text = "Customer Debit Note"
        End If
    End Sub

    ''' <summary>
    ''' Enquiry (0), data entry (1) and modify (2) rights of the note kind.
    ''' </summary>
    Private Function Rights(ByVal Index As Integer) As Object
        ' Each flag grants its right when it equals 1, which is how every caller tests it.
        Dim Flags() As Object = {frmParent.ARPRecTrDebNoteENQ, frmParent.ARPRecTrDebNoteDAT, frmParent.ARPRecTrDebNoteMOD}
        If TransType = "CreditNote" Then Flags = {frmParent.ARPRecTrCrNoteENQ, frmParent.ARPRecTrCrNoteDAT, frmParent.ARPRecTrCrNoteMOD}
        Return Flags(Index)
    End Function

    Private Sub frmDebitCreditNote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("No Base Currency Selected, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
            End If
            PageLoad = "Y"
            formProperties(Me)
            Me.DoubleBuffered = True
            ButtonImages("LookUp", btnLookup)
            tbrButtons.ImageList = frmParent.ImageList1
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            ' SelectedValue then yields EntryCode, the value LoadList filters on and AddData
            ' stores.
            Dim Currencies As DataTable = PostVouchers.PostQuery(1, "select EntryCode,Description from Entries where CompanyCode=? and EntryType='Currency' order by Description", frmParent.CoyCode & "")
            cmbCurrency.DataSource = Currencies
            cmbCurrency.DisplayMember = "Description"
            cmbCurrency.ValueMember = "EntryCode"
            ' Order matters: ClearControls selects the base currency and loads its lists,
            ' NewNoteNumber supplies a number, and RetrieveData decides from that number whether
            ' the screen is for adding.
            SetUpTransType()
            ClearControls()
            NewNoteNumber()
            RetrieveData()
            PageLoad = ""
        Catch ex As Exception
            ' Cleared here too, so a failed load does not leave the reload handlers blocked.
            PageLoad = ""
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub NewNoteNumber()
        ' Both note kinds use the same counter and prefix keys, so debit and credit notes share
        ' one number sequence; stored rows are told apart by TransType.
        AutoVoucherNo.NextNumber("LastDebCrNoteNumber", "DebCrNotePrefix", txtVoucherNumber.Text, Prefix)
    End Sub

    ''' <summary>
    ''' Customers and GL accounts of the selected currency; the rate is 1 for the base currency.
    ''' </summary>
    Private Sub LoadList()
        ' The base currency always has rate 1.00; any other currency starts at 0 so the user must
        ' enter a rate, which CheckData refuses while it stays zero.
        If cmbCurrency.SelectedValue & "" = frmParent.BaseCurrencyCode Then
            txtExchangeRate.Text = Format(1, "Standard")
        Else
            txtExchangeRate.Text = 0
        End If
        Dim Conn As Object = NewConnection(3)
        Conn.Open()
        ' Only customers whose currency is the selected one are offered.
        Dim Customers As DataTable = ParamTable(Conn, "select CustomerNo,Surname,FirstName,OtherName from Customers where CompanyCode=? and CurrencyCode=? order by Surname", _
                                                frmParent.CoyCode & "", cmbCurrency.SelectedValue & "")
        Conn.Close()
        ' Added display column built with the same name joining as the customer lookup.
        Customers.Columns.Add("CustName")
        For Each Row As DataRow In Customers.Rows
            Row("CustName") = (Row("Surname") & " " & Row("FirstName") & " " & Row("OtherName")).Trim()
        Next
        cmbCustomer.DataSource = Customers
        cmbCustomer.DisplayMember = "CustName"
        cmbCustomer.ValueMember = "CustomerNo"
        cmbCustomer.SelectedValue = ""

        Conn = NewConnection(2)
        Conn.Open()
        ' Only GL accounts in the selected currency with AccountHead "N" fill the grid's account
        ' column.
        Dim Accounts As DataTable = ParamTable(Conn, "select AcctCode,AcctName from GLAccounts where CompanyCode=? and CurrencyCode=? and AccountHead=? order by AcctName", _
                                               frmParent.CoyCode & "", cmbCurrency.SelectedValue & "", "N")
        Conn.Close()
        ' Rows already in the grid whose account is not in the new list raise DataError, which
        ' dgvNote_DataError absorbs.
        clmGLAccount.DataSource = Accounts
        clmGLAccount.DisplayMember = "AcctName"
        clmGLAccount.ValueMember = "AcctCode"
    End Sub

    Private Sub ClearControls()
        VarAction = ""
        Authorise = ""
        ' Selecting the base currency before LoadList reloads customers and accounts for it.
        cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode
        LoadList()
        ' The default date comes from the system date shown on the parent form, not from the
        ' computer clock.
        dtpDate.Value = CDate(frmParent.lblSysDate.Text)
        txtBeneficiary.Text = ""
        txtTotalAmount.Text = Format(0, "Standard")
        txtTotalItems.Text = Format(0, "Standard")
        txtDescription.Text = ""
        dgvNote.Rows.Clear()
        ' Emptied so nothing from a note loaded earlier is compared against the next one.
        DateOld = "" : CurrencyOld = "" : ExchangeRateOld = "" : CustomerOld = "" : BeneficiaryOld = "" : TotalAmountOld = "" : DescriptionOld = ""
        ArrDesc.Clear() : ArrGLAccount.Clear() : ArrAmount.Clear()
    End Sub

    ''' <summary>
    ''' Loads the note in txtVoucherNumber of this kind. With none stored the screen is for adding;
    ''' a stored one needs the enquiry right, and the modify right leaves it ready to change.
    ''' </summary>
    Private Sub RetrieveData()
        ' With no number nothing is loaded and VarAction stays "", so Save and Delete are refused.
        If txtVoucherNumber.Text = "" Then Exit Sub
        Dim Conn As Object = NewConnection(2)
        Conn.Open()
        ' The header is SerialNo 0 and items follow from 1, so ordering by SerialNo loads the
        ' header first; its currency and LoadList are then in place before item rows with their
        ' accounts are added.
        Dim Rows As DataTable = ParamTable(Conn, "select * from DebitCreditNote where CompanyCode=? and AcctYear=? and VoucherNumber=? and TransType=? order by SerialNo", _
                                           frmParent.CoyCode & "", frmParent.AcctYear & "", txtVoucherNumber.Text, TransType & "")
        Conn.Close()
        ' No stored note: with the data-entry right the screen adds a new note under this number,
        ' otherwise VarAction stays "".
        If Rows.Rows.Count = 0 Then
            If Rights(1) = 1 Then VarAction = "ADD"
            Exit Sub
        End If
        If Rights(0) <> 1 Then
            MsgBox("User not authorised to do " & Me.Text & " Enquiry", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' Without the modify right VarAction stays "", so the note can be viewed but neither saved
        ' nor deleted.
        If Rights(2) = 1 Then VarAction = "DELETE"
        For Each Row As DataRow In Rows.Rows
            If Val(Row("SerialNo") & "") = 0 Then
                cmbCurrency.SelectedValue = Row("CurrencyCode") & ""
                ' LoadList resets the exchange rate, so the stored rate must be written after it.
                LoadList()
                txtExchangeRate.Text = Format(Val(Row("ExchangeRate") & ""), "Standard")
                If IsDate(Row("TransDate")) Then dtpDate.Value = CDate(Row("TransDate"))
                cmbCustomer.SelectedValue = Row("CustomerCode") & ""
                txtBeneficiary.Text = Row("Beneficiary") & ""
                txtTotalAmount.Text = Format(Val(Row("ItemAmount") & ""), "Standard")
                txtDescription.Text = Row("ItemDesc") & ""
                Authorise = Row("Authorise") & ""
            Else
                ' Grid rows and the three snapshot lists are filled in the same order, which
                ' Modified relies on.
                dgvNote.Rows.Add(Row("SerialNo"), Row("ItemDesc") & "", Row("ItemGlAccount") & "", Format(Val(Row("ItemAmount") & ""), "Standard"))
                ArrDesc.Add(Row("ItemDesc") & "")
                ArrGLAccount.Add(Row("ItemGlAccount") & "")
                ArrAmount.Add(Val(Row("ItemAmount") & ""))
            End If
        Next
        CalculateItemTotal()
        ' Snapshots are taken from the controls after formatting, so Modified compares text
        ' formatted the same way.
        DateOld = dtpDate.Text : CurrencyOld = cmbCurrency.SelectedValue & "" : ExchangeRateOld = txtExchangeRate.Text
        CustomerOld = cmbCustomer.SelectedValue & "" : BeneficiaryOld = txtBeneficiary.Text
        TotalAmountOld = txtTotalAmount.Text : DescriptionOld = txtDescription.Text
    End Sub

    Private Function Modified() As Boolean
        If dtpDate.Text <> DateOld & "" Or cmbCurrency.SelectedValue & "" <> CurrencyOld & "" Or txtExchangeRate.Text <> ExchangeRateOld & "" Or _
           cmbCustomer.SelectedValue & "" <> CustomerOld & "" Or txtBeneficiary.Text <> BeneficiaryOld & "" Or _
           txtTotalAmount.Text <> TotalAmountOld & "" Or txtDescription.Text <> DescriptionOld & "" Then Return True
        ' The grid's last row is the empty new-entry row, so Count - 1 is the item count; a
        ' different count means rows were added or removed.
        If dgvNote.Rows.Count - 1 <> ArrDesc.Count Then Return True
        For i As Integer = 0 To dgvNote.Rows.Count - 2
            If dgvNote.Rows(i).Cells("clmDesc").Value & "" <> ArrDesc(i) & "" Then Return True
            If dgvNote.Rows(i).Cells("clmGLAccount").Value & "" <> ArrGLAccount(i) & "" Then Return True
            ' Amounts are compared as numbers with thousands separators removed; e.g. the cell
            ' "1,250.00" gives 1250 and equals a stored 1250.
            If Val(Replace(dgvNote.Rows(i).Cells("clmAmount").Value & "", ",", "")) <> Val(ArrAmount(i) & "") Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' ErrorInd is set to "Y" only when a rule fails; the rules are tried in order and only the
    ''' first failure is shown.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        Dim Msg As String = ""
        If txtVoucherNumber.Text = "" Then
            Msg = "Note Number cannot be blank"
        ElseIf dtpDate.Value > Now Then
            Msg = "Transaction Date cannot be greater than Today"
        ElseIf cmbCurrency.SelectedValue & "" = "" Then
            Msg = "Currency must be selected"
        ElseIf Not IsNumeric(txtExchangeRate.Text) OrElse CDbl(txtExchangeRate.Text) = 0 Then
            Msg = "Exchange Rate cannot be zero"
        ElseIf cmbCustomer.SelectedValue & "" = "" Then
            Msg = "Customer must be selected"
        ElseIf Not IsNumeric(txtTotalAmount.Text) OrElse CDbl(txtTotalAmount.Text) <= 0 Then
            Msg = "Note Amount must be an amount GREATER THAN 0"
        ElseIf txtDescription.Text = "" Then
            Msg = "Description cannot be blank"
        ElseIf dgvNote.Rows.Count - 2 < 0 Then
            Msg = "There must be at least one item for the Note"
        End If
        If Msg = "" Then
            ' Item rows are checked from the top and the first bad row is reported, numbered from
            ' 1.
            For i As Integer = 0 To dgvNote.Rows.Count - 2
                If dgvNote.Rows(i).Cells("clmDesc").Value & "" = "" Then Msg = "Item Description on Row-> " & i + 1 & " must not be blank" : Exit For
                If dgvNote.Rows(i).Cells("clmGLAccount").Value & "" = "" Then Msg = "GL Account on Row-> " & i + 1 & " must be selected" : Exit For
                If Val(Replace(dgvNote.Rows(i).Cells("clmAmount").Value & "", ",", "")) <= 0 Then Msg = "Amount on Row-> " & i + 1 & " must be GREATER THAN 0" : Exit For
            Next
        End If
        ' The note amount must equal the item total exactly; e.g. 500.00 against items 200.00 and
        ' 250.00 (total 450.00) is refused.
        If Msg = "" AndAlso CDbl(txtTotalAmount.Text) <> CDbl(txtTotalItems.Text) Then Msg = "Note Amount must be equal to Total Items Value"
        ' The receivables account is demanded only when the GL module is on.
        If Msg = "" And frmParent.ModuleGL = 1 And frmParent.ReceivablesAccount & "" = "" Then
            Msg = "Receivables Account not available, please goto Parameters and provide Receivables Account"
        End If
        If Msg = "" Then
            Dim PeriodNo As Object = 0, PeriodMsg As Object = "", PeriodError As Object = ""
            ' When GetPeriodNo reports "Y" through PeriodError, its own message is shown.
            GetPeriodNo(frmParent.AcctYear, dtpDate.Text, PeriodNo, PeriodMsg, PeriodError)
            If PeriodError = "Y" Then Msg = PeriodMsg
        End If
        If Msg <> "" Then
            MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        End If
    End Sub

    Private Sub AddData()
        ' A note goes to DebitCreditNote with the saving user as approver, unless it is new and
        ' needs authorisation: then it goes to DebitCreditNote2 with Authorise blank.
        Dim TableName As String = "DebitCreditNote"
        Dim Authorised As Object = frmParent.UID & ""
        If VarAction = "ADD" And frmParent.AuthCreditDebitNote = 1 Then TableName = "DebitCreditNote2" : Authorised = ""
        ' A modify re-inserts the note after DeleteData, so it keeps the approval value loaded
        ' with it.
        If VarAction = "MODIFY" Then Authorised = Authorise & ""
        ' The header row, SerialNo 0, carries currency, rate, note total, date (as dd/MMM/yyyy
        ' text), customer and description.
        PostVouchers.PostExec(frmParent.GLPostConn, frmParent.GLTx, "insert into " & TableName & "(CompanyCode,AcctYear,VoucherNumber,SerialNo,CurrencyCode,ExchangeRate," & _
                              "ItemAmount,TransDate,CustomerCode,ItemDesc,Authorise,PreparedBy,TransType,Beneficiary) values(?,?,?,?,?,?,?,?,?,?,?,?,?,?)", _
                              frmParent.CoyCode & "", frmParent.AcctYear & "", txtVoucherNumber.Text, 0, cmbCurrency.SelectedValue & "", CDbl(txtExchangeRate.Text), _
                              CDbl(txtTotalAmount.Text), Format(dtpDate.Value, "dd/MMM/yyyy"), cmbCustomer.SelectedValue & "", txtDescription.Text, Authorised, _
                              frmParent.UID & "", TransType & "", txtBeneficiary.Text)
        ' Count - 2 skips the new-entry row; item serial numbers come from clmSN, which
        ' CalculateItemTotal renumbers from 1 just before saving.
        For i As Integer = 0 To dgvNote.Rows.Count - 2
            PostVouchers.PostExec(frmParent.GLPostConn, frmParent.GLTx, "insert into " & TableName & "(CompanyCode,AcctYear,VoucherNumber,SerialNo,ItemDesc,ItemGlAccount," & _
                                  "ItemAmount,TransType) values(?,?,?,?,?,?,?,?)", frmParent.CoyCode & "", frmParent.AcctYear & "", txtVoucherNumber.Text, _
                                  CInt(dgvNote.Rows(i).Cells("clmSN").Value), dgvNote.Rows(i).Cells("clmDesc").Value & "", dgvNote.Rows(i).Cells("clmGLAccount").Value & "", _
                                  Val(Replace(dgvNote.Rows(i).Cells("clmAmount").Value & "", ",", "")), TransType & "")
        Next
    End Sub

    Private Sub DeleteData()
        ' Removes the header and all items of this note kind and number; a modify then re-inserts
        ' them through AddData.
        PostVouchers.PostExec(frmParent.GLPostConn, frmParent.GLTx, "delete from DebitCreditNote where CompanyCode=? and AcctYear=? and VoucherNumber=? and TransType=?", _
                              frmParent.CoyCode & "", frmParent.AcctYear & "", txtVoucherNumber.Text, TransType & "")
    End Sub

    Private Sub ManageData()
        Dim ErrorInd As Object = "", Msg As Object = ""
        ' Decided before anything is written: a pending note is stored in DebitCreditNote2 and not
        ' posted.
        Dim Pending As Boolean = VarAction = "ADD" And frmParent.AuthCreditDebitNote = 1
        If VarAction = "ADD" Or VarAction = "MODIFY" Then
            CheckData(ErrorInd)
            If ErrorInd = "Y" Then Exit Sub
        End If
        If VarAction = "DELETE" Then
            ' Cancelling the confirmation leaves the note untouched, before any connection is
            ' opened.
            If MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Cancel Then Exit Sub
        End If
        Try
            ' Four connections are opened, each with its own transaction: GL, stock, class and
            ' audit. Every later write runs inside them, and CommitAll or RollbackOpen ends them
            ' together.
            frmParent.DBIndex = 2
            DBCONN.GLPostCx()
            frmParent.GLPostConn.Open()
            frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
            DBCONN.DBGLPostTransactions()
            DBCONN.GLSelectCx()
            frmParent.DBIndex = 3
            DBCONN.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBCONN.DBStockPostTransactions()
            frmParent.DBIndex = 1
            DBCONN.ClassCx()
            frmParent.ClassConn.Open()
            frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
            DBCONN.DBClassTransactions()
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()

            If VarAction = "ADD" Then
                ' The number is validated inside the open transactions before any row is written;
                ' ErrorInd "Y" stops the save.
                AutoVoucherNo.ValidateVoucherNumber("DebitCreditNote", "VoucherNumber", txtVoucherNumber.Text, "LastDebCrNoteNumber", ErrorInd, Prefix, "Y", Me.Text, _
                                                    "Debit / Credit Note", frmParent.MaxVoucherNo, 2, "Yes")
                If ErrorInd = "Y" Then
                    RollbackOpen()
                    Exit Sub
                End If
            End If
            ' A modify is delete-then-insert, so the stored note is replaced by the screen's rows
            ' under the same number.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then DeleteData()
            If VarAction = "ADD" Or VarAction = "MODIFY" Then AddData()

            If Not Pending Then
                InitialisePostings.ds = New DataSet
                ' Items reach DBCRNote through InitialisePostings.ds as table "DBCRNote"; on a
                ' delete the table stays empty and only the header values are passed.
                Dim dt As New DataTable("DBCRNote")
                dt.Columns.Add("SN") : dt.Columns.Add("ItemDesc") : dt.Columns.Add("GLAccount") : dt.Columns.Add("ItemAmount")
                InitialisePostings.ds.Tables.Add(dt)
                If VarAction <> "DELETE" Then
                    For i As Integer = 0 To dgvNote.Rows.Count - 2
                        dt.Rows.Add(dgvNote.Rows(i).Cells("clmSN").Value, dgvNote.Rows(i).Cells("clmDesc").Value & "", dgvNote.Rows(i).Cells("clmGLAccount").Value & "", _
                                    Val(Replace(dgvNote.Rows(i).Cells("clmAmount").Value & "", ",", "")))
                    Next
                End If
                ' Amounts and rate are passed with thousands separators removed, e.g. "1,250.00"
                ' as 1250; the GL flag is "Yes" only when ModuleGL is 1.
                InitialisePostings.DBCRNote(TransType, VarAction, Msg, ErrorInd, txtVoucherNumber.Text, Val(Replace(txtTotalAmount.Text, ",", "")), _
                                            Format(dtpDate.Value, "dd/MMM/yyyy"), txtDescription.Text, cmbCurrency.SelectedValue & "", Val(Replace(txtExchangeRate.Text, ",", "")), _
                                            cmbCustomer.SelectedValue & "", txtBeneficiary.Text, IIf(frmParent.ModuleGL = 1, "Yes", "No"), "")
                If ErrorInd = "Y" Then
                    MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
                    RollbackOpen()
                    Exit Sub
                End If
            End If

            Dim Operation As String = "Created New " & Me.Text
            If VarAction = "MODIFY" Then Operation = "Modified Existing " & Me.Text
            If VarAction = "DELETE" Then Operation = "Deleted Existing " & Me.Text
            Dim Details As String = "Note Number=" & txtVoucherNumber.Text & "/TransType=" & TransType & "/Date=" & dtpDate.Text & "/Currency=" & cmbCurrency.SelectedValue & _
                                    "/ExchangeRate=" & txtExchangeRate.Text & "/CustomerCode=" & cmbCustomer.SelectedValue & "/Beneficiary=" & txtBeneficiary.Text & _
                                    "/Amount=" & txtTotalAmount.Text & "/Desc=" & txtDescription.Text
            For i As Integer = 0 To dgvNote.Rows.Count - 2
                Details = Details & "/---Items Created--- Desc=" & dgvNote.Rows(i).Cells("clmDesc").Value & "/GLAccountCode=" & dgvNote.Rows(i).Cells("clmGLAccount").Value & _
                          "/Amount=" & dgvNote.Rows(i).Cells("clmAmount").Value
            Next
            ' The audit row is written in the audit transaction, so it is kept only if the save
            ' commits.
            AutoVoucherNo.AuditTransaction(Me.Text, Operation, Details)
            CommitAll()

            If VarAction = "ADD" Then MsgBox(Me.Text & " Number-> " & txtVoucherNumber.Text & " Added Successfully", MsgBoxStyle.Information, Me.Text)
            If VarAction = "MODIFY" Then MsgBox(Me.Text & " Number-> " & txtVoucherNumber.Text & " Modified Successfully", MsgBoxStyle.Information, Me.Text)
            If VarAction = "DELETE" Then MsgBox(Me.Text & " Number-> " & txtVoucherNumber.Text & " Deleted Successfully", MsgBoxStyle.Information, Me.Text)
            ' ClearControls leaves txtVoucherNumber as it is, so RetrieveData calls the same
            ' number up again from DebitCreditNote; after a delete the screen is left for adding.
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' Ends whatever transactions were opened, so a failure part-way keeps nothing written
            ' by this save.
            RollbackOpen()
        End Try
    End Sub

    ''' <summary>
    ''' Commits the GL, stock, class and audit transactions and closes their connections; a save that
    ''' stops ends them through RollbackOpen instead.
    ''' </summary>
    Private Sub CommitAll()
        ' Runs only after every write, posting and the audit row have succeeded; each connection
        ' is closed after its commit.
        frmParent.GLTx.Commit()
        frmParent.StockTx.Commit()
        frmParent.ClassTx.Commit()
        frmParent.AudTx.Commit()
        frmParent.GLPostConn.Close()
        frmParent.StockPostConn.Close()
        frmParent.ClassConn.Close()
        frmParent.AudConn.Close()
    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Try
            If e.Button.Equals(tbrSave) Or e.Button.Equals(tbrDelete) Then
                ' An empty VarAction means the user lacks the needed right or no number is
                ' entered.
                If VarAction = "" Then
                    MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            End If
            If e.Button.Equals(tbrSave) Then
                ' EndEdit pushes the cell being edited into the grid and the total is recomputed,
                ' so the checks and the save see the latest values.
                dgvNote.EndEdit()
                CalculateItemTotal()
                ' On a called-up note Save means modify, allowed only when Modified finds a
                ' change.
                If VarAction = "DELETE" Then
                    If Not Modified() Then
                        MsgBox("There are no changes made to the record, Save operation cancelled", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    End If
                    VarAction = "MODIFY"
                End If
                ManageData()
            End If
            If e.Button.Equals(tbrDelete) Then
                ' Delete works only on a called-up note, which RetrieveData marks as "DELETE".
                If VarAction <> "DELETE" Then
                    MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                ManageData()
            End If
            If e.Button.Equals(tbrClose) Then Me.Close()
            If e.Button.Equals(tbrNew) Then
                ClearControls()
                NewNoteNumber()
                RetrieveData()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Lists this year's notes of this kind; a double-click calls one up.
    ''' </summary>
    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            If Rights(0) <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If
            Dim Conn As Object = NewConnection(2)
            Conn.Open()
            Dim List As DataTable = ParamTable(Conn, "select VoucherNumber,TransDate,CustomerCode,ItemDesc,ItemAmount from DebitCreditNote where CompanyCode=? " & _
                                               "and AcctYear=? and TransType=? and SerialNo=0 order by TransDate", frmParent.CoyCode & "", frmParent.AcctYear & "", TransType & "")
            Conn.Close()
            Dim Chosen As String = ""
            ' The lookup is a modal form built in code; Chosen is set by the double-click handler,
            ' so closing it without a choice leaves Chosen "" and the screen unchanged.
            Using LookUp As New Form
                LookUp.Text = Me.Text & " Look Up"
                LookUp.StartPosition = FormStartPosition.CenterParent
                LookUp.Size = New Size(700, 420)
                Dim Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, _
                                                   .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .DataSource = List}
                LookUp.Controls.Add(Grid)
                AddHandler Grid.CellDoubleClick, Sub(s As Object, ev As DataGridViewCellEventArgs)
                                                     ' Row index -1 is the header row.
                                                     If ev.RowIndex < 0 Then Exit Sub
                                                     Chosen = Grid.Rows(ev.RowIndex).Cells("VoucherNumber").Value & ""
                                                     LookUp.Close()
                                                 End Sub
                LookUp.ShowDialog(Me)
            End Using
            If Chosen = "" Then Exit Sub
            ' ClearControls runs first because it does not touch txtVoucherNumber, which is set
            ' afterwards for RetrieveData to load.
            ClearControls()
            txtVoucherNumber.Text = Chosen
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub txtVoucherNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVoucherNumber.LostFocus
        Try
            ' Leaving the box calls up the typed number; it is skipped during Load, which loads
            ' the note itself.
            If txtVoucherNumber.Text = "" Or PageLoad = "Y" Then Exit Sub
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub cmbCurrency_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectionChangeCommitted
        Try
            ' Only a change the user commits reloads the lists here; ClearControls and
            ' RetrieveData call LoadList themselves.
            LoadList()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub txtExchangeRate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExchangeRate.LostFocus
        If Not IsNumeric(txtExchangeRate.Text) OrElse CDbl(txtExchangeRate.Text) = 0 Then
            MsgBox("Exchange Rate must be numeric and not zero", MsgBoxStyle.Information, Me.Text)
            ' The rate is reset to 0 so CheckData refuses it until a valid rate is entered.
            txtExchangeRate.Text = 0
            Exit Sub
        End If
        ' For the base currency the rate is forced to 1.00; any other rate is reformatted, e.g.
        ' "1500" becomes "1,500.00".
        If cmbCurrency.SelectedValue & "" = frmParent.BaseCurrencyCode Then txtExchangeRate.Text = Format(1, "Standard") Else txtExchangeRate.Text = Format(CDbl(txtExchangeRate.Text), "Standard")
    End Sub

    Private Sub txtTotalAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalAmount.LostFocus
        If Not IsNumeric(txtTotalAmount.Text) Then
            MsgBox("Note Amount must be numeric", MsgBoxStyle.Information, Me.Text)
            ' A non-numeric amount is reset to 0.00, which CheckData refuses.
            txtTotalAmount.Text = Format(0, "Standard")
            Exit Sub
        End If
        txtTotalAmount.Text = Format(CDbl(txtTotalAmount.Text), "Standard")
    End Sub

    Private Sub dgvNote_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvNote.DataError
        ' An account not among the currency's accounts is left as it is.
        e.ThrowException = False
    End Sub

    Private Sub dgvNote_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvNote.RowValidating
        ' The empty new-entry row is not checked.
        Dim Row As DataGridViewRow = dgvNote.Rows(e.RowIndex)
        If Row.IsNewRow Then Exit Sub
        ' Commits the cell being edited so its value is the one checked; a blank amount passes
        ' here and is caught by CheckData.
        dgvNote.EndEdit()
        If Row.Cells("clmAmount").Value & "" <> "" And Not IsNumeric(Row.Cells("clmAmount").Value) Then
            MsgBox("Amount must be numeric", MsgBoxStyle.Information, Me.Text)
            ' Cancelling keeps the user on the row until the amount is numeric.
            e.Cancel = True
            Exit Sub
        End If
        CalculateItemTotal()
    End Sub

    Private Sub dgvNote_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvNote.UserDeletedRow
        ' Renumbers the remaining rows and refreshes the total after a deletion.
        CalculateItemTotal()
    End Sub

    Private Sub CalculateItemTotal()
        Dim Total As Double = 0
        ' Every call renumbers the rows from 1 and reformats each amount, e.g. "200" and "1,050.5"
        ' become 200.00 and 1,050.50 with a total of 1,250.50; the new-entry row is skipped.
        For i As Integer = 0 To dgvNote.Rows.Count - 2
            dgvNote.Rows(i).Cells("clmSN").Value = i + 1
            ' Commas are stripped before Val, which reads only the leading digits, so "1,050.5"
            ' gives 1050.5 rather than 1.
            Dim Amount As Double = Val(Replace(dgvNote.Rows(i).Cells("clmAmount").Value & "", ",", ""))
            dgvNote.Rows(i).Cells("clmAmount").Value = Format(Amount, "Standard")
            Total += Amount
        Next
        txtTotalItems.Text = Format(Total, "Standard")
    End Sub
End Class
