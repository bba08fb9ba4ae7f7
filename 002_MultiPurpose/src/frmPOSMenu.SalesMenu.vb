' Sales and inventory menu click handlers for the POS menu form, each one a gate followed by the
' opening of a form. Every handler reads a permission flag from frmParent, or the user type in one
' case, and stops with a "Permission Denied" message unless it passes. Passing handlers set mode
' properties on the target form, make this form its Owner and show it non-modally. Many call Close
' first, so the mode values are set on a newly created default instance instead of a window that
' is already open. The sales-entry handlers also pick the entry form from
' frmParent.POSSalesWindow.
Imports System.Data.OleDb
Imports System.Management
Imports System.Windows.Forms

Partial Public Class frmPOSMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only a flag value of exactly 1 grants access, so 0 or any other number denies. Sales
    ''' Analysis and Sales Report open the same frmSalesReport and differ only in the caption and
    ''' ReportSource string they set.
    ''' </summary>
    Private Sub mnSalesAnalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSalesAnalysis.Click
        If frmParent.POSRptSalesAnal <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        ' Close disposes a default instance that is already open, so the next property access
        ' creates a new one. The report then starts with these settings and not with whatever
        ' state a previous report run left behind.
        frmSalesReport.Close()
        frmSalesReport.Text = "SALES ANALAYSIS"
        frmSalesReport.ReportSource = "Sales Analysis"
        ' "No" sets the report's Excluded mode. mnViewExcludeSales opens the same report with
        ' "Yes" instead.
        frmSalesReport.Excluded = "No"
        frmSalesReport.Owner = Me
        frmSalesReport.Show()
    End Sub

    Private Sub mnStockTake_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnStockTake.Click
        If frmParent.INVStockTake <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        ' There is no Close before Show, so an instance that is already open stays as it is and is
        ' only re-owned and shown.
        frmStockTake.Owner = Me
        frmStockTake.Show()
    End Sub
    Private Sub mnExpensesManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnExpensesManager.Click
        If frmParent.POSTrExpensesManager <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        frmExpensesManager.Owner = Me
        frmExpensesManager.Show()
    End Sub

    Private Sub mnPrinterReceiptSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnPrinterReceiptSettings.Click
        ' Printer and receipt settings are gated by POSStDefaultPOS, not by a flag of their own.
        If frmParent.POSStDefaultPOS <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        frmPrinterReceiptSet.Owner = Me
        frmPrinterReceiptSet.Show()
    End Sub
    Private Sub mnCustomerLoyalty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCustomerLoyalty.Click
        If frmParent.POSTrCustomerLoyalty <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        frmLoyalty.Owner = Me
        frmLoyalty.Show()
    End Sub

    Private Sub mnEnableBrand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnEnableBrand.Click
        If frmParent.INVStEnableBrand <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        ' Close first, so that reopening the menu item always gives a newly created brand form.
        frmEnableBrand.Close()
        frmEnableBrand.Owner = Me
        frmEnableBrand.Show()
    End Sub

    Private Sub mnListStockStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnListStockStatement.Click
        If frmParent.INVRptStkStatement <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        frmStockBalances.Close()
        ' ProgramSource selects the Stock Statement mode of the shared frmStockBalances form
        ' before it loads.
        frmStockBalances.ProgramSource = "Stock Statement"
        frmStockBalances.Owner = Me
        frmStockBalances.Show()
    End Sub

    Private Sub mnSalesRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSalesRpt.Click
        If frmParent.POSRptSalesRpt <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        frmSalesReport.Close()
        frmSalesReport.Text = "SALES REPORT"
        frmSalesReport.ReportSource = "Sales Report"
        frmSalesReport.Excluded = "No"
        frmSalesReport.Owner = Me
        frmSalesReport.Show()
    End Sub

    ''' <summary>
    ''' The user's configured POSSalesWindow string decides which entry form opens, with "Classic",
    ''' "Touch Screen", "Custom 1" and "Container Count" each matched exactly. The If blocks are
    ''' independent, but at most one can match. Any other value opens nothing and shows no message.
    ''' </summary>
    Private Sub mnSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSales.Click
        If frmParent.POSTrSales <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        If frmParent.POSSalesWindow = "Classic" Then
            frmPOSQuickEntry.Close()
            frmPOSQuickEntry.Owner = Me
            ' "Sales" is the transaction type handed to the entry form. Invoice, Proforma Invoice
            ' and Sales Order reuse the same forms and differ only in this string.
            frmPOSQuickEntry.SalesInvTransSource = "Sales"
            ' The same mode string is also stored on frmPOSQuickEntryLK, so that form carries the
            ' same transaction type as the entry form being opened. Every sales-entry handler
            ' below repeats this pairing.
            frmPOSQuickEntryLK.SalesInvTransSource = "Sales"
            frmPOSQuickEntry.Show()
        End If
        If frmParent.POSSalesWindow = "Touch Screen" Then
            frmSalesTouchScreen.Close()
            frmSalesTouchScreen.Owner = Me
            frmSalesTouchScreen.SalesInvTransSource = "Sales"
            frmPOSQuickEntryLK.SalesInvTransSource = "Sales"
            frmSalesTouchScreen.Show()
        End If
        If frmParent.POSSalesWindow = "Custom 1" Then
            frmSalesCustom1.Close()
            frmSalesCustom1.Owner = Me
            frmSalesCustom1.SalesInvTransSource = "Sales"
            frmPOSQuickEntryLK.SalesInvTransSource = "Sales"
            frmSalesCustom1.Show()
        End If
        If frmParent.POSSalesWindow = "Container Count" Then
            frmSalesContainer.Close()
            frmSalesContainer.Owner = Me
            frmSalesContainer.SalesInvTransSource = "Sales"
            frmPOSQuickEntryLK.SalesInvTransSource = "Sales"
            frmSalesContainer.Show()
        End If
    End Sub
    Private Sub mnInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnInvoice.Click
        If frmParent.POSTrInvoice <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        ' Invoices have no touch-screen form, so both "Classic" and "Touch Screen" open
        ' frmPOSQuickEntry with the "Invoice" mode.
        If frmParent.POSSalesWindow = "Classic" Or frmParent.POSSalesWindow = "Touch Screen" Then
            frmPOSQuickEntry.Close()
            frmPOSQuickEntry.Owner = Me
            frmPOSQuickEntry.SalesInvTransSource = "Invoice"
            frmPOSQuickEntryLK.SalesInvTransSource = "Invoice"
            frmPOSQuickEntry.Show()
        End If
        If frmParent.POSSalesWindow = "Custom 1" Then
            frmSalesCustom1.Close()
            frmSalesCustom1.Owner = Me
            frmSalesCustom1.SalesInvTransSource = "Invoice"
            frmPOSQuickEntryLK.SalesInvTransSource = "Invoice"
            frmSalesCustom1.Show()
        End If
        If frmParent.POSSalesWindow = "Container Count" Then
            frmSalesContainer.Close()
            frmSalesContainer.Owner = Me
            frmSalesContainer.SalesInvTransSource = "Invoice"
            frmPOSQuickEntryLK.SalesInvTransSource = "Invoice"
            frmSalesContainer.Show()
        End If
    End Sub

    Private Sub mnSalesReturns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSalesReturns.Click
        If frmParent.POSTrSalesReturns <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        frmSalesReturn.Close()
        frmSalesReturn.Owner = Me
        frmSalesReturn.Show()
    End Sub

    Private Sub mnProformaInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnProformaInvoice.Click
        If frmParent.POSTrProformaInvoice <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        ' Proforma invoices ignore POSSalesWindow and always use frmPOSQuickEntry.
        frmPOSQuickEntry.Close()
        frmPOSQuickEntry.Owner = Me
        frmPOSQuickEntry.SalesInvTransSource = "Proforma Invoice"
        frmPOSQuickEntryLK.SalesInvTransSource = "Proforma Invoice"
        frmPOSQuickEntry.Show()
    End Sub

    Private Sub mnRepostSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnRepostSales.Click
        ' Reposting is gated by the processing flag POSProcRepost, not by a transaction flag.
        If frmParent.POSProcRepost <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        frmRepostPOSSales.Close()
        frmRepostPOSSales.Owner = Me
        frmRepostPOSSales.Show()
    End Sub

    Private Sub mnInvoiceReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnInvoiceReport.Click
        If frmParent.POSRptInvoiceRpt <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        ' Invoice Report and Outstanding invoices share frmInvoiceReport. The RptSource string set
        ' after Close picks the report for the new instance.
        frmInvoiceReport.Close()
        frmInvoiceReport.Owner = Me
        frmInvoiceReport.RptSource = "Invoice Report"
        frmInvoiceReport.Show()
    End Sub

    Private Sub mnOutstandingInv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnOutstandingInv.Click
        If frmParent.POSRptOutstandingInv <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        frmInvoiceReport.Close()
        frmInvoiceReport.Owner = Me
        ' "Outstanding" is the RptSource for the outstanding-invoices mode. Compare "Invoice
        ' Report" in mnInvoiceReport_Click.
        frmInvoiceReport.RptSource = "Outstanding"
        frmInvoiceReport.Show()
    End Sub

    Private Sub mnDebtorsList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnDebtorsList.Click
        If frmParent.POSRptDebtorsList <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        frmDebtorsList.Close()
        frmDebtorsList.Owner = Me
        frmDebtorsList.Show()
    End Sub

    Private Sub mnListCustomers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnListCustomers.Click
        If frmParent.POSRptListCustomers <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        frmListCustomers.Close()
        frmListCustomers.Owner = Me
        frmListCustomers.Show()
    End Sub

    Private Sub mnDebtorsPaymentReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnDebtorsPaymentReport.Click
        If frmParent.POSRptDebtorsPaymentRpt <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        frmDebtorsPaymentReport.Close()
        frmDebtorsPaymentReport.Owner = Me
        frmDebtorsPaymentReport.Show()
    End Sub
    Private Sub mnSendSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSendSMS.Click
        ' Unlike most handlers here, the SMS ones wrap the gate and the form opening in Try. Any
        ' exception, including one raised while the form loads during Show, is reported with this
        ' form's caption, not left unhandled.
        Try
            If frmParent.POSTrSendSMS <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If
            frmSendSMS.Close()
            frmSendSMS.Owner = Me
            frmSendSMS.Show()
        Catch ex As Exception
            ' The message box title is this menu form's Text.
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub
    Private Sub mnSMSSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSMSSettings.Click
        Try
            If frmParent.POSStSMSSettings <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If
            frmSMSSettings.Close()
            frmSMSSettings.Owner = Me
            frmSMSSettings.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub
    Private Sub mnUndeliveredSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnUndeliveredSales.Click
        If frmParent.POSRptUndeliveredSales <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        frmUndeliveredSales.Close()
        frmUndeliveredSales.Owner = Me
        frmUndeliveredSales.Show()
    End Sub

    Private Sub mnSalesOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSalesOrder.Click
        If frmParent.POSTrSalesOrder <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        ' Sales orders are handled only for the "Classic" and "Container Count" windows. With
        ' "Touch Screen" or "Custom 1" configured, the click passes the permission check but opens
        ' nothing.
        If frmParent.POSSalesWindow = "Classic" Then
            frmPOSQuickEntry.Close()
            frmPOSQuickEntry.Owner = Me
            frmPOSQuickEntry.SalesInvTransSource = "Sales Order"
            frmPOSQuickEntryLK.SalesInvTransSource = "Sales Order"
            frmPOSQuickEntry.Show()
        End If
        If frmParent.POSSalesWindow = "Container Count" Then
            frmSalesContainer.Close()
            frmSalesContainer.Owner = Me
            frmSalesContainer.SalesInvTransSource = "Sales Order"
            frmPOSQuickEntryLK.SalesInvTransSource = "Sales Order"
            frmSalesContainer.Show()
        End If
    End Sub

    Private Sub mnDebitNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnDebitNote.Click
        If frmParent.POSTrCustDebitNote <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        ' frmDebitCreditNote is driven by frmParent's ARPRec debit-note flags. Here they are
        ' overwritten with the POS customer debit-note flags, the base flag plus ENQ, DAT and MOD,
        ' before the form is shown, so the shared form applies the POS user's rights. The copied
        ' values stay in frmParent after the form closes.
        frmParent.ARPRecTrDebNote = frmParent.POSTrCustDebitNote
        frmParent.ARPRecTrDebNoteENQ = frmParent.POSTrCustDebitNoteENQ
        frmParent.ARPRecTrDebNoteDAT = frmParent.POSTrCustDebitNoteDAT
        frmParent.ARPRecTrDebNoteMOD = frmParent.POSTrCustDebitNoteMOD
        ' TransType tells the shared form which note to create. There is no Close first, so an
        ' instance that is already open is switched to "DebitNote" in place.
        frmDebitCreditNote.TransType = "DebitNote"
        frmDebitCreditNote.Owner = Me
        frmDebitCreditNote.Show()
    End Sub

    Private Sub mnCreditNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCreditNote.Click
        If frmParent.POSTrCustCreditNote <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        ' This mirrors mnDebitNote_Click, copying the POS credit-note flags into the ARPRec
        ' credit-note flags that frmDebitCreditNote checks.
        frmParent.ARPRecTrCrNote = frmParent.POSTrCustCreditNote
        frmParent.ARPRecTrCrNoteENQ = frmParent.POSTrCustCreditNoteENQ
        frmParent.ARPRecTrCrNoteDAT = frmParent.POSTrCustCreditNoteDAT
        frmParent.ARPRecTrCrNoteMOD = frmParent.POSTrCustCreditNoteMOD
        ' "CreditNote" selects the credit side of the same form that mnDebitNote_Click opens with
        ' "DebitNote".
        frmDebitCreditNote.TransType = "CreditNote"
        frmDebitCreditNote.Owner = Me
        frmDebitCreditNote.Show()
    End Sub
    Private Sub mnVATReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnVATReport.Click
        ' The VAT report has no flag of its own and reuses the sales report permission
        ' POSRptSalesRpt.
        If frmParent.POSRptSalesRpt <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If

        frmPOSVATReport.Owner = Me
        frmPOSVATReport.Show()
    End Sub

    Private Sub mnExcludeSales2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnExcludeSales2.Click
        ' Excluding sales is gated by user type, not by a permission flag. The comparison is an
        ' exact string match, so only a Usertype equal to "Admin" is let through.
        If frmParent.Usertype <> "Admin" Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        frmExcludeSales.Owner = Me
        frmExcludeSales.Show()
    End Sub

    Private Sub mnViewExcludeSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnViewExcludeSales.Click
        ' Viewing excluded sales needs only the ordinary sales report permission, not the Admin
        ' type that mnExcludeSales2_Click requires.
        If frmParent.POSRptSalesRpt <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        frmSalesReport.Close()
        frmSalesReport.Text = "SALES REPORT"
        frmSalesReport.ReportSource = "Sales Report"
        ' "Yes" switches the otherwise identical Sales Report setup to its Excluded mode, with the
        ' same caption and ReportSource that mnSalesRpt_Click uses.
        frmSalesReport.Excluded = "Yes"
        frmSalesReport.Owner = Me
        frmSalesReport.Show()
    End Sub

End Class
