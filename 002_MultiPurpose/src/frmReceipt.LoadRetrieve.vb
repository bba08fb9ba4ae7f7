Partial Public Class frmReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The screen serves five kinds of receipt by TransSource: "ARP" and "POS" (Receipts, against
    ''' customer invoices), "CustDeposit" (CustomerDeposit, no invoices), "SCHOOL" (StudentReceipt,
    ''' against student invoices, with a term) and "CHURCH" (VowsFufilled, against vows).
    ''' </summary>
    Private Sub frmReceipt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("No Base Currency Selected, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
            End If
            formProperties(Me)
            Me.DoubleBuffered = True
            ButtonImages("LookUp", btnLookup)
            tbrButtons.ImageList = frmParent.ImageList1
            ' An empty TransSource, Nothing included since & "" turns it into "", makes the screen
            ' a plain ARP receipt, and the Select Case blocks in NewReceiptNumber and Rights fall
            ' to their Case Else for it.
            If TransSource & "" = "" Then TransSource = "ARP"

            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            ' The system date label's text is converted to the picker's date, so a new receipt
            ' starts on the system date, not the machine clock.
            dtpDate.Value = frmParent.lblSysDate.Text

            ComboBoxDs = New DataSet
            ' InvoiceNoDS is the table FillInvoiceLine searches by InvoiceNo for InvoiceAmount, so
            ' these two column names must match what it selects.
            InvoiceNoDS = New DataSet
            InvoiceNoDS.Tables.Add("Invoices")
            InvoiceNoDS.Tables(0).Columns.Add("InvoiceNo")
            InvoiceNoDS.Tables(0).Columns.Add("InvoiceAmount")

            ' A deposit is not set against invoices, so its lines show no invoice column;
            ' RetrieveData also skips the invoice reload for it.
            If TransSource = "CustDeposit" Then clmInvoiceNumber.Visible = False
            If TransSource = "SCHOOL" Then
                lblCustomer.Text = "Student"
                lblterm.Visible = True
                cmbTerm.Visible = True
            End If
            If TransSource = "CHURCH" Then
                lblCustomer.Text = "Member"
                clmInvoiceNumber.HeaderText = "Vow Number"
            End If
            ' School and church receipts print the payer's code and the school details, which the
            ' second receipt layout carries.
            ReceiptFormat = "Format 1"
            If TransSource = "SCHOOL" Or TransSource = "CHURCH" Then ReceiptFormat = "Format 2"

            ' The currency box must be bound before ClearControls, which selects the base currency
            ' by its EntryCode and then loads payers for it.
            Dim Currencies As DataTable = PostVouchers.PostQuery(1, "select EntryCode,Description from Entries where CompanyCode=? and EntryType='Currency' order by Description", frmParent.CoyCode & "")
            cmbCurrency.DataSource = Currencies
            cmbCurrency.DisplayMember = "Description"
            cmbCurrency.ValueMember = "EntryCode"

            ' The receiving modes are loaded into the parent form's PaymentReceiptModeDS before
            ' its first table is bound here.
            frmARPMenu.LoadReceivingModes()
            CmbReceivingMode.DataSource = frmParent.PaymentReceiptModeDS.Tables(0)
            CmbReceivingMode.DisplayMember = "Description"
            CmbReceivingMode.ValueMember = "EntryCode"

            ' ClearControls resets the screen but keeps the receipt number, so the next number is
            ' drawn after it. RetrieveData then looks that number up and, finding nothing stored,
            ' opens the screen for adding when the user has the data entry right.
            ClearControls()
            NewReceiptNumber()

            ' ExtVoucherNumber marks a number that came from outside; while it is set,
            ' txtReceiptNumber_LostFocus does not reload and RetrieveData disables the controls.
            ExtVoucherNumber = ""
            ' A voucher number handed in from another screen is shown once, read-only.
            If VoucherNo & "" <> "" Then
                txtReceiptNumber.Text = VoucherNo
                VoucherNo = ""
                ExtVoucherNumber = "Y"
            End If
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the next number from a counter and prefix pair chosen by kind, passing the receipt box
    ''' and Prefix along; ARP and any unlisted TransSource share the general receipt counter.
    ''' </summary>
    Private Sub NewReceiptNumber()
        Select Case TransSource
            Case "POS"
                AutoVoucherNo.NextNumber("POSLastReceiptNumber", "POSReceiptPrefix", txtReceiptNumber.Text, Prefix)
            Case "CustDeposit"
                AutoVoucherNo.NextNumber("LastCustomerDepositNumber", "CustomerDepositPrefix", txtReceiptNumber.Text, Prefix)
            Case "SCHOOL"
                AutoVoucherNo.NextNumber("LastStudentReceiptNumber", "StudentReceiptPrefix", txtReceiptNumber.Text, Prefix)
            Case "CHURCH"
                AutoVoucherNo.NextNumber("LastChurchIncomeNo", "ChurchIncomePrefix", txtReceiptNumber.Text, Prefix)
            Case Else
                AutoVoucherNo.NextNumber("LastReceiptNumber", "ReceiptPrefix", txtReceiptNumber.Text, Prefix)
        End Select
    End Sub

    ''' <summary>
    ''' Enquiry (0), data entry (1) and modify (2) rights of the receipt kind.
    ''' </summary>
    Private Function Rights(ByVal Index As Integer) As Object
        ' The three flags of each kind are in enquiry, data entry, modify order, so Index 0, 1 and
        ' 2 pick them; any other Index is outside the array and throws.
        Dim Flags() As Object
        Select Case TransSource
            Case "POS"
                Flags = {frmParent.POSTrReceiptENQ, frmParent.POSTrReceiptDAT, frmParent.POSTrReceiptMOD}
            Case "CustDeposit"
                Flags = {frmParent.ARPRecTrDirCustDepENQ, frmParent.ARPRecTrDirCustDepDAT, frmParent.ARPRecTrDirCustDepMOD}
            Case "SCHOOL"
                Flags = {frmParent.SchoolSchoolReceiptENQ, frmParent.SchoolSchoolReceiptDAT, frmParent.SchoolSchoolReceiptMOD}
            Case "CHURCH"
                Flags = {frmParent.ChurchIncomeVowsFufilVowENQ, frmParent.ChurchIncomeVowsFufilVowDAT, frmParent.ChurchIncomeVowsFufilVowMOD}
            Case Else
                Flags = {frmParent.ARPRecTrReceiptsENQ, frmParent.ARPRecTrReceiptsDAT, frmParent.ARPRecTrReceiptsMOD}
        End Select
        ' Callers compare the result to 1, so any other flag value means the right is not held.
        Return Flags(Index)
    End Function

    ''' <summary>
    ''' The table of the receipt kind, its database and whether it is kept by accounting year.
    ''' </summary>
    Private Sub ReceiptTable(ByRef TableName As String, ByRef DBIndex As Integer, ByRef ByYear As Boolean)
        ' The defaults suit ARP and POS. A customer deposit changes only the table, so it stays in
        ' database 3 and is keyed by accounting year, while school and church receipts use their
        ' own databases and are matched by company and number alone.
        TableName = "Receipts" : DBIndex = 3 : ByYear = True
        If TransSource = "CustDeposit" Then TableName = "CustomerDeposit"
        If TransSource = "SCHOOL" Then TableName = "StudentReceipt" : DBIndex = 6 : ByYear = False
        If TransSource = "CHURCH" Then TableName = "VowsFufilled" : DBIndex = 5 : ByYear = False
    End Sub

    ''' <summary>
    ''' Payers for the receipt kind into ComboBoxDs (CustCode, CustName and, for students,
    ''' StudentClass): customers of the selected currency, students or church members. The GL
    ''' accounts of the currency fill the account column, after a blank row that stands for the
    ''' receivables account.
    ''' </summary>
    Private Sub LoadList()
        ' A base-currency receipt converts at 1.00; any other currency starts at 0, which
        ' CheckData rejects, so the user must key a rate.
        If cmbCurrency.SelectedValue & "" = frmParent.BaseCurrencyCode Then
            txtExchangeRate.Text = Format(1, "Standard")
        Else
            txtExchangeRate.Text = 0
        End If
        ' Each query returns the same five column names, so the combo and the name building below
        ' work for every kind; the blank StudentClass keeps customers and members in that shape.
        Dim Sql As String = "select CustomerNo as CustCode,Surname,FirstName,OtherName,'' as StudentClass from Customers where CompanyCode=? and CurrencyCode=? order by Surname"
        Dim DBIndex As Integer = 3
        If TransSource = "SCHOOL" Then
            Sql = "select StudentNo as CustCode,Surname,FirstName,OtherName,StudentClass from Students where CompanyCode=? order by Surname"
            DBIndex = 6
        End If
        If TransSource = "CHURCH" Then
            Sql = "select MemberNo as CustCode,Surname,FirstName,OtherName,'' as StudentClass from Members where CompanyCode=? order by Surname"
            DBIndex = 5
        End If
        Dim Conn As Object = NewConnection(DBIndex)
        Conn.Open()
        Dim Payers As DataTable
        ' Only the customer query, on database 3, takes the currency as a second parameter;
        ' students and members are listed whatever the currency.
        If DBIndex = 3 Then
            Payers = ParamTable(Conn, Sql, frmParent.CoyCode & "", cmbCurrency.SelectedValue & "")
        Else
            Payers = ParamTable(Conn, Sql, frmParent.CoyCode & "")
        End If
        Conn.Close()
        Payers.TableName = "Payers"
        ' Names are joined in surname, first, other order and trimmed, e.g. Surname Doe, FirstName
        ' Ann and an empty OtherName give "Doe Ann".
        Payers.Columns.Add("CustName")
        For Each Row As DataRow In Payers.Rows
            Row("CustName") = (Row("Surname") & " " & Row("FirstName") & " " & Row("OtherName")).Trim()
        Next
        ' The combo is unbound before ComboBoxDs is replaced, so it is never left bound to the
        ' dropped table.
        cmbCustomer.DataSource = Nothing
        ComboBoxDs = New DataSet
        ComboBoxDs.Tables.Add(Payers)
        cmbCustomer.DataSource = ComboBoxDs.Tables(0)
        cmbCustomer.DisplayMember = "CustName"
        cmbCustomer.ValueMember = "CustCode"
        ' No payer is selected after a reload; callers that need one, such as RetrieveData, set it
        ' afterwards.
        cmbCustomer.SelectedValue = ""

        ' GL accounts come from database 2, limited to the selected currency and to rows whose
        ' AccountHead is N.
        Conn = NewConnection(2)
        Conn.Open()
        Dim Accounts As DataTable = ParamTable(Conn, "select AcctCode,AcctName from GLAccounts where CompanyCode=? and CurrencyCode=? and AccountHead=? order by AcctName", _
                                               frmParent.CoyCode & "", cmbCurrency.SelectedValue & "", "N")
        Conn.Close()
        ' Lines saved without a GL account hold an empty code; the blank first row gives that code
        ' a match in the combo column.
        Accounts.Rows.InsertAt(Accounts.NewRow(), 0)
        Accounts.Rows(0)("AcctCode") = ""
        Accounts.Rows(0)("AcctName") = " "
        clmGLAccount.DataSource = Accounts
        clmGLAccount.DisplayMember = "AcctName"
        clmGLAccount.ValueMember = "AcctCode"
    End Sub

    ''' <summary>
    ''' Returns the screen to an empty receipt in the base currency; the receipt number stays.
    ''' </summary>
    Private Sub ClearControls()
        ' An empty VarAction blocks Save and Delete until RetrieveData grants an action.
        VarAction = ""
        Authorise = ""
        StudentClass = ""
        ' The currency is set before LoadList because LoadList filters customers and GL accounts
        ' by the selected currency.
        cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode
        LoadList()
        txtExchangeRate.Text = Format(1, "Standard")
        dtpDate.Value = frmParent.lblSysDate.Text
        CmbReceivingMode.SelectedValue = ""
        ' The bank or cash list depends on a receiving mode, so it is emptied along with the mode
        ' and refilled by LoadReceivingBankComboBox once a mode is picked.
        CmbBankCash.DataSource = Nothing
        lblBankCash.Text = "Receiving Bank"
        lblChequeNumber.Visible = False
        txtChequeNumber.Visible = False
        txtChequeNumber.Text = ""
        txtTotalReceiptValue.Text = Format(0, "Standard")
        txtTotalItems.Text = Format(0, "Standard")
        txtDescription.Text = ""
        cmbTerm.SelectedItem = Nothing
        ' Clearing the grid leaves only its empty entry row, which CalculateItemTotal and
        ' CheckData skip by stopping at Rows.Count - 2.
        dgvReceipt.Rows.Clear()
        ' The snapshots are cleared with the screen, so ModifyCheck never compares against a
        ' receipt loaded earlier.
        ClearOldControls()
    End Sub

    ''' <summary>
    ''' Empties the header snapshots and the six per-line lists that RetrieveData fills in grid
    ''' order; ModifyCheck reads the lists by the same index as the grid rows.
    ''' </summary>
    Private Sub ClearOldControls()
        ExchangeRateOld = "" : DateOld = "" : TotalReceiptValueOld = "" : DescriptionOld = ""
        ChequeNumberOld = "" : CurrencyOld = "" : CustomerOld = "" : ReceivingModeOld = ""
        BankCashOld = "" : TermOld = ""
        ArrDesc.Clear()
        ArrInvoiceNo.Clear()
        ArrGLAccount.Clear()
        ArrTotalAmount.Clear()
        ArrInvoiceAmount.Clear()
        ArrInvoiceBalance.Clear()
    End Sub

    ''' <summary>
    ''' Loads the receipt in txtReceiptNumber (SerialNo 0 is the header, the rest the lines). With
    ''' none stored the screen is for adding; a stored one needs the enquiry right, and the modify
    ''' right leaves it ready to delete or change.
    ''' </summary>
    Private Sub RetrieveData()
        ' Nothing is looked up without a number, so VarAction stays as ClearControls left it.
        If txtReceiptNumber.Text = "" Then Exit Sub
        Dim TableName As String = "", DBIndex As Integer, ByYear As Boolean
        ReceiptTable(TableName, DBIndex, ByYear)
        Dim Conn As Object = NewConnection(DBIndex)
        Conn.Open()
        Dim Rows As DataTable
        ' Receipts and deposits are numbered within an accounting year, so the year is part of the
        ' key; school and church receipts are found by company and number only.
        If ByYear Then
            Rows = ParamTable(Conn, "select * from " & TableName & " where CompanyCode=? and AcctYear=? and VoucherNumber=? order by SerialNo", _
                              frmParent.CoyCode & "", frmParent.AcctYear & "", txtReceiptNumber.Text)
        Else
            Rows = ParamTable(Conn, "select * from " & TableName & " where CompanyCode=? and VoucherNumber=? order by SerialNo", _
                              frmParent.CoyCode & "", txtReceiptNumber.Text)
        End If
        Conn.Close()
        ' No stored rows means a new receipt. Only the data entry right turns the screen to ADD;
        ' without it, Save stays refused.
        If Rows.Rows.Count = 0 Then
            If Rights(1) = 1 Then VarAction = "ADD"
            Exit Sub
        End If
        If Rights(0) <> 1 Then
            MsgBox("User not authorised to do Receipts Enquiry", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' DELETE here means a stored record is open for change. Save turns it into MODIFY only
        ' when ModifyCheck finds a difference, and Delete needs it as it is.
        If Rights(2) = 1 Then VarAction = "DELETE"

        ' Ordering by SerialNo brings the header first, so the currency, payer and invoice list
        ' are in place before any line looks up an invoice balance.
        For Each Row As DataRow In Rows.Rows
            If Val(Row("SerialNo") & "") = 0 Then
                ' The currency goes in before LoadList and the payer after it, because LoadList
                ' rebuilds the payer list for that currency and clears the selection.
                cmbCurrency.SelectedValue = Row("CurrencyCode") & ""
                LoadList()
                txtExchangeRate.Text = Format(Val(Row("ExchangeRate") & ""), "Standard")
                If IsDate(Row("TransDate")) Then dtpDate.Value = CDate(Row("TransDate"))
                cmbCustomer.SelectedValue = Row("CustomerCode") & ""
                ' The payer's invoices are reloaded only after the payer is set; deposits have
                ' none.
                If TransSource <> "CustDeposit" Then ReloadInvoiceNo()
                txtTotalReceiptValue.Text = Format(Val(Row("ItemAmount") & ""), "Standard")
                txtDescription.Text = Row("ItemDesc") & ""
                Authorise = Row("Authorise") & ""
                ' The mode is set first because the bank or cash list is loaded for it, and only
                ' then can the stored ReceivingCode be selected; ManagePaymentMode follows before
                ' the cheque number is put back.
                CmbReceivingMode.SelectedValue = Row("ReceivingMode") & ""
                LoadReceivingBankComboBox()
                CmbBankCash.SelectedValue = Row("ReceivingCode") & ""
                ManagePaymentMode()
                txtChequeNumber.Text = Row("ChequeNumber") & ""
                If TransSource = "SCHOOL" Then
                    ' The class goes into StudentClass rather than onto a control, and the term is
                    ' read only for school receipts.
                    StudentClass = Row("SudentClass") & ""
                    cmbTerm.SelectedItem = Row("Term") & ""
                End If
            Else
                Dim InvoiceNo As Object = ""
                Dim InvoiceAmount As Double = 0
                ' Tables without an InvoiceNo column give lines with no invoice, a zero invoice
                ' amount and a zero balance.
                If Rows.Columns.Contains("InvoiceNo") Then
                    InvoiceNo = Row("InvoiceNo") & ""
                    InvoiceAmount = Val(Row("InvoiceAmount") & "")
                End If
                Dim LineAmount As Double = Val(Row("ItemAmount") & "")
                ' The balance counts this receipt's own line as unpaid, so saving it unchanged
                ' marks the invoice as before.
                Dim Balance As Double = InvoiceAmount
                ' E.g. an invoice of 1,000.00 with 600.00 received against it, 200.00 of that on
                ' this line, shows a balance of 1,000 - 600 + 200 = 600.00.
                If InvoiceNo <> "" Then
                    Dim Paid As Object = 0
                    GetTotalReceiptOnInvoice(Paid, InvoiceNo)
                    Balance = InvoiceAmount - Val(Paid & "") + LineAmount
                End If
                ' The values fill the grid columns left to right; the last keeps the stored line
                ' amount, which FillInvoiceLine adds back if the invoice is chosen again.
                dgvReceipt.Rows.Add(Row("SerialNo"), Row("ItemDesc") & "", InvoiceNo, Row("ItemGlAccount") & "", Format(LineAmount, "Standard"), _
                                    InvoiceAmount, Balance, LineAmount)
                ' The lists grow in step with the rows just added, one entry per line, which
                ' ModifyCheck relies on when it compares row i with entry i.
                ArrDesc.Add(Row("ItemDesc") & "")
                ArrInvoiceNo.Add(InvoiceNo)
                ArrGLAccount.Add(Row("ItemGlAccount") & "")
                ArrTotalAmount.Add(LineAmount)
                ArrInvoiceAmount.Add(InvoiceAmount)
                ArrInvoiceBalance.Add(Balance)
            End If
        Next
        ' Lines are renumbered and totalled before the snapshot, so the values recorded as
        ' unchanged are the formatted ones.
        CalculateItemTotal()

        ' The snapshot is taken only after every control is set, because LoadList and the
        ' formatting above rewrite controls; taken earlier, an untouched receipt could look
        ' modified.
        ExchangeRateOld = txtExchangeRate.Text
        ' The date is kept as its displayed text in the custom format, so only a change visible in
        ' that format counts.
        DateOld = dtpDate.Text
        TotalReceiptValueOld = txtTotalReceiptValue.Text
        DescriptionOld = txtDescription.Text
        ChequeNumberOld = txtChequeNumber.Text
        CurrencyOld = cmbCurrency.SelectedValue & ""
        CustomerOld = cmbCustomer.SelectedValue & ""
        ReceivingModeOld = CmbReceivingMode.SelectedValue & ""
        BankCashOld = CmbBankCash.SelectedValue & ""
        TermOld = cmbTerm.SelectedItem & ""

        If ExtVoucherNumber <> "" Then DisableControls()
    End Sub

    ''' <summary>
    ''' Sets ModInd to "Y" when the header or a line differs from what RetrieveData loaded.
    ''' </summary>
    Private Sub ModifyCheck(ByRef ModInd)
        ' ModInd is only ever set to Y, never cleared, so the caller must start it at another
        ' value, as the toolbar does with N.
        If txtExchangeRate.Text <> ExchangeRateOld & "" Then ModInd = "Y"
        If dtpDate.Text <> DateOld & "" Then ModInd = "Y"
        ' Totals compare as numbers with commas removed, so "1,200.00" and "1200" count as equal.
        If Val(Replace(txtTotalReceiptValue.Text, ",", "")) <> Val(Replace(TotalReceiptValueOld & "", ",", "")) Then ModInd = "Y"
        If txtDescription.Text <> DescriptionOld & "" Then ModInd = "Y"
        If txtChequeNumber.Text <> ChequeNumberOld & "" Then ModInd = "Y"
        If cmbCurrency.SelectedValue & "" <> CurrencyOld & "" Then ModInd = "Y"
        If cmbCustomer.SelectedValue & "" <> CustomerOld & "" Then ModInd = "Y"
        If CmbReceivingMode.SelectedValue & "" <> ReceivingModeOld & "" Then ModInd = "Y"
        If CmbBankCash.SelectedValue & "" <> BankCashOld & "" Then ModInd = "Y"
        If cmbTerm.SelectedItem & "" <> TermOld & "" Then ModInd = "Y"
        ' Rows.Count includes the empty entry row, so 3 lines give 4 rows; a different count is a
        ' change and stops here, before the lists run out of entries.
        If dgvReceipt.Rows.Count - 1 <> ArrDesc.Count Then
            ModInd = "Y"
            Exit Sub
        End If
        ' Only description, invoice, GL account and amount are compared; invoice amount and
        ' balance are derived from them.
        For i = 0 To dgvReceipt.Rows.Count - 2
            If dgvReceipt.Rows(i).Cells("clmDesc").Value & "" <> ArrDesc(i) & "" Then ModInd = "Y"
            If dgvReceipt.Rows(i).Cells("clmInvoiceNumber").Value & "" <> ArrInvoiceNo(i) & "" Then ModInd = "Y"
            If dgvReceipt.Rows(i).Cells("clmGLAccount").Value & "" <> ArrGLAccount(i) & "" Then ModInd = "Y"
            If Val(Replace(dgvReceipt.Rows(i).Cells("clmTotal").Value & "", ",", "")) <> Val(ArrTotalAmount(i) & "") Then ModInd = "Y"
        Next
    End Sub

    ''' <summary>
    ''' Sets ErrMsg to "Y" at the first field that stops the save and says which one.
    ''' </summary>
    Private Sub CheckData(ByRef ErrMsg)
        ' The checks run in order, and the ElseIf chain keeps the first failure, so one message is
        ' shown per save attempt.
        Dim Msg As String = ""
        If txtReceiptNumber.Text = "" Then
            Msg = "Receipt Number cannot be blank"
        ElseIf dtpDate.Value > Now Then
            Msg = "Transaction Date cannot be greater than Today"
        ElseIf cmbCustomer.SelectedValue & "" = "" Then
            Msg = lblCustomer.Text & " must be selected"
        ElseIf cmbCurrency.SelectedValue & "" = "" Then
            Msg = "Currency must be selected"
        ElseIf Not IsNumeric(txtExchangeRate.Text) OrElse CDbl(txtExchangeRate.Text) = 0 Then
            Msg = "Exchange Rate cannot be zero"
        ElseIf CmbReceivingMode.SelectedValue & "" = "" Then
            Msg = "Receiving Mode must be selected"
        ElseIf CmbBankCash.SelectedValue & "" = "" Then
            Msg = "Receiving " & CmbReceivingMode.Text & " Account must be selected"
        ElseIf txtChequeNumber.Visible And txtChequeNumber.Text = "" Then
            Msg = lblChequeNumber.Text & " cannot be blank"
        ElseIf Not IsNumeric(txtTotalReceiptValue.Text) OrElse CDbl(txtTotalReceiptValue.Text) <= 0 Then
            Msg = "Receipt Value must be an amount GREATER THAN 0"
        ElseIf txtDescription.Text = "" Then
            Msg = "Receipt Description cannot be blank"
        ElseIf TransSource = "SCHOOL" And cmbTerm.SelectedItem & "" = "" Then
            Msg = "Term must be selected"
        ElseIf dgvReceipt.Rows.Count - 2 < 0 Then
            Msg = "There must be at least one item for the Receipt"
        End If
        If Msg = "" Then
            ' The line checks stop at the first bad row and report it numbered from 1.
            For i = 0 To dgvReceipt.Rows.Count - 2
                If dgvReceipt.Rows(i).Cells("clmDesc").Value & "" = "" Then
                    Msg = "Item Description on Row-> " & i + 1 & " must not be blank" : Exit For
                End If
                If Not IsNumeric(dgvReceipt.Rows(i).Cells("clmTotal").Value) OrElse CDbl(dgvReceipt.Rows(i).Cells("clmTotal").Value) <= 0 Then
                    Msg = "Total Amount on Row-> " & i + 1 & " must be an amount GREATER THAN 0" : Exit For
                End If
                ' Empty cells are given 0 or an empty string here, so the save that follows finds
                ' a value in every line column.
                If dgvReceipt.Rows(i).Cells("clmInvoiceAmount").Value Is Nothing Then dgvReceipt.Rows(i).Cells("clmInvoiceAmount").Value = 0
                If dgvReceipt.Rows(i).Cells("clmInvoiceBalance").Value Is Nothing Then dgvReceipt.Rows(i).Cells("clmInvoiceBalance").Value = 0
                If dgvReceipt.Rows(i).Cells("clmInvoiceNumber").Value Is Nothing Then dgvReceipt.Rows(i).Cells("clmInvoiceNumber").Value = ""
                If dgvReceipt.Rows(i).Cells("clmGLAccount").Value Is Nothing Then dgvReceipt.Rows(i).Cells("clmGLAccount").Value = ""
            Next
        End If
        ' Both boxes hold Standard-formatted text, which CDbl reads with its group separators; a
        ' difference of any size stops the save.
        If Msg = "" AndAlso CDbl(txtTotalReceiptValue.Text) <> CDbl(txtTotalItems.Text) Then
            Msg = "Receipt Value must be equal to Total Receipt Items Value"
        End If
        If Msg = "" Then
            ' The accounting period is checked last, only when everything else has passed, and its
            ' message becomes the one shown.
            Dim PeriodNo As Object = 0, PeriodMsg As Object = "", PeriodError As Object = ""
            GetPeriodNo(frmParent.AcctYear, dtpDate.Text, PeriodNo, PeriodMsg, PeriodError)
            If PeriodError = "Y" Then Msg = PeriodMsg
        End If
        If Msg <> "" Then
            MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
            ErrMsg = "Y"
        End If
    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Try
            Dim ClickedItem As ToolBarButton = e.Button
            Dim ModifyFlag As Object = "N"
            ' Save and Delete both need an action granted by RetrieveData; an empty VarAction
            ' means the right is missing or no number was looked up.
            If ClickedItem.Equals(tbrSave) Or ClickedItem.Equals(tbrDelete) Then
                If VarAction = "" Then
                    MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            End If
            If ClickedItem.Equals(tbrSave) Then
                ' EndEdit commits a cell still being typed and the totals are recomputed, so
                ' CheckData compares the current line total.
                dgvReceipt.EndEdit()
                CalculateItemTotal()
                ' For an opened record, an unchanged screen cancels the save and a changed one is
                ' saved as MODIFY; a new receipt keeps ADD and goes straight to the checks.
                If VarAction = "DELETE" Then
                    ModifyCheck(ModifyFlag)
                    If ModifyFlag <> "Y" Then
                        MsgBox("There are no changes made to the record, Save operation cancelled", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    End If
                    VarAction = "MODIFY"
                End If
                Dim ErrMsg As Object = ""
                CheckData(ErrMsg)
                If ErrMsg = "Y" Then Exit Sub
                ' ManageData runs only once CheckData has reported no error, and RollbackOpen
                ' follows it here as in the delete path.
                ManageData()
                RollbackOpen()
            End If
            If ClickedItem.Equals(tbrDelete) Then
                ' Deleting is allowed only with a stored record open under the modify right, which
                ' RetrieveData marks as DELETE.
                If VarAction <> "DELETE" Then
                    MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                ManageData()
                RollbackOpen()
            End If
            If ClickedItem.Equals(tbrPrint) Then PrintData()
            If ClickedItem.Equals(tbrClose) Then Me.Close()
            If ClickedItem.Equals(tbrNew) Then
                ' New clears the screen, draws the next number and looks it up, leaving ADD when
                ' that number is unused and the data entry right is held.
                ClearControls()
                NewReceiptNumber()
                RetrieveData()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Lists this kind's receipts and returns the number double-clicked, or "" when the list is
    ''' closed.
    ''' </summary>
    Private Function ChooseReceipt() As String
        Dim TableName As String = "", DBIndex As Integer, ByYear As Boolean
        ReceiptTable(TableName, DBIndex, ByYear)
        Dim Conn As Object = NewConnection(DBIndex)
        Conn.Open()
        ' Only header rows, SerialNo 0, are listed, so each receipt shows once with its total.
        Dim Sql As String = "select VoucherNumber,TransDate,CustomerCode,ItemDesc,ItemAmount from " & TableName & " where CompanyCode=? and SerialNo=0"
        Dim List As DataTable
        ' The same year rule as RetrieveData applies, so only numbers RetrieveData can load are
        ' offered.
        If ByYear Then
            List = ParamTable(Conn, Sql & " and AcctYear=? order by TransDate", frmParent.CoyCode & "", frmParent.AcctYear & "")
        Else
            List = ParamTable(Conn, Sql & " order by TransDate", frmParent.CoyCode & "")
        End If
        Conn.Close()
        Dim Chosen As String = ""
        Using LookUp As New Form
            LookUp.Text = Me.Text & " Look Up"
            LookUp.StartPosition = FormStartPosition.CenterParent
            LookUp.Size = New Size(700, 420)
            Dim Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, _
                                               .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .DataSource = List}
            LookUp.Controls.Add(Grid)
            ' Double-clicking a header cell gives RowIndex -1 and is ignored; a row sets Chosen
            ' through the closure and closes the dialog.
            AddHandler Grid.CellDoubleClick, Sub(s As Object, ev As DataGridViewCellEventArgs)
                                                 If ev.RowIndex < 0 Then Exit Sub
                                                 Chosen = Grid.Rows(ev.RowIndex).Cells("VoucherNumber").Value & ""
                                                 LookUp.Close()
                                             End Sub
            ' Closing the dialog without a double-click leaves Chosen empty, which the caller
            ' reads as no choice.
            LookUp.ShowDialog(Me)
        End Using
        Return Chosen
    End Function

    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            ' Listing receipts needs the enquiry right of the receipt kind.
            If Rights(0) <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If
            Dim Chosen As String = ChooseReceipt()
            If Chosen = "" Then Exit Sub
            ' The screen is cleared before the chosen number is set and loaded, so no state of the
            ' previous receipt survives.
            ClearControls()
            txtReceiptNumber.Text = Chosen
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub CmbReceivingMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbReceivingMode.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' A new receiving mode reloads the accounts it offers in the receipt's currency.
    ''' </summary>
    Private Sub CmbReceivingMode_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbReceivingMode.SelectionChangeCommitted
        ' This event fires on a user's pick, not when RetrieveData sets the mode in code, which is
        ' why RetrieveData calls the same two methods itself.
        Try
            LoadReceivingBankComboBox()
            ManagePaymentMode()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub txtReceiptNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReceiptNumber.LostFocus
        Try
            ' A handed-in number is not reloaded when the box is left.
            If ExtVoucherNumber <> "" Then Exit Sub
            If txtReceiptNumber.Text = "" Then Exit Sub
            ' Leaving the box reloads the typed number, clearing anything entered on screen first.
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub txtReceiptNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReceiptNumber.TextChanged
    End Sub

    Private Sub txtTotalReceiptValue_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalReceiptValue.LostFocus
        ' Non-numeric text is reset to 0.00, and numbers are reformatted, e.g. 1200 becomes
        ' 1,200.00.
        If Not IsNumeric(txtTotalReceiptValue.Text) Then
            MsgBox("Receipt Value must be numeric", MsgBoxStyle.Information, Me.Text)
            txtTotalReceiptValue.Text = Format(0, "Standard")
            Exit Sub
        End If
        txtTotalReceiptValue.Text = Format(CDbl(txtTotalReceiptValue.Text), "Standard")
    End Sub

    Private Sub txtTotalReceiptValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalReceiptValue.TextChanged
    End Sub

    Private Sub dgvReceipt_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvReceipt.CellContentClick
    End Sub

    ''' <summary>
    ''' An invoice no longer open (paid, or of another customer) is added to the invoice list so
    ''' the line can still show it; other data errors are reported.
    ''' </summary>
    Private Sub dgvReceipt_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvReceipt.DataError
        ' A stored line may name an invoice missing from the column's list; adding it lets the
        ' cell display, and the error is not thrown.
        If e.ColumnIndex = clmInvoiceNumber.Index Then
            Dim Value As Object = dgvReceipt.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If Value IsNot Nothing AndAlso Not clmInvoiceNumber.Items.Contains(Value) Then clmInvoiceNumber.Items.Add(Value)
            e.ThrowException = False
        ElseIf e.ColumnIndex = clmGLAccount.Index Then
            ' GL account mismatches are suppressed without a message.
            e.ThrowException = False
        Else
            MsgBox(e.Exception.Message, MsgBoxStyle.Information, "Data Input Error")
        End If
    End Sub

    Private Sub dgvReceipt_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvReceipt.EditingControlShowing
        Dim cbo As ComboBox = TryCast(e.Control, ComboBox)
        If cbo Is Nothing Then Exit Sub
        ' The grid reuses one editing combo, so the handler is taken off before it is put on.
        RemoveHandler cbo.SelectionChangeCommitted, AddressOf InvoiceNumber_SelectionChangeCommitted
        ' Only the invoice column gets the handler; combos of other columns are left without it.
        If dgvReceipt.CurrentCell.ColumnIndex = clmInvoiceNumber.Index Then
            AddHandler cbo.SelectionChangeCommitted, AddressOf InvoiceNumber_SelectionChangeCommitted
        End If
    End Sub

    ''' <summary>
    ''' A pick in the invoice list is committed at once, so CellValueChanged fills the line.
    ''' </summary>
    Private Sub InvoiceNumber_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)
        ' Without this commit the cell value would change only when the cell is left.
        dgvReceipt.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub dgvReceipt_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvReceipt.CellValueChanged
        ' Only the invoice column is handled; the cells FillInvoiceLine writes raise this event
        ' again but leave here.
        If e.RowIndex < 0 OrElse e.ColumnIndex <> clmInvoiceNumber.Index Then Exit Sub
        Try
            ' Mono raises this before the cell holds the new value; the edited value is used then.
            Dim Cell As DataGridViewCell = dgvReceipt.Rows(e.RowIndex).Cells(e.ColumnIndex)
            Dim InvoiceNo As Object = Cell.Value & ""
            If InvoiceNo = "" AndAlso Cell.IsInEditMode Then InvoiceNo = Cell.EditedFormattedValue & ""
            FillInvoiceLine(dgvReceipt.Rows(e.RowIndex), InvoiceNo)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Choosing an invoice fills the line with the invoice amount and what is still owed on it
    ''' (the amount less the receipts against it, this receipt's own line not counted), which the
    ''' line then pays unless changed.
    ''' </summary>
    Private Sub FillInvoiceLine(ByVal Row As DataGridViewRow, ByVal InvoiceNo As Object)
        ' Clearing the invoice zeroes its amount and balance but leaves the line amount and
        ' description as they are.
        If InvoiceNo = "" Then
            Row.Cells("clmInvoiceAmount").Value = 0
            Row.Cells("clmInvoiceBalance").Value = 0
            Exit Sub
        End If
        Dim Amount As Double = 0
        ' Quotes are doubled for the Select filter, e.g. A'1 becomes InvoiceNo='A''1'; an invoice
        ' not found gives an amount of 0, and with duplicates the last row wins.
        For Each Inv As DataRow In InvoiceNoDS.Tables(0).Select("InvoiceNo='" & Replace(InvoiceNo, "'", "''") & "'")
            Amount = Val(Inv("InvoiceAmount") & "")
        Next
        Dim Paid As Object = 0
        GetTotalReceiptOnInvoice(Paid, InvoiceNo)
        ' The line's stored amount, zero on a new line, is added back: e.g. a new line on an
        ' invoice of 500.00 with 150.00 received gives 500 - 150 + 0 = 350.00.
        Dim Balance As Double = Amount - Val(Paid & "") + Val(Row.Cells("clmOldReceiptAmount").Value & "")
        Row.Cells("clmInvoiceAmount").Value = Amount
        Row.Cells("clmInvoiceBalance").Value = Balance
        ' The line amount is overwritten with the balance, so picking an invoice replaces any
        ' amount typed before.
        Row.Cells("clmTotal").Value = Format(Balance, "Standard")
        ' A typed description is kept; only an empty one gets the default text.
        If Row.Cells("clmDesc").Value & "" = "" Then Row.Cells("clmDesc").Value = "PAYMENT FOR INVOICE " & InvoiceNo
        CalculateItemTotal()
    End Sub

    Private Sub dgvReceipt_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvReceipt.RowValidating
        Try
            Dim Row As DataGridViewRow = dgvReceipt.Rows(e.RowIndex)
            ' The empty entry row is not validated, so the user can leave it freely.
            If Row.IsNewRow Then Exit Sub
            dgvReceipt.EndEdit()
            ' A blank amount counts as 0, so the numeric check below passes; CheckData later
            ' rejects amounts of 0 or less.
            If Row.Cells("clmTotal").Value Is Nothing OrElse Row.Cells("clmTotal").Value & "" = "" Then Row.Cells("clmTotal").Value = 0
            If Not IsNumeric(Row.Cells("clmTotal").Value) Then
                MsgBox("Total Amount must be numeric", MsgBoxStyle.Information, Me.Text)
                Row.Cells("clmTotal").ErrorText = "Total Amount must be numeric"
                ' Cancelling keeps the focus in the row until the amount is numeric.
                e.Cancel = True
                Exit Sub
            End If
            Row.Cells("clmTotal").ErrorText = ""
            CalculateItemTotal()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub dgvReceipt_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvReceipt.UserDeletedRow
        ' Removing a line leaves a gap in the numbering and a stale total, both recomputed here.
        CalculateItemTotal()
    End Sub

    Private Sub dgvReceipt_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvReceipt.UserDeletingRow
        If e.Row.IsNewRow Then Exit Sub
        ' The default button is No, so pressing Enter keeps the line.
        If MsgBox("Are you sure you want to Remove Receipt Item from List?", vbYesNo + vbQuestion + vbDefaultButton2) = vbNo Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Numbers the lines 1..n and totals them into txtTotalItems; the last grid row is the empty
    ''' entry row.
    ''' </summary>
    Private Sub CalculateItemTotal()
        Dim Total As Double = 0
        ' The loop stops before the entry row; with 3 lines and 4 rows it covers rows 0 to 2.
        For i = 0 To dgvReceipt.Rows.Count - 2
            dgvReceipt.Rows(i).Cells("clmSN").Value = i + 1
            ' Commas are removed because Val stops at them: "1,200.50" would read as 1 but is read
            ' as 1200.5, and non-numeric text reads as 0.
            Dim Amount As Double = Val(Replace(dgvReceipt.Rows(i).Cells("clmTotal").Value & "", ",", ""))
            ' Each amount is written back formatted, so the grid holds Standard text, the form
            ' ModifyCheck and CheckData read.
            dgvReceipt.Rows(i).Cells("clmTotal").Value = Format(Amount, "Standard")
            Total += Amount
        Next
        txtTotalItems.Text = Format(Total, "Standard")
    End Sub

End Class
