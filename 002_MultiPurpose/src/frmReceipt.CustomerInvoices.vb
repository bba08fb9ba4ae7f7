' Records customer receipts for several transaction sources chosen by TransSource (school, church,
' customer deposit, ARP/POS) and ties them to open invoices. Committing a customer blanks the
' grid's invoice cells, then ReloadInvoiceNo refills the invoice dropdown column and InvoiceNoDS
' from that source's invoice table. GetTotalReceiptOnInvoice sums earlier receipts on one invoice
' from the matching receipt table. AddData writes the receipt header for the source and then calls
' AddItems for the lines. Each query path sets frmParent.DBIndex alongside its table names, so
' both must change together.
Partial Public Class frmReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Compared against "SCHOOL", "CHURCH", "CustDeposit", "ARP" and "POS"; any other value uses
    ''' the Receipts/Invoices tables with DBIndex 3 in lookups, and AddData writes nothing for it.
    ''' </summary>
    Public TransSource As Object
    ''' <summary>
    ''' The CHURCH branch of AddData declares a local Authorise, so that branch does not touch this
    ''' field.
    ''' </summary>
    Public Authorise As Object
    ''' <summary>
    ''' Set from ComboBoxDs when a SCHOOL customer is committed and written to StudentReceipt; if no
    ''' row matches, it keeps its previous value.
    ''' </summary>
    Public StudentClass As Object

    ''' <summary>
    ''' Finds the chosen bank/cash account in PaymentReceiptAccountDS and uses its TransRefCaption
    ''' to decide whether a reference number field is shown and how it is labelled.
    ''' </summary>
    Private Sub ManagePaymentMode()
        ' variable declaration
        Dim TransInfo, retrievedvalue


        ' With no receiving mode chosen, the jump to last1 leaves every label and the field's
        ' visibility as they were.
        If CmbReceivingMode.SelectedValue = "" Then
            MsgBox("Receiving mode must be selected")
            GoTo last1
        End If

        TransInfo = ""

        retrievedvalue = Nothing
        ' Select returns an empty array when no account matches, so GetUpperBound gives -1 and
        ' TransInfo stays "". The column name AccontCode is used as it stands.
        retrievedvalue = frmParent.PaymentReceiptAccountDS.Tables(0).Select("AccontCode='" & QuoteSql(CmbBankCash.SelectedValue) & "'")
        If retrievedvalue.GetUpperBound(0) >= 0 Then TransInfo = (retrievedvalue(0)("TransRefCaption"))

        ' check if payment medium is a noncash
        If TransInfo = "No Caption" Or TransInfo = "" Then
            ' An empty caption or the literal "No Caption" hides the reference field; any other
            ' caption becomes its label.
            lblChequeNumber.Visible = False
            txtChequeNumber.Visible = False
        Else
            lblChequeNumber.Visible = True
            txtChequeNumber.Visible = True
            lblChequeNumber.Text = TransInfo
        End If
        lblBankCash.Text = "Receiving " & CmbReceivingMode.Text
