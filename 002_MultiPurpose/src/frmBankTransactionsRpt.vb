''' <summary>
''' Shows the bank transactions listed by frmBankTransactions, from its ds2 (GLDataset).
''' </summary>
Public Class frmBankTransactionsRpt
    ''' <summary>
    ''' Late-bound Object, so SetDataSource is resolved at run time and the field is passed to
    ''' ReleaseReport.
    ''' </summary>
    Dim crpt As Object

    Private Sub frmBankTransactionsRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            crpt = New GLReportCR
            ' Binds frmBankTransactions.ds2 as it stands at load; a failure is shown and the
            ' viewer stays empty.
            crpt.SetDataSource(frmBankTransactions.ds2)
            CrystalReportViewer1.ReportSource = crpt
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmBankTransactionsRpt_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The report object is released when the form closes.
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub

End Class
