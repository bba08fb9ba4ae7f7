' Displays a ProfitLossCR report filled from frmFinancialStatement.ds2 when the form loads, and
' hands the viewer and report to ReleaseReport when the form closes.
Imports CrystalDecisions.Shared
Public Class frmBalanceSheetRpt
    Dim mytable As CrystalDecisions.CrystalReports.Engine.Table
    Dim mylogin As TableLogOnInfo
    Dim crpt

    Private Sub BalanceSheetRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            crpt = New ProfitLossCR
            crpt.SetDataSource(frmFinancialStatement.ds2)
            CrystalReportViewer1.ReportSource = crpt
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmBalanceSheetRpt_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' crpt may still be Nothing here if loading failed.
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub

End Class
