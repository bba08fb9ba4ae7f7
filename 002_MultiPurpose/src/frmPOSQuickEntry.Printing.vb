' Prints the receipt for a quick-entry sale and handles this point-of-sale form's location and
' barcode controls. AutoPrint first passes the sale to POSSales.ProcessPrint. Invoices and
' proforma invoices are then shown through frmSales and frmSalesPrint. Any other sale picks a
' printer from frmParent.PrintOnSave, builds the Crystal report named by
' frmParent.SalesReceiptFormat, binds it to ds and prints it. Picking "New" in the location list
' runs AutoAddCodes.StockLocation, and Enter in the barcode box calls AddItemViaBarcode.
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Partial Public Class frmPOSQuickEntry
    Inherits System.Windows.Forms.Form

    Private Sub AutoPrint()
        Try
            ' ProcessPrint runs before any branch, so it still runs when printing is disabled or
            ' the printer dialog is cancelled.
            POSSales.ProcessPrint(SalesDs, ds, SalesInvTransSource, Me.Text, Image, InvHeaderImage, InvFooterImage, InvoiceFooter, PhoneNo, PrintCustomerName, ProformaInvoiceFooter, "", "", "", "", "", "", frmParent.BaseCurrencyName)
            'DONT PRINT IF INVOICE OR PROFORMA
            If SalesInvTransSource = "Invoice" Or SalesInvTransSource = "Proforma Invoice" Then
                ' frmSalesPrint is closed, frmSales gets the type, data set and matching format,
                ' then frmSalesPrint is shown again; Exit Sub skips receipt printing.
                frmSalesPrint.Close()
                frmSales.TransType = SalesInvTransSource
                frmSales.ds = ds
                If SalesInvTransSource = "Invoice" Then
                    frmSales.InvoiceFormat = InvoiceFormat
                End If
                If SalesInvTransSource = "Proforma Invoice" Then
                    frmSales.InvoiceFormat = ProformaInvoiceFormat
                End If

                frmSalesPrint.Show()
                Exit Sub
            ElseIf frmParent.PrintOnSave = "Disable" Then
                Exit Sub
            End If
            ' Zero copies and pages stay in place unless a printer branch sets them; the "Use
            ' Default Printer" path never reads them.
            Dim DefaultCopies As Integer = 0
            Dim DefaultFromPage As Integer = 0
            Dim DefaultToPage As Integer = 0
            Dim pname As String = ""
            ' This branch is empty because the default printer is looked up at print time; any
            ' PrintOnSave value not named here falls through to the dialog.
            If frmParent.PrintOnSave = "Use Default Printer" Then
            ElseIf frmParent.PrintOnSave = "Use Selected POS Receipt Printer" Then
                PrintDocument1.PrinterSettings.PrinterName = frmParent.ReceiptPrinter
                pname = frmParent.ReceiptPrinter
                DefaultCopies = 1
            Else
                'CHOOSE PRINTER TO USE
                Dim DialogueBox As System.Windows.Forms.DialogResult
                PrintDialog1.Document = PrintDocument1
                'DEFAULT PRINTER
                PrintDocument1.PrinterSettings.PrinterName = frmParent.ReceiptPrinter
                DialogueBox = PrintDialog1.ShowDialog()
                If DialogueBox = System.Windows.Forms.DialogResult.OK Then
                    DefaultCopies = PrintDocument1.PrinterSettings.Copies
                    DefaultFromPage = PrintDocument1.PrinterSettings.FromPage
                    DefaultToPage = PrintDocument1.PrinterSettings.ToPage
                    pname = PrintDocument1.PrinterSettings.PrinterName
                Else
                    Exit Sub
                End If
            End If
            ' Each format string is distinct, so at most one If replaces this plain
            ' ReportDocument; an unmatched format binds and prints the plain document. Object
            ' typing makes the later calls late-bound.
            Dim report As Object = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
            If frmParent.SalesReceiptFormat = "Standard A4 Paper" Then
                report = New CashSalesCR
            End If
            If frmParent.SalesReceiptFormat = "Style 1 A4 Paper" Then
                report = New CashSalesCR7
            End If
            If frmParent.SalesReceiptFormat = "Style 2 A4 Paper" Then
                report = New CashSalesCR8
            End If
            If frmParent.SalesReceiptFormat = "Standard POS 58(48) X 3276" Then
                report = New CashSalesCR2
            End If
            If frmParent.SalesReceiptFormat = "Custom POS 58(48) X 3276" Then
                report = New CashSalesCR3
            End If

            If frmParent.SalesReceiptFormat = "Standard POS 72 X 297 mm" Then
                report = New CashSalesCR4
            End If
            If frmParent.SalesReceiptFormat = "CUSTOM EATERY SMALL" Then
                report = New CashSalesCR5
            End If
            If frmParent.SalesReceiptFormat = "Style 1 80mm" Then
                report = New CashSalesCR6
            End If
            If frmParent.SalesReceiptFormat = "Style 2 80mm" Then
                report = New CashSalesCR9
            End If
            If frmParent.SalesReceiptFormat = "Style 2 A5 Paper" Then
                report = New CashSalesCR10
            End If
            If frmParent.SalesReceiptFormat = "Style 3 80mm" Then
                report = New CashSalesCR11
            End If
            If frmParent.SalesReceiptFormat = "Custom 1 A4 Paper" Then
                report = New CashSalesCR12
            End If
            If frmParent.SalesReceiptFormat = "Style 3 A5 Paper" Then
                report = New CashSalesCR13
            End If

            report.SetDataSource(ds)

            Try
                If frmParent.PrintOnSave = "Use Default Printer" Then
                    ' A new PrintDocument's settings carry the system default printer name.
                    Dim pd As New Printing.PrintDocument
                    report.PrintOptions.PrinterName = pd.PrinterSettings.PrinterName
                    ' One collated copy of all pages.
                    report.PrintToPrinter(1, True, 0, 0)
                Else
                    report.PrintOptions.PrinterName = pname
                    ' For the receipt-printer option this prints 1 uncollated copy with page range
                    ' 0 to 0, the same range the default-printer path uses for all pages.
                    report.PrintToPrinter(DefaultCopies, False, DefaultFromPage, DefaultToPage)
                End If
                MessageBox.Show("Receipt finished printing!")
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            Finally
                ' The report is closed and disposed whether printing succeeded or threw. Print
                ' errors show the full exception text, while errors earlier in AutoPrint show only
                ' the message.
                report.Close()
                report.Dispose()
            End Try
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    Private Sub cmbLocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLocation.SelectedIndexChanged
    End Sub
    Private Sub cmbLocation_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLocation.SelectionChangeCommitted
        'IF NEW LOCATION
        If cmbLocation.SelectedValue = "New" Then
            Dim vLocationDescription As Object = ""
            ' StockLocation fills vLocationDescription, which is shown only when it comes back
            ' non-empty.
            AutoAddCodes.StockLocation(cmbLocation, vLocationDescription, "", frmParent.POSStEntDefDAT)
            If vLocationDescription <> "" Then
                MsgBox(vLocationDescription, MsgBoxStyle.Information, Me.Text)
            Else
            End If
        Else
        End If
    End Sub
    Private Sub txtBarcode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBarcode.KeyUp
        If (e.KeyCode = Keys.Enter) Then
            Call AddItemViaBarcode()
            ' The box is cleared and refocused after each Enter so the next scan starts empty.
            txtBarcode.Text = ""
            txtBarcode.Focus()
        End If
    End Sub
    Private Sub txtBarcode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBarcode.TextChanged
    End Sub
End Class
