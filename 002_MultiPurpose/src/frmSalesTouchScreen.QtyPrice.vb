' Sets the price box from the typed quantity, picking the bulk or unit price held in labels.
Imports System.Data.SqlClient
Partial Public Class frmSalesTouchScreen
    Inherits System.Windows.Forms.Form

    Private Sub txtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged
        Try
            ' Empty or non-numeric text leaves the price as it was.
            If Not IsNumeric(txtQty.Text) Then Exit Sub

            If frmParent.RestrictictPriceMofication = "Yes" Then
                If lblUnit.Text <> "" Then
                    If Not lblAltUnit.Visible Then
                        ' A bulk quantity of zero or less means no bulk tier, so the price stays
                        ' unchanged.
                        If CDbl(lblBulkQty.Text) > 0 Then
                            ' With a bulk quantity of 10, typing 10 or 12 gives the bulk price and
                            ' 9 gives the unit price.
                            If CDbl(txtQty.Text) >= CDbl(lblBulkQty.Text) Then
                                txtPrice.Text = Format(CDbl(lblBulkPrice.Text), "Standard")
                            Else
                                txtPrice.Text = Format(CDbl(lblUnitPrice.Text), "Standard")
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub cmbPaymentMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPaymentMode.SelectedIndexChanged

    End Sub
End Class
