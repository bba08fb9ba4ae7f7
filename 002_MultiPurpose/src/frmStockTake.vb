''' <summary>
''' Stock take: the quantities counted at one location on a date. Saving posts, per item, the
''' difference between the count and the stock balance on that date as a 'Stock Take' movement (D
''' for a surplus, C for a shortage), so the balance afterwards equals the count. Works like
''' frmStockIssue for VarAction; with stock take authorisation on, new counts go to StockTake2 and
''' are posted when authorised (PostStockTake).
''' </summary>
Public Class frmStockTake
    ''' <summary>
    ''' ds is the print dataset built by PrintData. StockDs holds the StockTake rows of the voucher
    ''' loaded by RetrieveData.
    ''' </summary>
    Public ds As DataSet, StockDs As DataTable
    ''' <summary>
    ''' This form-level counter is shared by UpdateGrid, AddData, CheckData, ManageData, ModifyCheck
    ''' and PrintData. RowQty and RowValue shadow it with their own parameter.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' VarAction drives the toolbar. "" means no permission, "ADD" is a new voucher, "DELETE" is a
    ''' retrieved voucher that may be deleted or saved, and "MODIFY" is set just before saving a
    ''' changed one. The *Old fields and the Retr* fields hold the retrieved header, for ModifyCheck
    ''' and for re-saving into StockTake2.
    ''' </summary>
    Public VarAction, Prefix, ExtVoucherNumber, VoucherNo, RetrGRNAuth, RetrCredtedby, DescriptionOld, DateOld, LocationOld
    ''' <summary>
    ''' These lists hold the retrieved lines in grid order (item, unit quantity, alternative
    ''' quantity), so ModifyCheck can compare against them by index.
    ''' </summary>
    Public ArrItem As New ArrayList, ArrBulkQty As New ArrayList, ArrRetailQty As New ArrayList

    Private Sub frmStockTake_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            DoubleBuffered = True
            FormDesign.ButtonImages("LookUp", btnLookup)
            tbrButtons.ImageList = frmParent.ImageList1
            VarAction = ""
            ' Without data-entry permission, VarAction stays "" and both Save and Delete are
            ' refused.
            If frmParent.INVStockTakeDAT = 1 Then VarAction = "ADD"
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            dtpDate.Value = frmParent.lblSysDate.Text
            ' The value returned by DisableTransDate decides whether the user can change the date.
            dtpDate.Enabled = AutoVoucherNo.DisableTransDate("Stock Take")
            ' Fills the frmParent item and location datasets. The grid column and the combo bind
            ' to them, and CheckData and RowValue look items up in the same item table.
            LoadDataSets.StockItem("Load", "Y", "Y", "No")
            LoadDataSets.StockLocation("Load", "Y")
            clmStockItem.DataSource = frmParent.StockItemDs.Tables(0)
            clmStockItem.DisplayMember = "StockDesc"
            clmStockItem.ValueMember = "ItemCode"
            cmbLocation.DataSource = frmParent.StockLocationDs.Tables(0)
            cmbLocation.DisplayMember = "Description"
            cmbLocation.ValueMember = "EntryCode"
            cmbLocation.SelectedValue = ""
            ' NextNumber is given the voucher number box and Prefix for the next stock take
            ' number.
            AutoVoucherNo.NextNumber("LastStockTakeNumber", "StockTakePrefix", txtVoucherNumber.Text, Prefix)
            ExtVoucherNumber = ""
            ' VoucherNo set from outside before the form loads opens that voucher directly. It is
            ' cleared so it is used only once. ExtVoucherNumber "Y" then locks the form in
            ' RetrieveData and makes LostFocus ignore the box.
            If VoucherNo & "" <> "" Then
                txtVoucherNumber.Text = VoucherNo
                VoucherNo = ""
                ExtVoucherNumber = "Y"
                RetrieveData()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    Private Sub dgvStockTake_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStockTake.CellContentClick
    End Sub

    Private Sub dgvStockTake_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvStockTake.DataError
        ' Matches the grid's exact message for a combo cell value that is not in the column's
        ' list.
        If e.Exception.Message = "DataGridViewComboBoxCell value is not valid." Then
            Dim value As Object = dgvStockTake.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If Not CType(dgvStockTake.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Contains(value) Then
                ' Only a combo column without a DataSource can take the missing value into Items.
                ' For a bound column the error is still suppressed, and the cell keeps its value.
                ' Any other data error is shown.
                If CType(dgvStockTake.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).DataSource Is Nothing Then CType(dgvStockTake.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Add(value)
                e.ThrowException = False
            End If
        Else
            MsgBox(e.Exception.Message, MsgBoxStyle.Information, "Data Input Error")
        End If
    End Sub

    Private Sub dgvStockTake_RowValidating(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles dgvStockTake.RowValidating
        Try
            If dgvStockTake.Rows(e.RowIndex).IsNewRow Then Exit Sub
            dgvStockTake.EndEdit()
            Dim Rw = dgvStockTake.Rows(e.RowIndex)
            For Each Col In New String() {"clmUnitQty", "clmAltUnitQty"}
                ' A blank quantity becomes 0, so a row with only one of the two quantities typed
                ' can pass.
                If Rw.Cells(Col).Value Is Nothing OrElse Rw.Cells(Col).Value & "" = "" Then Rw.Cells(Col).Value = 0
                If Not IsNumeric(Rw.Cells(Col).Value) Then
                    MsgBox("Quantity must be numeric", MsgBoxStyle.Information, Text)
                    Rw.Cells(Col).ErrorText = "Quantity must be numeric"
                    ' Cancelling keeps the user in this row until the quantity is numeric.
                    e.Cancel = True
                    Exit Sub
                End If
                Rw.Cells(Col).ErrorText = ""
            Next
            ' Renumbers the rows after each valid row.
            UpdateGrid()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgvStockTake_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvStockTake.UserDeletedRow
        UpdateGrid()
    End Sub

    Private Sub dgvStockTake_UserDeletingRow(ByVal sender As Object, ByVal e As DataGridViewRowCancelEventArgs) Handles dgvStockTake.UserDeletingRow
        If Not e.Row.IsNewRow Then
            If MsgBox("Are you sure you want to Remove Stock Take Item from List?", vbYesNo + vbQuestion + vbDefaultButton2) = vbNo Then e.Cancel = True
        End If
    End Sub

    Private Sub UpdateGrid()
        ' Count - 2 stops before the new-row placeholder. Rows are numbered from 1, and AddData
        ' stores these numbers as SerialNo, because 0 belongs to the header row.
        For i = 0 To dgvStockTake.Rows.Count - 2
            dgvStockTake.Rows(i).Cells("clmSN").Value = i + 1
        Next
    End Sub

    Private Function RowQty(ByVal i As Integer) As Double
        ' Gives the total count in alternative units: unit quantity × factor + alternative
        ' quantity. For example, 3 units with factor 12 and 5 alternative units gives 41. The unit
        ' quantity goes through CDbl and can be fractional, while the factor and the alternative
        ' quantity go through CInt.
        Return CDbl(dgvStockTake.Rows(i).Cells("clmUnitQty").Value) * CInt(dgvStockTake.Rows(i).Cells("clmBulkRetFact").Value) + CInt(dgvStockTake.Rows(i).Cells("clmAltUnitQty").Value)
    End Function

    ''' <summary>
    ''' The value of the counted quantity of row i at cost: whole units at the unit cost price and
    ''' the rest at the alternative unit cost price.
    ''' </summary>
    Private Function RowValue(ByVal i As Integer) As Double
        ' Doubling the apostrophe keeps the ItemCode filter literal closed. If the item is missing
        ' or its unit cost is null, the value is 0. A null alternative cost counts as 0, so 3
        ' units at 10 and 5 alternative units at 1 give 35.
        Dim sf() As DataRow = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & Replace(dgvStockTake.Rows(i).Cells("clmStockItem").Value & "", "'", "''") & "'")
        If sf.Length = 0 OrElse IsDBNull(sf(0)("UnitCostPrice")) Then Return 0
        Dim AltCost As Double = 0
        If Not IsDBNull(sf(0)("AltUnitCostPrice")) Then AltCost = CDbl(sf(0)("AltUnitCostPrice"))
        Return CDbl(dgvStockTake.Rows(i).Cells("clmUnitQty").Value) * CDbl(sf(0)("UnitCostPrice")) + CInt(dgvStockTake.Rows(i).Cells("clmAltUnitQty").Value) * AltCost
    End Function

    Private Sub AddData()
        ' By default the row is authorised by and created by the current user and goes into
        ' StockTake.
        Dim Authoriser = frmParent.UID, Credtedby = frmParent.UID, TableName = "StockTake"
        ' With authorisation on, rows go to StockTake2. A new count gets a blank Authorise, while
        ' a re-save keeps the retrieved authoriser and creator.
        If frmParent.AuthStockTake = 1 Then
            TableName = "StockTake2"
            If VarAction = "ADD" Then
                Authoriser = ""
            Else
                Authoriser = RetrGRNAuth : Credtedby = RetrCredtedby
            End If
        End If
        ' The header is stored as SerialNo 0, and RetrieveData uses that number to tell it apart
        ' from the lines.
        PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "insert into " & TableName & "(CompanyCode,AcctYear,VoucherNumber,SerialNo,TransDate,ItemDesc,StockLocations,Authorise,Credtedby) " & _
                                "values(?,?,?,0,?,?,?,?,?)", frmParent.CoyCode, frmParent.AcctYear, txtVoucherNumber.Text, dtpDate.Value.Date, _
                                txtDescription.Text, cmbLocation.SelectedValue, Authoriser, Credtedby)
        For i = 0 To dgvStockTake.Rows.Count - 2
            ' Writes one row per grid line: its serial number, the total quantity in alternative
            ' units, the factor, and the cost value.
            PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "insert into " & TableName & "(CompanyCode,AcctYear,VoucherNumber,SerialNo,StockLocations,StockItem,ItemQty,BulkRetFact,ItemAmount) " & _
                                    "values(?,?,?,?,?,?,?,?,?)", frmParent.CoyCode, frmParent.AcctYear, txtVoucherNumber.Text, CInt(dgvStockTake.Rows(i).Cells("clmSN").Value), _
                                    cmbLocation.SelectedValue, dgvStockTake.Rows(i).Cells("clmStockItem").Value, RowQty(i), _
                                    CInt(dgvStockTake.Rows(i).Cells("clmBulkRetFact").Value), RowValue(i))
        Next
    End Sub

    Private Sub DeleteData()
        ' Removes the voucher from both tables and clears its stock postings, so a modify becomes
        ' delete then re-insert inside the same transaction.
        PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "delete from StockTake where CompanyCode=? and AcctYear=? and VoucherNumber=?", frmParent.CoyCode, frmParent.AcctYear, txtVoucherNumber.Text)
        PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "delete from StockTake2 where CompanyCode=? and AcctYear=? and VoucherNumber=?", frmParent.CoyCode, frmParent.AcctYear, txtVoucherNumber.Text)
        PostVouchers.StockDelete(txtVoucherNumber.Text, "Stock Take")
    End Sub

    ''' <summary>
    ''' Posts a stock take on the open stock transaction (StockPostConn / StockTx): for each line of
    ''' Lines (columns StockItem and ItemQty, the count in alternative units) the difference from
    ''' the balance at Location on TransDate becomes a 'Stock Take' row of StockTransactions, D when
    ''' more was counted, C when less; an equal count posts nothing. Rows this voucher posted before
    ''' are left out of the balance. frmAuthorisationTrans can call it when authorising StockTake2.
    ''' </summary>
    Public Shared Sub PostStockTake(ByVal VoucherNumber As String, ByVal TransDate As Date, ByVal Location As String, ByVal Lines As DataTable)
        ' Read on the posting connection itself, so the balance sees this transaction's own changes.
        Dim Trans As DataTable = PostVouchers.PostRows(frmParent.StockPostConn, frmParent.StockTx, _
                                 "select * from StockTransactions where CompanyCode=? and AcctYear=? and not (TransSource='Stock Take' and VoucherNumber=?)", _
                                 frmParent.CoyCode, frmParent.AcctYear, VoucherNumber)
        ' Earlier postings of this voucher are removed here. The balance read above already
        ' excluded them, so re-posting does not count them twice.
        PostVouchers.StockDelete(VoucherNumber, "Stock Take")
        Dim SN = 0, ErrMsg = "", ErrorInd = ""
        For Each Line As DataRow In Lines.Rows
            Dim Balance As Object = 0
            SN = SN + 1
            ' Balance starts at 0 and is read back after the call. The date is passed as
            ' yyyy/MM/dd text.
            AutoVoucherNo.GetStockBalance(Trans, Format(TransDate, "yyyy/MM/dd"), Location, Line("StockItem"), Balance)
            ' For example, a count of 41 against a balance of 50 gives -9, posted as C 9. A count
            ' of 55 gives D 5.
            Dim Diff As Double = CDbl(Line("ItemQty")) - CDbl(Balance)
            Dim DebitCredit = "D"
            If Diff < 0 Then DebitCredit = "C" : Diff = -Diff
            ' SN numbers the postings in the order of Lines, starting at 1.
            PostVouchers.StockDebitCredit(VoucherNumber, SN, Line("StockItem"), Location, Diff, 1, 0, TransDate, DebitCredit, "Stock Take", ErrMsg, ErrorInd)
            ' Turning the posting error into an exception lets the caller's Catch roll back the
            ' whole save.
            If ErrorInd = "Y" Then Throw New Exception(ErrMsg)
        Next
    End Sub

    Private Sub CheckData(ByRef ErrorInd)
        ' A delete needs only the voucher number, so the other checks are skipped for it.
        If txtVoucherNumber.Text = "" Then MsgBox("Stock Take Number cannot be blank", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
        If VarAction = "DELETE" Then Exit Sub
        ' A future date is reset to now before the failure is reported.
        If dtpDate.Value > Now Then MsgBox("Stock Take Date cannot be greater than Today", MsgBoxStyle.Information, Text) : dtpDate.Value = Now : ErrorInd = "Y" : Exit Sub
        Dim Msg As String = ""
        ' GetPeriodNo reports any problem with the date through Msg and ErrorInd.
        PostVouchers.GetPeriodNo(frmParent.AcctYear, dtpDate.Text, "0", Msg, ErrorInd)
        If ErrorInd = "Y" Then MsgBox(Msg, MsgBoxStyle.Information, Me.Text) : Exit Sub
        If txtDescription.Text = "" Then MsgBox("Description field cannot be blank", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
        ' "New" is the combo entry for adding a location, not a real location.
        If cmbLocation.SelectedValue & "" = "" Or cmbLocation.SelectedValue & "" = "New" Then MsgBox("Stock Location must be selected", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
        ' When only the new-row placeholder exists, Count - 2 is -1.
        If dgvStockTake.Rows.Count - 2 < 0 Then MsgBox("There must be at least one item for Stock Take", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
        For i = 0 To dgvStockTake.Rows.Count - 2
            Dim Rw = dgvStockTake.Rows(i)
            If Rw.Cells("clmStockItem").Value & "" = "" Or Rw.Cells("clmStockItem").Value & "" = "New" Then MsgBox("Stock Item on Row-> " & i + 1 & " must not be blank", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
            ' Each row is compared with the rows above it, so a duplicate is reported at its later
            ' row.
            For j = 0 To i - 1
                If dgvStockTake.Rows(j).Cells("clmStockItem").Value & "" = Rw.Cells("clmStockItem").Value & "" Then MsgBox("Stock Item on Row-> " & i + 1 & " is already counted on Row-> " & j + 1, MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
            Next
            If Not IsNumeric(Rw.Cells("clmUnitQty").Value) OrElse CDbl(Rw.Cells("clmUnitQty").Value) < 0 Then MsgBox("Unit of measure Quantity on Row-> " & i + 1 & " must be numeric and not less than zero", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
            If Not IsNumeric(Rw.Cells("clmAltUnitQty").Value) OrElse CInt(Rw.Cells("clmAltUnitQty").Value) < 0 Then MsgBox("Alternative Unit of measure Quantity on Row-> " & i + 1 & " must be numeric and not less than zero", MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
            Dim sf() As DataRow = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & Replace(Rw.Cells("clmStockItem").Value & "", "'", "''") & "'")
            ' The factor is refreshed from the item table rather than taken from the grid. A
            ' missing or blank factor becomes 1.
            If sf.Length > 0 Then Rw.Cells("clmBulkRetFact").Value = sf(0)("BulkRetFactor")
            If Rw.Cells("clmBulkRetFact").Value & "" = "" Then Rw.Cells("clmBulkRetFact").Value = 1
            ' The limit applies only when the factor is above 1. With factor 12, an alternative
            ' quantity of 12 is rejected and has to be entered as 1 unit.
            If CInt(Rw.Cells("clmAltUnitQty").Value) >= CInt(Rw.Cells("clmBulkRetFact").Value) And CInt(Rw.Cells("clmBulkRetFact").Value) > 1 Then
                MsgBox("Alternative Unit of measure Quantity cannot be Greater than or Equal to No of equivalent unit of measure quantity on Row-> " & i + 1, MsgBoxStyle.Information, Text) : ErrorInd = "Y" : Exit Sub
            End If
        Next
    End Sub

    Private Sub ClearControls()
        ' VarAction resets to "", not "ADD". RetrieveData sets "ADD" when the voucher number is
        ' unused.
        VarAction = ""
        dtpDate.Value = frmParent.lblSysDate.Text
        txtDescription.Text = ""
        cmbLocation.SelectedValue = ""
        DescriptionOld = "" : DateOld = frmParent.lblSysDate.Text : LocationOld = ""
        ArrItem.Clear() : ArrBulkQty.Clear() : ArrRetailQty.Clear()
        dgvStockTake.Rows.Clear()
    End Sub

    Private Sub RetrieveData()
        Dim TransDs As New DataSet
        ' Loads every StockTake row of the company and year, then keeps only this voucher's rows
        ' in memory. StockTake2 is not read here.
        TransDs.Tables.Add(PostVouchers.PostQuery(3, "select * from StockTake where CompanyCode=? and AcctYear=? order by SerialNo asc", frmParent.CoyCode & "", frmParent.AcctYear & ""))
        ' Clone copies the schema only, so ImportRow fills an empty table with this voucher's
        ' rows.
        StockDs = TransDs.Tables(0).Clone
        For Each Rw As DataRow In TransDs.Tables(0).Select("VoucherNumber='" & txtVoucherNumber.Text.Replace("'", "''") & "'", "SerialNo asc")
            StockDs.ImportRow(Rw)
        Next
        ' No rows means a new voucher, which is opened for entry only with data-entry permission.
        If StockDs.Rows.Count = 0 Then
            If frmParent.INVStockTakeDAT = 1 Then VarAction = "ADD"
            Exit Sub
        End If
        If frmParent.INVStockTakeENQ <> 1 Then MsgBox("User not authorised to do Enquiry on Stock Take", MsgBoxStyle.Information, Text) : Exit Sub
        ' With modify permission, a found voucher opens in DELETE mode. From there Save turns it
        ' into MODIFY, or Delete removes it.
        If frmParent.INVStockTakeMOD = 1 Then VarAction = "DELETE"
        For Each Rw As DataRow In StockDs.Rows
            If Rw("SerialNo") = 0 Then
                RetrGRNAuth = Rw("Authorise") & "" : RetrCredtedby = Rw("Credtedby") & ""
                txtDescription.Text = Rw("ItemDesc") & "" : DescriptionOld = txtDescription.Text
                ' DateOld is stored as the picker's text, because ModifyCheck compares text.
                dtpDate.Value = CDate(Rw("TransDate")) : DateOld = dtpDate.Text
                cmbLocation.SelectedValue = Rw("StockLocations") & "" : LocationOld = Rw("StockLocations") & ""
            Else
                ' Splits the stored total back into units and alternative units. For example, 41
                ' with factor 12 gives 3 and 5. A factor below 1 is treated as 1.
                Dim Factor As Integer = CInt(Rw("BulkRetFact")), Bulk, Retail
                If Factor < 1 Then Factor = 1
                Bulk = Rw("ItemQty") \ Factor
                Retail = Rw("ItemQty") Mod Factor
                ' When there is no remainder, the whole quantity is shown as units using /. For
                ' example, 36 with factor 12 gives 3 and 0.
                If Retail = 0 Then Bulk = Rw("ItemQty") / Factor
                dgvStockTake.Rows.Add(Rw("SerialNo"), Rw("StockItem"), Bulk, Retail, Rw("BulkRetFact"))
                ' Keeps the loaded values for ModifyCheck.
                ArrItem.Add(Rw("StockItem")) : ArrBulkQty.Add(Bulk) : ArrRetailQty.Add(Retail)
            End If
        Next
        If ExtVoucherNumber <> "" Then
            ' A voucher opened from outside is view-only: the number box, the toolbar and the
            ' lookup are locked.
            txtVoucherNumber.Enabled = False : tbrButtons.Enabled = False : btnLookup.Visible = False
        End If
    End Sub

    Private Sub txtVoucherNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVoucherNumber.LostFocus
        Try
            ' Leaving the number box loads that voucher, unless the form is locked to an outside
            ' voucher or the box is blank.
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
        ' The same future-date rule that CheckData applies, enforced as soon as the picker loses
        ' focus.
        If dtpDate.Value > Now Then MsgBox("Stock Take Date cannot be greater than Today") : dtpDate.Value = Now
    End Sub

    Private Sub cmbLocation_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocation.SelectionChangeCommitted
        If cmbLocation.SelectedValue & "" = "New" Then
            Dim Msg = ""
            ' Choosing "New" lets the user create a location through AutoAddCodes. Any message it
            ' returns is shown.
            AutoAddCodes.StockLocation(cmbLocation, Msg, "", frmParent.INVStEntDefDAT)
            If Msg <> "" Then MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            ' RetrieveData then loads whatever number is in the voucher box when the lookup dialog
            ' closes.
            If frmParent.INVStockTakeENQ <> 1 Then MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
            ClearControls()
            txtVoucherNumber.Text = ""
            frmStockTakeLK.ShowDialog()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    Private Sub ManageData()
        Dim ErrorInd = "", Msg = ""
        ' All checks run before any transaction is opened.
        CheckData(ErrorInd)
        If ErrorInd = "Y" Then Exit Sub
        If VarAction = "DELETE" Then
            If MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Text) = vbCancel Then Exit Sub
        End If
        Try
            ' From here on, work runs inside the transactions that are committed together below.
            ' An exception anywhere goes to the Catch, which rolls them back.
            PostVouchers.PostOpenStock()
            ' A modify deletes the old rows and postings before AddData writes the new ones.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then DeleteData()
            If VarAction = "ADD" Then
                ' If the number is rejected, RollbackOpen runs before leaving, because the
                ' transactions are already open.
                AutoVoucherNo.ValidateVoucherNumber("StockTake", "VoucherNumber", txtVoucherNumber.Text, "LastStockTakeNumber", ErrorInd, Prefix, "Y", Text, "Stock Take", frmParent.MaxVoucherNo, 3, "Yes")
                If ErrorInd = "Y" Then RollbackOpen() : Exit Sub
            End If
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                AddData()
                ' A new count waiting for authorisation is posted when it is authorised.
                If Not (VarAction = "ADD" And frmParent.AuthStockTake = 1) Then
                    ' Builds the StockItem and ItemQty columns that PostStockTake reads. ItemQty
                    ' comes from RowQty, the same figure AddData stores.
                    Dim Lines As New DataTable("StockTake")
                    Lines.Columns.Add("StockItem") : Lines.Columns.Add("ItemQty")
                    For i = 0 To dgvStockTake.Rows.Count - 2
                        Lines.Rows.Add(dgvStockTake.Rows(i).Cells("clmStockItem").Value, RowQty(i))
                    Next
                    PostStockTake(txtVoucherNumber.Text, dtpDate.Value.Date, cmbLocation.SelectedValue & "", Lines)
                End If
            End If
            Dim AuditAction = ""
            If VarAction = "ADD" Then AuditAction = "Created New Stock Take"
            If VarAction = "MODIFY" Then AuditAction = "Modified Existing Stock Take"
            If VarAction = "DELETE" Then AuditAction = "Deleted Existing Stock Take"
            ' The remarks list the header and every line's item and both quantities.
            Dim Remarks = "Voucher Number=" & txtVoucherNumber.Text & "/LocationCode=" & cmbLocation.SelectedValue & "/Voucher Date=" & dtpDate.Text & "/Desc=" & txtDescription.Text
            For i = 0 To dgvStockTake.Rows.Count - 2
                Remarks = Remarks & "/---Items Created--- StockItemCode=" & dgvStockTake.Rows(i).Cells("clmStockItem").Value & _
                          "/UnitQty=" & dgvStockTake.Rows(i).Cells("clmUnitQty").Value & "/AltUnitQty=" & dgvStockTake.Rows(i).Cells("clmAltUnitQty").Value
            Next
            AutoVoucherNo.AuditTransaction("Stock Take", AuditAction, Remarks)
            ' All three transactions are committed, for delete as well as for add and modify.
            frmParent.StockTx.Commit() : frmParent.ClassTx.Commit() : frmParent.AudTx.Commit()
            frmParent.StockPostConn.Close() : frmParent.ClassConn.Close() : frmParent.AudConn.Close()
            If VarAction = "ADD" Then MsgBox("Stock Take-> " & txtVoucherNumber.Text & " Added Successfully", MsgBoxStyle.Information, Text)
            If VarAction = "MODIFY" Then MsgBox("Stock Take-> " & txtVoucherNumber.Text & " Modified Successfully", MsgBoxStyle.Information, Text)
            If VarAction = "DELETE" Then MsgBox("Stock Take-> " & txtVoucherNumber.Text & " Deleted Successfully", MsgBoxStyle.Information, Text)
            ClearControls()
            ' Reloads the same voucher number, so the form shows what is now stored and the mode
            ' that goes with it.
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
            ' A rollback that fails (the save had already committed) is shown.
            Try
                frmParent.StockTx.Rollback() : frmParent.ClassTx.Rollback() : frmParent.AudTx.Rollback()
            Catch exRollback As Exception
                MsgBox(exRollback.Message, MsgBoxStyle.Information, Text)
            End Try
            ' RollbackOpen runs whether or not the rollbacks above succeeded.
            RollbackOpen()
        End Try
    End Sub

    Private Sub ModifyCheck(ByRef ModInd)
        ' A header change sets ModInd but does not exit. A different line count exits at once,
        ' because the index comparisons below would run past the lists.
        If txtDescription.Text <> DescriptionOld Or dtpDate.Text <> DateOld Or cmbLocation.SelectedValue & "" <> LocationOld & "" Then ModInd = "Y"
        If dgvStockTake.Rows.Count - 1 <> ArrItem.Count Then ModInd = "Y" : Exit Sub
        For i = 0 To dgvStockTake.Rows.Count - 2
            If dgvStockTake.Rows(i).Cells("clmStockItem").Value & "" <> ArrItem(i) & "" Then ModInd = "Y"
            ' Quantities are compared as numbers, so "3" and 3.0 count as equal.
            If CDbl(dgvStockTake.Rows(i).Cells("clmUnitQty").Value) <> CDbl(ArrBulkQty(i)) Then ModInd = "Y"
            If CDbl(dgvStockTake.Rows(i).Cells("clmAltUnitQty").Value) <> CDbl(ArrRetailQty(i)) Then ModInd = "Y"
        Next
    End Sub

    ''' <summary>
    ''' Prints the count on the goods received layout through frmGoodsReceived.ds, which
    ''' frmGoodsReceivedRpt shows.
    ''' </summary>
    Private Sub PrintData()
        Try
            ds = New InventoryDataset
            ' Fills one GRNHead row and one GRNItems row per line, the tables the goods received
            ' report reads.
            Dim dr As DataRow = ds.Tables("GRNHead").Rows.Add()
            dr("CoyName") = frmParent.CoyName : dr("VoucherNumber") = txtVoucherNumber.Text
            dr("ItemDesc") = txtDescription.Text : dr("TransDate") = dtpDate.Value.Date
            dr("ReceivingLocation") = cmbLocation.Text
            For i = 0 To dgvStockTake.Rows.Count - 2
                dr = ds.Tables("GRNItems").Rows.Add()
                dr("SerialNumber") = dgvStockTake.Rows(i).Cells("clmSN").Value
                dr("StockItemDesc") = dgvStockTake.Rows(i).Cells("clmStockItem").FormattedValue
                dr("StockLoc") = cmbLocation.Text
                ' The quantity is printed as text in the form "units , alternative units".
                dr("Qty") = dgvStockTake.Rows(i).Cells("clmUnitQty").Value & " , " & dgvStockTake.Rows(i).Cells("clmAltUnitQty").Value
            Next
            frmGoodsReceived.ds = ds
            ' Closing and showing again makes the report open with the new dataset and title.
            frmGoodsReceivedRpt.Close()
            frmGoodsReceivedRpt.Text = "Stock Take"
            frmGoodsReceivedRpt.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim ModInd = "N"
        ' Commits any cell still being edited, so the checks below see the last value typed.
        AutoVoucherNo.CommitGridEdit(Me)
        If e.Button.Equals(tbrSave) Or e.Button.Equals(tbrDelete) Then
            ' VarAction "" means the user has no permission for Save or Delete.
            If VarAction = "" Then MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Text) : Exit Sub
        End If
        If e.Button.Equals(tbrSave) Then
            ' Save on a retrieved voucher becomes MODIFY only if ModifyCheck finds a change.
            If VarAction = "DELETE" Then
                ModifyCheck(ModInd)
                If ModInd <> "Y" Then MsgBox("There are no changes made to the record, Save operation cancelled", MsgBoxStyle.Information, Text) : Exit Sub
                VarAction = "MODIFY"
            End If
            ManageData()
        End If
        If e.Button.Equals(tbrDelete) Then
            ' Delete works only on a retrieved voucher, which is in DELETE mode.
            If VarAction <> "DELETE" Then MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Text) : Exit Sub
            ManageData()
        End If
        If e.Button.Equals(tbrPrint) Then
            ' Printing is refused in ADD and MODIFY mode.
            If VarAction = "ADD" Then MsgBox("record not in Database for print, please save record before printing", MsgBoxStyle.Information, Text) : Exit Sub
            If VarAction = "MODIFY" Then MsgBox("Please save record before printing", MsgBoxStyle.Information, Text) : Exit Sub
            PrintData()
        End If
        If e.Button.Equals(tbrClose) Then Close()
        If e.Button.Equals(tbrNew) Then
            Try
                ClearControls()
                ' New proposes the next number, and RetrieveData switches to ADD mode if that
                ' number is unused.
                AutoVoucherNo.NextNumber("LastStockTakeNumber", "StockTakePrefix", txtVoucherNumber.Text, Prefix)
                RetrieveData()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
End Class
