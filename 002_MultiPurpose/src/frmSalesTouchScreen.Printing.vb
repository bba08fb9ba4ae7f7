' Prints saved touch-screen sales receipts and validates the customer, tender, discount and VAT
' inputs on the sales form. AutoPrint reloads the saved sale by company, accounting year and
' voucher number, has POSSales.ProcessPrint fill dsPrint, then picks a Crystal report class from
' frmParent.SalesReceiptFormat and sends it to the printer that frmParent.PrintOnSave selects. The
' customer-type handler shows or hides customer, phone, loyalty, description and payment controls
' according to the customer type and SalesInvTransSource. The discount boxes store their text on
' Enter in ChangedDiscountPerValue or ChangedDiscountValue, so LostFocus acts only on a real
' change. They then spread the discount over the grid rows and call CalculateNetValue, which the
' VAT box also calls after recomputing txtVAT.
Imports System.Drawing.Printing
Imports MultiPurpose.BasicFunctions
Imports System.Windows.Forms.DataVisualization
Imports MultiPurpose.EnterKey
Imports System.Net.NetworkInformation
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class frmSalesTouchScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the sale under txtSalesNumber from the Sales table, so it only finds data once that
    ''' voucher has been stored.
    ''' </summary>
    Private Sub AutoPrint()
        Try

            Dim rptCR As Object
            Dim intcopies As Integer
            Dim intfromPage As Integer
            Dim inttoPage As Integer

            Dim dsTmp As DataSet = Nothing

            'get data from already saved record
            strquery = " 03select * from Sales where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' " _
                & "and AcctYear='" & Replace(frmParent.AcctYear, "'", "''") & "' and VoucherNumber='" & Replace(txtSalesNumber.Text, "'", "''") & "'"
            ' The query above doubles every single quote in the company code, year and voucher
            ' number so that values with apostrophes stay inside their SQL string literals. The
            ' rows land in dsTmp.
            DBCONN.LoadDataset(strquery, dsTmp, "", "M")

            ' Walk-in customers are typed into txtCustomer. Registered customers come from the
            ' combo's text, so the printed name follows the selected type.
            Dim TmpCustomerCode
            TmpCustomerCode = txtCustomer.Text
            If cmbCustomerType.SelectedItem = "Registered" Then
                TmpCustomerCode = cmbCustomer.Text
            End If

            'load structure and data
            POSSales.ProcessPrint(dsTmp, dsPrint, SalesInvTransSource, Me.Text, Image, InvHeaderImage, InvFooterImage, InvoiceFooter, PhoneNo, TmpCustomerCode, ProformaInvoiceFooter, "", "", "", "", "", "", frmParent.BaseCurrencyName)

            ' ProcessPrint has already run at this point, so dsPrint is filled even when printing
            ' on save is disabled.
            If frmParent.PrintOnSave = "Disable" Then Exit Sub

            ' For the receipt-printer path these stay at page 0 to 0, which Crystal's
            ' PrintToPrinter treats as all pages. The default-printer path ignores them and passes
            ' fixed arguments.
            intcopies = 0
            intfromPage = 0
            inttoPage = 0

            Dim selectedPrinter As String = ""
            ' Nothing is set for the default printer here. Its name is read at print time from a
            ' fresh PrintDocument.
            If frmParent.PrintOnSave = "Use Default Printer" Then

            ElseIf frmParent.PrintOnSave = "Use Selected POS Receipt Printer" Then
                PrintDocument1.PrinterSettings.PrinterName = frmParent.ReceiptPrinter
                selectedPrinter = frmParent.ReceiptPrinter
                intcopies = 1
            Else
                ' Any PrintOnSave value other than the three above opens the print dialog preset
                ' to the receipt printer. The dialog's copies, page range and printer are then
                ' used, and Cancel leaves without printing.
                PrintDialog1.Document = PrintDocument1
                PrintDocument1.PrinterSettings.PrinterName = frmParent.ReceiptPrinter
                Dim diares As DialogResult
                diares = PrintDialog1.ShowDialog()
                If diares = DialogResult.OK Then
                    intcopies = PrintDocument1.PrinterSettings.Copies
                    intfromPage = PrintDocument1.PrinterSettings.FromPage
                    inttoPage = PrintDocument1.PrinterSettings.ToPage
                    selectedPrinter = PrintDocument1.PrinterSettings.PrinterName
                Else
                    Exit Sub
                End If
            End If

            ' Each format string is checked on its own with an exact, case-sensitive match. If
            ' none matches, rptCR stays the plain ReportDocument created here.
            rptCR = New ReportDocument

            If frmParent.SalesReceiptFormat = "Standard A4 Paper" Then
                rptCR = New CashSalesCR
            End If

            If frmParent.SalesReceiptFormat = "Style 1 A4 Paper" Then
                rptCR = New CashSalesCR7
            End If

            If frmParent.SalesReceiptFormat = "Style 2 A4 Paper" Then
                rptCR = New CashSalesCR8
            End If

            If frmParent.SalesReceiptFormat = "Standard POS 58(48) X 3276" Then
                rptCR = New CashSalesCR2
            End If

            If frmParent.SalesReceiptFormat = "Custom POS 58(48) X 3276" Then
                rptCR = New CashSalesCR3
            End If

            If frmParent.SalesReceiptFormat = "Standard POS 72 X 297 mm" Then
                rptCR = New CashSalesCR4
            End If

            If frmParent.SalesReceiptFormat = "CUSTOM EATERY SMALL" Then
                rptCR = New CashSalesCR5
            End If

            If frmParent.SalesReceiptFormat = "Style 1 80mm" Then
                rptCR = New CashSalesCR6
            End If

            If frmParent.SalesReceiptFormat = "Style 2 80mm" Then
                rptCR = New CashSalesCR9
            End If

            If frmParent.SalesReceiptFormat = "Style 2 A5 Paper" Then
                rptCR = New CashSalesCR10
            End If

            If frmParent.SalesReceiptFormat = "Style 3 80mm" Then
                rptCR = New CashSalesCR11
            End If

            If frmParent.SalesReceiptFormat = "Custom 1 A4 Paper" Then
                rptCR = New CashSalesCR12
            End If

            If frmParent.SalesReceiptFormat = "Style 3 A5 Paper" Then
                rptCR = New CashSalesCR13
            End If

            ' The report is bound to dsPrint, which ProcessPrint built, not to the raw dsTmp rows.
            rptCR.SetDataSource(dsPrint)

            Try

                If frmParent.PrintOnSave = "Use Default Printer" Then

                    ' A new PrintDocument's PrinterSettings start on the system default printer,
                    ' so its name gives the default printer.
                    Dim printDoc As New System.Drawing.Printing.PrintDocument
                    rptCR.PrintOptions.PrinterName = printDoc.PrinterSettings.PrinterName
                    ' The default printer always gets one collated copy of every page.
                    rptCR.PrintToPrinter(1, True, 0, 0)

                Else
                    rptCR.PrintOptions.PrinterName = selectedPrinter
                    ' Copies are not collated. For the POS receipt printer this prints one copy of
                    ' pages 0 to 0, that is all pages.
                    rptCR.PrintToPrinter(intcopies, False, intfromPage, inttoPage)
                End If
                MessageBox.Show("Receipt finished printing!")
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            Finally
                ' The report is closed and disposed whether printing succeeded or failed. Print
                ' errors show the full exception text, while errors before this point only show
                ' ex.Message.
                rptCR.Close()
                rptCR.Dispose()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub


    Private Sub ProcessPrint()

    End Sub

    Private Sub cmbCustomerType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomerType.SelectedIndexChanged
        CustomerTypeSelectedChanged()
    End Sub

    ''' <summary>
    ''' The order of steps matters: defaults are reset first, then the customer type is applied, and
    ''' the Invoice and Proforma blocks run last and override both. For example, an Invoice with a
    ''' walk-in customer still shows the phone box, because the Invoice block sets it visible after
    ''' the walk-in branch hid it.
    ''' </summary>
    Private Sub CustomerTypeSelectedChanged()
        lblDescription.Visible = False
        txtDescription.Visible = False
        lblPaymentMode.Visible = True
        cmbPaymentMode.Visible = True
        txtDescription.Text = "POS SALES"

        If cmbCustomerType.SelectedItem = "Registered" Then
            txtCustomer.Visible = False
            cmbCustomer.Visible = True
            lblCustomer.Visible = True
            lblPhone.Visible = True
            txtPhone.Visible = True
            ' Loyalty and reward-point controls appear only when the global loyalty rule is "Yes"
            ' and the form is in plain Sales mode.
            If frmParent.LoyaltyGlobalRule = "Yes" And SalesInvTransSource = "Sales" Then
                lblLoyaltyPoints.Visible = True
                lblTotalPoints.Visible = True
                txtLoyaltyPoints.Visible = True
                txtTotalPoints.Visible = True
                chkRewardPoints.Visible = True
                lblTotalRewardPoints.Visible = True
                txtTotalRewardPoints.Visible = True
            Else
                lblLoyaltyPoints.Visible = False
                lblTotalPoints.Visible = False
                txtLoyaltyPoints.Visible = False
                txtTotalPoints.Visible = False
                chkRewardPoints.Visible = False
                lblTotalRewardPoints.Visible = False
                txtTotalRewardPoints.Visible = False
            End If
            'get customer balance
            Dim strBalance
            ' txtLoyaltyPoints shows whatever strBalance holds after GetCustLoyaltyBalance, which
            ' is 0 unless that call changes it.
            strBalance = 0.0
            POSSales.GetCustLoyaltyBalance(cmbCustomer.SelectedValue, cmbCustomerType.SelectedItem, strBalance)
            txtLoyaltyPoints.Text = strBalance
        Else
            txtCustomer.Visible = True
            cmbCustomer.Visible = False
            lblCustomer.Visible = True
            lblLoyaltyPoints.Visible = False
            txtLoyaltyPoints.Visible = False
            lblTotalPoints.Visible = False
            txtTotalPoints.Visible = False
            chkRewardPoints.Visible = False
            lblTotalRewardPoints.Visible = False
            txtTotalRewardPoints.Visible = False
            lblPhone.Visible = False
            txtPhone.Visible = False
        End If
        If SalesInvTransSource = "Invoice" Then
            lblCustomerType.Visible = False
            cmbCustomerType.Visible = False
            lblDescription.Visible = True
            txtDescription.Visible = True
            lblPaymentMode.Visible = False
            cmbPaymentMode.Visible = False
            txtDescription.Text = ""
            GroupBox1.Visible = False
            lblPhone.Visible = True
            txtPhone.Visible = True
        End If
        If SalesInvTransSource = "Proforma Invoice" Then
            lblDescription.Visible = True
            txtDescription.Visible = True
            lblPaymentMode.Visible = False
            cmbPaymentMode.Visible = False
            txtDescription.Text = ""
            GroupBox1.Visible = False
        End If
    End Sub

    Private Sub cmbCustomer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomer.SelectedIndexChanged

    End Sub

    Private Sub cmbCustomer_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCustomer.SelectionChangeCommitted
        ' Choosing the "New" entry opens customer creation instead of selecting a customer.
        If cmbCustomer.SelectedValue = "New" Then
            Dim strResponse As Object = ""
            ' Each POS customer-management flag that equals 1 also sets the matching ARPRecCustMgt
            ' flag to 1. No flag is cleared here.
            If frmParent.POSTrCustMgtENQ = 1 Then frmParent.ARPRecCustMgtENQ = 1
            If frmParent.POSTrCustMgtDAT = 1 Then frmParent.ARPRecCustMgtDAT = 1
            If frmParent.POSTrCustMgtMOD = 1 Then frmParent.ARPRecCustMgtMOD = 1
            AutoAddCodes.Customers(cmbCustomer, strResponse, frmParent.BaseCurrencyCode)
            ' A non-empty response from AutoAddCodes is shown to the user. An empty one means
            ' there is nothing to report.
            If strResponse <> "" Then
                MsgBox(strResponse, MsgBoxStyle.Information, Me.Text)
            End If
        End If
    End Sub

    Private Sub cmbServiceMan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbServiceMan.SelectedIndexChanged

    End Sub

    Private Sub cmbServiceMan_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbServiceMan.SelectionChangeCommitted
        ' Like the customer combo, "New" starts adding a service man, passing the "POS" context
        ' and the POS default-date permission.
        If cmbServiceMan.SelectedValue = "New" Then
            Dim strResponse As Object = ""
            AutoAddCodes.SalesServiceMan(cmbServiceMan, strResponse, "POS", frmParent.POSStEntDefDAT)
            If strResponse <> "" Then
                MsgBox(strResponse, MsgBoxStyle.Information, Me.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Invalid or short tender resets the box to the net sales value with zero change. Otherwise
    ''' change = tender − net; for example, net 1,250.00 and tender 2000 give change 750.00.
    ''' </summary>
    Private Sub txtTender_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTender.LostFocus
        'numeric function added herein to disable alphabets from entry
        If IsNumeric(txtTender.Text) = False Then
            MsgBox("Tender must be numeric", MsgBoxStyle.Information, Me.Text)
            txtTender.Text = lblNetSalesValue.Text
            txtChange.Text = 0
        ElseIf CDbl(txtTender.Text) < CDbl(lblNetSalesValue.Text) Then
            MsgBox("Tender must not be less than total item amount")
            txtTender.Text = lblNetSalesValue.Text
            txtChange.Text = 0
        Else
            txtTender.Text = Format(txtTender.Text, "Standard")
            txtChange.Text = Format(CDbl(txtTender.Text) - CDbl(lblNetSalesValue.Text), "standard")
        End If
    End Sub

    Private Sub txtTender_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTender.TextChanged

    End Sub

    ''' <summary>
    ''' Stores the value on entry so that LostFocus can tell whether the user actually edited it.
    ''' </summary>
    Private Sub txtDiscountPer_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscountPer.Enter
        ChangedDiscountPerValue = txtDiscountPer.Text
    End Sub

    Private Sub txtDiscountPer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscountPer.LostFocus
        ' A numeric zero percentage just clears the amount, with no prompt and no change to the
        ' grid's discount rates.
        If IsNumeric(txtDiscountPer.Text) AndAlso CDbl(txtDiscountPer.Text) = 0 Then
            txtDiscount.Text = 0
        Else
            ' Cancel restores the value saved on Enter, but the checks and redistribution below
            ' still run on that restored value.
            If ChangedDiscountPerValue <> txtDiscountPer.Text Then
                Dim resp
                resp = MsgBox("You are about to issue GLOBAL DISCOUNT for this sale, discount rates will be shared equally among items on the grid, Click OK to continue or Click Cancel to stop operation ", MsgBoxStyle.OkCancel, Me.Text)
                If resp = MsgBoxResult.Cancel Then
                    txtDiscountPer.Text = ChangedDiscountPerValue
                End If

                If IsNumeric(txtDiscountPer.Text) = False Then
                    MsgBox("Discount Percentage must be numeric", MsgBoxStyle.Information, Me.Text)
                    txtDiscountPer.Text = 0
                    ChangedDiscountPerValue = 0
                    Exit Sub
                End If
                If CDbl(txtDiscountPer.Text) < 0 Then
                    MsgBox("Discount Percentage must not be less than zero")
                    txtDiscountPer.Text = 0
                    ChangedDiscountPerValue = 0
                    Exit Sub
                End If
                If CDbl(txtDiscountPer.Text) > 100 Then
                    MsgBox("Discount Percentage cannot be greater than 100")
                    txtDiscountPer.Text = 0
                    ChangedDiscountPerValue = 0
                    Exit Sub
                End If
                ' Amount = percent × total items ÷ 100; for example, 10% of 500 gives 50. The
                ' amount is also recorded as the last discount value.
                txtDiscount.Text = CDbl(txtDiscountPer.Text) * CDbl(lblTotalItems.Text) / 100
                ChangedDiscountValue = txtDiscount.Text
                ShareEqualDiscountOnItems()
                CalculateNetValue()
            End If
        End If
    End Sub

    Private Sub txtDiscountPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDiscountPer.TextChanged

    End Sub

    Private Sub txtDiscount_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscount.Enter
        ChangedDiscountValue = txtDiscount.Text
    End Sub

    Private Sub txtDiscount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscount.LostFocus
        ' Mirrors the percentage handler, but the amount is capped at the total items value
        ' instead of at 100.
        If IsNumeric(txtDiscount.Text) AndAlso CDbl(txtDiscount.Text) = 0 Then
            txtDiscount.Text = 0
        Else
            If ChangedDiscountValue <> txtDiscount.Text Then
                Dim resp
                resp = MsgBox("You are about to issue GLOBAL DISCOUNT for this sale, discount rates will be shared equally among items on the grid, Click OK to continue or Click Cancel to stop operation ", MsgBoxStyle.OkCancel, Me.Text)
                If resp = MsgBoxResult.Cancel Then
                    txtDiscount.Text = ChangedDiscountValue
                End If

                If IsNumeric(txtDiscount.Text) = False Then
                    MsgBox("Discount must be numeric", MsgBoxStyle.Information, Me.Text)
                    txtDiscount.Text = 0
                    ChangedDiscountValue = 0
                    Exit Sub
                End If
                If CDbl(txtDiscount.Text) < 0 Then
                    MsgBox("Discount must not be less than zero")
                    txtDiscount.Text = 0
                    ChangedDiscountValue = 0
                    Exit Sub
                End If
                If CDbl(txtDiscount.Text) > CDbl(lblTotalItems.Text) Then
                    MsgBox("Discount cannot be greater than Total Sales Items Value")
                    txtDiscount.Text = 0
                    ChangedDiscountValue = 0
                    Exit Sub
                End If
                ' Percent = amount × 100 ÷ total items, rounded to 2 places; for example, 37.5 off
                ' 500 gives 7.5. ChangedDiscountPerValue is not updated here.
                txtDiscountPer.Text = Math.Round((CDbl(txtDiscount.Text) * 100) / CDbl(lblTotalItems.Text), 2)
                ShareEqualDiscountOnItems()
                CalculateNetValue()
            End If
        End If
    End Sub

    Private Sub txtDiscount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDiscount.TextChanged

    End Sub

    ''' <summary>
    ''' Splits txtDiscount equally over the grid rows at 2 decimals and puts the rounding residue on
    ''' row 0. Each row's clmDiscountRate becomes its share as a percentage of its clmTotal. For
    ''' example, 10 over 3 rows gives 3.33 each; the sum is 9.99 and the shortfall −0.01, so row 0
    ''' gets 3.34, and a row 0 total of 50 becomes a rate of 6.68.
    ''' </summary>
    Private Sub ShareEqualDiscountOnItems()
        Dim divStk As Double = Math.Round(CDbl(txtDiscount.Text) / dgvSales.Rows.Count, 2)
        Dim stkClace As Double = Math.Round(divStk * dgvSales.Rows.Count, 2)
        Dim shortfallClace As Double = stkClace - CDbl(txtDiscount.Text)
        Dim finalClace As Double = 0.0
        Dim fimval As Double
        For i = 0 To dgvSales.Rows.Count - 1
            fimval = divStk
            If i = 0 Then
                fimval = divStk - shortfallClace
            End If
            dgvSales.Rows(i).Cells("clmDiscountRate").Value = (fimval / CDbl(dgvSales.Rows(i).Cells("clmTotal").Value)) * 100
        Next
    End Sub

    ''' <summary>
    ''' Invalid input falls back to the parent's default VAT percentage and returns without
    ''' recomputing txtVAT or the net value.
    ''' </summary>
    Private Sub txtVATPer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVATPer.LostFocus
        If IsNumeric(txtVATPer.Text) = False Then
            MsgBox("VAT Percentage must be numeric", MsgBoxStyle.Information, Me.Text)
            txtVATPer.Text = frmParent.POSDefaultVATPer
            Exit Sub
        End If
        If CDbl(txtVATPer.Text) < 0 Then
            MsgBox("VAT Percentage must not be less than zero")
            txtVATPer.Text = frmParent.POSDefaultVATPer
            Exit Sub
        End If
        ' VAT is charged on the post-discount amount; for example, 7.5% of 1000 in txtLessDiscount
        ' gives 75.
        txtVAT.Text = CDbl(txtVATPer.Text) * CDbl(txtLessDiscount.Text) / 100
        CalculateNetValue()
    End Sub

    Private Sub txtVATPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVATPer.TextChanged

    End Sub
End Class
