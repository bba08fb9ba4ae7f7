''' <summary>
''' Delivery note: delivers the stock items of a sale or invoice (SalesTransactions) from stock
''' locations. A line holds the ordered quantity, what earlier notes delivered, and what this note
''' delivers. VarAction works as in frmStockIssue; with delivery note authorisation on (AuthDeliveryNote), new notes
''' go to DeliveryNote2. frmSales delivers on sale through AddTransactions, AddTransactionItems and
''' PrintDeliveryItems, on its own open stock transaction.
''' </summary>
Public Class frmDeliveryNote
    ''' <summary>
    ''' ds is filled by PrintDeliveryItems for frmDeliveryNotePrint. StockDs holds the retrieved
    ''' note's stored rows (header and lines); CheckData passes it as the old quantities when
    ''' modifying.
    ''' </summary>
    Public ds As DataSet, StockDs As DataTable
    ''' <summary>
    ''' PrintVoucherNo is set by AddTransactions or the Print button and read by PrintDeliveryItems;
    ''' DeliveryNoteFormat is taken from InvoiceSettings while printing.
    ''' </summary>
    Public DeliveryNoteFormat, PrintVoucherNo
    Dim i As Integer
    ''' <summary>
    ''' VarAction is "" (no permitted action), "ADD" (new number), "VIEW" (only while RetrieveData
    ''' loads), "DELETE" (retrieved note the user may change), or "MODIFY" (set at Save once
    ''' ModifyCheck finds changes). A caller sets VoucherNo before showing the form to open that
    ''' note. DescriptionOld and DateOld are the snapshot ModifyCheck compares against, and
    ''' CustomerCode and SalesDate come from the sale's header row.
    ''' </summary>
    Public VarAction, Prefix, ExtVoucherNumber, VoucherNo, RetrGRNAuth, RetrCredtedby, DescriptionOld, DateOld, CustomerCode, SalesDate
    ''' <summary>
    ''' Per grid row, after retrieval: the sale SerialNo, the location and the total quantity in
    ''' alternative units. ModifyCheck compares them by row index.
    ''' </summary>
    Public ArrSN As New ArrayList, ArrLocations As New ArrayList, ArrQty As New ArrayList

    Private Sub frmDeliveryNote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            DoubleBuffered = True
            FormDesign.ButtonImages("LookUp", btnLookup)
            tbrButtons.ImageList = frmParent.ImageList1
            VarAction = ""
            ' Only users with data-entry rights on delivery notes start in ADD mode; otherwise
            ' Save and Delete are refused.
            If frmParent.INVTrDelNoteDAT = 1 Then VarAction = "ADD"
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            dtpDate.Value = frmParent.lblSysDate.Text
            ' AutoVoucherNo decides whether the date may be changed for "Delivery Note".
            dtpDate.Enabled = AutoVoucherNo.DisableTransDate("Delivery Note")
            LoadDataSets.StockItem("Load", "Y", "N", "No")
            LoadDataSets.StockLocation("Load", "Y")
            clmStockItem.DataSource = frmParent.StockItemDs.Tables(0)
            clmStockItem.DisplayMember = "StockDesc"
            clmStockItem.ValueMember = "ItemCode"
            clmLocation.DataSource = frmParent.StockLocationDs.Tables(0)
            clmLocation.DisplayMember = "Description"
            clmLocation.ValueMember = "EntryCode"
            ' The sale sources offered are the distinct non-blank TransSource values found in
            ' SalesTransactions.
            Dim Sources As DataTable = PostVouchers.PostQuery(3, "SELECT distinct(TransSource) from SalesTransactions where CompanyCode=?", frmParent.CoyCode & "")
            cmbSalesSource.Items.Clear()
            For Each Rw As DataRow In Sources.Rows
                If Rw(0) & "" <> "" Then cmbSalesSource.Items.Add(Rw(0) & "")
            Next
            ' The next delivery note number and its Prefix come from the LastDelNoteNumber and
            ' DelNotePrefix settings.
            AutoVoucherNo.NextNumber("LastDelNoteNumber", "DelNotePrefix", txtDeliveryNoteNumber.Text, Prefix)
            ExtVoucherNumber = ""
            ' When a caller passed a number, that note is opened and VoucherNo is cleared.
            ' ExtVoucherNumber "Y" makes RetrieveData lock the number, toolbar and lookup, and
            ' makes LostFocus skip reloading.
            If VoucherNo & "" <> "" Then
                txtDeliveryNoteNumber.Text = VoucherNo
                VoucherNo = ""
                ExtVoucherNumber = "Y"
                RetrieveData()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the delivery note header (SerialNo 0) on the open stock transaction. TableSuffix "2"
    ''' writes to DeliveryNote2 (waiting for authorisation). SalesDate defaults to TransDate.
    ''' </summary>
    Public Sub AddTransactions(ByVal VoucherNumber, ByVal CustomerCode, ByVal SalesSource, ByVal SalesVoucherNumber, ByVal TransDate, ByVal ItemDesc, ByVal Authorise, ByVal Credtedby, ByVal TableSuffix, Optional ByVal SalesDate = Nothing)
        If SalesDate Is Nothing Then SalesDate = TransDate
        ' frmSales hands ItemDesc over with its quotes doubled for SQL text; it goes in as a parameter.
        PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "insert into DeliveryNote" & TableSuffix & "(CompanyCode,AcctYear,VoucherNumber,SerialNo,TransDate,CustomerCode,SalesSource, " & _
                                "SalesVoucherNumber,SalesDate,ItemDesc,Authorise,Credtedby) values(?,?,?,0,?,?,?,?,?,?,?,?)", frmParent.CoyCode, frmParent.AcctYear, _
                                VoucherNumber, CDate(TransDate), CustomerCode, SalesSource, SalesVoucherNumber, CDate(SalesDate), Replace(ItemDesc & "", "''", "'"), Authorise, Credtedby)
        ' Kept so that a print right after the save prints this note.
        PrintVoucherNo = VoucherNumber
    End Sub

    ''' <summary>
    ''' Writes one delivered line (Qty in alternative units) on the open stock transaction.
    ''' </summary>
    Public Sub AddTransactionItems(ByVal VoucherNumber, ByVal SerialNo, ByVal StockItem, ByVal Location, ByVal SalesSource, ByVal SalesVoucherNumber, ByVal Qty, ByVal BulkRetFact, ByVal TableSuffix)
        ' Each line keeps the sale's source, voucher and line SerialNo. This lets LoadSalesItems
        ' add up what earlier notes delivered against each sale line.
        PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "insert into DeliveryNote" & TableSuffix & "(CompanyCode,AcctYear,VoucherNumber,SerialNo,StockItem,StockLocations,SalesSource, " & _
                                "SalesVoucherNumber,ItemQty,BulkRetFact) values(?,?,?,?,?,?,?,?,?,?)", frmParent.CoyCode, frmParent.AcctYear, VoucherNumber, _
                                CInt(SerialNo), StockItem, Location, SalesSource, SalesVoucherNumber, CDbl(Qty), CInt(BulkRetFact))
    End Sub

    ''' <summary>
    ''' Prints the delivery note last written (PrintVoucherNo) in the layout chosen in the invoice
    ''' settings (DeliveryNoteFormat): fills ds (DeliveryNoteHead, DeliveryNote) and opens
    ''' frmDeliveryNotePrint.
    ''' </summary>
    Public Sub PrintDeliveryItems()
        Try
            Dim NoteDs As New DataSet
            ' The whole year's DeliveryNote rows are read and then filtered in memory.
            ' DeliveryNote2 is not read, so a note still waiting for authorisation reports "not
            ' found".
            NoteDs.Tables.Add(PostVouchers.PostQuery(3, "select * from DeliveryNote where CompanyCode=? and AcctYear=? order by SerialNo", frmParent.CoyCode & "", frmParent.AcctYear & ""))
            NoteDs.Tables.Add(PostVouchers.PostQuery(3, "select ItemCode,StockDesc,UnitOfMeasure,AltUnitOfMeasure from StockItems where CompanyCode=?", frmParent.CoyCode & ""))
            NoteDs.Tables.Add(PostVouchers.PostQuery(3, "select CustomerNo,Surname,FirstName,OtherName,HomeAddress from Customers where CompanyCode=?", frmParent.CoyCode & ""))
            NoteDs.Tables.Add(PostVouchers.PostQuery(1, "select * from InvoiceSettings where CompanyCode=?", frmParent.CoyCode & ""))
            Dim Lines() As DataRow = NoteDs.Tables(0).Select("VoucherNumber='" & Replace(PrintVoucherNo & "", "'", "''") & "'", "SerialNo asc")
            If Lines.Length = 0 Then MsgBox("Delivery Note not found", MsgBoxStyle.Information, Text) : Exit Sub
            ds = New InventoryDataset
            Dim Head As DataRow = ds.Tables("DeliveryNoteHead").Rows.Add()
            Dim SN = 0
            ' "Format 1" is used when the company has no InvoiceSettings row.
            DeliveryNoteFormat = "Format 1"
            If NoteDs.Tables(3).Rows.Count > 0 Then
                Dim Setting As DataRow = NoteDs.Tables(3).Rows(0)
                DeliveryNoteFormat = Setting("DeliveryNoteFormat") & ""
                Head("TopAddr") = Setting("TopAddr") & "" : Head("Branch1") = Setting("Branch1") & ""
                Head("Branch2") = Setting("Branch2") & "" : Head("Branch3") = Setting("Branch3") & ""
                ' HeaderImage is stored as Base64 text and decoded to bytes for the logo.
                If Setting("HeaderImage") & "" <> "" Then Head("CoyLogo") = Convert.FromBase64String(Setting("HeaderImage") & "")
            End If
            For Each Rw As DataRow In Lines
                ' The SerialNo 0 row is the header; every other row is a delivered line.
                If Rw("SerialNo") = 0 Then
                    Head("CoyName") = frmParent.CoyName : Head("CoyName2") = frmParent.CoyName
                    Head("VoucherNumber") = Rw("VoucherNumber") : Head("TransDate") = Rw("TransDate") : Head("UserID") = frmParent.UID
                    Head("ReceiptCaption") = "DELIVERY NOTE" : Head("ReceiptCaption2") = Rw("ItemDesc") & ""
                    Head("OrderNoStr") = Rw("SalesSource") & " No: " & Rw("SalesVoucherNumber")
                    If Not IsDBNull(Rw("SalesDate")) Then Head("OrderDateStr") = Rw("SalesSource") & " Date: " & Format(Rw("SalesDate"), "dd/MMM/yyyy")
                    Dim Cust() As DataRow = NoteDs.Tables(2).Select("CustomerNo='" & Replace(Rw("CustomerCode") & "", "'", "''") & "'")
                    ' The customer code is shown when the customer is not in Customers.
                    Head("CustomerName") = Rw("CustomerCode") & ""
                    If Cust.Length > 0 Then
                        Head("CustomerName") = Trim(Cust(0)("Surname") & " " & Cust(0)("FirstName") & " " & Cust(0)("OtherName"))
                        Head("CustomerAddress") = Cust(0)("HomeAddress") & ""
                    End If
                Else
                    Dim Item() As DataRow = NoteDs.Tables(1).Select("ItemCode='" & Replace(Rw("StockItem") & "", "'", "''") & "'")
                    Dim Desc = Rw("StockItem") & "", Factor As Integer = CInt(Rw("BulkRetFact"))
                    ' A factor below 1 counts as 1, so the divisions below never divide by zero.
                    If Factor < 1 Then Factor = 1
                    If Item.Length > 0 Then
                        ' ItemQty is stored in alternative units. With ItemQty 27 and factor 12,
                        ' the text reads 2 in UnitOfMeasure and, when an alternative unit exists,
                        ' 3 in AltUnitOfMeasure.
                        Desc = Item(0)("StockDesc") & " (" & (CDbl(Rw("ItemQty")) \ Factor) & " " & Item(0)("UnitOfMeasure")
                        If Item(0)("AltUnitOfMeasure") & "" <> "" Then Desc = Desc & " , " & (CDbl(Rw("ItemQty")) Mod Factor) & " " & Item(0)("AltUnitOfMeasure")
                        Desc = Desc & ")"
                    End If
                    ' Printed lines are numbered 1, 2, 3… whatever SerialNo gaps the stored lines
                    ' have.
                    SN = SN + 1
                    Dim Line As DataRow = ds.Tables("DeliveryNote").Rows.Add()
                    ' ScreenQty is in main units, e.g. 27 / 12 = 2.25.
                    Line("SerialNumber") = SN : Line("Description") = Desc : Line("ScreenQty") = CDbl(Rw("ItemQty")) / Factor
                End If
            Next
            ' Closing first makes the print form load again from the new ds.
            frmDeliveryNotePrint.Close()
            frmDeliveryNotePrint.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the stock lines of the chosen sale with the quantity ordered, what other delivery
    ''' notes delivered, and, for a new note, the rest as this note's quantity.
    ''' </summary>
    Private Sub LoadSalesItems()
        dgvDeliveryNote.Rows.Clear()
        ' Customer and sale date are reset so a failed lookup leaves none from an earlier sale.
        lblCustomer.Text = "" : CustomerCode = "" : SalesDate = Nothing
        Dim SalesDs As New DataSet
        SalesDs.Tables.Add(PostVouchers.PostQuery(3, "select * from SalesTransactions where CompanyCode=? and AcctYear=? order by SerialNo", frmParent.CoyCode & "", frmParent.AcctYear & ""))
        SalesDs.Tables.Add(PostVouchers.PostQuery(3, "select * from DeliveryNote where CompanyCode=? and AcctYear=? and SerialNo<>0", frmParent.CoyCode & "", frmParent.AcctYear & ""))
        SalesDs.Tables.Add(PostVouchers.PostQuery(3, "select CustomerNo,Surname,FirstName,OtherName from Customers where CompanyCode=?", frmParent.CoyCode & ""))
        Dim Filter = "TransSource='" & Replace(cmbSalesSource.Text, "'", "''") & "' and VoucherNumber='" & Replace(txtSalesVoucherNo.Text, "'", "''") & "'"
        Dim SaleRows() As DataRow = SalesDs.Tables(0).Select(Filter, "SerialNo asc")
        If SaleRows.Length = 0 Then MsgBox(cmbSalesSource.Text & " Number-> " & txtSalesVoucherNo.Text & " not found", MsgBoxStyle.Information, Text) : Exit Sub
        For Each Rw As DataRow In SaleRows
            ' The sale's SerialNo 0 row supplies the customer and the sale date used as SalesDate
            ' on the note.
            If Rw("SerialNo") = 0 Then
                CustomerCode = Rw("CustomerCode") & "" : SalesDate = Rw("TransDate")
                lblCustomer.Text = CustomerCode
                Dim Cust() As DataRow = SalesDs.Tables(2).Select("CustomerNo='" & Replace(CustomerCode, "'", "''") & "'")
                If Cust.Length > 0 Then lblCustomer.Text = Trim(Cust(0)("Surname") & " " & Cust(0)("FirstName") & " " & Cust(0)("OtherName")) & " (" & CustomerCode & ")"
            ElseIf Rw("StockItem") & "" <> "" Then
                Dim Factor As Integer = 1
                ' A missing or non-positive BulkRetFact counts as 1.
                If Not IsDBNull(Rw("BulkRetFact")) AndAlso CInt(Rw("BulkRetFact")) > 1 Then Factor = CInt(Rw("BulkRetFact"))
                Dim Ordered As Double = CDbl(Rw("ItemQty")), Delivered As Double = 0
                ' These are the quantities already delivered against this sale line by other
                ' notes. This note's own number is excluded, so a modified note does not count
                ' against itself.
                Dim Given() As DataRow = SalesDs.Tables(1).Select("SalesSource='" & Replace(cmbSalesSource.Text, "'", "''") & "' and SalesVoucherNumber='" & _
                                         Replace(txtSalesVoucherNo.Text, "'", "''") & "' and SerialNo=" & CInt(Rw("SerialNo")) & " and VoucherNumber<>'" & Replace(txtDeliveryNoteNumber.Text, "'", "''") & "'")
                For Each G As DataRow In Given
                    Delivered = Delivered + CDbl(G("ItemQty"))
                Next
                Dim Rest As Double = Ordered - Delivered
                ' Over-delivery is clamped to 0. Outside ADD the note's own cells start at 0, and
                ' RetrieveData fills them from the stored lines.
                If Rest < 0 Or VarAction <> "ADD" Then Rest = 0
                Dim Location = ""
                If Rw.Table.Columns.Contains("SalesLocations") Then Location = Rw("SalesLocations") & ""
                ' The unit and alternative cells split the rest: ordered 27, delivered 5, factor
                ' 12 give rest 22, shown as 1 unit and 10 alternative. clmRest keeps the unclamped
                ' 22 for CheckData.
                dgvDeliveryNote.Rows.Add(Rw("SerialNo"), Rw("StockItem"), Location, QtyText(Ordered, Factor), QtyText(Delivered, Factor), _
                                         Int(Rest) \ Factor, Rest - (Int(Rest) \ Factor) * Factor, Factor, Ordered - Delivered)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows an alternative-unit quantity as "units , remainder", e.g. 27 with factor 12 gives "2 ,
    ''' 3". With a factor of 1 or less, it gives the plain number.
    ''' </summary>
    Private Function QtyText(ByVal Qty As Double, ByVal Factor As Integer) As String
        If Factor <= 1 Then Return CStr(Qty)
        Return (Int(Qty) \ Factor) & " , " & (Qty - (Int(Qty) \ Factor) * Factor)
    End Function

    Private Sub btnLoadSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadSales.Click
        Try
            ' Both the source and the voucher number are needed to find the sale rows.
            If cmbSalesSource.Text = "" Or txtSalesVoucherNo.Text = "" Then MsgBox("Please select the Sales Source and supply the Sales Voucher Number", MsgBoxStyle.Information, Text) : Exit Sub
            LoadSalesItems()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    Private Sub dgvDeliveryNote_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDeliveryNote.CellContentClick
    End Sub

    Private Sub dgvDeliveryNote_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvDeliveryNote.DataError
        ' A combo value missing from its list, such as an item code no longer loaded, is added
        ' when the column has no DataSource. The error is suppressed either way, so the row keeps
        ' its value. Other errors are shown.
        If e.Exception.Message = "DataGridViewComboBoxCell value is not valid." Then
            Dim value As Object = dgvDeliveryNote.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If Not CType(dgvDeliveryNote.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Contains(value) Then
                If CType(dgvDeliveryNote.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).DataSource Is Nothing Then CType(dgvDeliveryNote.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Add(value)
                e.ThrowException = False
            End If
        Else
            MsgBox(e.Exception.Message, MsgBoxStyle.Information, "Data Input Error")
        End If
    End Sub

    Private Sub dgvDeliveryNote_RowValidating(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles dgvDeliveryNote.RowValidating
        Try
            dgvDeliveryNote.EndEdit()
            Dim Rw = dgvDeliveryNote.Rows(e.RowIndex)
            For Each Col In New String() {"clmUnitQty", "clmAltUnitQty"}
                ' Blank quantities become 0 so that RowQty and CheckData can convert them. A
                ' non-numeric value cancels validation and keeps the user on the row.
                If Rw.Cells(Col).Value Is Nothing OrElse Rw.Cells(Col).Value & "" = "" Then Rw.Cells(Col).Value = 0
                If Not IsNumeric(Rw.Cells(Col).Value) Then
                    MsgBox("Quantity must be numeric", MsgBoxStyle.Information, Text)
                    Rw.Cells(Col).ErrorText = "Quantity must be numeric"
                    e.Cancel = True
                    Exit Sub
                End If
                Rw.Cells(Col).ErrorText = ""
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Function RowQty(ByVal i As Integer) As Double
        ' Total quantity in alternative units: unit quantity × factor + alternative quantity, e.g.
        ' 1 × 12 + 10 = 22. ItemQty and clmRest use the same scale.
        Return CDbl(dgvDeliveryNote.Rows(i).Cells("clmUnitQty").Value) * CInt(dgvDeliveryNote.Rows(i).Cells("clmBulkRetFact").Value) + CInt(dgvDeliveryNote.Rows(i).Cells("clmAltUnitQty").Value)
    End Function

    ''' <summary>
    ''' Each delivered quantity must fit what is still to be delivered and the stock balance of its
    ''' location (a modified note counts its own earlier quantity back in).
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        ' ErrorInd is set to "Y" on the first failure; ManageData then stops before anything is
        ' written.
        If txtDeliveryNoteNumber.Text = "" Then MsgBox("Delivery Note Number cannot be blank", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
        ' A delete needs only the number.
        If VarAction = "DELETE" Then Exit Sub
        If dtpDate.Value > Now Then MsgBox("Delivery Date cannot be greater than Today", MsgBoxStyle.Information, Text) : dtpDate.Value = Now : ErrorInd = "Y" : Exit Sub
        Dim Msg As String = ""
        ' PostVouchers reports through Msg and ErrorInd when the date fails its period check for
        ' the accounting year.
        PostVouchers.GetPeriodNo(frmParent.AcctYear, dtpDate.Text, "0", Msg, ErrorInd)
        If ErrorInd = "Y" Then MsgBox(Msg, MsgBoxStyle.Information, Me.Text) : Exit Sub
        If CustomerCode & "" = "" And dgvDeliveryNote.Rows.Count = 0 Then MsgBox("Please load the Sales Voucher to deliver", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
        Dim TransDs As New DataSet
        ' The year's stock transactions are read once and reused for every row's balance check.
        TransDs.Tables.Add(PostVouchers.PostQuery(3, "Select * from StockTransactions where CompanyCode=? and AcctYear=? order by TransDate,StockTakeIndex", frmParent.CoyCode & "", frmParent.AcctYear & ""))
        Dim Lines = 0
        For i = 0 To dgvDeliveryNote.Rows.Count - 1
            Dim Rw = dgvDeliveryNote.Rows(i)
            If Not IsNumeric(Rw.Cells("clmUnitQty").Value) OrElse CDbl(Rw.Cells("clmUnitQty").Value) < 0 Then MsgBox("Unit of measure Quantity on Row-> " & i + 1 & " must be numeric and not less than zero", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
            If Not IsNumeric(Rw.Cells("clmAltUnitQty").Value) OrElse CInt(Rw.Cells("clmAltUnitQty").Value) < 0 Then MsgBox("Alternative Unit of measure Quantity on Row-> " & i + 1 & " must be numeric and not less than zero", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
            ' Rows with nothing to deliver are skipped here, and are neither written nor counted.
            If RowQty(i) = 0 Then Continue For
            ' With factor 12, an alternative quantity of 12 or more must be entered as whole units
            ' instead.
            If CInt(Rw.Cells("clmAltUnitQty").Value) >= CInt(Rw.Cells("clmBulkRetFact").Value) And CInt(Rw.Cells("clmBulkRetFact").Value) > 1 Then
                MsgBox("Alternative Unit of measure Quantity cannot be Greater than or Equal to No of equivalent unit of measure quantity on Row-> " & i + 1, MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
            End If
            If Rw.Cells("clmLocation").Value & "" = "" Or Rw.Cells("clmLocation").Value & "" = "New" Then MsgBox("Delivery Location on Row-> " & i + 1 & " must be selected", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
            ' clmRest excludes this note's own earlier quantity, so a modified note may keep or
            ' lower what it already delivered.
            If RowQty(i) > CDbl(Rw.Cells("clmRest").Value) Then MsgBox("Quantity on Row-> " & i + 1 & " is more than the quantity still to be delivered", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
            Msg = ""
            Dim OldDt As DataTable = Nothing
            ' On MODIFY, the stored lines of this note are passed so that AutoVoucherNo can count
            ' their old quantities back into the location balance.
            If VarAction = "MODIFY" Then OldDt = StockDs
            AutoVoucherNo.CheckNegativeBalance(Format(dtpDate.Value, "yyyy/MM/dd"), VarAction, Msg, TransDs.Tables(0), Rw.Cells("clmLocation").Value, Rw.Cells("clmStockItem").Value, RowQty(i), OldDt, "StockItem", "ItemQty")
            If Msg <> "" Then MsgBox(Msg, MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
            Lines = Lines + 1
        Next
        ' A note must deliver at least one non-zero line.
        If Lines = 0 Then MsgBox("There must be at least one item to deliver", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
    End Sub

    Private Sub DeleteData()
        ' Both the live and the waiting table are cleared for this number, header and lines,
        ' inside the open stock transaction. MODIFY then writes the note afresh.
        PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "delete from DeliveryNote where CompanyCode=? and AcctYear=? and VoucherNumber=?", frmParent.CoyCode, frmParent.AcctYear, txtDeliveryNoteNumber.Text)
        PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "delete from DeliveryNote2 where CompanyCode=? and AcctYear=? and VoucherNumber=?", frmParent.CoyCode, frmParent.AcctYear, txtDeliveryNoteNumber.Text)
    End Sub

    Private Sub ClearControls()
        ' VarAction is left blank; the following RetrieveData or the New button sets it again.
        VarAction = ""
        dtpDate.Value = frmParent.lblSysDate.Text
        txtDescription.Text = "" : txtSalesVoucherNo.Text = "" : cmbSalesSource.SelectedItem = Nothing
        lblCustomer.Text = "" : CustomerCode = "" : SalesDate = Nothing
        DescriptionOld = "" : DateOld = frmParent.lblSysDate.Text
        ArrSN.Clear() : ArrLocations.Clear() : ArrQty.Clear()
        StockDs = Nothing
        dgvDeliveryNote.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Loads the note: its header, then the sale's lines with this note's quantities in them.
    ''' </summary>
    Private Sub RetrieveData()
        Dim NoteDs As New DataSet
        NoteDs.Tables.Add(PostVouchers.PostQuery(3, "select * from DeliveryNote where CompanyCode=? and AcctYear=? order by SerialNo asc", frmParent.CoyCode & "", frmParent.AcctYear & ""))
        ' StockDs gets the table's schema and only this number's rows, header included.
        StockDs = NoteDs.Tables(0).Clone
        For Each Rw As DataRow In NoteDs.Tables(0).Select("VoucherNumber='" & txtDeliveryNoteNumber.Text.Replace("'", "''") & "'", "SerialNo asc")
            StockDs.ImportRow(Rw)
        Next
        If StockDs.Rows.Count = 0 Then
            ' A number with no stored note becomes a new note, for users with data-entry rights.
            If frmParent.INVTrDelNoteDAT = 1 Then VarAction = "ADD"
            Exit Sub
        End If
        ' The note exists but the user may not view it, so nothing is loaded and VarAction stays
        ' blank.
        If frmParent.INVTrDelNoteENQ <> 1 Then MsgBox("User not authorised to do Enquiry on Delivery Note", MsgBoxStyle.Information, Text) : Exit Sub
        ' VIEW during loading makes LoadSalesItems leave this note's quantity cells at 0.
        VarAction = "VIEW"
        Dim Head() As DataRow = StockDs.Select("SerialNo=0")
        If Head.Length > 0 Then
            RetrGRNAuth = Head(0)("Authorise") & "" : RetrCredtedby = Head(0)("Credtedby") & ""
            txtDescription.Text = Head(0)("ItemDesc") & "" : DescriptionOld = txtDescription.Text
            dtpDate.Value = CDate(Head(0)("TransDate")) : DateOld = dtpDate.Text
            ' A source no longer in SalesTransactions is added so the combo can still show it.
            If Not cmbSalesSource.Items.Contains(Head(0)("SalesSource") & "") Then cmbSalesSource.Items.Add(Head(0)("SalesSource") & "")
            cmbSalesSource.SelectedItem = Head(0)("SalesSource") & ""
            txtSalesVoucherNo.Text = Head(0)("SalesVoucherNumber") & ""
            LoadSalesItems()
        End If
        For Each Rw As DataRow In StockDs.Select("SerialNo<>0")
            For i = 0 To dgvDeliveryNote.Rows.Count - 1
                Dim GRw = dgvDeliveryNote.Rows(i)
                ' Stored lines match grid rows through the sale line SerialNo.
                If CInt(GRw.Cells("clmSN").Value) = CInt(Rw("SerialNo")) Then
                    Dim Factor As Integer = CInt(GRw.Cells("clmBulkRetFact").Value)
                    GRw.Cells("clmLocation").Value = Rw("StockLocations") & ""
                    ' The stored quantity is split back, e.g. 22 with factor 12 gives 1 unit and
                    ' 10 alternative.
                    GRw.Cells("clmUnitQty").Value = Int(CDbl(Rw("ItemQty"))) \ Factor
                    GRw.Cells("clmAltUnitQty").Value = CDbl(Rw("ItemQty")) - (Int(CDbl(Rw("ItemQty"))) \ Factor) * Factor
                End If
            Next
        Next
        ' The snapshot is taken after filling, so ModifyCheck sees a change only when the user
        ' edits.
        For i = 0 To dgvDeliveryNote.Rows.Count - 1
            ArrSN.Add(dgvDeliveryNote.Rows(i).Cells("clmSN").Value) : ArrLocations.Add(dgvDeliveryNote.Rows(i).Cells("clmLocation").Value & "") : ArrQty.Add(RowQty(i))
        Next
        VarAction = ""
        ' Users with modify rights may change or delete the note; otherwise it stays read-only
        ' with VarAction "".
        If frmParent.INVTrDelNoteMOD = 1 Then VarAction = "DELETE"
        If ExtVoucherNumber <> "" Then
            txtDeliveryNoteNumber.Enabled = False : tbrButtons.Enabled = False : btnLookup.Visible = False
        End If
    End Sub

    Private Sub ModifyCheck(ByRef ModInd)
        ' ModInd is set to "Y" on any change. Description and date are compared as text.
        If txtDescription.Text <> DescriptionOld Or dtpDate.Text <> DateOld Then ModInd = "Y"
        If dgvDeliveryNote.Rows.Count <> ArrSN.Count Then ModInd = "Y" : Exit Sub
        For i = 0 To dgvDeliveryNote.Rows.Count - 1
            ' Rows are compared by index and total quantity, so 1 unit + 0 alternative and 0 + 12
            ' with factor 12 count as unchanged.
            If dgvDeliveryNote.Rows(i).Cells("clmLocation").Value & "" <> ArrLocations(i) & "" Or RowQty(i) <> CDbl(ArrQty(i)) Then ModInd = "Y"
        Next
    End Sub

    Private Sub ManageData()
        Dim ErrorInd = "", Msg = ""
        CheckData(ErrorInd)
        If ErrorInd = "Y" Then Exit Sub
        ' Only deletes ask for confirmation; every other check is done before the transaction
        ' opens.
        If VarAction = "DELETE" Then
            If MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Text) = vbCancel Then Exit Sub
        End If
        Try
            PostVouchers.PostOpenStock()
            ' MODIFY removes the old rows first and then writes the note again from the grid.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then DeleteData()
            If VarAction = "ADD" Then
                ' A new number is validated inside the open transaction; a failure rolls it back.
                AutoVoucherNo.ValidateVoucherNumber("DeliveryNote", "VoucherNumber", txtDeliveryNoteNumber.Text, "LastDelNoteNumber", ErrorInd, Prefix, "Y", Text, "Delivery Note", frmParent.MaxVoucherNo, 3, "Yes")
                If ErrorInd = "Y" Then RollbackOpen() : Exit Sub
            End If
            ' Only a new note under authorisation waits; a modified one is posted straight away.
            Dim Waiting As Boolean = (VarAction = "ADD" And frmParent.AuthDeliveryNote = 1)
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                Dim Suffix = "", Authoriser = frmParent.UID, Credtedby = frmParent.UID
                ' With authorisation on, rows go to DeliveryNote2. A new note has a blank
                ' authoriser, and a modified one keeps its retrieved authoriser and creator.
                If frmParent.AuthDeliveryNote = 1 Then
                    Suffix = "2"
                    If VarAction = "ADD" Then Authoriser = "" Else Authoriser = RetrGRNAuth : Credtedby = RetrCredtedby
                End If
                AddTransactions(txtDeliveryNoteNumber.Text, CustomerCode, cmbSalesSource.Text, txtSalesVoucherNo.Text, dtpDate.Value.Date, txtDescription.Text, Authoriser, Credtedby, Suffix, SalesDate)
                ' The lines just written are handed to InitialisePostings.DeliveryNote through its
                ' ds, in a table named DeliveryNote.
                InitialisePostings.ds = New DataSet
                Dim Tbl As New DataTable("DeliveryNote")
                For Each Col In New String() {"SN", "StockItem", "ItemLocation", "ItemQty", "BulkRetFact"}
                    Tbl.Columns.Add(Col)
                Next
                InitialisePostings.ds.Tables.Add(Tbl)
                For i = 0 To dgvDeliveryNote.Rows.Count - 1
                    If RowQty(i) = 0 Then Continue For
                    Dim Rw = dgvDeliveryNote.Rows(i)
                    AddTransactionItems(txtDeliveryNoteNumber.Text, Rw.Cells("clmSN").Value, Rw.Cells("clmStockItem").Value, Rw.Cells("clmLocation").Value, _
                                        cmbSalesSource.Text, txtSalesVoucherNo.Text, RowQty(i), Rw.Cells("clmBulkRetFact").Value, Suffix)
                    Tbl.Rows.Add(Rw.Cells("clmSN").Value, Rw.Cells("clmStockItem").Value, Rw.Cells("clmLocation").Value, RowQty(i), CInt(Rw.Cells("clmBulkRetFact").Value))
                Next
            End If
            ' A new note waiting for authorisation is posted when it is authorised.
            If Not Waiting Then
                ' Posting runs inside the same transaction, so a posting error rolls back the note
                ' rows as well.
                InitialisePostings.DeliveryNote(VarAction, Msg, ErrorInd, txtDeliveryNoteNumber.Text, dtpDate.Text)
                If ErrorInd = "Y" Then MsgBox(Msg, MsgBoxStyle.Information, Text) : RollbackOpen() : Exit Sub
            End If
            Dim AuditAction = ""
            If VarAction = "ADD" Then AuditAction = "Created New Delivery Note"
            If VarAction = "MODIFY" Then AuditAction = "Modified Existing Delivery Note"
            If VarAction = "DELETE" Then AuditAction = "Deleted Existing Delivery Note"
            ' The audit remarks list the header and each non-zero line.
            Dim Remarks = "Voucher Number=" & txtDeliveryNoteNumber.Text & "/Voucher Date=" & dtpDate.Text & "/SalesSource=" & cmbSalesSource.Text & _
                          "/SalesVoucherNo=" & txtSalesVoucherNo.Text & "/Customer=" & CustomerCode & "/Desc=" & txtDescription.Text
            For i = 0 To dgvDeliveryNote.Rows.Count - 1
                If RowQty(i) = 0 Then Continue For
                Remarks = Remarks & "/---Items Created--- StockItemCode=" & dgvDeliveryNote.Rows(i).Cells("clmStockItem").Value & "/Location=" & dgvDeliveryNote.Rows(i).Cells("clmLocation").Value & _
                          "/UnitQty=" & dgvDeliveryNote.Rows(i).Cells("clmUnitQty").Value & "/AltUnitQty=" & dgvDeliveryNote.Rows(i).Cells("clmAltUnitQty").Value
            Next
            AutoVoucherNo.AuditTransaction("Delivery Note", AuditAction, Remarks)
            ' Stock, class and audit transactions are each committed and their connections closed.
            frmParent.StockTx.Commit() : frmParent.ClassTx.Commit() : frmParent.AudTx.Commit()
            frmParent.StockPostConn.Close() : frmParent.ClassConn.Close() : frmParent.AudConn.Close()
            If VarAction = "ADD" Then MsgBox("Delivery Note-> " & txtDeliveryNoteNumber.Text & " Added Successfully", MsgBoxStyle.Information, Text)
            If VarAction = "MODIFY" Then MsgBox("Delivery Note-> " & txtDeliveryNoteNumber.Text & " Modified Successfully", MsgBoxStyle.Information, Text)
            If VarAction = "DELETE" Then MsgBox("Delivery Note-> " & txtDeliveryNoteNumber.Text & " Deleted Successfully", MsgBoxStyle.Information, Text)
            ClearControls()
            ' The saved number is reloaded, so a note just added opens in DELETE mode, and one
            ' just deleted comes back as a new note.
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
            ' A rollback that fails (the save had already committed) is shown.
            Try
                ' Each open transaction is rolled back.
                frmParent.StockTx.Rollback() : frmParent.ClassTx.Rollback() : frmParent.AudTx.Rollback()
            Catch exRollback As Exception
                MsgBox(exRollback.Message, MsgBoxStyle.Information, Text)
            End Try
            RollbackOpen()
        End Try
    End Sub

    Private Sub txtDeliveryNoteNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDeliveryNoteNumber.LostFocus
        Try
            ' Typing a number loads it, unless the note was opened by a caller or the box is
            ' blank.
            If ExtVoucherNumber & "" <> "" Or txtDeliveryNoteNumber.Text = "" Then Exit Sub
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtDeliveryNoteNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeliveryNoteNumber.TextChanged
    End Sub

    Private Sub dtpDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.LostFocus
        ' A future date is replaced with the current time.
        If dtpDate.Value > Now Then MsgBox("Delivery Date cannot be greater than Today") : dtpDate.Value = Now
    End Sub

    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            ' Looking up needs enquiry rights.
            If frmParent.INVTrDelNoteENQ <> 1 Then MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
            ClearControls()
            txtDeliveryNoteNumber.Text = ""
            frmDeliveryNoteLK.ShowDialog()
            ' RetrieveData loads whatever number is in txtDeliveryNoteNumber after the dialog
            ' closes; a blank number gives a new note.
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim ModInd = "N"
        ' Pending cell edits are committed first so that checks and saves see them.
        AutoVoucherNo.CommitGridEdit(Me)
        If e.Button.Equals(tbrSave) Or e.Button.Equals(tbrDelete) Then
            ' A blank VarAction means the user has no permission for the shown note.
            If VarAction = "" Then MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Text) : Exit Sub
        End If
        If e.Button.Equals(tbrSave) Then
            ' Saving a retrieved note becomes MODIFY, and only when ModifyCheck finds a change.
            If VarAction = "DELETE" Then
                ModifyCheck(ModInd)
                If ModInd <> "Y" Then MsgBox("There are no changes made to the record, Save operation cancelled", MsgBoxStyle.Information, Text) : Exit Sub
                VarAction = "MODIFY"
            End If
            ManageData()
        End If
        If e.Button.Equals(tbrDelete) Then
            ' Only a retrieved note the user may change, in DELETE mode, can be deleted.
            If VarAction <> "DELETE" Then MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Text) : Exit Sub
            ManageData()
        End If
        If e.Button.Equals(tbrPrint) Then
            ' Printing reads the stored note, so unsaved or changed notes are refused.
            If VarAction = "ADD" Then MsgBox("record not in Database for print, please save record before printing", MsgBoxStyle.Information, Text) : Exit Sub
            If VarAction = "MODIFY" Then MsgBox("Please save record before printing", MsgBoxStyle.Information, Text) : Exit Sub
            PrintVoucherNo = txtDeliveryNoteNumber.Text
            PrintDeliveryItems()
        End If
        If e.Button.Equals(tbrClose) Then Close()
        If e.Button.Equals(tbrNew) Then
            Try
                ClearControls()
                ' New clears the form, takes the next number and opens it through RetrieveData as
                ' a new note.
                AutoVoucherNo.NextNumber("LastDelNoteNumber", "DelNotePrefix", txtDeliveryNoteNumber.Text, Prefix)
                RetrieveData()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
End Class
