' Records returns of goods against an earlier sale or invoice and posts them to stock, the general
' ledger, class and audit databases. Leaving the sales number box fills the grid from that sale's
' rows, leaving the return number box or using the lookup reloads a saved return, and the toolbar
' routes save and delete through ManageData. ManageData opens four transactions, validates,
' deletes the old rows, writes a header row with SerialNo 0 plus one row per item, passes the
' postings on, audits, then commits all four or rolls them back. VarAction carries the form's
' state, and ModifyCheck compares the grid with the values captured at load to decide whether a
' save is a modification.
Imports System
Imports System.Data
Imports System.Drawing
Imports System.Data.OleDb
Public Class frmSalesReturn
    ''' <summary>
    ''' Form-level counter used by the grid loops in AddItems, CheckData, CalculateItemTotal,
    ''' RetrieveData's callers and ModifyCheck; none of those loops calls another method that loops
    ''' on it.
    ''' </summary>
    Private i, j As Integer
    ''' <summary>
    ''' ArrQty, ArrAltQty and ArrItemAmount hold each item row as RetrieveData loaded it, in grid
    ''' row order, so ModifyCheck can compare row i of the grid with entry i here.
    ''' </summary>
    Public ArrQty As New ArrayList
    Public ArrAltQty As New ArrayList
    Public ArrItemAmount As New ArrayList
    ''' <summary>
    ''' Holds "" when the user has no rights on the current record, "ADD" for a new return, "DELETE"
    ''' for a loaded return the user may change, and "MODIFY" once a save finds changes to a loaded
    ''' return.
    ''' </summary>
    Public VarAction As Object
    ''' <summary>
    ''' Passed to NextNumber on load and on New, and again to ValidateVoucherNumber when a new
    ''' return is saved.
    ''' </summary>
    Public Prefix
    ''' <summary>
    ''' Set to "Y" when the form opens with VoucherNo already filled in; it stops the return number
    ''' box from reloading on LostFocus and makes RetrieveData lock the form.
    ''' </summary>
    Public ExtVoucherNumber
    ''' <summary>
    ''' Filled in by the caller before the form loads; Load moves it into the return number box and
    ''' clears it.
    ''' </summary>
    Public VoucherNo
    ''' <summary>
    ''' Taken from the sale or invoice header and written to the return's header row and to the
    ''' postings. Invoices always give "Registered".
    ''' </summary>
    Public CustomerType, CustomerValue
    ''' <summary>
    ''' One location for the whole return. Each item row read overwrites it, so the last row read
    ''' wins, and AddItems writes it to every item row.
    ''' </summary>
    Public SalesLocation
    ''' <summary>
    ''' Baseline for ModifyCheck, captured after a saved return is loaded and reset by
    ''' ClearOldControls.
    ''' </summary>
    Public DateOld, DescriptionOld

    ''' <summary>
    ''' Prepares the date picker, permissions and cached data, proposes a return number, and loads a
    ''' preset voucher if the caller supplied one.
    ''' </summary>
    Private Sub frmSalesReturn_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim VoucherAvailable As Boolean
        Try
            ' Close does not end this handler, so the rest of the setup below still runs before
            ' the form closes.
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("No Base Currency Selected, please go to System Admin and Click on Base Currency for Base Currency Settings", 64, Me.Text)
                Me.Close()
            End If

            'Formatting for the company
            FormProperties(Me)
            Me.DoubleBuffered = True
            'Image on buttons 
            ButtonImages("LookUp", btnLookup)
            tbrButtons.ImageList = frmParent.ImageList1

            'Variable Actions
            VarAction = ""

            'SetPermission For Current 
            If frmParent.POSTrSalesReturnsDAT = 1 Then VarAction = "ADD" 'Assign ADD rights if user has Add Rights

            'Load Formats, Date, Numbers 
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            ' The system date label text is converted to a date for the picker. The sales date box
            ' starts with the same value until a sale is read.
            dtpDate.Value = frmParent.lblSysDate.Text
            txtSalesDate.Text = frmParent.lblSysDate.Text

            'Disable Transdate for subsequent transactions
            VoucherAvailable = DisableTransDate("Sales Returns")
            ' The flag returned by DisableTransDate decides whether the transaction date can be
            ' edited.
            dtpDate.Enabled = VoucherAvailable

            'Load other comboboxes and datasets in memory
            LoadDataSets.StockItem("Load", "Y", "Y", "No")
            LoadDataSets.StockLocation("Load", "Y")
            LoadDataSets.Customers(frmParent.BaseCurrencyCode, "Load")


            ' Proposes the next return number from the last-number and prefix settings. A preset
            ' VoucherNo below replaces it.
            NextNumber("POSLastSalesReturnsNumber", "POSSalesReturnsPrefix", txtReturnNumber.Text, Prefix)

            'Voucher Number List
            ExtVoucherNumber = ""
            ' VoucherNo is cleared once used, and ExtVoucherNumber is set before RetrieveData so
            ' that the loaded record opens locked for viewing.
            If VoucherNo <> "" Then
                txtReturnNumber.Text = VoucherNo
                VoucherNo = ""
                ExtVoucherNumber = "Y"
                RetrieveData()
            End If
        Catch ex As Exception

            MsgBox(ex.Message, 64, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' A bound value that is missing from a combo column's item list is added to that list, so the
    ''' row keeps its value instead of raising the error. Any other data error is shown to the user.
    ''' </summary>
    Private Sub dgvSales_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvSales.DataError
        If e.Exception.Message = "DataGridViewComboBoxCell value is not valid." Then

            'The cell value is not found in the Items collection of the combo box column
            Dim CellValue = Me.dgvSales.Rows(e.RowIndex).Cells(e.ColumnIndex).Value

            If (Not (CType(Me.dgvSales.Columns(e.ColumnIndex), DataGridViewComboBoxColumn)).Items.Contains(CellValue)) Then
                'Add the value to the column's Items collection so the bound value is kept
                CType(Me.dgvSales.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Add(CellValue)

                ' The error is suppressed only when the missing value has just been added to the
                ' list.
                e.ThrowException = False
            End If

        Else
            MsgBox(e.Exception.Message, 64, "Data Input Error")
        End If
    End Sub


    ''' <summary>
    ''' Writes the header row first, with SerialNo '0' and the return total, date, customer and
    ''' description, and then the item rows. RetrieveData later uses SerialNo 0 to tell the header
    ''' apart from the items.
    ''' </summary>
    Private Sub AddData()

        ' CDbl reads the "Standard"-formatted total back as a number, for example "1,550.50"
        ' becomes 1550.5, and the result is written as a quoted literal like every other value.
        DBStockPostTransQuery("insert into SalesReturns(CompanyCode,AcctYear,VoucherNumber,SalesNumber,SerialNo, " & _
                              "TotalAmountReturned,TransDate,CustomerType,CustomerCode,ItemDesc) values('" & _
                              frmParent.CoyCode & "', " & "'" & _
                              frmParent.AcctYear & "','" & _
                              txtReturnNumber.Text.Replace("'", "''") & "','" & _
                              txtSalesNumber.Text.Replace("'", "''") & "','0', " & "'" & _
                              CDbl(txtTotalValue.Text) & "','" & _
                              dtpDate.Text & "','" & _
                              QuoteText(CustomerType) & "', " & "'" & _
                              QuoteText(CustomerValue) & "','" & _
                              txtDescription.Text.Replace("'", "''") & "')")
        AddItems()
    End Sub

    ''' <summary>
    ''' Doubles each single quote so that the value can sit inside a SQL literal, for example O'Neil
    ''' becomes O''Neil. Convert.ToString turns Nothing and DBNull into an empty string.
    ''' </summary>
    Private Function QuoteText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Stores each grid row in base units: bulk quantity times BulkRetFact plus the retail
    ''' remainder. For example, Qty 2, factor 12 and AltQty 5 give 29. The quantity bought is
    ''' converted the same way, so RetrieveData can split both back with \ and Mod.
    ''' </summary>
    Private Sub AddItems()
        Dim QtyBought As Object
        Dim ItemQty As Object
        For i = 0 To dgvSales.Rows.Count - 1
            ItemQty = (CDbl(dgvSales.Rows(i).Cells("clmQty").Value) * CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value)) + _
                      CInt(dgvSales.Rows(i).Cells("clmAltQty").Value)

            'Store Bought Quantity to deal with stock 0
            QtyBought = (CDbl(dgvSales.Rows(i).Cells("clmQtyBought").Value) * CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value)) + _
                      CInt(dgvSales.Rows(i).Cells("clmQtyBoughtRet").Value)

            ' The item's serial number comes from clmSN, which CalculateItemTotal numbers from 1,
            ' so item rows never clash with the header's SerialNo 0.
            DBStockPostTransQuery("insert into SalesReturns(CompanyCode,AcctYear,VoucherNumber,SerialNo,StockItem,SalesLocations, " & _
                                  "ItemQty,TotalAmountReturned,BulkRetFact,QtyBought) values('" & _
                                   frmParent.CoyCode & "','" & _
                                   frmParent.AcctYear & "', " & "'" & _
                                   txtReturnNumber.Text.Replace("'", "''") & "','" & _
                                   QuoteText(dgvSales.Rows(i).Cells("clmSN").Value) & "','" & _
                                   QuoteText(dgvSales.Rows(i).Cells("clmStockItemCode").Value) & "', " & "'" & _
                                   QuoteText(SalesLocation) & "','" & _
                                   ItemQty & "','" & _
                                   CDbl(dgvSales.Rows(i).Cells("clmTotal").Value) & "', " & "'" & _
                                   CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value) & "','" & _
                                   QtyBought & "')")

        Next
    End Sub

    ''' <summary>
    ''' A single statement removes the header and every item row of this return. ManageData calls it
    ''' for a delete and also before re-inserting the rows of a modified return.
    ''' </summary>
    Private Sub DeleteData()
        DBStockPostTransQuery("delete from SalesReturns where CompanyCode='" & _
                         frmParent.CoyCode & "' " & _
                         "and AcctYear='" & frmParent.AcctYear & _
                         "' and VoucherNumber='" & txtReturnNumber.Text.Replace("'", "''") & "'")
    End Sub

    ''' <summary>
    ''' Stops at the first failed rule, shows a message and sets ErrorInd to "Y". It never resets
    ''' ErrorInd, so the caller clears it first. The date rules come before the ledger period check,
    ''' and the grid checks come last.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        Dim ErrDescription = Nothing
        Dim CurrDue
        Dim CurrError As String

        If txtReturnNumber.Text = "" Then
            MsgBox("Returns Number cannot be blank", 64, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If txtSalesNumber.Text = "" Then
            MsgBox("Sales Number cannot be blank", 64, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        ' A date in the future is rejected, and the picker is reset to now so that the next
        ' attempt starts from a valid date.
        If dtpDate.Value > Now Then
            MsgBox("Transaction Date cannot be greater than Today")
            dtpDate.Value = Now
            ErrorInd = "Y"
            Exit Sub
        End If

        ' txtSalesDate is filled from the sale header. CDate of an empty box throws, and
        ' ManageData's Catch then rolls back all four transactions.
        If dtpDate.Value < CDate(txtSalesDate.Text) Then
            MsgBox("Transaction Date cannot be less than Sales Date")
            dtpDate.Value = Now
            ErrorInd = "Y"
            Exit Sub
        End If

        ' The period check runs only when the GL module is enabled. CurrError and ErrorInd are
        ' passed to GetPeriodNo and read back afterwards.
        If frmParent.ModuleGL = 1 Then
            CurrError = "" 'dtpDate Accounting Period Error- Put the date here
            CurrDue = "0"
            GetPeriodNo(frmParent.AcctYear, dtpDate.Text, CurrDue, CurrError, ErrorInd)
            If ErrorInd = "Y" Then
                MsgBox(CurrError, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        End If

        If txtDescription.Text = "" Then
            MsgBox("Description must not be blank")
            ErrorInd = "Y"
            Exit Sub
        End If

        ' True only when the grid has no rows at all.
        If dgvSales.Rows.Count - 1 < 0 Then
            MsgBox("There must be at least one item for Sales Return", 64, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If


        'Check the true qty with data grid view qty
        For i = 0 To dgvSales.Rows.Count - 1
            'Check the true qty with data grid view qty
            If dgvSales.Rows(i).Cells("clmQtyBought").Value < dgvSales.Rows(i).Cells("clmQty").Value Then
                ' The row number shown counts from 1. For example, 4 returned against 3 bought is
                ' rejected on the first offending row, and the check stops there.
                MsgBox("Qty Returned cannot be greater than qty bought on Row-> " & i + 1, 64, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            'Check the true qty with data grid view qty
            If dgvSales.Rows(i).Cells("clmQtyBoughtRet").Value < dgvSales.Rows(i).Cells("clmAltQty").Value Then
                MsgBox("Alternative Qty Returned cannot be greater than Alternative qty bought on Row-> " & i + 1, 64, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' Resets the record state to "" as well as the controls, so rights have to be granted again by
    ''' a following RetrieveData.
    ''' </summary>
    Private Sub ClearControls()

        VarAction = ""

        txtCustomer.Text = ""
        CustomerType = ""
        txtTotalValue.Text = 0
        txtDescription.Text = ""
        SalesLocation = ""

        ' The date goes back to the system date rather than to today's clock.
        dtpDate.Value = frmParent.lblSysDate.Text
        txtSalesDate.Text = ""
        dgvSales.Rows.Clear()

        'Clear OLd Controls
        ClearOldControls()
    End Sub

    ''' <summary>
    ''' Empties the baseline so that ModifyCheck compares only against the next record loaded.
    ''' </summary>
    Private Sub ClearOldControls()
        DescriptionOld = ""
        DateOld = frmParent.lblSysDate.Text
        'Clear old control values existing entries
        ArrQty.Clear()
        ArrAltQty.Clear()
        ArrItemAmount.Clear()

    End Sub


    ''' <summary>
    ''' Runs when the user leaves a row. Blank quantities become 0, a non-numeric quantity keeps the
    ''' user on the row, and otherwise the line total is recalculated and the whole return is
    ''' re-totalled.
    ''' </summary>
    Private Sub dgvSales_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvSales.RowValidating
        Try
            ' Commits the cell being edited so that the values read below include the user's last
            ' keystroke.
            dgvSales.EndEdit()

            'Validation for Qty
            If dgvSales.CurrentRow.Cells("clmQty").Value = Nothing Then
                dgvSales.CurrentRow.Cells("clmQty").Value = 0
            End If
            If dgvSales.CurrentRow.Cells("clmAltQty").Value = Nothing Then
                dgvSales.CurrentRow.Cells("clmAltQty").Value = 0
            End If


            If IsNumeric(dgvSales.CurrentRow.Cells("clmQty").Value) = False Then
                MsgBox("Qty must be Numeric", 64, Me.Text)
                dgvSales.CurrentRow.Cells("clmQty").ErrorText = "Qty must be Numeric"
                e.Cancel = True
                Exit Sub

            ElseIf IsNumeric(dgvSales.CurrentRow.Cells("clmAltQty").Value) = False Then
                MsgBox("Qty(Retails) must be Numeric", 64, Me.Text)
                dgvSales.CurrentRow.Cells("clmAltQty").ErrorText = "Qty(Retails) must be Numeric"
                e.Cancel = True
                Exit Sub

            Else
                ' Only the bulk quantity is priced. For example, Qty 2 at a unit price of 150
                ' gives 300 whatever AltQty holds.
                dgvSales.CurrentRow.Cells("clmTotal").Value = CDbl(dgvSales.CurrentRow.Cells("clmQty").Value) * CDbl(dgvSales.CurrentRow.Cells("clmUnitPrice").Value)
                dgvSales.CurrentRow.Cells("clmQty").ErrorText = ""
                dgvSales.CurrentRow.Cells("clmAltQty").ErrorText = ""
            End If

            CalculateItemTotal()

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Re-totals and renumbers the remaining rows after a row is removed.
    ''' </summary>
    Private Sub dgvSales_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvSales.UserDeletedRow
        CalculateItemTotal()
    End Sub

    ''' <summary>
    ''' Asks before any real row is removed; the empty new row is deleted without asking.
    ''' </summary>
    Private Sub dgvSales_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvSales.UserDeletingRow
        Dim Msg, Style, MyResponse As Object
        If Not e.Row.IsNewRow Then
            Msg = "Are you sure you want to Remove Sales Return Item from List?"
            ' 292 is the MsgBox style sum 256 + 32 + 4: second button as default, question icon,
            ' Yes/No buttons.
            Style = 292
            MyResponse = MsgBox(Msg, Style)
            If MyResponse = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Numbers the rows 1..n in clmSN, reformats each line total and sums them. For example, 300
    ''' and 1,250.50 give "1,550.50". These numbers become SerialNo when the return is saved.
    ''' </summary>
    Private Sub CalculateItemTotal()
        txtTotalValue.Text = 0.0
        For i = 0 To dgvSales.Rows.Count - 1

            dgvSales.Rows(i).Cells("clmSN").Value = i + 1
            dgvSales.Rows(i).Cells("clmTotal").Value = Format(dgvSales.Rows(i).Cells("clmTotal").Value, "Standard")
            ' Each formatted total is read back with CDbl before it is added, so the running sum
            ' stays numeric.
            txtTotalValue.Text = CDbl(txtTotalValue.Text) + CDbl(dgvSales.Rows(i).Cells("clmTotal").Value)
        Next
        txtTotalValue.Text = Format(txtTotalValue.Text, "Standard")
    End Sub

    ''' <summary>
    ''' Leaving the return number box discards the form's current contents and loads that number, or
    ''' sets up a new return if it has no rows. Preset vouchers skip this.
    ''' </summary>
    Private Sub txtReturnNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReturnNumber.LostFocus
        Try
            If ExtVoucherNumber <> "" Then Exit Sub
            If txtReturnNumber.Text = "" Then
                Exit Sub
            End If

            ClearControls()
            RetrieveData()

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub


    ''' <summary>
    ''' Loads a saved return. With no rows it becomes a new return, given ADD only if the user has
    ''' add rights. With rows it needs enquiry rights, becomes "DELETE" only with modify rights, and
    ''' fills the header fields and the grid.
    ''' </summary>
    Private Sub RetrieveData()

        Dim ItemsQty, AltQty As Object
        Dim Stock

        Dim UnitOfMeasure, AltUnitOfMeasure
        Dim UnitPrice As Object
        Dim QtyBought, AltQtyBought As Object


        frmParent.DBIndex = 3
        Cx()
        frmParent.Conn.Open()
        DBSelect("select * from SalesReturns where CompanyCode='" & _
                        frmParent.CoyCode & "' " & _
                        "and AcctYear='" & frmParent.AcctYear & "' " & _
                        "and VoucherNumber='" & txtReturnNumber.Text.Replace("'", "''") & "' order by SerialNo asc")

        ' For a number that has no rows, VarAction stays "" from ClearControls unless the user has
        ' add rights.
        If frmParent.display.HasRows = False Then
            frmParent.Conn.Close()

            If frmParent.POSTrSalesReturnsDAT = 1 Then VarAction = "ADD"
        Else
            ' Viewing an existing return needs enquiry rights. Without them the grid and fields
            ' stay cleared.
            If frmParent.POSTrSalesReturnsENQ <> 1 Then
                frmParent.Conn.Close()
                MsgBox("User not authorised to do Sales Returns Enquiry", 64, Me.Text)
                Exit Sub
            End If

            ' "DELETE" also serves as the state for a loaded record that has not changed; the save
            ' button turns it into "MODIFY" when ModifyCheck finds an edit.
            If frmParent.POSTrSalesReturnsMOD = 1 Then VarAction = "DELETE"
            dgvSales.Rows.Clear()

            'Initialise Variables
            Do While frmParent.display.Read()
                If frmParent.display("SerialNo") = 0 Then
                    dtpDate.Value = frmParent.display("TransDate")
                    txtTotalValue.Text = Format(frmParent.display("TotalAmountReturned"), "Standard")
                    CustomerType = frmParent.display("CustomerType")
                    txtSalesNumber.Text = frmParent.display("SalesNumber")
                    txtDescription.Text = frmParent.display("ItemDesc")

                Else

                    Dim ItemName = frmParent.display("StockItem")
                    UnitOfMeasure = ""
                    AltUnitOfMeasure = ""
                    Stock = Nothing
                    ' Looks up the item in the cached stock table. If the code is not found, the
                    ' item code stays as the displayed name and both unit names stay empty.
                    Stock = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & ItemName.replace("'", "''") & "'")

                    If Stock.GetUpperBound(0) >= 0 Then
                        ItemName = Stock(0)("StockDesc")
                        UnitOfMeasure = Stock(0)("UnitOfMeasure")
                        AltUnitOfMeasure = Stock(0)("AltUnitOfMeasure")
                    End If


                    ItemsQty = 0
                    AltQty = 0
                    QtyBought = 0
                    AltQtyBought = 0

                    ' Every item row overwrites SalesLocation, so the location of the last row
                    ' read is the one kept.
                    SalesLocation = frmParent.display("SalesLocations")

                    If UnitOfMeasure <> "" Then
                        ' Splits base units back into bulk and retail. For example, ItemQty 29
                        ' with factor 12 gives 2 bulk and 5 retail. The quantity bought is split
                        ' the same way.
                        ItemsQty = frmParent.display("ItemQty") \ frmParent.display("BulkRetFact") ' \ is a whole number divide
                        AltQty = frmParent.display("ItemQty") Mod frmParent.display("BulkRetFact") ' mod to get the remainder

                        QtyBought = frmParent.display("QtyBought") \ frmParent.display("BulkRetFact") ' \ is a whole number divide
                        AltQtyBought = frmParent.display("QtyBought") Mod frmParent.display("BulkRetFact") ' mod to get the remainder
                    End If

                    ' With no alternative unit, Qty and the quantity bought are plain divisions and may be
                    ' fractional. For example, 30 / 12 gives 2.5, and the retail columns stay 0.
                    If AltUnitOfMeasure = "" Then ItemsQty = frmParent.display("ItemQty") / frmParent.display("BulkRetFact") : AltQty = 0 : QtyBought = frmParent.display("QtyBought") / frmParent.display("BulkRetFact") : AltQtyBought = 0


                    ' A line of retail units alone has no bulk quantity to price by, so its unit price stays 0.
                    UnitPrice = 0
                    ' Recovers the unit price from the line amount, for example 300 / 2 = 150, so
                    ' that RowValidating can re-price the line if the quantity is edited.
                    If ItemsQty <> 0 Then UnitPrice = frmParent.display("TotalAmountReturned") / ItemsQty
                    ' The values are positional and follow the grid's column order: serial, name,
                    ' quantity, retail quantity, total, factor, item code, a blank, bought, retail
                    ' bought, unit price.
                    dgvSales.Rows.Add(frmParent.display("SerialNo"), ItemName, ItemsQty, AltQty, Format(frmParent.display("TotalAmountReturned"), "Standard"), _
                                      frmParent.display("BulkRetFact"), frmParent.display("StockItem"), "", QtyBought, AltQtyBought, UnitPrice)

                    ' Appended in the same order as the grid rows. The amount is stored with the
                    ' same "Standard" format as clmTotal so that ModifyCheck's string comparison
                    ' matches.
                    ArrQty.Add(ItemsQty)
                    ArrAltQty.Add(AltQty)
                    ArrItemAmount.Add(Format(frmParent.display("TotalAmountReturned"), "Standard")) ' Item Amount

                End If

            Loop
            frmParent.Conn.Close()

            ' Called after the connection is closed, because GetSalesValue opens it again to read
            ' the sale's date and customer.
            GetSalesValue()

            ' A preset voucher is shown locked. Otherwise the date and description are kept as the
            ' baseline for ModifyCheck.
            If ExtVoucherNumber <> "" Then
                Call DisableControls()
            Else
                DateOld = dtpDate.Text
                DescriptionOld = txtDescription.Text
            End If
        End If

    End Sub

    ''' <summary>
    ''' Nothing happens on each keystroke; the return is loaded on LostFocus instead.
    ''' </summary>
    Private Sub txtReturnNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReturnNumber.TextChanged

    End Sub


    ''' <summary>
    ''' Reads only the header row (SerialNo 0) of the sale, falling back to Invoices, to fill the
    ''' sales date, customer type, customer code and customer name. If neither table has the number,
    ''' the sales number box is cleared.
    ''' </summary>
    Private Sub GetSalesValue()
        Dim VoucherRowFound
        Dim DisplayType = "Sales"

        If txtSalesNumber.Text = "" Then
            Exit Sub
        End If

        frmParent.DBIndex = 3
        Cx()
        frmParent.Conn.Open()
        DBSelect("select * from Sales where CompanyCode='" & _
                            frmParent.CoyCode & "' " & _
                            "and VoucherNumber='" & txtSalesNumber.Text.Replace("'", "''") & "' and SerialNo=0")

        ' The Sales query is tried first. The connection is closed before the Invoices query is
        ' issued on it.
        If frmParent.display.HasRows = False Then
            frmParent.Conn.Close()
            frmParent.Conn.Open()
            DBSelect("select * from Invoices where CompanyCode='" & _
                                frmParent.CoyCode & "' " & _
                                "and VoucherNumber='" & txtSalesNumber.Text.Replace("'", "''") & "' and SerialNo=0")
            If frmParent.display.HasRows = False Then
                frmParent.Conn.Close()
                MsgBox("Sales Number parameters not found in the system", 64, Me.Text)
                txtSalesNumber.Text = ""
                Exit Sub
            Else
                DisplayType = "Invoice"
            End If

        End If

        ' Reads the header row. The date is shown as dd/MMM/yyyy, which CheckData later converts
        ' back with CDate.
        If frmParent.display.Read = True Then
            txtSalesDate.Text = Format(frmParent.display("TransDate"), "dd/MMM/yyyy")
            If DisplayType = "Sales" Then
                CustomerType = frmParent.display("CustomerType") '"Registered" ' line is in a better position with foreign currency
            Else
                CustomerType = "Registered"
            End If
            CustomerValue = frmParent.display("CustomerCode")

            'Locate all Customers Considering their currencies
            If CustomerType = "Registered" Then
                VoucherRowFound = Nothing
                VoucherRowFound = frmParent.CustomerDs.Tables(0).Select("CustomerNo='" & QuoteText(CustomerValue) & "'")
                If VoucherRowFound.GetUpperBound(0) >= 0 Then
                    txtCustomer.Text = VoucherRowFound(0)("CustName")
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Makes a preset voucher read-only: the number cannot change, the toolbar is off, and the
    ''' lookup is hidden.
    ''' </summary>
    Private Sub DisableControls()
        txtReturnNumber.Enabled = False
        tbrButtons.Enabled = False

        btnLookup.Visible = False
    End Sub


    ''' <summary>
    ''' Requires enquiry rights. After the modal lookup closes, RetrieveData loads whatever number
    ''' is then in the box. An empty box matches no rows and leaves a new-return state.
    ''' </summary>
    Private Sub btnLookup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLookup.Click
        Try
            If frmParent.POSTrSalesReturnsENQ <> 1 Then
                MsgBox("User not allowed to perform this operation", 64, "Permission Denied")
                Exit Sub
            End If
            ClearControls()
            txtReturnNumber.Text = ""
            frmSalesReturnLK.Location = New Point(400, 600)
            frmSalesReturnLK.ShowDialog()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, 64, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the GL, stock, class and audit connections, each with its own transaction, before any
    ''' check runs, so every early exit has to roll back through RollbackOpen. A modification is
    ''' carried out as a delete followed by a fresh insert.
    ''' </summary>
    Private Sub ManageData()
        Dim ErrInd As Object
        Dim ErrDescription As Object
        Dim ActionDescription, ActionRef As Object
        Dim MyResponse As Object
        Dim NextInv As DataRow
        Dim Dt As DataTable

        Try
            'Open GL Connection
            frmParent.DBIndex = 2
            GLPostCx()
            frmParent.GLPostConn.Open()
            frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
            DBGLPostTransactions()
            'Open GL Select Connection
            GLSelectCx()
            'Open SO Connection
            frmParent.DBIndex = 3
            StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBStockPostTransactions()
            'Open SO Select Connection
            StockSelectCx()
            ClassSelectCx()
            'Open Class Connection 
            frmParent.DBIndex = 1
            ClassCx()
            frmParent.ClassConn.Open()
            frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
            DBClassTransactions()
            'Open Aud Connection
            AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBAudTransactions()

            ErrInd = ""
            ErrDescription = ""
            ' Deletes skip CheckData; only new and modified returns are validated.
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                'Enter special Add or Modify Checks here and Change ErrInd
                ErrInd = ""
                CheckData(ErrInd)
                If ErrInd = "Y" Then RollbackOpen() : Exit Sub
            End If


            ' A delete asks for confirmation first. A modification deletes the old rows without
            ' asking, just before AddData re-inserts them.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                If VarAction = "DELETE" Then
                    MyResponse = MsgBox("Are you sure you want to delete the Record", vbOKCancel, Me.Text)
                    If MyResponse = vbCancel Then RollbackOpen() : Exit Sub
                End If
                Call DeleteData()
            End If


            If VarAction = "ADD" Then
                ' Only new returns go through ValidateVoucherNumber, which is given the table,
                ' number column, last-number setting and prefix used for this voucher type.
                ValidateVoucherNumber("SalesReturns", "VoucherNumber", txtReturnNumber.Text, "POSLastSalesReturnsNumber", ErrInd, Prefix, "Y", Me.Text, "Sales Returns", frmParent.MaxVoucherNo, 3, "No")
            End If


            'Modification Adds Also
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                AddData()
                'Code for Posting into InitialPost Tables
                InitialisePostings.ds = New DataSet
                InitialisePostings.ds.Tables.Clear()

                Dt = New DataTable("SalesReturns")
                Dt.Columns.Add("SN")
                Dt.Columns.Add("StockItem")
                Dt.Columns.Add("ItemLocation")
                Dt.Columns.Add("ItemQty")
                Dt.Columns.Add("BulkRetFact")

                InitialisePostings.ds.Tables.Add(Dt)

                For i = 0 To dgvSales.Rows.Count - 1
                    NextInv = InitialisePostings.ds.Tables("SalesReturns").Rows.Add()
                    NextInv("SN") = dgvSales.Rows(i).Cells("clmSN").Value
                    NextInv("StockItem") = dgvSales.Rows(i).Cells("clmStockItemCode").Value
                    NextInv("ItemLocation") = SalesLocation
                    ' The same conversion as AddItems: for example, 2 bulk at factor 12 plus 5
                    ' retail gives 29.
                    NextInv("ItemQty") = (CDbl(dgvSales.Rows(i).Cells("clmQty").Value) * CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value)) + _
                                                        CInt(dgvSales.Rows(i).Cells("clmAltQty").Value)

                    NextInv("BulkRetFact") = CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value)

                Next

            End If


            'GL Postings
            Call InitialisePostings.SalesReturns(VarAction, ErrDescription, ErrInd, txtReturnNumber.Text, CDbl(txtTotalValue.Text), dtpDate.Text, CustomerType, CustomerValue)
            ' The postings receive the action, total, date and customer. An error flag rolls back
            ' every write made so far, including the rows just inserted.
            If ErrInd = "Y" Then
                MsgBox(ErrDescription, 64, Me.Text)
                RollbackOpen() : Exit Sub
            End If

            ActionDescription = ""
            ActionRef = ""
            If VarAction = "ADD" Then ActionDescription = "Created New Sales Returns"
            If VarAction = "MODIFY" Then ActionDescription = "Modified Existing Sales Returns"
            If VarAction = "DELETE" Then ActionDescription = "Deleted Existing Sales Returns"
            ' The audit reference joins the header fields and then each item's code, quantities
            ' and total, separated by "/".
            ActionRef = "Return No=" & txtReturnNumber.Text & "/Sales Number=" & txtSalesNumber.Text & "/Trans Date=" & dtpDate.Text & "/Description=" & txtDescription.Text

            For i = 0 To dgvSales.Rows.Count - 2
                ActionRef = ActionRef & "/---Items Created--- StockItemCode=" & dgvSales.Rows(i).Cells("clmStockItem").Value & "/Qty=" & dgvSales.Rows(i).Cells("clmQty").Value & "/Alt Qty=" & dgvSales.Rows(i).Cells("clmAltQty").Value & "/TotalAmount=" & dgvSales.Rows(i).Cells("clmTotal").Value
            Next

            ' The audit entry is written inside the audit transaction before anything is
            ' committed.
            Call AuditTransaction("Sales Returns", ActionDescription, ActionRef)
            ' The four commits are separate calls, made in stock, GL, class, audit order.
            frmParent.StockTx.Commit()
            frmParent.GLTx.Commit()
            frmParent.ClassTx.Commit()
            frmParent.AudTx.Commit()
            frmParent.StockPostConn.Close()
            frmParent.ClassConn.Close()
            frmParent.AudConn.Close()

            If VarAction = "ADD" Then MsgBox("Sales Returns with Return Number Number-> " & txtReturnNumber.Text & " Added Successfully", 64, Me.Text)
            If VarAction = "MODIFY" Then MsgBox("Sales Returns with Return Number Number-> " & txtReturnNumber.Text & " Modified Successfully", 64, Me.Text)
            If VarAction = "DELETE" Then MsgBox("Sales Returns with Return Number Number-> " & txtReturnNumber.Text & " Deleted Successfully", 64, Me.Text)

            ' Reloads the same number. After an add or modify this shows the saved record; after a
            ' delete no rows are found and the form is ready for a new return under that number.
            ClearControls()
            RetrieveData()

        Catch ex As Exception
            MsgBox(ex.Message, 64, Me.Text)
            ' The Catch rolls back all four transactions; a failure during rollback is only
            ' reported.
            Try
                frmParent.GLTx.Rollback() ' Rollback all database operations
                frmParent.StockTx.Rollback() ' Rollback all database operations
                frmParent.ClassTx.Rollback() ' Rollback all database operations
                frmParent.AudTx.Rollback() ' Rollback all database operations

            Catch ex2 As Exception
                MsgBox(ex2.Message, 64, Me.Text)
            End Try

        End Try

    End Sub

    ''' <summary>
    ''' Only ever sets ModInd to "Y"; the caller starts it at "N". It compares the date, the
    ''' description, the row count and each row's quantities and total, as strings, against what
    ''' RetrieveData captured. For example, a loaded Qty of 2 edited to 3 counts as a change.
    ''' </summary>
    Private Sub ModifyCheck(ByRef ModInd)
        If CDate(dtpDate.Text) <> CDate(DateOld) Then ModInd = "Y"
        If txtDescription.Text <> DescriptionOld Then ModInd = "Y"

        If dgvSales.Rows.Count <> ArrQty.Count Then
            ModInd = "Y"
        Else
            For i = 0 To dgvSales.Rows.Count - 1
                If dgvSales.Rows(i).Cells("clmQty").Value <> ArrQty.Item(i).ToString Then ModInd = "Y"
                If dgvSales.Rows(i).Cells("clmAltQty").Value <> ArrAltQty.Item(i).ToString Then ModInd = "Y"
                If dgvSales.Rows(i).Cells("clmTotal").Value <> ArrItemAmount.Item(i).ToString Then ModInd = "Y"
            Next
        End If
    End Sub

    ''' <summary>
    ''' Pending grid edits are committed first so that the checks see them. Save and Delete need a
    ''' non-empty VarAction. Save on an unchanged loaded record is refused, Delete needs a loaded
    ''' record, and Print is refused for unsaved or changed records.
    ''' </summary>
    Private Sub tbrButtons_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        'Declare the temp variable for the button
        Dim Button As ToolBarButton = e.Button
        Dim ModInd = "N"

        CommitGridEdit(Me)

        'Save and Delete Buttons need permission
        If Button.Equals(tbrSave) Or Button.Equals(tbrDelete) Then
            If VarAction = "" Then
                MsgBox("User does not have Permission to carry out operation", 64, Me.Text)
                Exit Sub
            End If
        End If

        If Button.Equals(tbrSave) Then
            ' A loaded record becomes "MODIFY" only when ModifyCheck reports a difference;
            ' otherwise the save is cancelled.
            If VarAction = "DELETE" Then
                Call ModifyCheck(ModInd)
                If ModInd = "Y" Then
                    VarAction = "MODIFY"
                Else
                    MsgBox("There are no changes made to the record, Save operation cancelled", 64, Me.Text)
                    Exit Sub
                End If
            End If
            'Perform Management if Changes have been made
            Call ManageData()
        End If

        If Button.Equals(tbrDelete) Then
            ' Only a record loaded with modify rights has VarAction "DELETE".
            If VarAction <> "DELETE" Then
                MsgBox("Please call up the record before deleting", 64, Me.Text)
                Exit Sub
            End If
            Call ManageData()
        End If


        If Button.Equals(tbrPrint) Then
            If VarAction = "ADD" Then
                MsgBox("record not in Database for print, please save record before printing", 64, Me.Text)
                Exit Sub
            End If
            If VarAction = "DELETE" Then
                Call ModifyCheck(ModInd)
                If ModInd = "Y" Then
                    MsgBox("Changes made to record, Please save record before printing", 64, Me.Text)
                    Exit Sub

                End If
            End If
            If VarAction = "MODIFY" Then
                MsgBox("Please save record before printing", 64, Me.Text)
                Exit Sub
            End If
        End If


        If Button.Equals(tbrClose) Then
            Me.Close()
        End If

        ' New clears the form, proposes the next number, and lets RetrieveData grant ADD if the
        ' user has add rights.
        If Button.Equals(tbrNew) Then
            Try
                ClearControls()
                NextNumber("POSLastSalesReturnsNumber", "POSSalesReturnsPrefix", txtReturnNumber.Text, Prefix)
                RetrieveData()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Loads every row of the sale or invoice. The header row gives the sales date and customer,
    ''' and each item row is shown with the whole sold quantity as the default return quantity. The
    ''' same values fill the bought columns that CheckData compares against.
    ''' </summary>
    Private Sub txtSalesNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalesNumber.LostFocus
        Dim VoucherRowFound
        Dim Stock
        Dim DisplayType = "Sales"

        Dim UnitPrice, QtyBought, AltQtyBought, UnitOfMeasure, AltUnitOfMeasure As Object
        Dim AltUnitPrice, ItemQty, AltItemQty As Object
        Dim ItemCode As Object


        If txtSalesNumber.Text = "" Then
            Exit Sub
        End If

        frmParent.DBIndex = 3
        Cx()
        frmParent.Conn.Open()
        DBSelect("select * from Sales where CompanyCode='" & _
                            frmParent.CoyCode & "' " & _
                            "and VoucherNumber='" & txtSalesNumber.Text.Replace("'", "''") & "' order by SerialNo asc")

        If frmParent.display.HasRows = False Then
            frmParent.Conn.Close()
            frmParent.Conn.Open()
            DBSelect("select * from Invoices where CompanyCode='" & _
                                frmParent.CoyCode & "' " & _
                                "and VoucherNumber='" & txtSalesNumber.Text.Replace("'", "''") & "' order by SerialNo asc")

            If frmParent.display.HasRows = False Then
                frmParent.Conn.Close()
                MsgBox("Sales Number not found in the system, please input the correct Sales Number", 64, Me.Text)
                txtSalesNumber.Text = ""
                Exit Sub
            Else
                DisplayType = "Invoice"
            End If
        End If

        ' Enquiry rights are checked only after the query has run. Without them the connection is
        ' closed and the sales number is cleared.
        If frmParent.POSTrSalesReturnsENQ <> 1 Then
            frmParent.Conn.Close()
            MsgBox("User not authorised to do Sales Returns Enquiry", 64, Me.Text)
            txtSalesNumber.Text = ""
            Exit Sub
        End If

        dgvSales.Rows.Clear()
        txtTotalValue.Text = 0
        Do While frmParent.display.Read()
            If frmParent.display("SerialNo") = 0 Then
                txtSalesDate.Text = Format(frmParent.display("TransDate"), "dd/MMM/yyyy")
                If DisplayType = "Sales" Then
                    CustomerType = frmParent.display("CustomerType")  '"Registered" ' line is in a better position with foreign currency
                Else
                    CustomerType = "Registered"
                End If

                CustomerValue = frmParent.display("CustomerCode")

                'Locate all Customers Considering their currencies
                If CustomerType = "Registered" Then
                    VoucherRowFound = Nothing
                    VoucherRowFound = frmParent.CustomerDs.Tables(0).Select("CustomerNo='" & QuoteText(CustomerValue) & "'")
                    If VoucherRowFound.GetUpperBound(0) >= 0 Then
                        txtCustomer.Text = VoucherRowFound(0)("CustName")
                    End If
                End If

            Else
                ItemCode = frmParent.display("StockItem")
                UnitOfMeasure = ""
                AltUnitOfMeasure = ""
                Stock = Nothing
                Stock = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & ItemCode.replace("'", "''") & "'")

                If Stock.GetUpperBound(0) >= 0 Then
                    ItemCode = Stock(0)("StockDesc")
                    UnitOfMeasure = Stock(0)("UnitOfMeasure")
                    AltUnitOfMeasure = Stock(0)("AltUnitOfMeasure")
                End If


                ItemQty = 0
                AltItemQty = 0

                ' The price shown is the sale's unit price, which RowValidating multiplies by the
                ' bulk quantity.
                UnitPrice = Format(frmParent.display("UnitPrice"), "Standard")
                AltUnitPrice = Format(frmParent.display("AltUnitPrice"), "Standard")
                SalesLocation = frmParent.display("SalesLocations")


                AltQtyBought = ""
                QtyBought = ""

                If UnitOfMeasure <> "" Then
                    ItemQty = frmParent.display("ItemQty") \ frmParent.display("BulkRetFact") ' \ is a whole number divide
                    AltItemQty = frmParent.display("ItemQty") Mod frmParent.display("BulkRetFact") ' mod to get the remainder
                End If

                ' Without an alternative unit, the quantity is a plain division and may be
                ' fractional, for example 30 / 12 = 2.5.
                If AltUnitOfMeasure = "" Then ItemQty = frmParent.display("ItemQty") / frmParent.display("BulkRetFact") : AltItemQty = 0

                ' The values follow the grid's column order. ItemQty and AltItemQty are repeated
                ' into the bought columns, so returning the full quantity passes CheckData.
                dgvSales.Rows.Add(frmParent.display("SerialNo"), ItemCode, ItemQty, AltItemQty, Format(frmParent.display("ItemAmount"), "Standard"), frmParent.display("BulkRetFact"), _
                                  frmParent.display("StockItem"), "", ItemQty, AltItemQty, UnitPrice)
                ' The total adds each line's ItemAmount unformatted; it is formatted only when
                ' CalculateItemTotal runs.
                txtTotalValue.Text = CDbl(txtTotalValue.Text) + frmParent.display("ItemAmount")

            End If

        Loop
        frmParent.Conn.Close()

    End Sub


    ''' <summary>
    ''' Nothing happens on each keystroke; the sale is loaded on LostFocus instead.
    ''' </summary>
    Private Sub txtSalesNumber_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSalesNumber.TextChanged

    End Sub

    ''' <summary>
    ''' Clicks in grid cells need no handling; edits are processed in RowValidating.
    ''' </summary>
    Private Sub dgvSales_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSales.CellContentClick

    End Sub
End Class
