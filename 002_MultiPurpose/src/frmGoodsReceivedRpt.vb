' Shows the goods-received Crystal report, filled from the dataset held by frmGoodsReceived, and
' passes the viewer and report to ReleaseReport when the form closes.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmGoodsReceivedRpt
    Private mytable As Table
    Private mylogin As TableLogOnInfo
    Private crpt As Object
    Private Sub frmGoodsReceivedRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            crpt = New GoodsReceivedCR
            ' The report takes frmGoodsReceived.ds as it stands at load, and any failure only
            ' shows its message.
            crpt.SetDataSource(frmGoodsReceived.ds)
            CrystalReportViewer1.ReportSource = crpt

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmGoodsReceivedRpt_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub
End Class
