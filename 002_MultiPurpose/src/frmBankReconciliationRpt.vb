''' <summary>
''' Shows the bank reconciliation statement that frmBankReconciliation built in its ds2 (GLDataset).
''' </summary>
Public Class frmBankReconciliationRpt
    ''' <summary>
    ''' Late-bound Object, so SetDataSource is resolved at run time and the same field is handed to
    ''' ReleaseReport.
    ''' </summary>
    Dim crpt As Object

    Private Sub frmBankReconciliationRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            crpt = New GLReportCR
            ' Binds whatever frmBankReconciliation.ds2 holds at load; any error is shown, leaving
            ' the viewer empty.
            crpt.SetDataSource(frmBankReconciliation.ds2)
            CrystalReportViewer1.ReportSource = crpt
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmBankReconciliationRpt_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The report object is released when the form closes.
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub

End Class
