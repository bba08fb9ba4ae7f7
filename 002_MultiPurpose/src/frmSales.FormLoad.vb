' Runs the sales and invoice entry form: on load it checks that a base currency is set, works out
' VarAction from TransType and the matching permission flag, and binds the header combos and the
' grid's stock item and location columns to lists held on frmParent. It then picks the layout and
' the numbering keys for TransType, and opens an existing voucher if VoucherNo was filled in
' beforehand. In the grid, each editing combo is wired to a commit handler. Choosing "New" adds a
' code through AutoAddCodes and rebinds to the refreshed list, and choosing a Merchandise item
' opens frmChooseItemQty, whose results fill the quantity, price and total cells. Changing the
' currency reloads the customer list and resets the exchange rate, and the rate box checks its
' value when it loses focus.
Imports System.Data
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

    Private Sub frmSales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' An empty base currency code means the user is told where to set it and the form is
            ' closed.
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("No Base Currency Selected, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
            End If
            formProperties(Me)
            Me.DoubleBuffered = True
            ButtonImages("LookUp", btnLookup)
            tbrButtons.ImageList = frmParent.ImageList1

            ' VarAction is set to "ADD" only when TransType matches and its own flag
            ' (ARPRecTrSalesDAT or ARPRecTrInvoicesDAT) equals 1. In every other case it stays "".
            VarAction = ""
            If TransType = "Sales" And frmParent.ARPRecTrSalesDAT = 1 Then
                VarAction = "ADD"
            End If
            If TransType = "Invoice" And frmParent.ARPRecTrInvoicesDAT = 1 Then
                VarAction = "ADD"
            End If


            dtpDate.Format = DateTimePickerFormat.Custom
            ' The picker uses the application-wide date format, and its value is taken from the
            ' system date label's text.
            dtpDate.CustomFormat = frmParent.Dateformat
            dtpDate.Value = frmParent.lblSysDate.Text

            Dim ModStatus As Boolean = AutoVoucherNo.DisableTransDate("Sales")
            ' Whether the transaction date can be edited comes straight from the Boolean that
            ' DisableTransDate returns for "Sales".
            dtpDate.Enabled = ModStatus

            Dim SQL = " 01select * from Entries where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' " & _
                "and EntryType='Currency' order by Description"
            Dim dT As DataSet
            dT = Nothing
            ' dT is handed to LoadDataset and is then read through its first table as the currency
            ' list, so the currency combo depends on that call filling it.
            LoadDataset(SQL, dT, "", "M")

            ' These calls refresh frmParent.StockItemDs, StockLocationDs and SalesManDs, which the
            ' column and combo bindings below read.
            LoadDataSets.StockItem("Load", "Y", "", "No")
            LoadDataSets.StockLocation("Load", "Y")
            LoadDataSets.SalesMan("Load")

            ' PageLoad is "Y" only while the data sources and first selections are set, and it is
            ' cleared once they are done.
            PageLoad = "Y"
            ''Load  Datagridview ComboBoxes
            clmStockItem.DataSource = frmParent.StockItemDs.Tables(0)
            clmStockItem.DisplayMember = "StockDesc"
            clmStockItem.ValueMember = "ItemCode"

            clmLocation.DataSource = frmParent.StockLocationDs.Tables(0)
            clmLocation.DisplayMember = "Description"
            clmLocation.ValueMember = "EntryCode"

            '' Load Sales Page ComboBoxes
            cmbCurrency.DataSource = dT.Tables(0)
            cmbCurrency.DisplayMember = "Description"
            cmbCurrency.ValueMember = "EntryCode"

            cmbSalesMan.DataSource = frmParent.SalesManDs.Tables(0)
            cmbSalesMan.DisplayMember = "Description"
            cmbSalesMan.ValueMember = "EntryCode"

            ' LoadReceivingModes runs first so that PaymentReceiptModeDS is filled before the
            ' receiving-mode combo is bound to it.
            frmARPMenu.LoadReceivingModes()
            CmbReceivingMode.DataSource = frmParent.PaymentReceiptModeDS.Tables(0)
            CmbReceivingMode.DisplayMember = "Description"
            CmbReceivingMode.ValueMember = "EntryCode"

            '''' Page Value Initialisation

            cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode
            ' Setting an empty value leaves no salesman and no receiving mode selected, so the
            ' user must pick them.
            cmbSalesMan.SelectedValue = ""
            CmbReceivingMode.SelectedValue = ""

            PageLoad = ""

            ' LoadList runs after the currency has been set to the base currency, so the customer
            ' list is filtered by that currency. The next line then replaces its plain "1" rate
            ' with the formatted "1.00".
            LoadList()
            txtExchangeRate.Text = Format(1, "Standard")

            If TransType = "Sales" Then
                ' For sales, the bank and receiving-mode controls are hidden only when ModuleGL is
                ' not 1. Invoices below always hide them.
                If frmParent.ModuleGL <> 1 Then
                    BankInvisiblePosition()
                End If
                ' Sales and invoices draw their next number from separate counter and prefix keys
                ' (LastSalesNumber/SalesPrefix here, LastInvoiceNumber/InvoicePrefix for
                ' invoices).
                AutoVoucherNo.NextNumber("LastSalesNumber", "SalesPrefix", txtSalesNumber.Text, Prefix)
            End If

            If TransType = "Invoice" Then
                ' An invoice takes only a registered customer from the combo. The customer-type
                ' choice, free-text name and address are hidden, and the remaining controls move
                ' up into the gap.
                lblSalesNumber.Text = "Invoice Number"
                cmbCustomer.Visible = True
                lblCustomer.Visible = True

                lblCustomerType.Visible = False
                cmbCustomerType.Visible = False
                txtCustomer.Visible = False
                txtCustAddress.Visible = False
                lblCustAddress.Visible = False
                cmbCustomer.Location = New Point(128, 97)
                lblCustomer.Location = New Point(5, 100)
                txtTotalSalesValue.Location = New Point(128, 122)
                lblTotalSalesValue.Location = New Point(5, 127)
                BankInvisiblePosition()
                AutoVoucherNo.NextNumber("LastInvoiceNumber", "InvoicePrefix", txtSalesNumber.Text, Prefix)
            End If

            ExtVoucherNumber = ""   ' Voucher No Passed from Other Module
            ' VoucherNo is used once: it is copied into the number box and cleared so that a later
            ' open starts blank. ExtVoucherNumber is then marked "Y" before RetrieveData loads
            ' that voucher.
            If VoucherNo <> "" Then
                txtSalesNumber.Text = VoucherNo
                VoucherNo = ""
                ExtVoucherNumber = "Y"
                RetrieveData()
            End If

        Catch ex As Exception
            ' Any exception during loading is shown as a message and then passed over, so the form
            ' stays open with whatever was set up before the failure.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Hides the receiving-mode and bank/cash controls and moves the date, salesman and description
    ''' controls into the space they leave.
    ''' </summary>
    Private Sub BankInvisiblePosition()
        CmbReceivingMode.Visible = False
        lblReceivingMode.Visible = False
        CmbBankCash.Visible = False
        lblBankCash.Visible = False
        dtpDate.Location = New Point(514, 50)
        lblDate.Location = New Point(414, 55)
        cmbSalesMan.Location = New Point(514, 77)
        lblSalesMan.Location = New Point(414, 84)
        txtDescription.Location = New Point(514, 101)
        lblDescription.Location = New Point(414, 107)
    End Sub


    ''' <summary>
    ''' Resets the exchange rate (1 for the base currency, otherwise 0 so a rate must be entered)
    ''' and rebuilds the customer list for the selected currency.
    ''' </summary>
    Private Sub LoadList()
        If cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode Then
            txtExchangeRate.Text = 1
        Else
            txtExchangeRate.Text = 0
        End If
        ' The combo is unbound before Customers refreshes frmParent.CustomerDs and is then bound
        ' again to the new first table, with no customer selected.
        cmbCustomer.DataSource = Nothing
        LoadDataSets.Customers(cmbCurrency.SelectedValue, "Load")
        cmbCustomer.DataSource = frmParent.CustomerDs.Tables(0)
        cmbCustomer.DisplayMember = "CustName"
        cmbCustomer.ValueMember = "CustomerNo"
        cmbCustomer.SelectedValue = ""
    End Sub

    Private Sub cmbCustomerType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomerType.SelectedIndexChanged
        ' "Registered" shows the customer combo and clears and hides the address. Any other choice
        ' shows the free-text name and address instead. The customer label stays visible in both
        ' cases.
        If cmbCustomerType.SelectedItem = "Registered" Then
            txtCustomer.Visible = False
            cmbCustomer.Visible = True
            lblCustomer.Visible = True
            txtCustAddress.Visible = False
            lblCustAddress.Visible = False
            txtCustAddress.Text = ""
        Else
            txtCustomer.Visible = True
            cmbCustomer.Visible = False
            lblCustomer.Visible = True
            txtCustAddress.Visible = True
            lblCustAddress.Visible = True
        End If
    End Sub

    Private Sub cmbCustomerType_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCustomerType.SelectionChangeCommitted

    End Sub

    Private Sub dgvSales_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSales.CellContentClick

    End Sub


    Private Sub dgvSales_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvSales.DataError
        ' Only the not-in-list combo error is handled here: the missing value is added to an
        ' unbound column's items so the row can still show it (a bound column's items cannot be
        ' changed, so there the error is only passed over). Every other data error is reported to
        ' the user.
        If e.Exception.Message = "DataGridViewComboBoxCell value is not valid." Then
            Dim value As Object = dgvSales.Rows(e.RowIndex).Cells(e.ColumnIndex).Value

            If Not DirectCast(dgvSales.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Contains(value) Then
                If DirectCast(dgvSales.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).DataSource Is Nothing Then DirectCast(dgvSales.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Add(value)
                e.ThrowException = False
            End If

        Else
            MsgBox(e.Exception.Message, MsgBoxStyle.Information, "Data Input Error")
        End If
    End Sub


    Private Sub dgvSales_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvSales.EditingControlShowing
        ' Columns are matched by position: index 1 is the stock item column and index 2 is the
        ' location column, and each gets its own commit handler.
        If (dgvSales.CurrentCell.ColumnIndex) = 1 Then
            Dim cbo As ComboBox = TryCast(e.Control, ComboBox)
            If (cbo IsNot Nothing) Then
                ' Each edit wires the commit handler to the editing combo shown (Mono shows a new one per
                ' cell); removing it first keeps a reused combo from stacking a second handler.
                RemoveHandler cbo.SelectionChangeCommitted, AddressOf clmStockItem_SelectionChangeCommitted
                AddHandler cbo.SelectionChangeCommitted, New EventHandler(AddressOf clmStockItem_SelectionChangeCommitted)
            End If

        End If
        If (dgvSales.CurrentCell.ColumnIndex) = 2 Then
            Dim cbo As ComboBox = TryCast(e.Control, ComboBox)
            If (cbo IsNot Nothing) Then
                RemoveHandler cbo.SelectionChangeCommitted, AddressOf clmLocation_SelectionChangeCommitted

                AddHandler cbo.SelectionChangeCommitted, New EventHandler(AddressOf clmLocation_SelectionChangeCommitted)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Handles a committed choice in the stock item editing combo and fills the row from the chosen
    ''' item.
    ''' </summary>
    Private Sub clmStockItem_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)
        '''''  TAKE NOTE: THIS SECTION DONE LIKE THIS BECAUSE WE ARE EMBEDDING STOCK ITEM COMBO BOX IN DATA GRID
        ''' THIS HELPS US TO DYNAMICALLY ADD ITEMS TO THE COMBO BOX FROM THIS ROUTINE.
        '''''''''
        If (Me.dgvSales.CurrentCell.ColumnIndex = 1) Then
            Dim cbo As ComboBox = TryCast(sender, ComboBox)
            If cbo Is Nothing Then
                Return
            End If

            If cbo.SelectedValue <> "" Then
                ' "New" is a marker value rather than an item code. A non-empty RetVar from
                ' AutoAddCodes is an error message, shown before the handler stops. Otherwise the
                ' column and the editing combo are rebound to the refreshed list, and the code in
                ' ComboBoxReturnedValue is selected. An empty selection after that ends the
                ' handler.
                If cbo.SelectedValue = "New" Then            ' Add New Record
                    Dim RetVar = ""
                    AutoAddCodes.StockItem(cbo, RetVar, "Grid", "")
                    If RetVar <> "" Then
                        MsgBox(RetVar, MsgBoxStyle.Information, Me.Text)
                        Return
                    Else
                        clmStockItem.DataSource = frmParent.StockItemDs.Tables(0)
                        clmStockItem.DisplayMember = "StockDesc"
                        clmStockItem.ValueMember = "ItemCode"
                        cbo.DataSource = frmParent.StockItemDs.Tables(0)
                        cbo.SelectedValue = frmParent.ComboBoxReturnedValue
                        If cbo.SelectedValue = "" Then
                            Return
                        End If
                    End If
                End If
                ' Mono keeps a row begun on the new row new until its edit ends, and drops what is written
                ' to it: the edit is ended so the quantity and price below go to the row made.
                If dgvSales.CurrentRow.IsNewRow Then dgvSales.EndEdit() : dgvSales.CurrentCell = dgvSales.Rows(dgvSales.NewRowIndex - 1).Cells(1)
                Dim ItemType, StockDesc, UnitOfMeasure, AltUnitOfMeasure, BulkRetFact
                Dim UnitPrice, AltUnitPrice
                ItemType = "" : UnitOfMeasure = "" : AltUnitOfMeasure = "" : StockDesc = ""
                ' These defaults are kept when no stock row matches, so ItemType stays "" and
                ' neither dialog opens.
                BulkRetFact = 1
                UnitPrice = 0 : AltUnitPrice = 0

                Dim updrows As DataRow()
                updrows = Nothing


                ' The first row whose ItemCode equals the selected value supplies the item's type,
                ' units, bulk factor and prices.
                updrows = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & cbo.SelectedValue & "'")

                If updrows.GetUpperBound(0) >= 0 Then
                    ItemType = updrows(0)("ItemType")
                    UnitOfMeasure = updrows(0)("UnitOfMeasure")
                    AltUnitOfMeasure = updrows(0)("AltUnitOfMeasure")
                    StockDesc = updrows(0)("StockDesc")
                    BulkRetFact = updrows(0)("BulkRetFactor")
                    UnitPrice = updrows(0)("UnitPrice")
                    AltUnitPrice = updrows(0)("AltUnitPrice")

                End If

                If ItemType = "Merchandise" Then
                    frmChooseItemQty.txtStockDesc.Text = StockDesc
                    frmChooseItemQty.ItemCode = cbo.SelectedValue
                    frmChooseItemQty.UnitOfMeasure = UnitOfMeasure
                    frmChooseItemQty.AltUnitOfMeasure = AltUnitOfMeasure
                    frmChooseItemQty.BulkRetFact = BulkRetFact
                    frmChooseItemQty.UnitPrice = UnitPrice
                    frmChooseItemQty.AltUnitPrice = AltUnitPrice


                    ' The dialog is modal. Once it closes, its quantity and price properties are
                    ' copied into the current row, along with the bulk factor read here.
                    frmChooseItemQty.ShowDialog()
                    dgvSales.CurrentRow.Cells("clmQty").Value = frmChooseItemQty.ScreenQty
                    dgvSales.CurrentRow.Cells("clmPrice").Value = frmChooseItemQty.ScreenPrice
                    dgvSales.CurrentRow.Cells("clmUnitQty").Value = frmChooseItemQty.UnitQty
                    dgvSales.CurrentRow.Cells("clmAltUnitQty").Value = frmChooseItemQty.AltUnitQty
                    dgvSales.CurrentRow.Cells("clmUnitSellPrice").Value = frmChooseItemQty.UnitPrice
                    dgvSales.CurrentRow.Cells("clmAltUnitSellPrice").Value = frmChooseItemQty.AltUnitPrice
                    dgvSales.CurrentRow.Cells("clmBulkRetFact").Value = BulkRetFact

                    If UnitOfMeasure <> "" Then
                        ' With a unit of measure, total = unit qty × unit price + alt qty × alt
                        ' price. For example, 3 × 2.50 + 1 × 10 = 17.5, which is stored as
                        ' "17.50", and the location stays editable. Without one, the total is just
                        ' the unit sell price, and the location is cleared and locked.
                        dgvSales.CurrentRow.Cells("clmTotal").Value = Format((CInt(dgvSales.CurrentRow.Cells("clmUnitQty").Value) * CDbl(dgvSales.CurrentRow.Cells("clmUnitSellPrice").Value)) + (CInt(dgvSales.CurrentRow.Cells("clmAltUnitQty").Value) * CDbl(dgvSales.CurrentRow.Cells("clmAltUnitSellPrice").Value)), "Standard")
                        dgvSales.CurrentRow.Cells("clmLocation").ReadOnly = False
                    Else
                        dgvSales.CurrentRow.Cells("clmTotal").Value = Format(CDbl(dgvSales.CurrentRow.Cells("clmUnitSellPrice").Value), "Standard")
                        dgvSales.CurrentRow.Cells("clmLocation").Value = ""
                        dgvSales.CurrentRow.Cells("clmLocation").ReadOnly = True
                    End If
                End If
                ' Serialised items only open frmChooseSerialItem here. No cells of the row are set
                ' by this handler for them.
                If ItemType = "Serialised" Then
                    frmChooseSerialItem.ShowDialog()
                End If
            End If
            ' The handler is detached after a completed pass, and EditingControlShowing attaches
            ' it again the next time the column is edited.
            RemoveHandler cbo.SelectionChangeCommitted, AddressOf clmStockItem_SelectionChangeCommitted
        End If
    End Sub


    ''' <summary>
    ''' Handles a committed choice in the location editing combo. The only work is the "New" path,
    ''' which adds a location through AutoAddCodes (passing POSStEntDefDAT) and rebinds the column
    ''' and combo to the refreshed list.
    ''' </summary>
    Private Sub clmLocation_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)
        '''''  TAKE NOTE: THIS SECTION DONE LIKE THIS BECAUSE WE ARE EMBEDDING STOCK LOCATION COMBO BOX IN DATA GRID
        ''' THIS HELPS US TO DYNAMICALLY ADD ITEMS TO THE COMBO BOX FROM THIS ROUTINE.
        '''''''''
        If (Me.dgvSales.CurrentCell.ColumnIndex = 2) Then
            Dim cbo As ComboBox = TryCast(sender, ComboBox)
            If cbo Is Nothing Then
                Return
            End If

            If cbo.SelectedValue <> "" Then
                If cbo.SelectedValue = "New" Then            ' Add New Record
                    Dim RetVar
                    RetVar = ""
                    AutoAddCodes.StockLocation(cbo, RetVar, "Grid", frmParent.POSStEntDefDAT)
                    If RetVar <> "" Then
                        MsgBox(RetVar, MsgBoxStyle.Information, Me.Text)
                        Return
                    Else
                        clmLocation.DataSource = frmParent.StockLocationDs.Tables(0)
                        clmLocation.DisplayMember = "Description"
                        clmLocation.ValueMember = "EntryCode"
                        cbo.DataSource = frmParent.StockLocationDs.Tables(0)
                        cbo.SelectedValue = frmParent.ComboBoxReturnedValue
                        If cbo.SelectedValue = "" Then
                            Return
                        End If
                    End If
                End If
            End If
            RemoveHandler cbo.SelectionChangeCommitted, AddressOf clmLocation_SelectionChangeCommitted
        End If
    End Sub


    Private Sub cmbCurrency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectedIndexChanged

    End Sub

    Private Sub cmbCurrency_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectionChangeCommitted
        ' LoadList resets the rate to 1 or 0 and reloads the customers for the new currency. The
        ' base currency then gets the formatted "1.00", and any typed customer text is cleared.
        LoadList()
        If cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode Then
            txtExchangeRate.Text = Format(1, "Standard")
        End If
        cmbCustomer.Text = ""
    End Sub


    Private Sub txtExchangeRate_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExchangeRate.LostFocus
        ' A rate that is not numeric, or that is zero, is reported and set back to 0. The base
        ' currency always forces "1.00". Any other rate is reformatted with the Standard format,
        ' for example "1234.5" becomes "1,234.50".
        If Not IsNumeric(txtExchangeRate.Text) Then
            MsgBox("Exchange Rate must be Numeric")
            txtExchangeRate.Text = 0
            Exit Sub
        End If
        If CDbl(txtExchangeRate.Text) = 0 Then
            MsgBox("Exchange Rate must not be equal to zero")
            txtExchangeRate.Text = 0
            Exit Sub
        End If
        If cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode Then
            txtExchangeRate.Text = Format(1, "Standard")
        Else
            txtExchangeRate.Text = Format(txtExchangeRate.Text, "Standard")
        End If
    End Sub

    Private Sub txtExchangeRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExchangeRate.TextChanged

    End Sub

End Class
