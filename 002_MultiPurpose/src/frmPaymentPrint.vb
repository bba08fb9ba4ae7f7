' Shows the PaymentPrintCR report in a viewer, fed from the dataset of whichever form
' ProgramSource names, and releases the report when the form closes.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class frmPaymentPrint
    Private mytable As Table
    Private mylogin As TableLogOnInfo
    Private crpt As Object
    Public ProgramSource As Object
    Private Sub frmPaymentPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            crpt = New PaymentPrintCR
            ' ProgramSource must be set before Load; a value matching neither string leaves the
            ' report with no data source.
            If ProgramSource = "Payments" Then crpt.SetDataSource(frmPayments.ds)
            If ProgramSource = "EXPenses Manager" Then crpt.SetDataSource(frmExpensesManager.ds)
            CrystalReportViewer1.ReportSource = crpt

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmPaymentPrint_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub
End Class
