' Handles the point-of-sale entry screen's tender, customer, item-search and extra-charge inputs.
' Each key release in the search box fills dgvSearchItem from frmParent.StockItemDs, and clicking
' a result's first column turns it into a line in dgvSales, then CalculateItemTotal runs.
' Customer-type and customer choices set which controls are visible, based on SalesInvTransSource
' and the loyalty rule, and load the loyalty balance. The extra-charge percentage and amount are
' kept in step against txtLessDiscount, with CalculateNetValue run after each accepted change.
' Tender is checked against txtNetSalesValue to give the change, and the change value enables or
' disables chkChange.
Partial Public Class frmSalesContainer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Non-numeric tender, or tender below the net sales value, sets tender back to the net value
    ''' and change to 0. Otherwise change is tender minus net; for example, tender 100 and net 82.5
    ''' give tender "100.00" and change "17.50".
    ''' </summary>
    Private Sub txtTender_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTender.LostFocus
        If Not IsNumeric(txtTender.Text) Then
            MsgBox("Tender must be numeric", MsgBoxStyle.Information, Text)
            txtTender.Text = txtNetSalesValue.Text
            txtChange.Text = 0
            Exit Sub
        End If

        If CDbl(txtTender.Text) < CDbl(txtNetSalesValue.Text) Then
            MsgBox("Tender must not be less than total item amount")
            txtTender.Text = txtNetSalesValue.Text
            txtChange.Text = 0
            Exit Sub
        End If

        txtTender.Text = Format(txtTender.Text, "Standard")
        txtChange.Text = Format(CDbl(txtTender.Text) - CDbl(txtNetSalesValue.Text), "standard")
    End Sub

    Private Sub txtTender_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTender.TextChanged
    End Sub

    Private Sub LinkAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkAdd.LinkClicked
        AddLineClicked()
    End Sub

    ''' <summary>
    ''' Sets fields on frmPOSQuickEntryGrid before showing it as a modal dialog. The item total is
    ''' recalculated only after the dialog closes, so any lines it added are counted.
    ''' </summary>
    Private Sub AddLineClicked()
        frmPOSQuickEntryGrid.AddlineClicked = "Y"
        frmPOSQuickEntryGrid.EditMode = "add"
        ' A single row with an empty stock code counts as an unused placeholder, so the dialog is
        ' told to edit row 0 instead of adding a row. dgvSearchItem_CellContentClick makes the
        ' same check.
        If dgvSales.Rows.Count = 1 Then
            If dgvSales.Rows(0).Cells("clmStockItemCode").Value = "" Then
                frmPOSQuickEntryGrid.EditMode = "edit"
                frmPOSQuickEntryGrid.RowIndex = 0
            End If
        End If
        frmPOSQuickEntryGrid.ShowDialog()
        CalculateItemTotal()
    End Sub

    Private Sub cmbCustomerType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomerType.SelectedIndexChanged
        CustomerTypeSelectedChanged()
    End Sub

    ''' <summary>
    ''' Sets a baseline first, then applies the Registered or other branch, then the Invoice and
    ''' Proforma Invoice overrides. The order matters because later blocks overwrite earlier ones;
    ''' for example, an Invoice shows the phone fields even though the non-registered branch hid
    ''' them.
    ''' </summary>
    Private Sub CustomerTypeSelectedChanged()
        lblDescription.Visible = False
        txtDescription.Visible = False
        lblPaymentMode.Visible = True
        cmbPaymentMode.Visible = True
        txtDescription.Text = "POS SALES"
        If cmbCustomerType.SelectedItem = "Registered" Then
            txtCustomer.Visible = False
            cmbCustomer.Visible = True
            lblCustomer.Visible = True
            lblPhone.Visible = True
            txtPhone.Visible = True
            ' Loyalty controls appear only when the global rule is "Yes" and the source is
            ' "Sales"; any other pairing hides all seven.
            If frmParent.LoyaltyGlobalRule = "Yes" And _
                SalesInvTransSource = "Sales" Then
                lblLoyaltyPoints.Visible = True
                lblTotalPoints.Visible = True
                txtLoyaltyPoints.Visible = True
                txtTotalPoints.Visible = True
                chkRewardPoints.Visible = True
                lblTotalRewardPoints.Visible = True
                txtTotalRewardPoints.Visible = True
            Else
                lblLoyaltyPoints.Visible = False
                lblTotalPoints.Visible = False
                txtLoyaltyPoints.Visible = False
                txtTotalPoints.Visible = False
                chkRewardPoints.Visible = False
                lblTotalRewardPoints.Visible = False
                txtTotalRewardPoints.Visible = False
            End If
            ' Balance starts at 0.0, and whatever value it holds after GetCustLoyaltyBalance is
            ' shown in txtLoyaltyPoints.
            Dim Balance As Object = 0.0
            POSSales.GetCustLoyaltyBalance(cmbCustomer.SelectedValue, cmbCustomerType.SelectedItem, Balance)
            txtLoyaltyPoints.Text = Balance
        Else
            txtCustomer.Visible = True
            cmbCustomer.Visible = False
            lblCustomer.Visible = True
            lblLoyaltyPoints.Visible = False
            txtLoyaltyPoints.Visible = False
            lblTotalPoints.Visible = False
            txtTotalPoints.Visible = False
            chkRewardPoints.Visible = False
            lblTotalRewardPoints.Visible = False
            txtTotalRewardPoints.Visible = False
            lblPhone.Visible = False
            txtPhone.Visible = False
        End If

        ' For invoices the customer type and payment mode are hidden, and the "POS SALES" default
        ' description set above is cleared so a description can be entered.
        If SalesInvTransSource = "Invoice" Then
            lblCustomerType.Visible = False
            cmbCustomerType.Visible = False
            lblDescription.Visible = True
            txtDescription.Visible = True
            lblPaymentMode.Visible = False
            cmbPaymentMode.Visible = False
            txtDescription.Text = ""
            GroupBox1.Visible = False
            lblPhone.Visible = True
            txtPhone.Visible = True
        End If
        If SalesInvTransSource = "Proforma Invoice" Then
            lblDescription.Visible = True
            txtDescription.Visible = True
            lblPaymentMode.Visible = False
            cmbPaymentMode.Visible = False
            txtDescription.Text = ""
            GroupBox1.Visible = False
        End If
    End Sub

    Private Sub cmbCustomer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomer.SelectedIndexChanged
    End Sub

    Private Sub cmbCustomer_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCustomer.SelectionChangeCommitted
        ' Picking the "New" entry grants the receipt-side customer-management flags wherever the
        ' matching POS flag is 1; flags are only ever set to 1 here, never cleared. This happens
        ' before AutoAddCodes.Customers runs.
        If cmbCustomer.SelectedValue = "New" Then
            Dim Msg As Object = ""
            If frmParent.POSTrCustMgtENQ = 1 Then frmParent.ARPRecCustMgtENQ = 1
            If frmParent.POSTrCustMgtDAT = 1 Then frmParent.ARPRecCustMgtDAT = 1
            If frmParent.POSTrCustMgtMOD = 1 Then frmParent.ARPRecCustMgtMOD = 1
            AutoAddCodes.Customers(cmbCustomer, Msg, frmParent.BaseCurrencyCode)
            ' A non-empty message is shown and stops the handler, so the loyalty balance below is
            ' not refreshed.
            If Msg <> "" Then
                MsgBox(Msg, MsgBoxStyle.Information, Text)
                Exit Sub
            End If
        End If
        ' Reached for an ordinary pick or a "New" pick that returned no message; either way the
        ' balance is reloaded for the current SelectedValue.
        Dim Balance As Object = 0.0
        POSSales.GetCustLoyaltyBalance(cmbCustomer.SelectedValue, cmbCustomerType.SelectedItem, Balance)
        txtLoyaltyPoints.Text = Balance
    End Sub

    Private Sub cmbServiceMan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbServiceMan.SelectedIndexChanged
    End Sub

    Private Sub cmbServiceMan_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbServiceMan.SelectionChangeCommitted
        ' Only the "New" entry does anything here. It calls AutoAddCodes.SalesServiceMan with
        ' "POS" and frmParent.POSStEntDefDAT, and any returned message is shown.
        If cmbServiceMan.SelectedValue = "New" Then
            Dim Msg As Object = ""
            AutoAddCodes.SalesServiceMan(cmbServiceMan, Msg, "POS", frmParent.POSStEntDefDAT)
            If Msg <> "" Then
                MsgBox(Msg, MsgBoxStyle.Information, Text)
            Else

            End If
        Else

        End If
    End Sub

    Private Sub txtChange_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChange.TextChanged
        ' Zero or negative change unchecks and disables chkChange. Positive change only enables it
        ' and leaves its checked state unchanged.
        If txtChange.Text <= 0 Then
            chkChange.Checked = False
            chkChange.Enabled = False
        Else
            chkChange.Enabled = True
        End If
    End Sub

    Private Sub txtSearchItem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearchItem.KeyPress
        ' edited holds only the last key: a printable character sets it True, and a control key
        ' such as Backspace sets it False.
        edited = Not Char.IsControl(e.KeyChar)
    End Sub

    Private Sub txtSearchItem_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchItem.Enter
        ' Clears the box on entry, so whatever text it held is removed before typing.
        txtSearchItem.Clear()
    End Sub

    Private Sub txtSearchItem_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearchItem.Leave
        ' Leaving puts initText back if the last key was a control key or if the box is empty.
        If Not edited Then txtSearchItem.Text = initText

        If txtSearchItem.Text = "" Then txtSearchItem.Text = initText
    End Sub

    Private Sub txtSearchItem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchItem.TextChanged
    End Sub

    ''' <summary>
    ''' Rebuilds the result grid on every key release, and an empty box hides it. Items whose
    ''' description starts with the text are listed first, then other items containing the text. For
    ''' example, "cola" lists "Cola 1L" first and then "Diet Cola"; "Cola 1L" also matches the
    ''' second search but is skipped.
    ''' </summary>
    Private Sub txtSearchItem_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchItem.KeyUp
        If txtSearchItem.Text = "" Then
            dgvSearchItem.Rows.Clear()
            dgvSearchItem.Visible = False
            Exit Sub
        End If
        dgvSearchItem.Rows.Clear()
        dgvSearchItem.Visible = True
        Dim SummaryTable As New DataTable
        ' SummaryTable records the item codes from the prefix pass so the contains pass can leave
        ' them out.
        Dim SummaryColumn As New DataColumn("ItemCode", Type.GetType("System.String"))
        SummaryTable.Columns.Add(SummaryColumn)
        Dim ParentRow2() As DataRow = Nothing
        Dim ParentRow3() As DataRow = Nothing
        Dim ChileRow As DataRow = Nothing

        ParentRow2 = frmParent.StockItemDs.Tables(0).Select("(StockDesc LIKE '" & EscapeLikeText(txtSearchItem.Text) & "%')")

        For j = 0 To ParentRow2.GetUpperBound(0)
            ' Each result row starts with default quantities of 1 and an empty bottle description.
            ' The click handler refuses an empty description, so it must be filled in before
            ' adding.
            dgvSearchItem.Rows.Add("Add to grid", ParentRow2(j)("ItemCode"), ParentRow2(j)("StockDesc"), 1, ParentRow2(j)("UnitPrice"), ParentRow2(j)("UnitCostPrice"), ParentRow2(j)("UnitOfMeasure"), 1, "", "0")
            ChileRow = SummaryTable.Rows.Add(New Object() {})
            ChileRow("ItemCode") = ParentRow2(j)("ItemCode")
        Next
        ParentRow2 = frmParent.StockItemDs.Tables(0).Select("(StockDesc LIKE '%" & EscapeLikeText(txtSearchItem.Text) & "%')")
        For j = 0 To ParentRow2.GetUpperBound(0)
            ' Apostrophes in the code are doubled so the code can sit inside the quoted filter
            ' expression.
            ParentRow3 = SummaryTable.Select("ItemCode='" & ParentRow2(j)("ItemCode").replace("'", "''") & "'")
            If ParentRow3.GetUpperBound(0) < 0 Then
                dgvSearchItem.Rows.Add("Add to grid", ParentRow2(j)("ItemCode"), ParentRow2(j)("StockDesc"), 1, ParentRow2(j)("UnitPrice"), ParentRow2(j)("UnitCostPrice"), ParentRow2(j)("UnitOfMeasure"), 1, "", "0")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only column 0, the "Add to grid" button, does anything. The row is taken from CurrentRow,
    ''' not from e.RowIndex.
    ''' </summary>
    Private Sub dgvSearchItem_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSearchItem.CellContentClick
        'Button
        If e.ColumnIndex = 0 Then
            Dim UOMQty As Object = ""
            Dim UOMDesc As Object = ""
            Dim UOM As Object = 0
            Dim UnitPrice As Object = 0.0
            Dim TotalValue As Double
            Dim TotalCostValue As Object
            Dim c As Integer
            Dim rowindex As Integer

            rowindex = dgvSearchItem.CurrentRow.Index

            Dim Mode As Object = "No"
            ' Mode "Yes" marks the placeholder-only case; that row is cleared before the new line
            ' is added.
            If dgvSales.Rows.Count = 1 Then
                If dgvSales.Rows(0).Cells("clmStockItemCode").Value = "" Then
                    Mode = "Yes"
                End If
            End If

            If Not IsNumeric(dgvSearchItem.Rows(rowindex).Cells("clmSearchQty").Value) Then
                MsgBox("Qty must be numeric", MsgBoxStyle.Information, Text)
                Exit Sub
            End If

            ' Unlike quantity, a non-numeric price does not stop the add: the price is set to 0
            ' and the line is added at zero price.
            If Not IsNumeric(dgvSearchItem.Rows(rowindex).Cells("clmSearchPrice").Value) Then
                MsgBox("Item Price must be numeric", MsgBoxStyle.Information, Text)
                dgvSearchItem.Rows(rowindex).Cells("clmSearchPrice").Value = 0
            End If

            If Not IsNumeric(dgvSearchItem.Rows(rowindex).Cells("clmSearchBottleQty").Value) Then
                MsgBox("Qty in Bottles must be numeric", MsgBoxStyle.Information, Text)
                Exit Sub
            End If

            If dgvSearchItem.Rows(rowindex).Cells("clmSearchBottleDesc").Value = "" Then
                MsgBox("Desc Of Bottles cannot be Empty", MsgBoxStyle.Information, Text)
                Exit Sub
            End If

            dgvSearchItem.Rows(rowindex).Cells("clmSearchQty").Value = (CDbl(dgvSearchItem.Rows(rowindex).Cells("clmSearchQty").Value))
            dgvSearchItem.Rows(rowindex).Cells("clmSearchPrice").Value = Format(dgvSearchItem.Rows(rowindex).Cells("clmSearchPrice").Value, "Standard")
            dgvSearchItem.Rows(rowindex).Cells("clmSearchBottleQty").Value = (CDbl(dgvSearchItem.Rows(rowindex).Cells("clmSearchBottleQty").Value))

            ' With a unit of measure and a positive quantity, the texts become, for example, qty
            ' 3, price 12.5, unit "BOX" giving "3 BOX" and "12.50 Per BOX". Without a unit, the
            ' quantity text is empty and the description is just the price.
            If dgvSearchItem.Rows(rowindex).Cells("clmSearchUnitMeasure").Value <> "" Then
                If CDbl(dgvSearchItem.Rows(rowindex).Cells("clmSearchQty").Value) > 0 Then UOMQty = (CDbl(dgvSearchItem.Rows(rowindex).Cells("clmSearchQty").Value) & " ") & _
                         dgvSearchItem.Rows(rowindex).Cells("clmSearchUnitMeasure").Value

                UOM = (CDbl(dgvSearchItem.Rows(rowindex).Cells("clmSearchQty").Value))
                If CDbl(dgvSearchItem.Rows(rowindex).Cells("clmSearchQty").Value) > 0 Then _
                    UOMDesc = (dgvSearchItem.Rows(rowindex).Cells("clmSearchPrice").Value & " Per ") & _
                        dgvSearchItem.Rows(rowindex).Cells("clmSearchUnitMeasure").Value
                UnitPrice = CDbl(dgvSearchItem.Rows(rowindex).Cells("clmSearchPrice").Value)
            Else
                UOMQty = ""
                UOM = (CDbl(dgvSearchItem.Rows(rowindex).Cells("clmSearchQty").Value))
                UOMDesc = dgvSearchItem.Rows(rowindex).Cells("clmSearchPrice").Value
                UnitPrice = CDbl(dgvSearchItem.Rows(rowindex).Cells("clmSearchPrice").Value)
            End If
            TotalCostValue = 0.0
            ' Line value is quantity times price, rounded by the "Standard" format; in the example
            ' above it is 37.50. Cost is quantity times the row's cost price.
            TotalValue = Format(UOM * UnitPrice, "Standard")
            TotalCostValue = UOM * dgvSearchItem.Rows(rowindex).Cells("clmSearchCostPrice").Value
            c = 1
            c = dgvSales.Rows.Count


            If Mode = "Yes" Then
                dgvSales.Rows.Clear()
            End If
            Dim Reward As Object = 0.0
            ' A reward is computed only under the "Percentage of Net Sales Value" method; for
            ' example, a rule value of 5 on a total of 200 gives 10. Otherwise the reward stays 0.
            If frmParent.LoyaltyGlobalRule = "Yes" Then
                If frmParent.LoyaltyGlobalRuleMethod = "Percentage of Net Sales Value" Then
                    Reward = (CDbl(frmParent.LoyaltyGlobalRuleValue) / 100) * CDbl(TotalValue)
                End If
            End If
            dgvSales.Rows.Add(c, "Edit", dgvSearchItem.Rows(rowindex).Cells("clmSearchStockItem").Value, _
                    UOMQty, UOMDesc, dgvSearchItem.Rows(rowindex).Cells("clmSearchBottleQty").Value, dgvSearchItem.Rows(rowindex).Cells("clmSearchBottleDesc").Value, _
                    TotalValue, UOM, UnitPrice, TotalCostValue, dgvSearchItem.Rows(rowindex).Cells("clmSearchItemCode").Value, Reward, 0, "0", "1", "0", "")
            ' Clearing the text does not run KeyUp, so the result grid is hidden explicitly after
            ' the totals are recalculated.
            txtSearchItem.Text = ""
            txtSearchItem.Focus()
            CalculateItemTotal()
            dgvSearchItem.Visible = False
        End If
    End Sub

    Private Sub txtExtraChargePer_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExtraChargePer.LostFocus
        ' Invalid or negative input restores POSDefaultExtraChargePer without running
        ' CalculateNetValue.
        If Not IsNumeric(txtExtraChargePer.Text) Then
            MsgBox(frmParent.POSExtraChargeLabel & " Percentage must be numeric", MsgBoxStyle.Information, Text)
            txtExtraChargePer.Text = frmParent.POSDefaultExtraChargePer
            Exit Sub
        End If

        If CDbl(txtExtraChargePer.Text) < 0 Then
            MsgBox(frmParent.POSExtraChargeLabel & " Percentage must not be less than zero")
            txtExtraChargePer.Text = frmParent.POSDefaultExtraChargePer
        Else
            ' The percentage applies to the amount after discount; for example, 10 percent of 250
            ' sets the extra charge to 25.
            txtExtraCharge.Text = CDbl(txtExtraChargePer.Text) * CDbl(txtLessDiscount.Text) / 100
            CalculateNetValue()
        End If
    End Sub

    Private Sub txtExtraChargePer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExtraChargePer.TextChanged
    End Sub

    Private Sub txtExtraCharge_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExtraCharge.LostFocus
        ' Non-numeric or negative amounts reset the amount to 0 without running CalculateNetValue.
        If Not IsNumeric(txtExtraCharge.Text) Then
            MsgBox(frmParent.POSExtraChargeLabel & " must be numeric", MsgBoxStyle.Information, Text)
            txtExtraCharge.Text = 0
            Exit Sub
        End If

        If CDbl(txtExtraCharge.Text) < 0 Then
            MsgBox(frmParent.POSExtraChargeLabel & " must not be less than zero")
            txtExtraCharge.Text = 0
        Else
            ' An amount above the after-discount value resets both amount and percentage to 0 and
            ' recalculates.
            If CDbl(txtExtraCharge.Text) > CDbl(txtLessDiscount.Text) Then
                MsgBox("Discount cannot be greater than Sales Less Discount")
                txtExtraCharge.Text = 0
                txtExtraChargePer.Text = 0
                CalculateNetValue()
            Else
                ' A zero base forces the percentage to 0 instead of dividing by zero. Otherwise
                ' the percentage is worked back from the amount; for example, 30 on 200 gives 15.
                If CDbl(txtLessDiscount.Text) = 0 Then
                    txtExtraChargePer.Text = 0
                Else
                    txtExtraChargePer.Text = CDbl(txtExtraCharge.Text) * 100 / CDbl(txtLessDiscount.Text)
                End If
                CalculateNetValue()
            End If
        End If
    End Sub

    Private Sub txtExtraCharge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExtraCharge.TextChanged
    End Sub
End Class
