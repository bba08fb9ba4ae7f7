' Handles the toolbar of a sales document screen whose table is picked by SalesInvTransSource:
' Sales, Invoice, Proforma Invoice or Sales Order. Save first checks whether the voucher number
' already exists to set VarAction. It then passes the form's controls to POSSales.ManageData,
' clears and reloads on an empty result, and opens the delivery note form. Print needs a saved
' voucher with a delivery note row; POSSales.ProcessPrint then fills ds, which feeds a Crystal
' report chosen by frmParent.SalesReceiptFormat. VarAction is the shared state that drives the
' save, delete and print checks, and the file also handles location and barcode entry.
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmSalesCustom1
    Inherits System.Windows.Forms.Form

    Private Sub tbrButtons_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        ' Runs for every button, before the permission check and before any branch below.
        AutoVoucherNo.CommitGridEdit(Me)
        If e.Button.Equals(tbrSave) Or e.Button.Equals(tbrDelete) Then
            ' An empty VarAction is treated as no permission, so only Save and Delete are blocked;
            ' Print, Close and New still run.
            If VarAction = "" Then MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Text) : Exit Sub
        End If
        ' These local controls are never shown on screen. They give both ManageData calls fixed
        ' values: "Registered" selected, a blank employee and order taker, an unchecked proforma
        ' box, and zero for amount tendered, tax, room number and grand total.
        Dim cbxRegister As New ComboBox
        Dim cbxEmployee As New ComboBox
        Dim txtGuestName As New TextBox
        Dim txtRoomNumber As New TextBox
        Dim chkProfomaInvoice As New CheckBox
        Dim txtGrandTotal As New TextBox
        Dim txtAmtTend As New TextBox
        Dim txtTaxAmount As New TextBox
        Dim cbxOrderTaken As New ComboBox
        cbxRegister.Items.Add("Registered")
        cbxEmployee.Items.Add("")
        chkProfomaInvoice.Checked = False
        txtAmtTend.Text = 0
        txtTaxAmount.Text = 0
        txtRoomNumber.Text = 0
        txtGrandTotal.Text = 0
        cbxOrderTaken.Items.Add("")
        cbxRegister.SelectedItem = "Registered"
        If e.Button.Equals(tbrSave) Then
            ' Must run before ManageData, because it resets VarAction from a database lookup on
            ' the current voucher number.
            DetermineSaveOperation()
            Dim msg, SAVE As Object
            frmParent.POSDeliverItemsOnSales = "No"
            msg = ""
            ' ManageData reports through msg. The code treats an empty string after the call as
            ' success and any other value as the text to show.
            POSSales.ManageData(msg, SalesInvTransSource, Text, Prefix, AttachTo, txtSalesNumber, dtpDate, cbxRegister, txtGuestName, cmbCustomer, VarAction, dgvSales, cmbLocation.SelectedValue, txtNetSalesValue.Text, txtDescription, cmbPaymentMode, cbxEmployee, txtRoomNumber, chkProfomaInvoice, txtGrandTotal, PaymentModeSplitStr, txtVAT, txtCommission, txtTotalItems.Text, txtDiscount, txtExtraCharge, txtAmtTend, txtTaxAmount, OpDate, cbxOrderTaken, txtOrderNo.Text, SalesDs, dtpDueDate, Nothing)
            SAVE = msg
            Select Case SAVE
                Case ""
                    ClearControls("Yes")
                    RetrieveData("Normal")
                Case Else
                    MsgBox(SAVE, MsgBoxStyle.Information, Text)
                    ' On failure the handler stops here, so the delivery note form is never opened
                    ' for a save that was not accepted.
                    Exit Sub
            End Select
            'insert delivery note

            If frmParent.INVTrDelNote <> 1 Then MsgBox("User not allowed to use Delivery Note, please contact your Admin to complete Delivery Note Entries", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
            ' Reached only after a successful save and only when frmParent.INVTrDelNote is 1. The
            ' delivery note form is owned by this form and shown modeless.
            frmDeliveryNote.Owner = Me
            frmDeliveryNote.Show()
        End If
        If e.Button.Equals(tbrDelete) Then
            ' Delete goes ahead only when VarAction is exactly "DELETE"; an "ADD" or "MODIFY"
            ' state is refused with a message.
            If VarAction <> "DELETE" Then MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Text) : Exit Sub
            Dim Del As Object
            frmParent.POSDeliverItemsOnSales = "No"
            Del = ""
            POSSales.ManageData(Del, SalesInvTransSource, Text, Prefix, AttachTo, txtSalesNumber, dtpDate, cbxRegister, txtGuestName, cmbCustomer, VarAction, dgvSales, cmbLocation.SelectedValue, txtNetSalesValue.Text, txtDescription, cmbPaymentMode, cbxEmployee, txtRoomNumber, chkProfomaInvoice, txtGrandTotal, PaymentModeSplitStr, txtVAT, txtCommission, txtTotalItems.Text, txtDiscount, txtExtraCharge, txtAmtTend, txtTaxAmount, OpDate, cbxOrderTaken, txtOrderNo.Text, SalesDs, dtpDueDate, Nothing)
            ' Only an empty result clears and reloads the form. Any other result leaves the form
            ' as it is and shows the message.
            Select Case Del
                Case ""
                    ClearControls("Yes")
                    RetrieveData("Normal")
                Case Else
                    MsgBox(Del, MsgBoxStyle.Information, Text)
            End Select
        End If
        If e.Button.Equals(tbrPrint) Then
            ' Printing is refused while VarAction is "ADD", since the voucher has no stored row
            ' yet.
            If VarAction = "ADD" Then MsgBox("record not in Database for print, please save record before printing", MsgBoxStyle.Information, Text) : Exit Sub
            Dim SQLDS As DataSet
            SQLDS = Nothing
            ' Finds delivery note rows for the current company, accounting year and voucher
            ' number; any single quote in the number is doubled before it is placed in the
            ' literal.
            strquery = " 03SELECT * from DeliveryNote where CompanyCode='" & frmParent.CoyCode & "' " & "and AcctYear='" & frmParent.AcctYear & "' and SalesVoucherNumber='" & txtSalesNumber.Text.Replace("'", "''") & "'"
            DBCONN.LoadDataset(strquery, SQLDS, "", "M")
            ' Zero matching rows blocks printing, so a delivery note must exist before a receipt
            ' can print.
            If SQLDS.Tables(0).Rows.Count <= 0 Then MsgBox("You cannot print a sale without creating the delivery note", MsgBoxStyle.Information, Text) : Exit Sub
            AutoPrint()
        End If
        If e.Button.Equals(tbrClose) Then
            Me.Close()
        End If
        If e.Button.Equals(tbrNew) Then
            Try
                ClearControls("Yes")
                ' Each source uses its own pair of counter and prefix setting names. A source
                ' outside these four gets no new number but is still cleared and reloaded.
                If SalesInvTransSource = "Sales" Then AutoVoucherNo.NextNumber("POSLastSalesNumber", "POSSalesPrefix", txtSalesNumber.Text, Prefix)
                If SalesInvTransSource = "Invoice" Then AutoVoucherNo.NextNumber("POSLastInvoiceNumber", "POSInvoicePrefix", txtSalesNumber.Text, Prefix)
                If SalesInvTransSource = "Proforma Invoice" Then AutoVoucherNo.NextNumber("POSLastProformaInvoiceNumber", "POSProformaInvoicePrefix", txtSalesNumber.Text, Prefix)
                If SalesInvTransSource = "Sales Order" Then AutoVoucherNo.NextNumber("POSLastSalesOrderNumber", "POSSalesOrderPrefix", txtSalesNumber.Text, Prefix)

                RetrieveData("Normal")

            Catch ex As Exception
                ' Any error from clearing, numbering or reloading is shown in a message box and
                ' does not leave the handler.
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, vbNullString)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Picks the table to query from SalesInvTransSource, looks up the current voucher number in
    ''' it, and sets VarAction. No row gives "ADD". A row found keeps "ADD" if VarAction was already
    ''' "ADD", and otherwise sets "MODIFY", so "DELETE" with an existing row becomes "MODIFY".
    ''' </summary>
    Private Sub DetermineSaveOperation()
        Dim v As Object = ""
        Select Case SalesInvTransSource
            Case "Sales"
                v = "select * from Sales where CompanyCode='" & frmParent.CoyCode & "' " & _
                                             "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & txtSalesNumber.Text.Replace("'", "''") & "'"
            Case "Invoice"
                v = "select * from Invoices where CompanyCode='" & frmParent.CoyCode & "' " & _
                                             "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & txtSalesNumber.Text.Replace("'", "''") & "'"
            Case "Proforma Invoice"
                v = "select * from ProformaInvoice where CompanyCode='" & frmParent.CoyCode & "' " & _
                                             "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & txtSalesNumber.Text.Replace("'", "''") & "'"
            Case "Sales Order"
                v = "select * from SalesOrder where CompanyCode='" & frmParent.CoyCode & "' " & _
                                             "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & txtSalesNumber.Text.Replace("'", "''") & "'"
        End Select
        ' DBIndex is set to 3 before DBCONN.Cx builds the connection that is opened next.
        frmParent.DBIndex = 3
        DBCONN.Cx()
        frmParent.Conn.Open()
        DBCONN.DBSelect(v)
        ' The connection is closed in both branches once HasRows has been read.
        If frmParent.display.HasRows = False Then
            VarAction = "ADD"
            frmParent.Conn.Close()
        Else
            If VarAction = "ADD" Then VarAction = "ADD" Else VarAction = "MODIFY"
            frmParent.Conn.Close()
        End If
    End Sub
    ''' <summary>
    ''' Calls POSSales.ProcessPrint to fill ds, then prints according to frmParent.PrintOnSave.
    ''' ProcessPrint runs even when PrintOnSave is "Disable", since that check comes after it.
    ''' </summary>
    Private Sub AutoPrint()
        Try
            Dim Author As Object, x As DialogResult, PrintCopies, PrintFromPage, PrintToPage As Integer, OrderDate As Object, PrinterName As String
            OrderDate = ""
            ' An order date is sent only when an order number is entered, and it is taken from the
            ' voucher date picker.
            If Not txtOrderNo.Text = "" Then OrderDate = dtpDate.Text
            POSSales.ProcessPrint(SalesDs, ds, SalesInvTransSource, Text, Image, InvHeaderImage, InvFooterImage, InvoiceFooter, PhoneNo, PrintCustomerName, ProformaInvoiceFooter, TopAddr, Branch1, Branch2, Branch3, txtOrderNo.Text, OrderDate, cmbCurrency.Text)
            If frmParent.PrintOnSave = "Disable" Then Exit Sub
            PrintCopies = 0
            PrintFromPage = 0
            PrintToPage = 0
            PrinterName = ""

            ' With the default printer the settings are left empty here; the printer name is read
            ' later, at print time.
            If frmParent.PrintOnSave = "Use Default Printer" Then
            ElseIf frmParent.PrintOnSave = "Use Selected POS Receipt Printer" Then
                PrintDocument1.PrinterSettings.PrinterName = frmParent.ReceiptPrinter
                PrinterName = frmParent.ReceiptPrinter
                PrintCopies = 1
            Else
                ' Any other PrintOnSave value shows the print dialog, preset to the receipt
                ' printer. Cancelling it ends AutoPrint without printing.
                PrintDialog1.Document = PrintDocument1
                PrintDocument1.PrinterSettings.PrinterName = frmParent.ReceiptPrinter
                x = PrintDialog1.ShowDialog
                If x = DialogResult.OK Then
                    PrintCopies = PrintDocument1.PrinterSettings.Copies
                    PrintFromPage = PrintDocument1.PrinterSettings.FromPage
                    PrintToPage = PrintDocument1.PrinterSettings.ToPage
                    PrinterName = PrintDocument1.PrinterSettings.PrinterName
                Else
                    Exit Sub
                End If
            End If
            ' Each format check runs on its own, so the last match wins. A format matching none of
            ' these leaves the plain ReportDocument.
            Author = New ReportDocument
            If frmParent.SalesReceiptFormat = "Standard A4 Paper" Then Author = New CashSalesCR
            If frmParent.SalesReceiptFormat = "Style 1 A4 Paper" Then Author = New CashSalesCR7
            If frmParent.SalesReceiptFormat = "Style 2 A4 Paper" Then Author = New CashSalesCR8
            If frmParent.SalesReceiptFormat = "Standard POS 58(48) X 3276" Then Author = New CashSalesCR2
            If frmParent.SalesReceiptFormat = "Custom POS 58(48) X 3276" Then Author = New CashSalesCR3
            If frmParent.SalesReceiptFormat = "Standard POS 72 X 297 mm" Then Author = New CashSalesCR4
            If frmParent.SalesReceiptFormat = "CUSTOM EATERY SMALL" Then Author = New CashSalesCR5
            If frmParent.SalesReceiptFormat = "Style 1 80mm" Then Author = New CashSalesCR6
            If frmParent.SalesReceiptFormat = "Style 2 80mm" Then Author = New CashSalesCR9
            If frmParent.SalesReceiptFormat = "Style 2 A5 Paper" Then Author = New CashSalesCR10
            If frmParent.SalesReceiptFormat = "Style 3 80mm" Then Author = New CashSalesCR11
            If frmParent.SalesReceiptFormat = "Custom 1 A4 Paper" Then Author = New CashSalesCR12

            ' The report gets its data from ds, as filled by ProcessPrint above.
            Author.SetDataSource(ds)
            Try
                ' The default printer prints one collated copy of every page. Other settings use
                ' the dialog's copies and page range; the receipt printer gets one copy of every
                ' page.
                If frmParent.PrintOnSave = "Use Default Printer" Then
                    Dim PrintDocument As New Printing.PrintDocument()
                    Author.PrintOptions.PrinterName = PrintDocument.PrinterSettings.PrinterName
                    Author.PrintToPrinter(1, True, 0, 0)
                Else
                    Author.PrintOptions.PrinterName = PrinterName
                    Author.PrintToPrinter(PrintCopies, False, PrintFromPage, PrintToPage)
                End If
                MessageBox.Show("Receipt finished printing!")
            Catch ex11 As Exception
                MessageBox.Show(ex11.ToString)
            Finally
                ' The report is closed and disposed whether or not printing succeeded.
                Author.Close()
                Author.Dispose()
            End Try

        Catch ex As Exception
            ' Errors that are not caught by the inner handler, such as those from ProcessPrint or
            ' report creation, are shown here with the form's title.
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub
    Private Sub cmbLocation_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLocation.SelectionChangeCommitted
        ' Choosing the "New" entry starts AutoAddCodes.StockLocation with the location combo. A
        ' non-empty Msg afterwards is shown to the user.
        If cmbLocation.SelectedValue = "New" Then
            Dim Msg As Object = ""
            AutoAddCodes.StockLocation(cmbLocation, Msg, "", frmParent.POSStEntDefDAT)
            If Msg <> "" Then MsgBox(Msg, MsgBoxStyle.Information, Text)
        End If

    End Sub
    Private Sub txtBarcode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBarcode.KeyUp
        ' Enter ends a barcode entry: the item is added, then the box is cleared and refocused so
        ' the next code can be entered.
        If e.KeyCode = Keys.Enter Then
            AddItemViaBarcode()
            txtBarcode.Text = ""
            txtBarcode.Focus()
        End If
    End Sub

End Class
