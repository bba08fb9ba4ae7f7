''' <summary>
''' Enters, looks up, modifies and deletes supplier invoices in the SupplierInvoice table. Each
''' invoice is a header row with SerialNo 0 plus one row per grid item, keyed by company, accounting
''' year, vendor number and voucher number. Load caches GL accounts and vendors, and LoadList
''' filters them by CurrencyCode into the combos. RetrieveData sets btnAction to ADD for a new key
''' or DELETE for an existing one, and keeps the loaded values in the *Old fields and Arr lists;
''' editing any of them turns DELETE into MODIFY. btnAction_Click opens GL, stock and audit
''' transactions, runs CheckData and AddData, writes the audit trail and commits all three.
''' </summary>
Public Class frmSupplierInvoice
    ''' <summary>
    ''' Cache of every GL account of the company in all currencies (AcctCode, AcctName,
    ''' CurrencyCode). It is filled once in Load, so changing currency filters it in memory with no
    ''' new query.
    ''' </summary>
    Public GLAccountDs As DataSet
    ''' <summary>
    ''' Cache of every vendor of the company (VendorNo, CurrencyCode, VendorName), filtered by
    ''' LoadList and looked up by RetrieveData to select the vendor of a loaded invoice.
    ''' </summary>
    Public VendorDs As DataSet

    ''' <summary>
    ''' MyLen and MyPos are scratch values shared by every "Name = Code" parse in the form.
    ''' Right(text, MyLen - MyPos - 1) keeps what follows "= ": for "Cash = 1001", Len is 11 and "="
    ''' is at 6, so 11 - 6 - 1 = 4 gives "1001".
    ''' </summary>
    Dim MyLen As Integer
    ''' <summary>
    ''' i is one loop counter at form level, used by LoadList, CheckData, AddData, AddItems,
    ''' RetrieveData and the grid handlers. A loop must not call another of these methods from
    ''' inside its body, or that call resets the counter.
    ''' </summary>
    Dim i, MyPos

    ''' <summary>
    ''' Currency that filters the account and vendor lists. It is set from the currency combo, from
    ''' the header row of a retrieved invoice, or reset to the base currency by ClearControls.
    ''' </summary>
    Public CurrencyCode
    ''' <summary>
    ''' Vendor number parsed from cmbVendor or passed in through ExtVendorCode; an empty value makes
    ''' CheckData and RetrieveData stop.
    ''' </summary>
    Public VendorCode
    ''' <summary>
    ''' InvoiceNo and ExtVendorCode are set by a caller before the form loads. Load copies them into
    ''' the invoice box and VendorCode, then clears them so they take effect only once.
    ''' </summary>
    Public InvoiceNo
    Public ExtVendorCode
    ''' <summary>
    ''' "Y" when the form was opened for an invoice passed in. It stops the vendor and
    ''' invoice-number handlers from reloading, and makes RetrieveData lock the form for viewing
    ''' only.
    ''' </summary>
    Public ExtVoucherNumber
    ''' <summary>
    ''' These fields hold the header values as RetrieveData loaded them, formatted the same way as
    ''' the text boxes, so LostFocus handlers can compare plain text and switch DELETE to MODIFY
    ''' when a value changes.
    ''' </summary>
    Public ExchangeRateOld
    ''' <summary>
    ''' GL code to credit, parsed from cmbCreditAccount or read from the header row; ClearControls
    ''' resets it to empty.
    ''' </summary>
    Public CreditAccountCode
    Public DescriptionOld
    Public TotalInvoiceValueOld
    Public DateOld

    ''' <summary>
    ''' The Arr lists hold the item rows as RetrieveData loaded them, in grid order, so index n
    ''' matches grid row n. RowValidating compares the grid against them, and ClearGrid empties them
    ''' together with the grid.
    ''' </summary>
    Public ArrSN As New ArrayList
    Public ArrDebitAccount As New ArrayList
    Public ArrItemDesc As New ArrayList
    Public ArrQty As New ArrayList
    Public ArrUnitPrice As New ArrayList
    Public ArrItemAmount As New ArrayList


    Private Sub frmSupplierInvoice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' CurrencyCode, the default currency selection and the exchange rate of 1 all come
            ' from the base currency, so the form cannot work without one.
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("No Base Currency Selected, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Text)
                Me.Close()
            End If
            formProperties(Me)
            Me.DoubleBuffered = True
            CurrencyCode = frmParent.BaseCurrencyCode
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            dtpDate.Value = frmParent.lblSysDate.Text
            ' DBIndex is set before each Cx call; the values 2, 3 and 1 come before loading GL
            ' accounts, vendors and currency entries, in that order.
            frmParent.DBIndex = 2
            Cx()
            GLAccountDs = Nothing
            LoadDataset("select AcctCode,AcctName,CurrencyCode from GLAccounts where CompanyCode='" & frmParent.CoyCode & "' order by AcctName asc", GLAccountDs, "GLAccounts", "S")
            frmParent.DBIndex = 3
            Cx()
            VendorDs = Nothing
            LoadDataset("select VendorNo,CurrencyCode, VendorName from Vendors where CompanyCode='" & frmParent.CoyCode & "' order by VendorName", VendorDs, "Vendors", "S")
            frmParent.DBIndex = 1
            Cx()
            frmParent.Conn.Open()
            ' Fills the currency combo with "Description = EntryCode" items, the same "Name =
            ' Code" shape that cmbCurrency_SelectionChangeCommitted parses.
            DBSelect("select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
                     "and (EntryType='Currency')")
            While frmParent.display.Read = True
                If frmParent.display.Item("EntryType") = "Currency" Then
                    cmbCurrency.Items.Add(frmParent.display.Item("Description") & " = " & _
                                            frmParent.display.Item("EntryCode"))
                End If
            End While
            frmParent.Conn.Close()
            ' LoadList zeroes the exchange rate, so the base-currency selection and the rate of
            ' 1.00 have to be set after it.
            LoadList()
            cmbCurrency.SelectedItem = frmParent.BaseCurrencyName & " = " & frmParent.BaseCurrencyCode
            txtExchangeRate.Text = Format(1, "Standard")
            ExtVoucherNumber = ""

            ' An invoice number passed in opens that invoice at once. The passed values are
            ' cleared, and ExtVoucherNumber is set to "Y" before RetrieveData, which reads it at
            ' the end to disable the controls.
            If InvoiceNo <> "" Then
                txtInvoiceNumber.Text = InvoiceNo
                VendorCode = ExtVendorCode
                InvoiceNo = ""
                ExtVendorCode = ""
                ExtVoucherNumber = "Y"
                RetrieveData()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the credit-account combo, the debit-account grid column and the vendor combo from
    ''' the cached datasets, keeping only rows whose CurrencyCode equals CurrencyCode. An invoice
    ''' can therefore only use accounts and vendors of one currency. If nothing matches,
    ''' GetUpperBound returns -1 and the lists stay empty. Callers must set CurrencyCode first and
    ''' restore the exchange rate afterwards.
    ''' </summary>
    Private Sub LoadList()
        cmbCreditAccount.Items.Clear()
        clmDebitAccount.Items.Clear()
        cmbVendor.Items.Clear()
        cmbCreditAccount.SelectedItem = Nothing
        cmbVendor.SelectedItem = Nothing
        txtExchangeRate.Text = 0
        Dim GLAccountDr, VendorDr As DataRow()
        GLAccountDr = Nothing
        ' QuoteText doubles quotes in the code so that it fits inside the quoted literal of the
        ' DataTable.Select filter.
        GLAccountDr = GLAccountDs.Tables("GLAccounts").Select("CurrencyCode='" & QuoteText(CurrencyCode) & "'")
        For i = 0 To GLAccountDr.GetUpperBound(0)
            cmbCreditAccount.Items.Add(GLAccountDr(i).Item("AcctName") & " = " & GLAccountDr(i).Item("AcctCode"))
            clmDebitAccount.Items.Add(GLAccountDr(i).Item("AcctName") & " = " & GLAccountDr(i).Item("AcctCode"))
        Next
        VendorDr = VendorDs.Tables("Vendors").Select("CurrencyCode='" & QuoteText(CurrencyCode) & "'")
        For i = 0 To VendorDr.GetUpperBound(0)
            cmbVendor.Items.Add(VendorDr(i).Item("VendorName") & " = " & VendorDr(i).Item("VendorNo"))
        Next

    End Sub

    Private Sub cmbCurrency_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectedIndexChanged
    End Sub

    Private Sub cmbCurrency_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectionChangeCommitted
        ' Takes the code after "= " from the chosen currency and reloads the lists for it. The
        ' vendor and credit account are cleared because the earlier picks may belong to the old
        ' currency. For any currency but the base one, the rate stays at the 0 set by LoadList
        ' until the user types one, and CheckData rejects 0.
        MyLen = Len(cmbCurrency.SelectedItem)
        MyPos = InStr(cmbCurrency.SelectedItem, "=")
        CurrencyCode = Microsoft.VisualBasic.Right(cmbCurrency.SelectedItem, MyLen - MyPos - 1)
        LoadList()
        If CurrencyCode = frmParent.BaseCurrencyCode Then
            txtExchangeRate.Text = Format(1, "Standard")
        End If
        cmbVendor.Text = ""
        VendorCode = ""
        cmbCreditAccount.Text = ""
        ' Changing currency on a loaded invoice turns it into a modification and hides Print until
        ' it is saved.
        If btnAction.Text = "DELETE" Then
            btnAction.Text = "MODIFY"
            btnPrint.Visible = False
        End If
    End Sub

    Private Sub txtExchangeRate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExchangeRate.LostFocus
        ' A non-numeric or zero rate is reset to 0 and the method stops. The base currency is
        ' always forced back to 1.00, whatever was typed. Any other rate is shown in Standard
        ' format, for example 1500 becomes 1,500.00.
        If IsNumeric(txtExchangeRate.Text) = False Then
            MsgBox("Exchange Rate must be Numeric")
            txtExchangeRate.Text = 0
            Exit Sub
        End If
        If txtExchangeRate.Text = 0 Then
            MsgBox("Exchange Rate must not be equal to zero")
            txtExchangeRate.Text = 0
            Exit Sub
        End If
        If CurrencyCode = frmParent.BaseCurrencyCode Then
            txtExchangeRate.Text = Format(1, "Standard")
        Else
            txtExchangeRate.Text = Format(txtExchangeRate.Text, "Standard")
        End If
        If btnAction.Text = "DELETE" Then
            ' Both sides are Standard-formatted text, so 1500 typed over a loaded 1,500.00 counts
            ' as unchanged.
            If txtExchangeRate.Text <> ExchangeRateOld Then
                btnAction.Text = "MODIFY"
                btnPrint.Visible = False
            End If
        End If
    End Sub

    Private Sub txtExchangeRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExchangeRate.TextChanged
    End Sub

    Private Sub btnAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAction.Click
        ' The GL, stock and audit connections are each opened with their own transaction. All
        ' SupplierInvoice writes go through the stock transaction, and the three are committed
        ' together only after the save and the audit both succeed. When Exit Sub leaves on Cancel
        ' or on a failed check, no commit happens, and the Finally block still calls RollbackOpen.
        Try
            ' CheckData and AddData report failure by setting ErrorInd to "Y" through their ByRef
            ' parameter.
            Dim ErrorInd
            frmParent.DBIndex = 2
            GLPostCx()
            frmParent.GLPostConn.Open()
            frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
            DBGLPostTransactions()
            GLSelectCx()
            frmParent.DBIndex = 3
            StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBStockPostTransactions()
            StockSelectCx()
            AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBAudTransactions()
            If btnAction.Text = "DELETE" Then
                Dim Msg
                Msg = MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Text)
                If Msg = MsgBoxResult.Cancel Then
                    Exit Sub
                Else
                    ' With no SerialNo filter, this removes the header and every item row of the
                    ' invoice in one statement.
                    DBStockPostTransQuery("delete from SupplierInvoice where CompanyCode='" & frmParent.CoyCode & "' " & _
                                        "and AcctYear='" & frmParent.AcctYear & "' and VendorNo='" & QuoteText(VendorCode) & "' " & _
                                        "and VoucherNumber='" & txtInvoiceNumber.Text.Replace("'", "''") & "'")
                End If
                ' The delete is passed to posting with only the action, vendor and invoice number;
                ' the other arguments are empty.
                Call InitialisePostings.SupplierInvoice(btnAction.Text, "", "", VendorCode, txtInvoiceNumber.Text, "", "", "", "", "", "", "")

            Else
                ' ADD and MODIFY share this path: validation must pass before AddData writes
                ' anything.
                ErrorInd = ""
                CheckData(ErrorInd)
                If ErrorInd = "Y" Then
                    Exit Sub
                End If
                ErrorInd = ""
                AddData(ErrorInd)
                If ErrorInd = "Y" Then
                    Exit Sub
                End If
            End If
            '-----audit trail-----
            Dim Reason, Rowid
            ' Reason comes from the action word on the button, which is still unchanged at this
            ' point.
            Reason = ""
            Rowid = ""
            If btnAction.Text = "ADD" Then
                Reason = "Created New Supplier Invoice"
            End If
            If btnAction.Text = "MODIFY" Then
                Reason = "Modified Existing Supplier Invoice"
            End If
            If btnAction.Text = "DELETE" Then
                Reason = "Deleted Existing Supplier Invoice"
            End If

            ' Builds a slash-separated snapshot of the header and every item for the audit record.
            ' Rows.Count - 2 skips the grid's empty new-row line: with two items and the new row,
            ' Count is 3 and i runs 0 to 1.
            Rowid = "VendorCode=" & VendorCode & _
                    "/Currency Code=" & CurrencyCode & _
                    "/ExchangeRate=" & txtExchangeRate.Text & "/InvoiceNumber=" & txtInvoiceNumber.Text & _
                    "/Voucher Date=" & dtpDate.Text & "/Desc=" & txtDescription.Text & _
                    "/TotalInvoiceValue=" & txtTotalInvoiceValue.Text & "/CreditAccountCode=" & _
                    CreditAccountCode
            For i = 0 To dgvSuppInvoice.Rows.Count - 2
                Rowid = Rowid & "/---Items Created--- DebitAccountCode=" & dgvSuppInvoice.Rows(i).Cells("clmDebitAccount").Value & _
                                "/Desc=" & dgvSuppInvoice.Rows(i).Cells("clmDesc").Value & "/Qty=" & dgvSuppInvoice.Rows(i).Cells("clmQty").Value & _
                                "/UnitPrice=" & dgvSuppInvoice.Rows(i).Cells("clmUnitPrice").Value & "/Total=" & dgvSuppInvoice.Rows(i).Cells("clmTotal").Value
            Next

            AuditTransaction("Supplier Invoice", Reason, Rowid)

            ' All three transactions are committed together only here, after the writes and the
            ' audit trail have succeeded.
            frmParent.StockTx.Commit()
            frmParent.GLTx.Commit()
            frmParent.AudTx.Commit()
            frmParent.StockPostConn.Close()
            frmParent.GLPostConn.Close()
            frmParent.AudConn.Close()
            ' After a successful save the action button is hidden so the same save cannot run
            ' twice; New or another lookup starts over.
            btnPrint.Visible = True
            btnNew.Visible = True
            btnAction.Visible = False

            If btnAction.Text = "ADD" Then
                MsgBox("Suppliers Invoice with Invoice Number-> " & txtInvoiceNumber.Text & " for Vendor-> " & cmbVendor.SelectedItem & " Added Successfully", MsgBoxStyle.Information, Text)
            End If
            If btnAction.Text = "MODIFY" Then
                MsgBox("Suppliers Invoice with Invoice Number-> " & txtInvoiceNumber.Text & " for Vendor-> " & cmbVendor.SelectedItem & " Modified Successfully", MsgBoxStyle.Information, Text)
            End If
            ' A deleted invoice is cleared from the form, and Print is hidden because there is
            ' nothing left to print.
            If btnAction.Text = "DELETE" Then
                MsgBox("Suppliers Invoice with Invoice Number-> " & txtInvoiceNumber.Text & " for Vendor-> " & cmbVendor.SelectedItem & " Deleted Successfully", MsgBoxStyle.Information, Text)
                ClearControls()
                btnNew.Visible = True
                btnPrint.Visible = False
            End If
            ' The vendor is reset after every successful save, so the next invoice needs a vendor
            ' chosen again.
            VendorCode = ""
            cmbVendor.SelectedItem = Nothing
        Catch ex As Exception
            ' A failure after the transactions began rolls back the stock, GL and audit work; an
            ' error during rollback is shown, not rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
            Try
                frmParent.StockTx.Rollback()
                frmParent.GLTx.Rollback()
                frmParent.AudTx.Rollback()
            Catch ex2 As Exception
                MsgBox(ex2.Message, MsgBoxStyle.Information, Text)
            End Try
        Finally
            RollbackOpen()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the invoice inside the stock transaction and then passes it to posting. ADD inserts
    ''' the header row (SerialNo 0) and the items. MODIFY updates the header and replaces all item
    ''' rows. Posting is skipped only for ADD when AuthSupplierInvoice is 1.
    ''' </summary>
    Private Sub AddData(ByRef ErrorInd)
        Dim InvoiceAmount, MsgHeader
        Dim CreatedBy
        Dim j
        Dim dt As DataTable
        Dim dr As DataRow
        If btnAction.Text = "ADD" Then
            CreatedBy = ""
            ' When AuthSupplierInvoice is 1, Authorise is saved empty; otherwise it holds the
            ' current user's UID.
            If frmParent.AuthSupplierInvoice <> 1 Then
                CreatedBy = frmParent.UID
            End If

            DBStockPostTransQuery("insert into SupplierInvoice(CompanyCode,AcctYear,VendorNo,VoucherNumber,SerialNo," & _
                                  "CurrencyCode, ExchangeRate,TotalInvoiceAmount,CreditAccountCode,TransDate,ItemDesc,Authorise) " & _
                                  "values('" & frmParent.CoyCode & "', " & "'" & frmParent.AcctYear & "','" & _
                                    QuoteText(VendorCode) & "','" & txtInvoiceNumber.Text.Replace("'", "''") & "','0','" & QuoteText(CurrencyCode) & "', " & "'" & _
                                    CDbl(txtExchangeRate.Text) & "','" & CDbl(txtTotalInvoiceValue.Text) & "','" & QuoteText(CreditAccountCode) & "', " & "'" & _
                                    dtpDate.Text & "','" & txtDescription.Text.Replace("'", "''") & "','" & CreatedBy & "')")
            AddItems()
        End If

        If btnAction.Text = "MODIFY" Then
            ' Only the header row (SerialNo 0) is updated; vendor and voucher number are the key
            ' and are not changed.
            DBStockPostTransQuery("update SupplierInvoice set CurrencyCode='" & QuoteText(CurrencyCode) & "', " & _
                                    "ExchangeRate='" & CDbl(txtExchangeRate.Text) & "',TotalInvoiceAmount='" & CDbl(txtTotalInvoiceValue.Text) & "', " & _
                                    "CreditAccountCode='" & QuoteText(CreditAccountCode) & "',TransDate='" & dtpDate.Text & "', " & _
                                    "ItemDesc='" & txtDescription.Text.Replace("'", "''") & "' " & _
                                    "where CompanyCode='" & frmParent.CoyCode & "' and AcctYear='" & frmParent.AcctYear & "' " & _
                                    "and VendorNo='" & QuoteText(VendorCode) & "' and VoucherNumber='" & txtInvoiceNumber.Text.Replace("'", "''") & "' " & _
                                    "and SerialNo=0")
            ' Items are replaced as a whole: every item row of this invoice is deleted and the
            ' grid is written again, so removed or reordered grid rows need no separate handling.
            DeleteItems()
            AddItems()
        End If
        ' An added invoice that needs authorisation is stored but not posted here; every other ADD
        ' or MODIFY goes on to build the posting lines.
        If btnAction.Text = "ADD" And frmParent.AuthSupplierInvoice = 1 Then

        Else
            ' A new DataSet for each save means lines from an earlier save never reach this
            ' posting.
            InitialisePostings.ds = New DataSet
            InitialisePostings.ds.Tables.Clear()

            dt = New DataTable("SuppInvoice")
            dt.Columns.Add("SN")
            dt.Columns.Add("DebitAccount")
            dt.Columns.Add("ItemDesc")
            dt.Columns.Add("ItemQty")
            dt.Columns.Add("UnitPrice")
            dt.Columns.Add("ItemAmount")
            InitialisePostings.ds.Tables.Add(dt)
            ' Copies each grid item into the SuppInvoice table; despite its name, InvoiceAmount
            ' holds the debit account code parsed from the combo text.
            For i = 0 To dgvSuppInvoice.Rows.Count - 2
                MyLen = Len(dgvSuppInvoice.Rows(i).Cells("clmDebitAccount").Value)
                MyPos = InStr(dgvSuppInvoice.Rows(i).Cells("clmDebitAccount").Value, "=")
                j = MyLen - MyPos - 1
                InvoiceAmount = Microsoft.VisualBasic.Right(dgvSuppInvoice.Rows(i).Cells("clmDebitAccount").Value, j)
                dr = InitialisePostings.ds.Tables("SuppInvoice").Rows.Add
                dr("SN") = dgvSuppInvoice.Rows(i).Cells("clmSN").Value
                dr("DebitAccount") = InvoiceAmount
                dr("ItemDesc") = dgvSuppInvoice.Rows(i).Cells("clmDesc").Value.replace("'", "''")
                ' CInt turns a fractional quantity into a whole number, the same conversion
                ' AddItems uses for the stored row.
                dr("ItemQty") = CInt(dgvSuppInvoice.Rows(i).Cells("clmQty").Value)
                dr("UnitPrice") = CDbl(dgvSuppInvoice.Rows(i).Cells("clmUnitPrice").Value)
                dr("ItemAmount") = CDbl(dgvSuppInvoice.Rows(i).Cells("clmTotal").Value)
            Next
            MsgHeader = ""
            ' The action word, total, date, description, currency, rate and credit account go to
            ' posting. ErrorInd and MsgHeader are read after the call to report a posting failure.
            Call InitialisePostings.SupplierInvoice(btnAction.Text, MsgHeader, ErrorInd, VendorCode, txtInvoiceNumber.Text, "", CDbl(txtTotalInvoiceValue.Text), dtpDate.Text, txtDescription.Text.Replace("'", "''"), CurrencyCode, CDbl(txtExchangeRate.Text), CreditAccountCode)
            If ErrorInd = "Y" Then
                MsgBox(MsgHeader, MsgBoxStyle.Information, Text)
                Exit Sub
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts one SupplierInvoice row for each grid item, taking SerialNo from clmSN.
    ''' CalculateItemTotal numbers these from 1, which keeps item rows apart from the SerialNo 0
    ''' header. The debit account code is parsed from the "Name = Code" cell the same way as the
    ''' combos.
    ''' </summary>
    Private Sub AddItems()
        Dim DebitAccount
        Dim j
        For i = 0 To dgvSuppInvoice.Rows.Count - 2
            MyLen = Len(dgvSuppInvoice.Rows(i).Cells("clmDebitAccount").Value)
            MyPos = InStr(dgvSuppInvoice.Rows(i).Cells("clmDebitAccount").Value, "=")
            j = MyLen - MyPos - 1
            DebitAccount = Microsoft.VisualBasic.Right(dgvSuppInvoice.Rows(i).Cells("clmDebitAccount").Value, j)
            DBStockPostTransQuery("insert into SupplierInvoice(CompanyCode,AcctYear,VendorNo,VoucherNumber,SerialNo, " & _
                                    "DebitAccountCode,ItemDesc,ItemQty,UnitPrice,ItemAmount) " & _
                                    "values('" & frmParent.CoyCode & "','" & frmParent.AcctYear & "', " & "'" & _
                                    QuoteText(VendorCode) & "','" & txtInvoiceNumber.Text.Replace("'", "''") & "','" & dgvSuppInvoice.Rows(i).Cells("clmSN").Value & "', " & "'" & _
                                    QuoteText(DebitAccount) & "','" & dgvSuppInvoice.Rows(i).Cells("clmDesc").Value.Replace("'", "''") & "','" & _
                                    CInt(dgvSuppInvoice.Rows(i).Cells("clmQty").Value) & "', " & "'" & _
                                    CDbl(dgvSuppInvoice.Rows(i).Cells("clmUnitPrice").Value) & "', " & "'" & _
                                    CDbl(dgvSuppInvoice.Rows(i).Cells("clmTotal").Value) & "')")

        Next

    End Sub

    ''' <summary>
    ''' Removes only the item rows (SerialNo&lt;&gt;0) and keeps the header, which the MODIFY path
    ''' has just updated.
    ''' </summary>
    Private Sub DeleteItems()
        DBStockPostTransQuery("delete from SupplierInvoice where CompanyCode='" & frmParent.CoyCode & "' " & _
                              "and AcctYear='" & frmParent.AcctYear & "' and VendorNo='" & QuoteText(VendorCode) & "' " & _
                              "and VoucherNumber='" & txtInvoiceNumber.Text.Replace("'", "''") & "' and SerialNo<>0")
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure with a message and ErrorInd = "Y",
    ''' so the user sees one problem at a time.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        Dim DebitAccount
        Dim MsgDetail As String
        Dim j
        If VendorCode = "" Then
            MsgBox("Vendor Code cannot be blank", MsgBoxStyle.Information, Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If txtInvoiceNumber.Text = "" Then
            MsgBox("Invoice Number cannot be blank", MsgBoxStyle.Information, Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        ' A future date is replaced with Now before failing, so the next save attempt starts from
        ' today.
        If dtpDate.Value > Now Then
            MsgBox("Transaction Date cannot be greater than Today")
            dtpDate.Value = Now
            ErrorInd = "Y"
            Exit Sub
        End If

        MsgDetail = ""
        ' The accounting year and date go to PostVouchers.GetPeriodNo, and its ErrorInd and
        ' MsgDetail decide whether the date is accepted.
        PostVouchers.GetPeriodNo(frmParent.AcctYear, dtpDate.Text, "0", MsgDetail, ErrorInd)
        If ErrorInd = "Y" Then
            MsgBox(MsgDetail, MsgBoxStyle.Information, Text)
            Exit Sub
        End If
        ' VB compares Nothing as equal to "", so a combo with no selection also fails this check.
        If cmbCreditAccount.SelectedItem = "" Then
            MsgBox("Credit Account must be selected", MsgBoxStyle.Information, Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If cmbCurrency.SelectedItem = "" Then
            MsgBox("Currency cannot be blank", MsgBoxStyle.Information, Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If CDbl(txtExchangeRate.Text) = 0 Then
            MsgBox("Exchange Rate cannot be zero", MsgBoxStyle.Information, Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If IsNumeric(txtTotalInvoiceValue.Text) = False Then
            MsgBox("Total Invoice Value must be numeric", MsgBoxStyle.Information, Text)
            txtTotalInvoiceValue.Text = 0
            ErrorInd = "Y"
            Exit Sub
        End If
        If CDbl(txtTotalInvoiceValue.Text) <= 0 Then
            MsgBox("Total Invoice Value must be an amount GREATER THAN 0", MsgBoxStyle.Information, Text)
            txtTotalInvoiceValue.Text = 0
            ErrorInd = "Y"
            Exit Sub
        End If
        ' The header total must equal the sum of item totals in txtTotalItems: a header of
        ' 1,500.00 against items of 1,000.00 and 400.00 (1,400.00) is refused.
        If CDbl(txtTotalInvoiceValue.Text) <> CDbl(txtTotalItems.Text) Then
            MsgBox("Total Invoice Value must be equal to Total Amount on all Items", MsgBoxStyle.Information, Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If txtDescription.Text = "" Then
            MsgBox("Description cannot be blank", MsgBoxStyle.Information, Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        ' A Count of 1 means only the grid's new-row placeholder exists, so there is no real item.
        If dgvSuppInvoice.Rows.Count - 2 < 0 Then
            MsgBox("There must be at least one item for Supplier Invoice", MsgBoxStyle.Information, Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        ' For each item: quantity must be numeric and above zero, unit price numeric and not
        ' negative (zero is allowed), and the debit account and description must not be blank. Row
        ' numbers in the messages start at 1.
        For i = 0 To dgvSuppInvoice.Rows.Count - 2
            If IsNumeric(dgvSuppInvoice.Rows(i).Cells("clmQty").Value) = False Then
                MsgBox("Quantity must be numeric on Row-> " & i + 1, MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If CInt(dgvSuppInvoice.Rows(i).Cells("clmQty").Value) < 0 Then
                MsgBox("Quantity must not be less than zero on Row-> " & i + 1, MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If IsNumeric(dgvSuppInvoice.Rows(i).Cells("clmUnitPrice").Value) = False Then
                MsgBox("Unit Price must be numeric on Row-> " & i + 1, MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If CDbl(dgvSuppInvoice.Rows(i).Cells("clmUnitPrice").Value) < 0 Then
                MsgBox("Unit Price must not be less than zero on Row-> " & i + 1, MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If CInt(dgvSuppInvoice.Rows(i).Cells("clmQty").Value) = 0 Then
                MsgBox("You cannot have zero Quantity on Row-> " & i + 1, MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If dgvSuppInvoice.Rows(i).Cells("clmDebitAccount").Value = "" Then
                MsgBox("Item to Debit on Row-> " & i + 1 & " must not be blank", MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If dgvSuppInvoice.Rows(i).Cells("clmDesc").Value = "" Then
                MsgBox("Item Description on Row-> " & i + 1 & " must not be blank", MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            MyLen = Len(dgvSuppInvoice.Rows(i).Cells("clmDebitAccount").Value)
            MyPos = InStr(dgvSuppInvoice.Rows(i).Cells("clmDebitAccount").Value, "=")
            j = MyLen - MyPos - 1
            DebitAccount = Microsoft.VisualBasic.Right(dgvSuppInvoice.Rows(i).Cells("clmDebitAccount").Value, j)
        Next
    End Sub

    Private Sub cmbVendor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVendor.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Picking a vendor loads that vendor's invoice with the number already typed in the box.
    ''' </summary>
    Private Sub cmbVendor_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVendor.SelectionChangeCommitted
        Try
            Dim Items, Currency, Currencycde, j
            MyLen = Len(cmbVendor.SelectedItem)
            MyPos = InStr(cmbVendor.SelectedItem, "=")
            j = MyLen - MyPos - 1
            VendorCode = Microsoft.VisualBasic.Right(cmbVendor.SelectedItem, j)
            '-----this only applies to when vendor no is passed from parametre to this form-----
            If ExtVoucherNumber <> "" Then
                Exit Sub
            End If

            ' ClearControls resets currency to the base one and LoadList empties the vendor list,
            ' so the chosen vendor, currency text and code are saved first and restored
            ' afterwards.
            Items = cmbVendor.SelectedItem
            Currency = cmbCurrency.SelectedItem
            Currencycde = CurrencyCode
            ClearControls()
            CurrencyCode = Currencycde
            LoadList()
            ' LoadList zeroed the rate, so the base currency needs 1.00 set again here.
            If CurrencyCode = frmParent.BaseCurrencyCode Then txtExchangeRate.Text = Format(1, "Standard")
            cmbVendor.SelectedItem = Items
            cmbCurrency.SelectedItem = Currency
            RetrieveData()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmbCreditAccount_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCreditAccount.SelectedIndexChanged

    End Sub

    Private Sub cmbCreditAccount_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCreditAccount.SelectionChangeCommitted
        ' Parses the account code after "= ", for example "Cash = 1001" gives "1001". AddData
        ' saves it and posting uses it.
        MyLen = Len(cmbCreditAccount.SelectedItem)
        MyPos = InStr(cmbCreditAccount.SelectedItem, "=")
        Dim j = MyLen - MyPos - 1
        CreditAccountCode = Microsoft.VisualBasic.Right(cmbCreditAccount.SelectedItem, j)
    End Sub

    Private Sub txtDescription_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.LostFocus
        ' Any edit to the description of a loaded invoice turns DELETE into MODIFY.
        If btnAction.Text = "DELETE" Then
            If txtDescription.Text <> DescriptionOld Then
                btnAction.Text = "MODIFY"
                btnPrint.Visible = False
            End If
        End If
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged

    End Sub

    Private Sub txtTotalInvoiceValue_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalInvoiceValue.LostFocus
        ' Invalid or non-positive totals are reset to 0 and the method stops; valid ones are shown
        ' in Standard format, then compared as text against TotalInvoiceValueOld.
        If IsNumeric(txtTotalInvoiceValue.Text) = False Then
            MsgBox("Total Invoice Value must be numeric", MsgBoxStyle.Information, Text)
            txtTotalInvoiceValue.Text = 0
            Exit Sub
        End If
        If CDbl(txtTotalInvoiceValue.Text) <= 0 Then
            MsgBox("Total Invoice Value must be an amount GREATER THAN 0")
            txtTotalInvoiceValue.Text = 0
            Exit Sub
        End If
        txtTotalInvoiceValue.Text = Format(txtTotalInvoiceValue.Text, "standard")
        If btnAction.Text = "DELETE" Then
            If txtTotalInvoiceValue.Text <> TotalInvoiceValueOld Then
                btnAction.Text = "MODIFY"
                btnPrint.Visible = False
            End If
        End If
    End Sub

    Private Sub txtTotalInvoiceValue_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalInvoiceValue.TextChanged
    End Sub

    ''' <summary>
    ''' Loads the invoice for the typed number and VendorCode. Rows are ordered by SerialNo, so the
    ''' header (0) comes first and sets CurrencyCode and the lists before any item is added to the
    ''' grid. No rows means a new invoice. Existing rows need enquiry permission and show DELETE
    ''' only with modify permission. Item totals add onto txtTotalItems, so it must already hold a
    ''' number, which ClearControls sets to 0.
    ''' </summary>
    Private Sub RetrieveData()
        Dim DebitAccount
        Dim SuppInvoiceDr As DataRow()
        If txtInvoiceNumber.Text = "" Then
            MsgBox("Please Enter Invoice Number", MsgBoxStyle.Information, Text)
            Exit Sub
        End If
        If VendorCode = "" Then
            MsgBox("Please select Vendor Code", MsgBoxStyle.Information, Text)
            Exit Sub
        End If
        frmParent.DBIndex = 3
        Cx()
        Cx2()
        frmParent.DBIndex = 2
        Cx4()
        frmParent.DBIndex = 1
        Cx3()

        frmParent.Conn.Open()
        DBSelect("select * from SupplierInvoice where CompanyCode='" & frmParent.CoyCode & "' " & _
                 "and AcctYear='" & frmParent.AcctYear & "' and VendorNo='" & QuoteText(VendorCode) & "' " & _
                 "and VoucherNumber='" & txtInvoiceNumber.Text.Replace("'", "''") & "' order by SerialNo asc")
        If frmParent.display.HasRows = False Then
            frmParent.Conn.Close()
            ' A missing invoice can be created only when ARPPayTrSuppInvoicesDAT is 1; otherwise
            ' the action button stays as it was.
            If frmParent.ARPPayTrSuppInvoicesDAT = 1 Then
                btnAction.Text = "ADD"
                btnAction.Visible = True
            End If
            Exit Sub
        End If
        If frmParent.ARPPayTrSuppInvoicesENQ <> 1 Then
            frmParent.Conn.Close()
            MsgBox("User not authorised to do Payments Enquiry", MsgBoxStyle.Information, Text)
            Exit Sub
        End If
        If frmParent.ARPPayTrSuppInvoicesMOD = 1 Then
            btnAction.Text = "DELETE"
            btnAction.Visible = True
        End If
        btnPrint.Visible = True
        While frmParent.display.Read
            If frmParent.display.Item("SerialNo") = 0 Then
                CurrencyCode = frmParent.display.Item("CurrencyCode")
                ' LoadList must run for the invoice's own currency before the combos are set. It
                ' zeroes the rate, which is then overwritten from the row.
                LoadList()
                ExchangeRateOld = Format(frmParent.display.Item("ExchangeRate"), "Standard")
                txtExchangeRate.Text = Format(frmParent.display.Item("ExchangeRate"), "Standard")
                TotalInvoiceValueOld = Format(frmParent.display.Item("TotalInvoiceAmount"), "Standard")
                txtTotalInvoiceValue.Text = Format(frmParent.display.Item("TotalInvoiceAmount"), "Standard")
                DescriptionOld = frmParent.display.Item("ItemDesc")
                txtDescription.Text = frmParent.display.Item("ItemDesc")
                CreditAccountCode = frmParent.display.Item("CreditAccountCode")
                DateOld = Format(frmParent.display.Item("TransDate"), "dd/MMM/yyyy")
                dtpDate.Value = frmParent.display.Item("TransDate")
                SuppInvoiceDr = Nothing
                SuppInvoiceDr = VendorDs.Tables("Vendors").Select("CurrencyCode='" & QuoteText(CurrencyCode) & "' and VendorNo='" & QuoteText(VendorCode) & "'")
                ' A vendor not found among that currency's vendors is shown as its bare code in
                ' the combo text, not as a selected item.
                If SuppInvoiceDr.GetUpperBound(0) < 0 Then
                    cmbVendor.Text = VendorCode
                Else
                    For i = 0 To SuppInvoiceDr.GetUpperBound(0)
                        cmbVendor.SelectedItem = SuppInvoiceDr(i).Item("VendorName") & " = " & SuppInvoiceDr(i).Item("VendorNo")
                        Exit For
                    Next
                End If
                frmParent.Conn3.Open()
                DBSelect3("select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
                          "and EntryType='Currency' and EntryCode='" & QuoteText(CurrencyCode) & "'")
                ' A currency or credit account missing from Entries or GLAccounts falls back to
                ' its bare code as combo text.
                If frmParent.display3.Read = True Then
                    cmbCurrency.SelectedItem = frmParent.display3.Item("Description") & " = " & _
                                                frmParent.display3.Item("EntryCode")
                Else
                    cmbCurrency.Text = CurrencyCode
                End If
                frmParent.Conn3.Close()
                frmParent.Conn4.Open()
                DBSelect4("select * from GLAccounts where CompanyCode='" & frmParent.CoyCode & "' " & _
                          "and AcctCode='" & QuoteText(CreditAccountCode) & "'")
                If frmParent.display4.Read = True Then
                    cmbCreditAccount.SelectedItem = frmParent.display4.Item("AcctName") & " = " & _
                                                        frmParent.display4.Item("AcctCode")
                Else
                    cmbCreditAccount.Text = CreditAccountCode
                End If
                frmParent.Conn4.Close()
            Else
                ' When the account is not found in GLAccounts, the cell shows "= code", which
                ' still parses: "= 1001" has length 6 and "=" at 1, so 6 - 1 - 1 = 4 gives "1001".
                ' dgvSuppInvoice_DataError adds such values to the column list.
                DebitAccount = "= " & frmParent.display.Item("DebitAccountCode")
                frmParent.Conn4.Open()
                DBSelect4("select * from GLAccounts where CompanyCode='" & frmParent.CoyCode & "' " & _
                          "and AcctCode='" & QuoteText(frmParent.display.Item("DebitAccountCode")) & "'")
                If frmParent.display4.Read = True Then
                    DebitAccount = frmParent.display4.Item("AcctName") & " = " & frmParent.display4.Item("AcctCode")
                End If
                frmParent.Conn4.Close()
                dgvSuppInvoice.Rows.Add(New Object() _
                                        {frmParent.display.Item("SerialNo"), DebitAccount, _
                                         frmParent.display.Item("ItemDesc"), _
                                         frmParent.display.Item("ItemQty"), _
                                         Format(frmParent.display.Item("UnitPrice"), "Standard"), _
                                         Format(frmParent.display.Item("ItemAmount"), "Standard")})
                txtTotalItems.Text = CDbl(txtTotalItems.Text) + frmParent.display.Item("ItemAmount")
                ' The Arr lists keep the raw loaded values so RowValidating can tell whether the
                ' user changed an item.
                ArrSN.Add(frmParent.display.Item("SerialNo"))
                ArrDebitAccount.Add(DebitAccount)
                ArrItemDesc.Add(frmParent.display.Item("ItemDesc"))
                ArrQty.Add(frmParent.display.Item("ItemQty"))
                ArrUnitPrice.Add(frmParent.display.Item("UnitPrice"))
                ArrItemAmount.Add(frmParent.display.Item("ItemAmount"))
            End If
        End While
        frmParent.Conn.Close()
        txtTotalItems.Text = Format(txtTotalItems.Text, "Standard")
        ' In view mode the loaded invoice is locked after loading so it cannot be changed or
        ' switched.
        If ExtVoucherNumber <> "" Then
            DisableControls()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Locks the invoice key (number, vendor, currency) and hides the action, print and lookup
    ''' buttons for view mode.
    ''' </summary>
    Private Sub DisableControls()
        txtInvoiceNumber.Enabled = False
        cmbVendor.Enabled = False
        cmbCurrency.Enabled = False
        btnAction.Visible = False
        btnPrint.Visible = False
        btnLookup.Visible = False
    End Sub

    ''' <summary>
    ''' Resets the header and grid to a blank invoice in the base currency. The invoice number and
    ''' VendorCode are kept, which txtInvoiceNumber_LostFocus and cmbVendor_SelectionChangeCommitted
    ''' rely on before they call RetrieveData. CurrencyCode is set before LoadList so the lists
    ''' match it, and the rate goes back to 1.00 after LoadList has zeroed it.
    ''' </summary>
    Private Sub ClearControls()
        btnAction.Visible = False
        btnNew.Visible = False
        cmbCurrency.SelectedItem = frmParent.BaseCurrencyName & " = " & frmParent.BaseCurrencyCode
        CurrencyCode = frmParent.BaseCurrencyCode
        ExchangeRateOld = ""
        CreditAccountCode = ""
        cmbCreditAccount.SelectedItem = Nothing
        txtTotalInvoiceValue.Text = 0
        TotalInvoiceValueOld = 0
        txtTotalItems.Text = 0
        txtDescription.Text = ""
        DescriptionOld = ""
        dtpDate.Value = frmParent.lblSysDate.Text
        ClearGrid()
        LoadList()
        txtExchangeRate.Text = Format(1, "Standard")
    End Sub

    ''' <summary>
    ''' Clears the grid and all the snapshot lists together, so they stay the same length and in the
    ''' same order.
    ''' </summary>
    Private Sub ClearGrid()
        dgvSuppInvoice.Rows.Clear()
        ArrSN.Clear()
        ArrDebitAccount.Clear()
        ArrItemDesc.Clear()
        ArrQty.Clear()
        ArrUnitPrice.Clear()
        ArrItemAmount.Clear()

    End Sub

    ''' <summary>
    ''' Doubles single quotes for SQL and DataTable literals, for example "A'B" becomes "A''B";
    ''' Convert.ToString turns Nothing into "".
    ''' </summary>
    Private Function QuoteText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    Private Sub dgvSuppInvoice_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSuppInvoice.CellContentClick

    End Sub

    Private Sub dgvSuppInvoice_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvSuppInvoice.DataError
        ' Cancel the exception thrown by the DataGridview combobox cell. 
        Dim CellValue
        ' Raised when a combo cell holds text that is not in the column's list, such as an account
        ' from another currency or the "= code" fallback. The value is added to the list so the row
        ' can be shown. The test matches the framework's English message text.
        If e.Exception.Message = "DataGridViewComboBoxCell value is not valid." Then
            ' The value is added only when the column list lacks it; if it is already listed,
            ' ThrowException keeps its default and the grid handles the error as usual.
            CellValue = dgvSuppInvoice.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If Not CType(dgvSuppInvoice.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Contains(CellValue) Then
                CType(dgvSuppInvoice.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Add(CellValue)
                e.ThrowException = False
            End If
        Else
            ' Any other grid data error is only reported in a message.
            MsgBox(e.Exception.Message, MsgBoxStyle.Information, "Data Input Error")
        End If
    End Sub

    Private Sub dgvSuppInvoice_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvSuppInvoice.RowValidating
        Try
            ' EndEdit commits the cell being edited, so the checks below read the value just
            ' typed.
            dgvSuppInvoice.EndEdit()
            ' Empty quantity, price or total cells are set to 0 so the numeric checks and the
            ' product below always have a value.
            If dgvSuppInvoice.CurrentRow.Cells("clmQty").Value = Nothing Then
                dgvSuppInvoice.CurrentRow.Cells("clmQty").Value = 0
            End If
            If dgvSuppInvoice.CurrentRow.Cells("clmUnitPrice").Value = Nothing Then
                dgvSuppInvoice.CurrentRow.Cells("clmUnitPrice").Value = 0
            End If
            If dgvSuppInvoice.CurrentRow.Cells("clmTotal").Value = Nothing Then
                dgvSuppInvoice.CurrentRow.Cells("clmTotal").Value = 0
            End If
            ' A non-numeric quantity or price cancels leaving the row and marks the cell with
            ' error text, so the user has to correct it first.
            If IsNumeric(dgvSuppInvoice.CurrentRow.Cells("clmQty").Value) = False Then
                MsgBox("Quantity must be numeric", MsgBoxStyle.Information, Text)
                dgvSuppInvoice.CurrentRow.Cells("clmQty").ErrorText = "Quantity must be numeric"
                e.Cancel = True
                Exit Sub
            End If
            If IsNumeric(dgvSuppInvoice.CurrentRow.Cells("clmUnitPrice").Value) = False Then
                MsgBox("Unit Price must be numeric", MsgBoxStyle.Information, Text)
                dgvSuppInvoice.CurrentRow.Cells("clmUnitPrice").ErrorText = "Unit Price must be numeric"
                e.Cancel = True
                Exit Sub
            End If
            dgvSuppInvoice.CurrentRow.Cells("clmQty").ErrorText = ""
            dgvSuppInvoice.CurrentRow.Cells("clmUnitPrice").ErrorText = ""
            dgvSuppInvoice.CurrentRow.Cells("clmUnitPrice").Value = Format(dgvSuppInvoice.CurrentRow.Cells("clmUnitPrice").Value, "Standard")
            ' The row total is CInt(qty) * CDbl(price): 3 at 12.50 gives 37.5, and
            ' CalculateItemTotal then shows it as 37.50.
            dgvSuppInvoice.CurrentRow.Cells("clmTotal").Value = Format(CInt(dgvSuppInvoice.CurrentRow.Cells("clmQty").Value) * CDbl(dgvSuppInvoice.CurrentRow.Cells("clmUnitPrice").Value), "")
            CalculateItemTotal()
            ' Rows.Count - 1 excludes the new-row line; if it differs from the loaded item count,
            ' rows were added and the invoice becomes a modification.
            If btnAction.Text = "DELETE" And dgvSuppInvoice.Rows.Count - 1 <> ArrDebitAccount.Count Then
                btnAction.Text = "MODIFY"
                btnPrint.Visible = False
                Exit Sub
            End If
            If btnAction.Text = "DELETE" Then
                ' Compares account, description, quantity and price of each row with the loaded
                ' snapshot. The amount is not compared because it is derived from quantity and
                ' price.
                For i = 0 To dgvSuppInvoice.Rows.Count - 2
                    If dgvSuppInvoice.Rows(i).Cells("clmDebitAccount").Value <> ArrDebitAccount(i).ToString Then
                        GoTo here
                    End If
                    If dgvSuppInvoice.Rows(i).Cells("clmDesc").Value <> ArrItemDesc(i).ToString Then
                        GoTo here
                    End If
                    If CInt(dgvSuppInvoice.Rows(i).Cells("clmQty").Value) <> CDbl(ArrQty(i).ToString) Then
                        GoTo here
                    End If
                    If CDbl(dgvSuppInvoice.Rows(i).Cells("clmUnitPrice").Value) <> CDbl(ArrUnitPrice(i).ToString) Then
                        GoTo here
                    End If

                Next
                Exit Sub
' Every detected change jumps here to switch the button to MODIFY and hide Print until the change
' is saved.
here:           btnAction.Text = "MODIFY"
                btnPrint.Visible = False
                Exit Sub

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgvSuppInvoice_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvSuppInvoice.UserDeletedRow
        ' Removing an item renumbers and re-totals the rows, and on a loaded invoice it always
        ' counts as a modification.
        CalculateItemTotal()
        If btnAction.Text = "DELETE" Then
            btnAction.Text = "MODIFY"
            btnPrint.Visible = False
        End If
    End Sub

    Private Sub dgvSuppInvoice_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvSuppInvoice.UserDeletingRow
        Dim Message, Style, Msg2
        ' Only real rows ask for confirmation; the default button is No, so pressing Enter keeps
        ' the row.
        If Not e.Row.IsNewRow Then
            Message = "Are you sure you want to Remove Supplier Invoice Item from List?"
            Style = vbYesNo + vbQuestion + vbDefaultButton2
            Msg2 = MsgBox(Message, Style)
            If Msg2 = vbNo Then
                e.Cancel = True
            End If

        End If
    End Sub
    ''' <summary>
    ''' Numbers the real rows 1..n in clmSN, so AddItems saves them in grid order, and shows each
    ''' row total in Standard format. It adds them into txtTotalItems, for example 37.50 and 12.00
    ''' give 49.50, which CheckData compares with the header total.
    ''' </summary>
    Private Sub CalculateItemTotal()
        txtTotalItems.Text = 0
        For i = 0 To dgvSuppInvoice.Rows.Count - 2
            dgvSuppInvoice.Rows(i).Cells("clmSN").Value = i + 1
            dgvSuppInvoice.Rows(i).Cells("clmTotal").Value = Format(dgvSuppInvoice.Rows(i).Cells("clmTotal").Value, "Standard")
            txtTotalItems.Text = CDbl(txtTotalItems.Text) + PostNum(dgvSuppInvoice.Rows(i).Cells("clmTotal").Value)
        Next
        txtTotalItems.Text = Format(txtTotalItems.Text, "Standard")

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            ' Clears the form for a new invoice; the invoice number box and VendorCode keep their
            ' values.
            ClearControls()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtInvoiceNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInvoiceNumber.LostFocus
        Try
            ' In view mode, leaving the box does nothing. An empty number is ignored. Otherwise
            ' the form is cleared and the invoice for the typed number and current vendor is
            ' loaded, and if no vendor is chosen RetrieveData only asks for one.
            If ExtVoucherNumber <> "" Then
                Exit Sub
            End If
            If txtInvoiceNumber.Text = "" Then
                Exit Sub
            End If
            ClearControls()
            RetrieveData()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtInvoiceNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInvoiceNumber.TextChanged
    End Sub

    ''' <summary>
    ''' Needs enquiry permission. The form, invoice number and vendor selection are cleared before
    ''' the lookup dialog opens modally. RetrieveData then uses whatever txtInvoiceNumber and
    ''' VendorCode hold after the dialog closes, and if either is empty it only shows its prompt.
    ''' </summary>
    Private Sub btnLookup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            If frmParent.ARPPayTrSuppInvoicesENQ <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If
            ClearControls()
            txtInvoiceNumber.Text = ""
            cmbVendor.SelectedItem = Nothing
            frmSupplierInvoiceLK.Location = New Point(400, 600)
            frmSupplierInvoiceLK.ShowDialog()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
    End Sub
End Class
