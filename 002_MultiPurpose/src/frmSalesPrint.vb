' Picks a Crystal report class from the transaction type on frmSales and the format setting, binds
' it to frmSales.ds and shows it in the viewer. On close, the same report object goes to
' ReleaseReport along with the viewer.
Imports System.Data.SqlClient
Public Class frmSalesPrint
    ''' <summary>
    ''' Untyped, so it can hold any of the report classes and calls on it are late bound; it stays
    ''' Nothing until Load picks a class.
    ''' </summary>
    Private crpt

    Private Sub frmSalesPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If frmSales.TransType = "Invoice" Then
                ' An empty format counts as Standard. Each test compares against a different
                ' string, so at most one assignment in a block runs.
                If frmSales.InvoiceFormat = "" Or frmSales.InvoiceFormat = "Standard" Then
                    crpt = New InvoiceCR
                End If
                If frmSales.InvoiceFormat = "Classic" Then
                    crpt = New InvoiceClassicCR
                End If
                If frmSales.InvoiceFormat = "Style 2 80mm" Then
                    crpt = New InvoiceStyle2CR
                End If
                If frmSales.InvoiceFormat = "Format 1" Then
                    crpt = New InvoiceCR2
                End If
                If frmSales.InvoiceFormat = "Style 3 A5 Paper" Then
                    crpt = New InvoiceStyle3A5CR
                End If
                Me.Text = "Sales Invoice"
            End If

            If frmSales.TransType = "Proforma Invoice" Then
                If frmSales.InvoiceFormat = "" Or frmSales.InvoiceFormat = "Standard" Then
                    crpt = New ProformaInvoiceCR
                End If
                If frmSales.InvoiceFormat = "Style 2 80mm" Then
                    crpt = New InvoiceStyle2CR
                End If
                Me.Text = "Proforma Invoice"
            End If

            If frmSales.TransType = "Sales" Then
                ' Receipt layout comes from frmParent, not frmSales.
                If frmParent.SalesReceiptFormat = "Standard A4 Paper" Then
                    crpt = New CashSalesCR
                End If
                If frmParent.SalesReceiptFormat = "Standard POS 58(48) X 3276" Then
                    crpt = New CashSalesCR2
                End If
                Me.Text = "Sales Receipt"
            End If

            ' If no type or format matched, crpt is still Nothing, so this call throws and the
            ' Catch shows the message instead of opening a report.
            crpt.SetDataSource(frmSales.ds)
            Me.CrystalReportViewer1.ReportSource = crpt
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmSalesPrint_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Gets whatever object Load stored, which is Nothing if Load matched no report.
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub
End Class
