Public Class frmDeliveryNotePrint

    Dim mytable As CrystalDecisions.CrystalReports.Engine.Table
    Dim mylogin As CrystalDecisions.Shared.TableLogOnInfo
    Dim crpt

    Private Sub frmDeliveryNotePrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            crpt = New DeliveryNoteCR
            ' Only the exact text "Format 2" switches layouts; anything else keeps the first.
            If frmDeliveryNote.DeliveryNoteFormat = "Format 2" Then
                crpt = New DeliveryNoteCR2
            End If

            ' Uses data already loaded on the delivery note screen.
            crpt.SetDataSource(frmDeliveryNote.ds)
            CrystalReportViewer1.ReportSource = crpt
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
