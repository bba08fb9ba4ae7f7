''' <summary>
''' Shows a student result report in the Crystal Reports viewer: on load it picks a report layout
''' from frmStudentResult.ResultSource and binds that form's ds2 dataset to it, and on close it
''' detaches the report and passes it to ReleaseReport.
''' </summary>
Public Class frmStudentResultRpt

    Dim mytable As CrystalDecisions.CrystalReports.Engine.Table
    Dim mylogin As CrystalDecisions.Shared.TableLogOnInfo
    Dim crpt As Object


    Private Sub frmStudentResultRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            ' The checks need an exact text match; with no match, crpt stays Nothing, so the
            ' late-bound SetDataSource call throws and the message box shows it.
            If frmStudentResult.ResultSource = "Greenland" Then crpt = New RSGreenLand()
            If frmStudentResult.ResultSource = "Standard" Then crpt = New RSStandard()
            If frmStudentResult.ResultSource = "Classic 1" Then crpt = New RSClassic1()
            If frmStudentResult.ResultSource = "Classic 1 CA" Then crpt = New RSClassic1CA()
            crpt.SetDataSource(frmStudentResult.ds2)
            CrystalReportViewer1.ReportSource = crpt

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmStudentResultRpt_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clears the viewer before the report is handed to ReleaseReport.
        CrystalReportViewer1.ReportSource = Nothing
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub
End Class
