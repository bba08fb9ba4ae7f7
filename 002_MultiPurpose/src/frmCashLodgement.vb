''' <summary>
''' Cash lodgement: cash taken from a cash account (GLCash) and lodged into one or more banks.
''' The banks are debited and the cash account credited through
''' InitialisePostings.CashLodgement. When lodgements need authorisation a new voucher waits in
''' CashLodgement2 for frmAuthorisationTrans.
''' </summary>
Public Class frmCashLodgement
    ''' <summary>
    ''' Another form can set this before showing the form. Load moves it into the number box and
    ''' then clears it, so a later load starts from the next number.
    ''' </summary>
    Public VoucherNo As Object = ""
    ''' <summary>
    ''' Holds "", "ADD" or "MODIFY", set by RetrieveData from the user's rights and read by
    ''' PostCanSave and PostConfirmDelete.
    ''' </summary>
    Dim VarAction As String = ""
    ''' <summary>
    ''' Filled by NextNumber and passed on to ValidateVoucherNumber when a new voucher is saved.
    ''' </summary>
    Dim Prefix As Object = ""
    ''' <summary>
    ''' True while controls are filled from code, so the LostFocus and RowsRemoved handlers skip
    ''' their work during that time.
    ''' </summary>
    Dim Loading As Boolean

    Private Sub frmCashLodgement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' ClearControls selects the base currency, so the form cannot work without one and
            ' closes.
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
            cmbCurrency.DataSource = PostQuery(1, "select EntryCode,Description from Entries where CompanyCode=? and EntryType=? order by Description", frmParent.CoyCode & "", "Currency")
            cmbCurrency.DisplayMember = "Description"
            cmbCurrency.ValueMember = "EntryCode"
            Loading = False
            ClearControls()
            ' NextNumber proposes the next voucher number; a VoucherNo passed in from outside
            ' overrides it.
            NextNumber("LastCashLodgeNumber", "CashLodgePrefix", txtVoucherNumber.Text, Prefix)
            If VoucherNo & "" <> "" Then
                txtVoucherNumber.Text = VoucherNo
                VoucherNo = ""
            End If
            ' Loads an existing voucher, or leaves the form empty with VarAction "ADD" when the
            ' user may add.
            RetrieveData()
        Catch ex As Exception
            Loading = False
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The cash accounts and banks of the lodgement's currency.
    ''' </summary>
    Private Sub LoadAccounts()
        ' Both lists are unbound before PaymentModeAccounts reloads the shared dataset.
        cmbCashAccount.DataSource = Nothing
        clmBank.DataSource = Nothing
        LoadDataSets.PaymentModeAccounts("Load", "Cash", cmbCurrency.SelectedValue)
        ' Copy() is taken right after each load, so the cash list and the bank list hold separate
        ' tables rather than the one the next load refills.
        cmbCashAccount.DataSource = frmParent.PaymentReceiptAccountDS.Tables(0).Copy()
        cmbCashAccount.DisplayMember = "AccontName"
        cmbCashAccount.ValueMember = "AccontCode"
        ' No cash account is preselected, so CheckData forces the user to pick one.
        cmbCashAccount.SelectedIndex = -1
        LoadDataSets.PaymentModeAccounts("Load", "Bank", cmbCurrency.SelectedValue)
        clmBank.DataSource = frmParent.PaymentReceiptAccountDS.Tables(0).Copy()
        clmBank.DisplayMember = "AccontName"
        clmBank.ValueMember = "AccontCode"
    End Sub

    Private Sub ClearControls()
        VarAction = ""
        Loading = True
        cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode
        txtExchangeRate.Text = Format(1, "Standard")
        ' The date starts from the system date shown on the parent form.
        dtpDate.Value = frmParent.lblSysDate.Text
        LoadAccounts()
        txtLodgersName.Text = ""
        txtDesc.Text = ""
        txtTotal.Text = Format(0, "Standard")
        dgvLodgement.Rows.Clear()
        Loading = False
    End Sub

    Private Sub cmbCurrency_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectionChangeCommitted
        ' A foreign currency starts with rate 0, which CheckData rejects, so the user must type
        ' the rate. The grid is cleared because its banks belong to the previous currency.
        If cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode Then txtExchangeRate.Text = Format(1, "Standard") Else txtExchangeRate.Text = 0
        dgvLodgement.Rows.Clear()
        LoadAccounts()
        CalculateTotal()
    End Sub

    Private Sub txtVoucherNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVoucherNumber.LostFocus
        Try
            ' Skipped while the form fills itself or when the box is empty.
            If Loading Or txtVoucherNumber.Text = "" Then Exit Sub
            Dim No As String = txtVoucherNumber.Text
            ' The form is reset before the lookup, keeping the typed number, so lines from the
            ' previous voucher don't remain in the grid.
            ClearControls()
            txtVoucherNumber.Text = No
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            ' Enquiry right GLTrClENQ must be 1.
            If frmParent.GLTrClENQ <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If
            ClearControls()
            txtVoucherNumber.Text = ""
            frmCashLodgementLK.Location = New System.Drawing.Point(400, 600)
            frmCashLodgementLK.ShowDialog()
            ' The box was blanked, so RetrieveData loads something only if the lookup dialog
            ' filled the number.
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub RetrieveData()
        If txtVoucherNumber.Text = "" Then Exit Sub
        ' Ordered by SerialNo, so the header row sets the currency and account lists before any
        ' bank line is added.
        Dim Rows As DataTable = PostQuery(2, "select * from CashLodgement where CompanyCode=? and AcctYear=? and VoucherNumber=? order by SerialNo", _
                                          frmParent.CoyCode & "", frmParent.AcctYear & "", txtVoucherNumber.Text)
        ' No stored rows means a new voucher. VarAction becomes "ADD" only with GLTrClDAT = 1,
        ' otherwise it stays "".
        If Rows.Rows.Count = 0 Then
            If frmParent.GLTrClDAT = 1 Then VarAction = "ADD"
            Exit Sub
        End If
        ' An existing voucher is shown only to users with the enquiry right.
        If frmParent.GLTrClENQ <> 1 Then
            MsgBox("User not authorised to do Cash Lodgement Enquiry", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        VarAction = ""
        ' Without GLTrClMOD = 1, VarAction stays "" and the voucher is view-only.
        If frmParent.GLTrClMOD = 1 Then VarAction = "MODIFY"
        Loading = True
        Try
            For Each r As DataRow In Rows.Rows
                ' The currency is set and LoadAccounts run before the cash account is selected, so
                ' the list already holds that currency's accounts.
                If CInt(r("SerialNo")) = 0 Then
                    cmbCurrency.SelectedValue = r("CurrencyCode") & ""
                    LoadAccounts()
                    txtExchangeRate.Text = Format(r("ExchangeRate"), "Standard")
                    If IsDate(r("TransDate")) Then dtpDate.Value = CDate(r("TransDate"))
                    cmbCashAccount.SelectedValue = r("CashAccount") & ""
                    txtLodgersName.Text = r("LodgersName") & ""
                    txtDesc.Text = r("ItemDesc") & ""
                Else
                    ' Values go in column order: serial, description, bank and amount.
                    dgvLodgement.Rows.Add(r("SerialNo"), r("ItemDesc") & "", r("ReceivingBank") & "", Format(r("ItemAmount"), "Standard"))
                End If
            Next
        Finally
            ' Reset even when filling fails, so the handlers are not left switched off.
            Loading = False
        End Try
        CalculateTotal()
    End Sub

    Private Function ItemRows() As List(Of DataGridViewRow)
        Return PostGridRows(dgvLodgement)
    End Function

    Private Sub CalculateTotal()
        Dim Total As Double = 0
        For Each r As DataGridViewRow In ItemRows()
            ' Rows are renumbered from 1 by position, so after row 2 of 3 is deleted the third
            ' becomes 2. These numbers become the item SerialNo, since the header is 0.
            r.Cells("clmSN").Value = r.Index + 1
            Total = Total + PostNum(r.Cells("clmAmount").Value)
        Next
        txtTotal.Text = Format(Total, "Standard")
    End Sub

    Private Sub dgvLodgement_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLodgement.CellEndEdit
        PostAmountCell(dgvLodgement, e)
        CalculateTotal()
    End Sub

    Private Sub dgvLodgement_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgvLodgement.RowsRemoved
        ' Rows.Clear in ClearControls fires this while Loading is True, so no total is worked out
        ' then.
        If Not Loading Then CalculateTotal()
    End Sub

    Private Sub dgvLodgement_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles dgvLodgement.DataError
        ' Stops the grid from raising an exception for a cell value it cannot show, such as a bank
        ' missing from the reloaded list.
        e.ThrowException = False
    End Sub

    Private Sub CheckData(ByRef ErrorInd As Object)
        Dim Msg As String = ""
        Dim PeriodNo As Object = 0
        If txtVoucherNumber.Text = "" Then Msg = "Cash Lodgement Number cannot be blank"
        ' Future dates are refused, checked on the date part only.
        If Msg = "" And dtpDate.Value.Date > Now.Date Then Msg = "Cash Lodgement Date cannot be greater than Today"
        If Msg = "" Then
            ' The period check's message is kept only when it sets ErrorInd to "Y".
            GetPeriodNo(frmParent.AcctYear, dtpDate.Text, PeriodNo, Msg, ErrorInd)
            If ErrorInd <> "Y" Then Msg = ""
        End If
        ' Also catches the 0 rate set for a foreign currency.
        If Msg = "" And PostNum(txtExchangeRate.Text) <= 0 Then Msg = "Exchange Rate must be greater than zero"
        If Msg = "" And cmbCashAccount.SelectedValue & "" = "" Then Msg = "Cash Account must be selected"
        If Msg = "" And txtLodgersName.Text = "" Then Msg = "Lodger's Name cannot be blank"
        If Msg = "" And txtDesc.Text = "" Then Msg = "Description cannot be blank"
        If Msg = "" And ItemRows.Count = 0 Then Msg = "There must be at least one bank for the Cash Lodgement"
        If Msg = "" Then
            For Each r As DataGridViewRow In ItemRows()
                ' Only the first bad row is reported, numbered from 1.
                If r.Cells("clmBank").Value & "" = "" Then Msg = "Receiving Bank on Row-> " & r.Index + 1 & " must not be blank" : Exit For
                ' OrElse keeps CDbl from running on a value that is not numeric.
                If Not IsNumeric(r.Cells("clmAmount").Value) OrElse CDbl(r.Cells("clmAmount").Value) <= 0 Then Msg = "Amount on Row-> " & r.Index + 1 & " must be a number greater than zero" : Exit For
            Next
        End If
        If Msg <> "" Then
            MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        Else
            ErrorInd = ""
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Commits a cell still being edited, so its amount counts in the total that AddData saves.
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
            ' A new voucher takes the next number; RetrieveData then marks it "ADD" if that number
            ' is unused.
            NextNumber("LastCashLodgeNumber", "CashLodgePrefix", txtVoucherNumber.Text, Prefix)
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Saves or deletes the lodgement and its GL and bank lines inside the GL, system (voucher
    ''' counter) and audit transactions; any failure rolls them all back.
    ''' </summary>
    Private Sub ManageData(ByVal Action As String)
        ' Marks that transactions were opened, so the Catch rolls back only then.
        Dim Opened As Boolean = False
        Try
            Dim ErrorInd As Object = ""
            Dim Msg As Object = ""
            If Action <> "DELETE" Then
                CheckData(ErrorInd)
                If ErrorInd = "Y" Then Exit Sub
            End If
            PostOpenAll(False)
            Opened = True

            If Action = "ADD" Then
                ' Only a new voucher's number is validated; a failure rolls back before anything
                ' is written.
                ValidateVoucherNumber("CashLodgement", "VoucherNumber", txtVoucherNumber.Text, "LastCashLodgeNumber", ErrorInd, Prefix, "Y", Me.Text, "Cash Lodgement", frmParent.MaxVoucherNo, 2, "Yes")
                If ErrorInd = "Y" Then RollbackOpen() : Exit Sub
            End If
            If Action = "MODIFY" Or Action = "DELETE" Then
                ' MODIFY deletes the stored rows and AddData writes them again; DELETE stops after
                ' this delete. Only CashLodgement is touched, never CashLodgement2.
                PostExec(frmParent.GLPostConn, frmParent.GLTx, "delete from CashLodgement where CompanyCode=? and AcctYear=? and VoucherNumber=?", _
                         frmParent.CoyCode & "", frmParent.AcctYear & "", txtVoucherNumber.Text)
            End If

            ' Only a new voucher waits for authorisation, and only while AuthCashLodgement is 1. A
            ' pending voucher is written to CashLodgement2 and skips the GL posting below.
            Dim Pending As Boolean = Action = "ADD" And frmParent.AuthCashLodgement = 1
            If Action <> "DELETE" Then AddData(Pending)

            If Not Pending Then
                ' A fresh DataSet holds the bank lines for the posting. DELETE also passes the
                ' grid rows, with Action "DELETE".
                InitialisePostings.ds = New DataSet
                Dim dt As New DataTable("CashLodgement")
                dt.Columns.Add("SN") : dt.Columns.Add("ItemDesc") : dt.Columns.Add("BankGLAccountCode") : dt.Columns.Add("ItemAmount")
                InitialisePostings.ds.Tables.Add(dt)
                For Each r As DataGridViewRow In ItemRows()
                    dt.Rows.Add(r.Cells("clmSN").Value, r.Cells("clmDesc").Value & "", r.Cells("clmBank").Value & "", CDbl(r.Cells("clmAmount").Value))
                Next
                ' The total and exchange rate are turned into numbers with PostNum before posting.
                InitialisePostings.CashLodgement(Action, Msg, ErrorInd, txtVoucherNumber.Text, PostNum(txtTotal.Text), dtpDate.Text, txtDesc.Text, _
                                                 cmbCurrency.SelectedValue, PostNum(txtExchangeRate.Text), cmbCashAccount.SelectedValue)
                ' A posting error undoes every write, including the deletes and inserts above.
                If ErrorInd = "Y" Then
                    RollbackOpen()
                    MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            End If

            Dim AuditMessage As String = PostAuditMessage(Action, "Cash Lodgement")
            ' Builds one key string, for example "Voucher Number=CL1/Currency Code=…", followed by
            ' each bank and amount.
            Dim AuditKey As String = "Voucher Number=" & txtVoucherNumber.Text & "/Currency Code=" & cmbCurrency.SelectedValue & "/ExchangeRate=" & txtExchangeRate.Text & _
                "/Voucher Date=" & dtpDate.Text & "/CashAccount=" & cmbCashAccount.SelectedValue & "/Lodger=" & txtLodgersName.Text & "/Desc=" & txtDesc.Text
            For Each r As DataGridViewRow In ItemRows()
                AuditKey = AuditKey & "/---Items Created--- Bank=" & r.Cells("clmBank").Value & "/Amount=" & r.Cells("clmAmount").Value
            Next
            AuditTransaction("Cash Lodgement", AuditMessage, AuditKey)

            ' Commits only after the audit row has been written in the same pass.
            PostCommitAll(False)

            PostDoneMessage(Action, "Cash Lodgement", txtVoucherNumber.Text, Me.Text)
            ' The saved voucher is reloaded so the form shows what was stored. After a DELETE,
            ' RetrieveData finds no rows and marks the number "ADD".
            Dim SavedNo As String = txtVoucherNumber.Text
            ClearControls()
            txtVoucherNumber.Text = SavedNo
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' Rolls back only when PostOpenAll had run; a CheckData failure exits before that.
            If Opened Then RollbackOpen()
        End Try
    End Sub

    ''' <summary>
    ''' The header row (SerialNo 0) and one row per bank, in CashLodgement or, while waiting for
    ''' authorisation, in CashLodgement2.
    ''' </summary>
    Private Sub AddData(ByVal Pending As Boolean)
        ' A pending voucher goes to CashLodgement2 with Authorise blank; a posted one records the
        ' current user. PreparedBy is always the current user.
        Dim TableName As String = "CashLodgement"
        Dim Authorise As String = frmParent.UID & ""
        If Pending Then TableName = "CashLodgement2" : Authorise = ""
        ' The header is SerialNo 0 and carries the total from txtTotal, which btnSave recalculated
        ' just before.
        PostExec(frmParent.GLPostConn, frmParent.GLTx, "insert into " & TableName & "(CompanyCode,AcctYear,VoucherNumber,SerialNo,CurrencyCode,ExchangeRate," & _
                 "CashAccount,TotalAmountLodged,TransDate,LodgersName,ItemDesc,Authorise,PreparedBy) values(?,?,?,?,?,?,?,?,?,?,?,?,?)", _
                 frmParent.CoyCode & "", frmParent.AcctYear & "", txtVoucherNumber.Text, 0, cmbCurrency.SelectedValue & "", PostNum(txtExchangeRate.Text), _
                 cmbCashAccount.SelectedValue & "", PostNum(txtTotal.Text), dtpDate.Value.Date, txtLodgersName.Text, txtDesc.Text, Authorise, frmParent.UID & "")
        For Each r As DataGridViewRow In ItemRows()
            ' Each bank line takes its SerialNo from clmSN as numbered by CalculateTotal, so
            ' serials run 1..n with no gaps.
            PostExec(frmParent.GLPostConn, frmParent.GLTx, "insert into " & TableName & "(CompanyCode,AcctYear,VoucherNumber,SerialNo,ItemDesc,ReceivingBank,ItemAmount) " & _
                     "values(?,?,?,?,?,?,?)", frmParent.CoyCode & "", frmParent.AcctYear & "", txtVoucherNumber.Text, CInt(r.Cells("clmSN").Value), _
                     r.Cells("clmDesc").Value & "", r.Cells("clmBank").Value & "", CDbl(r.Cells("clmAmount").Value))
        Next
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
