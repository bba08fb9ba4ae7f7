' Keeps the sales form's totals consistent: the grid's row totals are summed into the items total,
' and from that CalculateNetValue derives sales less discount, the VAT amount and the net value.
' Discount and VAT can each be typed as an amount or a percentage. Their LostFocus handlers reset
' bad input to zero, fill in the matching percentage and then recompute. Grid row validation and
' deletion rerun CalculateItemTotal, which renumbers rows before totalling. Leaving the sales
' number field clears the form and reloads it, unless an external voucher number is already set.
Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

    Private Sub txtDiscount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscount.LostFocus

        If Not IsNumeric(txtDiscount.Text) Then
            MsgBox("Discount must be numeric", MsgBoxStyle.Information, Text)
            txtDiscount.Text = 0
            Exit Sub
        End If
        'If it's negetive
        If txtDiscount.Text < 0 Then
            MsgBox("Discount must not be less than zero")
            txtDiscount.Text = 0
            Exit Sub

        ElseIf CDbl(txtDiscount.Text) > CDbl(txtTotalItems.Text) Then
            MsgBox("Discount cannot be greater than Total Sales Items Value")
            txtDiscount.Text = 0
            Exit Sub
        End If
        ' When the items total is zero, the percentage is left as it was, to avoid dividing by
        ' zero. Example: a discount of 20 on a total of 200 gives 10.
        If CDbl(txtTotalItems.Text) <> 0 Then
            txtDiscountPer.Text = txtDiscount.Text * 100 / txtTotalItems.Text
        End If
        CalculateNetValue()
    End Sub

    Private Sub txtDiscount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscount.TextChanged

    End Sub

    Private Sub txtVATPer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVATPer.LostFocus
        If Not IsNumeric(txtVATPer.Text) Then
            MsgBox("VAT Percentage must be numeric", MsgBoxStyle.Information, Text)
            txtVATPer.Text = 0
            Exit Sub
        End If
        'If it's negetive
        If txtVATPer.Text < 0 Then
            MsgBox("VAT Percentage must not be less than zero")
            txtVATPer.Text = 0
            Exit Sub
        End If

        ' The VAT percentage is applied to the discounted amount, not to the gross items total.
        txtVAT.Text = txtVATPer.Text * txtLessDiscount.Text / 100
        CalculateNetValue()
    End Sub

    Private Sub txtVATPer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVATPer.TextChanged

    End Sub

    Private Sub txtVAT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVAT.LostFocus
        If Not IsNumeric(txtVAT.Text) Then
            MsgBox("VAT must be numeric", MsgBoxStyle.Information, Text)
            txtVAT.Text = 0
            Exit Sub
        End If
        'If it's negetive
        If txtVAT.Text < 0 Then
            MsgBox("VAT must not be less than zero")
            txtVAT.Text = 0
            Exit Sub

        ElseIf CDbl(txtVAT.Text) > CDbl(txtLessDiscount.Text) Then
            MsgBox("Discount cannot be greater than Sales Less Discount")
            txtVAT.Text = 0
            Exit Sub
        End If
        If CDbl(txtLessDiscount.Text) <> 0 Then
            ' CalculateNetValue recomputes VAT from this percentage, so the typed amount is
            ' replaced by the formatted value derived back from it.
            txtVATPer.Text = txtVAT.Text * 100 / txtLessDiscount.Text
        End If
        CalculateNetValue()
    End Sub

    Private Sub txtVAT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVAT.TextChanged

    End Sub

    Private Sub CalculateNetValue()
        ' The order matters here, since each line reads the text box the line before it wrote.
        ' Example: total 200, discount 20 and VAT 5% give 180.00, then 9.00, then a net of 189.00.
        txtLessDiscount.Text = Format(CDbl(txtTotalItems.Text) - CDbl(txtDiscount.Text), "Standard")
        txtVAT.Text = Format(CDbl(txtVATPer.Text) * CDbl(txtLessDiscount.Text) / 100, "Standard")
        txtNetSalesValue.Text = Format(CDbl(txtLessDiscount.Text) + CDbl(txtVAT.Text), "Standard")
    End Sub

    Private Sub dgvSales_RowValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvSales.RowValidating
        Try
            ' Commits the cell being edited, so the new total includes the value just typed.
            dgvSales.EndEdit()
            ' Rows with no stock item are not totalled, so a partly filled row does not trigger a
            ' recalculation.
            If dgvSales.CurrentRow.Cells("clmStockItem").Value <> "" Then
                CalculateItemTotal()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgvSales_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvSales.UserDeletedRow
        CalculateItemTotal()
    End Sub

    Private Sub dgvSales_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvSales.UserDeletingRow
        ' The empty new-entry row is removed without asking.
        If e.Row.IsNewRow = False Then
            Dim str As Object
            Dim result As Object
            Dim style As Object
            str = "Are you sure you want to Remove " & TransType & " Item from List?"
            style = vbYesNo + vbQuestion + vbDefaultButton2
            result = MsgBox(str, style)
            If result = vbNo Then
                e.Cancel = True
            End If
        End If
    End Sub
    Private Sub CalculateItemTotal()
        txtTotalItems.Text = 0

        ' Stops before the last row, the grid's new-entry row, which holds no data.
        For i = 0 To dgvSales.Rows.Count - 2
            ' Serial numbers are reassigned from 1 on every pass, so a deleted row leaves no gap.
            dgvSales.Rows(i).Cells("clmSN").Value = i + 1

            dgvSales.Rows(i).Cells("clmTotal").Value = Format(dgvSales.Rows(i).Cells("clmTotal").Value, "Standard")
            txtTotalItems.Text = CDbl(txtTotalItems.Text) + PostNum(dgvSales.Rows(i).Cells("clmTotal").Value)
        Next
        txtTotalItems.Text = Format(txtTotalItems.Text, "Standard")
        CalculateNetValue()
    End Sub

    Private Sub txtSalesNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalesNumber.LostFocus
        Try


            ' With an external voucher number set, the loaded data is kept and not replaced.
            If ExtVoucherNumber <> "" Then
                Exit Sub
            End If
            If txtSalesNumber.Text = "" Then
                Exit Sub
            End If
            ' The controls are cleared before the record for the typed number is retrieved.
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtSalesNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalesNumber.TextChanged

    End Sub


End Class
