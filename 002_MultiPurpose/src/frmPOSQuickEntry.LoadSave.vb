Partial Public Class frmPOSQuickEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kept as Object and filled together with the other print settings by
    ''' POSSales.LoadPrintSettings when the window loads.
    ''' </summary>
    Dim TopAddr, Branch1, Branch2, Branch3 As Object

    ''' <summary>
    ''' Sets up captions, date formats, optional controls and device settings, then opens on a fresh
    ''' number by clearing, numbering and retrieving in that order.
    ''' </summary>
    Private Sub frmPOSQuickEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Without a base currency the window closes before any setup runs, and Exit Sub stops
            ' the remaining lines from touching a closing form.
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("There is no Base Currency set for this System, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
                Exit Sub
            End If
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            tbrButtons.ImageList = frmParent.ImageList1
            FormDesign.ButtonImages("LookUp", btnLookup)
            ' Appending "" turns Nothing into an empty string, so an unset source falls back to
            ' "Sales"; a value other than the four recognised ones keeps the designer caption and
            ' label.
            If SalesInvTransSource & "" = "" Then SalesInvTransSource = "Sales"
            If SalesInvTransSource = "Sales" Then Me.Text = "Point Of Sales Window"
            If SalesInvTransSource = "Invoice" Then Me.Text = "Credit Sales Invoice" : lblSalesNumber.Text = "Invoice Number"
            If SalesInvTransSource = "Proforma Invoice" Then Me.Text = "Proforma Invoice" : lblSalesNumber.Text = "Proforma Invoice No"
            If SalesInvTransSource = "Sales Order" Then Me.Text = "Sales Order" : lblSalesNumber.Text = "Sales Order Number"

            ' PageLoad holds "Y" only while the controls are being configured and is cleared
            ' before the first ClearControls call.
            PageLoad = "Y"
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            dtpDueDate.Format = DateTimePickerFormat.Custom
            dtpDueDate.CustomFormat = frmParent.Dateformat
            ' The transaction date stays editable unless the setting is exactly "Yes".
            dtpDate.Enabled = (frmParent.POSDisableTransDate & "" <> "Yes")

            POSSales.LoadPrintSettings(PhoneNo, Image, InvHeaderImage, InvFooterImage, InvoiceFormat, InvoiceFooter, ProformaInvoiceFormat, ProformaInvoiceFooter, TopAddr, Branch1, Branch2, Branch3)
            POSSales.LoadDisplayPole(EnableDisplayPole, PortName, BaudRate, PortParity, DataBit, StopBit, showError, EnableCharacterRestriction, NoOfCharacter, EnableNumericOnly, AmountPrefix, NoofLines)
            POSSales.LoadList(Me)

            lblExtraCharge.Text = frmParent.POSExtraChargeLabel & ""
            ' The extra charge box, its percentage box and Label5 are shown only when a label text
            ' is configured, so an empty label hides the whole charge.
            lblExtraCharge.Visible = (frmParent.POSExtraChargeLabel & "" <> "")
            txtExtraCharge.Visible = lblExtraCharge.Visible : txtExtraChargePer.Visible = lblExtraCharge.Visible : Label5.Visible = lblExtraCharge.Visible
            lblServiceMan.Visible = (frmParent.SalesServiceManValue & "" = "Yes")
            cmbServiceMan.Visible = lblServiceMan.Visible
            ' Due date and amount paid belong to credit invoices only.
            lblDueDate.Visible = (SalesInvTransSource = "Invoice") : dtpDueDate.Visible = lblDueDate.Visible
            lblPaid.Visible = lblDueDate.Visible : txtPaid.Visible = lblDueDate.Visible
            ' Only sales and credit invoices can take over a sales order, so the order picker is
            ' hidden for proformas and orders.
            lblSalesOrder.Visible = (SalesInvTransSource = "Sales" Or SalesInvTransSource = "Invoice")
            cmbSalesOrder.Visible = lblSalesOrder.Visible
            ' initText acts as placeholder text; txtSearchItem_Leave puts it back when the box is
            ' left empty or unedited.
            txtSearchItem.Text = initText
            dgvSearchItem.Visible = False
            PageLoad = ""

            ' NewNumber must run before RetrieveData so the query looks up the new number, finds
            ' no rows and, with DAT permission, sets VarAction to "ADD".
            ClearControls()
            NewNumber()
            RetrieveData("Normal")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub frmPOSQuickEntry_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The picture window is hidden only when item images are enabled.
        If frmParent.POSShowItemImageOnSales = "Yes" Then frmPictureDisplay.Hide()
    End Sub

    Private Sub frmPOSQuickEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Ctrl+A adds a line through the quick entry grid.
            If e.KeyCode = Keys.A And e.Modifiers = Keys.Control Then AddLineClicked()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub NewNumber()
        POSSales.NewNumber(Me)
    End Sub

    ''' <summary>
    ''' Resets the screen for a new voucher; VarAction is left empty, so save and delete are refused
    ''' until RetrieveData sets it.
    ''' </summary>
    Private Sub ClearControls()
        VarAction = ""
        AttachTo = ""
        PrintCustomerName = ""
        txtCustomer.Text = ""
        ' Credit invoices always start with a registered customer; other sources start as walk-in
        ' "Regular".
        cmbCustomerType.SelectedItem = "Regular"
        If SalesInvTransSource = "Invoice" Then cmbCustomerType.SelectedItem = "Registered"
        cmbCustomer.SelectedValue = ""
        cmbCustomer.Enabled = True
        ' Called after the type is set so it acts on the new customer type.
        CustomerTypeSelectedChanged()
        ' Stamps the current time as text; RetrieveData replaces it with the stored OPDateTime for
        ' sales and sales orders.
        OpDate = Format(Now(), "dd/MMM/yyyy HH:mm:ss")
        chkRewardPoints.Checked = False
        txtLoyaltyPoints.Text = 0 : txtTotalPoints.Text = 0 : txtTotalRewardPoints.Text = 0
        txtTotalItems.Text = 0 : txtTender.Text = 0 : txtChange.Text = 0
        txtDiscountPer.Text = 0 : txtDiscount.Text = 0 : txtLessDiscount.Text = 0
        ' Val gives 0 when the configured default percentage is empty or not numeric.
        txtVATPer.Text = Val(frmParent.POSDefaultVATPer & "")
        txtExtraChargePer.Text = Val(frmParent.POSDefaultExtraChargePer & "")
        txtVAT.Text = 0 : txtExtraCharge.Text = 0 : txtCommissionPer.Text = 0 : txtCommission.Text = 0
        txtNetSalesValue.Text = 0 : txtPaid.Text = 0
        PaymentModeSplitStr = ""
        grpPaymentModeAnalysis.Visible = False
        cmbPaymentMode.SelectedValue = ""
        cmbLocation.SelectedValue = ""
        cmbServiceMan.SelectedValue = ""
        cmbSalesOrder.SelectedValue = ""
        ' The system date label's text is converted implicitly to a date, so it must parse under
        ' the current culture or the caller's Catch shows the error.
        dtpDate.Value = frmParent.lblSysDate.Text
        dtpDueDate.Value = frmParent.lblSysDate.Text
        dgvSales.Rows.Clear()
        ' Sales and sales orders get the quick POS setup; invoices and proformas instead get an
        ' empty description.
        If SalesInvTransSource = "Sales" Or SalesInvTransSource = "Sales Order" Then POSSales.QuickPOS(Me)
        If SalesInvTransSource = "Invoice" Or SalesInvTransSource = "Proforma Invoice" Then txtDescription.Text = ""
        ' The display pole shows the item total, which is 0 at this point.
        AutoVoucherNo.ShowDisplayPoleText(txtTotalItems.Text, EnableDisplayPole, PortName, BaudRate, EnableCharacterRestriction, NoOfCharacter, PortParity, DataBit, StopBit, showError, EnableNumericOnly, AmountPrefix, NoofLines, txtTotalItems.Text)
        txtBarcode.Text = ""
    End Sub

    ''' <summary>
    ''' Loads the voucher in txtSalesNumber ("Normal") or the sales order chosen in cmbSalesOrder
    ''' ("SalesOrder", taken over as a new sale). The header row has SerialNo 0.
    ''' </summary>
    Private Sub RetrieveData(ByVal RetrieveType As String)
        ' The source picks the table; the name is concatenated into the SQL, so it only ever comes
        ' from these four fixed values.
        Dim TableName As String = "Sales"
        If SalesInvTransSource = "Invoice" Then TableName = "Invoices"
        If SalesInvTransSource = "Proforma Invoice" Then TableName = "ProformaInvoice"
        If SalesInvTransSource = "Sales Order" Then TableName = "SalesOrder"
        Dim VoucherToLoad As String = txtSalesNumber.Text
        Dim OrderNo As String = ""
        ' A sales order takeover skips ClearControls, keeps the new number and date already on
        ' screen, and does nothing when no order is selected.
        If RetrieveType = "SalesOrder" Then
            OrderNo = cmbSalesOrder.SelectedValue & ""
            If OrderNo = "" Then Exit Sub
            TableName = "SalesOrder"
            VoucherToLoad = OrderNo
        Else
            ClearControls()
        End If
        Dim Loaded As New DataSet
        ' The three values are bound as parameters in order: company, accounting year, voucher.
        ' Ordering by SerialNo makes the header row 0 come first, so the customer is set before
        ' the lines.
        Loaded.Tables.Add(POSSales.SelectTable(3, "select * from " & TableName & " where CompanyCode=? and AcctYear=? and VoucherNumber=? order by SerialNo asc", frmParent.CoyCode & "", frmParent.AcctYear & "", VoucherToLoad))
        ' VoucherNo records the number shown so txtSalesNumber_LostFocus reloads only when the
        ' typed number differs.
        VoucherNo = txtSalesNumber.Text
        ' A taken-over order always becomes a new record and leaves SalesDs untouched.
        If RetrieveType = "SalesOrder" Then
            VarAction = "ADD"
        Else
            SalesDs = Loaded
            ' No rows means a new voucher; without DAT permission VarAction stays empty and saving
            ' is refused.
            If Loaded.Tables(0).Rows.Count = 0 Then
                If PermissionFor("DAT") = 1 Then VarAction = "ADD"
                Exit Sub
            End If
            ' Without enquiry permission nothing is shown and VarAction stays empty, though
            ' SalesDs already holds the loaded rows.
            If PermissionFor("ENQ") <> 1 Then
                MsgBox("User not authorised to do " & SalesInvTransSource & " Enquiry", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ' A loaded record is marked "DELETE" only with MOD permission; the Delete button
            ' requires this value.
            If PermissionFor("MOD") = 1 Then VarAction = "DELETE"
        End If
        ' Grid and totals are reset here as well because the takeover path never called
        ' ClearControls.
        dgvSales.Rows.Clear()
        txtTotalItems.Text = 0 : txtDiscount.Text = 0
        For Each Row As DataRow In Loaded.Tables(0).Rows
            If Row("SerialNo") = 0 Then
                ' The Invoices table is always read as a registered customer; elsewhere a blank
                ' stored type means "Regular".
                Dim CustType As String = "Registered"
                If TableName <> "Invoices" Then CustType = Row("CustomerType") & ""
                If CustType = "" Then CustType = "Regular"
                cmbCustomerType.SelectedItem = CustType
                CustomerTypeSelectedChanged()
                ' For registered customers the stored code selects the combo entry; otherwise the
                ' same column holds the walk-in name typed into txtCustomer.
                If CustType = "Registered" Then
                    cmbCustomer.SelectedValue = Row("CustomerCode") & ""
                    PrintCustomerName = cmbCustomer.Text
                Else
                    txtCustomer.Text = Row("CustomerCode") & ""
                    PrintCustomerName = txtCustomer.Text
                End If
                ' On takeover only the customer is copied and locked; date, VAT, payment and
                ' tender keep the new sale's values.
                If RetrieveType = "SalesOrder" Then
                    cmbCustomer.Enabled = False
                    Continue For
                End If
                dtpDate.Value = Row("TransDate")
                txtVAT.Text = Format(Val(Row("VAT") & ""), "Standard")
                txtCommission.Text = Format(Val(Row("Commission") & ""), "Standard")
                UserID = Row("Authorise") & ""
                txtDescription.Text = Row("ItemDesc") & ""
                If TableName = "Invoices" Then dtpDueDate.Value = Row("DueDate")
                ' Payment mode, split, extra charge, tender, change and service man exist only in
                ' the Sales and SalesOrder tables.
                If TableName = "Sales" Or TableName = "SalesOrder" Then
                    OpDate = Format(Row("OPDateTime"), "dd/MMM/yyyy HH:mm:ss")
                    cmbPaymentMode.SelectedValue = Row("ReceivingMode") & ""
                    PaymentModeSplitStr = Row("PaymentModeStr") & ""
                    ' A stored split is shown again only when one was saved.
                    If PaymentModeSplitStr <> "" Then AnalysePaymentMode()
                    txtExtraCharge.Text = Format(Val(Row("ExtraCharge") & ""), "Standard")
                    txtTender.Text = Format(Val(Row("Tender") & ""), "Standard")
                    txtChange.Text = Format(Val(Row("Change") & ""), "Standard")
                    cmbServiceMan.SelectedValue = Row("SalesServiceMan") & ""
                End If
                If TableName = "SalesOrder" Then AttachTo = Row("AttachTo") & ""
            Else
                ' Description and units come from the cached stock list; an unknown code shows the
                ' code itself with blank units. Quotes are doubled for the filter expression.
                Dim ItemCode As String = Row("StockItem") & ""
                Dim StockDesc As String = ItemCode, UnitOfMeasure As String = "", AltUnitOfMeasure As String = ""
                Dim Found() As DataRow = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & ItemCode.Replace("'", "''") & "'")
                If Found.Length > 0 Then
                    StockDesc = Found(0)("StockDesc") & ""
                    UnitOfMeasure = Found(0)("UnitOfMeasure") & ""
                    AltUnitOfMeasure = Found(0)("AltUnitOfMeasure") & ""
                End If
                ' A missing or zero factor becomes 1 so the division below cannot fail and all
                ' quantity counts as whole units.
                Dim BulkRetFact As Integer = CInt(Val(Row("BulkRetFact") & ""))
                If BulkRetFact < 1 Then BulkRetFact = 1
                ' ItemQty is kept in the smallest unit: whole units times the factor plus the rest.
                Dim Qty As Double = Int(Val(Row("ItemQty") & "") / BulkRetFact)
                ' For example, ItemQty 27 with factor 12 gives Qty 2 and AltQty 27 - 24 = 3.
                Dim AltQty As Double = Val(Row("ItemQty") & "") - Qty * BulkRetFact
                Dim ScreenQty As String = "", ScreenPrice As String = ""
                ' With units Box and Pcs this builds "2 Box, 3 Pcs" and "120.00 Per Box, 10.00 Per
                ' Pcs"; a zero part is left out, together with its separator.
                If Qty > 0 Then ScreenQty = Qty & " " & UnitOfMeasure : ScreenPrice = Format(Val(Row("UnitPrice") & ""), "Standard") & " Per " & UnitOfMeasure
                If AltQty > 0 Then
                    If ScreenQty <> "" Then ScreenQty = ScreenQty & ", " : ScreenPrice = ScreenPrice & ", "
                    ScreenQty = ScreenQty & AltQty & " " & AltUnitOfMeasure
                    ScreenPrice = ScreenPrice & Format(Val(Row("AltUnitPrice") & ""), "Standard") & " Per " & AltUnitOfMeasure
                End If
                Dim Amount As Double = Val(Row("ItemAmount") & "")
                Dim DiscountRate As Double = 0.0
                ' The stored discount amount becomes a percentage of the line amount, e.g. 5 on
                ' 200 gives 2.5; a zero amount keeps the rate at 0 instead of dividing by zero.
                If Amount <> 0 Then DiscountRate = Val(Row("Discount") & "") * 100 / Amount
                Dim CostPrice As Double = 0.0
                ' Proforma lines carry no cost price.
                If TableName <> "ProformaInvoice" Then CostPrice = Val(Row("CostPrice") & "")
                ' Each line sets the location again, so the last line's location is the one left
                ' selected; it is skipped for proformas and takeovers.
                If TableName <> "ProformaInvoice" AndAlso RetrieveType <> "SalesOrder" Then cmbLocation.SelectedValue = Row("SalesLocations") & ""
                Dim Loyalty As Double = 0.0
                If TableName = "Sales" Or TableName = "SalesOrder" Then Loyalty = Val(Row("LoyaltyPoint") & "")
                ' The values follow the dgvSales column order: 1-based serial, Edit link,
                ' description, quantity and price texts, amount, both quantities, both prices,
                ' factor, cost, item code, an empty column, loyalty and discount rate.
                ' dgvSearchItem_CellContentClick adds rows in the same order.
                dgvSales.Rows.Add(dgvSales.Rows.Count + 1, "Edit", StockDesc, ScreenQty, ScreenPrice, Format(Amount, "Standard"), Qty, AltQty, _
                                  Format(Val(Row("UnitPrice") & ""), "Standard"), Format(Val(Row("AltUnitPrice") & ""), "Standard"), BulkRetFact, _
                                  CostPrice, ItemCode, "", Loyalty, DiscountRate)
            End If
        Next
        ' The saved VAT, extra charge, tender and change are kept over the recalculated ones.
        Dim HeadVAT As Double = Val(txtVAT.Text), HeadExtra As Double = Val(txtExtraCharge.Text)
        ' Tender and change are kept as text because CalculateItemTotal may overwrite the boxes.
        Dim HeadTender As String = txtTender.Text, HeadChange As String = txtChange.Text
        CalculateItemTotal()
        ' The saved VAT and extra charge amounts are turned back into percentages of the amount
        ' after discount, e.g. VAT 15 on 100 gives 15. A zero base or a takeover keeps the default
        ' percentages; tender and change are restored only when a positive tender was saved.
        If RetrieveType <> "SalesOrder" AndAlso CDbl(txtLessDiscount.Text) <> 0 Then
            txtVATPer.Text = HeadVAT * 100 / CDbl(txtLessDiscount.Text)
            txtExtraChargePer.Text = HeadExtra * 100 / CDbl(txtLessDiscount.Text)
            CalculateNetValue()
            If Val(HeadTender) > 0 Then txtTender.Text = HeadTender : txtChange.Text = HeadChange
        End If
    End Sub

    ''' <summary>
    ''' A result of 1 means the permission is granted; every other value is treated as refused.
    ''' </summary>
    Private Function PermissionFor(ByVal Kind As String) As Integer
        Return POSSales.PermissionFor(Me, Kind)
    End Function

    Private Sub tbrButtons_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Try
            ' A cell still being edited is committed first, so saving and totals see the value
            ' typed.
            AutoVoucherNo.CommitGridEdit(Me)
            If e.Button.Equals(tbrSave) Or e.Button.Equals(tbrDelete) Then
                ' An empty VarAction means RetrieveData granted neither add nor modify rights.
                If VarAction & "" = "" Then MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Me.Text) : Exit Sub
            End If
            If e.Button.Equals(tbrSave) Then
                If dgvSales.Rows.Count = 0 Then MsgBox("There must be at least one item for Sales", MsgBoxStyle.Information, Me.Text) : Exit Sub
                ' The form is passed to DetermineSaveOperation before SaveOrDelete copies
                ' VarAction, so any action it sets is what ManageData receives.
                POSSales.DetermineSaveOperation(Me)
                SaveOrDelete()
            End If
            If e.Button.Equals(tbrDelete) Then
                ' Deleting needs a record called up with MOD permission, which is the only case
                ' that sets "DELETE".
                If VarAction <> "DELETE" Then MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Me.Text) : Exit Sub
                SaveOrDelete()
            End If
            If e.Button.Equals(tbrPrint) Then
                ' An unsaved voucher cannot be printed; a record shown for enquiry only can be.
                If VarAction = "ADD" Then MsgBox("record not in Database for print, please save record before printing", MsgBoxStyle.Information, Me.Text) : Exit Sub
                AutoPrint()
            End If
            If e.Button.Equals(tbrClose) Then Me.Close()
            ' Repeats the load sequence so the new number is checked for ADD permission.
            If e.Button.Equals(tbrNew) Then
                ClearControls()
                NewNumber()
                RetrieveData("Normal")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Saves (ADD or MODIFY) or deletes through POSSales.ManageData; a saved sale, invoice or
    ''' proforma is then called up again and printed, and the window moves on to a new number.
    ''' </summary>
    Private Sub SaveOrDelete()
        ' The action is copied because RetrieveData and ClearControls below reset VarAction.
        Dim Action As String = VarAction
        Dim msg As String = ""
        POSSales.ManageData(msg, SalesInvTransSource, Me.Text, Prefix & "", AttachTo & "", txtSalesNumber, dtpDate, cmbCustomerType, txtCustomer, cmbCustomer, Action, dgvSales, cmbLocation.SelectedValue & "", CDbl(txtNetSalesValue.Text), txtDescription, cmbPaymentMode, cmbServiceMan, txtTotalRewardPoints, chkRewardPoints, txtTotalPoints, PaymentModeSplitStr & "", txtVAT, txtCommission, CDbl(txtTotalItems.Text), txtDiscount, txtExtraCharge, txtTender, txtChange, OpDate & "", cmbSalesOrder, cmbSalesOrder.SelectedValue & "", SalesDs, dtpDueDate, txtPaid)
        ' A non-empty msg stops here and leaves the screen as entered.
        If msg <> "" Then Exit Sub
        If Action <> "DELETE" Then
            Dim Saved As String = txtSalesNumber.Text
            ' The saved number in txtSalesNumber is called up again so the printout reads the
            ' stored record; sales orders are saved without printing.
            RetrieveData("Normal")
            If SalesInvTransSource <> "Sales Order" Then AutoPrint()
        End If
        ' After both save and delete the window moves to a fresh number, and the order list is
        ' reloaded last.
        ClearControls()
        NewNumber()
        RetrieveData("Normal")
        POSSales.LoadSalesOrder(Me)
    End Sub

    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            If PermissionFor("ENQ") <> 1 Then MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
            ' The dialog's default instance is closed first so it opens fresh with the source set
            ' before ShowDialog; afterwards whatever number txtSalesNumber holds is loaded.
            frmPOSQuickEntryLK.Close()
            frmPOSQuickEntryLK.SalesInvTransSource = SalesInvTransSource
            frmPOSQuickEntryLK.ShowDialog()
            RetrieveData("Normal")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub txtSalesNumber_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesNumber.KeyUp
        ' Enter always reloads, even when the number is unchanged.
        If e.KeyCode = Keys.Enter Then RetrieveData("Normal")
    End Sub

    Private Sub txtSalesNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalesNumber.LostFocus
        ' A number typed over the current one is called up when the box is left.
        If txtSalesNumber.Text <> VoucherNo & "" Then RetrieveData("Normal")
    End Sub

    Private Sub txtSalesNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalesNumber.TextChanged
    End Sub

    Private Sub cmbSalesOrder_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSalesOrder.SelectionChangeCommitted
        Try
            ' Loads the chosen order into the current new voucher instead of opening it.
            RetrieveData("SalesOrder")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub CalculateItemTotal()
        POSSales.CalculateItemTotal(Me)
    End Sub

    Private Sub CalculateNetValue()
        POSSales.CalculateNetValue(Me)
    End Sub

    ''' <summary>
    ''' Spreads txtDiscount evenly over the lines as rates; row 0 takes the rounding gap.
    ''' </summary>
    Private Sub ShareEqualDiscountOnItems()
        ' With no lines there is nothing to share.
        If dgvSales.Rows.Count = 0 Then Exit Sub
        ' For example, a discount of 10 over 3 lines gives Share 3.33 and Gap 9.99 - 10 = -0.01,
        ' so row 0 takes 3.34 and the shares add up to exactly 10.
        Dim Share As Double = Math.Round(CDbl(txtDiscount.Text) / dgvSales.Rows.Count, 2)
        Dim Gap As Double = Math.Round(Share * dgvSales.Rows.Count, 2) - CDbl(txtDiscount.Text)
        For i = 0 To dgvSales.Rows.Count - 1
            Dim LineShare As Double = Share
            If i = 0 Then LineShare = Share - Gap
            ' Each share becomes a rate on its line total, e.g. 3.34 on a total of 50 gives 6.68;
            ' lines totalling zero keep their old rate and receive no share.
            If CDbl(dgvSales.Rows(i).Cells("clmTotal").Value) <> 0 Then dgvSales.Rows(i).Cells("clmDiscountRate").Value = LineShare / CDbl(dgvSales.Rows(i).Cells("clmTotal").Value) * 100
        Next
    End Sub

    Private Sub txtDiscountPer_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscountPer.Enter
        ' Holds the text shown on entry, before the user edits it, in a form field the POSSales
        ' handler can read through Me.
        ChangedDiscountPerValue = txtDiscountPer.Text
    End Sub

    Private Sub txtDiscountPer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscountPer.LostFocus
        ' The spreading routine is passed as a delegate so POSSales can call it once the discount
        ' is settled.
        POSSales.DiscountPerLostFocus(Me, AddressOf ShareEqualDiscountOnItems)
    End Sub

    Private Sub txtDiscount_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscount.Enter
        ' Holds the discount amount shown on entry, before any edit.
        ChangedDiscountValue = txtDiscount.Text
    End Sub

    Private Sub txtDiscount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscount.LostFocus
        POSSales.DiscountLostFocus(Me, AddressOf ShareEqualDiscountOnItems)
    End Sub

    Private Sub txtVATPer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVATPer.LostFocus
        POSSales.VATPerLostFocus(Me)
    End Sub

    Private Sub txtVAT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVAT.LostFocus
        POSSales.VATLostFocus(Me)
    End Sub

    Private Sub txtExtraChargePer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExtraChargePer.LostFocus
        ' A non-numeric or negative percentage is replaced by the configured default before the
        ' net value is recalculated.
        If Not IsNumeric(txtExtraChargePer.Text) OrElse CDbl(txtExtraChargePer.Text) < 0 Then
            MsgBox(frmParent.POSExtraChargeLabel & " Percentage must be a number not less than zero", MsgBoxStyle.Information, Me.Text)
            txtExtraChargePer.Text = Val(frmParent.POSDefaultExtraChargePer & "")
        End If
        CalculateNetValue()
    End Sub

    Private Sub txtExtraCharge_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExtraCharge.LostFocus
        ' Invalid amounts are reset to 0 rather than to a default.
        If Not IsNumeric(txtExtraCharge.Text) OrElse CDbl(txtExtraCharge.Text) < 0 Then
            MsgBox(frmParent.POSExtraChargeLabel & " must be a number not less than zero", MsgBoxStyle.Information, Me.Text)
            txtExtraCharge.Text = 0
        End If
        ' The amount is turned into a percentage of the amount after discount, e.g. 5 on 200 gives
        ' 2.5; a zero base leaves the percentage unchanged.
        If CDbl(txtLessDiscount.Text) <> 0 Then txtExtraChargePer.Text = CDbl(txtExtraCharge.Text) * 100 / CDbl(txtLessDiscount.Text)
        CalculateNetValue()
    End Sub

    Private Sub dgvSales_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSales.CellContentClick
        ' The Edit link opens the line in the quick entry grid.
        If e.RowIndex < 0 OrElse e.ColumnIndex <> dgvSales.Columns("clmEdit").Index Then Exit Sub
        ' The grid dialog's default instance is told which row to edit before it is shown; totals
        ' are recalculated because the dialog may change the row.
        frmPOSQuickEntryGrid.AddlineClicked = "N"
        frmPOSQuickEntryGrid.EditMode = "edit"
        frmPOSQuickEntryGrid.RowIndex = e.RowIndex
        frmPOSQuickEntryGrid.ShowDialog()
        CalculateItemTotal()
    End Sub

    Private Sub dgvSales_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvSales.DataError
        MsgBox(e.Exception.Message, MsgBoxStyle.Information, "Data Input Error")
        ' The error is shown here, and ThrowException = False stops the grid from raising it
        ' again.
        e.ThrowException = False
    End Sub

    Private Sub dgvSales_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvSales.UserDeletingRow
        If e.Row.IsNewRow Then Exit Sub
        ' DefaultButton2 makes No the default answer, and No cancels the removal; the new row is
        ' removed without asking.
        If MsgBox("Are you sure you want to Remove Sales Item from List?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then e.Cancel = True
    End Sub

    Private Sub dgvSales_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvSales.UserDeletedRow
        ' Totals follow the removal, since the row is already gone at this point.
        CalculateItemTotal()
    End Sub

    Private Sub txtSearchItem_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearchItem.Leave
        If Not edited Or txtSearchItem.Text = "" Then txtSearchItem.Text = initText
    End Sub

    ''' <summary>
    ''' Lists stock items whose description starts with the text, then those that contain it.
    ''' </summary>
    Private Sub txtSearchItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchItem.KeyUp
        ' The list is rebuilt on every key; an empty box hides it.
        dgvSearchItem.Rows.Clear()
        If txtSearchItem.Text = "" Then dgvSearchItem.Visible = False : Exit Sub
        dgvSearchItem.Visible = True
        Dim Listed As New List(Of String)
        ' Escapes text for a DataTable LIKE filter: quotes are doubled and [, % and * are put in
        ' brackets. "[" is replaced first so the brackets added for % and * are not escaped again.
        Dim Find As String = txtSearchItem.Text.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]")
        ' Prefix matches are listed first, then matches anywhere; for "tea", "Tea Bags" comes
        ' before "Green Tea".
        For Each Pattern As String In New String() {Find & "%", "%" & Find & "%"}
            For Each r As DataRow In frmParent.StockItemDs.Tables(0).Select("StockDesc LIKE '" & Pattern & "'")
                ' Blank and "New" codes are skipped, and Listed keeps prefix matches from
                ' appearing a second time in the contains pass.
                If r("ItemCode") & "" = "" Or r("ItemCode") & "" = "New" Or Listed.Contains(r("ItemCode") & "") Then Continue For
                Listed.Add(r("ItemCode") & "")
                ' Each result starts with quantity 1 and alternate quantity 0, which the user may
                ' edit before adding.
                dgvSearchItem.Rows.Add("Add to grid", r("ItemCode"), r("StockDesc"), 1, r("UnitPrice"), 0, r("AltUnitPrice"), r("BulkRetFactor"), _
                                       r("UnitCostPrice"), r("AltUnitCostPrice"), r("UnitOfMeasure"), r("AltUnitOfMeasure"), r("DiscountRate"), r("UnitPrice2"), r("BulkQty"))
            Next
        Next
    End Sub

    Private Sub dgvSearchItem_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSearchItem.CellContentClick
        ' Only the "Add to grid" column at index 0 adds a line.
        If e.ColumnIndex <> 0 Or e.RowIndex < 0 Then Exit Sub
        Dim r As DataGridViewRow = dgvSearchItem.Rows(e.RowIndex)
        ' Appending "0" lets an empty alternate quantity pass as "0", while "5" becomes "50" and
        ' still passes.
        If Not IsNumeric(r.Cells("clmSearchQty").Value) Or Not IsNumeric(r.Cells("clmSearchAltQty").Value & "0") Then MsgBox("Qty must be numeric", MsgBoxStyle.Information, Me.Text) : Exit Sub
        If Not IsNumeric(r.Cells("clmSearchPrice").Value) Then MsgBox("Item Price must be numeric", MsgBoxStyle.Information, Me.Text) : Exit Sub
        Dim Qty As Double = CDbl(r.Cells("clmSearchQty").Value)
        Dim AltQty As Double = Val(r.Cells("clmSearchAltQty").Value & "")
        Dim Price As Double = CDbl(r.Cells("clmSearchPrice").Value)
        Dim AltPrice As Double = Val(r.Cells("clmSearchAltPrice").Value & "")
        Dim Factor As Integer = CInt(Val(r.Cells("clmSearchBulkFactor").Value & ""))
        ' A missing or zero factor becomes 1, as in RetrieveData.
        If Factor < 1 Then Factor = 1
        ' With price restriction on, a whole-unit quantity that reaches the bulk quantity takes
        ' the second (bulk) price.
        If frmParent.RestrictictPriceMofication = "Yes" AndAlso AltQty = 0 AndAlso Val(r.Cells("clmSearchBulkQty").Value & "") > 0 AndAlso Qty >= Val(r.Cells("clmSearchBulkQty").Value & "") Then
            ' For example, with a bulk quantity of 10, ordering 12 whole units and no loose units
            ' uses the second price.
            Price = Val(r.Cells("clmSearchPrice2").Value & "")
        End If
        Dim msg As String = ""
        ' The stock check gets the date as yyyy/MM/dd; a returned message is shown and no line is
        ' added.
        POSSales.AddLineQtyCheck(msg, SalesInvTransSource, cmbLocation.SelectedValue & "", r.Cells("clmSearchItemCode").Value & "", SalesDs, VarAction & "", Qty, AltQty, Factor, Format(dtpDate.Value, "yyyy/MM/dd"))
        If msg <> "" Then MsgBox(msg, MsgBoxStyle.Information, Me.Text) : Exit Sub
        Dim Unit As String = r.Cells("clmSearchUnitMeasure").Value & "", AltUnit As String = r.Cells("clmSearchAlUnitMeasure").Value & ""
        Dim ScreenQty As String = "", ScreenPrice As String = ""
        If Qty > 0 Then ScreenQty = Qty & " " & Unit : ScreenPrice = Format(Price, "Standard") & " Per " & Unit
        If AltQty > 0 Then
            If ScreenQty <> "" Then ScreenQty = ScreenQty & ", " : ScreenPrice = ScreenPrice & ", "
            ScreenQty = ScreenQty & AltQty & " " & AltUnit : ScreenPrice = ScreenPrice & Format(AltPrice, "Standard") & " Per " & AltUnit
        End If
        ' The line total is rounded to cents, e.g. 2 × 12.50 + 3 × 1.10 = 28.30; the cost is
        ' multiplied by both quantities and left unrounded.
        Dim Total As Double = Math.Round(Qty * Price + AltQty * AltPrice, 2)
        Dim Cost As Double = Qty * Val(r.Cells("clmSearchCostPrice").Value & "") + AltQty * Val(r.Cells("clmSearchAltCostPrice").Value & "")
        ' The new line has loyalty 0 and takes the item's default discount rate.
        dgvSales.Rows.Add(dgvSales.Rows.Count + 1, "Edit", r.Cells("clmSearchStockItem").Value, ScreenQty, ScreenPrice, Format(Total, "Standard"), Qty, AltQty, _
                          Format(Price, "Standard"), Format(AltPrice, "Standard"), Factor, Cost, r.Cells("clmSearchItemCode").Value, "", 0, Val(r.Cells("clmDiscountRate2").Value & ""))
        If frmParent.POSShowItemImageOnSales = "Yes" Then frmPictureDisplay.DisplayInfo(r.Cells("clmSearchItemCode").Value)
        ' Search is reset and focused again so the next item can be typed at once.
        txtSearchItem.Text = ""
        dgvSearchItem.Visible = False
        CalculateItemTotal()
        txtSearchItem.Focus()
    End Sub

    Private Sub cmbPaymentMode_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPaymentMode.SelectionChangeCommitted
        grpPaymentModeAnalysis.Visible = False
        ' A previous split is discarded on every change.
        PaymentModeSplitStr = ""
        ' A combined mode such as "Cash/Card" asks how the net value is split between the two.
        If (cmbPaymentMode.SelectedValue & "").Contains("/") Then
            frmPaymentModeSplit.PaymentMode = cmbPaymentMode.SelectedValue
            frmPaymentModeSplit.ShowDialog()
        End If
        If PaymentModeSplitStr & "" <> "" Then AnalysePaymentMode()
    End Sub

    ''' <summary>
    ''' Shows "Cash -&gt; 60.00" and "Card -&gt; 40.00" for mode "Cash/Card" split "60=40".
    ''' </summary>
    Private Sub AnalysePaymentMode()
        Dim Modes() As String = (cmbPaymentMode.SelectedValue & "").Split("/"c)
        Dim Amounts() As String = (PaymentModeSplitStr & "").Split("="c)
        ' With fewer than two modes or amounts the analysis stays hidden; parts beyond the second
        ' are ignored, and Val turns a non-numeric amount into 0.
        If Modes.Length < 2 Or Amounts.Length < 2 Then Exit Sub
        lblPaymentModeAnalysis.Text = Trim(Modes(0)) & " -> " & Format(Val(Amounts(0)), "Standard") & Environment.NewLine & Environment.NewLine & Trim(Modes(1)) & " -> " & Format(Val(Amounts(1)), "Standard")
        grpPaymentModeAnalysis.Visible = True
    End Sub

End Class
