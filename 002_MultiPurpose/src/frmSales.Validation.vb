' Validates a sales or invoice entry on frmSales before it is saved, and keeps the receiving-mode,
' bank/cash account and discount fields in step. CheckData runs its checks in a fixed order, stops
' at the first failure with a message and sets ErrorInd to "Y". When frmParent.ModuleGL is 1 it
' also fills SalesGLAccount and each grid row's clmGLAccount. Choosing a receiving mode shows or
' hides the cheque field and reloads CmbBankCash through LoadReceivingBankComboBox, whose renamed
' columns CheckData later filters on. ClearControls resets the form and, through ClearOldControls,
' the "Old" values and the per-item arrays.
Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ErrorInd is untyped and passed by reference. This method itself only ever sets it to "Y" and
    ''' never back, so the caller must start it at some other value. It is also passed on to
    ''' GetPeriodNo.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        If Me.txtSalesNumber.Text = "" Then
            MsgBox(TransType & " Number cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        ' A future date is replaced with the current time before failing, so the picker is already
        ' valid on the next attempt.
        If Me.dtpDate.Value > Now Then
            MsgBox("Transaction Date cannot be greater than Today")
            Me.dtpDate.Value = Now
            ErrorInd = "Y"
            Exit Sub
        End If
        Dim ErrDesc As String
        ErrDesc = ""
        ' The date is checked against frmParent.AcctYear. The failure text comes back in ErrDesc
        ' and is shown only when ErrorInd returns "Y".
        GetPeriodNo(frmParent.AcctYear, Me.dtpDate.Text, "0", ErrDesc, ErrorInd)
        If ErrorInd = "Y" Then
            MsgBox(ErrDesc, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If cmbSalesMan.SelectedValue = "" Then
            MsgBox("Sales Man must be selected", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        ' IsNumeric is tested first, so the later <= 0 comparison and the CDbl calls only see
        ' numeric text. Converting both totals with CDbl makes "150" and "150.00" compare as
        ' equal.
        If Not IsNumeric(txtTotalSalesValue.Text) Then
            MsgBox("Total Sales Value must be numeric", MsgBoxStyle.Information, Me.Text)
            txtTotalSalesValue.Text = 0
            ErrorInd = "Y"
            Exit Sub
        ElseIf txtTotalSalesValue.Text <= 0 Then
            MsgBox("Total Sales Value must be an amount GREATER THAN 0", MsgBoxStyle.Information, Me.Text)
            txtTotalSalesValue.Text = 0
            ErrorInd = "Y"
            Exit Sub
        ElseIf CDbl(txtTotalSalesValue.Text) <> CDbl(txtNetSalesValue.Text) Then
            MsgBox("Total Sales Value must be equal to Net Sales Value", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        ' The receiving-mode checks apply only while the combo is visible. The cheque number is
        ' required only when CmbReceivingMode_SelectedIndexChanged has made its box visible.
        If CmbReceivingMode.Visible Then
            If CmbReceivingMode.SelectedValue = "" Then
                MsgBox("Receiving Mode must be selected", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            ElseIf txtChequeNumber.Visible And txtChequeNumber.Text = "" Then
                MsgBox("" & Me.lblChequeNumber.Text & " cannot be blank", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            ElseIf CmbBankCash.SelectedValue = "" Then
                MsgBox("Receiving " & Me.CmbReceivingMode.Text & " Account must be selected", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
        End If

        If cmbCurrency.SelectedValue = "" Then
            MsgBox("Currency cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        ElseIf Not IsNumeric(txtExchangeRate.Text) Then
            MsgBox("Exchange Rate must be numeric", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        ElseIf txtExchangeRate.Text = 0 Then
            MsgBox("Exchange Rate cannot be zero", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If txtDescription.Text = "" Then
            MsgBox("" & TransType & " Description cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        ' For a Sales entry, a Regular customer needs a typed name and a Registered one needs a
        ' combo selection. Any other selected type gets no customer check.
        If TransType = "Sales" Then
            If cmbCustomerType.SelectedItem = "" Then
                MsgBox("Customer Type must be selected", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            ElseIf cmbCustomerType.SelectedItem = "Regular" Then
                If txtCustomer.Text = "" Then
                    MsgBox("Please Provide Customer Name since Customer Type selected is Regular", MsgBoxStyle.Information, Me.Text)
                    ErrorInd = "Y"
                    Exit Sub
                End If
            ElseIf cmbCustomerType.SelectedItem = "Registered" Then
                If cmbCustomer.SelectedValue = "" Then
                    MsgBox("Customer must be selected", MsgBoxStyle.Information, Me.Text)
                    ErrorInd = "Y"
                    Exit Sub
                End If
            End If
        End If
        ' An invoice is posted against a chosen customer and frmParent.ReceivablesAccount, so both
        ' must be present.
        If TransType = "Invoice" Then
            If cmbCustomer.SelectedValue = "" Then
                MsgBox("Customer must be selected", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            ElseIf frmParent.ReceivablesAccount = "" Then
                MsgBox("Receivables Account not available, please goto Parameters and provide Receivables Account")
                ErrorInd = "Y"
                Exit Sub
            End If
        End If
        ' The VAT and commission ledger accounts are demanded only when the matching amount is
        ' above zero.
        If txtVAT.Text > 0 Then
            If frmParent.VATAccount = "" Then
                MsgBox("VAT Account not available, please goto Parameters and provide VAT Account", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
        End If

        If txtCommission.Text > 0 Then
            If frmParent.CommisionAccount = "" Then
                MsgBox("Commission Account not available, please goto Parameters and provide Commission Account", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
        End If
        ' The grid's last row is treated as the empty new-entry row. For example, a Count of 3
        ' means two items, rows 0 and 1, and a Count of 1 fails here.
        If Me.dgvSales.Rows.Count - 2 < 0 Then
            MsgBox("There must be at least one item for " & TransType, MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If


        Dim RowSelected
        RowSelected = Nothing
        ' With the GL module on, a Sales entry takes its GL code from ExtraInfo3 of the
        ' receipt-account row matching the mode, currency and account. LoadReceivingBankComboBox
        ' stamps those values onto the rows, so the lookup fails if the mode or currency changed
        ' after the accounts were loaded.
        If frmParent.ModuleGL = 1 Then
            If TransType = "Sales" Then
                RowSelected = frmParent.PaymentReceiptAccountDS.Tables(0).Select("ExtraInfo1='" & CmbReceivingMode.SelectedValue & "' " & _
                                    "and ExtraInfo2='" & cmbCurrency.SelectedValue & "' and EntryCode='" & CmbBankCash.SelectedValue & "'")
                If RowSelected.GetUpperBound(0) < 0 Then
                    MsgBox("There is no GL Code not registered for Receipt Account Code-> " & CmbBankCash.SelectedValue, MsgBoxStyle.Information, Me.Text)
                    ErrorInd = "Y"
                    Exit Sub
                Else
                    SalesGLAccount = RowSelected(0)("ExtraInfo3")
                End If
            End If
            If TransType = "Invoice" Then
                If frmParent.ReceivablesAccount = "" Then
                    MsgBox("Receivables Account not available, please goto Parameters and provide Receivables Account", MsgBoxStyle.Information, Me.Text)
                    ErrorInd = "Y"
                    Exit Sub
                Else
                    SalesGLAccount = frmParent.ReceivablesAccount
                End If
            End If
        End If

        'Check Valid StockItem
        LoadDataSets.StockItemGroup("Load")
        ' Row indexes start at 0, but messages show i + 1. The location is required only when its
        ' cell is editable and the unit quantity is not zero.
        For i = 0 To dgvSales.Rows.Count - 2
            If dgvSales.Rows(i).Cells("clmStockItem").Value = "" Then
                MsgBox("Stock Item on Row-> " & i + 1 & " must not be blank", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If dgvSales.Rows(i).Cells("clmLocation").ReadOnly = False And dgvSales.Rows(i).Cells("clmUnitQty").Value <> 0 Then
                If dgvSales.Rows(i).Cells("clmLocation").Value = "" Then
                    MsgBox("Sales Location on Row-> " & i + 1 & " must not be blank", MsgBoxStyle.Information, Me.Text)
                    ErrorInd = "Y"
                    Exit Sub
                End If
            End If
            Dim StockItemGroup
            'We Gt Item Group For this Stock Item because it contains GL Code
            If frmParent.ModuleGL = 1 Then
                StockItemGroup = ""
                ' Each item is mapped to its group, and the group's ExtraInfo1 is written into
                ' clmGLAccount. Because the loop stops at the first bad row, earlier rows may
                ' already hold their GL codes when a later row fails.
                RowSelected = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & dgvSales.Rows(i).Cells("clmStockItem").Value & "'")
                If RowSelected.GetUpperBound(0) < 0 Then
                    MsgBox("Stock Item not found in the system on Row-> " & i + 1, MsgBoxStyle.Information, Me.Text)
                    ErrorInd = "Y"
                    Exit Sub
                End If
                StockItemGroup = RowSelected(0)("ItemGroup")
                RowSelected = frmParent.StocItemGroupDS.Tables(0).Select("EntryCode='" & StockItemGroup & "'")
                If RowSelected.GetUpperBound(0) < 0 Then
                    MsgBox("GL Code not registered for Item Group Code-> " & StockItemGroup & " on Row-> " & i + 1, MsgBoxStyle.Information, Me.Text)
                    ErrorInd = "Y"
                    Exit Sub
                End If
                If RowSelected(0)("ExtraInfo1") = "" Then
                    MsgBox("Item Group Code -> " & StockItemGroup & " has general ledger account that is empty on Row-> " & i + 1 & ", please go to Entries Definitions to correct it before making this transaction", MsgBoxStyle.Information, Me.Text)
                    ErrorInd = "Y"
                    Exit Sub
                End If
                Me.dgvSales.Rows(i).Cells("clmGLAccount").Value = RowSelected(0)("ExtraInfo1")
            End If
        Next
    End Sub
    Private Sub CmbReceivingMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbReceivingMode.SelectedIndexChanged
        Try
            ' PageLoad = "Y" suppresses this handler while the form is being filled.
            If PageLoad = "Y" Then Exit Sub
            If CmbReceivingMode.SelectedValue = "New" Then
                Dim ErrorFound
                ErrorFound = ""
                If ErrorFound <> "" Then
                    MsgBox(ErrorFound, MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            End If
            Dim chkVisible, RowSelected
            chkVisible = ""
            RowSelected = Nothing
            ' ExtraInfo1 of the mode row is the caption for the reference field. If the mode is
            ' missing, chkVisible stays "" and the field is hidden.
            RowSelected = frmParent.PaymentReceiptModeDS.Tables(0).Select("EntryCode='" & CmbReceivingMode.SelectedValue & "'")
            If RowSelected.GetUpperBound(0) >= 0 Then
                chkVisible = RowSelected(0)("ExtraInfo1")
            End If
            ' "No Caption" and an empty caption both hide the label and text box. Any other text
            ' becomes the label and later appears in CheckData's "cannot be blank" message.
            If chkVisible = "No Caption" Or chkVisible = "" Then
                lblChequeNumber.Visible = False
                txtChequeNumber.Visible = False
            Else
                lblChequeNumber.Visible = True
                txtChequeNumber.Visible = True
                lblChequeNumber.Text = chkVisible
            End If
            lblBankCash.Text = "Receiving " & Me.CmbReceivingMode.Text
            ' The account list depends on the mode, so it is rebuilt after every mode change.
            LoadReceivingBankComboBox()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub CmbReceivingMode_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbReceivingMode.SelectionChangeCommitted

    End Sub

    ''' <summary>
    ''' Fills CmbBankCash from frmParent.PaymentReceiptAccountDS for the current mode and currency.
    ''' Appending "" turns a Nothing SelectedValue into an empty string.
    ''' </summary>
    Private Sub LoadReceivingBankComboBox()
        Me.CmbBankCash.DataSource = Nothing
        ' The cash (mode "Cash") or bank accounts of the selected currency, given the names
        ' CheckData looks them up by: EntryCode and Description, ExtraInfo1 the mode, ExtraInfo2
        ' the currency and ExtraInfo3 the account's GL code.
        LoadDataSets.PaymentModeAccounts("Load", CmbReceivingMode.SelectedValue & "", cmbCurrency.SelectedValue & "")
        Dim Accounts As DataTable = frmParent.PaymentReceiptAccountDS.Tables(0)
        ' Columns are added only when absent, so reloading into the same table does not fail on a
        ' duplicate column name.
        For Each Column As String In New String() {"EntryCode", "Description", "ExtraInfo1", "ExtraInfo2", "ExtraInfo3"}
            If Not Accounts.Columns.Contains(Column) Then Accounts.Columns.Add(Column)
        Next
        For Each Row As DataRow In Accounts.Rows
            ' Every row receives the same mode and currency, which are the values at load time,
            ' not at save time.
            Row("EntryCode") = Row("AccontCode") : Row("Description") = Row("AccontName")
            Row("ExtraInfo1") = CmbReceivingMode.SelectedValue & "" : Row("ExtraInfo2") = cmbCurrency.SelectedValue & ""
            Row("ExtraInfo3") = Row("GLAccountCode")
        Next
        ' Clearing DataSource first makes the list bind again even when the same table is
        ' assigned.
        Me.CmbBankCash.DataSource = frmParent.PaymentReceiptAccountDS.Tables(0)
        Me.CmbBankCash.DisplayMember = "Description"
        Me.CmbBankCash.ValueMember = "EntryCode"
        ' The list starts with no account chosen, so CheckData rejects the entry until the user
        ' picks one.
        Me.CmbBankCash.SelectedValue = ""
    End Sub
    ''' <summary>
    ''' Resets every entry field to its default: base currency, exchange rate 1 in "Standard"
    ''' format, zero amounts, and the date from frmParent.lblSysDate. It also clears VarAction and
    ''' Authorise.
    ''' </summary>
    Private Sub ClearControls()
        VarAction = ""
        lblChequeNumber.Visible = False
        txtChequeNumber.Visible = False
        txtChequeNumber.Text = ""
        cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode
        txtExchangeRate.Text = Format(1, "Standard")
        lblBankCash.Text = ""
        CmbReceivingMode.SelectedValue = ""
        ' Detaching the data source empties the account list until a receiving mode is chosen
        ' again.
        CmbBankCash.DataSource = Nothing
        CmbBankCash.SelectedValue = ""
        txtCustomer.Text = ""
        cmbCustomerType.SelectedItem = Nothing
        cmbCustomer.SelectedValue = ""
        txtCustAddress.Text = ""
        cmbSalesMan.SelectedValue = ""
        txtTotalSalesValue.Text = 0
        txtTotalItems.Text = 0
        txtDiscountPer.Text = 0
        txtDiscount.Text = 0
        txtLessDiscount.Text = 0
        txtVATPer.Text = 0
        txtVAT.Text = 0
        txtCommissionPer.Text = 0
        txtCommission.Text = 0
        txtNetSalesValue.Text = 0
        txtDescription.Text = ""
        Authorise = ""
        dtpDate.Value = frmParent.lblSysDate.Text
        ' LoadList runs before the Old values and grid rows are cleared. Emptying the grid last
        ' leaves only its new-entry row.
        LoadList()
        ClearOldControls()
        dgvSales.Rows.Clear()
    End Sub
    ''' <summary>
    ''' The Old values get the same defaults that ClearControls puts on the form: base currency,
    ''' rate 1 in "Standard" format and zero amounts. Each per-item array is emptied.
    ''' </summary>
    Private Sub ClearOldControls()
        DescriptionOld = ""
        DateOld = frmParent.lblSysDate.Text
        CurrencyOld = frmParent.BaseCurrencyCode
        ExchangeRateOld = Format(1, "Standard")
        CustomerOldtxt = ""
        CustomerOldcmb = ""
        ReceivingModeOld = ""
        BankCashOld = ""
        ChequeNumberOld = ""
        SalesManOld = ""
        CustomerTypeOld = ""
        CustAddressOld = ""
        TotalSalesValueOld = 0
        DiscountPerOld = 0
        DiscountOld = 0
        VATPerOld = 0
        VATOld = 0
        CommissionPerOld = 0
        CommissionOld = 0
        ArrStockItem.Clear()
        ArrLocation.Clear()
        ArrScreenQty.Clear()
        ArrScreenPrice.Clear()
        ArrItemAmount.Clear()
        ArrBulkRetFact.Clear()
        ArrUnitQty.Clear()
        ArrAltUnitQty.Clear()
        ArrUnitPrice.Clear()
        ArrAltUnitPrice.Clear()
    End Sub
    Private Sub txtDiscountPer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscountPer.LostFocus
        ' Each invalid entry resets the percentage to 0 and exits before the recalculation, so
        ' txtDiscount keeps its previous amount until the field loses focus again with a valid
        ' value.
        If Not IsNumeric(txtDiscountPer.Text) Then
            MsgBox("Discount Percentage must be numeric", MsgBoxStyle.Information, Me.Text)
            txtDiscountPer.Text = 0
            Exit Sub
        ElseIf txtDiscountPer.Text < 0 Then
            MsgBox("Discount Percentage must not be less than zero")
            txtDiscountPer.Text = 0
            Exit Sub
        ElseIf CDbl(txtDiscountPer.Text) > 100 Then
            MsgBox("Discount Percentage cannot be greater than 100")
            txtDiscountPer.Text = 0
            Exit Sub
        End If
        ' The discount is the percentage of the items total, not of the sales value. For example,
        ' 10 on 250 gives 25.
        txtDiscount.Text = txtDiscountPer.Text * txtTotalItems.Text / 100
        ' The net value is recomputed only after txtDiscount holds the new amount.
        CalculateNetValue()
    End Sub

    Private Sub txtDiscountPer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscountPer.TextChanged

    End Sub
End Class
