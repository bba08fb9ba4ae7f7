' Windows form that records a transfer of stock items between two locations, saved as one header
' row with SerialNo 0 and one row per item with the quantity converted to the smallest unit.
' Loading a transfer number through RetrieveData fills the controls and the ArrStockItem,
' ArrUnitQty and ArrAltUnitQty snapshot. VarAction moves between empty, ADD, DELETE and MODIFY,
' and it decides what the toolbar may do. Saving runs ManageData, which opens three database
' transactions, checks the data with CheckData, deletes and rewrites the rows, posts stock
' movements and an audit entry, and then commits or rolls back all three together. Grid events
' keep quantities numeric and serial numbers in order.
Imports MultiPurpose.DBCONN
Public Class frmStockTransfer
    ''' <summary>
    ''' ds holds the report data built by PrintData; StockDs holds the rows of the transfer last
    ''' loaded by RetrieveData.
    ''' </summary>
    Public ds As DataSet, StockDs As DataSet
    ''' <summary>
    ''' i is a form-level counter reused as the loop index by every row loop on this form.
    ''' </summary>
    Private i As Integer, j
    ''' <summary>
    ''' VarAction is empty when the user may not change the record, ADD for a new number, DELETE
    ''' once an existing transfer is loaded by a user with transfer rights, and MODIFY only after
    ''' Save finds changes; RetrGRNAuth and RetrCredtedby keep the loaded header's Authorise and
    ''' Credtedby for rewrites.
    ''' </summary>
    Public VarAction, Prefix, ExtVoucherNumber, VoucherNo, Authorise, RetrGRNAuth, RetrCredtedby, DescriptionOld
    ''' <summary>
    ''' Values of the loaded header, compared by ModifyCheck against the controls; SendingLocOld
    ''' also tells CheckData whether the old quantity may be counted back.
    ''' </summary>
    Public DateOld, SendingLocOld, ReceivingLocOld
    ''' <summary>
    ''' Sending location list, loaded with an extra blank row and kept apart from the shared
    ''' location list used by the receiving box.
    ''' </summary>
    Public ListDs As DataSet
    ''' <summary>
    ''' The three lists hold, per grid row in load order, the item code, whole units and alternative
    ''' units as first retrieved, so a modification can be compared and its old quantity credited
    ''' back.
    ''' </summary>
    Public dr As DataRow, ArrStockItem As New ArrayList, ArrUnitQty As New ArrayList, ArrAltUnitQty As New ArrayList

    Private Sub frmStockTransfer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            FormDesign.ButtonImages("LookUp", btnLookup)
            tbrButtons.ImageList = frmParent.ImageList1
            ' Starts with no action and becomes ADD only when the user has the data-entry right
            ' for stock transfers.
            VarAction = ""
            If frmParent.INVTrStkTrfDAT = 1 Then VarAction = "ADD"
            dtpDate.Format = DateTimePickerFormat.Custom : dtpDate.CustomFormat = frmParent.Dateformat : dtpDate.Value = frmParent.lblSysDate.Text
            Dim DisableDate As Boolean
            ' Whether the date may be changed comes from the voucher settings for Stock Transfer.
            DisableDate = AutoVoucherNo.DisableTransDate("Stock Transfer") : dtpDate.Enabled = DisableDate
            LoadDataSets.StockItem("Load", "Y", "Y", "No")
            LoadDataSets.StockLocation("Load", "Y")
            Dim sqlStr As Object
            sqlStr = " 01" & "select * from Entries where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & "and EntryType='Stock Locations'"
            DBCONN.LoadDataset(sqlStr, ListDs, "", "M")
            ' A blank row with an empty code is added so that setting SelectedValue to an empty
            ' string clears the box and CheckData can detect that no location is chosen.
            dr = ListDs.Tables(0).Rows.Add(New Object() {})
            dr("EntryCode") = "" : dr("Description") = " "
            ListDs.Tables(0).DefaultView.Sort = "Description"
            ' The item column shows StockDesc but stores ItemCode, so cell values used everywhere
            ' else on this form are item codes.
            clmStockItem.DataSource = frmParent.StockItemDs.Tables(0) : clmStockItem.DisplayMember = "StockDesc" : clmStockItem.ValueMember = "ItemCode"
            cmbSendingLoc.DataSource = ListDs.Tables(0) : cmbSendingLoc.DisplayMember = "Description" : cmbSendingLoc.ValueMember = "EntryCode"
            cmbReceivingLoc.DataSource = frmParent.StockLocationDs.Tables(0) : cmbReceivingLoc.DisplayMember = "Description" : cmbReceivingLoc.ValueMember = "EntryCode"
            cmbSendingLoc.SelectedValue = "" : cmbReceivingLoc.SelectedValue = ""
            ' Asks AutoVoucherNo for the next transfer number and fills Prefix, which ManageData
            ' later passes to ValidateVoucherNumber.
            AutoVoucherNo.NextNumber("LastStockTransferNumber", "StockTransferPrefix", txtTransferNo.Text, Prefix) : ExtVoucherNumber = ""
            ' A caller that sets VoucherNo before the form loads gets that transfer opened at
            ' once; ExtVoucherNumber then blocks LostFocus reloads and makes RetrieveData hide the
            ' toolbar and lookup.
            If VoucherNo <> "" Then txtTransferNo.Text = VoucherNo : VoucherNo = "" : ExtVoucherNumber = "Y" : RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Validates the form before a save, stopping at the first problem with a message and ErrorInd
    ''' set to Y; ErrorInd is left as passed when all checks pass. Header fields are checked first,
    ''' then each item row's numbers, then stock availability.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        If txtTransferNo.Text = "" Then MsgBox("Stock Transfer No cannot be blank", vbInformation, Me.Text) : ErrorInd = "Y" : Exit Sub
        ' A future date is reset to the current time as well as rejected.
        If dtpDate.Value > Now Then MsgBox("Transaction Date cannot be greater than Today") : dtpDate.Value = Now : ErrorInd = "Y" : Exit Sub
        Dim ErrMessage As String = ""
        ' The date must fall in an accounting period of the current year; GetPeriodNo reports the
        ' problem through ErrMessage and ErrorInd.
        PostVouchers.GetPeriodNo(frmParent.AcctYear, dtpDate.Text, "0", ErrMessage, ErrorInd)
        If ErrorInd = "Y" Then MsgBox(ErrMessage, vbInformation, Me.Text) : Exit Sub
        If txtDescription.Text = "" Then MsgBox("Description cannot be blank", vbInformation, Me.Text) : ErrorInd = "Y" : Exit Sub
        If cmbSendingLoc.SelectedValue = "" Then MsgBox("Sending Location must be selected", vbInformation, Me.Text) : ErrorInd = "Y" : Exit Sub
        If cmbReceivingLoc.SelectedValue = "" Then MsgBox("Receiving Location must be selected", vbInformation, Me.Text) : ErrorInd = "Y" : Exit Sub
        If cmbSendingLoc.SelectedValue = cmbReceivingLoc.SelectedValue Then MsgBox("Sending and Receiving Location cannot be the same", vbInformation, Me.Text) : ErrorInd = "Y" : Exit Sub
        ' Rows.Count includes the grid's new-entry row, so fewer than two rows means no item has
        ' been entered.
        If dgvStockTransfer.Rows.Count - 2 < 0 Then MsgBox("There must be at least one item for Stock Transfer", vbInformation, Me.Text) : ErrorInd = "Y" : Exit Sub
        frmParent.DBIndex = 3
        Dim sqlStr As Object
        ' All stock transactions of the company and year are loaded once and reused for every
        ' balance lookup in the loop.
        sqlStr = " 03" & "Select * from StockTransactions where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & "and AcctYear='" & SqlText(frmParent.AcctYear) & "'"
        Dim StockSellDs As DataSet = Nothing
        DBCONN.LoadDataset(sqlStr, StockSellDs, "", "M")
        'Check for numeric input of Qty
        For i = 0 To dgvStockTransfer.Rows.Count - 2
            If Not IsNumeric(dgvStockTransfer.Rows(i).Cells("clmUnitQty").Value) Then MsgBox("Unit of Measure Quantity must be numeric on Row-> " & i + 1, vbInformation, Me.Text) : ErrorInd = "Y" : Exit Sub
            If dgvStockTransfer.Rows(i).Cells("clmUnitQty").Value < 0 Then MsgBox("Unit of Measure Quantity must not be less than 0 on Row-> " & i + 1, vbInformation, Me.Text) : ErrorInd = "Y" : Exit Sub
            If Not IsNumeric(dgvStockTransfer.Rows(i).Cells("clmAltUnitQty").Value) Then MsgBox("Alternative Unit of Measure Quantity on Row-> " & i + 1 & " must be numeric", vbInformation, Me.Text) : ErrorInd = "Y" : Exit Sub
            If dgvStockTransfer.Rows(i).Cells("clmAltUnitQty").Value < 0 Then MsgBox("Alternative Unit of Measure Quantity must not be less than 0 on Row-> " & i + 1, vbInformation, Me.Text) : ErrorInd = "Y" : Exit Sub
            Dim ItmQty, ModItmQty, UnitOfMeasure, AltUnitOfMeasure
            ItmQty = CDbl(dgvStockTransfer.Rows(i).Cells("clmUnitQty").Value) : ModItmQty = 0 : UnitOfMeasure = ""
            ' When modifying, ModItmQty starts as the whole-unit quantity first loaded for the
            ' same row position.
            If VarAction = "MODIFY" And i < ArrUnitQty.Count Then ModItmQty = CDbl(ArrUnitQty(i).ToString()) 'For Modification Purposes
            AltUnitOfMeasure = "" : Dim StockItemsRow As DataRow(), UnitsLatestTotal, DispRows2, SkItmTotal, FinalTotal As Object
            StockItemsRow = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & dgvStockTransfer.Rows(i).Cells("clmStockItem").Value & "'")
            ' The item's conversion factor is copied into the row's factor cell, so the checks
            ' below and AddItems use the item's current setting.
            If StockItemsRow.GetUpperBound(0) >= 0 Then dgvStockTransfer.Rows(i).Cells("clmBulkRetFact").Value = StockItemsRow(0)("BulkRetFactor") : UnitOfMeasure = StockItemsRow(0)("UnitOfMeasure") : AltUnitOfMeasure = StockItemsRow(0)("AltUnitOfMeasure")
            ' Alternative units must be fewer than one whole unit: with a factor of 12, an entry
            ' of 12 or more is rejected.
            If CInt(dgvStockTransfer.Rows(i).Cells("clmAltUnitQty").Value) >= CInt(dgvStockTransfer.Rows(i).Cells("clmBulkRetFact").Value) Then MsgBox("Alternative Unit of measure Quantity cannot be Greater than or Equal to No of equivalent unit of measure quantity on Row-> " & i + 1, vbInformation, Me.Text) : ErrorInd = "Y" : Exit Sub
            If AltUnitOfMeasure <> "" Then
                ' Converts to the smallest unit. For example, 3 units at factor 12 plus 5 gives
                ' 3*12+5 = 41. A fractional unit quantity is kept, as in AddItems. Items with no
                ' alternative unit keep the Double as entered.
                ItmQty = CDbl(ItmQty) * CInt(dgvStockTransfer.Rows(i).Cells("clmBulkRetFact").Value) + CInt(dgvStockTransfer.Rows(i).Cells("clmAltUnitQty").Value)
                ' The old quantity is converted the same way, so the old and new amounts compare
                ' in the smallest unit.
                If VarAction = "MODIFY" And i < ArrAltUnitQty.Count Then ModItmQty = CInt(ModItmQty) * CInt(dgvStockTransfer.Rows(i).Cells("clmBulkRetFact").Value) + CInt(ArrAltUnitQty(i).ToString()) 'For Modification Purposes
            End If
            'Sending Location Check
            UnitsLatestTotal = 0 : FinalTotal = 0
            ' Looks up the item's balance at the sending location as of today into
            ' UnitsLatestTotal.
            AutoVoucherNo.GetStockBalance(StockSellDs.Tables(0), Format(Now, "yyyy/MM/dd"), cmbSendingLoc.SelectedValue, dgvStockTransfer.Rows(i).Cells("clmStockItem").Value, UnitsLatestTotal)
            ' If the saved transfer had the same item at the same position and the sending
            ' location is unchanged, the old quantity is added to the balance, so the amount
            ' already assigned to this transfer counts as available again. Example: balance 10,
            ' old 41, new 45 gives 51, so 45 passes.
            If VarAction = "MODIFY" AndAlso cmbSendingLoc.SelectedValue = SendingLocOld AndAlso i < ArrStockItem.Count AndAlso dgvStockTransfer.Rows(i).Cells("clmStockItem").Value = ArrStockItem(i).ToString() Then UnitsLatestTotal = UnitsLatestTotal + ModItmQty
            If UnitsLatestTotal < ItmQty Then MsgBox("Current Stock Balance of " & dgvStockTransfer.Rows(i).Cells("clmStockItem").FormattedValue.ToString() & " for location-> " & cmbSendingLoc.Text & " is not enough to carry on with the Stock Transfer", vbInformation, Me.Text) : ErrorInd = "Y" : Exit Sub
            'Receiving Location Check
            Dim RRAltTotal
            ' Only a modification can take stock back from the receiving location, so only then is
            ' its balance checked.
            If VarAction = "MODIFY" Then
                AutoVoucherNo.GetStockBalance(StockSellDs.Tables(0), Format(Now, "yyyy/MM/dd"), cmbReceivingLoc.SelectedValue, dgvStockTransfer.Rows(i).Cells("clmStockItem").Value, FinalTotal)
                ' When the quantity is lowered, the receiving location must still hold the
                ' difference. Example: old 41, new 17, factor 12 gives a difference of 24; if the
                ' balance there is below 24, the message asks for 2 units and 0 alternative units.
                If ModItmQty >= ItmQty Then
                    DispRows2 = ModItmQty - ItmQty
                    If DispRows2 > FinalTotal Then
                        SkItmTotal = DispRows2 \ CInt(dgvStockTransfer.Rows(i).Cells("clmBulkRetFact").Value) : RRAltTotal = DispRows2 Mod CInt(dgvStockTransfer.Rows(i).Cells("clmBulkRetFact").Value)
                        MsgBox("You need at least " & SkItmTotal & " " & UnitOfMeasure & " " & RRAltTotal & " " & AltUnitOfMeasure & " of " & dgvStockTransfer.Rows(i).Cells("clmStockItem").FormattedValue.ToString() & " for Location->" & cmbReceivingLoc.Text, vbInformation, Me.Text) : ErrorInd = "Y" : Exit Sub
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Resets the form to an empty, no-action state; callers that want ADD or DELETE call
    ''' RetrieveData afterwards.
    ''' </summary>
    Private Sub ClearControls()
        VarAction = ""
        cmbSendingLoc.SelectedValue = "" : cmbReceivingLoc.SelectedValue = ""
        txtDescription.Text = "" : DescriptionOld = "" : Authorise = ""
        ' Clearing the grid rows leaves only the new-entry row.
        dtpDate.Value = frmParent.lblSysDate.Text : ClearOldControls() : dgvStockTransfer.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Empties the snapshot of the loaded record so ModifyCheck and CheckData see no earlier rows.
    ''' </summary>
    Private Sub ClearOldControls()
        DescriptionOld = "" : DateOld = frmParent.lblSysDate.Text : SendingLocOld = "" : ReceivingLocOld = ""
        ArrStockItem.Clear() : ArrUnitQty.Clear() : ArrAltUnitQty.Clear()
    End Sub

    ''' <summary>
    ''' Writes the header row with SerialNo 0 and then the item rows into the table chosen by the
    ''' authorisation setting. With authorisation on, a new transfer goes to StockTransfer2 with
    ''' Authorise empty and the user as creator, and a modified one goes there keeping the loaded
    ''' Authorise and Credtedby; otherwise StockTransfer gets the current user in both fields.
    ''' </summary>
    Private Sub AddData()
        Dim RetrAuth, RetrCrBy, TableName : RetrAuth = frmParent.UID : TableName = "StockTransfer" : RetrCrBy = frmParent.UID
        If frmParent.AuthStockTransfer <> 1 Then RetrAuth = frmParent.UID
        If VarAction = "ADD" Then
            If frmParent.AuthStockTransfer = 1 Then TableName = "StockTransfer2" : RetrAuth = "" : RetrCrBy = frmParent.UID
        Else
            If frmParent.AuthStockTransfer = 1 Then TableName = "StockTransfer2" : RetrAuth = RetrGRNAuth : RetrCrBy = RetrCredtedby
        End If
        ' Each text value has its single quotes doubled so the value stays inside its SQL string
        ' literal; the statement runs on the stock posting transaction opened by ManageData.
        DBCONN.DBStockPostTransQuery("insert into " & TableName & "(CompanyCode,AcctYear,VoucherNumber,SerialNo,SendingLoc,ReceivingLoc, " _
        & "TransDate,ItemDesc,Authorise,Credtedby) values('" & SqlText(frmParent.CoyCode) & "', " _
        & "'" & SqlText(frmParent.AcctYear) & "','" & txtTransferNo.Text.Replace("'", "''") & "','0','" & SqlText(cmbSendingLoc.SelectedValue) & "', " _
        & "'" & SqlText(cmbReceivingLoc.SelectedValue) & "', " _
        & "'" & SqlText(dtpDate.Text) & "','" & txtDescription.Text.Replace("'", "''") & "','" & SqlText(RetrAuth) & "','" & SqlText(RetrCrBy) & "')")
        AddItems(TableName)
    End Sub

    ''' <summary>
    ''' Turns any value into text with single quotes doubled; Convert.ToString gives an empty string
    ''' for Nothing.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Inserts one row per grid item, storing the quantity in the smallest unit together with the
    ''' factor used, so RetrieveData can split it back. Example: 2 units at factor 6 plus 1 stores
    ''' 13 with factor 6.
    ''' </summary>
    Private Sub AddItems(ByVal TableName)
        Dim Total : For i = 0 To dgvStockTransfer.Rows.Count - 2
            Total = CDbl(dgvStockTransfer.Rows(i).Cells("clmUnitQty").Value) * CInt(dgvStockTransfer.Rows(i).Cells("clmBulkRetFact").Value) + CInt(dgvStockTransfer.Rows(i).Cells("clmAltUnitQty").Value)
            DBCONN.DBStockPostTransQuery("insert into " & TableName & "(CompanyCode,AcctYear,VoucherNumber,SerialNo, " _
            & "StockItem,ItemQty,BulkRetFact) values('" & SqlText(frmParent.CoyCode) & "','" & SqlText(frmParent.AcctYear) & "', " _
            & "'" & txtTransferNo.Text.Replace("'", "''") & "','" & SqlText(dgvStockTransfer.Rows(i).Cells("clmSN").Value) & "', " _
            & "'" & SqlText(dgvStockTransfer.Rows(i).Cells("clmStockItem").Value) & "', " _
            & "'" & Total & "','" & CInt(dgvStockTransfer.Rows(i).Cells("clmBulkRetFact").Value) & "')")
        Next
    End Sub

    ''' <summary>
    ''' Removes every row of the current transfer number from StockTransfer, header and items alike;
    ''' ManageData calls it before rewriting a modified transfer and when deleting.
    ''' </summary>
    Private Sub DeleteData()
        DBCONN.DBStockPostTransQuery("delete from StockTransfer where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " _
        & "and AcctYear='" & SqlText(frmParent.AcctYear) & "' and VoucherNumber='" & txtTransferNo.Text.Replace("'", "''") & "'")
    End Sub

    ''' <summary>
    ''' Loads the transfer whose number is in the text box. Ordering by SerialNo puts the header row
    ''' first and the items in their saved order.
    ''' </summary>
    Private Sub RetrieveData()
        Dim sqlStr As Object
        sqlStr = " 03" & "select * from StockTransfer where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & "and AcctYear='" & SqlText(frmParent.AcctYear) & "' and VoucherNumber='" & txtTransferNo.Text.Replace("'", "''") & "' order by SerialNo asc"
        DBCONN.LoadDataset(sqlStr, StockDs, "", "M")
        ' An unknown number is treated as a new transfer when the user may enter data; otherwise
        ' VarAction is left as the caller set it.
        If StockDs.Tables(0).Rows.Count <= 0 Then
            If frmParent.INVTrStkTrfDAT = 1 Then VarAction = "ADD"
            Exit Sub
        End If
        ' Without enquiry rights the record is not shown and VarAction is left unchanged.
        If frmParent.INVTrStkTrfENQ <> 1 Then MsgBox("User not authorised to do Stock Transfer Enquiry", vbInformation, Me.Text) : Exit Sub
        ' A loaded record starts in DELETE state, which Save turns into MODIFY when ModifyCheck
        ' finds changes.
        If frmParent.INVTrStkTrf = 1 Then VarAction = "DELETE"
        Dim ReadRow As DataRow : ReadRow = Nothing
        For i = 0 To StockDs.Tables(0).Rows.Count - 1
            ReadRow = StockDs.Tables(0).Rows(i)
            ' The row with SerialNo 0 carries the header fields; all other rows are items.
            If ReadRow("SerialNo") = 0 Then
                RetrGRNAuth = ReadRow("Authorise") : RetrCredtedby = ReadRow("Credtedby")
                DescriptionOld = ReadRow("ItemDesc") : txtDescription.Text = ReadRow("ItemDesc") : DateOld = Format(ReadRow("TransDate"), "dd/MMM/yyyy") : dtpDate.Value = ReadRow("TransDate")
                cmbSendingLoc.SelectedValue = ReadRow("SendingLoc") : cmbReceivingLoc.SelectedValue = ReadRow("ReceivingLoc")
                SendingLocOld = ReadRow("SendingLoc") : ReceivingLocOld = ReadRow("ReceivingLoc")
            Else
                Dim AltUnitSold, UnitOfMeasure, AltUnitOfMeasure, StockItemsRow
                AltUnitSold = 0 : UnitOfMeasure = "" : AltUnitOfMeasure = "" : StockItemsRow = Nothing
                StockItemsRow = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & ReadRow("StockItem") & "'")
                If StockItemsRow.GetUpperBound(0) >= 0 Then UnitOfMeasure = StockItemsRow(0)("UnitOfMeasure") : AltUnitOfMeasure = StockItemsRow(0)("AltUnitOfMeasure")
                ' The stored smallest-unit quantity is split with integer division into whole
                ' units, and the remainder becomes alternative units only for items that have an
                ' alternative unit. Example: 29 with factor 12 gives 2 units and 5 alternative
                ' units.
                Dim BulkUnitSold : BulkUnitSold = ReadRow("ItemQty") \ ReadRow("BulkRetFact")
                If AltUnitOfMeasure <> "" Then AltUnitSold = ReadRow("ItemQty") Mod ReadRow("BulkRetFact")
                dgvStockTransfer.Rows.Add(New Object() {ReadRow("SerialNo"), ReadRow("StockItem"), BulkUnitSold, AltUnitSold, ReadRow("BulkRetFact")})
                ' The snapshot is filled in the same order as the grid rows, which CheckData and
                ' ModifyCheck rely on when they match by index.
                ArrStockItem.Add(ReadRow("StockItem")) : ArrUnitQty.Add(BulkUnitSold) : ArrAltUnitQty.Add(AltUnitSold)
            End If
        Next
        If ExtVoucherNumber <> "" Then DisableControls()
    End Sub

    ''' <summary>
    ''' Leaves the transfer view-only by locking the number and hiding the toolbar and lookup.
    ''' </summary>
    Private Sub DisableControls()
        txtTransferNo.Enabled = False : tbrButtons.Visible = False : btnLookup.Visible = False
    End Sub

    ''' <summary>
    ''' Clears the form and the number, shows the lookup dialog modally, then loads whatever number
    ''' is in the text box afterwards.
    ''' </summary>
    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            If frmParent.INVTrStkTrfENQ <> 1 Then MsgBox("User not allowed to perform this operation", vbInformation, "Permission Denied") : Exit Sub
            ClearControls() : txtTransferNo.Text = "" : frmStockTransferLK.Location = New Point(400, 600) : frmStockTransferLK.ShowDialog()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, Me.Text)
        End Try
    End Sub

    Private Sub dgvStockTransfer_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStockTransfer.CellContentClick
    End Sub

    ''' <summary>
    ''' A stock item code not in the combo list would raise this error on every repaint. The code is
    ''' added to an unbound list so the row can still show; a bound list cannot take it, so there
    ''' the error is only passed over. Other errors are reported to the user.
    ''' </summary>
    Private Sub dgvStockTransfer_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvStockTransfer.DataError
        If e.Exception.Message = "DataGridViewComboBoxCell value is not valid." Then
            Dim value = dgvStockTransfer.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If CType(dgvStockTransfer.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Contains(value) = False Then
                If CType(dgvStockTransfer.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).DataSource Is Nothing Then CType(dgvStockTransfer.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Add(value)
                e.ThrowException = False
            End If
        Else
            MsgBox(e.Exception.Message, vbInformation, "Data Input Error")
        End If
    End Sub

    Private Sub dgvStockTransfer_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvStockTransfer.EditingControlShowing
        ' Column index 1 is the stock item column, the second value in the rows added by
        ' RetrieveData.
        If dgvStockTransfer.CurrentCell.ColumnIndex = 1 Then
            Dim comboBox As ComboBox = TryCast(e.Control, ComboBox)
            If comboBox IsNot Nothing Then
                'Remove an existing event-handler, if present, to avoid 
                ' adding multiple handlers when the editing control is reused.
                RemoveHandler comboBox.SelectionChangeCommitted, AddressOf clmStockItem_SelectionChangeCommitted
                ' Add the event handler. 
                AddHandler comboBox.SelectionChangeCommitted, AddressOf clmStockItem_SelectionChangeCommitted
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picking the New entry opens AutoAddCodes.StockItem; if it returns no message, the column and
    ''' the editor are rebound to the refreshed item list and the code in
    ''' frmParent.ComboBoxReturnedValue is selected. The handler detaches itself at the end, so
    ''' EditingControlShowing must attach it again for the next edit.
    ''' </summary>
    Private Sub clmStockItem_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)
        If dgvStockTransfer.CurrentCell.ColumnIndex = 1 Then
            'Get a reference to the changed combobox
            Dim comboBox As ComboBox = TryCast(sender, ComboBox)
            If comboBox Is Nothing Then Return
            If comboBox.SelectedValue <> "" Then
                If comboBox.SelectedValue = "New" Then
                    Dim ReturnedValue As Object : ReturnedValue = "" : AutoAddCodes.StockItem(comboBox, ReturnedValue, "Grid", "Y")
                    If ReturnedValue <> "" Then MsgBox(ReturnedValue, vbInformation, Me.Text) : Exit Sub
                    clmStockItem.DataSource = frmParent.StockItemDs.Tables(0) : clmStockItem.DisplayMember = "StockDesc" : clmStockItem.ValueMember = "ItemCode"
                    comboBox.DataSource = frmParent.StockItemDs.Tables(0)
                    comboBox.SelectedValue = frmParent.ComboBoxReturnedValue
                    If comboBox.SelectedValue = "" Then Exit Sub
                End If
            End If
            RemoveHandler comboBox.SelectionChangeCommitted, AddressOf clmStockItem_SelectionChangeCommitted
        End If
    End Sub

    ''' <summary>
    ''' Runs when leaving a row: commits the edit, turns blank quantities into 0, refuses
    ''' non-numeric ones by cancelling the move, stores the values as Double and Integer, then
    ''' renumbers all rows.
    ''' </summary>
    Private Sub dgvStockTransfer_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvStockTransfer.RowValidating
        Try
            dgvStockTransfer.EndEdit()
            If dgvStockTransfer.CurrentRow.Cells("clmUnitQty").Value = Nothing Then dgvStockTransfer.CurrentRow.Cells("clmUnitQty").Value = 0
            If dgvStockTransfer.CurrentRow.Cells("clmAltUnitQty").Value = Nothing Then dgvStockTransfer.CurrentRow.Cells("clmAltUnitQty").Value = 0
            If Not IsNumeric(dgvStockTransfer.CurrentRow.Cells("clmUnitQty").Value) Then MsgBox("Quantity must be numeric", vbInformation, Me.Text) : dgvStockTransfer.CurrentRow.Cells("clmUnitQty").ErrorText = "Quantity must be numeric" : e.Cancel = True : Exit Sub
            If Not IsNumeric(dgvStockTransfer.CurrentRow.Cells("clmAltUnitQty").Value) Then MsgBox("Quantity must be numeric", vbInformation, Me.Text) : dgvStockTransfer.CurrentRow.Cells("clmAltUnitQty").ErrorText = "Quantity must be numeric" : e.Cancel = True : Exit Sub
            dgvStockTransfer.CurrentRow.Cells("clmUnitQty").ErrorText = "" : dgvStockTransfer.CurrentRow.Cells("clmAltUnitQty").ErrorText = ""
            dgvStockTransfer.CurrentRow.Cells("clmUnitQty").Value = CDbl(dgvStockTransfer.CurrentRow.Cells("clmUnitQty").Value)
            dgvStockTransfer.CurrentRow.Cells("clmAltUnitQty").Value = CInt(dgvStockTransfer.CurrentRow.Cells("clmAltUnitQty").Value)
            UpdateGrid()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Serial numbers are rewritten as 1, 2, 3 in grid order after each row change or deletion,
    ''' skipping the new-entry row.
    ''' </summary>
    Private Sub UpdateGrid()
        For i = 0 To dgvStockTransfer.Rows.Count - 2 : dgvStockTransfer.Rows(i).Cells("clmSN").Value = i + 1 : Next
    End Sub

    Private Sub dgvStockTransfer_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvStockTransfer.UserDeletedRow
        UpdateGrid()
    End Sub

    ''' <summary>
    ''' Asks before a user removes an item row, and answering No keeps the row; the new-entry row is
    ''' removed without a prompt.
    ''' </summary>
    Private Sub dgvStockTransfer_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvStockTransfer.UserDeletingRow
        If Not e.Row.IsNewRow Then
            Dim Prompt, Resp, Style
            Prompt = "Are you sure you want to Remove Stock Transfer Item from List?" : Style = 292 : Resp = MsgBox(Prompt, Style)
            If Resp = MsgBoxResult.No Then e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Leaving the number field with a value reloads that transfer, or switches to ADD for an
    ''' unknown number; this is skipped when the number came from a caller.
    ''' </summary>
    Private Sub txtTransferNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTransferNo.LostFocus
        Try
            If ExtVoucherNumber <> "" Then Exit Sub
            If txtTransferNo.Text = "" Then Exit Sub
            ClearControls() : RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtTransferNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTransferNo.TextChanged

    End Sub

    ''' <summary>
    ''' Saves or deletes the current transfer as one unit of work across three connections.
    ''' </summary>
    Private Sub ManageData()

        Try
            Dim Msg, ErrorInd
            ' The stock posting, class and audit connections each get their own transaction, and
            ' every write below runs inside them until they are committed together.
            frmParent.DBIndex = 3 : DBCONN.StockPostCx() : frmParent.StockPostConn.Open() : frmParent.StockTx = frmParent.StockPostConn.BeginTransaction() : DBCONN.DBStockPostTransactions()
            DBCONN.StockSelectCx() : DBCONN.ClassSelectCx() : frmParent.DBIndex = 1 : DBCONN.ClassCx() : frmParent.ClassConn.Open() : frmParent.ClassTx = frmParent.ClassConn.BeginTransaction() : DBCONN.DBClassTransactions()
            DBCONN.AudCx() : frmParent.AudConn.Open() : frmParent.AudTx = frmParent.AudConn.BeginTransaction() : DBCONN.DBAudTransactions()
            ErrorInd = "" : Msg = ""
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                ' Validation runs after the transactions are open, so a failure rolls them back
                ' before leaving.
                ErrorInd = "" : CheckData(ErrorInd) : If ErrorInd = "Y" Then RollbackOpen() : Exit Sub
            End If
            ' Both an edit and a delete first remove the saved rows; an edit then writes the new
            ' rows in their place.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then '//Existing Record
                If VarAction = "DELETE" Then '//Confirmation of Deletion of record
                    Dim resp = MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text)
                    If resp = MsgBoxResult.Cancel Then RollbackOpen() : Exit Sub
                End If
                DeleteData()
            End If
            If VarAction = "ADD" Then
                ErrorInd = ""
                ' A new number is checked against existing transfers before anything is written.
                AutoVoucherNo.ValidateVoucherNumber("StockTransfer", "VoucherNumber", txtTransferNo.Text, "LastStockTransferNumber", ErrorInd, Prefix, "Y", Me.Text, "Stock Transfers", frmParent.MaxVoucherNo, 3, "Yes")
                If ErrorInd = "Y" Then RollbackOpen() : Exit Sub
            End If
            If VarAction = "ADD" Or VarAction = "MODIFY" Then '//Add/Modify Record
                AddData()
                ' A new transfer that still needs authorisation is stored only in StockTransfer2,
                ' with no stock postings.
                If VarAction = "ADD" And frmParent.AuthStockTransfer = 1 Then GoTo PostedRecord 'For Unauthorised Stock Transfer
                'For Authorised Stock Transfer
                InitialisePostings.ds = New DataSet() : InitialisePostings.ds.Tables.Clear()
                Dim tbl As DataTable : tbl = New DataTable("StockTransfer")
                Dim row As DataRow : tbl.Columns.Add("SN") : tbl.Columns.Add("StockItem") : tbl.Columns.Add("ItemQty") : tbl.Columns.Add("BulkRetFact")
                InitialisePostings.ds.Tables.Add(tbl)
                For i = 0 To dgvStockTransfer.Rows.Count - 2
                    row = InitialisePostings.ds.Tables("StockTransfer").Rows.Add(New Object() {})
                    row("SN") = dgvStockTransfer.Rows(i).Cells("clmSN").Value
                    row("StockItem") = dgvStockTransfer.Rows(i).Cells("clmStockItem").Value
                    row("ItemQty") = CDbl(dgvStockTransfer.Rows(i).Cells("clmUnitQty").Value) * CInt(dgvStockTransfer.Rows(i).Cells("clmBulkRetFact").Value) + CInt(dgvStockTransfer.Rows(i).Cells("clmAltUnitQty").Value)
                    row("BulkRetFact") = CInt(dgvStockTransfer.Rows(i).Cells("clmBulkRetFact").Value)
                Next
            End If
            ' Posts the stock movements for the action between the two locations; a reported error
            ' rolls everything back.
            InitialisePostings.StockTransfer(VarAction, Msg, ErrorInd, txtTransferNo.Text, dtpDate.Text, cmbSendingLoc.SelectedValue, cmbReceivingLoc.SelectedValue) : If ErrorInd = "Y" Then MsgBox(Msg, vbInformation, Me.Text) : RollbackOpen() : Exit Sub
PostedRecord:
            Dim Message, AuditMessage : Message = "" : AuditMessage = ""
            If VarAction = "ADD" Then Message = "Created New Stock Transfer"
            If VarAction = "MODIFY" Then Message = "Modified Existing Stock Transfer"
            If VarAction = "DELETE" Then Message = "Deleted Existing Stock Transfer"
            ' The audit text lists the header and each item's quantities as entered in the grid.
            AuditMessage = "TransferNo=" & txtTransferNo.Text & "/SendingLoc=" & cmbSendingLoc.SelectedValue & "/ReceivingLoc=" & cmbReceivingLoc.SelectedValue & "/Voucher Date=" & dtpDate.Text & "/Desc=" & txtDescription.Text
            For i = 0 To dgvStockTransfer.Rows.Count - 2
                AuditMessage = AuditMessage & "/---Items Created--- StockItemCode=" & dgvStockTransfer.Rows(i).Cells("clmStockItem").Value & "/UnitQty=" & dgvStockTransfer.Rows(i).Cells("clmUnitQty").Value & "/AltUnitQty=" & dgvStockTransfer.Rows(i).Cells("clmAltUnitQty").Value
            Next
            AutoVoucherNo.AuditTransaction("Stock Transfer", Message, AuditMessage)
            ' All three transactions are committed only after the postings and the audit entry
            ' succeed.
            frmParent.StockTx.Commit() : frmParent.ClassTx.Commit() : frmParent.AudTx.Commit() : frmParent.StockPostConn.Close() : frmParent.ClassConn.Close() : frmParent.AudConn.Close()
            If VarAction = "ADD" Then MsgBox("Stock Transfer with Stock Transfer No-> " & txtTransferNo.Text & " Added Successfully", vbInformation, Me.Text)
            If VarAction = "MODIFY" Then MsgBox("Stock Transfer with Stock Transfer No-> " & txtTransferNo.Text & " Modified Successfully", vbInformation, Me.Text)
            If VarAction = "DELETE" Then MsgBox("Stock Transfer with Stock Transfer No-> " & txtTransferNo.Text & " Deleted Successfully", vbInformation, Me.Text)
            ' The form is cleared and the same number is reloaded. After an add or edit, the saved
            ' record returns in DELETE state; after a delete, the number becomes a new ADD if the
            ' user is allowed to enter data.
            ClearControls() : RetrieveData()
        Catch ex As Exception
            ' Any exception rolls back all three transactions, and the Finally block closes
            ' whichever connections exist.
            MsgBox(ex.Message, vbInformation, Me.Text)
            Try
                frmParent.StockTx.Rollback() : frmParent.ClassTx.Rollback() : frmParent.AudTx.Rollback()
            Catch ex3 As Exception : MsgBox(ex3.Message, vbInformation, Me.Text)
            End Try
        Finally
            Try
                If frmParent.StockPostConn IsNot Nothing Then frmParent.StockPostConn.Close()
                If frmParent.ClassConn IsNot Nothing Then frmParent.ClassConn.Close()
                If frmParent.AudConn IsNot Nothing Then frmParent.AudConn.Close()
            Catch ex4 As Exception : MsgBox(ex4.Message, vbInformation, Me.Text)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Sets ModInd to Y when any header value or item differs from what RetrieveData loaded, and
    ''' never sets it back to N. A different row count ends the check early, which also keeps the
    ''' index loop within the snapshot lists.
    ''' </summary>
    Private Sub ModifyCheck(ByRef ModInd)
        If txtDescription.Text <> DescriptionOld Then ModInd = "Y"
        If dtpDate.Text <> DateOld Then ModInd = "Y"
        If cmbSendingLoc.SelectedValue <> SendingLocOld Then ModInd = "Y"
        If cmbReceivingLoc.SelectedValue <> ReceivingLocOld Then ModInd = "Y"
        If dgvStockTransfer.Rows.Count - 1 <> ArrStockItem.Count Then ModInd = "Y" : Exit Sub
        For i = 0 To dgvStockTransfer.Rows.Count - 2
            If dgvStockTransfer.Rows(i).Cells("clmStockItem").Value <> ArrStockItem(i).ToString() Then ModInd = "Y"
            If dgvStockTransfer.Rows(i).Cells("clmUnitQty").Value <> ArrUnitQty(i).ToString() Then ModInd = "Y"
            If CInt(dgvStockTransfer.Rows(i).Cells("clmAltUnitQty").Value) <> CDbl(ArrAltUnitQty(i).ToString()) Then ModInd = "Y"
        Next
    End Sub

    ''' <summary>
    ''' Grid edits are committed first so the checks see current cell values. Save on a loaded
    ''' record becomes MODIFY only when ModifyCheck finds changes, while Save on ADD goes straight
    ''' to ManageData. Delete needs a loaded record, and Print needs a saved, unchanged one.
    ''' </summary>
    Private Sub tbrButtons_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim Button As ToolBarButton : Button = e.Button : Dim ModInd : ModInd = "N" : AutoVoucherNo.CommitGridEdit(Me)
        ' An empty VarAction means the user lacks the rights for either operation.
        If Button.Equals(tbrSave) Or Button.Equals(tbrDelete) Then If VarAction = "" Then MsgBox("User does not have Permission to carry out operation", vbInformation, Me.Text) : Exit Sub
        If Button.Equals(tbrSave) Then
            If VarAction = "DELETE" Then ModifyCheck(ModInd) : If ModInd = "Y" Then VarAction = "MODIFY" Else MsgBox("There are no changes made to the record, Save operation cancelled", vbInformation, Me.Text) : Exit Sub
            ManageData()
        End If
        If Button.Equals(tbrDelete) Then If VarAction <> "DELETE" Then MsgBox("Please call up the record before deleting", vbInformation, Me.Text) : Exit Sub Else ManageData()
        If Button.Equals(tbrPrint) Then
            If VarAction = "ADD" Then MsgBox("record not in Database for print, please save record before printing", vbInformation, Me.Text) : Exit Sub
            If VarAction = "DELETE" Then ModifyCheck(ModInd) : If ModInd = "Y" Then MsgBox("Changes made to record, Please save record before printing", vbInformation, Me.Text) : Exit Sub
            If VarAction = "MODIFY" Then MsgBox("Please save record before printing", vbInformation, Me.Text) : Exit Sub
            PrintData()
        End If
        If Button.Equals(tbrClose) Then Me.Close()
        If Button.Equals(tbrNew) Then
            ' New clears the form, proposes the next number and runs RetrieveData, which sets ADD
            ' when that number is unused.
            Try : ClearControls() : AutoVoucherNo.NextNumber("LastStockTransferNumber", "StockTransferPrefix", txtTransferNo.Text, Prefix) : RetrieveData() : Catch ex As Exception : MsgBox(ex.Message) : End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds the report data in a new InventoryDataset, with one GRNHead row for the transfer and
    ''' one GRNItems row per grid item holding its description and whole-unit quantity. The report
    ''' form is then closed and shown again so it reads the fresh data.
    ''' </summary>
    Private Sub PrintData()
        Try
            ds = New InventoryDataset()
            Dim SrchRows As DataRow()
            dr = ds.Tables("GRNHead").Rows.Add(New Object() {})
            dr("CoyName") = frmParent.CoyName : dr("VoucherNumber") = txtTransferNo.Text : dr("ItemDesc") = txtDescription.Text : dr("TransDate") = dtpDate.Text
            dr("SendingLocation") = cmbSendingLoc.Text : dr("ReceivingLocation") = cmbReceivingLoc.Text : SrchRows = Nothing
            Dim StockItemCode, StockItemDesc, AltUnitOfMeasure : StockItemCode = "" : StockItemDesc = "" : AltUnitOfMeasure = ""
            For i = 0 To dgvStockTransfer.Rows.Count - 2
                dr = ds.Tables("GRNItems").Rows.Add(New Object() {})
                StockItemCode = dgvStockTransfer.Rows(i).Cells("clmStockItem").Value
                ' The item code is replaced by its description when the code is in the item list;
                ' otherwise the code itself is printed.
                SrchRows = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & StockItemCode & "'")
                If SrchRows.GetUpperBound(0) >= 0 Then StockItemCode = SrchRows(0)("StockDesc")
                dr("SerialNumber") = dgvStockTransfer.Rows(i).Cells("clmSN").Value : dr("StockItemDesc") = StockItemCode : dr("Qty") = CDbl(dgvStockTransfer.Rows(i).Cells("clmUnitQty").Value)
            Next
            frmStockTransferRpt.Close() : frmStockTransferRpt.Show()
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, Me.Text)
        End Try
    End Sub

    Private Sub cmbReceivingLoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbReceivingLoc.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Choosing the New entry in the receiving box lets the user add a location through
    ''' AutoAddCodes.StockLocation, and any message it returns is shown.
    ''' </summary>
    Private Sub cmbReceivingLoc_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbReceivingLoc.SelectionChangeCommitted
        If cmbReceivingLoc.SelectedValue = "New" Then
            Dim ReturnedValue : ReturnedValue = "" : AutoAddCodes.StockLocation(cmbReceivingLoc, ReturnedValue, "", frmParent.INVStEntDefDAT)
            If ReturnedValue <> "" Then MsgBox(ReturnedValue, vbInformation, Me.Text)
        End If
    End Sub

    Private Sub cmbSendingLoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSendingLoc.SelectedIndexChanged
    End Sub
End Class
