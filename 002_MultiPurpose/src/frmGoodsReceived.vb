''' <summary>
''' Goods received note: stock items received into locations, with their value. Works like
''' frmStockIssue: VarAction "" allows no save, "ADD" is a new note, "DELETE" a loaded one, and a
''' changed loaded note is saved as "MODIFY". With GRN authorisation on, new notes go to
''' GoodsReceived2 and are posted when authorised (frmAuthorisationTrans.AuthoriseGRN).
''' </summary>
Public Class frmGoodsReceived
    ''' <summary>
    ''' ds is filled by PrintData for frmGoodsReceivedRpt; StockDs holds the loaded note's header
    ''' and lines from RetrieveData, and CheckData reads its lines when a MODIFY or DELETE needs the
    ''' stock check.
    ''' </summary>
    Public ds As DataSet, StockDs As DataTable
    ''' <summary>
    ''' Form-level counter shared by the loops over grid rows; none of those loops calls a method
    ''' that loops on it, and RowQty takes its own i.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Untyped fields: VarAction is the save mode, Prefix goes with the voucher numbering calls,
    ''' RetrGRNAuth and RetrCredtedby keep the loaded header's authoriser and creator for a
    ''' re-insert, and the three Old fields are the header snapshot ModifyCheck compares with.
    ''' </summary>
    Public VarAction, Prefix, ExtVoucherNumber, VoucherNo, RetrGRNAuth, RetrCredtedby, DescriptionOld, DateOld, IncludeCostOld
    ''' <summary>
    ''' The loaded lines, index-aligned with the grid rows; ModifyCheck compares against them.
    ''' </summary>
    Public ArrItem As New ArrayList, ArrLocations As New ArrayList, ArrBulkQty As New ArrayList, ArrRetailQty As New ArrayList, ArrAmount As New ArrayList

    Private Sub frmGoodsReceived_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            DoubleBuffered = True
            FormDesign.ButtonImages("LookUp", btnLookup)
            tbrButtons.ImageList = frmParent.ImageList1
            VarAction = ""
            ' Without entry permission VarAction stays "", and tbrButtons then refuses Save and
            ' Delete.
            If frmParent.INVTrGRNDAT = 1 Then VarAction = "ADD"
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            dtpDate.Value = frmParent.lblSysDate.Text
            dtpDate.Enabled = AutoVoucherNo.DisableTransDate("Goods Received")
            ' These fill frmParent's item and location datasets, which the two combo columns are
            ' bound to just below, so they must run first.
            LoadDataSets.StockItem("Load", "Y", "Y", "No")
            LoadDataSets.StockLocation("Load", "Y")
            clmStockItem.DataSource = frmParent.StockItemDs.Tables(0)
            clmStockItem.DisplayMember = "StockDesc"
            ' Cells hold the item code, shown by its description; a stored code missing from the
            ' list is handled in DataError.
            clmStockItem.ValueMember = "ItemCode"
            clmLocation.DataSource = frmParent.StockLocationDs.Tables(0)
            clmLocation.DisplayMember = "Description"
            clmLocation.ValueMember = "EntryCode"
            ' tbrNew makes the same call, and the Prefix passed here is the one
            ' ValidateVoucherNumber gets when an ADD is saved.
            AutoVoucherNo.NextNumber("LastGRNNumber", "GRNPrefix", txtVoucherNumber.Text, Prefix)
            ExtVoucherNumber = ""
            ' A caller that sets VoucherNo gets that note read-only.
            If VoucherNo & "" <> "" Then
                txtVoucherNumber.Text = VoucherNo
                ' Cleared so the caller's number is used once; ExtVoucherNumber then stops
                ' LostFocus from reloading and lets RetrieveData lock the number, toolbar and
                ' lookup once the note is found.
                VoucherNo = ""
                ExtVoucherNumber = "Y"
                RetrieveData()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    Private Sub dgvGRN_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvGRN.CellContentClick
    End Sub

    ''' <summary>
    ''' A saved code missing from an unbound combo list is added to it so the row still shows; a
    ''' bound list cannot take it, so there the error is only passed over.
    ''' </summary>
    Private Sub dgvGRN_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvGRN.DataError
        ' Any other data error is shown as a message instead.
        If e.Exception.Message = "DataGridViewComboBoxCell value is not valid." Then
            Dim value As Object = dgvGRN.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If Not CType(dgvGRN.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Contains(value) Then
                If CType(dgvGRN.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).DataSource Is Nothing Then CType(dgvGRN.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Add(value)
                e.ThrowException = False
            End If
        Else
            MsgBox(e.Exception.Message, MsgBoxStyle.Information, "Data Input Error")
        End If
    End Sub

    ''' <summary>
    ''' Hooks the item and location combos so that picking "New" opens quick-add (as in
    ''' frmStockIssue).
    ''' </summary>
    Private Sub dgvGRN_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvGRN.EditingControlShowing
        Dim Combo As ComboBox = TryCast(e.Control, ComboBox)
        If Combo Is Nothing Then Exit Sub
        ' The grid reuses its editing control, so the handler is removed before it is added;
        ' otherwise each edit would attach it again and one choice would run it several times.
        RemoveHandler Combo.SelectionChangeCommitted, AddressOf GridCombo_SelectionChangeCommitted
        AddHandler Combo.SelectionChangeCommitted, AddressOf GridCombo_SelectionChangeCommitted
    End Sub

    Private Sub GridCombo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)
        Dim Combo As ComboBox = TryCast(sender, ComboBox)
        If Combo Is Nothing OrElse dgvGRN.CurrentCell Is Nothing Then Exit Sub
        ' Only the list's "New" entry leads on; any real code is simply kept as chosen.
        If Combo.SelectedValue & "" <> "New" Then Exit Sub
        Dim Msg = ""
        If dgvGRN.CurrentCell.ColumnIndex = clmStockItem.Index Then
            AutoAddCodes.StockItem(Combo, Msg, "Grid", "Y")
            If Msg <> "" Then MsgBox(Msg, MsgBoxStyle.Information, Me.Text) : Exit Sub
            ' After a quick-add the column is rebound to frmParent's table and the editor is set
            ' to ComboBoxReturnedValue, so the new code has to be in that table by then.
            clmStockItem.DataSource = frmParent.StockItemDs.Tables(0)
            clmStockItem.DisplayMember = "StockDesc"
            clmStockItem.ValueMember = "ItemCode"
            Combo.SelectedValue = frmParent.ComboBoxReturnedValue
        ElseIf dgvGRN.CurrentCell.ColumnIndex = clmLocation.Index Then
            ' Locations are added under the INVStEntDefDAT flag, while items above always pass
            ' "Y".
            AutoAddCodes.StockLocation(Combo, Msg, "Grid", frmParent.INVStEntDefDAT)
            If Msg <> "" Then MsgBox(Msg, MsgBoxStyle.Information, Me.Text) : Exit Sub
            clmLocation.DataSource = frmParent.StockLocationDs.Tables(0)
            clmLocation.DisplayMember = "Description"
            clmLocation.ValueMember = "EntryCode"
            Combo.SelectedValue = frmParent.ComboBoxReturnedValue
        End If
    End Sub

    ''' <summary>
    ''' Blank quantities and amount become 0; the row cannot be left until they are numeric.
    ''' </summary>
    Private Sub dgvGRN_RowValidating(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles dgvGRN.RowValidating
        Try
            ' The trailing new row is never checked; EndEdit commits the typed value before the
            ' cells are read.
            If dgvGRN.Rows(e.RowIndex).IsNewRow Then Exit Sub
            dgvGRN.EndEdit()
            Dim Rw = dgvGRN.Rows(e.RowIndex)
            For Each Col In New String() {"clmUnitQty", "clmAltUnitQty", "clmAmount"}
                ' A blank cell becomes 0 before the test, so only text such as "abc" can hold the
                ' user in the row.
                If Rw.Cells(Col).Value Is Nothing OrElse Rw.Cells(Col).Value & "" = "" Then Rw.Cells(Col).Value = 0
                If Not IsNumeric(Rw.Cells(Col).Value) Then
                    MsgBox(dgvGRN.Columns(Col).HeaderText & " must be numeric", MsgBoxStyle.Information, Text)
                    Rw.Cells(Col).ErrorText = dgvGRN.Columns(Col).HeaderText & " must be numeric"
                    ' Cancelling keeps the focus in this row; the first bad column stops the
                    ' check, so later columns keep their previous ErrorText.
                    e.Cancel = True
                    Exit Sub
                End If
                Rw.Cells(Col).ErrorText = ""
            Next
            ' Renumbering after each valid row keeps clmSN, the SerialNo saved by AddData, running
            ' 1, 2, 3 in grid order.
            UpdateGrid()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgvGRN_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvGRN.UserDeletedRow
        UpdateGrid()
    End Sub

    Private Sub dgvGRN_UserDeletingRow(ByVal sender As Object, ByVal e As DataGridViewRowCancelEventArgs) Handles dgvGRN.UserDeletingRow
        If Not e.Row.IsNewRow Then
            ' The blank new row is removed without asking; for other rows vbDefaultButton2 makes
            ' No the default answer.
            If MsgBox("Are you sure you want to Remove Goods Received Item from List?", vbYesNo + vbQuestion + vbDefaultButton2) = vbNo Then e.Cancel = True
        End If
    End Sub

    Private Sub UpdateGrid()
        ' SerialNo 0 is the header row, so lines are numbered from 1.
        For i = 0 To dgvGRN.Rows.Count - 2
            dgvGRN.Rows(i).Cells("clmSN").Value = i + 1
        Next
    End Sub

    ''' <summary>
    ''' The stored quantity of row i in alternative units: unit qty times the factor plus the
    ''' alternative qty (3 units at factor 12 and 5 gives 41).
    ''' </summary>
    Private Function RowQty(ByVal i As Integer) As Double
        ' CDbl keeps a fractional unit quantity, while CInt rounds the factor and the alternative
        ' quantity; this converted count is what AddData stores as ItemQty and RetrieveData splits
        ' back.
        Return CDbl(dgvGRN.Rows(i).Cells("clmUnitQty").Value) * CInt(dgvGRN.Rows(i).Cells("clmBulkRetFact").Value) + CInt(dgvGRN.Rows(i).Cells("clmAltUnitQty").Value)
    End Function

    ''' <summary>
    ''' Header row (SerialNo 0) and lines. With GRN authorisation on, a new note goes to
    ''' GoodsReceived2 with a blank Authorise; a modified one keeps the authoriser and creator.
    ''' </summary>
    Private Sub AddData()
        Dim Authoriser = frmParent.UID, Credtedby = frmParent.UID, TableName = "GoodsReceived"
        ' Without GRN authorisation the user is both authoriser and creator and the note goes
        ' straight into GoodsReceived.
        If frmParent.AuthGoodsReceived = 1 Then
            TableName = "GoodsReceived2"
            If VarAction = "ADD" Then
                Authoriser = ""
            Else
                Authoriser = RetrGRNAuth : Credtedby = RetrCredtedby
            End If
        End If
        Dim IncludeCost = "No"
        If chkIncludeCost.Checked Then IncludeCost = "Yes"
        ' The header is SerialNo 0 and carries date, description, authorisation, creator and
        ' IncludeCost; the lines repeat only IncludeCost.
        PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "insert into " & TableName & "(CompanyCode,AcctYear,VoucherNumber,SerialNo,TransDate,ItemDesc,Authorise,Credtedby,IncludeCost) " & _
                                "values(?,?,?,0,?,?,?,?,?)", frmParent.CoyCode, frmParent.AcctYear, txtVoucherNumber.Text, dtpDate.Value.Date, _
                                txtDescription.Text, Authoriser, Credtedby, IncludeCost)
        ' Each line is saved under its clmSN number with the converted quantity from RowQty and
        ' the factor CheckData has just refreshed.
        For i = 0 To dgvGRN.Rows.Count - 2
            PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "insert into " & TableName & "(CompanyCode,AcctYear,VoucherNumber,SerialNo,StockLocations,StockItem,ItemQty,ItemAmount, " & _
                                    "BulkRetFact,IncludeCost,UnitofMeasureConverted) values(?,?,?,?,?,?,?,?,?,?,?)", frmParent.CoyCode, frmParent.AcctYear, _
                                    txtVoucherNumber.Text, CInt(dgvGRN.Rows(i).Cells("clmSN").Value), dgvGRN.Rows(i).Cells("clmLocation").Value, _
                                    dgvGRN.Rows(i).Cells("clmStockItem").Value, RowQty(i), CDbl(dgvGRN.Rows(i).Cells("clmAmount").Value), _
                                    CInt(dgvGRN.Rows(i).Cells("clmBulkRetFact").Value), IncludeCost, "Yes")
        Next
    End Sub

    ''' <summary>
    ''' Removes the note from the posted and the pending table; a MODIFY re-inserts it.
    ''' </summary>
    Private Sub DeleteData()
        ' Deleting from both tables removes the note whether posted or still waiting; on a MODIFY
        ' this runs before AddData inside the same transaction, so the re-insert does not
        ' duplicate it.
        PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "delete from GoodsReceived where CompanyCode=? and AcctYear=? and VoucherNumber=?", frmParent.CoyCode, frmParent.AcctYear, txtVoucherNumber.Text)
        PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "delete from GoodsReceived2 where CompanyCode=? and AcctYear=? and VoucherNumber=?", frmParent.CoyCode, frmParent.AcctYear, txtVoucherNumber.Text)
    End Sub

    ''' <summary>
    ''' Stops at the first failure with a message and ErrorInd "Y". A DELETE or a MODIFY that
    ''' receives less than before needs the difference still in stock at the location.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        If txtVoucherNumber.Text = "" Then MsgBox("Goods Received Number cannot be blank", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
        ' A DELETE skips the field checks and needs only a number and, below, enough stock.
        If VarAction <> "DELETE" Then
            ' A future date is reset to now as well as refused, as dtpDate_LostFocus also does.
            If dtpDate.Value > Now Then MsgBox("Goods Received Date cannot be greater than Today", MsgBoxStyle.Information, Text) : dtpDate.Value = Now : ErrorInd = "Y" : Exit Sub
            Dim Msg As String = ""
            ' GetPeriodNo judges the date for the current accounting year and reports back through
            ' Msg and ErrorInd.
            PostVouchers.GetPeriodNo(frmParent.AcctYear, dtpDate.Text, "0", Msg, ErrorInd)
            If ErrorInd = "Y" Then MsgBox(Msg, MsgBoxStyle.Information, Me.Text) : Exit Sub
            If txtDescription.Text = "" Then MsgBox("Description field cannot be blank", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
            ' Count - 2 below 0 means the grid holds only its new row.
            If dgvGRN.Rows.Count - 2 < 0 Then MsgBox("There must be at least one item for Goods Received", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
            For i = 0 To dgvGRN.Rows.Count - 2
                Dim Rw = dgvGRN.Rows(i)
                If Rw.Cells("clmStockItem").Value & "" = "" Then MsgBox("Stock Item on Row-> " & i + 1 & " must not be blank", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
                If Rw.Cells("clmLocation").Value & "" = "" Then MsgBox("Receiving Location on Row-> " & i + 1 & " must not be blank", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
                ' IsNumeric runs first and OrElse skips the conversion when it fails, so CDbl and
                ' CInt in these checks never see text.
                If Not IsNumeric(Rw.Cells("clmUnitQty").Value) OrElse CDbl(Rw.Cells("clmUnitQty").Value) < 0 Then MsgBox("Unit of measure Quantity on Row-> " & i + 1 & " must be numeric and not less than zero", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
                If Not IsNumeric(Rw.Cells("clmAltUnitQty").Value) OrElse CInt(Rw.Cells("clmAltUnitQty").Value) < 0 Then MsgBox("Alternative Unit of measure Quantity on Row-> " & i + 1 & " must be numeric and not less than zero", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
                If Not IsNumeric(Rw.Cells("clmAmount").Value) OrElse CDbl(Rw.Cells("clmAmount").Value) < 0 Then MsgBox("Amount on Row-> " & i + 1 & " must be numeric and not less than zero", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
                ' A line needs some quantity: 0 units with 5 alternative passes, 0 and 0 does not.
                If CDbl(Rw.Cells("clmUnitQty").Value) = 0 And CInt(Rw.Cells("clmAltUnitQty").Value) = 0 Then MsgBox("Zero Quantity cannot be received on Row-> " & i + 1, MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
                ' The factor comes from the item list, so AddData and the posting rows use the
                ' current one.
                Dim sf() As DataRow = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & Replace(Rw.Cells("clmStockItem").Value & "", "'", "''") & "'")
                If sf.Length > 0 Then Rw.Cells("clmBulkRetFact").Value = sf(0)("BulkRetFactor")
                If Rw.Cells("clmBulkRetFact").Value & "" = "" Then Rw.Cells("clmBulkRetFact").Value = 1
                ' With factor 12, an alternative quantity of 12 or more is refused since it makes
                ' a whole unit; a factor of 1 allows any alternative quantity.
                If CInt(Rw.Cells("clmAltUnitQty").Value) >= CInt(Rw.Cells("clmBulkRetFact").Value) And CInt(Rw.Cells("clmBulkRetFact").Value) > 1 Then
                    MsgBox("Alternative Unit of measure Quantity cannot be Greater than or Equal to No of equivalent unit of measure quantity on Row-> " & i + 1, MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
                End If
            Next
        End If
        If VarAction = "MODIFY" Or VarAction = "DELETE" Then
            Dim TransDs As New DataSet
            ' The whole year's stock transactions are read once and shared by every
            ' GetStockBalance call below.
            TransDs.Tables.Add(PostVouchers.PostQuery(3, "Select * from StockTransactions where CompanyCode=? and AcctYear=? order by TransDate,StockTakeIndex", frmParent.CoyCode & "", frmParent.AcctYear & ""))
            ' Each old line is compared with the grid rows of the same item and location (none for
            ' a DELETE); only a reduction needs stock: old 41 and new 24 want a balance of at
            ' least 17 at today's date.
            For Each OldRw As DataRow In StockDs.Select("SerialNo<>0")
                Dim NewQty As Double = 0, Balance As Object = 0
                If VarAction = "MODIFY" Then
                    For i = 0 To dgvGRN.Rows.Count - 2
                        If dgvGRN.Rows(i).Cells("clmStockItem").Value & "" = OldRw("StockItem") & "" And dgvGRN.Rows(i).Cells("clmLocation").Value & "" = OldRw("StockLocations") & "" Then NewQty = NewQty + RowQty(i)
                    Next
                End If
                If CDbl(OldRw("ItemQty")) - NewQty > 0 Then
                    AutoVoucherNo.GetStockBalance(TransDs.Tables(0), Format(Now, "yyyy/MM/dd"), OldRw("StockLocations"), OldRw("StockItem"), Balance)
                    If Balance < CDbl(OldRw("ItemQty")) - NewQty Then
                        MsgBox("Current Stock Balance of Item Code " & OldRw("StockItem") & " at Location " & OldRw("StockLocations") & " is not enough to take back the quantity received", MsgBoxStyle.Information, Text)
                        ErrorInd = "Y" : Exit Sub
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' VarAction, the snapshot and the arrays go back to an empty note; txtVoucherNumber is left as
    ''' it is, so RetrieveData can look it up next.
    ''' </summary>
    Private Sub ClearControls()
        VarAction = ""
        dtpDate.Value = frmParent.lblSysDate.Text
        txtDescription.Text = ""
        chkIncludeCost.Checked = True
        DescriptionOld = "" : DateOld = frmParent.lblSysDate.Text : IncludeCostOld = True
        ArrItem.Clear() : ArrLocations.Clear() : ArrBulkQty.Clear() : ArrRetailQty.Clear() : ArrAmount.Clear()
        dgvGRN.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Loads the note (header SerialNo 0, then lines); found gives "DELETE" with modify permission,
    ''' not found gives "ADD" with entry permission.
    ''' </summary>
    Private Sub RetrieveData()
        Dim TransDs As New DataSet
        ' Only GoodsReceived is read, for the whole year, and filtered by number in memory, so a
        ' note still in GoodsReceived2 is not found; the clone keeps the schema so ImportRow can
        ' copy matches.
        TransDs.Tables.Add(PostVouchers.PostQuery(3, "select * from GoodsReceived where CompanyCode=? and AcctYear=? order by SerialNo asc", frmParent.CoyCode & "", frmParent.AcctYear & ""))
        StockDs = TransDs.Tables(0).Clone
        ' Apostrophes in the number are doubled for the filter.
        For Each Rw As DataRow In TransDs.Tables(0).Select("VoucherNumber='" & txtVoucherNumber.Text.Replace("'", "''") & "'", "SerialNo asc")
            StockDs.ImportRow(Rw)
        Next
        If StockDs.Rows.Count = 0 Then
            ' Not found: the number is free for a new note if entry is allowed.
            If frmParent.INVTrGRNDAT = 1 Then VarAction = "ADD"
            Exit Sub
        End If
        ' A found note without enquiry permission shows nothing.
        If frmParent.INVTrGRNENQ <> 1 Then MsgBox("User not authorised to do Enquiry on Goods Received", MsgBoxStyle.Information, Text) : Exit Sub
        If frmParent.INVTrGRNMOD = 1 Then VarAction = "DELETE"
        For Each Rw As DataRow In StockDs.Rows
            If Rw("SerialNo") = 0 Then
                RetrGRNAuth = Rw("Authorise") & "" : RetrCredtedby = Rw("Credtedby") & ""
                txtDescription.Text = Rw("ItemDesc") & "" : DescriptionOld = txtDescription.Text
                dtpDate.Value = CDate(Rw("TransDate")) : DateOld = dtpDate.Text
                chkIncludeCost.Checked = (Rw("IncludeCost") & "" <> "No") : IncludeCostOld = chkIncludeCost.Checked
            Else
                Dim Factor As Integer = CInt(Rw("BulkRetFact")), Bulk, Retail
                ' A factor below 1 is taken as 1, so the split cannot divide by zero.
                If Factor < 1 Then Factor = 1
                ' ItemQty 41 at factor 12 splits into 3 units and 5 alternative; 36 splits into 3
                ' and 0, the case the next line handles with plain division.
                Bulk = Rw("ItemQty") \ Factor
                Retail = Rw("ItemQty") Mod Factor
                If Retail = 0 Then Bulk = Rw("ItemQty") / Factor
                dgvGRN.Rows.Add(Rw("SerialNo"), Rw("StockItem"), Rw("StockLocations"), Bulk, Retail, Format(Rw("ItemAmount"), "Standard"), Rw("BulkRetFact"))
                ' ArrAmount keeps the raw amount while the grid shows it formatted; ModifyCheck
                ' compares the two through CDbl.
                ArrItem.Add(Rw("StockItem")) : ArrLocations.Add(Rw("StockLocations")) : ArrBulkQty.Add(Bulk) : ArrRetailQty.Add(Retail) : ArrAmount.Add(Rw("ItemAmount"))
            End If
        Next
        If ExtVoucherNumber <> "" Then
            ' Reached only for a found note the user may enquire on, so a caller's number that is
            ' not found leaves the screen unlocked.
            txtVoucherNumber.Enabled = False : tbrButtons.Enabled = False : btnLookup.Visible = False
        End If
    End Sub

    Private Sub txtVoucherNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVoucherNumber.LostFocus
        Try
            ' A caller-fixed number or a blank box leaves the loaded note alone; any other number
            ' is cleared and looked up on leaving the box.
            If ExtVoucherNumber & "" <> "" Or txtVoucherNumber.Text = "" Then Exit Sub
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtVoucherNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVoucherNumber.TextChanged
    End Sub

    Private Sub dtpDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.LostFocus
        If dtpDate.Value > Now Then MsgBox("Goods Received Date cannot be greater than Today") : dtpDate.Value = Now
    End Sub

    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            If frmParent.INVTrGRNENQ <> 1 Then MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
            ClearControls()
            ' The number is blanked before the lookup, so RetrieveData looks up whatever number
            ' txtVoucherNumber holds once the lookup closes.
            txtVoucherNumber.Text = ""
            frmGoodsReceivedLK.ShowDialog()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Fills ds (GRNHead and GRNItems of InventoryDataset) and opens frmGoodsReceivedRpt on it.
    ''' </summary>
    Private Sub PrintData()
        Try
            ds = New InventoryDataset
            Dim dr As DataRow = ds.Tables("GRNHead").Rows.Add()
            dr("CoyName") = frmParent.CoyName : dr("VoucherNumber") = txtVoucherNumber.Text
            dr("ItemDesc") = txtDescription.Text : dr("TransDate") = dtpDate.Value.Date
            For i = 0 To dgvGRN.Rows.Count - 2
                dr = ds.Tables("GRNItems").Rows.Add()
                dr("SerialNumber") = dgvGRN.Rows(i).Cells("clmSN").Value
                ' FormattedValue gives the descriptions shown in the combos rather than the stored
                ' codes.
                dr("StockItemDesc") = dgvGRN.Rows(i).Cells("clmStockItem").FormattedValue
                dr("StockLoc") = dgvGRN.Rows(i).Cells("clmLocation").FormattedValue
                ' Quantity prints as "units , alternative", e.g. "3 , 5".
                dr("Qty") = dgvGRN.Rows(i).Cells("clmUnitQty").Value & " , " & dgvGRN.Rows(i).Cells("clmAltUnitQty").Value
            Next
            ' Closing the default instance first makes Show build a new report form that reads the
            ' ds just filled.
            frmGoodsReceivedRpt.Close()
            frmGoodsReceivedRpt.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Checks first, then writes the note, posts it (unless it waits for authorisation) and
    ''' audits it inside the stock, class and audit transactions, committed together.
    ''' </summary>
    Private Sub ManageData()
        Dim ErrorInd = "", Msg = ""
        ' All checks run before any connection or transaction is opened.
        CheckData(ErrorInd)
        If ErrorInd = "Y" Then Exit Sub
        If VarAction = "DELETE" Then
            If MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Text) = vbCancel Then Exit Sub
        End If
        Try
            ' PostOpenStock comes before every write; each early exit after it calls RollbackOpen.
            PostVouchers.PostOpenStock()
            ' A MODIFY is a delete followed by a fresh insert of the whole note.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then DeleteData()
            If VarAction = "ADD" Then
                ' Only a new note's number is validated; when it fails nothing has been written
                ' yet.
                AutoVoucherNo.ValidateVoucherNumber("GoodsReceived", "VoucherNumber", txtVoucherNumber.Text, "LastGRNNumber", ErrorInd, Prefix, "Y", Text, "Goods Received", frmParent.MaxVoucherNo, 3, "Yes")
                If ErrorInd = "Y" Then RollbackOpen() : Exit Sub
            End If
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                AddData()
                ' The posting input is a fresh GRN table of the saved lines, with converted
                ' quantity, amount and factor; it is built for ADD and MODIFY only.
                InitialisePostings.ds = New DataSet
                Dim Tbl As New DataTable("GRN")
                For Each Col In New String() {"SN", "StockItem", "ItemLocation", "ItemQty", "ItemAmount", "BulkRetFact"}
                    Tbl.Columns.Add(Col)
                Next
                InitialisePostings.ds.Tables.Add(Tbl)
                For i = 0 To dgvGRN.Rows.Count - 2
                    Tbl.Rows.Add(dgvGRN.Rows(i).Cells("clmSN").Value, dgvGRN.Rows(i).Cells("clmStockItem").Value, dgvGRN.Rows(i).Cells("clmLocation").Value, _
                                 RowQty(i), CDbl(dgvGRN.Rows(i).Cells("clmAmount").Value), CInt(dgvGRN.Rows(i).Cells("clmBulkRetFact").Value))
                Next
            End If
            ' A new note waiting for authorisation is posted by AuthoriseGRN instead.
            If Not (VarAction = "ADD" And frmParent.AuthGoodsReceived = 1) Then
                ' MODIFY and DELETE reach here even with authorisation on.
                InitialisePostings.GRN(VarAction, Msg, ErrorInd, txtVoucherNumber.Text, dtpDate.Text)
                If ErrorInd = "Y" Then MsgBox(Msg, MsgBoxStyle.Information, Text) : RollbackOpen() : Exit Sub
            End If
            Dim AuditAction = ""
            If VarAction = "ADD" Then AuditAction = "Created New Goods Received Note"
            If VarAction = "MODIFY" Then AuditAction = "Modified Existing Goods Received Note"
            If VarAction = "DELETE" Then AuditAction = "Deleted Existing Goods Received Note"
            Dim Remarks = "Voucher Number=" & txtVoucherNumber.Text & "/Voucher Date=" & dtpDate.Text & "/Desc=" & txtDescription.Text
            ' On a DELETE the grid still holds the loaded lines, so the audit lists what was
            ' removed; ClearControls runs only after the commit.
            For i = 0 To dgvGRN.Rows.Count - 2
                Remarks = Remarks & "/---Items Created--- StockItemCode=" & dgvGRN.Rows(i).Cells("clmStockItem").Value & "/Location=" & dgvGRN.Rows(i).Cells("clmLocation").Value & _
                          "/UnitQty=" & dgvGRN.Rows(i).Cells("clmUnitQty").Value & "/AltUnitQty=" & dgvGRN.Rows(i).Cells("clmAltUnitQty").Value & "/ReceivedAmount=" & dgvGRN.Rows(i).Cells("clmAmount").Value
            Next
            AutoVoucherNo.AuditTransaction("Goods Received", AuditAction, Remarks)
            ' Stock, class and audit work commit only at this point, after the audit row is
            ' written.
            frmParent.StockTx.Commit() : frmParent.ClassTx.Commit() : frmParent.AudTx.Commit()
            frmParent.StockPostConn.Close() : frmParent.ClassConn.Close() : frmParent.AudConn.Close()
            If VarAction = "ADD" Then MsgBox("Goods Received Note-> " & txtVoucherNumber.Text & " Added Successfully", MsgBoxStyle.Information, Text)
            If VarAction = "MODIFY" Then MsgBox("Goods Received Note-> " & txtVoucherNumber.Text & " Modified Successfully", MsgBoxStyle.Information, Text)
            If VarAction = "DELETE" Then MsgBox("Goods Received Note-> " & txtVoucherNumber.Text & " Deleted Successfully", MsgBoxStyle.Information, Text)
            ClearControls()
            ' Reloading the same number shows the result: a saved note is found again and becomes
            ' DELETE with modify permission, while a deleted one or one waiting in GoodsReceived2
            ' is not found and is offered for ADD with entry permission.
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
            ' A rollback that fails (the save had already committed) is shown.
            Try
                frmParent.StockTx.Rollback() : frmParent.ClassTx.Rollback() : frmParent.AudTx.Rollback()
            Catch exRollback As Exception
                MsgBox(exRollback.Message, MsgBoxStyle.Information, Text)
            End Try
            RollbackOpen()
        End Try
    End Sub

    Private Sub ModifyCheck(ByRef ModInd)
        ' A header change marks the note changed but the line checks still run.
        If txtDescription.Text <> DescriptionOld Or dtpDate.Text <> DateOld Or chkIncludeCost.Checked <> IncludeCostOld Then ModInd = "Y"
        ' Count - 1 leaves out the new row: 2 loaded lines and one added give 3 against 2, and the
        ' check ends there.
        If dgvGRN.Rows.Count - 1 <> ArrItem.Count Then ModInd = "Y" : Exit Sub
        For i = 0 To dgvGRN.Rows.Count - 2
            If dgvGRN.Rows(i).Cells("clmStockItem").Value & "" <> ArrItem(i) & "" Then ModInd = "Y"
            If dgvGRN.Rows(i).Cells("clmLocation").Value & "" <> ArrLocations(i) & "" Then ModInd = "Y"
            ' Quantities and amount are compared as numbers, so a formatted amount in the grid
            ' matches the raw loaded one.
            If CDbl(dgvGRN.Rows(i).Cells("clmUnitQty").Value) <> CDbl(ArrBulkQty(i)) Then ModInd = "Y"
            If CDbl(dgvGRN.Rows(i).Cells("clmAltUnitQty").Value) <> CDbl(ArrRetailQty(i)) Then ModInd = "Y"
            If CDbl(dgvGRN.Rows(i).Cells("clmAmount").Value) <> CDbl(ArrAmount(i)) Then ModInd = "Y"
        Next
    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim ModInd = "N"
        ' A cell still being edited is committed first, so its value counts in the checks below.
        AutoVoucherNo.CommitGridEdit(Me)
        If e.Button.Equals(tbrSave) Or e.Button.Equals(tbrDelete) Then
            If VarAction = "" Then MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Text) : Exit Sub
        End If
        If e.Button.Equals(tbrSave) Then
            ' A loaded note is in DELETE state; Save turns it into MODIFY only when something
            ' changed.
            If VarAction = "DELETE" Then
                ModifyCheck(ModInd)
                If ModInd <> "Y" Then MsgBox("There are no changes made to the record, Save operation cancelled", MsgBoxStyle.Information, Text) : Exit Sub
                VarAction = "MODIFY"
            End If
            ManageData()
        End If
        If e.Button.Equals(tbrDelete) Then
            ' Delete needs a note loaded with modify permission.
            If VarAction <> "DELETE" Then MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Text) : Exit Sub
            ManageData()
        End If
        ' Print needs a loaded, unchanged note; with VarAction "" the note prints without these
        ' checks.
        If e.Button.Equals(tbrPrint) Then
            If VarAction = "ADD" Then MsgBox("record not in Database for print, please save record before printing", MsgBoxStyle.Information, Text) : Exit Sub
            If VarAction = "MODIFY" Then MsgBox("Please save record before printing", MsgBoxStyle.Information, Text) : Exit Sub
            If VarAction = "DELETE" Then
                ModifyCheck(ModInd)
                If ModInd = "Y" Then MsgBox("Changes made to record, Please save record before printing", MsgBoxStyle.Information, Text) : Exit Sub
            End If
            PrintData()
        End If
        If e.Button.Equals(tbrClose) Then Close()
        If e.Button.Equals(tbrNew) Then
            Try
                ClearControls()
                ' New clears the form, asks for the next number and looks it up like any typed
                ' number.
                AutoVoucherNo.NextNumber("LastGRNNumber", "GRNPrefix", txtVoucherNumber.Text, Prefix)
                RetrieveData()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
End Class
