Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Shows the asset class list that frmAssetClass.ListAssetClass put in its Ds (FADataset: ReportHead, AssetClass).
''' </summary>
Public Class frmAssetClassListRpt
    Private crpt As Object
    Private Sub frmAssetClassListRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            crpt = New AssetClassListCR
            crpt.SetDataSource(frmAssetClass.Ds)
            CrystalReportViewer1.ReportSource = crpt
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub put_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub
End Class
