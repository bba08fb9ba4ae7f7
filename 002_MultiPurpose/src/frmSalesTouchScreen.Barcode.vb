' Handles the touch-screen sales form's barcode entry, its VAT and extra-charge fields, the
' retrieve button and split payment modes. A barcode entered with Enter runs AddItemViaBarcode,
' which opens frmParent.Conn, looks the code up in StockItems for the current company, and reads
' the result through frmParent.display. A match either raises the quantity on an existing grid row
' or adds a new row, and CalculateItemTotal then runs. The VAT and extra-charge handlers keep each
' amount and its percentage in step against txtLessDiscount, then call CalculateNetValue. A
' payment mode containing "/" opens a split dialog, and AnalysePaymentMode parses the split string
' it returns.
Option Strict Off
Option Explicit On
Partial Public Class frmSalesTouchScreen
    Inherits System.Windows.Forms.Form

    Private Sub txtVAT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVAT.LostFocus
        If IsNumeric(txtVAT.Text) = False Then
            MsgBox("VAT must be numeric", MsgBoxStyle.Information, Me.Text)
            txtVAT.Text = 0
        ElseIf txtVAT.Text < 0 Then
            MsgBox("VAT must not be less than zero")
            txtVAT.Text = 0
        ElseIf CDbl(txtVAT.Text) > CDbl(txtLessDiscount.Text) Then
            MsgBox("Discount cannot be greater than Sales Less Discount")
            txtVAT.Text = 0
        Else
            ' The check on a zero base avoids dividing by zero. For example, a VAT of 15 on a base
            ' of 100 gives a rate of 15.
            If CDbl(txtLessDiscount.Text) <> 0 Then
                txtVATPer.Text = (txtVAT.Text * 100) / txtLessDiscount.Text
            End If
            CalculateNetValue()
        End If

    End Sub

    Private Sub txtVAT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVAT.TextChanged

    End Sub

    Private Sub txtBarcode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBarcode.KeyUp

        ' Enter ends a scan. The box is then cleared and refocused so the next barcode can be
        ' scanned straight away.
        If e.KeyCode = Keys.Enter Then
            AddItemViaBarcode()
            txtBarcode.Text = ""
            txtBarcode.Focus()
        End If

    End Sub

    Private Sub txtBarcode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBarcode.TextChanged

    End Sub

    Private Sub AddItemViaBarcode()
        frmParent.DBIndex = 3
        Cx()
        ' The connection stays open across the lookup and the grid update. Both read branches
        ' close it, and so does the Catch before it rethrows.
        frmParent.Conn.Open()
        Try
        ' Single quotes in the scanned code are doubled so the code stays inside the SQL string
        ' literal.
        Dim SelectSQLcmd = "select * from StockItems where CompanyCode='" & frmParent.CoyCode & "' " & "and UPC='" & Replace(txtBarcode.Text, "'", "''") & "'"
        DBSelect(SelectSQLcmd)
        Dim UOM, SalesStatus, QtyCtr, AltQtyCtr, LineQty, LineCostPrice
        Dim ExtQty, ExtPricePerUOM, LineDiscountRate
        If frmParent.display.Read() = True Then
            ' Any item with a non-empty alternative unit is always counted in that unit, so each
            ' scan adds one alternative unit rather than one base unit.
            UOM = "Unit Of Measure" : If frmParent.display("AltUnitOfMeasure") <> "" Then UOM = "Alternative Unit Of Measure"
            SalesStatus = "No"
            ' Every row is checked, and each row with the same item code is updated in place
            ' instead of getting a new line.
            For i = 0 To dgvSales.Rows.Count - 1 Step 1
                If frmParent.display("ItemCode") = dgvSales.Rows(i).Cells("clmStockItemCode").Value Then
                    SalesStatus = "Yes"
                    If UOM = "Unit Of Measure" Then
                        ' clmPrice holds the running line amount, not the unit price. For example,
                        ' with a unit price of 2.50, a quantity of 2 at 5.00 becomes 3 at 7.50.
                        dgvSales.Rows(i).Cells("clmQty").Value = CInt(dgvSales.Rows(i).Cells("clmQty").Value) + 1
                        dgvSales.Rows(i).Cells("clmPrice").Value = Format(CDbl(dgvSales.Rows(i).Cells("clmPrice").Value) + frmParent.display("UnitPrice"), "Standard")
                        dgvSales.Rows(i).Cells("clmScreenQty").Value = dgvSales.Rows(i).Cells("clmQty").Value & " " & frmParent.display("UnitOfMeasure")
                        dgvSales.Rows(i).Cells("clmScreenPrice").Value = Format(frmParent.display("UnitPrice"), "Standard") & " Per " & frmParent.display("UnitOfMeasure")
                    End If
                    If UOM = "Alternative Unit Of Measure" Then
                        dgvSales.Rows(i).Cells("clmAltQty").Value = CInt(dgvSales.Rows(i).Cells("clmAltQty").Value) + 1
                        dgvSales.Rows(i).Cells("clmAltPrice").Value = Format(CDbl(dgvSales.Rows(i).Cells("clmAltPrice").Value) + frmParent.display("AltUnitPrice"), "Standard")
                        dgvSales.Rows(i).Cells("clmScreenQty").Value = dgvSales.Rows(i).Cells("clmAltQty").Value & " " & frmParent.display("AltUnitOfMeasure")
                        dgvSales.Rows(i).Cells("clmScreenPrice").Value = Format(frmParent.display("AltUnitPrice"), "Standard") & " Per " & frmParent.display("AltUnitOfMeasure")
                    End If
                    dgvSales.Rows(i).Cells("clmTotal").Value = Format(CDbl(dgvSales.Rows(i).Cells("clmPrice").Value), "Standard")
                    ' Cost is rebuilt from both counters. For example, 2 units at a cost of 1.00
                    ' plus 1 alternative unit at 10.00 gives 12.00.
                    dgvSales.Rows(i).Cells("clmCostPrice").Value = CInt(dgvSales.Rows(i).Cells("clmQty").Value) * CDbl(frmParent.display("UnitCostPrice")) + CInt(dgvSales.Rows(i).Cells("clmAltQty").Value) * CDbl(frmParent.display("AltUnitCostPrice"))
                End If
            Next
            If SalesStatus = "No" Then
                ' A lone row with no item code is treated as an empty placeholder and cleared
                ' before the first real item is added.
                If dgvSales.Rows.Count = 1 Then
                    If dgvSales.Rows(0).Cells("clmStockItemCode").Value = "" Then dgvSales.Rows.Clear()
                End If
                ' Only one of QtyCtr and AltQtyCtr becomes 1, depending on which unit was chosen
                ' above.
                QtyCtr = 0 : AltQtyCtr = 0 : LineQty = 0.0 : LineCostPrice = 0.0 : ExtQty = "" : ExtPricePerUOM = ""
                If UOM = "Unit Of Measure" Then
                    QtyCtr = 1
                    LineQty = frmParent.display("UnitPrice")
                    LineCostPrice = frmParent.display("UnitCostPrice")
                    ExtQty = QtyCtr & " " & frmParent.display("UnitOfMeasure")
                    ExtPricePerUOM = Format(frmParent.display("UnitPrice"), "Standard") & " Per " & frmParent.display("UnitOfMeasure")
                End If
                If UOM = "Alternative Unit Of Measure" Then
                    AltQtyCtr = 1
                    LineQty = frmParent.display("AltUnitPrice")
                    LineCostPrice = frmParent.display("AltUnitCostPrice")
                    ExtQty = AltQtyCtr & " " & frmParent.display("AltUnitOfMeasure")
                    ExtPricePerUOM = Format(frmParent.display("AltUnitPrice"), "Standard") & " Per " & frmParent.display("AltUnitOfMeasure")
                End If
                LineDiscountRate = 0.0
                ' The first cell gets Rows.Count at the time of adding, which numbers the line.
                ' LineQty carries the chosen unit's price. The line discount starts at 0, and the
                ' item's own DiscountRate is stored alongside it.
                dgvSales.Rows.Add(dgvSales.Rows.Count, frmParent.display("StockDesc"), ExtQty, ExtPricePerUOM, LineQty, QtyCtr, AltQtyCtr, _
                                      Format(frmParent.display("UnitPrice"), "Standard"), Format(frmParent.display("AltUnitPrice"), "Standard") _
                                      , frmParent.display("BulkRetFactor"), Format(LineCostPrice, "Standard"), frmParent.display("ItemCode"), "", LineDiscountRate, frmParent.display("DiscountRate"))
            End If
            ' The connection is closed before the totals are recalculated, because the totals do
            ' not use this reader.
            frmParent.Conn.Close()
            CalculateItemTotal()
        Else
            frmParent.Conn.Close()
            ' An unknown barcode changes nothing in the grid.
            MsgBox("Barcode not found in the system, you can attached a Barcode to your preferred Stock Item in the Stock Management module", MsgBoxStyle.Information, Me.Text)
        End If
        Catch
            frmParent.Conn.Close()
            Throw
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        LoadSubgroup()
    End Sub

    Private Sub btnRetrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetrieve.Click
        ' Only a POSTrSales value of exactly 1 allows retrieving a transaction.
        If frmParent.POSTrSales <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            ' Closing first lets the quick-entry form reopen with this form as its owner and
            ' "Sales" as its source.
            frmPOSQuickEntry.Close()
            frmPOSQuickEntry.Owner = Me
            frmPOSQuickEntry.SalesInvTransSource = "Sales"
            frmPOSQuickEntry.Show()
        End If

    End Sub

    Private Sub txtExtraChargePer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExtraChargePer.LostFocus
        If IsNumeric(txtExtraChargePer.Text) = False Then
            MsgBox(frmParent.POSExtraChargeLabel & " Percentage must be numeric", MsgBoxStyle.Information, Me.Text)
            ' Invalid or negative input falls back to the configured default percentage, not to
            ' zero.
            txtExtraChargePer.Text = frmParent.POSDefaultExtraChargePer
        ElseIf txtExtraChargePer.Text < 0 Then
            MsgBox(frmParent.POSExtraChargeLabel & " Percentage must not be less than zero")
            txtExtraChargePer.Text = frmParent.POSDefaultExtraChargePer
        Else
            ' The amount is the percentage of the sales-less-discount base. For example, 10 on a
            ' base of 200 gives 20.
            txtExtraCharge.Text = txtExtraChargePer.Text * txtLessDiscount.Text / 100
            CalculateNetValue()
        End If
    End Sub

    Private Sub txtExtraChargePer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExtraChargePer.TextChanged

    End Sub

    Private Sub txtExtraCharge_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExtraCharge.LostFocus
        If IsNumeric(txtExtraCharge.Text) = False Then
            MsgBox(frmParent.POSExtraChargeLabel & " must be numeric", MsgBoxStyle.Information, Me.Text)
            txtExtraCharge.Text = 0
        ElseIf txtExtraCharge.Text < 0 Then
            MsgBox(frmParent.POSExtraChargeLabel & " must not be less than zero")
            txtExtraCharge.Text = 0
        ElseIf CDbl(txtExtraCharge.Text) > CDbl(txtLessDiscount.Text) Then
            MsgBox("Discount cannot be greater than Sales Less Discount")
            txtExtraCharge.Text = 0
        Else
            ' The percentage is recomputed from the amount. For example, 20 on a base of 200 gives
            ' 10. A zero base leaves the percentage as it was.
            If CDbl(txtLessDiscount.Text) <> 0 Then
                txtExtraChargePer.Text = (txtExtraCharge.Text * 100) / txtLessDiscount.Text
            End If
            CalculateNetValue()
        End If
    End Sub

    Private Sub txtExtraCharge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExtraCharge.TextChanged

    End Sub

    Private Sub cmbPaymentMode_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPaymentMode.SelectionChangeCommitted
        ' Any earlier split is cleared, and the current net value is passed to the quick-entry
        ' form before any dialog opens.
        PaymentModeSplitStr = "" : frmPOSQuickEntry.txtNetSalesValue.Text = lblNetSalesValue.Text
        If cmbPaymentMode.SelectedValue.Contains("/") Then
            ' Modes whose value contains "/" are composite, so the split dialog opens modally to
            ' collect the division.
            frmPaymentModeSplit.PaymentMode = cmbPaymentMode.SelectedValue : frmPaymentModeSplit.ShowDialog()
        End If
        ' The split result is read from frmPOSQuickEntry. An empty result leaves the analysis
        ' label unchanged.
        PaymentModeSplitStr = frmPOSQuickEntry.PaymentModeSplitStr
        If PaymentModeSplitStr <> "" Then AnalysePaymentMode()
    End Sub

    Private Sub AnalysePaymentMode()
        Dim PaymentModeList, ModeSplitName()
        Dim ModeCtr, ModeName, ModeCtrValue, ModeSplitValue
        ' The mode value and the split string are split by position. For example, "Cash / Card"
        ' with "60 = 40" shows "Cash -> 60.00", a blank line, then "Card -> 40.00". Each must have
        ' at least two parts, and both split parts must be numeric.
        PaymentModeList = cmbPaymentMode.SelectedValue.Split("/")
        ModeSplitName = PaymentModeSplitStr.Split("=")
        ModeCtrValue = Format(CDbl(Trim(ModeSplitName(0).ToString)), "Standard")
        ModeSplitValue = Format(CDbl(Trim(ModeSplitName(1).ToString)), "Standard")
        ModeName = Trim(PaymentModeList(0).ToString)
        ModeCtr = Trim(PaymentModeList(1).ToString)
        lblPaymentModeAnalysis.Text = ModeName & " -> " & ModeCtrValue & System.Environment.NewLine & System.Environment.NewLine & ModeCtr & " -> " & ModeSplitValue
        lblPaymentModeAnalysis.Visible = True
    End Sub

End Class
