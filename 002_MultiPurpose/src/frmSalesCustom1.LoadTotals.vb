Partial Public Class frmSalesCustom1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setup order matters: the base-currency check comes first, the datasets load before the
    ''' combos bind to them, the customers load after the currency is chosen, and the voucher number
    ''' and RetrieveData come only after ClearControls has reset the screen.
    ''' </summary>
    Private Sub frmSalesCustom1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' With no base currency the form closes, and Exit Sub keeps the rest of the setup from
            ' running on the closing form.
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("There is no Base Currency set for this System, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
                Exit Sub
            End If
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            tbrButtons.ImageList = frmParent.ImageList1
            FormDesign.ButtonImages("LookUp", btnLookup)
            ' Appending "" turns Nothing into "", so an unset source becomes "Sales". Only
            ' "Invoice" changes the title and label.
            If SalesInvTransSource & "" = "" Then SalesInvTransSource = "Sales"
            If SalesInvTransSource = "Invoice" Then Me.Text = "Credit Sales Invoice" : lblSalesNumber.Text = "Invoice Number"
            ' PageLoad stays "Y" while the controls are configured and bound, and goes back to ""
            ' just before ClearControls runs.
            PageLoad = "Y"
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            dtpDueDate.Format = DateTimePickerFormat.Custom
            dtpDueDate.CustomFormat = frmParent.Dateformat
            ' The transaction date stays editable unless the setting is exactly "Yes"; an unset
            ' setting counts as not "Yes".
            dtpDate.Enabled = (frmParent.POSDisableTransDate & "" <> "Yes")
            ' The due date and its label appear only for invoices.
            lblDueDate.Visible = (SalesInvTransSource = "Invoice") : dtpDueDate.Visible = lblDueDate.Visible
            POSSales.LoadPrintSettings(PhoneNo, Image, InvHeaderImage, InvFooterImage, InvoiceFormat, InvoiceFooter, ProformaInvoiceFormat, ProformaInvoiceFooter, TopAddr, Branch1, Branch2, Branch3)
            ' The display-pole fields passed here are the same ones later handed to
            ' ShowDisplayPoleText in ClearControls and CalculateItemTotal.
            POSSales.LoadDisplayPole(EnableDisplayPole, PortName, BaudRate, PortParity, DataBit, StopBit, showError, EnableCharacterRestriction, NoOfCharacter, EnableNumericOnly, AmountPrefix, NoofLines)

            ' The ? placeholder takes the company code, with "" in place of Nothing. The currency
            ' combo then defaults to the base currency.
            cmbCurrency.DataSource = PostVouchers.PostQuery(1, "select * from Entries where CompanyCode=? and EntryType='Currency' order by Description", frmParent.CoyCode & "")
            cmbCurrency.DisplayMember = "Description"
            cmbCurrency.ValueMember = "EntryCode"
            cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode
            ' This fills frmParent.StockItemDs, which the item search and the Edit link later
            ' filter in memory.
            LoadDataSets.StockItem("Load", "Y", "", "No")
            LoadDataSets.StockLocation("Load", "Y")
            LoadDataSets.POSPaymentMode()
            ' These bindings use the tables loaded just above, so the loads must stay before them.
            cmbLocation.DataSource = frmParent.StockLocationDs.Tables(0)
            cmbLocation.DisplayMember = "Description"
            cmbLocation.ValueMember = "EntryCode"
            cmbPaymentMode.DataSource = frmParent.POSPaymentModeDS.Tables(0)
            cmbPaymentMode.DisplayMember = "Description"
            cmbPaymentMode.ValueMember = "EntryCode"
            ' LoadCustomers reads cmbCurrency.SelectedValue, so the currency must already be set
            ' here.
            LoadCustomers()
            lblExtraCharge.Text = frmParent.POSExtraChargeLabel & ""
            ' The extra-charge controls show only when a label is configured. CalculateNetValue
            ' still uses txtExtraChargePer whether or not it is visible.
            lblExtraCharge.Visible = (frmParent.POSExtraChargeLabel & "" <> "")
            txtExtraCharge.Visible = lblExtraCharge.Visible : txtExtraChargePer.Visible = lblExtraCharge.Visible
            ' The search box starts with initText, the same text its Leave handler puts back.
            txtSearchItem.Text = initText
            PageLoad = ""
            ClearControls("Yes")
            ' Sales and invoices use separate last-number and prefix settings. Any other source
            ' value gets neither.
            If SalesInvTransSource = "Sales" Then AutoVoucherNo.NextNumber("POSLastSalesNumber", "POSSalesPrefix", txtSalesNumber.Text, Prefix)
            If SalesInvTransSource = "Invoice" Then AutoVoucherNo.NextNumber("POSLastInvoiceNumber", "POSInvoicePrefix", txtSalesNumber.Text, Prefix)
            ' The voucher for the number now in txtSalesNumber is called up.
            RetrieveData("Normal")
        Catch ex As Exception
            ' Any failure during setup only shows its message, and the form stays open.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Customers of the chosen currency (this window sells to registered customers only).
    ''' </summary>
    Private Sub LoadCustomers()
        cmbCustomer.DataSource = Nothing
        ' Appending "" passes "" when no currency is selected.
        LoadDataSets.Customers(cmbCurrency.SelectedValue & "", "Load")
        cmbCustomer.DataSource = frmParent.CustomerDs.Tables(0)
        cmbCustomer.DisplayMember = "CustName"
        cmbCustomer.ValueMember = "CustomerNo"
        ' Setting the value to "" leaves no customer chosen after each reload.
        cmbCustomer.SelectedValue = ""
    End Sub

    ''' <summary>
    ''' "Yes" starts a new voucher (customer, currency, location, description, order number and
    ''' payment mode back to their defaults); "No" only empties the lines and totals before a
    ''' voucher is called up.
    ''' </summary>
    Private Sub ClearControls(ByVal ClearAll As String)
        VarAction = ""
        AttachTo = ""
        PrintCustomerName = ""
        ' OpDate records when the screen was cleared, as text in the given pattern.
        OpDate = Format(Now(), "dd/MMM/yyyy HH:mm:ss")
        dgvSales.Rows.Clear()
        txtTotalItems.Text = 0 : txtDiscountPer.Text = 0 : txtDiscount.Text = 0 : txtLessDiscount.Text = 0
        ' Val turns an empty or non-numeric default into 0, so the VAT and extra-charge
        ' percentages always hold a number.
        txtVATPer.Text = Val(frmParent.POSDefaultVATPer & "")
        txtExtraChargePer.Text = Val(frmParent.POSDefaultExtraChargePer & "")
        txtVAT.Text = 0 : txtExtraCharge.Text = 0 : txtCommissionPer.Text = 0 : txtCommission.Text = 0
        txtNetSalesValue.Text = 0
        ' A split from the previous voucher is dropped, and its analysis panel is hidden.
        PaymentModeSplitStr = ""
        grpPaymentModeAnalysis.Visible = False
        cmbCustomer.Enabled = True
        If ClearAll = "Yes" Then
            cmbCustomer.SelectedValue = ""
            cmbLocation.SelectedValue = ""
            cmbPaymentMode.SelectedValue = ""
            ' Only sales get the default description; invoices start blank.
            txtDescription.Text = IIf(SalesInvTransSource = "Sales", "POS SALES", "")
            txtOrderNo.Text = ""
            ' Both dates come from the text of the parent's system-date label, converted to a date
            ' on assignment.
            dtpDate.Value = frmParent.lblSysDate.Text
            dtpDueDate.Value = frmParent.lblSysDate.Text
            txtBarcode.Text = ""
            Dim LocFile As String = Application.StartupPath & "/logs/dloc.txt"
            ' The default location is read from a text file under the startup folder. If the file
            ' is missing, the location stays unselected.
            If System.IO.File.Exists(LocFile) Then cmbLocation.SelectedValue = System.IO.File.ReadAllText(LocFile).Trim()
        End If
        ' The pole shows the cleared total, which is 0.
        AutoVoucherNo.ShowDisplayPoleText(txtTotalItems.Text, EnableDisplayPole, PortName, BaudRate, EnableCharacterRestriction, NoOfCharacter, PortParity, DataBit, StopBit, showError, EnableNumericOnly, AmountPrefix, NoofLines, txtTotalItems.Text)
    End Sub

    ''' <summary>
    ''' Totals the lines: line discount is rate% of the line total.
    ''' </summary>
    Private Sub CalculateItemTotal()
        ' The totals are rebuilt from the grid on every call rather than adjusted.
        txtTotalItems.Text = 0
        txtDiscount.Text = 0
        For i = 0 To dgvSales.Rows.Count - 1
            ' Renumbering keeps serial numbers continuous after a line is deleted or replaced.
            dgvSales.Rows(i).Cells("clmSN").Value = i + 1
            ' Val treats an empty cell as 0. The line total is rounded to two decimals before it
            ' is summed, so the sum matches what the grid shows.
            dgvSales.Rows(i).Cells("clmTotal").Value = Format(Val(dgvSales.Rows(i).Cells("clmTotal").Value & ""), "Standard")
            txtTotalItems.Text = CDbl(txtTotalItems.Text) + CDbl(dgvSales.Rows(i).Cells("clmTotal").Value)
            ' Each line adds its rate percent of its own total. For example, 5% of 200.00 adds
            ' 10.00. The sum is rounded only after the loop.
            txtDiscount.Text = CDbl(txtDiscount.Text) + (Val(dgvSales.Rows(i).Cells("clmDiscountRate").Value & "") / 100) * CDbl(dgvSales.Rows(i).Cells("clmTotal").Value)
        Next
        txtDiscount.Text = Math.Round(CDbl(txtDiscount.Text), 2)
        txtTotalItems.Text = Format(CDbl(txtTotalItems.Text), "Standard")
        ' The overall percentage is derived back from the amount. For example, 10.00 on 250.00
        ' gives 4. With a zero total the percentage is left as it was.
        If CDbl(txtTotalItems.Text) <> 0 Then txtDiscountPer.Text = Math.Round(CDbl(txtDiscount.Text) * 100 / CDbl(txtTotalItems.Text), 2)
        CalculateNetValue()
        ' The pole is updated after CalculateNetValue, so it shows the new net value.
        AutoVoucherNo.ShowDisplayPoleText(txtNetSalesValue.Text, EnableDisplayPole, PortName, BaudRate, EnableCharacterRestriction, NoOfCharacter, PortParity, DataBit, StopBit, showError, EnableNumericOnly, AmountPrefix, NoofLines, txtNetSalesValue.Text)
    End Sub

    ''' <summary>
    ''' Net = total less discount, plus VAT and extra charge on the discounted amount unless prices
    ''' include VAT.
    ''' </summary>
    Private Sub CalculateNetValue()
        ' A total of zero or below zeroes every derived amount.
        If CDbl(txtTotalItems.Text) > 0 Then
            txtLessDiscount.Text = Format(CDbl(txtTotalItems.Text) - CDbl(txtDiscount.Text), "Standard")
            ' For example, a total of 100.00 less 10.00 discount gives 90.00; 7.5% VAT gives 6.75;
            ' with no extra charge the net is 96.75.
            txtVAT.Text = Format(Val(txtVATPer.Text) * CDbl(txtLessDiscount.Text) / 100, "Standard")
            txtExtraCharge.Text = Format(Val(txtExtraChargePer.Text) * CDbl(txtLessDiscount.Text) / 100, "Standard")
            ' Only the exact value "No" adds VAT and the extra charge. Otherwise VAT is still
            ' shown, but the net is just the discounted total.
            If frmParent.IncludeVATOnPrices = "No" Then
                txtNetSalesValue.Text = Format(CDbl(txtLessDiscount.Text) + CDbl(txtVAT.Text) + CDbl(txtExtraCharge.Text), "Standard")
            Else
                txtNetSalesValue.Text = Format(CDbl(txtLessDiscount.Text), "Standard")
            End If
        Else
            txtLessDiscount.Text = 0 : txtVAT.Text = 0 : txtExtraCharge.Text = 0 : txtNetSalesValue.Text = 0
        End If
    End Sub

    Private Sub cmbCurrency_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectionChangeCommitted
        ' A currency other than the base one sets the rate to 0. The LostFocus check rejects 0 if
        ' the box is entered and left without a valid rate.
        If cmbCurrency.SelectedValue & "" = frmParent.BaseCurrencyCode & "" Then txtExchangeRate.Text = 1 Else txtExchangeRate.Text = 0
        ' The customer list depends on the currency, so it is reloaded.
        LoadCustomers()
    End Sub

    Private Sub txtExchangeRate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExchangeRate.LostFocus
        ' OrElse stops CDbl from running on non-numeric text. Any invalid rate falls back to 1.
        If Not IsNumeric(txtExchangeRate.Text) OrElse CDbl(txtExchangeRate.Text) <= 0 Then
            MsgBox("Exchange Rate must be a number greater than zero", MsgBoxStyle.Information, Me.Text)
            txtExchangeRate.Text = 1
        End If
    End Sub

    Private Sub cmbPaymentMode_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPaymentMode.SelectionChangeCommitted
        grpPaymentModeAnalysis.Visible = False
        ' A split chosen earlier is forgotten on every new selection.
        PaymentModeSplitStr = ""
        ' The split dialog reads the total from and leaves the split in frmPOSQuickEntry.
        If (cmbPaymentMode.SelectedValue & "").Contains("/") Then
            frmPOSQuickEntry.txtNetSalesValue.Text = txtNetSalesValue.Text
            frmPaymentModeSplit.PaymentMode = cmbPaymentMode.SelectedValue
            frmPaymentModeSplit.ShowDialog()
            PaymentModeSplitStr = frmPOSQuickEntry.PaymentModeSplitStr
        End If
        ' The analysis runs only when a split was returned.
        If PaymentModeSplitStr & "" <> "" Then AnalysePaymentMode()
    End Sub

    Private Sub txtSalesNumber_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesNumber.KeyUp
        ' Storing the number in VoucherNo stops the LostFocus that follows from loading the same
        ' voucher again.
        If e.KeyCode = Keys.Enter Then RetrieveData("Normal") : VoucherNo = txtSalesNumber.Text
    End Sub

    Private Sub txtSalesNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalesNumber.LostFocus
        ' The voucher is reloaded only when the number differs from the last one loaded.
        If txtSalesNumber.Text <> VoucherNo & "" Then RetrieveData("Normal") : VoucherNo = txtSalesNumber.Text
    End Sub

    Private Sub txtSalesNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalesNumber.TextChanged
    End Sub

    ''' <summary>
    ''' The Edit link asks for the line's new quantity and unit price.
    ''' </summary>
    Private Sub dgvSales_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSales.CellContentClick
        ' Header clicks (row index -1) and clicks in any other column are ignored.
        If e.RowIndex < 0 OrElse e.ColumnIndex <> dgvSales.Columns("clmEdit").Index Then Exit Sub
        Dim Row As DataGridViewRow = dgvSales.Rows(e.RowIndex)
        Dim Qty As String = InputBox("Quantity", Me.Text, Val(Row.Cells("clmQty").Value & ""))
        ' Cancelling the quantity prompt returns "" and stops. Cancelling the price prompt fails
        ' the numeric check below.
        If Qty = "" Then Exit Sub
        Dim Price As String = InputBox("Unit Price", Me.Text, Val(Row.Cells("clmPrice").Value & ""))
        If Not IsNumeric(Qty) OrElse Not IsNumeric(Price) OrElse CDbl(Qty) <= 0 OrElse CDbl(Price) <= 0 Then MsgBox("Qty and Price must be numbers greater than zero", MsgBoxStyle.Information, Me.Text) : Exit Sub
        Dim Unit As String = ""
        ' The unit and cost are looked up by item code, with quotes doubled for the filter
        ' expression.
        Dim Found() As DataRow = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & (Row.Cells("clmStockItemCode").Value & "").Replace("'", "''") & "'")
        Dim UnitCost As Double = 0
        ' When no stock row matches, the unit is blank and the cost is 0.
        If Found.Length > 0 Then Unit = Found(0)("UnitOfMeasure") & "" : UnitCost = Val(Found(0)("UnitCostPrice") & "")
        Row.Cells("clmQty").Value = CDbl(Qty)
        Row.Cells("clmPrice").Value = Format(CDbl(Price), "Standard")
        Row.Cells("clmScreenQty").Value = CDbl(Qty) & " " & Unit
        Row.Cells("clmScreenPrice").Value = Format(CDbl(Price), "Standard") & " Per " & Unit
        ' For example, 4 × 1.25 gives a line total of 5.00.
        Row.Cells("clmTotal").Value = Format(CDbl(Qty) * CDbl(Price), "Standard")
        ' Cost uses only the main quantity and is not rounded.
        Row.Cells("clmCostPrice").Value = CDbl(Qty) * UnitCost
        CalculateItemTotal()
    End Sub

    Private Sub dgvSales_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvSales.DataError
        MsgBox(e.Exception.Message, MsgBoxStyle.Information, "Data Input Error")
        ' Setting ThrowException to False stops the grid from raising the error after the message
        ' is shown.
        e.ThrowException = False
    End Sub

    Private Sub dgvSales_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvSales.UserDeletingRow
        ' The uncommitted new row is removed without asking.
        If e.Row.IsNewRow Then Exit Sub
        ' DefaultButton2 makes No the default answer, and No cancels the delete. Totals are
        ' recalculated only after a row is actually removed.
        If MsgBox("Are you sure you want to Remove Sales Item from List?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then e.Cancel = True
    End Sub

    Private Sub dgvSales_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvSales.UserDeletedRow
        CalculateItemTotal()
    End Sub

    Private Sub txtDiscountPer_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscountPer.Enter
        ' The value on entry lets LostFocus skip an unchanged box and restore an invalid one.
        ChangedDiscountPerValue = txtDiscountPer.Text
    End Sub

    Private Sub txtDiscountPer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscountPer.LostFocus
        If ChangedDiscountPerValue & "" = txtDiscountPer.Text Then Exit Sub
        If Not IsNumeric(txtDiscountPer.Text) OrElse CDbl(txtDiscountPer.Text) < 0 OrElse CDbl(txtDiscountPer.Text) > 100 Then
            MsgBox("Discount Percentage must be a number from 0 to 100", MsgBoxStyle.Information, Me.Text)
            txtDiscountPer.Text = ChangedDiscountPerValue
            Exit Sub
        End If
        ' For example, 4% of 250.00 gives 10.00.
        txtDiscount.Text = Math.Round(CDbl(txtDiscountPer.Text) * CDbl(txtTotalItems.Text) / 100, 2)
        ' Keeping the discount baseline in step means the amount box does not treat this computed
        ' value as a user edit.
        ChangedDiscountValue = txtDiscount.Text
        ' Line sharing runs only when there are lines.
        If dgvSales.Rows.Count > 0 Then ShareEqualDiscountOnItems()
        CalculateNetValue()
    End Sub

    Private Sub txtDiscount_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscount.Enter
        ChangedDiscountValue = txtDiscount.Text
    End Sub

    Private Sub txtDiscount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscount.LostFocus
        If ChangedDiscountValue & "" = txtDiscount.Text Then Exit Sub
        ' The discount may not exceed the current items total.
        If Not IsNumeric(txtDiscount.Text) OrElse CDbl(txtDiscount.Text) < 0 OrElse CDbl(txtDiscount.Text) > CDbl(txtTotalItems.Text) Then
            MsgBox("Discount must be a number from 0 to the Total Sales Items Value", MsgBoxStyle.Information, Me.Text)
            txtDiscount.Text = ChangedDiscountValue
            Exit Sub
        End If
        ' For example, 25.00 on 500.00 gives 5.
        If CDbl(txtTotalItems.Text) <> 0 Then txtDiscountPer.Text = Math.Round(CDbl(txtDiscount.Text) * 100 / CDbl(txtTotalItems.Text), 2)
        If dgvSales.Rows.Count > 0 Then ShareEqualDiscountOnItems()
        CalculateNetValue()
    End Sub

    Private Sub txtVATPer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVATPer.LostFocus
        If Not IsNumeric(txtVATPer.Text) OrElse CDbl(txtVATPer.Text) < 0 Then
            MsgBox("VAT Percentage must be a number not less than zero", MsgBoxStyle.Information, Me.Text)
            ' An invalid entry falls back to the configured default, not to 0.
            txtVATPer.Text = Val(frmParent.POSDefaultVATPer & "")
        End If
        ' The net is recomputed even when the percentage did not change.
        CalculateNetValue()
    End Sub

    Private Sub txtVATPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVATPer.TextChanged
    End Sub

    Private Sub txtVAT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVAT.LostFocus
        If Not IsNumeric(txtVAT.Text) OrElse CDbl(txtVAT.Text) < 0 Then
            MsgBox("VAT must be a number not less than zero", MsgBoxStyle.Information, Me.Text)
            txtVAT.Text = 0
        End If
        ' The percentage is derived from the amount and is not rounded. For example, 9.00 on
        ' 120.00 gives 7.5.
        If CDbl(txtLessDiscount.Text) <> 0 Then txtVATPer.Text = CDbl(txtVAT.Text) * 100 / CDbl(txtLessDiscount.Text)
        ' CalculateNetValue then recomputes the VAT amount from that percentage, rounded to two
        ' decimals.
        CalculateNetValue()
    End Sub

    Private Sub txtVAT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVAT.TextChanged
    End Sub

End Class
