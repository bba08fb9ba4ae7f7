''' <summary>
''' Runs a weight-bridge sale in two stages. A loading permit is saved first, holding the customer,
''' vehicle, material and empty-vehicle weight. It is later called up by number, and the loaded
''' weight, price and bill value are entered and saved. Load builds MaterialDs, and CustomerSelect
''' and MaterialSelect copy its rows into shared fields (rating, discount, unit, cost price, stock
''' GL account) that ManageData posts from. VarAction steers every toolbar action: "ADD" for a new
''' permit, "DELETE" for a retrieved unchanged record, and "MODIFY" once ModifyCheck finds a change
''' against the *Old snapshot. ManageData runs all writes inside four transactions that either all
''' commit or all roll back through CancelTransactions.
''' </summary>
Public Class frmGenerateWeightBill
    ''' <summary>
    ''' Filled by Load with three tables in a fixed order, and read by index elsewhere. Table 0
    ''' holds stock items of the configured material group plus one blank row. Table 1 holds
    ''' base-currency customers with rating and PrefSizes. Table 2 holds the WeightBillPrice rows.
    ''' </summary>
    Public MaterialDs As DataSet
    'Pic
    Public Image As Byte()
    Dim i As Integer
    'Pic
    Public VarAction, Prefix, ExtVoucherNumber, MaterialGroup, VoucherNo, PhoneNo, OpDate, StockGLAccount, StockLocation, BulkRetFactor, CostPrice As Object
    ''' <summary>
    ''' WeightbillAttept is 1 when the retrieved permit has a zero load weight, so its first save is
    ''' reported and audited as a weight bill creation. DeleteClicked is "Y" only after the Delete
    ''' button. CustomerDiscount is a percentage taken from PrefSizes.
    ''' </summary>
    Public WeightbillAttept, UnitOfMeasure, DiscountCalculated, DeleteClicked, CustomerRating, CustomerDiscount As Object
    ''' <summary>
    ''' Values captured by RetrieveData when a record is called up. ModifyCheck compares the
    ''' controls against them, and CheckData uses NetWeightBillOld to add the old bill back before
    ''' its credit check.
    ''' </summary>
    Public CustomerOld, LoadingPermitDateOld, WBDateOld, VehicleOld, MaterialOld, UnitPriceOld, NetWeightBillOld, InitialWeightOld, LoadWeightOld, NetWeightOld As Object
    Public AllocationOld, AllocationGlAccountOld As Object
    ''' <summary>
    ''' Validates the base currency and the weight-bridge settings, then binds the date pickers and
    ''' combos and loads MaterialDs. It proposes the next permit number. If the caller or the audit
    ''' form supplied a voucher number, it retrieves that record and stops; otherwise it goes on to
    ''' read the company phone and logo.
    ''' </summary>
    Private Sub frmGenerateWeightBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ms As System.IO.MemoryStream
        Dim sSql As Object
        Dim dsRow As DataRow
        Try

            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("No Base Currency Selected, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Text)
                Me.Close()
            End If
            FormProperties(Me)
            Me.DoubleBuffered = True
            ButtonImages("LookUp", btnLookup)
            tbrButtons.ImageList = frmParent.ImageList1

            VarAction = ""
            ' Only a user with the data-entry right starts in ADD mode.
            If frmParent.WeightBridgeTrGenWeightBillDAT = 1 Then
                VarAction = "ADD"
            End If
            dtpLoadingPermitDate.Format = DateTimePickerFormat.Custom
            dtpLoadingPermitDate.CustomFormat = frmParent.Dateformat
            dtpLoadingPermitDate.Value = frmParent.lblSysDate.Text

            dtpWBDate.Format = DateTimePickerFormat.Custom
            dtpWBDate.CustomFormat = frmParent.Dateformat
            dtpWBDate.Value = frmParent.lblSysDate.Text

            LoadDataSets.Customers(frmParent.BaseCurrencyCode, "Load")
            LoadDataSets.StockItemGroup("Load")
            LoadDataSets.Vehicle("Load", "Y")
            LoadDataSets.GLAccounts(frmParent.BaseCurrencyCode, "Load", "", "Y")

            ' The combos bind by code through ValueMember, so the rest of the form reads and sets
            ' customers and GL accounts by their codes, not by their names.
            cmbCustomer.DataSource = frmParent.CustomerDs.Tables(0)
            cmbCustomer.DisplayMember = "CustName"
            cmbCustomer.ValueMember = "CustomerNo"

            cmbAllocationGlAccount.DataSource = frmParent.GLDs.Tables(0)
            cmbAllocationGlAccount.DisplayMember = "AcctName"
            cmbAllocationGlAccount.ValueMember = "AcctCode"

            ' Starts in the compact layout, with the weighing, price and bill fields hidden until
            ' a saved permit is called up.
            ResizeFormToShape("No")

            ' Must run before the material query, because that query filters by MaterialGroup.
            WeightBridgeSettings()

            ' StockLocation and MaterialGroup remain empty if WeightBridgeSettings found no
            ' settings row for the company.
            If StockLocation = "" Or MaterialGroup = "" Then
                MsgBox("Please go to Settings >> Weight Bridge Settings and set appropriate parameters", MsgBoxStyle.Information, Text)
                Me.Close()
            End If

            ' The statement order fixes the table indexes used elsewhere: 0 for items, 1 for
            ' customers, 2 for prices. Items with no unit of measure, or marked RemoveFromReport
            ' 'Yes', are left out.
            sSql = " 03select * from StockItems where CompanyCode='" & frmParent.CoyCode & "' " & _
                    "and UnitOfMeasure<>'' and RemoveFromReport<>'Yes' and ItemGroup='" & MaterialGroup & "' order by StockDesc asc; " & _
                    "03select CustomerNo,HomeAddress,OfficeAddress,PrefSizes,CustomerRating from Customers where CompanyCode='" & frmParent.CoyCode & "' " & _
                    "and CurrencyCode='" & frmParent.BaseCurrencyCode & "'; " & _
                    "03select * from WeightBillPrice where CompanyCode='" & frmParent.CoyCode & "'"
            MaterialDs = Nothing
            DBCONN.LoadDataset(sSql, MaterialDs, , "M")
            dsRow = Nothing
            ' The added row has ItemCode "", so setting SelectedValue to "" shows an empty
            ' material instead of the first real item.
            dsRow = MaterialDs.Tables(0).Rows.Add()
            dsRow.Item("ItemCode") = ""
            dsRow.Item("StockDesc") = " "
            MaterialDs.Tables(0).DefaultView.Sort = "StockDesc"
            cmbMaterial.DataSource = MaterialDs.Tables(0)
            cmbMaterial.DisplayMember = "StockDesc"
            cmbMaterial.ValueMember = "ItemCode"


            'clear controls
            cmbCustomer.SelectedValue = ""
            cmbMaterial.SelectedValue = ""
            cmbAllocationGlAccount.SelectedValue = ""
            cmbAllocation.SelectedItem = "No"

            'Code to pick Voucher Numbers
            AutoVoucherNo.NextNumber("WBLastLoadPermNumber", "WBLastLoadPermPrefix", txtLoadingPermitNumber.Text, Prefix)
            ExtVoucherNumber = ""
            ' A voucher number set by the caller is used once and then cleared. ExtVoucherNumber
            ' makes RetrieveData disable the controls, so the record opens for viewing only.
            If VoucherNo <> "" Then
                txtLoadingPermitNumber.Text = VoucherNo
                VoucherNo = ""
                ExtVoucherNumber = "Y"
                RetrieveData()
                Exit Sub
            End If
            ' The audit path reads from TempWeightBill inside RetrieveData, which clears
            ' AudVoucherNumber after using it.
            If frmAuditing.AudVoucherNumber <> "" Then
                txtLoadingPermitNumber.Text = frmAuditing.AudVoucherNumber
                ExtVoucherNumber = "Y"
                RetrieveData()
                Exit Sub
            End If
            'Pic
            frmParent.DBIndex = 1
            DBCONN.Cx()
            frmParent.Conn.Open()
            DBCONN.DBSelect("select CoyPhone,CoyLogo from CoyDetails where CompanyCode='" & frmParent.CoyCode & "'")
            If frmParent.display.Read() = True Then
                PhoneNo = frmParent.display("CoyPhone")
                If frmParent.display("CoyLogo").ToString <> "" Then
                    Image = frmParent.display("CoyLogo")
                    ' Reading the stream back into the same array leaves the logo bytes unchanged.
                    ms = New System.IO.MemoryStream(Image)
                    ms.Read(Image, 0, Convert.ToInt32(ms.Length))
                    ms.Close()
                End If
            End If
            frmParent.Conn.Close()
            'Pic
            txtLoadWeight.Font = New Font("Times New Roman", 32, FontStyle.Bold, GraphicsUnit.Pixel, 4)
            txtNetWeight.Font = New Font("Times New Roman", 32, FontStyle.Bold, GraphicsUnit.Pixel, 4)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the default stock location and material group for the company. If no row exists, both
    ''' fields keep their previous values, which on first load are unset, and Load then rejects
    ''' them.
    ''' </summary>
    Private Sub WeightBridgeSettings()
        frmParent.DBIndex = 1
        DBCONN.Cx()
        frmParent.Conn.Open()
        DBCONN.DBSelect("select * from WeightBridgeSettings where CompanyCode='" & frmParent.CoyCode & "'")
        If frmParent.display.Read = True Then
            StockLocation = frmParent.display("StockLocation")
            MaterialGroup = frmParent.display("MaterialGroup")
        End If
        frmParent.Conn.Close()
    End Sub
    ''' <summary>
    ''' Inserts the whole WeightBill row in table column order through the stock-posting
    ''' transaction, so it commits or rolls back with ManageData. A modification is saved as
    ''' DeleteData followed by this insert. A non-numeric weight or price makes the CInt or CDbl
    ''' throw, and ManageData then rolls everything back.
    ''' </summary>
    Private Sub AddData()
        ' OpDate is restamped here, so the sale postings made after AddData in ManageData carry
        ' this time, not the OPDateTime read by RetrieveData. A deletion never calls AddData and
        ' keeps the retrieved time.
        OpDate = Format(Now, "dd/MMM/yyyy HH:mm:ss")
        DBCONN.DBStockPostTransQuery("insert into WeightBill values('" & frmParent.CoyCode & "','" & frmParent.AcctYear & "', " & _
        "'" & txtLoadingPermitNumber.Text.Replace("'", "''") & "','" & cmbCustomer.SelectedValue & "','" & txtVehicle.Text.Replace("'", "''") & "', " & _
        "'" & cmbMaterial.SelectedValue & "','" & CInt(txtInitialWeight.Text) & "','" & CInt(txtLoadWeight.Text) & "', " & _
        "'" & CInt(txtNetWeight.Text) & "','" & frmParent.BaseCurrencyCode & "','1','" & CDbl(txtUnitPrice.Text) & "', " & _
        "'" & DiscountCalculated & "','" & CDbl(txtNetWeightBill.Text) & "','" & dtpLoadingPermitDate.Text & "', " & _
        "'" & dtpWBDate.Text & "','" & frmParent.UID & "','" & OpDate & "','" & cmbAllocation.SelectedItem & "', " & _
        "'" & cmbAllocationGlAccount.SelectedValue & "')")
    End Sub
    ''' <summary>
    ''' Removes the current year's row for this permit number inside the stock-posting transaction;
    ''' used by both MODIFY and DELETE.
    ''' </summary>
    Private Sub DeleteData()
        DBCONN.DBStockPostTransQuery("delete from WeightBill where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and AcctYear='" & frmParent.AcctYear & "' and LoadingPermitNumber='" & txtLoadingPermitNumber.Text.Replace("'", "''") & "'")
    End Sub
    ''' <summary>
    ''' Sets ErrorInd to "Y" and shows a message at the first rule that fails. ManageData calls it
    ''' only for ADD and MODIFY, so the Else branch applies to modifications, which is where
    ''' weighing and pricing get checked.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        Dim custds As DataSet
        Dim ErrorMsg As String = ""
        Dim sqlstring, res, Bal, Msg As Object
        Dim AllowAmount As Double

        If VarAction = "ADD" Then

            If txtLoadingPermitNumber.Text = "" Then
                MsgBox("Loading Permit Number cannot be blank", MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Exit Sub
            End If

            ' A future date is reset to now and the save is refused, so the user must confirm the
            ' corrected date.
            If dtpLoadingPermitDate.Value > Now Then
                MsgBox("Loading Permit Date cannot be greater than Today", MsgBoxStyle.OkOnly)
                dtpLoadingPermitDate.Value = Now
                ErrorInd = "Y"
                Exit Sub
            End If

            ErrorMsg = ""
            ' GetPeriodNo reports through ErrorMsg and ErrorInd whether the date can be placed in
            ' a period of the current accounting year.
            PostVouchers.GetPeriodNo(frmParent.AcctYear, dtpLoadingPermitDate.Text, "0", ErrorMsg, ErrorInd)
            If ErrorInd = "Y" Then
                MsgBox(ErrorMsg, MsgBoxStyle.Information, Text)
                Exit Sub
            End If

            If cmbCustomer.SelectedValue = "" Then
                MsgBox("Customer must be selected", MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Exit Sub
            End If

            If cmbAllocation.SelectedItem = "" Then
                MsgBox("Allocation must be selected", MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Exit Sub
            End If

            ' A GL account is required only when the material is allocated ("Yes").
            If cmbAllocation.SelectedItem = "Yes" AndAlso cmbAllocationGlAccount.SelectedValue = "" Then
                MsgBox("Allocation GL Account must be selected", MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Exit Sub
            End If

            If txtVehicle.Text = "" Then
                MsgBox("Vehicle not be blank", MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Exit Sub
            End If

            If cmbMaterial.SelectedValue = "" Then
                MsgBox("Material must be selected", MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Exit Sub
            End If

        Else

            ' A zero load weight means the vehicle has not been weighed loaded yet. A non-numeric
            ' value throws here and is caught by ManageData.
            If CInt(txtLoadWeight.Text) = 0 Then
                MsgBox("Please provide the value for Loaded Vehicle", MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Exit Sub
            End If

            If dtpWBDate.Value > Now Then
                MsgBox("Weight Bill Date cannot be greater than Today", MsgBoxStyle.OkOnly)
                dtpWBDate.Value = Now
                ErrorInd = "Y"
                Exit Sub
            End If

            ErrorMsg = ""
            PostVouchers.GetPeriodNo(frmParent.AcctYear, dtpWBDate.Text, "0", ErrorMsg, ErrorInd)
            If ErrorInd = "Y" Then
                MsgBox(ErrorMsg, MsgBoxStyle.Information, Text)
                Exit Sub
            End If

            If CDbl(txtUnitPrice.Text) = 0 Then
                MsgBox("Price for material cannot be equal to zero", MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Exit Sub
            End If

            If frmParent.POSSalesGLAccount = "" Then
                MsgBox("Weight Bridge Sales GL Account cannot be empty", MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Exit Sub
            End If

            If StockLocation = "" Then
                MsgBox("Please go to settings and make sure that default location is set", MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Exit Sub
            End If

            'confirm if Credit balance Could be entered
            frmParent.DBIndex = 3
            sqlstring = " 03Select * from CustomerTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmParent.AcctYear & "' and CustomerNo='" & cmbCustomer.SelectedValue & "'"
            custds = Nothing
            DBCONN.LoadDataset(sqlstring, custds, , "M")
            Bal = 0.0
            AutoVoucherNo.GetCustomerBalance(custds.Tables(0), Format(Now, "yyyy/MM/dd"), cmbCustomer.SelectedValue, Bal)
            ' The bill being modified is already inside Bal, so it is added back. For example, a
            ' credit of 10,000 reduced by an old bill of 2,000 gives Bal −8,000; −2,000 + −8,000 =
            ' −10,000, so the full 10,000 is available for the new bill.
            If VarAction = "MODIFY" Then
                Bal = CDbl(NetWeightBillOld) * -1 + CDbl(Bal)
            End If
            res = ""
            ' Three refusals: the customer owes, the balance is zero, or the credit is smaller
            ' than the bill. For example, Bal −3,000 gives AllowAmount 3,000, and a bill of 3,500
            ' is refused.
            If Bal > 0 Then
                res = "This Customer is owing an amount worth " & Format(Bal, "Standard") & ". Insufficient Fund. Transaction cannot be completed"
            Else
                If Bal = 0 Then
                    res = "This Customer has a zero balance in the account. Insufficient Fund. Transaction cannot be completed"
                Else
                    AllowAmount = Bal * -1
                    If AllowAmount < CDbl(txtNetWeightBill.Text) Then
                        res = "This Customer has a credit balance of " & Format(AllowAmount, "Standard") & " in the account. and the value for this Transaction is " & Format(CDbl(txtNetWeightBill.Text), "Standard") & ". Insufficient Fund. Transaction cannot be completed"
                    End If
                End If
            End If

            If res <> "" Then
                ' With the authorise setting on, the user may let the customer go into debt;
                ' answering No cancels the save.
                If frmParent.WeightBridgeSettingsAuthorise = 1 Then
                    Msg = MsgBox(res & ". Do you wish to authorise this transaction and allow the customer " & _
                    "to enter a debit balance with you ?", MsgBoxStyle.YesNo, Text)
                    If Msg = MsgBoxResult.No Then
                        ErrorInd = "Y"
                        Exit Sub
                    End If
                Else
                    MsgBox(res, MsgBoxStyle.Information, Text)
                    ErrorInd = "Y"
                    Exit Sub
                End If
            Else

            End If

        End If
    End Sub
    Private Sub cmbMaterial_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMaterial.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Fires only on a user choice, not when code sets SelectedValue, so RetrieveData calls
    ''' MaterialSelect itself.
    ''' </summary>
    Private Sub cmbMaterial_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMaterial.SelectionChangeCommitted
        Try
            If cmbMaterial.SelectedValue = "" Then Exit Sub
            MaterialSelect()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try

    End Sub
    ''' <summary>
    ''' Requires a customer because the price row is chosen by CustomerRating. It copies the item's
    ''' unit and bulk factor, sets the price and cost price from table 2, and takes the stock GL
    ''' account from the item group's ExtraInfo1. A failed lookup clears the material and leaves
    ''' StockGLAccount unchanged.
    ''' </summary>
    Private Sub MaterialSelect()
        Dim StkGroup, UnitPrice As Object
        Dim stkground, cmbmaterialgrd As Object
        If cmbCustomer.SelectedValue = "" Then
            MsgBox("Please select customer before selecting material", MsgBoxStyle.Information, Text)
            Exit Sub
        End If
        stkground = Nothing : cmbmaterialgrd = Nothing : StkGroup = ""
        stkground = MaterialDs.Tables(0).Select("ItemCode='" & cmbMaterial.SelectedValue.Replace("'", "''") & "'")
        If stkground.GetUpperBound(0) < 0 Then
            MsgBox("Stock Item not found in the system", MsgBoxStyle.Information, Text)
            cmbMaterial.SelectedValue = ""
            Exit Sub
        End If
        StkGroup = stkground(0)("ItemGroup")
        BulkRetFactor = stkground(0)("BulkRetFactor") : UnitOfMeasure = stkground(0)("UnitOfMeasure")

        ' If no price row matches the item and rating, the price shows as 0.00, and CheckData
        ' refuses a zero price when the bill is saved.
        UnitPrice = 0.0
        cmbmaterialgrd = MaterialDs.Tables(2).Select("ItemCode='" & cmbMaterial.SelectedValue.Replace("'", "''") & "' " & _
        "and CustomerRating='" & CustomerRating & "'")
        If cmbmaterialgrd.GetUpperBound(0) >= 0 Then
            UnitPrice = cmbmaterialgrd(0)("UnitPrice")
            CostPrice = cmbmaterialgrd(0)("CostPrice")
        End If

        ' The "Standard" format adds thousands separators and two decimals; 1500 is shown as
        ' 1,500.00.
        txtUnitPrice.Text = Format(UnitPrice, "Standard")

        'get GL Code according to the extra Info 1 of Item Group Registry
        stkground = frmParent.StocItemGroupDS.Tables(0).Select("EntryCode='" & StkGroup & "'")
        If stkground.GetUpperBound(0) < 0 Then
            MsgBox("GL Code not registered for Item Group Code-> " & StkGroup, MsgBoxStyle.Information, Text)
            cmbMaterial.SelectedValue = ""
            Exit Sub
        End If
        If stkground(0)("ExtraInfo1") = "" Then
            MsgBox("Item Group Code -> " & StkGroup & " has general ledger account that is empty" & _
            ", please go to Entries Definitions to correct it before making this transaction", MsgBoxStyle.Information, Text)
            cmbMaterial.SelectedValue = ""
            Exit Sub
        Else
            ' This is the GLAccount put on the Sales posting row and passed to SalesAllocation in
            ' ManageData.
            StockGLAccount = stkground(0)("ExtraInfo1")
        End If

    End Sub
    ''' <summary>
    ''' Returns the form to a blank, compact, unsaved state with VarAction "". Callers set the mode
    ''' afterwards: RetrieveData sets ADD when the number is unused, and ManageData sets ADD after a
    ''' save.
    ''' </summary>
    Private Sub ClearControls()
        VarAction = ""
        WeightbillAttept = 0
        cmbCustomer.SelectedValue = ""
        txtVehicle.Text = ""
        cmbMaterial.SelectedValue = ""
        cmbAllocation.SelectedItem = "No"
        cmbAllocationGlAccount.SelectedValue = ""
        cmbAllocationGlAccount.Visible = False
        lblAllocationGlAccount.Visible = False
        StockGLAccount = "" : DeleteClicked = "N"
        txtUnitPrice.Text = 0
        txtNetWeightBill.Text = 0
        txtInitialWeight.Text = 0
        txtLoadWeight.Text = 0
        txtNetWeight.Text = 0
        dtpLoadingPermitDate.Value = frmParent.lblSysDate.Text
        dtpWBDate.Value = frmParent.lblSysDate.Text
        ResizeFormToShape("No")
    End Sub
    ''' <summary>
    ''' Resets the snapshot used by ModifyCheck to empty values, zeros and the system date.
    ''' </summary>
    Private Sub ClearOldControls()
        CustomerOld = "" : AllocationOld = "" : AllocationGlAccountOld = ""
        LoadingPermitDateOld = frmParent.lblSysDate.Text : WBDateOld = frmParent.lblSysDate.Text
        VehicleOld = "" : MaterialOld = "" : UnitPriceOld = 0 : NetWeightBillOld = 0 : InitialWeightOld = 0
        LoadWeightOld = 0 : NetWeightOld = 0

    End Sub
    ''' <summary>
    ''' "No" hides the weighing, price and bill fields and shrinks the form to 444×233. Any other
    ''' value shows them and enlarges the form to 664×330.
    ''' </summary>
    Private Sub ResizeFormToShape(ByVal IsVisible)
        If IsVisible = "No" Then
            txtUnitPrice.Visible = False : txtNetWeightBill.Visible = False : txtLoadWeight.Visible = False : txtNetWeight.Visible = False
            dtpWBDate.Visible = False
            lblUnitPrice.Visible = False : lblNetWeightBill.Visible = False : lblLoadWeight.Visible = False : lblNetWeight.Visible = False
            lblWBDate.Visible = False
            Me.Size = New Drawing.Size(444, 233)
        Else
            txtUnitPrice.Visible = True : txtNetWeightBill.Visible = True : txtLoadWeight.Visible = True : txtNetWeight.Visible = True
            dtpWBDate.Visible = True
            lblUnitPrice.Visible = True : lblNetWeightBill.Visible = True : lblLoadWeight.Visible = True : lblNetWeight.Visible = True
            lblWBDate.Visible = True
            Me.Size = New Drawing.Size(664, 330)
        End If
    End Sub
    ''' <summary>
    ''' Recomputes the net weight and the bill. The price applies per 1000 weight units. For
    ''' example, initial 12000 and load 32000 give net 20000; 20000/1000 × 1,500 = 30,000.00.
    ''' </summary>
    Private Sub txtLoadWeight_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoadWeight.LostFocus
        If IsNumeric(txtLoadWeight.Text) = False Then
            MsgBox("Load Weight must be numeric", MsgBoxStyle.Information, Text)
            txtLoadWeight.Text = 0
            Exit Sub
        End If
        If CInt(txtLoadWeight.Text) < 0 Then
            MsgBox("Load Weight must not be less than zero")
            txtLoadWeight.Text = 0
            Exit Sub
        End If
        txtNetWeight.Text = CInt(txtLoadWeight.Text) - CInt(txtInitialWeight.Text)
        txtNetWeightBill.Text = Format((CInt(txtNetWeight.Text) / 1000) * CDbl(txtUnitPrice.Text), "Standard")
    End Sub
    Private Sub txtLoadWeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoadWeight.TextChanged

    End Sub
    ''' <summary>
    ''' Retrieval on leaving the permit box is skipped in view-only mode. Controls are cleared
    ''' first, so an unknown number starts a clean new entry.
    ''' </summary>
    Private Sub txtLoadingPermitNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoadingPermitNumber.LostFocus
        Try
            If ExtVoucherNumber <> "" Then Exit Sub
            If txtLoadingPermitNumber.Text = "" Then Exit Sub
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub txtLoadingPermitNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLoadingPermitNumber.TextChanged

    End Sub
    ''' <summary>
    ''' Loads one permit into the form, normally from WeightBill (DBIndex 3). On the audit path it
    ''' reads from TempWeightBill for the audit year and date. If no row is found, it sets ADD for
    ''' users with the entry right. If a row is found, it needs the enquiry right, and the modify
    ''' right sets DELETE. It also snapshots the values unless the form is view-only.
    ''' </summary>
    Private Sub RetrieveData()
        Dim sSql As Object
        sSql = "select * from WeightBill where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and AcctYear='" & frmParent.AcctYear & "' and LoadingPermitNumber='" & txtLoadingPermitNumber.Text.Replace("'", "''") & "'"
        ' Clearing AudVoucherNumber makes the audit lookup apply to this one retrieval only.
        If frmAuditing.AudVoucherNumber <> "" Then
            frmAuditing.AudVoucherNumber = ""
            frmParent.DBIndex = 1
            sSql = "select * from TempWeightBill where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmAuditing.AudYear & "' and OpDate=" & AutoVoucherNo.ConvertDate(frmAuditing.AudDate) & " " & _
            "and LoadingPermitNumber='" & txtLoadingPermitNumber.Text.Replace("'", "''") & "'"
        Else
            frmParent.DBIndex = 3
        End If

        DBCONN.Cx()
        frmParent.Conn.Open()
        DBCONN.DBSelect(sSql)
        If frmParent.display.HasRows = False Then
            frmParent.Conn.Close()
            If frmParent.WeightBridgeTrGenWeightBillDAT = 1 Then
                VarAction = "ADD"
            End If
            Exit Sub
        Else
            If frmParent.WeightBridgeTrGenWeightBillENQ <> 1 Then
                frmParent.Conn.Close()
                MsgBox("User not authorised to do Weight Bill Enquiry", MsgBoxStyle.Information, Text)
                Exit Sub
            End If
            If frmParent.WeightBridgeTrGenWeightBillMOD = 1 Then
                VarAction = "DELETE"
            End If
            If frmParent.display.Read() = True Then
                ResizeFormToShape("Yes")
                dtpLoadingPermitDate.Value = frmParent.display("LoadingPermitDate")
                dtpWBDate.Value = frmParent.display("WeightBillDate")
                OpDate = Format(frmParent.display("OPDateTime"), "dd/MMM/yyyy HH:mm:ss")
                cmbCustomer.SelectedValue = frmParent.display("CustomerCode")
                txtVehicle.Text = frmParent.display("VehicleCode")
                cmbMaterial.SelectedValue = frmParent.display("MaterialCode")
                txtInitialWeight.Text = frmParent.display("InitialWeight")
                txtLoadWeight.Text = frmParent.display("LoadWeight")
                cmbAllocation.SelectedItem = frmParent.display("CustomerAllocation")

                cmbAllocationGlAccount.SelectedValue = frmParent.display("AllocationGlAccount")

                ' CustomerSelect must run first, because MaterialSelect chooses its price by the
                ' customer's rating. The price MaterialSelect sets is then replaced below by the
                ' stored one.
                CustomerSelect()
                MaterialSelect()

                If cmbAllocation.SelectedItem = "Yes" Then
                    cmbAllocationGlAccount.Visible = True : lblAllocationGlAccount.Visible = True
                    txtUnitPrice.Enabled = True
                Else
                    cmbAllocationGlAccount.Visible = False : lblAllocationGlAccount.Visible = False
                    txtUnitPrice.Enabled = False
                End If
                ' A saved permit that was never weighed. Even without the modify right it goes
                ' into DELETE mode, so Save can turn it into a MODIFY that completes the bill.
                If CInt(txtLoadWeight.Text) = 0 Then
                    WeightbillAttept = 1
                    VarAction = "DELETE"
                End If
                ' Stored net weight, price, discount and bill replace the values recomputed by the
                ' selections above.
                txtNetWeight.Text = frmParent.display("NetWeight")
                txtUnitPrice.Text = Format(frmParent.display("UnitPrice"), "Standard")
                DiscountCalculated = Format(frmParent.display("Discount"), "Standard")
                txtNetWeightBill.Text = Format(frmParent.display("NetWeightBill"), "Standard")
            End If
            frmParent.Conn.Close()
            If ExtVoucherNumber <> "" Then
                DisableControls()
            Else

                ' The snapshot keeps the values as formatted text; ModifyCheck converts both sides
                ' before comparing.
                CustomerOld = cmbCustomer.SelectedValue
                AllocationOld = cmbAllocation.SelectedItem : AllocationGlAccountOld = cmbAllocationGlAccount.SelectedValue
                LoadingPermitDateOld = dtpLoadingPermitDate.Value : WBDateOld = dtpWBDate.Value
                VehicleOld = txtVehicle.Text : MaterialOld = cmbMaterial.SelectedValue
                UnitPriceOld = txtUnitPrice.Text : NetWeightBillOld = txtNetWeightBill.Text : InitialWeightOld = txtInitialWeight.Text
                LoadWeightOld = txtLoadWeight.Text : NetWeightOld = txtNetWeight.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' View-only mode: the number, toolbar and lookup are locked, so a voucher opened from
    ''' elsewhere cannot be changed or replaced.
    ''' </summary>
    Private Sub DisableControls()
        txtLoadingPermitNumber.Enabled = False
        tbrButtons.Enabled = False
        btnLookup.Visible = False
    End Sub

    ''' <summary>
    ''' Needs the enquiry right. After the modal lookup closes, RetrieveData loads whatever number
    ''' is then in the permit box; a blank or unknown number gives no row, and the form stays a new
    ''' entry.
    ''' </summary>
    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            If frmParent.WeightBridgeTrGenWeightBillENQ <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If
            ClearControls()
            txtLoadingPermitNumber.Text = ""
            frmGenerateWeightBillLK.Location = New Drawing.Point(400, 600)
            frmGenerateWeightBillLK.ShowDialog()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub
    ''' <summary>
    ''' Opens GL, Stock, Class and audit connections, each with its own transaction. DBIndex is set
    ''' before each connect call to pick the database. It validates, deletes the old row, checks a
    ''' new number, inserts, posts the sale or allocation and the discount, audits, and then commits
    ''' all four. Any refusal or exception goes through CancelTransactions, so nothing is kept from
    ''' a partial save.
    ''' </summary>
    Private Sub ManageData()
        Dim ErrInd, RetStr, RetVal, QtyDescription, DisplayMsg, Item, Msg As Object
        Dim dsRow1, dsRow2 As DataRow, objtbl As DataTable, stktbl As DataTable
        Try
            frmParent.DBIndex = 2
            DBCONN.GLPostCx()
            frmParent.GLPostConn.Open()
            frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
            DBCONN.DBGLPostTransactions()
            DBCONN.GLSelectCx()
            frmParent.DBIndex = 3
            DBCONN.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBCONN.DBStockPostTransactions()
            DBCONN.StockSelectCx()
            DBCONN.ClassSelectCx()
            frmParent.DBIndex = 1
            DBCONN.ClassCx()
            frmParent.ClassConn.Open()
            frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
            DBCONN.DBClassTransactions()
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()
            ErrInd = ""
            RetStr = ""
            ' The document key handed to DeliveryNote, built as WeightBill=<permit number>=<weight
            ' bill date>.
            RetVal = "WeightBill=" & txtLoadingPermitNumber.Text & "=" & dtpWBDate.Text
            'Validate Entries
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                ErrInd = ""
                CheckData(ErrInd)
                If ErrInd = "Y" Then CancelTransactions() : Exit Sub
            End If

            ' A modification is saved as delete-then-insert. A deletion asks for confirmation
            ' before anything is removed.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                If VarAction = "DELETE" Then
                    Msg = MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Text)
                    If Msg = MsgBoxResult.Cancel Then
                        CancelTransactions() : Exit Sub
                    End If
                End If
                DeleteData()
            End If

            If VarAction = "ADD" Then
                ' Only new permits have their number checked against WeightBill and the
                ' WBLastLoadPermNumber counter.
                AutoVoucherNo.ValidateVoucherNumber("WeightBill", "LoadingPermitNumber", txtLoadingPermitNumber.Text, "WBLastLoadPermNumber", ErrInd, Prefix, "Y", Text, "Weight Bill Generation Program", frmParent.MaxVoucherNo, 3, "No")
                If ErrInd = "Y" Then CancelTransactions() : Exit Sub
            End If

            ' Quantity text for the postings: the net weight divided by 1000, to two places,
            ' followed by the unit. For example, net 20450 gives "20.45" plus the unit.
            QtyDescription = CStr(Math.Round(txtNetWeight.Text / 1000, 2)) & " " & UnitOfMeasure
            'Add, Modify and Delete
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                AddData()
                ' Only a modification builds the one-row Sales and DeliveryNote tables in
                ' InitialisePostings.ds, since saving a new permit posts nothing. Both rows use
                ' the configured stock location.
                If VarAction <> "ADD" Then
                    InitialisePostings.ds = New DataSet : InitialisePostings.ds.Tables.Clear()
                    objtbl = New DataTable("Sales")
                    objtbl.Columns.Add("SN") : objtbl.Columns.Add("StockItem") : objtbl.Columns.Add("ItemLocation")
                    objtbl.Columns.Add("ItemQty") : objtbl.Columns.Add("ItemAmount") : objtbl.Columns.Add("BulkRetFact")
                    objtbl.Columns.Add("GLAccount") : objtbl.Columns.Add("CostPrice") : InitialisePostings.ds.Tables.Add(objtbl)

                    stktbl = New DataTable("DeliveryNote")
                    stktbl.Columns.Add("SN") : stktbl.Columns.Add("StockItem") : stktbl.Columns.Add("ItemLocation")
                    stktbl.Columns.Add("ItemQty") : stktbl.Columns.Add("BulkRetFact") : InitialisePostings.ds.Tables.Add(stktbl)

                    dsRow1 = InitialisePostings.ds.Tables("Sales").Rows.Add() : dsRow2 = InitialisePostings.ds.Tables("DeliveryNote").Rows.Add()

                    dsRow1.Item("SN") = 1 : dsRow1.Item("StockItem") = cmbMaterial.SelectedValue : dsRow1.Item("ItemLocation") = StockLocation
                    dsRow1.Item("ItemQty") = Math.Round((CDbl(txtNetWeight.Text) / 1000), 2)
                    ' The amount uses the rounded quantity; for example, 20.45 × 1,500 =
                    ' 30,675.00. CostPrice on the row is the net weight in thousands times the
                    ' unit cost price.
                    dsRow1.Item("ItemAmount") = Math.Round(dsRow1.Item("ItemQty") * CDbl(txtUnitPrice.Text), 2)
                    dsRow1.Item("GLAccount") = StockGLAccount : dsRow1.Item("CostPrice") = Math.Round(CInt(txtNetWeight.Text) / 1000 * CDbl(CostPrice), 2)
                    dsRow1.Item("BulkRetFact") = BulkRetFactor

                    dsRow2.Item("SN") = 1 : dsRow2.Item("StockItem") = cmbMaterial.SelectedValue : dsRow2.Item("ItemLocation") = StockLocation
                    dsRow2.Item("ItemQty") = Math.Round((CDbl(txtNetWeight.Text) / 1000), 2) : dsRow2.Item("BulkRetFact") = BulkRetFactor
                End If
            End If

            ' Postings run for MODIFY and DELETE only. Allocation "No" posts a sale, a delivery
            ' note and the customer discount. Allocation "Yes" posts an allocation against the
            ' chosen GL account and the stock GL account.
            If VarAction <> "ADD" Then
                If cmbAllocation.SelectedItem = "No" Then
                    InitialisePostings.Sales(VarAction, RetStr, ErrInd, "", txtLoadingPermitNumber.Text, "Weight Bill", CDbl(txtNetWeightBill.Text), dtpWBDate.Text, "Sales of Materials", _
                    frmParent.BaseCurrencyCode, 1, "", "", "Yes", "Registered", cmbCustomer.SelectedValue, frmParent.UID, "", 0, 0.0, 0.0, CDbl(txtNetWeightBill.Text), frmParent.POSSalesGLAccount, _
                    OpDate, QtyDescription, frmParent.ReceivablesAccount, frmParent.CostOfSalesAccount, 0.0, "No", 0.0, "", "", "", 0.0, 0.0, "", "")
                    If ErrInd = "Y" Then
                        MsgBox(RetStr, MsgBoxStyle.Information, Text)
                        CancelTransactions() : Exit Sub
                    End If
                    InitialisePostings.DeliveryNote(VarAction, RetStr, ErrInd, RetVal, dtpWBDate.Text)
                    If ErrInd = "Y" Then
                        MsgBox(RetStr, MsgBoxStyle.Information, Text)
                        CancelTransactions() : Exit Sub
                    End If
                    ' Rewrites the discount inside the same stock-posting transaction, after the
                    ' sale posting has succeeded.
                    RecordDiscount()
                Else
                    InitialisePostings.SalesAllocation(VarAction, RetStr, ErrInd, txtLoadingPermitNumber.Text, "Weight Bill", CDbl(txtNetWeightBill.Text), dtpWBDate.Text, "Allocation of Materials", _
                        frmParent.BaseCurrencyCode, 1, cmbCustomer.SelectedValue, OpDate, QtyDescription, frmParent.ReceivablesAccount, cmbAllocationGlAccount.SelectedValue, StockGLAccount, CostPrice)
                    If ErrInd = "Y" Then
                        MsgBox(RetStr, MsgBoxStyle.Information, Text)
                        CancelTransactions() : Exit Sub
                    End If

                End If
            End If

            ' The first save of an unweighed permit is reported and audited as the creation of a
            ' weight bill. A deletion keeps its DELETE label.
            If DeleteClicked = "N" Then
                If WeightbillAttept = 1 Then
                    VarAction = "ADD"
                End If
            End If

            'Auditing 
            Item = "" : DisplayMsg = ""
            If VarAction = "ADD" Then Item = "Creation of Weight Bill"
            If VarAction = "MODIFY" Then Item = "Modification of Weight Bill"
            If VarAction = "DELETE" Then Item = "Deletion of Weight Bill"

            DisplayMsg = _
            "LP Number=" & txtLoadingPermitNumber.Text & "/Cust No=" & cmbCustomer.SelectedValue & "/Vehicle No=" & txtVehicle.Text & "/Material Code=" & cmbMaterial.SelectedValue & "/" & _
            "Veh Initial Weight=" & txtInitialWeight.Text & "/LP Date=" & dtpLoadingPermitDate.Text & "/LoadWeight=" & txtLoadWeight.Text & "/NetWeight=" & txtNetWeight.Text & _
            "/WeightBillDate=" & dtpWBDate.Text & "/Mat Price=" & txtUnitPrice.Text & "/NetWeightBill=" & txtNetWeightBill.Text & "/Allocation=" & cmbAllocation.SelectedItem

            ' The allocation GL account is added to the audit text only when allocation is "Yes".
            If cmbAllocation.SelectedItem = "Yes" Then
                DisplayMsg = DisplayMsg & "/GLAccount=" & cmbAllocationGlAccount.SelectedValue
            End If

            AutoVoucherNo.AuditTransaction("Weight Bill", Item, DisplayMsg)
            ' The commits run only after every posting and the audit entry have succeeded.
            frmParent.StockTx.Commit() : frmParent.GLTx.Commit() : frmParent.ClassTx.Commit() : frmParent.AudTx.Commit()
            frmParent.GLPostConn.Close() : frmParent.StockPostConn.Close() : frmParent.ClassConn.Close() : frmParent.AudConn.Close()
            ' WeightbillAttept tells a completed weight bill apart from a permit just created.
            If VarAction = "ADD" Then
                If WeightbillAttept = 1 Then
                    MsgBox("Weight Bill with Loading Permit Number-> " & txtLoadingPermitNumber.Text & " Generated Successfully", MsgBoxStyle.Information, Text)
                Else
                    MsgBox("Loading Permit with Loading Permit Number-> " & txtLoadingPermitNumber.Text & " Generated Successfully", MsgBoxStyle.Information, Text)
                End If
            End If
            If VarAction = "MODIFY" Then
                MsgBox("Weight Bill with Loading Permit Number-> " & txtLoadingPermitNumber.Text & " Modified Successfully", MsgBoxStyle.Information, Text)
            End If
            If VarAction = "DELETE" Then
                MsgBox("Weight Bill with Loading Permit Number-> " & txtLoadingPermitNumber.Text & " Deleted Successfully", MsgBoxStyle.Information, Text)
            End If

            ' After any save other than a delete, the print form is reopened for this permit
            ' number.
            If DeleteClicked = "N" Then
                frmWeightBillPrintForm.Close()
                frmWeightBillPrintForm.LoadingPermitNo = txtLoadingPermitNumber.Text
                frmWeightBillPrintForm.Show()
            End If

            ' After a successful save, the form resets to a new entry with the next proposed
            ' permit number.
            ClearControls()

            AutoVoucherNo.NextNumber("WBLastLoadPermNumber", "WBLastLoadPermPrefix", txtLoadingPermitNumber.Text, Prefix)

            VarAction = "ADD"
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Information, Text)
            CancelTransactions()
        End Try
    End Sub

    ''' <summary>
    ''' Rolls back and closes the connections ManageData opened, when it stops before saving.
    ''' </summary>
    Private Sub CancelTransactions()
        Try
            frmParent.GLTx.Rollback() : frmParent.StockTx.Rollback()
            frmParent.ClassTx.Rollback() : frmParent.AudTx.Rollback()
            frmParent.GLPostConn.Close() : frmParent.StockPostConn.Close()
            frmParent.ClassConn.Close() : frmParent.AudConn.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the discount rows for this permit first, so a modification replaces them and a
    ''' deletion leaves none. A row is written only for a positive discount when not deleting. For
    ''' example, 2.5% of a 30,000 bill gives Dscnt 750, stored as 'Not Paid' under the month of the
    ''' weight bill date.
    ''' </summary>
    Private Sub RecordDiscount()
        'delete all entries with the Loading permit Number
        DBCONN.DBStockPostTransQuery("delete from CustomerDiscount where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmParent.AcctYear & "' and LoadingPermitNumber='" & txtLoadingPermitNumber.Text.Replace("'", "''") & "'")

        If CDbl(CustomerDiscount) <= 0 Or VarAction = "DELETE" Then Exit Sub

        Dim Mnth, Dscnt As Object
        Mnth = Format(dtpWBDate.Value, "MMM")
        Dscnt = CustomerDiscount * CDbl(txtNetWeightBill.Text) / 100

        DBCONN.DBStockPostTransQuery("insert into CustomerDiscount values('" & frmParent.CoyCode & "', " & _
        "'" & frmParent.AcctYear & "','" & txtLoadingPermitNumber.Text.Replace("'", "''") & "','" & cmbCustomer.SelectedValue & "', " & _
        "'" & Mnth & "','" & Dscnt & "','Not Paid','" & CDbl(txtNetWeightBill.Text) & "', " & _
        "'" & CustomerDiscount & "','" & dtpWBDate.Text & "')")

    End Sub

    ''' <summary>
    ''' Sets ModInd to "Y" when any field differs from the snapshot, and never sets it back, so
    ''' callers start it at "N". Numbers and dates are compared after conversion, so "30,000.00" and
    ''' "30000" count as equal.
    ''' </summary>
    Private Sub ModifyCheck(ByRef ModInd)
        If Not CDate(dtpLoadingPermitDate.Text) = CDate(LoadingPermitDateOld) Then ModInd = "Y"
        If Not CDate(dtpWBDate.Text) = CDate(WBDateOld) Then ModInd = "Y"
        If cmbCustomer.SelectedValue <> CustomerOld Then ModInd = "Y"
        If txtVehicle.Text <> VehicleOld Then ModInd = "Y"
        If cmbMaterial.SelectedValue <> MaterialOld Then ModInd = "Y"
        If cmbAllocation.SelectedItem <> AllocationOld Then ModInd = "Y"
        If CDbl(txtUnitPrice.Text) <> CDbl(UnitPriceOld) Then ModInd = "Y"
        If CDbl(txtNetWeightBill.Text) <> CDbl(NetWeightBillOld) Then ModInd = "Y"

        If CInt(txtInitialWeight.Text) <> CInt(InitialWeightOld) Then ModInd = "Y"
        If CInt(txtLoadWeight.Text) <> CInt(LoadWeightOld) Then ModInd = "Y"
        If CInt(txtNetWeight.Text) <> CInt(NetWeightOld) Then ModInd = "Y"
        If cmbAllocationGlAccount.SelectedValue <> AllocationGlAccountOld Then ModInd = "Y"

    End Sub
    ''' <summary>
    ''' Commits pending grid edits, then dispatches the button. Save and Delete need a mode other
    ''' than "". Save on a retrieved record becomes MODIFY only if ModifyCheck finds a change.
    ''' Delete needs a retrieved record. Print needs a saved, unchanged record. New clears the form
    ''' and proposes the next number.
    ''' </summary>
    Private Sub tbrButtons_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim ToolbarBtn As ToolBarButton : ToolbarBtn = e.Button : Dim ModInd As Object = "N"
        AutoVoucherNo.CommitGridEdit(Me)
        If ToolbarBtn.Equals(tbrSave) Or ToolbarBtn.Equals(tbrDelete) Then If VarAction = "" Then MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Text) : Exit Sub
        If ToolbarBtn.Equals(tbrSave) Then
            If VarAction = "DELETE" Then
                ModifyCheck(ModInd)
                If ModInd = "Y" Then VarAction = "MODIFY" Else MsgBox("There are no changes made to the record, Save operation cancelled", MsgBoxStyle.Information, Text) : Exit Sub
            End If
            ManageData()
        End If
        If ToolbarBtn.Equals(tbrDelete) Then
            If VarAction <> "DELETE" Then MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Text) : Exit Sub
            DeleteClicked = "Y"
            ManageData()
        End If
        If ToolbarBtn.Equals(tbrPrint) Then

            If VarAction = "ADD" Then
                MsgBox("record not in Database for print, please save record before printing", MsgBoxStyle.Information, Text)
                Exit Sub
            End If
            If VarAction = "DELETE" Then
                ModifyCheck(ModInd)
                If ModInd = "Y" Then MsgBox("Changes made to record, Please save record before printing", MsgBoxStyle.Information, Text) : Exit Sub
            End If
            If VarAction = "MODIFY" Then
                MsgBox("Please save record before printing", MsgBoxStyle.Information, Text)
                Exit Sub
            End If
            frmWeightBillPrintForm.Close()
            frmWeightBillPrintForm.LoadingPermitNo = txtLoadingPermitNumber.Text
            frmWeightBillPrintForm.Show()
        End If
        If ToolbarBtn.Equals(tbrClose) Then Me.Close()
        If ToolbarBtn.Equals(tbrNew) Then
            Try
                ClearControls()
                ' RetrieveData then sets ADD for an unused number, or loads the record if that
                ' number already exists.
                AutoVoucherNo.NextNumber("WBLastLoadPermNumber", "WBLastLoadPermPrefix", txtLoadingPermitNumber.Text, Prefix)
                RetrieveData()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub cmbCustomer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomer.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' The "New" entry opens customer creation. The weight-bridge customer rights are copied onto
    ''' the receivables customer rights first, so AutoAddCodes lets this user add a customer. A
    ''' message returned in NewKeyPress stops the selection.
    ''' </summary>
    Private Sub cmbCustomer_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCustomer.SelectionChangeCommitted
        Dim NewKeyPress As Object

        If cmbCustomer.SelectedValue = "New" Then
            NewKeyPress = ""
            If frmParent.WeightBridgeTrCustCustMgtENQ = 1 Then frmParent.ARPRecCustMgtENQ = 1
            If frmParent.WeightBridgeTrCustCustMgtDAT = 1 Then frmParent.ARPRecCustMgtDAT = 1
            If frmParent.WeightBridgeTrCustCustMgtMOD = 1 Then frmParent.ARPRecCustMgtMOD = 1

            AutoAddCodes.Customers(cmbCustomer, NewKeyPress, frmParent.BaseCurrencyCode)
            If NewKeyPress <> "" Then
                MsgBox(NewKeyPress, MsgBoxStyle.Information, Text)
                Exit Sub
            End If
        End If

        If cmbCustomer.SelectedValue = "" Then Exit Sub
        CustomerSelect()

    End Sub
    ''' <summary>
    ''' Reads the rating and discount percentage from table 1 of MaterialDs. A non-numeric PrefSizes
    ''' gives a zero discount. If no row matches, the values from the previous customer stay.
    ''' </summary>
    Private Sub CustomerSelect()
        Dim custsearch As DataRow()
        custsearch = Nothing
        custsearch = MaterialDs.Tables(1).Select("CustomerNo='" & cmbCustomer.SelectedValue & "'")

        If custsearch.GetUpperBound(0) >= 0 Then
            CustomerRating = custsearch(0)("CustomerRating")
            If Not IsNumeric(custsearch(0)("PrefSizes")) Then
                CustomerDiscount = 0.0
            Else
                CustomerDiscount = custsearch(0)("PrefSizes")
            End If
        End If
    End Sub

    ''' <summary>
    ''' A known vehicle code fills the initial weight from its ExtraInfo1. An unknown code opens the
    ''' vehicle form, and "New" or blank does nothing. Errors here are silently ignored.
    ''' </summary>
    Private Sub txtVehicle_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVehicle.LostFocus
        Dim VehicleSearch
        Try
            If txtVehicle.Text = "" Then Exit Sub
            If txtVehicle.Text = "New" Then Exit Sub
            VehicleSearch = Nothing
            VehicleSearch = frmParent.VehicleDs.Tables(0).Select("EntryCode='" & txtVehicle.Text & "'")
            If VehicleSearch.GetUpperBound(0) >= 0 Then
                txtInitialWeight.Text = VehicleSearch(0).Item("ExtraInfo1")
            Else
                frmVehicle.ShowDialog()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtVehicle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVehicle.TextChanged

    End Sub

    Private Sub cmbAllocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAllocation.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The unit price can be edited only when the material is allocated, and the GL account picker
    ''' is shown only then.
    ''' </summary>
    Private Sub cmbAllocation_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAllocation.SelectionChangeCommitted
        If cmbAllocation.SelectedItem = "Yes" Then
            cmbAllocationGlAccount.Visible = True : lblAllocationGlAccount.Visible = True
            txtUnitPrice.Enabled = True
        Else
            cmbAllocationGlAccount.Visible = False : lblAllocationGlAccount.Visible = False
            Me.txtUnitPrice.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A non-numeric price is reset to 0; otherwise the bill is recomputed as net weight/1000 ×
    ''' price.
    ''' </summary>
    Private Sub txtUnitPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnitPrice.LostFocus
        If IsNumeric(txtUnitPrice.Text) = False Then MsgBox("Unit Price must be numeric", MsgBoxStyle.Information, Text) : txtUnitPrice.Text = 0 : Exit Sub
        txtNetWeightBill.Text = Format((CInt(txtNetWeight.Text) / 1000) * CDbl(txtUnitPrice.Text), "Standard")
    End Sub
    Private Sub txtUnitPrice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUnitPrice.TextChanged

    End Sub

    ''' <summary>
    ''' The initial weight must be a positive number. The net weight and bill are recomputed only
    ''' when the load weight or price lose focus.
    ''' </summary>
    Private Sub txtInitialWeight_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInitialWeight.LostFocus
        If IsNumeric(txtInitialWeight.Text) = False Then
            MsgBox("Initial Weight must be numeric", MsgBoxStyle.Information, Text)
            txtInitialWeight.Text = 0
            Exit Sub
        End If
        If CInt(txtInitialWeight.Text) <= 0 Then
            MsgBox("Initial Weight must not be less than or equal to zero", MsgBoxStyle.Information, Text)
            txtInitialWeight.Text = 0
            Exit Sub
        End If
    End Sub

    Private Sub txtInitialWeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInitialWeight.TextChanged

    End Sub
End Class
