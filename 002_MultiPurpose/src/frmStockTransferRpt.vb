Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Shows the stock transfer that frmStockTransfer.PrintData put in its ds (GRNHead with the sending
''' and receiving locations, GRNItems), on the goods received layout that reads those tables.
''' </summary>
Public Class frmStockTransferRpt
    Private crpt As Object
    Private Sub frmStockTransferRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            crpt = New GoodsReceivedCR
            crpt.SetDataSource(frmStockTransfer.ds)
            CrystalReportViewer1.ReportSource = crpt
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmStockTransferRpt_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub
End Class
