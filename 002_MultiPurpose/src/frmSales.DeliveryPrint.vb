' Serves the sales form in three ways: the lookup button reloads a chosen sale, DeliverItems turns
' the grid's stock lines into a delivery note inside one stock-posting transaction, and PrintData
' builds a report dataset from the form and shows frmSalesPrint. DeliverItems and PrintData both
' walk dgvSales up to Rows.Count - 2, which leaves out the grid's last row. Both also read the
' same unit, alternate-unit and bulk-factor cells. Before either method opens a connection or
' loads data, it sets frmParent.DBIndex to 3. DeliverItems reports failure through its ByRef
' ErrorInd argument, set to "Y".
Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Locks the sales number box and the toolbar and hides the lookup button, so the record on
    ''' screen can't be switched from here.
    ''' </summary>
    Private Sub DisableControls()
        txtSalesNumber.Enabled = False
        tbrButtons.Enabled = False
        btnLookup.Visible = False
    End Sub
    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            ' Only a user whose ARPRecTrSalesENQ value equals 1 may look up sales; any other value
            ' stops here before the form is touched.
            If Not frmParent.ARPRecTrSalesENQ = 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If
            ' The form is cleared before the modal lookup opens, and RetrieveData runs after the
            ' dialog closes, whatever was chosen there.
            ClearControls()
            txtSalesNumber.Text = ""
            frmSalesLK.Location = New Point(400, 600)
            frmSalesLK.ShowDialog()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' ErrorInd is ByRef: it is set to "Y" here when a row lacks stock, and it is also handed to
    ''' InitialisePostings.DeliveryNote, after which a "Y" stops the posting.
    ''' </summary>
    Private Sub DeliverItems(ByRef ErrorInd, ByVal CustomerValue)
        frmParent.DBIndex = 3
        StockPostCx()
        ' The connection is opened and the transaction begun before any item is added, so the
        ' Commit or Rollback below ends this transaction.
        frmParent.StockPostConn.Open()
        frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
        DBStockPostTransactions()
        ' Loads every stock movement for the current company and accounting year once, and
        ' GetStockBalance reads each row's balance from this table.
        Dim strSelect As Object = " 03Select * from StockTransactions where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' " & _
        "and AcctYear='" & Replace(frmParent.AcctYear, "'", "''") & "'"
        Dim ds As DataSet = Nothing
        LoadDataset(strSelect, ds, "", "M")
        ' Joins type, number and date with "=", e.g. TransType "Invoice" and number "S15" give
        ' "Invoice=S15=" followed by the date picker's text.
        Dim Description As Object = TransType & "=" & txtSalesNumber.Text & "=" & dtpDate.Text
        Dim n As Object = 0
        ' Rows.Count - 2 leaves out the grid's last row. A row whose location is empty and
        ' read-only is skipped, and every other row is added and stock-checked.
        For i = 0 To dgvSales.Rows.Count - 2
            If dgvSales.Rows(i).Cells("clmLocation").Value = "" And dgvSales.Rows(i).Cells("clmLocation").ReadOnly Then
            Else
                ' Quantity is counted in the smallest unit: unit count times bulk factor plus the
                ' alternate-unit count, e.g. 3 units at factor 12 plus 5 gives 41.
                Dim Qty As Integer = (CInt(dgvSales.Rows(i).Cells("clmUnitQty").Value) * CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value)) + CInt(dgvSales.Rows(i).Cells("clmAltUnitQty").Value)
                frmDeliveryNote.AddTransactionItems(Description, dgvSales.Rows(i).Cells("clmSN").Value, dgvSales.Rows(i).Cells("clmStockItem").Value, _
                dgvSales.Rows(i).Cells("clmLocation").Value, TransType, txtSalesNumber.Text, Qty, _
                dgvSales.Rows(i).Cells("clmBulkRetFact").Value, "")
                'CHECK STOCK BALANCE
                Dim StockBal As Object = 0

                ' The balance is taken as of today's date, not the transaction date, for this
                ' row's location and item.
                AutoVoucherNo.GetStockBalance(ds.Tables(0), Format(Now, "yyyy/MM/dd"), dgvSales.Rows(i).Cells("clmLocation").Value, dgvSales.Rows(i).Cells("clmStockItem").Value, StockBal)
                ' The first row short of stock ends the method at once with ErrorInd set to "Y",
                ' so later rows are not checked.
                If StockBal < Qty Then
                    MsgBox("There is no enough Stock Balance to carry on with the Delivery of the Stock. Please note that this " & TransType & " has been created, you can either deliver the items manually by going to Delivery Note Program or delete this " & TransType, MsgBoxStyle.Information, Me.Text)
                    ErrorInd = "Y"
                    Exit Sub
                End If
                ' n counts the rows that passed the check, and it decides below between posting
                ' and rolling back.
                n = n + 1
            End If
        Next
        If n > 0 Then
            frmDeliveryNote.AddTransactions(Description, CustomerValue, TransType, txtSalesNumber.Text, dtpDate.Text, txtDescription.Text.Replace("'", "''"), frmParent.UID, frmParent.UID, "")

            ' InitialisePostings.ds is replaced with a dataset holding one DeliveryNote table. The
            ' table is rebuilt from the same grid rows, using the same skip rule and quantity
            ' formula as the loop above.
            InitialisePostings.ds = New DataSet
            InitialisePostings.ds.Tables.Clear()
            Dim DelData As DataTable = New DataTable("DeliveryNote")

            DelData.Columns.Add("SN")
            DelData.Columns.Add("StockItem")
            DelData.Columns.Add("ItemLocation")
            DelData.Columns.Add("ItemQty")
            DelData.Columns.Add("BulkRetFact")

            InitialisePostings.ds.Tables.Add(DelData)
            Dim row As DataRow

            For i = 0 To dgvSales.Rows.Count - 2
                If dgvSales.Rows(i).Cells("clmLocation").Value = "" And dgvSales.Rows(i).Cells("clmLocation").ReadOnly Then
                Else

                    row = InitialisePostings.ds.Tables("DeliveryNote").Rows.Add()
                    row("SN") = dgvSales.Rows(i).Cells("clmSN").Value
                    row("StockItem") = dgvSales.Rows(i).Cells("clmStockItem").Value
                    row("ItemLocation") = dgvSales.Rows(i).Cells("clmLocation").Value
                    row("ItemQty") = (CInt(dgvSales.Rows(i).Cells("clmUnitQty").Value) * CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value)) + CInt(dgvSales.Rows(i).Cells("clmAltUnitQty").Value)
                    row("BulkRetFact") = CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value)
                End If
            Next

            Dim ErrDescrip = ""
            ' VarAction, the description and the date go in, and ErrDescrip and ErrorInd come
            ' back. A "Y" shows the message and returns before the commit.
            InitialisePostings.DeliveryNote(VarAction, ErrDescrip, ErrorInd, Description, dtpDate.Text)

            If ErrorInd = "Y" Then
                MsgBox(ErrDescrip, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ' The commit is reached only after every row passed the stock check and the posting
            ' returned no "Y", and the print offer comes after it.
            frmParent.StockTx.Commit()
            frmParent.StockPostConn.Close()

            Dim Response = MsgBox(TransType & " with " & TransType & " Number-> " & txtSalesNumber.Text & " Delivered Successfully---Do you want to print Delivery Note", MsgBoxStyle.YesNo, Me.Text)
            If Response = MsgBoxResult.Yes Then
                frmDeliveryNote.PrintDeliveryItems()
            End If
        Else
            ' When no row qualified, nothing is posted and the transaction is rolled back.
            frmParent.StockTx.Rollback()
            frmParent.StockPostConn.Close()
        End If

    End Sub
    ''' <summary>
    ''' Fills a new GLDataset with one SalesHead row and one Sales row per grid line, then reopens
    ''' the print form. Any exception is shown in a message box and nothing is shown for printing.
    ''' </summary>
    Private Sub PrintData()
        Try
            Dim ds1 As DataSet = Nothing
            Dim RowItem() As DataRow = Nothing
            Dim strselect As Object
            Dim Words, Address, Phone, StockUnit, AltStockUnit, UnitQty, AltUnitQty, ScreenPrintQty, ScrPrintVar

            frmParent.DBIndex = 3
            ' One command string carries two queries split by a semicolon, and the code below
            ' reads stock items from Tables(0) and company details from Tables(1).
            strselect = " 03select ItemCode,StockDesc,UnitOfMeasure,AltUnitOfMeasure from " & _
                        "StockItems where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "'; " & _
            "01select * from CoyDetails where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "'"

            LoadDataset(strselect, ds1, "", "M")

            Words = ""
            ' Words is filled by reference with the total in words for the selected currency. A
            ' non-numeric total makes CDbl throw, which lands in the Catch.
            NumberToWords.Convert(CDbl(txtTotalSalesValue.Text), Words, cmbCurrency.SelectedValue)

            '====== ds set 
            ds = New GLDataset
            dr = ds.Tables("SalesHead").Rows.Add()
            dr("CoyName") = frmParent.CoyName
            dr("CoyName2") = "For " & frmParent.CoyName
            dr("VoucherNumber") = txtSalesNumber.Text
            dr("AmountInWords") = Words
            dr("ReceivingMode") = CmbReceivingMode.Text
            dr("CustomerType") = cmbCustomerType.SelectedItem
            ' A registered customer's name comes from the combo box, and any other customer's name
            ' comes from the free-text box.
            If cmbCustomerType.SelectedItem = "Registered" Then
                dr("CustomerName") = cmbCustomer.Text
            Else
                dr("CustomerName") = txtCustomer.Text
            End If
            ' A blank address or phone prints as "N/A". With no company row, both fields stay
            ' unset.
            If ds1.Tables(1).Rows.Count > 0 Then
                Dim DrCoy As DataRow = ds1.Tables(1).Rows(0)

                Address = DrCoy("CoyAddress")
                Phone = DrCoy("CoyPhone")

                If Address = "" Then Address = "N/A"
                If Phone = "" Then Phone = "N/A"

                dr("CoyAddress") = "Address:      " & Address
                dr("CoyPhone") = "Phone:          " & Phone
            End If

            ' An invoice reads the selected customer's home address from Customers, and other
            ' types use the typed address. If no customer row is read, CustomerAddress stays
            ' unset.
            If TransType = "Invoice" Then
                frmParent.DBIndex = 3
                Cx()
                frmParent.Conn.Open()
                DBSelect("select HomeAddress from Customers where " & _
                     "CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' and CustomerNo='" & Replace(cmbCustomer.SelectedValue, "'", "''") & "'")
                If frmParent.display.Read = True Then
                    dr("CustomerAddress") = frmParent.display("HomeAddress")
                End If
                frmParent.Conn.Close()
            Else
                dr("CustomerAddress") = txtCustAddress.Text
            End If

            dr("SalesDescription") = txtDescription.Text
            dr("SalesMan") = cmbSalesMan.Text
            dr("TransDate") = dtpDate.Text
            dr("TotalReceived") = CDbl(txtTotalSalesValue.Text)
            dr("BankCashLabel") = lblBankCash.Text
            dr("BankCash") = CmbBankCash.Text
            If txtChequeNumber.Text <> "" Then
                dr("ChequeNumberLabel") = lblChequeNumber.Text
                dr("ChequeNumber") = txtChequeNumber.Text
            End If

            For i = 0 To dgvSales.Rows.Count - 2
                dr = ds.Tables("Sales").Rows.Add()
                StockUnit = "" : AltStockUnit = ""

                ' Finds the item in the preloaded list. Appending "" turns a null cell into text,
                ' and quotes are doubled for the filter. An unknown code prints the raw code with
                ' no units.
                RowItem = ds1.Tables(0).Select("ItemCode='" & Replace(dgvSales.Rows(i).Cells("clmStockItem").Value & "", "'", "''") & "'")
                If RowItem.GetUpperBound(0) < 0 Then
                    dr("Description") = dgvSales.Rows(i).Cells("clmStockItem").Value
                Else
                    dr("Description") = RowItem(0)("StockDesc")
                    StockUnit = RowItem(0)("UnitOfMeasure")
                    AltStockUnit = RowItem(0)("AltUnitOfMeasure")
                End If

                dr("SerialNumber") = dgvSales.Rows(i).Cells("clmSN").Value
                ' The printed unit cost is the sum of the unit and alternate-unit sell prices.
                dr("UnitCost") = CDbl(dgvSales.Rows(i).Cells("clmUnitSellPrice").Value) + CDbl(dgvSales.Rows(i).Cells("clmAltUnitSellPrice").Value)
                dr("Amount") = CDbl(dgvSales.Rows(i).Cells("clmTotal").Value)
                UnitQty = dgvSales.Rows(i).Cells("clmUnitQty").Value
                AltUnitQty = dgvSales.Rows(i).Cells("clmAltUnitQty").Value
                ' Both quantities print with their units, e.g. 3 and 5 with units A and B give "3
                ' A, 5 B". With only an alternate count the text starts with a space, " 5 B", and
                ' with both zero it stays empty.
                ScreenPrintQty = "" : ScrPrintVar = " "
                If UnitQty > 0 Then ScreenPrintQty = UnitQty & " " & StockUnit
                If ScreenPrintQty <> "" Then ScrPrintVar = ", "
                If AltUnitQty > 0 Then ScreenPrintQty = ScreenPrintQty & ScrPrintVar & AltUnitQty & " " & AltStockUnit
                dr("ScreenQty") = ScreenPrintQty
            Next
            '================ Discount
            If CDbl(txtDiscount.Text) > 0 Then
                ' A positive discount adds a blank spacer row and then a Discount row carrying the
                ' discount as its amount.
                dr = ds.Tables("Sales").Rows.Add()
                dr("Description") = ""
                dr = ds.Tables("Sales").Rows.Add()
                dr("Description") = "Discount"
                dr("Amount") = CDbl(txtDiscount.Text)
            End If
            ' The print form is closed before Show, so it is shown again and not left over from an
            ' earlier print.
            frmSalesPrint.Close()
            frmSalesPrint.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
End Class
