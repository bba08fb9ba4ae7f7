' Keeps an extra charge amount and its percentage of the sales-less-discount total in step: when
' either field loses focus, it is validated, the other is derived from it, and CalculateNetValue
' recomputes the net. Invalid entries raise a message and are reset, the percentage to the parent
' form's default and the amount to zero. AnalysePaymentMode shows a summary built from the
' selected payment mode and PaymentModeSplitStr. ShareEqualDiscountOnItems spreads the header
' discount over the grid rows as per-row discount rates.
Partial Public Class frmSalesCustom1
    Inherits System.Windows.Forms.Form

    Private Sub txtExtraChargePer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExtraChargePer.LostFocus
        If Not IsNumeric(txtExtraChargePer.Text) Then
            MsgBox(My.Forms.frmParent.POSExtraChargeLabel & " Percentage must be numeric", MsgBoxStyle.Information, Me.Text)
            txtExtraChargePer.Text = My.Forms.frmParent.POSDefaultExtraChargePer
        ElseIf CDbl(txtExtraChargePer.Text) < 0 Then
            MsgBox(My.Forms.frmParent.POSExtraChargeLabel & " Percentage must not be less than zero")
            txtExtraChargePer.Text = My.Forms.frmParent.POSDefaultExtraChargePer
        Else
            ' The amount is the percentage of the sales-less-discount value, e.g. 5 percent of 200
            ' gives 10.
            txtExtraCharge.Text = (CDbl(txtExtraChargePer.Text) * CDbl(txtLessDiscount.Text)) / 100
            Me.CalculateNetValue()
        End If
    End Sub

    Private Sub txtExtraChargePer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExtraChargePer.TextChanged
    End Sub

    Private Sub txtExtraCharge_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExtraCharge.LostFocus
        If Not IsNumeric(txtExtraCharge.Text) Then
            MsgBox(My.Forms.frmParent.POSExtraChargeLabel & " must be numeric", MsgBoxStyle.Information, Me.Text)
            txtExtraCharge.Text = 0
        ElseIf CDbl(txtExtraCharge.Text) < 0 Then
            MsgBox(My.Forms.frmParent.POSExtraChargeLabel & " must not be less than zero")
            txtExtraCharge.Text = 0
        ElseIf CDbl(txtExtraCharge.Text) > CDbl(txtLessDiscount.Text) Then
            MsgBox("Discount cannot be greater than Sales Less Discount")
            txtExtraCharge.Text = 0
        Else
            ' This is the inverse of the percentage handler, e.g. 10 on 200 gives 5; a zero base
            ' yields 0 instead of dividing by zero.
            txtExtraChargePer.Text = If(CDbl(txtLessDiscount.Text) = 0, 0, (CDbl(txtExtraCharge.Text) * 100) / CDbl(txtLessDiscount.Text))
            Me.CalculateNetValue()
        End If
    End Sub

    Private Sub txtExtraCharge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExtraCharge.TextChanged
    End Sub

    Private Sub AnalysePaymentMode()
        Dim OrgPayModeStr, PayModeName, OrgPaySplitStr(), PaySplitValName As Object, PayOrgValueStr, PayNewValueStr
        ' The selected value holds two names separated by "/", and PaymentModeSplitStr holds two
        ' amounts separated by "="; each pair is shown together in the label.
        OrgPayModeStr = cmbPaymentMode.SelectedValue.Split("/")
        OrgPaySplitStr = PaymentModeSplitStr.Split("=")
        PayOrgValueStr = Format(CDbl(Trim(OrgPaySplitStr(0).ToString)), "Standard")
        PayNewValueStr = Format(CDbl(Trim(OrgPaySplitStr(1).ToString)), "Standard")
        PayModeName = Trim(OrgPayModeStr(0).ToString)
        PaySplitValName = Trim(OrgPayModeStr(1).ToString)
        lblPaymentModeAnalysis.Text = PayModeName & " -> " & PayOrgValueStr & Environment.NewLine & Environment.NewLine & PaySplitValName & " -> " & PayNewValueStr
        grpPaymentModeAnalysis.Visible = True
    End Sub

    Private Sub ShareEqualDiscountOnItems()
        ' Each row gets an equal rounded share, and the rounding remainder goes to the first row,
        ' e.g. 10 over 3 rows gives 3.33 each with 0.01 left, so row 0 gets 3.34.
        Dim DiscountOnItem As Double = Math.Round(CDbl(txtDiscount.Text) / dgvSales.Rows.Count, 2)
        Dim TotalDiscountToBeShared As Double = Math.Round(DiscountOnItem * dgvSales.Rows.Count, 2)
        Dim LowerAmnt As Double = CDbl(txtDiscount.Text) - TotalDiscountToBeShared
        Dim DiscountOnZero As Double = 0
        Dim DiscountOnItemLocal As Double
        For i = 0 To dgvSales.Rows.Count - 1
            DiscountOnItemLocal = DiscountOnItem
            If i = 0 Then
                DiscountOnItemLocal = DiscountOnItem + LowerAmnt
            End If
            ' The share is stored as a percentage of the row's clmTotal; rows totalling zero get a
            ' rate of 0.
            dgvSales.Rows.Item(i).Cells("clmDiscountRate").Value = If(CDbl(dgvSales.Rows.Item(i).Cells("clmTotal").Value) = 0, DiscountOnZero, (DiscountOnItemLocal / CDbl(dgvSales.Rows.Item(i).Cells("clmTotal").Value)) * 100)
        Next
    End Sub

    Private Sub cmbCustomer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCustomer.SelectedIndexChanged
    End Sub
End Class
