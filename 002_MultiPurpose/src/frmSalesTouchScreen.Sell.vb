' Handles the totals, row removal, checks, saving and reset of a touch-screen sale, working mostly
' on text boxes whose strings VB converts to numbers. CalculateNetValue derives the discount, VAT,
' extra charge, net value, tender and loyalty points from lblTotalItems and the rate boxes.
' btnSell_Click checks the user's right for the current transaction type, then hands the form's
' controls to POSSales.ManageData with "ADD". When that succeeds it prints (except for Sales
' Orders), resets through ClearControls and takes the next number. CheckData reports the first
' failed check through its ByRef flag and fills each row's GL account when sales are posted.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmSalesTouchScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Example with prices excluding VAT: items 1000 and discount 100 give less-discount 900; VAT
    ''' 16% gives 144, extra charge 2% gives 18, and the net is 1062.
    ''' </summary>
    Private Sub CalculateNetValue()
        'Calculate Net Selling Price
        If lblTotalItems.Text > 0 Then
            txtLessDiscount.Text = Format(lblTotalItems.Text - txtDiscount.Text, "Standard")
            ' VAT and extra charge are taken on the discounted amount, not on the item total.
            txtVAT.Text = Format(txtVATPer.Text * txtLessDiscount.Text / 100, "Standard")
            txtExtraCharge.Text = Format(txtExtraChargePer.Text * txtLessDiscount.Text / 100, "Standard")
            If CDbl(txtLessDiscount.Text) <> 0 Then
                ' Rebuilds the rates from the rounded amounts so the rate boxes match them, e.g.
                ' 144*100/900 = 16; this is skipped at zero to avoid dividing by zero.
                txtVATPer.Text = txtVAT.Text * 100 / txtLessDiscount.Text
                txtExtraChargePer.Text = txtExtraCharge.Text * 100 / txtLessDiscount.Text
            End If
            'Check if prices include VAT
            If frmParent.IncludeVATOnPrices = "No" Then
                ' Only when prices exclude VAT are VAT and extra charge added; otherwise the net
                ' is just the discounted amount.
                lblNetSalesValue.Text = Format(CDbl(txtLessDiscount.Text) + CDbl(txtVAT.Text) + CDbl(txtExtraCharge.Text), "Standard")
            Else
                lblNetSalesValue.Text = Format(CDbl(txtLessDiscount.Text), "Standard")
            End If
        Else
            ' With no item total, the amounts go to zero and the rates return to the parent form's
            ' POS defaults.
            txtLessDiscount.Text = 0.0
            txtVATPer.Text = frmParent.POSDefaultVATPer
            txtExtraChargePer.Text = frmParent.POSDefaultExtraChargePer
            txtVAT.Text = 0.0
            txtExtraCharge.Text = 0.0
            lblNetSalesValue.Text = 0.0
        End If

        'Do not calculate loyalty if Invoice is ProFormaInvoice
        If SalesInvTransSource = "Proforma Invoice" Then
            ' A proforma invoice leaves before this point, so tender, change and loyalty points
            ' keep their earlier values.
            Exit Sub
        End If

        ' Tender starts at the exact net value, so the change is zero until the cashier edits it.
        txtTender.Text = lblNetSalesValue.Text
        txtChange.Text = 0.0
        txtTotalPoints.Text = 0.0
        txtTotalRewardPoints.Text = 0.0
        ' Each row's points are zeroed first. Under the global percentage rule the total is rule%
        ' of the net and is split equally per row, e.g. rule 2, net 1062 and 3 rows give a total
        ' of 21.24 and 7.08 per row. With no rows the totals stay 0.
        For i = 0 To dgvSales.Rows.Count - 1
            ' 'disable to allow loyalty at item level
            dgvSales.Rows(i).Cells("clmLoyaltyPoint").Value = 0.0
            'Calculate Loyalty Global Rule
            If frmParent.LoyaltyGlobalRule = "Yes" Then
                If frmParent.LoyaltyGlobalRuleMethod = "Percentage of Net Sales Value" Then
                    txtTotalPoints.Text = CDbl(frmParent.LoyaltyGlobalRuleValue) / 100 * CDbl(lblNetSalesValue.Text)
                    txtTotalRewardPoints.Text = CDbl(lblNetSalesValue.Text)
                    dgvSales.Rows(i).Cells("clmLoyaltyPoint").Value = CDbl(frmParent.LoyaltyGlobalRuleValue) / 100 * CDbl(lblNetSalesValue.Text) / dgvSales.Rows.Count
                End If
            End If
        Next
        ' Formatting happens after the loop because the loop writes unformatted doubles into these
        ' boxes.
        txtTotalPoints.Text = Format(txtTotalPoints.Text, "Standard")
        txtTotalRewardPoints.Text = Format(txtTotalRewardPoints.Text, "Standard")
    End Sub

    ''' <summary>
    ''' Totals are recomputed only after the deletion has taken place.
    ''' </summary>
    Private Sub dgvSales_UserDeletedRow(sender As Object, e As DataGridViewRowEventArgs) Handles dgvSales.UserDeletedRow
        CalculateItemTotal()
    End Sub

    ''' <summary>
    ''' The empty new-entry row is removed without asking; "No" is the default button, so pressing
    ''' Enter keeps the item.
    ''' </summary>
    Private Sub dgvSales_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles dgvSales.UserDeletingRow
        If Not e.Row.IsNewRow Then
            Dim Msg, Style, Response
            Msg = "Are you sure you want to Remove Sales Item from List?"    ' Define message.
            Style = vbYesNo + vbQuestion + vbDefaultButton2    ' Define buttons.
            ' Display message.
            Response = MsgBox(Msg, Style)
            If Response = vbNo Then    ' User chose No.
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The sale is saved only when ManageData leaves ErrorInd empty; printing, reset and numbering
    ''' follow only in that case.
    ''' </summary>
    Private Sub btnSell_Click(sender As System.Object, e As System.EventArgs) Handles btnSell.Click
        Try
            'Check security rights
            If SalesInvTransSource = "Sales" And frmParent.POSTrSalesDAT <> 1 Then
                MsgBox("User does not have permission to make a new sale---please contact your administrator", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            ElseIf SalesInvTransSource = "Invoice" And frmParent.POSTrInvoiceDAT <> 1 Then
                MsgBox("User does not have permission to make a new Credit Sales Invoice---please contact your administrator", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            ElseIf SalesInvTransSource = "Proforma Invoice" And frmParent.POSTrProformaInvoiceDAT <> 1 Then
                MsgBox("User does not have permission to make a new Proforma Invoice---please contact your administrator", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            ElseIf SalesInvTransSource = "Sales Order" And frmParent.POSTrSalesOrderDAT <> 1 Then
                MsgBox("User does not have permission to make a new sale Sales Order---please contact your administrator", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            Dim ErrorInd As String, DeliveryLocation As DataSet
            ErrorInd = ""
            DeliveryLocation = Nothing
            ' The form's controls are passed in themselves, not their values, with mode "ADD"; no
            ' delivery location is supplied.
            POSSales.ManageData(ErrorInd, SalesInvTransSource, Me.Text, Prefix, "", txtSalesNumber, dtpDate, cmbCustomerType, txtCustomer, cmbCustomer, "ADD", dgvSales, cmbLocation.SelectedValue, lblNetSalesValue.Text, txtDescription, cmbPaymentMode, cmbServiceMan, txtTotalRewardPoints, chkRewardPoints, txtTotalPoints, PaymentModeSplitStr, txtVAT, txtCommission, lblTotalItems.Text, txtDiscount, txtExtraCharge, txtTender, txtChange, OpDate, cmbSalesOrder, "", DeliveryLocation, dtpDate, Nothing)
            'Prompt user for AutoPrint Invoice
            If ErrorInd = "" Then
                ' Sales orders are saved without the automatic print.
                If Not SalesInvTransSource = "Sales Order" Then AutoPrint()
                'End sales
                ClearControls()
                'Generate New Transaction Number
                AutoVoucherNo.NextNumber("POSLastSalesNumber", "POSSalesPrefix", txtSalesNumber.Text, Prefix)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' The GL transaction is rolled back only when sales are posted; stock, class and audit
            ' are always rolled back. An error in one rollback skips the ones after it and is
            ' shown.
            Try
                If frmParent.PostSales = "Yes" Then
                    frmParent.GLTx.Rollback()
                End If
                frmParent.StockTx.Rollback()
                frmParent.ClassTx.Rollback()
                frmParent.AudTx.Rollback()
            Catch ex1 As Exception
                MsgBox(ex1.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' The checks run in order and stop at the first failure, which shows a message and sets
    ''' ErrorInd to "Y"; a pass leaves ErrorInd untouched.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        Dim LocateRow As Object, Period As String
        If txtSalesNumber.Text = "" Then
            MsgBox("Sales Number cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        'Check date
        If dtpDate.Value > Now Then
            MsgBox("Transaction Date cannot be greater than Today", MsgBoxStyle.OkOnly, Nothing)
            dtpDate.Value = Now
            ErrorInd = "Y"
            Exit Sub
        End If
        'Exit if we are dealing with Non GL Version
        If frmParent.ModuleGL = 1 Then
            Period = ""
            PostVouchers.GetPeriodNo(frmParent.AcctYear, dtpDate.Text, "0", Period, ErrorInd)
            If ErrorInd = "Y" Then
                MsgBox(Period, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        End If
        If cmbCustomerType.SelectedItem = "" Then
            MsgBox("Customer Type must be selected", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If cmbCustomerType.SelectedItem = "Regular" Then
            If txtCustomer.Text = "" Then
                MsgBox("Please Provide Customer Name since Customer Type selected is Regular", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
        End If
        If cmbCustomerType.SelectedItem = "Registered" Then
            If cmbCustomer.SelectedValue = "" Then
                MsgBox("Customer must be selected", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
        End If
        If frmParent.SalesServiceManValue = "Yes" Then
            If cmbServiceMan.SelectedValue = "" Then
                MsgBox("Sales Service man must be selected", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
        End If

        ' A count minus one below zero means the grid has no rows at all.
        If dgvSales.Rows.Count - 1 < 0 Then
            MsgBox("There must be at least one item for Sales", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If frmParent.PostSales = "Yes" Then
            If frmParent.POSSalesGLAccount = "" Then
                MsgBox("POS Sales GL Account cannot be empty", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
        End If
        LocateRow = Nothing
        'Check Item group
        LoadDataSets.StockItemGroup("Load")
        For i = 0 To dgvSales.Rows.Count - 1
            If dgvSales.Rows(i).Cells("clmStockItemCode").Value = "" Then
                MsgBox("Stock Item on Row-> " & i + 1 & " must not be blank", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If cmbLocation.SelectedValue = "" Then
                MsgBox("Stock Location must be selected", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If frmParent.PostSales = "Yes" Then
                Dim ItemGroup
                ItemGroup = ""
                ' Lookup chain: item code to its ItemGroup, then the group's entry to the GL
                ' account in ExtraInfo1, which is stored in the row's clmGLAccount for posting.
                LocateRow = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & dgvSales.Rows(i).Cells("clmStockItemCode").Value & "'")
                If LocateRow.GetUpperBound(0) < 0 Then
                    MsgBox("Stock Item not found in the system on Row-> " & i + 1, MsgBoxStyle.Information, Me.Text)
                    ErrorInd = "Y"
                    Exit Sub
                Else
                    ItemGroup = LocateRow(0)("ItemGroup")
                    LocateRow = frmParent.StocItemGroupDS.Tables(0).Select("EntryCode='" & ItemGroup & "'")
                    If LocateRow.GetUpperBound(0) < 0 Then
                        MsgBox("GL Code not registered for Item Group Code-> " & ItemGroup & " on Row-> " & i + 1, MsgBoxStyle.Information, Me.Text)
                        ErrorInd = "Y"
                        Exit Sub
                    ElseIf LocateRow(0)("ExtraInfo1") = "" Then
                        MsgBox("Item Group Code -> " & ItemGroup & " has general ledger account that is empty on Row-> " & i + 1 & ", please go to Entries Definitions to correct it before making this transaction", MsgBoxStyle.Information, Me.Text)
                        ErrorInd = "Y"
                        Exit Sub
                    Else
                        dgvSales.Rows(i).Cells("clmGLAccount").Value = LocateRow(0)("ExtraInfo1")
                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Resets the form for the next transaction. An invoice preselects Registered; a proforma
    ''' invoice keeps the customer type it had.
    ''' </summary>
    Private Sub ClearControls()

        VarAction = ""
        txtCustomer.Text = ""
        If SalesInvTransSource = "Sales" Or SalesInvTransSource = "Sales Order" Then
            cmbCustomerType.SelectedItem = Nothing
        ElseIf SalesInvTransSource = "Invoice" Then
            cmbCustomerType.SelectedItem = "Registered"
        End If
        cmbCustomer.SelectedValue = ""
        ' Runs after the customer type is set so that the dependent controls follow the new type.
        CustomerTypeSelectedChanged()
        ' Stamps the time the next transaction opened; btnSell_Click passes it to ManageData.
        OpDate = Format(Now(), "dd/MMM/yyyy HH:mm:ss")
        chkRewardPoints.Checked = False
        txtLoyaltyPoints.Text = 0
        txtTotalPoints.Text = 0
        txtTotalRewardPoints.Text = 0
        lblTotalItems.Text = 0
        'Update Display Pole
        AutoVoucherNo.ShowDisplayPoleText(lblTotalItems.Text, EnableDisplayPole, PortName, BaudRate, _
                                          EnableCharacterRestriction, NoOfCharacter, PortParity, _
                                          DataBit, StopBit, showError, EnableNumericOnly, _
                                          AmountPrefix, NoofLines, lblTotalItems.Text)
        txtTender.Text = 0
        txtChange.Text = 0
        txtDiscountPer.Text = 0
        txtDiscount.Text = 0
        txtLessDiscount.Text = 0
        txtVATPer.Text = frmParent.POSDefaultVATPer
        txtExtraChargePer.Text = frmParent.POSDefaultExtraChargePer
        txtVAT.Text = 0
        txtExtraCharge.Text = 0
        txtCommissionPer.Text = 0
        txtCommission.Text = 0
        lblNetSalesValue.Text = 0
        txtDescription.Text = "POS SALES"
        PaymentModeSplitStr = ""
        cmbPaymentMode.SelectedValue = ""
        cmbLocation.SelectedValue = ""
        cmbServiceMan.SelectedValue = ""
        ' The date comes from the parent form's system date label, not from the clock.
        dtpDate.Value = frmParent.lblSysDate.Text
        LoadList()
        LoadSalesOrder()
        ' The grid is cleared after the lists are reloaded; QuickPOS runs only for sales and sales
        ' orders.
        dgvSales.Rows.Clear()
        If SalesInvTransSource = "Sales" Or SalesInvTransSource = "Sales Order" Then
            QuickPOS()
        End If
        LoadSubgroup()
        txtBarcode.Text = ""
        ' The cursor goes back to the barcode box, ready for the next scan.
        txtBarcode.Focus()

    End Sub

End Class
