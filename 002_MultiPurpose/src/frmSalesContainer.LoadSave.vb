Partial Public Class frmSalesContainer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Object-typed print settings that the Load handler hands to POSSales.LoadPrintSettings
    ''' together with the phone number, images, invoice formats and footers.
    ''' </summary>
    Dim TopAddr, Branch1, Branch2, Branch3 As Object

    ''' <summary>
    ''' Refuses to open without a base currency. It then sets the title and number label from
    ''' SalesInvTransSource and loads print, display pole and list settings while PageLoad is "Y".
    ''' Finally it clears the form, takes a new number and calls that number up. Any exception is
    ''' shown in a message box and the rest of the setup is skipped.
    ''' </summary>
    Private Sub frmSalesContainer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("There is no Base Currency set for this System, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                ' Exit Sub keeps the rest of the setup from running on a form that is already
                ' closing.
                Me.Close()
                Exit Sub
            End If
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            tbrButtons.ImageList = frmParent.ImageList1
            FormDesign.ButtonImages("LookUp", btnLookup)
            ' Appending "" makes Nothing compare as empty, so an unset source falls back to
            ' "Sales" before the title checks below.
            If SalesInvTransSource & "" = "" Then SalesInvTransSource = "Sales"
            ' Sales keeps the label from the designer; only the other three sources rename the
            ' number label.
            If SalesInvTransSource = "Sales" Then Me.Text = "Point Of Sales Window"
            If SalesInvTransSource = "Invoice" Then Me.Text = "Credit Sales Invoice" : lblSalesNumber.Text = "Invoice Number"
            If SalesInvTransSource = "Proforma Invoice" Then Me.Text = "Proforma Invoice" : lblSalesNumber.Text = "Proforma Invoice No"
            If SalesInvTransSource = "Sales Order" Then Me.Text = "Sales Order" : lblSalesNumber.Text = "Sales Order Number"

            ' PageLoad stays "Y" while the pickers, settings and lists below are set up, and it
            ' goes back to "" before ClearControls runs.
            PageLoad = "Y"
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            dtpDueDate.Format = DateTimePickerFormat.Custom
            dtpDueDate.CustomFormat = frmParent.Dateformat
            ' The transaction date can be edited unless POSDisableTransDate is exactly "Yes"; the
            ' due date picker is not disabled here.
            dtpDate.Enabled = (frmParent.POSDisableTransDate & "" <> "Yes")

            POSSales.LoadPrintSettings(PhoneNo, Image, InvHeaderImage, InvFooterImage, InvoiceFormat, InvoiceFooter, ProformaInvoiceFormat, ProformaInvoiceFooter, TopAddr, Branch1, Branch2, Branch3)
            ' These display pole settings are passed again on every ClearControls call, where the
            ' running item total is sent to the pole.
            POSSales.LoadDisplayPole(EnableDisplayPole, PortName, BaudRate, PortParity, DataBit, StopBit, showError, EnableCharacterRestriction, NoOfCharacter, EnableNumericOnly, AmountPrefix, NoofLines)
            ' The lists are filled before ClearControls, which sets SelectedValue on the customer,
            ' payment, location, service man and sales order combos.
            POSSales.LoadList(Me)

            lblExtraCharge.Text = frmParent.POSExtraChargeLabel & ""
            ' The extra charge box, its percentage and Label5 are shown only when
            ' POSExtraChargeLabel is not empty, and a blank label hides all three.
            lblExtraCharge.Visible = (frmParent.POSExtraChargeLabel & "" <> "")
            txtExtraCharge.Visible = lblExtraCharge.Visible : txtExtraChargePer.Visible = lblExtraCharge.Visible : Label5.Visible = lblExtraCharge.Visible
            lblServiceMan.Visible = (frmParent.SalesServiceManValue & "" = "Yes")
            cmbServiceMan.Visible = lblServiceMan.Visible
            ' The due date shows only for Invoice. The sales order picker shows only for Sales and
            ' Invoice, the sources that can take over an order through RetrieveData("SalesOrder").
            lblDueDate.Visible = (SalesInvTransSource = "Invoice") : dtpDueDate.Visible = lblDueDate.Visible
            lblSalesOrder.Visible = (SalesInvTransSource = "Sales" Or SalesInvTransSource = "Invoice")
            cmbSalesOrder.Visible = lblSalesOrder.Visible
            txtSearchItem.Text = initText
            dgvSearchItem.Visible = False
            PageLoad = ""

            ' ClearControls resets the screen, and NewNumber asks POSSales for a number.
            ' RetrieveData("Normal") then reads that number; when nothing is stored under it,
            ' VarAction becomes "ADD" if the user is allowed.
            ClearControls()
            NewNumber()
            RetrieveData("Normal")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub NewNumber()
        ' Hands the whole form to POSSales, which works on its controls directly.
        POSSales.NewNumber(Me)
    End Sub

    ''' <summary>
    ''' Returns the form to a blank transaction. Invoice defaults the customer type to Registered
    ''' and the other sources to Regular; CustomerTypeSelectedChanged is called right after so the
    ''' customer controls follow the chosen type.
    ''' </summary>
    Private Sub ClearControls()
        ' An empty VarAction makes the toolbar refuse Save and Delete until RetrieveData sets it
        ' again.
        VarAction = ""
        AttachTo = ""
        PrintCustomerName = ""
        txtCustomer.Text = ""
        cmbCustomerType.SelectedItem = "Regular"
        If SalesInvTransSource = "Invoice" Then cmbCustomerType.SelectedItem = "Registered"
        cmbCustomer.SelectedValue = ""
        cmbCustomer.Enabled = True
        CustomerTypeSelectedChanged()
        ' OpDate is stamped with the current clock. RetrieveData replaces it with the stored
        ' OPDateTime when a sale or sales order is called up.
        OpDate = Format(Now(), "dd/MMM/yyyy HH:mm:ss")
        chkRewardPoints.Checked = False
        txtLoyaltyPoints.Text = 0 : txtTotalPoints.Text = 0 : txtTotalRewardPoints.Text = 0
        txtTotalItems.Text = 0 : txtTender.Text = 0 : txtChange.Text = 0
        txtDiscountPer.Text = 0 : txtDiscount.Text = 0 : txtLessDiscount.Text = 0
        ' Both percentages start from the parent's defaults; Val turns an empty or non-numeric
        ' setting into 0.
        txtVATPer.Text = Val(frmParent.POSDefaultVATPer & "")
        txtExtraChargePer.Text = Val(frmParent.POSDefaultExtraChargePer & "")
        txtVAT.Text = 0 : txtExtraCharge.Text = 0 : txtCommissionPer.Text = 0 : txtCommission.Text = 0
        txtNetSalesValue.Text = 0
        PaymentModeSplitStr = ""
        grpPaymentModeAnalysis.Visible = False
        cmbPaymentMode.SelectedValue = ""
        cmbLocation.SelectedValue = ""
        cmbServiceMan.SelectedValue = ""
        cmbSalesOrder.SelectedValue = ""
        ' The date text from the parent label is converted on assignment; text that does not
        ' convert raises an exception to the caller.
        dtpDate.Value = frmParent.lblSysDate.Text
        dtpDueDate.Value = frmParent.lblSysDate.Text
        dgvSales.Rows.Clear()
        ' Sales and Sales Order go through POSSales.QuickPOS, while Invoice and Proforma Invoice
        ' only have their description cleared.
        If SalesInvTransSource = "Sales" Or SalesInvTransSource = "Sales Order" Then POSSales.QuickPOS(Me)
        If SalesInvTransSource = "Invoice" Or SalesInvTransSource = "Proforma Invoice" Then txtDescription.Text = ""
        ' Sends the item total, 0 at this point, to the display pole using the settings read in
        ' the Load handler.
        AutoVoucherNo.ShowDisplayPoleText(txtTotalItems.Text, EnableDisplayPole, PortName, BaudRate, EnableCharacterRestriction, NoOfCharacter, PortParity, DataBit, StopBit, showError, EnableNumericOnly, AmountPrefix, NoofLines, txtTotalItems.Text)
        txtBarcode.Text = ""
    End Sub

    ''' <summary>
    ''' Loads the voucher in txtSalesNumber ("Normal") or the sales order chosen in cmbSalesOrder
    ''' ("SalesOrder", taken over as a new sale). The header row has SerialNo 0.
    ''' </summary>
    Private Sub RetrieveData(ByVal RetrieveType As String)
        ' Picks the table from the source: Sales reads Sales, Invoice reads Invoices, Proforma
        ' Invoice reads ProformaInvoice and Sales Order reads SalesOrder.
        Dim TableName As String = "Sales"
        If SalesInvTransSource = "Invoice" Then TableName = "Invoices"
        If SalesInvTransSource = "Proforma Invoice" Then TableName = "ProformaInvoice"
        If SalesInvTransSource = "Sales Order" Then TableName = "SalesOrder"
        Dim VoucherToLoad As String = txtSalesNumber.Text
        Dim OrderNo As String = ""
        ' In SalesOrder mode the form is not cleared, so the current number and date stay. An
        ' empty selection returns before anything changes.
        If RetrieveType = "SalesOrder" Then
            OrderNo = cmbSalesOrder.SelectedValue & ""
            If OrderNo = "" Then Exit Sub
            TableName = "SalesOrder"
            VoucherToLoad = OrderNo
        Else
            ' Normal mode clears first, so a number with no stored rows leaves a blank form.
            ClearControls()
        End If
        Dim Loaded As New DataSet
        ' Tables(0) holds the header and the lines, ordered by SerialNo; Tables(1) holds the
        ' container rows that are read by position below. Parameters bind in order: company,
        ' accounting year, voucher number.
        Loaded.Tables.Add(POSSales.SelectTable(3, "select * from " & TableName & " where CompanyCode=? and AcctYear=? and VoucherNumber=? order by SerialNo asc", frmParent.CoyCode & "", frmParent.AcctYear & "", VoucherToLoad))
        Loaded.Tables.Add(POSSales.SelectTable(3, "select * from ContainerItems where CompanyCode=? and AcctYear=? and VoucherNumber=?", frmParent.CoyCode & "", frmParent.AcctYear & "", VoucherToLoad))
        ' VoucherNo records the number now in the box, so the LostFocus handler reloads only when
        ' the text differs from it.
        VoucherNo = txtSalesNumber.Text
        If RetrieveType = "SalesOrder" Then
            ' A taken-over order is saved as a new record, and SalesDs keeps whatever it held
            ' before.
            VarAction = "ADD"
        Else
            ' SalesDs keeps what was read, even when it is empty; SaveOrDelete passes it to
            ' ManageData and AutoPrint prints from it.
            SalesDs = Loaded
            If Loaded.Tables(0).Rows.Count = 0 Then
                ' No rows means a free number. VarAction becomes "ADD" only when
                ' PermissionFor("DAT") returns 1; otherwise it stays "", and Save is refused.
                If PermissionFor("DAT") = 1 Then VarAction = "ADD"
                Exit Sub
            End If
            ' Showing a stored record needs ENQ; without it the form stays as ClearControls left
            ' it.
            If PermissionFor("ENQ") <> 1 Then
                MsgBox("User not authorised to do " & SalesInvTransSource & " Enquiry", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ' With MOD the loaded record gets VarAction "DELETE", which enables Delete; before
            ' Save, POSSales.DetermineSaveOperation is called. Without MOD both buttons are
            ' refused.
            If PermissionFor("MOD") = 1 Then VarAction = "DELETE"
        End If
        dgvSales.Rows.Clear()
        txtTotalItems.Text = 0 : txtDiscount.Text = 0
        For Each Row As DataRow In Loaded.Tables(0).Rows
            ' The row with SerialNo 0 fills the customer and header fields; every other row
            ' becomes one grid line.
            If Row("SerialNo") = 0 Then
                ' The Invoices table always takes Registered. Other tables read CustomerType, and
                ' an empty value becomes Regular.
                Dim CustType As String = "Registered"
                If TableName <> "Invoices" Then CustType = Row("CustomerType") & ""
                If CustType = "" Then CustType = "Regular"
                cmbCustomerType.SelectedItem = CustType
                CustomerTypeSelectedChanged()
                ' For a registered customer the stored code selects the combo entry; otherwise the
                ' CustomerCode column is shown as text in txtCustomer. PrintCustomerName takes
                ' whichever text is shown.
                If CustType = "Registered" Then
                    cmbCustomer.SelectedValue = Row("CustomerCode") & ""
                    PrintCustomerName = cmbCustomer.Text
                Else
                    txtCustomer.Text = Row("CustomerCode") & ""
                    PrintCustomerName = txtCustomer.Text
                End If
                ' For a taken-over order only the customer is copied, and it is locked; the date,
                ' totals and payment stay those of the current transaction.
                If RetrieveType = "SalesOrder" Then
                    cmbCustomer.Enabled = False
                    Continue For
                End If
                ' Which header columns are read depends on the table. DueDate is read only for
                ' Invoices, the payment, tender, change and service man only for Sales and
                ' SalesOrder, and AttachTo only for SalesOrder.
                dtpDate.Value = Row("TransDate")
                txtVAT.Text = Format(Val(Row("VAT") & ""), "Standard")
                txtCommission.Text = Format(Val(Row("Commission") & ""), "Standard")
                UserID = Row("Authorise") & ""
                txtDescription.Text = Row("ItemDesc") & ""
                If TableName = "Invoices" Then dtpDueDate.Value = Row("DueDate")
                If TableName = "Sales" Or TableName = "SalesOrder" Then
                    ' OpDate takes the stored time in the same format that ClearControls stamps.
                    OpDate = Format(Row("OPDateTime"), "dd/MMM/yyyy HH:mm:ss")
                    cmbPaymentMode.SelectedValue = Row("ReceivingMode") & ""
                    PaymentModeSplitStr = Row("PaymentModeStr") & ""
                    ' A non-empty split string makes AnalysePaymentMode fill and show the payment
                    ' analysis box.
                    If PaymentModeSplitStr <> "" Then AnalysePaymentMode()
                    txtExtraCharge.Text = Format(Val(Row("ExtraCharge") & ""), "Standard")
                    txtTender.Text = Format(Val(Row("Tender") & ""), "Standard")
                    txtChange.Text = Format(Val(Row("Change") & ""), "Standard")
                    cmbServiceMan.SelectedValue = Row("SalesServiceMan") & ""
                End If
                If TableName = "SalesOrder" Then AttachTo = Row("AttachTo") & ""
            Else
                Dim ItemCode As String = Row("StockItem") & ""
                Dim StockDesc As String = ItemCode, UnitOfMeasure As String = "", AltUnitOfMeasure As String = ""
                ' The item is looked up in the parent's cached stock table, with quotes doubled
                ' for the filter expression, so O'Neil becomes 'O''Neil'. An unknown item shows
                ' its code as the description and has empty units.
                Dim Found() As DataRow = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & ItemCode.Replace("'", "''") & "'")
                If Found.Length > 0 Then
                    StockDesc = Found(0)("StockDesc") & ""
                    UnitOfMeasure = Found(0)("UnitOfMeasure") & ""
                    AltUnitOfMeasure = Found(0)("AltUnitOfMeasure") & ""
                End If
                ' A missing or zero factor is taken as 1, so the division below cannot fail and
                ' the whole quantity stays in the first unit.
                Dim BulkRetFact As Integer = CInt(Val(Row("BulkRetFact") & ""))
                If BulkRetFact < 1 Then BulkRetFact = 1
                ' ItemQty is kept in the smallest unit: whole units times the factor plus the rest.
                Dim Qty As Double = Int(Val(Row("ItemQty") & "") / BulkRetFact)
                ' For example, an ItemQty of 27 with a factor of 12 gives a Qty of 2 and an AltQty
                ' of 3.
                Dim AltQty As Double = Val(Row("ItemQty") & "") - Qty * BulkRetFact
                Dim ScreenQty As String = "", ScreenPrice As String = ""
                ' With units U and A and both quantities set, the texts read "2 U, 3 A" and "p Per
                ' U, q Per A". A part whose quantity is zero is left out.
                If Qty > 0 Then ScreenQty = Qty & " " & UnitOfMeasure : ScreenPrice = Format(Val(Row("UnitPrice") & ""), "Standard") & " Per " & UnitOfMeasure
                If AltQty > 0 Then
                    If ScreenQty <> "" Then ScreenQty = ScreenQty & ", " : ScreenPrice = ScreenPrice & ", "
                    ScreenQty = ScreenQty & AltQty & " " & AltUnitOfMeasure
                    ScreenPrice = ScreenPrice & Format(Val(Row("AltUnitPrice") & ""), "Standard") & " Per " & AltUnitOfMeasure
                End If
                Dim Amount As Double = Val(Row("ItemAmount") & "")
                Dim DiscountRate As Double = 0.0
                ' The line stores a discount amount, and the grid wants a rate. For example, a
                ' discount of 5 on an amount of 50 gives 10. A zero amount keeps the rate at 0
                ' instead of dividing by it.
                If Amount <> 0 Then DiscountRate = Val(Row("Discount") & "") * 100 / Amount
                Dim CostPrice As Double = 0.0
                If TableName <> "ProformaInvoice" Then CostPrice = Val(Row("CostPrice") & "")
                ' Proforma lines carry no cost price or location, and a taken-over order keeps the
                ' location already chosen on the form.
                If TableName <> "ProformaInvoice" AndAlso RetrieveType <> "SalesOrder" Then cmbLocation.SelectedValue = Row("SalesLocations") & ""
                Dim Loyalty As Double = 0.0
                If TableName = "Sales" Or TableName = "SalesOrder" Then Loyalty = Val(Row("LoyaltyPoint") & "")
                ' Container lines carry the bottles of the same line number (ContainerItems).
                Dim Bottles As DataRow = Nothing
                ' The index is read before Rows.Add, so dgvSales.Rows.Count equals the position of
                ' the line being added. A line without a matching row keeps a bottle quantity of 1
                ' and an empty description.
                If Loaded.Tables.Count > 1 AndAlso Loaded.Tables(1).Rows.Count > dgvSales.Rows.Count Then Bottles = Loaded.Tables(1).Rows(dgvSales.Rows.Count)
                ' The serial column runs from 1 in load order, and the GL account is left blank.
                Dim n As Integer = dgvSales.Rows.Add()
                With dgvSales.Rows(n)
                    .Cells("clmSN").Value = n + 1 : .Cells("clmEdit").Value = "Edit" : .Cells("clmStockItem").Value = StockDesc
                    .Cells("clmScreenQty").Value = ScreenQty : .Cells("clmScreenPrice").Value = ScreenPrice
                    .Cells("clmTotal").Value = Format(Amount, "Standard") : .Cells("clmQty").Value = Qty : .Cells("clmAltQty").Value = AltQty
                    .Cells("clmPrice").Value = Format(Val(Row("UnitPrice") & ""), "Standard") : .Cells("clmAltPrice").Value = Format(Val(Row("AltUnitPrice") & ""), "Standard")
                    .Cells("clmBulkRetFact").Value = BulkRetFact : .Cells("clmCostPrice").Value = CostPrice : .Cells("clmStockItemCode").Value = ItemCode
                    .Cells("clmGLAccount").Value = "" : .Cells("clmLoyaltyPoint").Value = Loyalty : .Cells("clmDiscountRate").Value = DiscountRate
                    .Cells("clmBottleQty").Value = 1 : .Cells("clmBottleDesc").Value = ""
                    If Bottles IsNot Nothing Then .Cells("clmBottleQty").Value = Val(Bottles("ItemQty") & "") : .Cells("clmBottleDesc").Value = Bottles("ContainerName") & ""
                End With
            End If
        Next
        ' The saved VAT, extra charge, tender and change are kept over the recalculated ones.
        Dim HeadVAT As Double = Val(txtVAT.Text), HeadExtra As Double = Val(txtExtraCharge.Text)
        Dim HeadTender As String = txtTender.Text, HeadChange As String = txtChange.Text
        ' POSSales.CalculateItemTotal recomputes the totals from the grid lines, which is why the
        ' stored header values are captured first.
        CalculateItemTotal()
        ' The percentages are rebuilt from the stored amounts; for example, a VAT of 15 on a
        ' discounted total of 300 gives 5. This step is skipped for a taken-over order or when the
        ' discounted total is 0.
        If RetrieveType <> "SalesOrder" AndAlso CDbl(txtLessDiscount.Text) <> 0 Then
            txtVATPer.Text = HeadVAT * 100 / CDbl(txtLessDiscount.Text)
            txtExtraChargePer.Text = HeadExtra * 100 / CDbl(txtLessDiscount.Text)
            CalculateNetValue()
            ' The stored tender and change replace the recalculated ones only when a tender above
            ' zero was saved.
            If Val(HeadTender) > 0 Then txtTender.Text = HeadTender : txtChange.Text = HeadChange
        End If
    End Sub

    Private Function PermissionFor(ByVal Kind As String) As Integer
        ' Callers treat a return value of 1 as allowed and any other value as refused.
        Return POSSales.PermissionFor(Me, Kind)
    End Function

    Private Sub tbrButtons_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Try
            ' Committing the grid edit first puts a cell still being typed into the grid before
            ' the checks and the save read it.
            AutoVoucherNo.CommitGridEdit(Me)
            If e.Button.Equals(tbrSave) Or e.Button.Equals(tbrDelete) Then
                ' An empty VarAction means RetrieveData granted no DAT or MOD permission for the
                ' current number.
                If VarAction & "" = "" Then MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Me.Text) : Exit Sub
            End If
            If e.Button.Equals(tbrSave) Then
                If dgvSales.Rows.Count = 0 Then MsgBox("There must be at least one item for Sales", MsgBoxStyle.Information, Me.Text) : Exit Sub
                ' DetermineSaveOperation gets the form before SaveOrDelete reads VarAction.
                POSSales.DetermineSaveOperation(Me)
                SaveOrDelete()
            End If
            If e.Button.Equals(tbrDelete) Then
                ' Delete needs a called-up record, which RetrieveData marks with VarAction
                ' "DELETE" only when MOD is allowed.
                If VarAction <> "DELETE" Then MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Me.Text) : Exit Sub
                SaveOrDelete()
            End If
            If e.Button.Equals(tbrPrint) Then
                ' While VarAction is "ADD" the number has nothing stored, so there is nothing to
                ' print yet.
                If VarAction = "ADD" Then MsgBox("record not in Database for print, please save record before printing", MsgBoxStyle.Information, Me.Text) : Exit Sub
                AutoPrint()
            End If
            If e.Button.Equals(tbrClose) Then Me.Close()
            If e.Button.Equals(tbrNew) Then
                ' New repeats the reset sequence of the Load handler.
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
        ' Held in a local so the test after ManageData does not depend on VarAction, which
        ' RetrieveData changes.
        Dim Action As String = VarAction
        Dim msg As String = ""
        POSSales.ManageData(msg, SalesInvTransSource, Me.Text, Prefix & "", AttachTo & "", txtSalesNumber, dtpDate, cmbCustomerType, txtCustomer, cmbCustomer, Action, dgvSales, cmbLocation.SelectedValue & "", CDbl(txtNetSalesValue.Text), txtDescription, cmbPaymentMode, cmbServiceMan, txtTotalRewardPoints, chkRewardPoints, txtTotalPoints, PaymentModeSplitStr & "", txtVAT, txtCommission, CDbl(txtTotalItems.Text), txtDiscount, txtExtraCharge, txtTender, txtChange, OpDate & "", cmbSalesOrder, cmbSalesOrder.SelectedValue & "", SalesDs, dtpDueDate, Nothing)
        ' A non-empty msg means ManageData reported a problem, and the form is left as it is so
        ' the entry can be corrected.
        If msg <> "" Then Exit Sub
        If Action <> "DELETE" Then
            Dim Saved As String = txtSalesNumber.Text
            ' Calling the number up again puts the stored rows into SalesDs for AutoPrint; sales
            ' orders are saved but not printed.
            RetrieveData("Normal")
            If SalesInvTransSource <> "Sales Order" Then AutoPrint()
        End If
        ' The form then moves on to a clean form with the next number, reloads it so VarAction is
        ' set for that number, and runs POSSales.LoadSalesOrder with the form.
        ClearControls()
        NewNumber()
        RetrieveData("Normal")
        POSSales.LoadSalesOrder(Me)
    End Sub

    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            ' Lookup needs ENQ. The dialog is closed first and then shown modally with the current
            ' source, and RetrieveData reads whatever txtSalesNumber holds once the dialog closes.
            If PermissionFor("ENQ") <> 1 Then MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
            frmPOSQuickEntryLK.Close()
            frmPOSQuickEntryLK.SalesInvTransSource = SalesInvTransSource
            frmPOSQuickEntryLK.ShowDialog()
            RetrieveData("Normal")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub txtSalesNumber_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesNumber.KeyUp
        ' No Try surrounds this call, so an exception in RetrieveData goes up from the key
        ' handler.
        If e.KeyCode = Keys.Enter Then RetrieveData("Normal")
    End Sub

    Private Sub txtSalesNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalesNumber.LostFocus
        ' A number typed over the current one is called up when the box is left.
        If txtSalesNumber.Text <> VoucherNo & "" Then RetrieveData("Normal")
    End Sub

    Private Sub txtSalesNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalesNumber.TextChanged
    End Sub

    Private Sub CalculateItemTotal()
        POSSales.CalculateItemTotal(Me)
    End Sub

    Private Sub CalculateNetValue()
        POSSales.CalculateNetValue(Me)
    End Sub

    Private Sub txtDiscountPer_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscountPer.Enter
        ' Keeps the text as it was on entry in ChangedDiscountPerValue for
        ' POSSales.DiscountPerLostFocus.
        ChangedDiscountPerValue = txtDiscountPer.Text
    End Sub

    Private Sub txtDiscountPer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscountPer.LostFocus
        ' ShareEqualDiscountOnItems is passed as a delegate so that POSSales can spread a changed
        ' discount over the lines.
        POSSales.DiscountPerLostFocus(Me, AddressOf ShareEqualDiscountOnItems)
    End Sub

    Private Sub txtDiscount_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscount.Enter
        ' Keeps the discount text as it was on entry in ChangedDiscountValue for
        ' POSSales.DiscountLostFocus.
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

    Private Sub dgvSales_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSales.CellContentClick
        ' The Edit link opens the line in the quick entry grid.
        If e.RowIndex < 0 OrElse e.ColumnIndex <> dgvSales.Columns("clmEdit").Index Then Exit Sub
        ' The quick entry form is told to edit an existing row, given its index and shown modally,
        ' and the totals are recomputed after it closes.
        frmPOSQuickEntryGrid.AddlineClicked = "N"
        frmPOSQuickEntryGrid.EditMode = "edit"
        frmPOSQuickEntryGrid.RowIndex = e.RowIndex
        frmPOSQuickEntryGrid.ShowDialog()
        CalculateItemTotal()
    End Sub

    Private Sub dgvSales_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvSales.DataError
        MsgBox(e.Exception.Message, MsgBoxStyle.Information, "Data Input Error")
        ' Setting ThrowException to False stops the grid from raising the error again after the
        ' message box.
        e.ThrowException = False
    End Sub

    Private Sub dgvSales_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvSales.UserDeletingRow
        ' The grid's empty new row is skipped. No, the default button, cancels the removal.
        If e.Row.IsNewRow Then Exit Sub
        If MsgBox("Are you sure you want to Remove Sales Item from List?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then e.Cancel = True
    End Sub

    Private Sub dgvSales_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvSales.UserDeletedRow
        ' Totals, VAT and net value follow the remaining lines.
        CalculateItemTotal()
    End Sub


    Private Sub dgvSales_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvSales.MouseClick
        If dgvSales.CurrentRow Is Nothing Then Exit Sub
        ' The item picture is shown only when POSShowItemImageOnSales is exactly "Yes".
        If frmParent.POSShowItemImageOnSales = "Yes" Then frmPictureDisplay.DisplayInfo(dgvSales.CurrentRow.Cells("clmStockItemCode").Value)
    End Sub

    Private Sub txtVAT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVAT.TextChanged
    End Sub

    Private Sub txtVATPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVATPer.TextChanged
    End Sub

    Private Sub cmbLocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLocation.SelectedIndexChanged
    End Sub

    Private Sub cmbLocation_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLocation.SelectionChangeCommitted
        ' Choosing the "New" entry lets AutoAddCodes.StockLocation add a location, and any message
        ' it returns is shown.
        If cmbLocation.SelectedValue & "" = "New" Then
            Dim Msg As Object = ""
            AutoAddCodes.StockLocation(cmbLocation, Msg, "", frmParent.POSStEntDefDAT)
            If Msg <> "" Then MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    Private Sub txtBarcode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBarcode.TextChanged
    End Sub

    ''' <summary>
    ''' A scanned UPC adds one unit of its item, or one more to a line that has it already. The
    ''' bottles of a new line are then given through its Edit link.
    ''' </summary>
    Private Sub txtBarcode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBarcode.KeyUp
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' The UPC is matched per company only. The box is emptied before the result is checked, so
        ' the next scan starts blank either way.
        Dim Found As DataTable = POSSales.SelectTable(3, "select * from StockItems where CompanyCode=? and UPC=?", frmParent.CoyCode & "", txtBarcode.Text)
        txtBarcode.Text = ""
        If Found.Rows.Count = 0 Then
            MsgBox("Barcode not found in the system, you can attached a Barcode to your preferred Stock Item in the Stock Management module", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' When several items share the UPC, only the first row is used.
        Dim r As DataRow = Found.Rows(0)
        Dim Price As Double = Val(r("UnitPrice") & "")
        For Each Line As DataGridViewRow In dgvSales.Rows
            ' A line with the same item gets one more whole unit, and its total becomes Qty times
            ' Price plus AltQty times AltPrice; for example, 3 at 2.50 with no alternate units
            ' gives 7.50. The screen quantity then shows only the whole units.
            If Line.Cells("clmStockItemCode").Value & "" = r("ItemCode") & "" Then
                Line.Cells("clmQty").Value = Val(Line.Cells("clmQty").Value & "") + 1
                Line.Cells("clmTotal").Value = Format(Val(Line.Cells("clmQty").Value & "") * CDbl(Line.Cells("clmPrice").Value) + Val(Line.Cells("clmAltQty").Value & "") * CDbl(Line.Cells("clmAltPrice").Value), "Standard")
                Line.Cells("clmScreenQty").Value = Line.Cells("clmQty").Value & " " & r("UnitOfMeasure")
                ' The cost price cell holds the quantity times the unit cost, for example 3 times
                ' 1.20 gives 3.60.
                Line.Cells("clmCostPrice").Value = Val(Line.Cells("clmQty").Value & "") * Val(r("UnitCostPrice") & "")
                CalculateItemTotal()
                Exit Sub
            End If
        Next
        Dim n As Integer = dgvSales.Rows.Add()
        With dgvSales.Rows(n)
            .Cells("clmSN").Value = n + 1 : .Cells("clmEdit").Value = "Edit" : .Cells("clmStockItem").Value = r("StockDesc")
            .Cells("clmScreenQty").Value = "1 " & r("UnitOfMeasure") : .Cells("clmScreenPrice").Value = Format(Price, "Standard") & " Per " & r("UnitOfMeasure")
            .Cells("clmTotal").Value = Format(Price, "Standard") : .Cells("clmQty").Value = 1 : .Cells("clmAltQty").Value = 0
            .Cells("clmPrice").Value = Format(Price, "Standard") : .Cells("clmAltPrice").Value = Format(Val(r("AltUnitPrice") & ""), "Standard")
            ' The factor is at least 1, as in RetrieveData, and the discount rate comes from the
            ' stock item.
            .Cells("clmBulkRetFact").Value = Math.Max(1, CInt(Val(r("BulkRetFactor") & ""))) : .Cells("clmCostPrice").Value = Val(r("UnitCostPrice") & "")
            .Cells("clmStockItemCode").Value = r("ItemCode") : .Cells("clmGLAccount").Value = "" : .Cells("clmLoyaltyPoint").Value = 0
            .Cells("clmDiscountRate").Value = Val(r("DiscountRate") & "") : .Cells("clmBottleQty").Value = 1 : .Cells("clmBottleDesc").Value = ""
        End With
        CalculateItemTotal()
        ' Focus returns to the barcode box so the next scan can follow at once.
        txtBarcode.Focus()
    End Sub

    ''' <summary>
    ''' Builds the print data (POSSales.ProcessPrint). Invoices and proformas are shown in
    ''' frmSalesPrint; the receipt of a sale goes to the printer that PrintOnSave names.
    ''' </summary>
    Private Sub AutoPrint()
        Dim report As Object = Nothing
        Try
            ' ProcessPrint is given SalesDs, so the record must be called up first; the print data
            ' is then read from ds.
            POSSales.ProcessPrint(SalesDs, ds, SalesInvTransSource, Me.Text, Image, InvHeaderImage, InvFooterImage, InvoiceFooter & "", PhoneNo & "", PrintCustomerName & "", ProformaInvoiceFooter & "", "", "", "", "", "", "", frmParent.BaseCurrencyName & "")
            ' Invoice and Proforma Invoice hand ds, the type and the matching format to frmSales
            ' and show frmSalesPrint without waiting, which skips the receipt path.
            If SalesInvTransSource = "Invoice" Or SalesInvTransSource = "Proforma Invoice" Then
                frmSalesPrint.Close()
                frmSales.TransType = SalesInvTransSource
                frmSales.ds = ds
                frmSales.InvoiceFormat = If(SalesInvTransSource = "Invoice", InvoiceFormat, ProformaInvoiceFormat)
                frmSalesPrint.Show()
                Exit Sub
            End If
            ' With PrintOnSave set to "Disable", a sale is saved without a receipt.
            If frmParent.PrintOnSave = "Disable" Then Exit Sub
            report = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
            ' The receipt format name picks the report class; a name not listed keeps the plain
            ' ReportDocument created above.
            Select Case frmParent.SalesReceiptFormat & ""
                Case "Standard A4 Paper" : report = New CashSalesCR
                Case "Standard POS 58(48) X 3276" : report = New CashSalesCR2
                Case "Custom POS 58(48) X 3276" : report = New CashSalesCR3
                Case "Standard POS 72 X 297 mm" : report = New CashSalesCR4
                Case "CUSTOM EATERY SMALL" : report = New CashSalesCR5
                Case "Style 1 80mm" : report = New CashSalesCR6
                Case "Style 1 A4 Paper" : report = New CashSalesCR7
                Case "Style 2 A4 Paper" : report = New CashSalesCR8
                Case "Style 2 80mm" : report = New CashSalesCR9
                Case "Style 2 A5 Paper" : report = New CashSalesCR10
                Case "Style 3 80mm" : report = New CashSalesCR11
                Case "Custom 1 A4 Paper" : report = New CashSalesCR12
            End Select
            report.SetDataSource(ds)
            ' Either the configured receipt printer is used, or the default printer taken from a
            ' new PrintDocument's settings.
            If frmParent.PrintOnSave = "Use Selected POS Receipt Printer" Then
                report.PrintOptions.PrinterName = frmParent.ReceiptPrinter
            Else
                report.PrintOptions.PrinterName = New Printing.PrintDocument().PrinterSettings.PrinterName
            End If
            ' Prints one collated copy, passing 0 as both the start and the end page.
            report.PrintToPrinter(1, True, 0, 0)
            MessageBox.Show("Receipt finished printing!")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        Finally
            ' The report is closed and disposed whenever one was created, including after a print
            ' error.
            If report IsNot Nothing Then
                report.Close()
                report.Dispose()
            End If
        End Try
    End Sub
End Class
