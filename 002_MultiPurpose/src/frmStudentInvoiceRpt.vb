' Shows a student invoice report filled from the dataset held by frmStudentInvoice, binding it to
' the viewer on load and passing viewer and report to ReleaseReport on close.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class frmStudentInvoiceRpt


    Dim mytable As CrystalDecisions.CrystalReports.Engine.Table
    Dim mylogin As CrystalDecisions.Shared.TableLogOnInfo

    Dim crpt = Nothing

    Private Sub frmStudentInvoiceRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            crpt = New StudentInvoiceCR

            ' That dataset must already be filled before this form opens.
            crpt.SetDataSource(frmStudentInvoice.ds)

            CrystalReportViewer1.ReportSource = crpt
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub frmStudentInvoiceRpt_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' If the report could not be created on load, crpt is still Nothing here.
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub
End Class
