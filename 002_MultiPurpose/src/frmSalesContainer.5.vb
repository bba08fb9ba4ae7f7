Partial Public Class frmSalesContainer
    Inherits System.Windows.Forms.Form

    Dim TopAddr, Branch1, Branch2, Branch3 As Object

    Private Sub frmSalesContainer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("There is no Base Currency set for this System, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
                Exit Sub
            End If
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            tbrButtons.ImageList = frmParent.ImageList1
            FormDesign.ButtonImages("LookUp", btnLookup)
            If SalesInvTransSource & "" = "" Then SalesInvTransSource = "Sales"
            If SalesInvTransSource = "Sales" Then Me.Text = "Point Of Sales Window"
            If SalesInvTransSource = "Invoice" Then Me.Text = "Credit Sales Invoice" : lblSalesNumber.Text = "Invoice Number"
            If SalesInvTransSource = "Proforma Invoice" Then Me.Text = "Proforma Invoice" : lblSalesNumber.Text = "Proforma Invoice No"
            If SalesInvTransSource = "Sales Order" Then Me.Text = "Sales Order" : lblSalesNumber.Text = "Sales Order Number"

            PageLoad = "Y"
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            dtpDueDate.Format = DateTimePickerFormat.Custom
            dtpDueDate.CustomFormat = frmParent.Dateformat
            dtpDate.Enabled = (frmParent.POSDisableTransDate & "" <> "Yes")

            POSSales.LoadPrintSettings(PhoneNo, Image, InvHeaderImage, InvFooterImage, InvoiceFormat, InvoiceFooter, ProformaInvoiceFormat, ProformaInvoiceFooter, TopAddr, Branch1, Branch2, Branch3)
            POSSales.LoadDisplayPole(EnableDisplayPole, PortName, BaudRate, PortParity, DataBit, StopBit, showError, EnableCharacterRestriction, NoOfCharacter, EnableNumericOnly, AmountPrefix, NoofLines)
            LoadList()

            lblExtraCharge.Text = frmParent.POSExtraChargeLabel & ""
            lblExtraCharge.Visible = (frmParent.POSExtraChargeLabel & "" <> "")
            txtExtraCharge.Visible = lblExtraCharge.Visible : txtExtraChargePer.Visible = lblExtraCharge.Visible : Label5.Visible = lblExtraCharge.Visible
            lblServiceMan.Visible = (frmParent.SalesServiceManValue & "" = "Yes")
            cmbServiceMan.Visible = lblServiceMan.Visible
            lblDueDate.Visible = (SalesInvTransSource = "Invoice") : dtpDueDate.Visible = lblDueDate.Visible
            lblSalesOrder.Visible = (SalesInvTransSource = "Sales" Or SalesInvTransSource = "Invoice")
            cmbSalesOrder.Visible = lblSalesOrder.Visible
            txtSearchItem.Text = initText
            dgvSearchItem.Visible = False
            PageLoad = ""

            ClearControls()
            NewNumber()
            RetrieveData("Normal")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the location, service man, payment mode, customer and sales order lists.
    ''' </summary>
    Private Sub LoadList()
        LoadDataSets.StockItem("Load", "Y", "", "No")
        LoadDataSets.StockLocation("Load", "Y")
        LoadDataSets.SalesServiceMan("Load", "POS", frmParent.POSStEntDefDAT)
        LoadDataSets.POSPaymentMode()
        LoadDataSets.Customers(frmParent.BaseCurrencyCode, "Load")
        cmbLocation.DataSource = frmParent.StockLocationDs.Tables(0)
        cmbLocation.DisplayMember = "Description"
        cmbLocation.ValueMember = "EntryCode"
        cmbServiceMan.DataSource = frmParent.SalesServiceManDS.Tables(0)
        cmbServiceMan.DisplayMember = "Description"
        cmbServiceMan.ValueMember = "EntryCode"
        cmbPaymentMode.DataSource = frmParent.POSPaymentModeDS.Tables(0)
        cmbPaymentMode.DisplayMember = "Description"
        cmbPaymentMode.ValueMember = "EntryCode"
        cmbCustomer.DataSource = frmParent.CustomerDs.Tables(0)
        cmbCustomer.DisplayMember = "CustName"
        cmbCustomer.ValueMember = "CustomerNo"
        LoadSalesOrder()
    End Sub

    ''' <summary>
    ''' Sales orders not yet used up by a sale or invoice, with a blank row for none.
    ''' </summary>
    Private Sub LoadSalesOrder()
        Dim Orders As DataTable = POSSales.SelectTable(3, "select VoucherNumber from SalesOrder where CompanyCode=? and AcctYear=? and SerialNo=0 and (AttachTo='' or AttachTo is null) order by VoucherNumber", frmParent.CoyCode & "", frmParent.AcctYear & "")
        Dim Blank As DataRow = Orders.NewRow()
        Blank("VoucherNumber") = ""
        Orders.Rows.InsertAt(Blank, 0)
        cmbSalesOrder.Items.Clear()
        cmbSalesOrder.DataSource = Orders
        cmbSalesOrder.DisplayMember = "VoucherNumber"
        cmbSalesOrder.ValueMember = "VoucherNumber"
        cmbSalesOrder.SelectedValue = ""
    End Sub

    ''' <summary>
    ''' Quick-sale defaults (QuickPOS: walk-in customer name, location, description, payment mode),
    ''' with this machine's default location from logs/dloc.txt first.
    ''' </summary>
    Private Sub QuickPOS()
        Dim Defaults As DataTable = POSSales.SelectTable(3, "select * from QuickPOS where CompanyCode=?", frmParent.CoyCode & "")
        For Each r As DataRow In Defaults.Rows
            Dim Value As String = r(2) & ""
            Select Case r(1) & ""
                Case "Customer"
                    cmbCustomerType.SelectedItem = "Regular"
                    txtCustomer.Text = Value
                Case "Locations" : cmbLocation.SelectedValue = Value
                Case "Description" : txtDescription.Text = Value
                Case "PaymentMode" : cmbPaymentMode.SelectedValue = Value
            End Select
        Next
        Dim LocFile As String = Application.StartupPath & "/logs/dloc.txt"
        If System.IO.File.Exists(LocFile) Then
            Dim Loc As String = System.IO.File.ReadAllText(LocFile).Trim()
            If Loc <> "" Then cmbLocation.SelectedValue = Loc
        End If
    End Sub

    Private Sub NewNumber()
        If SalesInvTransSource = "Sales" Then AutoVoucherNo.NextNumber("POSLastSalesNumber", "POSSalesPrefix", txtSalesNumber.Text, Prefix)
        If SalesInvTransSource = "Invoice" Then AutoVoucherNo.NextNumber("POSLastInvoiceNumber", "POSInvoicePrefix", txtSalesNumber.Text, Prefix)
        If SalesInvTransSource = "Proforma Invoice" Then AutoVoucherNo.NextNumber("POSLastProformaInvoiceNumber", "POSProformaInvoicePrefix", txtSalesNumber.Text, Prefix)
        If SalesInvTransSource = "Sales Order" Then AutoVoucherNo.NextNumber("POSLastSalesOrderNumber", "POSSalesOrderPrefix", txtSalesNumber.Text, Prefix)
        VoucherNo = txtSalesNumber.Text
    End Sub

    Private Sub ClearControls()
        VarAction = ""
        AttachTo = ""
        PrintCustomerName = ""
        txtCustomer.Text = ""
        cmbCustomerType.SelectedItem = "Regular"
        If SalesInvTransSource = "Invoice" Then cmbCustomerType.SelectedItem = "Registered"
        cmbCustomer.SelectedValue = ""
        cmbCustomer.Enabled = True
        CustomerTypeSelectedChanged()
        OpDate = Format(Now(), "dd/MMM/yyyy HH:mm:ss")
        chkRewardPoints.Checked = False
        txtLoyaltyPoints.Text = 0 : txtTotalPoints.Text = 0 : txtTotalRewardPoints.Text = 0
        txtTotalItems.Text = 0 : txtTender.Text = 0 : txtChange.Text = 0
        txtDiscountPer.Text = 0 : txtDiscount.Text = 0 : txtLessDiscount.Text = 0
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
        dtpDate.Value = frmParent.lblSysDate.Text
        dtpDueDate.Value = frmParent.lblSysDate.Text
        dgvSales.Rows.Clear()
        If SalesInvTransSource = "Sales" Or SalesInvTransSource = "Sales Order" Then QuickPOS()
        If SalesInvTransSource = "Invoice" Or SalesInvTransSource = "Proforma Invoice" Then txtDescription.Text = ""
        AutoVoucherNo.ShowDisplayPoleText(txtTotalItems.Text, EnableDisplayPole, PortName, BaudRate, EnableCharacterRestriction, NoOfCharacter, PortParity, DataBit, StopBit, showError, EnableNumericOnly, AmountPrefix, NoofLines, txtTotalItems.Text)
        txtBarcode.Text = ""
    End Sub

    ''' <summary>
    ''' Loads the voucher in txtSalesNumber ("Normal") or the sales order chosen in cmbSalesOrder
    ''' ("SalesOrder", taken over as a new sale). The header row has SerialNo 0.
    ''' </summary>
    Private Sub RetrieveData(ByVal RetrieveType As String)
        Dim TableName As String = "Sales"
        If SalesInvTransSource = "Invoice" Then TableName = "Invoices"
        If SalesInvTransSource = "Proforma Invoice" Then TableName = "ProformaInvoice"
        If SalesInvTransSource = "Sales Order" Then TableName = "SalesOrder"
        Dim VoucherToLoad As String = txtSalesNumber.Text
        Dim OrderNo As String = ""
        If RetrieveType = "SalesOrder" Then
            OrderNo = cmbSalesOrder.SelectedValue & ""
            If OrderNo = "" Then Exit Sub
            TableName = "SalesOrder"
            VoucherToLoad = OrderNo
        Else
            ClearControls()
        End If
        Dim Loaded As New DataSet
        Loaded.Tables.Add(POSSales.SelectTable(3, "select * from " & TableName & " where CompanyCode=? and AcctYear=? and VoucherNumber=? order by SerialNo asc", frmParent.CoyCode & "", frmParent.AcctYear & "", VoucherToLoad))
        Loaded.Tables.Add(POSSales.SelectTable(3, "select * from ContainerItems where CompanyCode=? and AcctYear=? and VoucherNumber=?", frmParent.CoyCode & "", frmParent.AcctYear & "", VoucherToLoad))
        VoucherNo = txtSalesNumber.Text
        If RetrieveType = "SalesOrder" Then
            VarAction = "ADD"
        Else
            SalesDs = Loaded
            If Loaded.Tables(0).Rows.Count = 0 Then
                If PermissionFor("DAT") = 1 Then VarAction = "ADD"
                Exit Sub
            End If
            If PermissionFor("ENQ") <> 1 Then
                MsgBox("User not authorised to do " & SalesInvTransSource & " Enquiry", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            If PermissionFor("MOD") = 1 Then VarAction = "DELETE"
        End If
        dgvSales.Rows.Clear()
        txtTotalItems.Text = 0 : txtDiscount.Text = 0
        For Each Row As DataRow In Loaded.Tables(0).Rows
            If Row("SerialNo") = 0 Then
                Dim CustType As String = "Registered"
                If TableName <> "Invoices" Then CustType = Row("CustomerType") & ""
                If CustType = "" Then CustType = "Regular"
                cmbCustomerType.SelectedItem = CustType
                CustomerTypeSelectedChanged()
                If CustType = "Registered" Then
                    cmbCustomer.SelectedValue = Row("CustomerCode") & ""
                    PrintCustomerName = cmbCustomer.Text
                Else
                    txtCustomer.Text = Row("CustomerCode") & ""
                    PrintCustomerName = txtCustomer.Text
                End If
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
                If TableName = "Sales" Or TableName = "SalesOrder" Then
                    OpDate = Format(Row("OPDateTime"), "dd/MMM/yyyy HH:mm:ss")
                    cmbPaymentMode.SelectedValue = Row("ReceivingMode") & ""
                    PaymentModeSplitStr = Row("PaymentModeStr") & ""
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
                Dim Found() As DataRow = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & ItemCode.Replace("'", "''") & "'")
                If Found.Length > 0 Then
                    StockDesc = Found(0)("StockDesc") & ""
                    UnitOfMeasure = Found(0)("UnitOfMeasure") & ""
                    AltUnitOfMeasure = Found(0)("AltUnitOfMeasure") & ""
                End If
                Dim BulkRetFact As Integer = CInt(Val(Row("BulkRetFact") & ""))
                If BulkRetFact < 1 Then BulkRetFact = 1
                ' ItemQty is kept in the smallest unit: whole units times the factor plus the rest.
                Dim Qty As Double = Int(Val(Row("ItemQty") & "") / BulkRetFact)
                Dim AltQty As Double = Val(Row("ItemQty") & "") - Qty * BulkRetFact
                Dim ScreenQty As String = "", ScreenPrice As String = ""
                If Qty > 0 Then ScreenQty = Qty & " " & UnitOfMeasure : ScreenPrice = Format(Val(Row("UnitPrice") & ""), "Standard") & " Per " & UnitOfMeasure
                If AltQty > 0 Then
                    If ScreenQty <> "" Then ScreenQty = ScreenQty & ", " : ScreenPrice = ScreenPrice & ", "
                    ScreenQty = ScreenQty & AltQty & " " & AltUnitOfMeasure
                    ScreenPrice = ScreenPrice & Format(Val(Row("AltUnitPrice") & ""), "Standard") & " Per " & AltUnitOfMeasure
                End If
                Dim Amount As Double = Val(Row("ItemAmount") & "")
                Dim DiscountRate As Double = 0.0
                If Amount <> 0 Then DiscountRate = Val(Row("Discount") & "") * 100 / Amount
                Dim CostPrice As Double = 0.0
                If TableName <> "ProformaInvoice" Then CostPrice = Val(Row("CostPrice") & "")
                If TableName <> "ProformaInvoice" AndAlso RetrieveType <> "SalesOrder" Then cmbLocation.SelectedValue = Row("SalesLocations") & ""
                Dim Loyalty As Double = 0.0
                If TableName = "Sales" Or TableName = "SalesOrder" Then Loyalty = Val(Row("LoyaltyPoint") & "")
                ' Container lines carry the bottles of the same line number (ContainerItems).
                Dim Bottles As DataRow = Nothing
                If Loaded.Tables.Count > 1 AndAlso Loaded.Tables(1).Rows.Count > dgvSales.Rows.Count Then Bottles = Loaded.Tables(1).Rows(dgvSales.Rows.Count)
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
        CalculateItemTotal()
        If RetrieveType <> "SalesOrder" AndAlso CDbl(txtLessDiscount.Text) <> 0 Then
            txtVATPer.Text = HeadVAT * 100 / CDbl(txtLessDiscount.Text)
            txtExtraChargePer.Text = HeadExtra * 100 / CDbl(txtLessDiscount.Text)
            CalculateNetValue()
            If Val(HeadTender) > 0 Then txtTender.Text = HeadTender : txtChange.Text = HeadChange
        End If
    End Sub

    ''' <summary>
    ''' The POS right of this window's transaction type for ENQ, DAT or MOD.
    ''' </summary>
    Private Function PermissionFor(ByVal Kind As String) As Integer
        Dim Name As String = "POSTrSales"
        If SalesInvTransSource = "Invoice" Then Name = "POSTrInvoice"
        If SalesInvTransSource = "Proforma Invoice" Then Name = "POSTrProformaInvoice"
        If SalesInvTransSource = "Sales Order" Then Name = "POSTrSalesOrder"
        Return CInt(Val(CallByName(frmParent, Name & Kind, CallType.Get) & ""))
    End Function

    ''' <summary>
    ''' ADD when the number is not on file yet, MODIFY when it is and was called up.
    ''' </summary>
    Private Sub DetermineSaveOperation()
        Dim TableName As String = "Sales"
        If SalesInvTransSource = "Invoice" Then TableName = "Invoices"
        If SalesInvTransSource = "Proforma Invoice" Then TableName = "ProformaInvoice"
        If SalesInvTransSource = "Sales Order" Then TableName = "SalesOrder"
        Dim Found As DataTable = POSSales.SelectTable(3, "select VoucherNumber from " & TableName & " where CompanyCode=? and AcctYear=? and VoucherNumber=?", frmParent.CoyCode & "", frmParent.AcctYear & "", txtSalesNumber.Text)
        If Found.Rows.Count = 0 Then
            VarAction = "ADD"
        ElseIf VarAction <> "ADD" Then
            VarAction = "MODIFY"
        End If
    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Try
            AutoVoucherNo.CommitGridEdit(Me)
            If e.Button.Equals(tbrSave) Or e.Button.Equals(tbrDelete) Then
                If VarAction & "" = "" Then MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Me.Text) : Exit Sub
            End If
            If e.Button.Equals(tbrSave) Then
                If dgvSales.Rows.Count = 0 Then MsgBox("There must be at least one item for Sales", MsgBoxStyle.Information, Me.Text) : Exit Sub
                DetermineSaveOperation()
                SaveOrDelete()
            End If
            If e.Button.Equals(tbrDelete) Then
                If VarAction <> "DELETE" Then MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Me.Text) : Exit Sub
                SaveOrDelete()
            End If
            If e.Button.Equals(tbrPrint) Then
                If VarAction = "ADD" Then MsgBox("record not in Database for print, please save record before printing", MsgBoxStyle.Information, Me.Text) : Exit Sub
                AutoPrint()
            End If
            If e.Button.Equals(tbrClose) Then Me.Close()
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
        Dim Action As String = VarAction
        Dim msg As String = ""
        POSSales.ManageData(msg, SalesInvTransSource, Me.Text, Prefix & "", AttachTo & "", txtSalesNumber, dtpDate, cmbCustomerType, txtCustomer, cmbCustomer, Action, dgvSales, cmbLocation.SelectedValue & "", CDbl(txtNetSalesValue.Text), txtDescription, cmbPaymentMode, cmbServiceMan, txtTotalRewardPoints, chkRewardPoints, txtTotalPoints, PaymentModeSplitStr & "", txtVAT, txtCommission, CDbl(txtTotalItems.Text), txtDiscount, txtExtraCharge, txtTender, txtChange, OpDate & "", cmbSalesOrder, cmbSalesOrder.SelectedValue & "", SalesDs, dtpDueDate, Nothing)
        If msg <> "" Then Exit Sub
        If Action <> "DELETE" Then
            Dim Saved As String = txtSalesNumber.Text
            RetrieveData("Normal")
            If SalesInvTransSource <> "Sales Order" Then AutoPrint()
        End If
        ClearControls()
        NewNumber()
        RetrieveData("Normal")
        LoadSalesOrder()
    End Sub

    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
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
        If e.KeyCode = Keys.Enter Then RetrieveData("Normal")
    End Sub

    Private Sub txtSalesNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalesNumber.LostFocus
        ' A number typed over the current one is called up when the box is left.
        If txtSalesNumber.Text <> VoucherNo & "" Then RetrieveData("Normal")
    End Sub

    Private Sub txtSalesNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalesNumber.TextChanged
    End Sub

    ''' <summary>
    ''' Totals the lines: line discount is rate% of the line total, e.g. 115.00 at 10% and 100.00
    ''' at 0% give 215.00 with a discount of 11.50.
    ''' </summary>
    Private Sub CalculateItemTotal()
        txtTotalItems.Text = 0
        txtDiscount.Text = 0
        For i = 0 To dgvSales.Rows.Count - 1
            dgvSales.Rows(i).Cells("clmSN").Value = i + 1
            dgvSales.Rows(i).Cells("clmTotal").Value = Format(Val(dgvSales.Rows(i).Cells("clmTotal").Value & ""), "Standard")
            txtTotalItems.Text = CDbl(txtTotalItems.Text) + CDbl(dgvSales.Rows(i).Cells("clmTotal").Value)
            txtDiscount.Text = CDbl(txtDiscount.Text) + (Val(dgvSales.Rows(i).Cells("clmDiscountRate").Value & "") / 100) * CDbl(dgvSales.Rows(i).Cells("clmTotal").Value)
        Next
        txtDiscount.Text = Math.Round(CDbl(txtDiscount.Text), 2)
        txtTotalItems.Text = Format(CDbl(txtTotalItems.Text), "Standard")
        If CDbl(txtTotalItems.Text) <> 0 Then txtDiscountPer.Text = Math.Round(CDbl(txtDiscount.Text) * 100 / CDbl(txtTotalItems.Text), 2)
        CalculateNetValue()
        AutoVoucherNo.ShowDisplayPoleText(txtNetSalesValue.Text, EnableDisplayPole, PortName, BaudRate, EnableCharacterRestriction, NoOfCharacter, PortParity, DataBit, StopBit, showError, EnableNumericOnly, AmountPrefix, NoofLines, txtNetSalesValue.Text)
    End Sub

    ''' <summary>
    ''' Net = total less discount, plus VAT and extra charge (each a rate of the discounted amount)
    ''' unless prices include VAT. Tender starts at the net value.
    ''' </summary>
    Private Sub CalculateNetValue()
        If CDbl(txtTotalItems.Text) > 0 Then
            txtLessDiscount.Text = Format(CDbl(txtTotalItems.Text) - CDbl(txtDiscount.Text), "Standard")
            txtVAT.Text = Format(Val(txtVATPer.Text) * CDbl(txtLessDiscount.Text) / 100, "Standard")
            txtExtraCharge.Text = Format(Val(txtExtraChargePer.Text) * CDbl(txtLessDiscount.Text) / 100, "Standard")
            If frmParent.IncludeVATOnPrices = "No" Then
                txtNetSalesValue.Text = Format(CDbl(txtLessDiscount.Text) + CDbl(txtVAT.Text) + CDbl(txtExtraCharge.Text), "Standard")
            Else
                txtNetSalesValue.Text = Format(CDbl(txtLessDiscount.Text), "Standard")
            End If
        Else
            txtLessDiscount.Text = 0 : txtVAT.Text = 0 : txtExtraCharge.Text = 0 : txtNetSalesValue.Text = 0
        End If
        If SalesInvTransSource = "Proforma Invoice" Then Exit Sub
        txtTender.Text = txtNetSalesValue.Text
        txtChange.Text = 0
        txtTotalPoints.Text = 0
        txtTotalRewardPoints.Text = 0
        For i = 0 To dgvSales.Rows.Count - 1
            dgvSales.Rows(i).Cells("clmLoyaltyPoint").Value = 0.0
            If frmParent.LoyaltyGlobalRule = "Yes" And frmParent.LoyaltyGlobalRuleMethod = "Percentage of Net Sales Value" Then
                txtTotalPoints.Text = CDbl(frmParent.LoyaltyGlobalRuleValue) / 100 * CDbl(txtNetSalesValue.Text)
                txtTotalRewardPoints.Text = CDbl(txtNetSalesValue.Text)
                dgvSales.Rows(i).Cells("clmLoyaltyPoint").Value = CDbl(frmParent.LoyaltyGlobalRuleValue) / 100 * CDbl(txtNetSalesValue.Text) / dgvSales.Rows.Count
            End If
        Next
        txtTotalPoints.Text = Format(CDbl(txtTotalPoints.Text), "Standard")
        txtTotalRewardPoints.Text = Format(CDbl(txtTotalRewardPoints.Text), "Standard")
    End Sub

    Private Sub txtDiscountPer_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscountPer.Enter
        ChangedDiscountPerValue = txtDiscountPer.Text
    End Sub

    Private Sub txtDiscountPer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscountPer.LostFocus
        If ChangedDiscountPerValue & "" = txtDiscountPer.Text Then Exit Sub
        If Not IsNumeric(txtDiscountPer.Text) OrElse CDbl(txtDiscountPer.Text) < 0 OrElse CDbl(txtDiscountPer.Text) > 100 Then
            MsgBox("Discount Percentage must be a number from 0 to 100", MsgBoxStyle.Information, Me.Text)
            txtDiscountPer.Text = ChangedDiscountPerValue
            Exit Sub
        End If
        txtDiscount.Text = Math.Round(CDbl(txtDiscountPer.Text) * CDbl(txtTotalItems.Text) / 100, 2)
        ChangedDiscountValue = txtDiscount.Text
        ShareEqualDiscountOnItems()
        CalculateNetValue()
    End Sub

    Private Sub txtDiscount_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscount.Enter
        ChangedDiscountValue = txtDiscount.Text
    End Sub

    Private Sub txtDiscount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscount.LostFocus
        If ChangedDiscountValue & "" = txtDiscount.Text Then Exit Sub
        If Not IsNumeric(txtDiscount.Text) OrElse CDbl(txtDiscount.Text) < 0 OrElse CDbl(txtDiscount.Text) > CDbl(txtTotalItems.Text) Then
            MsgBox("Discount must be a number from 0 to the Total Sales Items Value", MsgBoxStyle.Information, Me.Text)
            txtDiscount.Text = ChangedDiscountValue
            Exit Sub
        End If
        If CDbl(txtTotalItems.Text) <> 0 Then txtDiscountPer.Text = Math.Round(CDbl(txtDiscount.Text) * 100 / CDbl(txtTotalItems.Text), 2)
        ShareEqualDiscountOnItems()
        CalculateNetValue()
    End Sub

    Private Sub txtVATPer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVATPer.LostFocus
        If Not IsNumeric(txtVATPer.Text) OrElse CDbl(txtVATPer.Text) < 0 Then
            MsgBox("VAT Percentage must be a number not less than zero", MsgBoxStyle.Information, Me.Text)
            txtVATPer.Text = Val(frmParent.POSDefaultVATPer & "")
        End If
        CalculateNetValue()
    End Sub

    Private Sub txtVAT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVAT.LostFocus
        If Not IsNumeric(txtVAT.Text) OrElse CDbl(txtVAT.Text) < 0 Then
            MsgBox("VAT must be a number not less than zero", MsgBoxStyle.Information, Me.Text)
            txtVAT.Text = 0
        End If
        If CDbl(txtLessDiscount.Text) <> 0 Then txtVATPer.Text = CDbl(txtVAT.Text) * 100 / CDbl(txtLessDiscount.Text)
        CalculateNetValue()
    End Sub

    Private Sub dgvSales_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSales.CellContentClick
        ' The Edit link opens the line in the quick entry grid.
        If e.RowIndex < 0 OrElse e.ColumnIndex <> dgvSales.Columns("clmEdit").Index Then Exit Sub
        frmPOSQuickEntryGrid.AddlineClicked = "N"
        frmPOSQuickEntryGrid.EditMode = "edit"
        frmPOSQuickEntryGrid.RowIndex = e.RowIndex
        frmPOSQuickEntryGrid.ShowDialog()
        CalculateItemTotal()
    End Sub

    Private Sub dgvSales_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvSales.DataError
        MsgBox(e.Exception.Message, MsgBoxStyle.Information, "Data Input Error")
        e.ThrowException = False
    End Sub

    Private Sub dgvSales_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvSales.UserDeletingRow
        If e.Row.IsNewRow Then Exit Sub
        If MsgBox("Are you sure you want to Remove Sales Item from List?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then e.Cancel = True
    End Sub

    Private Sub dgvSales_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvSales.UserDeletedRow
        CalculateItemTotal()
    End Sub


    Private Sub dgvSales_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvSales.MouseClick
        If dgvSales.CurrentRow Is Nothing Then Exit Sub
        If frmParent.POSShowItemImageOnSales = "Yes" Then frmPictureDisplay.DisplayInfo(dgvSales.CurrentRow.Cells("clmStockItemCode").Value)
    End Sub

    Private Sub txtVAT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVAT.TextChanged
    End Sub

    Private Sub txtVATPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVATPer.TextChanged
    End Sub

    Private Sub cmbLocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLocation.SelectedIndexChanged
    End Sub

    Private Sub cmbLocation_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLocation.SelectionChangeCommitted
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
        Dim Found As DataTable = POSSales.SelectTable(3, "select * from StockItems where CompanyCode=? and UPC=?", frmParent.CoyCode & "", txtBarcode.Text)
        txtBarcode.Text = ""
        If Found.Rows.Count = 0 Then
            MsgBox("Barcode not found in the system, you can attached a Barcode to your preferred Stock Item in the Stock Management module", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim r As DataRow = Found.Rows(0)
        Dim Price As Double = Val(r("UnitPrice") & "")
        For Each Line As DataGridViewRow In dgvSales.Rows
            If Line.Cells("clmStockItemCode").Value & "" = r("ItemCode") & "" Then
                Line.Cells("clmQty").Value = Val(Line.Cells("clmQty").Value & "") + 1
                Line.Cells("clmTotal").Value = Format(Val(Line.Cells("clmQty").Value & "") * Val(Line.Cells("clmPrice").Value & "") + Val(Line.Cells("clmAltQty").Value & "") * Val(Line.Cells("clmAltPrice").Value & ""), "Standard")
                Line.Cells("clmScreenQty").Value = Line.Cells("clmQty").Value & " " & r("UnitOfMeasure")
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
            .Cells("clmBulkRetFact").Value = Math.Max(1, CInt(Val(r("BulkRetFactor") & ""))) : .Cells("clmCostPrice").Value = Val(r("UnitCostPrice") & "")
            .Cells("clmStockItemCode").Value = r("ItemCode") : .Cells("clmGLAccount").Value = "" : .Cells("clmLoyaltyPoint").Value = 0
            .Cells("clmDiscountRate").Value = Val(r("DiscountRate") & "") : .Cells("clmBottleQty").Value = 1 : .Cells("clmBottleDesc").Value = ""
        End With
        CalculateItemTotal()
        txtBarcode.Focus()
    End Sub

    ''' <summary>
    ''' Builds the print data (POSSales.ProcessPrint). Invoices and proformas are shown in
    ''' frmSalesPrint; the receipt of a sale goes to the printer that PrintOnSave names.
    ''' </summary>
    Private Sub AutoPrint()
        Try
            POSSales.ProcessPrint(SalesDs, ds, SalesInvTransSource, Me.Text, Image, InvHeaderImage, InvFooterImage, InvoiceFooter & "", PhoneNo & "", PrintCustomerName & "", ProformaInvoiceFooter & "", "", "", "", "", "", "", frmParent.BaseCurrencyName & "")
            If SalesInvTransSource = "Invoice" Or SalesInvTransSource = "Proforma Invoice" Then
                frmSalesPrint.Close()
                frmSales.TransType = SalesInvTransSource
                frmSales.ds = ds
                frmSales.InvoiceFormat = If(SalesInvTransSource = "Invoice", InvoiceFormat, ProformaInvoiceFormat)
                frmSalesPrint.Show()
                Exit Sub
            End If
            If frmParent.PrintOnSave = "Disable" Then Exit Sub
            Dim report As Object = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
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
            If frmParent.PrintOnSave = "Use Selected POS Receipt Printer" Then
                report.PrintOptions.PrinterName = frmParent.ReceiptPrinter
            Else
                report.PrintOptions.PrinterName = New Printing.PrintDocument().PrinterSettings.PrinterName
            End If
            report.PrintToPrinter(1, True, 1, 1)
            MessageBox.Show("Receipt finished printing!")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
End Class
