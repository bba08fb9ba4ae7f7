Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Shows the depreciation schedule that frmFADepSchedule.btnDisplay_Click put in its ds2 (ARPDataset: CompanyName, OtherInfo, DepreciationSchedule).
''' </summary>
Public Class frmFADepScheduleRpt
    ''' <summary>
    ''' Late-bound, so SetDataSource resolves at run time; it is kept so FormClosed can release the
    ''' report that Load built.
    ''' </summary>
    Private crpt As Object
    Private Sub frmFADepScheduleRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' A new report is built on every Load from frmFADepSchedule.ds2, so that dataset must
            ' be filled before this form is shown.
            crpt = New FADepScheduleCR
            crpt.SetDataSource(frmFADepSchedule.ds2)
            CrystalReportViewer1.ReportSource = crpt
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmFADepScheduleRpt_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub
End Class