last1:
    End Sub

    ''' <summary>
    ''' Convert.ToString turns Nothing into "", and each single quote is doubled, so O'Neil becomes
    ''' O''Neil inside a quoted SQL literal.
    ''' </summary>
    Private Shared Function QuoteSql(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' TotalAmountPaid is ByRef and is handed to DBCONN.GetDbScalar to receive the sum. SUM over no
    ''' matching rows yields NULL in SQL.
    ''' </summary>
    Private Sub GetTotalReceiptOnInvoice(ByRef TotalAmountPaid, ByVal InvoiceNo)

        Dim TransTable As Object = "Receipts"

        ' Defaults are Receipts with DBIndex 3; SCHOOL switches to StudentReceipt with 6, CHURCH
        ' to VowsFufilled with 5.
        frmParent.DBIndex = 3

        If TransSource = "SCHOOL" Then
            TransTable = "StudentReceipt"
            frmParent.DBIndex = 6
        End If
        If TransSource = "CHURCH" Then
            TransTable = "VowsFufilled"
            frmParent.DBIndex = 5
        End If


        Dim SqlText = "select SUM(ItemAmount) from " & TransTable & " where CompanyCode='" & QuoteSql(frmParent.CoyCode) & "' " & _
        "and InvoiceNo='" & QuoteSql(InvoiceNo) & "'"

        Call DBCONN.GetDbScalar(SqlText, TotalAmountPaid)


    End Sub
    Private Sub ReloadInvoiceNo()

        frmParent.DBIndex = 3

        Dim SqlText

        ' SerialNumber carries its own operator and is completed by the "0" in the query: the
        ' default gives SerialNo=0, SCHOOL gives SN=0, CHURCH gives SerialNo<>0.
        Dim TransTable As Object = "Invoices", CustomerCode As Object = "CustomerCode", SerialNumber As Object = "SerialNo=", InvoiceNumber As Object = "VoucherNumber", InvoiceAmount As Object = "TotalInvoiceAmount"
        If TransSource = "SCHOOL" Then
            frmParent.DBIndex = 6
            TransTable = "StudentInvoice"
            CustomerCode = "StudentNo"
            SerialNumber = "SN="
            InvoiceNumber = "InvoiceNo"
            InvoiceAmount = "TransAmount"
        End If

        If TransSource = "CHURCH" Then
            frmParent.DBIndex = 5
            TransTable = "ChurchIncome"
            CustomerCode = "MemberNo"
            SerialNumber = "SerialNo<>"
            InvoiceNumber = "VoucherNumber"
            InvoiceAmount = "ItemAmount"
        End If

        ' Both lists are cleared first so invoices of the previous customer don't remain
        ' selectable.
        clmInvoiceNumber.Items.Clear()
        InvoiceNoDS.Tables(0).Rows.Clear()

        ' The blank item keeps "" a listed value, which cmbCustomer_SelectionChangeCommitted
        ' writes into every row's invoice cell.
        clmInvoiceNumber.Items.Add("")

        Call Cx2()
        ' Conn2 must be open before DBSelect2 runs and display2 is read; the Finally closes it
        ' even when the query or a read throws.
        frmParent.Conn2.Open()
        Try

        SqlText = "select * from " & TransTable & " where CompanyCode='" & QuoteSql(frmParent.CoyCode) & "' " & _
        "and " & CustomerCode & "='" & QuoteSql(cmbCustomer.SelectedValue) & "' and " & SerialNumber & "0 and FinishedPayment='N'"
        If TransSource = "CHURCH" Then SqlText &= " and TransSource='Church Vows'"

        DBSelect2(SqlText)

        While frmParent.display2.Read = True
            ' populate invoice comboboxcolumn in the grid
            clmInvoiceNumber.Items.Add(frmParent.display2(InvoiceNumber))
            ' Each invoice also gets a row in InvoiceNoDS, so its amount can later be found by
            ' invoice number.
            dr = InvoiceNoDS.Tables(0).Rows.Add
            dr("InvoiceNo") = frmParent.display2(InvoiceNumber)
            dr("InvoiceAmount") = frmParent.display2(InvoiceAmount)
        End While
        Finally
            frmParent.Conn2.Close()
        End Try
    End Sub


    Private Sub DisableControls()
        txtReceiptNumber.Enabled = False
        tbrButtons.Enabled = False
        btnLookup.Visible = False
    End Sub
    Private Sub cmbCurrency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Reloads lists for the new currency; the base currency forces the rate to 1.00, and customer
    ''' and bank/cash selections are cleared so they are picked again.
    ''' </summary>
    Private Sub cmbCurrency_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectionChangeCommitted
        LoadList()
        If cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode Then txtExchangeRate.Text = Format(1, "Standard")

        LoadReceivingBankComboBox()

        cmbCustomer.SelectedValue = ""
        CmbBankCash.SelectedValue = ""

    End Sub

    Private Sub cmbCustomer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomer.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' CustDeposit receipts have no invoices, so nothing is reset or reloaded for them.
    ''' </summary>
    Private Sub cmbCustomer_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomer.SelectionChangeCommitted
        Dim retrievedValue As DataRow()

        Try
            If TransSource = "CustDeposit" Then Exit Sub

            ' Stopping at Count - 2 leaves out the grid's last row, the new-row placeholder when
            ' users may add rows.
            For i = 0 To dgvReceipt.Rows.Count - 2
                dgvReceipt.Rows(i).Cells("clmInvoiceNumber").Value = ""
            Next

            ReloadInvoiceNo()
            If TransSource = "SCHOOL" Then
                retrievedValue = ComboBoxDs.Tables(0).Select("CustCode='" & QuoteSql(cmbCustomer.SelectedValue) & "'")
                If retrievedValue.GetUpperBound(0) >= 0 Then StudentClass = retrievedValue(0)("StudentClass")
            End If
        Catch ex As Exception
            ' Errors from the reload or lookup are shown to the user and not rethrown.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Non-numeric text and zero both reset the rate to 0 with a message; otherwise the base
    ''' currency forces 1.00 and any other rate is reformatted, e.g. "1234.5" becomes "1,234.50".
    ''' </summary>
    Private Sub txtExchangeRate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExchangeRate.LostFocus
        If Not IsNumeric(txtExchangeRate.Text) Then
            MsgBox("Exchange Rate must be Numeric")
            txtExchangeRate.Text = 0
            Exit Sub
        End If

        ' The text is converted for a numeric comparison, so "0.00" also counts as zero.
        If txtExchangeRate.Text = 0 Then
            MsgBox("Exchange Rate must not be equal to zero")
            txtExchangeRate.Text = 0
            Exit Sub
        End If

        If cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode Then
            txtExchangeRate.Text = Format(1, "Standard")
        Else
            txtExchangeRate.Text = Format(txtExchangeRate.Text, "Standard")
        End If

    End Sub

    Private Sub txtExchangeRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExchangeRate.TextChanged

    End Sub

    ''' <summary>
    ''' Writes one receipt header to the table for TransSource and then adds the line items; only
    ''' one branch matches for a given source.
    ''' </summary>
    Private Sub AddData()
        ' variable declaration for authorised field
        Dim Authorizer

        ' ARP and POS hand the header to POSSales.ReceiptInsertion rather than building SQL here.
        If TransSource = "ARP" Or TransSource = "POS" Then
            Call POSSales.ReceiptInsertion(txtReceiptNumber.Text, cmbCurrency.SelectedValue, txtExchangeRate.Text, txtTotalReceiptValue.Text, CmbReceivingMode.SelectedValue, CmbBankCash.SelectedValue, txtChequeNumber.Text, dtpDate.Text, cmbCustomer.SelectedValue, txtDescription.Text)
            Call AddItems()
        End If

        If TransSource = "CustDeposit" Then


            ' Deposits also store AcctYear and always record the current UID as Authorise. CDbl
            ' turns formatted text such as "1,234.50" back into 1234.5 and throws if the text
            ' isn't numeric.
            Call DBStockPostTransQuery("insert into CustomerDeposit(CompanyCode,AcctYear,VoucherNumber,SerialNo,CurrencyCode,ExchangeRate, ItemAmount,ReceivingMode,ReceivingCode,ChequeNumber,TransDate,CustomerCode, ItemDesc,Authorise) values('" & _
            QuoteSql(frmParent.CoyCode) & "', " & "'" & QuoteSql(frmParent.AcctYear) & "','" & _
            txtReceiptNumber.Text.Replace("'", "''") & "','0','" & _
            QuoteSql(cmbCurrency.SelectedValue) & "', " & "'" & CDbl(txtExchangeRate.Text) & "','" & _
            CDbl(txtTotalReceiptValue.Text) & "','" & _
            QuoteSql(CmbReceivingMode.SelectedValue) & "', " & "'" & QuoteSql(CmbBankCash.SelectedValue) & "','" & _
            txtChequeNumber.Text.Replace("'", "''") & "','" & _
            QuoteSql(dtpDate.Text) & "','" & _
            QuoteSql(cmbCustomer.SelectedValue) & "', " & "'" & txtDescription.Text.Replace("'", "''") & "','" & _
            QuoteSql(frmParent.UID) & "')")

            Call AddItems()
        End If

        ' for schools
        If TransSource = "SCHOOL" Then
            Authorizer = ""

            ' When AuthStudentReceipts is 1 the Authorise column is written blank; any other value
            ' records the current UID.
            If frmParent.AuthStudentReceipts <> 1 Then
                Authorizer = frmParent.UID
            End If

            ' SudentClass is the column name as used here; Term comes from cmbTerm's selected
            ' item.
            Call DBTransQuery("insert into StudentReceipt(CompanyCode,VoucherNumber,SerialNo,CurrencyCode,ExchangeRate, ItemAmount,ReceivingMode,ReceivingCode,ChequeNumber,TransDate,CustomerCode, ItemDesc,Authorise,SudentClass,Term) values('" & _
            QuoteSql(frmParent.CoyCode) & "', " & "'" & txtReceiptNumber.Text.Replace("'", "''") & "','0','" & _
            QuoteSql(cmbCurrency.SelectedValue) & "','" & CDbl(txtExchangeRate.Text) & "', " & "'" & CDbl(txtTotalReceiptValue.Text) & "','" & _
            QuoteSql(CmbReceivingMode.SelectedValue) & "','" & QuoteSql(CmbBankCash.SelectedValue) & "', " & "'" & txtChequeNumber.Text.Replace("'", "''") & "','" & QuoteSql(dtpDate.Text) & "','" & _
            QuoteSql(cmbCustomer.SelectedValue) & "', " & "'" & txtDescription.Text.Replace("'", "''") & "','" & QuoteSql(Authorizer) & "', " & "'" & QuoteSql(StudentClass) & "','" & QuoteSql(cmbTerm.SelectedItem) & "')")

            Call AddItems()

        End If

        ' for Church receipts
        If TransSource = "CHURCH" Then
            Dim Authorise As Object = ""

            ' Same rule as for schools, driven by AuthChurchIncome.
            If frmParent.AuthChurchIncome <> 1 Then Authorise = frmParent.UID

            Call DBTransQuery("insert into VowsFufilled(CompanyCode,VoucherNumber,SerialNo,CurrencyCode,ExchangeRate, ItemAmount,ReceivingMode,ReceivingCode,ChequeNumber,TransDate,CustomerCode, ItemDesc,Authorise) values('" & _
            QuoteSql(frmParent.CoyCode) & "','" & _
            txtReceiptNumber.Text.Replace("'", "''") & "','0','" & _
            QuoteSql(cmbCurrency.SelectedValue) & "', " & "'" & CDbl(txtExchangeRate.Text) & "','" & _
            CDbl(txtTotalReceiptValue.Text) & "','" & _
            QuoteSql(CmbReceivingMode.SelectedValue) & "', " & "'" & QuoteSql(CmbBankCash.SelectedValue) & "','" & _
            txtChequeNumber.Text.Replace("'", "''") & "','" & _
            QuoteSql(dtpDate.Text) & "','" & _
            QuoteSql(cmbCustomer.SelectedValue) & "', " & "'" & txtDescription.Text.Replace("'", "''") & "','" & QuoteSql(Authorise) & "')")

            ' Line items are added only after the header insert for each source.
            Call AddItems()

        End If
    End Sub


End Class
