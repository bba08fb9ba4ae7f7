Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toolbar: Save adds, or modifies a called-up record that has changed; Delete needs a
    ''' called-up record; New clears the screen onto the next number.
    ''' </summary>
    Private Sub tbrButtons_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        ' Every toolbar action runs inside this Try, so an exception from saving, printing or
        ' renumbering is shown as a message box and the form stays open.
        Try
            Dim ClickedItem As ToolBarButton = e.Button
            Dim ModifyFlag As Object = "N"
            If ClickedItem.Equals(tbrSave) Or ClickedItem.Equals(tbrDelete) Then
                ' RetrieveData sets VarAction to ADD or DELETE only when the user holds the
                ' matching right, so an empty VarAction is taken here to mean no permission for
                ' Save or Delete.
                If VarAction = "" Then
                    MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            End If
            If ClickedItem.Equals(tbrSave) Then
                ' EndEdit commits a cell still being edited, so ModifyCheck and ManageData read
                ' the value the user last typed rather than the one held before.
                dgvSales.EndEdit()
                ' DELETE marks a called-up record. Saving one is a modify, allowed only when
                ' ModifyCheck finds a change; ModifyFlag starts at "N" because ModifyCheck only
                ' ever sets "Y".
                If VarAction = "DELETE" Then
                    ModifyCheck(ModifyFlag)
                    If ModifyFlag = "Y" Then
                        VarAction = "MODIFY"
                    Else
                        MsgBox("There are no changes made to the record, Save operation cancelled", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    End If
                End If
                ManageData()
            End If
            If ClickedItem.Equals(tbrDelete) Then
                ' Only RetrieveData puts VarAction at DELETE, so this refuses a delete on a blank
                ' screen or on a number that is not yet stored.
                If VarAction <> "DELETE" Then
                    MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                ManageData()
            End If
            If ClickedItem.Equals(tbrPrint) Then PrintData()
            If ClickedItem.Equals(tbrClose) Then Me.Close()
            If ClickedItem.Equals(tbrNew) Then
                ' The invoice and sales sequences are kept apart by their last-number and prefix
                ' settings. RetrieveData then loads the number now in txtSalesNumber, and an
                ' unused number leaves the screen ready for adding when the user holds the
                ' data-entry right.
                ClearControls()
                If TransType = "Invoice" Then
                    AutoVoucherNo.NextNumber("LastInvoiceNumber", "InvoicePrefix", txtSalesNumber.Text, Prefix)
                Else
                    AutoVoucherNo.NextNumber("LastSalesNumber", "SalesPrefix", txtSalesNumber.Text, Prefix)
                End If
                RetrieveData()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The customer the voucher is for: the registered customer's code, or for a regular
    ''' (walk-in) sale the name typed.
    ''' </summary>
    Private Function CustomerValue() As Object
        ' Invoices always take the customer code from the combo. A sale whose customer type is
        ' anything but "Registered", including no selection, uses the typed name. The & "" turns a
        ' Nothing selection into an empty string.
        If TransType = "Sales" And cmbCustomerType.SelectedItem & "" <> "Registered" Then Return txtCustomer.Text
        Return cmbCustomer.SelectedValue & ""
    End Function

    ''' <summary>
    ''' Saves the current action (ADD, MODIFY or DELETE) with its postings and audit entry, then
    ''' delivers the stock when SalesStockDeliver is "Yes". An invoice waiting for authorisation
    ''' (AuthInvoices = 1) goes to Invoices2 and posts when frmAuthorisationTrans approves it.
    ''' </summary>
    Private Sub ManageData()
        Dim ErrorInd As Object = ""
        Dim Msg As Object = ""
        ' General-ledger postings happen only with the GL module on and PostSales not set to "No",
        ' so an empty PostSales still posts.
        Dim PostGL As Boolean = frmParent.ModuleGL = 1 And frmParent.PostSales & "" <> "No"
        ' Only a new invoice under authorisation is held back from posting. A modify or delete of
        ' an invoice posts at once.
        Dim Pending As Boolean = TransType = "Invoice" And VarAction = "ADD" And frmParent.AuthInvoices = 1
        Try
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                ' CheckData validates the screen and fills SalesGLAccount, which the postings
                ' below read. A delete skips it because only its confirmation matters.
                CheckData(ErrorInd)
                If ErrorInd = "Y" Then Exit Sub
            End If
            If VarAction = "DELETE" Then
                If MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Cancel Then Exit Sub
            End If

            ' Four transactions are opened in the order stock, GL, class and audit, with DBIndex
            ' set before each group of DBCONN calls. The GL pair is opened only when PostGL is
            ' true, which is why its commit and close below are guarded by the same flag.
            frmParent.DBIndex = 3
            DBCONN.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBCONN.DBStockPostTransactions()
            DBCONN.StockSelectCx()
            DBCONN.ClassSelectCx()
            If PostGL Then
                frmParent.DBIndex = 2
                DBCONN.GLPostCx()
                frmParent.GLPostConn.Open()
                frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
                DBCONN.DBGLPostTransactions()
                DBCONN.GLSelectCx()
            End If
            frmParent.DBIndex = 1
            DBCONN.ClassCx()
            frmParent.ClassConn.Open()
            frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
            DBCONN.DBClassTransactions()
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()

            If VarAction = "ADD" Then
                If TransType = "Invoice" Then
                    ' For a new voucher the number is checked against the Invoices or Sales table
                    ' before anything is written. A "Y" from the check undoes every transaction
                    ' already opened.
                    AutoVoucherNo.ValidateVoucherNumber("Invoices", "VoucherNumber", txtSalesNumber.Text, "LastInvoiceNumber", ErrorInd, Prefix, "Y", Me.Text, "Invoice Generation", frmParent.MaxVoucherNo, 3, "No")
                Else
                    AutoVoucherNo.ValidateVoucherNumber("Sales", "VoucherNumber", txtSalesNumber.Text, "LastSalesNumber", ErrorInd, Prefix, "Y", Me.Text, "Sales Generation", frmParent.MaxVoucherNo, 3, "No")
                End If
                If ErrorInd = "Y" Then
                    RollbackOpen()
                    Exit Sub
                End If
            End If

            ' A modify is done as a delete of the stored rows followed by a fresh add, so
            ' DeleteData must run before AddData.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then DeleteData()
            If VarAction = "ADD" Or VarAction = "MODIFY" Then AddData(CustomerValue())

            If Not Pending Then
                ' A new DataSet is built on every save, so no lines are left over from an earlier
                ' one. For a delete the Sales table stays empty and only the header values passed
                ' below describe the voucher.
                InitialisePostings.ds = New DataSet
                Dim dt As DataTable = New DataTable("Sales")
                For Each Column As String In New String() {"SN", "StockItem", "ItemLocation", "ItemQty", "ItemAmount", "BulkRetFact", "GLAccount", "CostPrice", "ItemDiscount"}
                    dt.Columns.Add(Column)
                Next
                InitialisePostings.ds.Tables.Add(dt)
                If VarAction <> "DELETE" Then
                    ' The last grid row is left out, matching ModifyCheck, where Rows.Count - 1 is
                    ' taken as the number of items.
                    For i = 0 To dgvSales.Rows.Count - 2
                        Dim row As DataRow = dt.Rows.Add()
                        row("SN") = dgvSales.Rows(i).Cells("clmSN").Value
                        row("StockItem") = dgvSales.Rows(i).Cells("clmStockItem").Value
                        row("ItemLocation") = dgvSales.Rows(i).Cells("clmLocation").Value
                        ' The quantity is stored in alternate units: 3 whole units with
                        ' BulkRetFact 12 plus 5 loose ones gives 3 * 12 + 5 = 41. RetrieveData
                        ' splits it back with 41 \ 12 = 3 and 41 Mod 12 = 5.
                        row("ItemQty") = (CInt(dgvSales.Rows(i).Cells("clmUnitQty").Value) * CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value)) + CInt(dgvSales.Rows(i).Cells("clmAltUnitQty").Value)
                        row("ItemAmount") = CDbl(dgvSales.Rows(i).Cells("clmTotal").Value)
                        row("BulkRetFact") = CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value)
                        row("GLAccount") = dgvSales.Rows(i).Cells("clmGLAccount").Value
                        row("CostPrice") = 0
                        row("ItemDiscount") = 0
                    Next
                End If
                ' Invoices are always posted as Registered. A sale passes the type chosen on
                ' screen.
                Dim CustomerType As Object = "Registered"
                If TransType = "Sales" Then CustomerType = cmbCustomerType.SelectedItem & ""
                Dim BankCashGL As Object = ""
                Dim Receivables As Object = frmParent.ReceivablesAccount
                ' CheckData leaves in SalesGLAccount the receiving account's GL code for a sale and
                ' the receivables account for an invoice.
                If TransType = "Sales" Then BankCashGL = SalesGLAccount & "" Else Receivables = SalesGLAccount & ""
                ' For a sale Receivables is still the default account here. For an invoice an
                ' empty SalesGLAccount falls back to it, so the receivables argument is never
                ' empty unless the default itself is.
                If Receivables & "" = "" Then Receivables = frmParent.ReceivablesAccount
                ' Commas are removed before Val because Val stops at the first character it cannot
                ' read: "1,250.00" would give 1, whereas "1250.00" gives 1250.
                InitialisePostings.Sales(VarAction, Msg, ErrorInd, txtChequeNumber.Text, txtSalesNumber.Text, TransType, Val(Replace(txtTotalSalesValue.Text, ",", "")), _
                    dtpDate.Text, txtDescription.Text, cmbCurrency.SelectedValue & "", Val(Replace(txtExchangeRate.Text, ",", "")), CmbReceivingMode.SelectedValue & "", _
                    CmbBankCash.SelectedValue & "", IIf(PostGL, "Yes", "No"), CustomerType, CustomerValue(), frmParent.UID, cmbSalesMan.SelectedValue & "", _
                    Val(Replace(txtDiscount.Text, ",", "")), Val(Replace(txtVAT.Text, ",", "")), Val(Replace(txtCommission.Text, ",", "")), Val(Replace(txtTotalItems.Text, ",", "")), _
                    "", OpDate, "", Receivables, frmParent.CostOfSalesAccount, 0.0, "No", 0.0, "", BankCashGL, "", Val(Replace(txtTotalSalesValue.Text, ",", "")), 0.0, _
                    txtChequeNumber.Text, "")
                ' A posting failure reports its message and rolls back all four transactions,
                ' including the rows already deleted or added above.
                If ErrorInd = "Y" Then
                    MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
                    RollbackOpen()
                    Exit Sub
                End If
            End If

            Dim OperationDone As Object = ""
            ' The audit text names the action and transaction type, for example "Modified Existing
            ' Invoice".
            If VarAction = "ADD" Then OperationDone = "Created New " & TransType
            If VarAction = "MODIFY" Then OperationDone = "Modified Existing " & TransType
            If VarAction = "DELETE" Then OperationDone = "Deleted Existing " & TransType
            Dim Details As Object = TransType & " No=" & txtSalesNumber.Text & "/Currency=" & cmbCurrency.SelectedValue & "/ExchangeRate=" & txtExchangeRate.Text & _
                "/CustomerType=" & cmbCustomerType.SelectedItem & "/Customer=" & CustomerValue() & "/Trans Date=" & dtpDate.Text & "/Description=" & txtDescription.Text & _
                "/SalesMan=" & cmbSalesMan.SelectedValue & "/ReceivingMode=" & CmbReceivingMode.SelectedValue & "/ReceivingBankCash=" & CmbBankCash.SelectedValue & _
                "/Discount=" & txtDiscount.Text & "/VAT=" & txtVAT.Text & "/Commission=" & txtCommission.Text & "/TotalValue=" & txtTotalSalesValue.Text
            ' The grid lines are appended for every action, so a delete also records the items
            ' that were on screen.
            For i = 0 To dgvSales.Rows.Count - 2
                Details = Details & "/---Items Created--- StockItemCode=" & dgvSales.Rows(i).Cells("clmStockItem").Value & "/Location=" & dgvSales.Rows(i).Cells("clmLocation").Value & _
                          "/Qty=" & dgvSales.Rows(i).Cells("clmQty").Value & "/Price=" & dgvSales.Rows(i).Cells("clmPrice").Value & "/Total=" & dgvSales.Rows(i).Cells("clmTotal").Value
            Next
            AutoVoucherNo.AuditTransaction(TransType, OperationDone, Details)

            ' Commits follow the same order in which the transactions were opened, and each
            ' connection is closed only after every commit has gone through.
            frmParent.StockTx.Commit()
            If PostGL Then frmParent.GLTx.Commit()
            frmParent.ClassTx.Commit()
            frmParent.AudTx.Commit()
            frmParent.StockPostConn.Close()
            If PostGL Then frmParent.GLPostConn.Close()
            frmParent.ClassConn.Close()
            frmParent.AudConn.Close()

            If VarAction = "ADD" Then MsgBox(TransType & " with " & TransType & " Number-> " & txtSalesNumber.Text & " Added Successfully", MsgBoxStyle.Information, Me.Text)
            If VarAction = "MODIFY" Then MsgBox(TransType & " with " & TransType & " Number-> " & txtSalesNumber.Text & " Modified Successfully", MsgBoxStyle.Information, Me.Text)
            If VarAction = "DELETE" Then MsgBox(TransType & " with " & TransType & " Number-> " & txtSalesNumber.Text & " Deleted Successfully", MsgBoxStyle.Information, Me.Text)

            ' Delivery follows only a new voucher that has been posted and only when
            ' SalesStockDeliver is exactly "Yes". A pending invoice gets none here.
            If VarAction = "ADD" And Not Pending And frmParent.SalesStockDeliver & "" = "Yes" Then
                ' The delivery runs in a transaction of its own; when it stops, the saved voucher
                ' stays and only the delivery is undone.
                Dim DeliveryError As Object = ""
                Try
                    DeliverItems(DeliveryError, CustomerValue())
                Catch ex1 As Exception
                    ' Any exception from DeliverItems is turned into DeliveryError "Y", so it is
                    ' handled like a reported failure and does not reach the outer Catch.
                    MsgBox(ex1.Message, MsgBoxStyle.Information, Me.Text)
                    DeliveryError = "Y"
                End Try
                If DeliveryError = "Y" Then
                    Try
                        frmParent.StockTx.Rollback()
                        frmParent.StockPostConn.Close()
                    Catch ex2 As Exception
                    End Try
                End If
            End If

            ' The screen is reloaded after a successful save. RetrieveData returns at once when
            ' txtSalesNumber is empty.
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' Any exception before the commits undoes whatever transactions were opened, so no
            ' partial voucher is left behind.
            RollbackOpen()
        End Try
    End Sub

    ''' <summary>
    ''' A new invoice waits in Invoices2 while invoices need authorisation (AuthInvoices = 1);
    ''' frmAuthorisationTrans.AuthoriseInvoice moves it to Invoices and posts it.
    ''' </summary>
    Private Function InvoiceTable() As String
        ' This test matches the Pending flag in ManageData apart from its TransType check.
        If VarAction = "ADD" And frmParent.AuthInvoices = 1 Then Return "Invoices2"
        Return "Invoices"
    End Function

    ''' <summary>
    ''' Sets ModInd to "Y" when a header field or an item line differs from what RetrieveData
    ''' loaded.
    ''' </summary>
    Private Sub ModifyCheck(ByRef ModInd)
        ' Each check can only raise ModInd to "Y", so the caller must start it at some other
        ' value.
        If txtDescription.Text <> DescriptionOld Then ModInd = "Y"
        If dtpDate.Text <> DateOld Then ModInd = "Y"
        If cmbCurrency.SelectedValue & "" <> CurrencyOld & "" Then ModInd = "Y"
        ' The rate is compared as a number, so "1,000.00" on screen equals a stored "1000".
        If Val(Replace(txtExchangeRate.Text, ",", "")) <> Val(Replace(ExchangeRateOld & "", ",", "")) Then ModInd = "Y"
        If txtCustomer.Text <> CustomerOldtxt & "" Then ModInd = "Y"
        If cmbCustomer.SelectedValue & "" <> CustomerOldcmb & "" Then ModInd = "Y"
        If CmbReceivingMode.SelectedValue & "" <> ReceivingModeOld & "" Then ModInd = "Y"
        If CmbBankCash.SelectedValue & "" <> BankCashOld & "" Then ModInd = "Y"
        If txtChequeNumber.Text <> ChequeNumberOld & "" Then ModInd = "Y"
        If cmbSalesMan.SelectedValue & "" <> SalesManOld & "" Then ModInd = "Y"
        If cmbCustomerType.SelectedItem & "" <> CustomerTypeOld & "" Then ModInd = "Y"
        If txtCustAddress.Text <> CustAddressOld & "" Then ModInd = "Y"
        ' TotalSalesValueOld was kept as a number by RetrieveData, so only the screen side needs
        ' its commas removed.
        If Val(Replace(txtTotalSalesValue.Text, ",", "")) <> Val(TotalSalesValueOld & "") Then ModInd = "Y"
        If Val(Replace(txtDiscount.Text, ",", "")) <> Val(DiscountOld & "") Then ModInd = "Y"
        If Val(Replace(txtVAT.Text, ",", "")) <> Val(VATOld & "") Then ModInd = "Y"
        If Val(Replace(txtCommission.Text, ",", "")) <> Val(CommissionOld & "") Then ModInd = "Y"
        ' A different number of lines counts as a change straight away, and the line-by-line loop
        ' is skipped. That keeps the indexes below within the stored lists.
        If dgvSales.Rows.Count - 1 <> ArrStockItem.Count Then
            ModInd = "Y"
            Exit Sub
        End If
        For i = 0 To dgvSales.Rows.Count - 2
            ' Lines are compared by position, so swapping two lines counts as a change even when
            ' the set of items is the same.
            If dgvSales.Rows(i).Cells("clmStockItem").Value & "" <> ArrStockItem(i) & "" Then ModInd = "Y"
            If dgvSales.Rows(i).Cells("clmLocation").Value & "" <> ArrLocation(i) & "" Then ModInd = "Y"
            If Val(dgvSales.Rows(i).Cells("clmUnitQty").Value & "") <> Val(ArrUnitQty(i) & "") Then ModInd = "Y"
            If Val(dgvSales.Rows(i).Cells("clmAltUnitQty").Value & "") <> Val(ArrAltUnitQty(i) & "") Then ModInd = "Y"
            If Val(dgvSales.Rows(i).Cells("clmUnitSellPrice").Value & "") <> Val(ArrUnitPrice(i) & "") Then ModInd = "Y"
            If Val(dgvSales.Rows(i).Cells("clmAltUnitSellPrice").Value & "") <> Val(ArrAltUnitPrice(i) & "") Then ModInd = "Y"
        Next
    End Sub

    ''' <summary>
    ''' Loads the sale or invoice in txtSalesNumber (SerialNo 0 is the header, the rest are the
    ''' items). With none stored the screen is for adding (ARPRecTr*DAT); a stored one needs the
    ''' enquiry right, and the modify right leaves it ready to delete or change.
    ''' </summary>
    Private Sub RetrieveData()
        ' Sales is the default. An invoice switches the table and the three permission flags
        ' together.
        Dim TableName As String = "Sales", DAT As Object = frmParent.ARPRecTrSalesDAT
        Dim ENQ As Object = frmParent.ARPRecTrSalesENQ, MODI As Object = frmParent.ARPRecTrSalesMOD
        If TransType = "Invoice" Then
            TableName = "Invoices" : DAT = frmParent.ARPRecTrInvoicesDAT
            ENQ = frmParent.ARPRecTrInvoicesENQ : MODI = frmParent.ARPRecTrInvoicesMOD
        End If
        ' With no number there is nothing to load, and VarAction is left as it was.
        If txtSalesNumber.Text = "" Then Exit Sub
        Dim Conn As Object = NewConnection(3)
        Conn.Open()
        ' The three values are passed as parameters. Only the table name is concatenated, and it
        ' is one of the two fixed names above.
        Dim Rows As DataTable = ParamTable(Conn, "select * from " & TableName & " where CompanyCode=? and AcctYear=? and VoucherNumber=? order by SerialNo", _
                                           frmParent.CoyCode & "", frmParent.AcctYear & "", txtSalesNumber.Text)
        Conn.Close()
        ' An unknown number opens the screen for adding, but only with the data-entry right.
        ' Without it VarAction is not changed.
        If Rows.Rows.Count = 0 Then
            If DAT = 1 Then VarAction = "ADD"
            Exit Sub
        End If
        If ENQ <> 1 Then
            MsgBox("User not authorised to do " & TransType & " Enquiry", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' Without the modify right VarAction is not set to DELETE here, so the record can only be
        ' viewed.
        If MODI = 1 Then VarAction = "DELETE"
        dgvSales.Rows.Clear()
        For Each Row As DataRow In Rows.Rows
            If Val(Row("SerialNo") & "") = 0 Then
                ' The currency is set before LoadList is called, and the exchange rate is shown
                ' after it.
                cmbCurrency.SelectedValue = Row("CurrencyCode") & ""
                LoadList()
                txtExchangeRate.Text = Format(Val(Row("ExchangeRate") & ""), "Standard")
                ' A value that is not a date leaves the date picker as it was.
                If IsDate(Row("TransDate")) Then dtpDate.Value = CDate(Row("TransDate"))
                txtDescription.Text = Row("ItemDesc") & ""
                cmbSalesMan.SelectedValue = Row("SalesMan") & ""
                txtDiscount.Text = Format(Val(Row("Discount") & ""), "Standard")
                txtVAT.Text = Format(Val(Row("VAT") & ""), "Standard")
                txtCommission.Text = Format(Val(Row("Commission") & ""), "Standard")
                Authorise = Row("Authorise") & ""
                If TransType = "Invoice" Then
                    cmbCustomer.SelectedValue = Row("CustomerCode") & ""
                    txtTotalSalesValue.Text = Format(Val(Row("TotalInvoiceAmount") & ""), "Standard")
                Else
                    cmbCustomerType.SelectedItem = Row("CustomerType") & ""
                    If Row("CustomerType") & "" = "Registered" Then
                        cmbCustomer.SelectedValue = Row("CustomerCode") & ""
                    Else
                        ' For a walk-in sale the CustomerCode column holds the typed name, which
                        ' is the value CustomerValue saves.
                        txtCustomer.Text = Row("CustomerCode") & ""
                    End If
                    txtCustAddress.Text = Row("CustAddress") & ""
                    txtTotalSalesValue.Text = Format(Val(Row("TotalAmountReceived") & ""), "Standard")
                    ' The receiving fields are loaded only while the combo is visible. The mode is
                    ' set first and the bank list reloaded before the bank code is selected.
                    If CmbReceivingMode.Visible Then
                        CmbReceivingMode.SelectedValue = Row("ReceivingMode") & ""
                        LoadReceivingBankComboBox()
                        CmbBankCash.SelectedValue = Row("ReceivingCode") & ""
                        txtChequeNumber.Text = Row("ChequeNumber") & ""
                    End If
                End If
            Else
                Dim ItemCode As Object = Row("StockItem") & ""
                Dim BulkRetFact As Integer = CInt(Val(Row("BulkRetFact") & ""))
                ' A factor of zero or below is raised to 1, so the division and Mod below cannot
                ' fail. With a factor of 1 every unit counts as whole.
                If BulkRetFact <= 0 Then BulkRetFact = 1
                Dim ItemQty As Integer = CInt(Val(Row("ItemQty") & ""))
                Dim UnitOfMeasure As Object = "", AltUnitOfMeasure As Object = ""
                ' Single quotes are doubled so the code cannot break the filter: A'1 becomes
                ' 'A''1'.
                Dim Items() As DataRow = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & Replace(ItemCode, "'", "''") & "'")
                If Items.GetUpperBound(0) >= 0 Then
                    UnitOfMeasure = Items(0)("UnitOfMeasure") & ""
                    AltUnitOfMeasure = Items(0)("AltUnitOfMeasure") & ""
                End If
                ' ItemQty is kept in alternate units: whole units times BulkRetFact plus the loose
                ' ones.
                Dim UnitQty As Integer = ItemQty \ BulkRetFact
                Dim AltUnitQty As Integer = ItemQty Mod BulkRetFact
                Dim UnitPrice As Double = Val(Row("UnitPrice") & ""), AltUnitPrice As Double = Val(Row("AltUnitPrice") & "")
                Dim ScreenPrice As String = Format(UnitPrice, "Standard")
                ' The alternate price is shown only when there are loose units, as "10.00 / 1.00".
                If AltUnitQty > 0 Then ScreenPrice = ScreenPrice & " / " & Format(AltUnitPrice, "Standard")
                ' The values are given by position, so their order must follow the grid's column
                ' order.
                Dim n As Integer = dgvSales.Rows.Add(Row("SerialNo"), ItemCode, Row("SalesLocations") & "", _
                    frmChooseItemQty.QtyText(UnitQty, AltUnitQty, UnitOfMeasure, AltUnitOfMeasure), ScreenPrice, _
                    Format(Val(Row("ItemAmount") & ""), "Standard"), BulkRetFact, UnitQty, AltUnitQty, UnitPrice, AltUnitPrice, "")
                If Row("SalesLocations") & "" = "" Then dgvSales.Rows(n).Cells("clmLocation").ReadOnly = True
                ' These lists hold the lines as loaded, and ModifyCheck compares against them by
                ' index.
                ArrStockItem.Add(ItemCode)
                ArrLocation.Add(Row("SalesLocations") & "")
                ArrScreenQty.Add(dgvSales.Rows(n).Cells("clmQty").Value)
                ArrScreenPrice.Add(ScreenPrice)
                ArrItemAmount.Add(Val(Row("ItemAmount") & ""))
                ArrBulkRetFact.Add(BulkRetFact)
                ArrUnitQty.Add(UnitQty)
                ArrAltUnitQty.Add(AltUnitQty)
                ArrUnitPrice.Add(UnitPrice)
                ArrAltUnitPrice.Add(AltUnitPrice)
            End If
        Next
        ' Item totals are worked out before the percentages, which read txtTotalItems and
        ' txtLessDiscount. For example, discount 20 on items 200 gives 10.00%, and VAT 27 on 180
        ' less discount gives 15.00%.
        CalculateItemTotal()
        ' The percentages are not stored; they follow from the amounts.
        If Val(Replace(txtTotalItems.Text, ",", "")) <> 0 Then txtDiscountPer.Text = Format(Val(Replace(txtDiscount.Text, ",", "")) * 100 / Val(Replace(txtTotalItems.Text, ",", "")), "Standard")
        ' A zero base leaves the VAT and commission percentages as they were, so no division by
        ' zero occurs.
        If Val(Replace(txtLessDiscount.Text, ",", "")) <> 0 Then
            txtVATPer.Text = Format(Val(Replace(txtVAT.Text, ",", "")) * 100 / Val(Replace(txtLessDiscount.Text, ",", "")), "Standard")
            txtCommissionPer.Text = Format(Val(Replace(txtCommission.Text, ",", "")) * 100 / Val(Replace(txtLessDiscount.Text, ",", "")), "Standard")
        End If
        CalculateNetValue()

        ' The snapshot is taken after the values are formatted for display, so an untouched screen
        ' gives no change in ModifyCheck.
        DescriptionOld = txtDescription.Text
        DateOld = dtpDate.Text
        CurrencyOld = cmbCurrency.SelectedValue
        ExchangeRateOld = txtExchangeRate.Text
        CustomerOldtxt = txtCustomer.Text
        CustomerOldcmb = cmbCustomer.SelectedValue & ""
        ReceivingModeOld = CmbReceivingMode.SelectedValue & ""
        BankCashOld = CmbBankCash.SelectedValue & ""
        ChequeNumberOld = txtChequeNumber.Text
        SalesManOld = cmbSalesMan.SelectedValue & ""
        CustomerTypeOld = cmbCustomerType.SelectedItem & ""
        CustAddressOld = txtCustAddress.Text
        TotalSalesValueOld = Val(Replace(txtTotalSalesValue.Text, ",", ""))
        DiscountPerOld = txtDiscountPer.Text
        DiscountOld = Val(Replace(txtDiscount.Text, ",", ""))
        VATPerOld = txtVATPer.Text
        VATOld = Val(Replace(txtVAT.Text, ",", ""))
        CommissionPerOld = txtCommissionPer.Text
        CommissionOld = Val(Replace(txtCommission.Text, ",", ""))

        ' Opened from another module on a given voucher, the screen is view-only.
        If ExtVoucherNumber <> "" Then DisableControls()
    End Sub

    Private Sub CmbBankCash_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBankCash.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' The receiving account must be of the voucher's currency; another one is refused at once.
    ''' </summary>
    Private Sub CmbBankCash_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBankCash.SelectionChangeCommitted
        Try
            ' An empty selection is not checked, which also lets the clearing at the end of this
            ' handler pass.
            If CmbBankCash.SelectedValue & "" = "" Then Exit Sub
            ' An account qualifies only when its ExtraInfo2 matches the voucher's currency code.
            ' Both values have their quotes doubled for the filter.
            Dim Found() As DataRow = frmParent.PaymentReceiptAccountDS.Tables(0).Select("EntryCode='" & Replace(CmbBankCash.SelectedValue & "", "'", "''") & "' " & _
                                                                                     "and ExtraInfo2='" & Replace(cmbCurrency.SelectedValue & "", "'", "''") & "'")
            If Found.GetUpperBound(0) < 0 Then
                MsgBox("Receiving Account-> " & CmbBankCash.Text & " is not in the currency selected", MsgBoxStyle.Information, Me.Text)
                CmbBankCash.SelectedValue = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub cmbCustomer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomer.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' "New" adds a customer in the voucher's currency (AutoAddCodes.Customers) and selects it.
    ''' </summary>
    Private Sub cmbCustomer_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCustomer.SelectionChangeCommitted
        Try
            If cmbCustomer.SelectedValue & "" <> "New" Then Exit Sub
            Dim AddCode As Object = ""
            ' The new customer is created in the currency now chosen. A non-empty AddCode comes
            ' back as a message to show.
            AutoAddCodes.Customers(cmbCustomer, AddCode, cmbCurrency.SelectedValue)
            If AddCode <> "" Then MsgBox(AddCode, MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub cmbSalesMan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSalesMan.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' "New" adds a sales man entry (needs ARPStEntDefDAT) and selects it.
    ''' </summary>
    Private Sub cmbSalesMan_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSalesMan.SelectionChangeCommitted
        Try
            If cmbSalesMan.SelectedValue & "" <> "New" Then Exit Sub
            ' Choosing "New" without the right resets the selection, so "New" is never left as the
            ' sales man.
            If frmParent.ARPStEntDefDAT <> 1 Then
                MsgBox("User not authorised to do Data Entry", MsgBoxStyle.Information, Me.Text)
                cmbSalesMan.SelectedValue = ""
                Exit Sub
            End If
            ' The returned value is cleared before the add, so a value left over from an earlier
            ' call cannot be selected.
            frmParent.ComboBoxReturnedValue = ""
            LoadDataSets.SalesMan("Add")
            ' The combo is rebound to the reloaded data set so the added entry appears before it
            ' is selected.
            cmbSalesMan.DataSource = frmParent.SalesManDs.Tables(0)
            cmbSalesMan.DisplayMember = "Description"
            cmbSalesMan.ValueMember = "EntryCode"
            cmbSalesMan.SelectedValue = frmParent.ComboBoxReturnedValue & ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Commission is a percentage of the sales less discount; it does not change the net value.
    ''' For example, 2% of 180 gives 3.60.
    ''' </summary>
    Private Sub txtCommissionPer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCommissionPer.LostFocus
        If Not IsNumeric(txtCommissionPer.Text) Then
            MsgBox("Commission Percentage must be numeric", MsgBoxStyle.Information, Me.Text)
            ' A bad entry is reset to 0, but the commission amount keeps its previous value.
            txtCommissionPer.Text = 0
            Exit Sub
        End If
        If CDbl(txtCommissionPer.Text) < 0 Then
            MsgBox("Commission Percentage must not be less than zero", MsgBoxStyle.Information, Me.Text)
            txtCommissionPer.Text = 0
            Exit Sub
        End If
        ' Only the commission amount changes here. The net value is not recalculated.
        txtCommission.Text = Format(CDbl(txtCommissionPer.Text) * CDbl(txtLessDiscount.Text) / 100, "Standard")
    End Sub

    Private Sub txtCommissionPer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCommissionPer.TextChanged
    End Sub

    Private Sub txtCommission_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCommission.LostFocus
        If Not IsNumeric(txtCommission.Text) Then
            MsgBox("Commission must be numeric", MsgBoxStyle.Information, Me.Text)
            txtCommission.Text = 0
            Exit Sub
        End If
        If CDbl(txtCommission.Text) < 0 Then
            MsgBox("Commission must not be less than zero", MsgBoxStyle.Information, Me.Text)
            txtCommission.Text = 0
            Exit Sub
        ElseIf CDbl(txtCommission.Text) > CDbl(txtLessDiscount.Text) Then
            MsgBox("Commission cannot be greater than Sales Less Discount", MsgBoxStyle.Information, Me.Text)
            txtCommission.Text = 0
            Exit Sub
        End If
        ' The percentage is derived back from the amount, so 3.60 on 180 gives 2.00. A zero base
        ' leaves the percentage as it was.
        If CDbl(txtLessDiscount.Text) <> 0 Then txtCommissionPer.Text = Format(CDbl(txtCommission.Text) * 100 / CDbl(txtLessDiscount.Text), "Standard")
        ' The amount is reformatted so that "3.6" shows as "3.60".
        txtCommission.Text = Format(CDbl(txtCommission.Text), "Standard")
    End Sub

    Private Sub txtCommission_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCommission.TextChanged
    End Sub

End Class
