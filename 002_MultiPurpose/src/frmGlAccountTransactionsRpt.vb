''' <summary>
''' Shows one GL account's transactions listed by frmGlAccountTransactions, from its ds2 (GLDataset).
''' </summary>
Public Class frmGlAccountTransactionsRpt
    ''' <summary>
    ''' Held between Load and FormClosed so the report built on opening is the one handed to
    ''' ReleaseReport.
    ''' </summary>
    Dim crpt As Object

    Private Sub frmGlAccountTransactionsRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            crpt = New GLReportCR
            ' Reads frmGlAccountTransactions.ds2 as it stands when this form loads.
            crpt.SetDataSource(frmGlAccountTransactions.ds2)
            CrystalReportViewer1.ReportSource = crpt
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmGlAccountTransactionsRpt_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub

End Class
