''' <summary>
''' Shows a delivery note in a Crystal Reports viewer: on load it picks one of two report layouts
''' from frmDeliveryNote's format, binds that form's data set, and on close passes the viewer and
''' report to ReleaseReport.
''' </summary>
Public Class frmDeliveryNotePrint

    Dim mytable As CrystalDecisions.CrystalReports.Engine.Table
    Dim mylogin As CrystalDecisions.Shared.TableLogOnInfo
    ''' <summary>
    ''' Untyped, so its calls are late bound; Load fills it and FormClosed reads it.
    ''' </summary>
    Dim crpt

    Private Sub frmDeliveryNotePrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Only the exact text "Format 2" switches layouts; anything else gets the first.
            If frmDeliveryNote.DeliveryNoteFormat = "Format 2" Then
                crpt = New DeliveryNoteCR2
            Else
                crpt = New DeliveryNoteCR
            End If

            crpt.SetDataSource(frmDeliveryNote.ds)
            CrystalReportViewer1.ReportSource = crpt
        Catch ex As Exception
            ' Any failure while creating or binding the report is only shown as a message, and the
            ' form stays open.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmDeliveryNotePrint_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub

End Class
