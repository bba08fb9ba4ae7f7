' Hides the item picture window when the sales form closes, and adds a sales line on Ctrl+A,
' showing any error in a message box.
Imports System.Data.SqlClient
Partial Public Class frmSalesContainer
    Inherits System.Windows.Forms.Form

    Private Sub frmPOSQuickEntry_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If frmParent.POSShowItemImageOnSales = "Yes" Then
            frmPictureDisplay.Hide()
        End If
    End Sub
    Private Sub frmPOSQuickEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            ' Modifiers must equal Control alone, so Ctrl+Shift+A or Ctrl+Alt+A does not add a
            ' line.
            If e.KeyCode = Keys.A And e.Modifiers = Keys.Control Then
                AddLineClicked()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

End Class
