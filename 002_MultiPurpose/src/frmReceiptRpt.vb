Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
''' <summary>
''' Shows the receipt frmReceipt.PrintData put in frmReceipt.ds (GLDataset ReceiptHeading and
''' Receipts). frmReceipt.ReceiptFormat "Format 2" selects the second layout, ReceiptCR2.
''' </summary>
Public Class frmReceiptRpt
    Private mytable As Table
    Private mylogin As TableLogOnInfo
    Private crpt As Object

    Private Sub frmReceiptRpt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If frmReceipt.ReceiptFormat = "Format 2" Then
                crpt = New ReceiptCR2
            Else
                crpt = New ReceiptCR
            End If
            crpt.SetDataSource(frmReceipt.ds)
            CrystalReportViewer1.ReportSource = crpt
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmReceiptRpt_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub
End Class
