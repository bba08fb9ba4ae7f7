Partial Public Class frmStockItem
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Save runs ManageData as ADD, or as MODIFY when a loaded item was changed; Delete needs a loaded
    ''' item (VarAction "DELETE").
    ''' </summary>
    Private Sub tbrButtons_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        ' ModifyCheck only ever sets this to "Y", so starting at "N" means no change unless one of
        ' its comparisons finds a difference.
        Dim ModInd = "N"
        If e.Button.Equals(tbrSave) Or e.Button.Equals(tbrDelete) Then
            ' A code typed without leaving the box has not been looked up yet.
            If VarAction = "" And txtItemCode.Text <> "" Then RetrieveData()
            ' If VarAction is still empty, either no code was given or RetrieveData set no action
            ' for the user's rights. Both Save and Delete stop here with the same message.
            If VarAction = "" Then MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Me.Text) : Exit Sub
        End If
        If e.Button.Equals(tbrSave) Then
            ' RetrieveData sets "DELETE" for a loaded item the user may change, so saving a loaded
            ' item becomes MODIFY only when ModifyCheck finds an edit. An "ADD" for a code not
            ' found passes straight to ManageData.
            If VarAction = "DELETE" Then
                ModifyCheck(ModInd)
                If ModInd = "Y" Then
                    VarAction = "MODIFY"
                Else
                    MsgBox("There are no changes made to the record, Save operation cancelled", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            End If
            ' ManageData reads VarAction as left by the steps above.
            ManageData()
        End If
        If e.Button.Equals(tbrDelete) Then
            ' Only a loaded item can be deleted. Any other value, such as "ADD" for a code not
            ' found, is refused.
            If VarAction <> "DELETE" Then MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Me.Text) : Exit Sub
            ManageData()
        End If
        If e.Button.Equals(tbrClose) Then Me.Close()
    End Sub

    ''' <summary>
    ''' Sets ModInd to "Y" when any field differs from the values kept by RetrieveData.
    ''' </summary>
    Private Sub ModifyCheck(ByRef ModInd)
        ' The tick is turned into "Yes" or "No" so it compares with RemoveOld, which RetrieveData
        ' stores in the same words.
        Dim RemoveNow = "No"
        If chkRemove.Checked Then RemoveNow = "Yes"
        If txtDesc.Text <> descOld Or txtUPC.Text <> UPCOld Or RemoveNow <> RemoveOld Then ModInd = "Y"
        If txtUnit.Text <> UnitOld Or txtAltUnit.Text <> AltUnitOld Or txtBulkRetFactor.Text <> BulkRetFactorOld Then ModInd = "Y"
        If txtReorder.Text <> ReorderOld Or txtReserve.Text <> ReserveOld Or txtDanger.Text <> DangerOld Or txtMaximum.Text <> MaximumOld Then ModInd = "Y"
        If txtDiscountRate.Text <> DiscountRateOld Then ModInd = "Y"
        ' Appending "" turns each SelectedValue and old value into a string, so an unselected
        ' combo (Nothing) and an empty old value compare as equal.
        If cmbItemGroup.SelectedValue & "" <> ItemGroupOld & "" Or cmbItemSubGroup.SelectedValue & "" <> ItemSubGroupOld & "" Or cmbBrand.SelectedValue & "" <> ItemBrandOld & "" Then ModInd = "Y"
        If txtUnitPrice.Text <> UnitPriceold Or txtUnitPrice2.Text <> UnitPrice2old Or txtBulkQty.Text <> BulkQtyold Or txtUnitCostPrice.Text <> UnitCostPriceold Then ModInd = "Y"
        If txtAltUnitPrice.Text <> AltUnitPriceOld Or txtAltUnitCostPrice.Text <> AltUnitCostPriceOld Then ModInd = "Y"
        ' Dates are compared by their display text, because RetrieveData kept the pickers' text
        ' rather than their values.
        If dtpManDate.Text <> ManDateOld Or dtpExpDate.Text <> ExpDateOld Then ModInd = "Y"
    End Sub

    ''' <summary>
    ''' Writes the item. A new item goes to StockItems2 (Authorise blank) while stock item
    ''' authorisation is on; a modified item keeps its creator and authoriser.
    ''' </summary>
    Private Sub AddData()
        ' By default, both the authoriser and the creator are the current user.
        Dim TableName = "StockItems", Authoriser = frmParent.UID, Credtedby = frmParent.UID
        ' In a single-line If, both statements after Then run only when the condition holds, so
        ' Authoriser is blanked only for an ADD that goes to StockItems2.
        If VarAction = "ADD" And frmParent.AuthStockItem = 1 Then TableName = "StockItems2" : Authoriser = ""
        If VarAction = "MODIFY" Then
            ' Appending "" treats Nothing as empty. An empty kept value falls back to the current
            ' user set above.
            If RetrGRNAuth & "" <> "" Then Authoriser = RetrGRNAuth
            If RetrCredtedby & "" <> "" Then Credtedby = RetrCredtedby
        End If
        Dim RemoveFromReport = "No"
        If chkRemove.Checked Then RemoveFromReport = "Yes"
        ' The ? placeholders are filled in the order of the column list, so a new column needs its
        ' value at the same position. CInt and CDbl throw on non-numeric text, which sends control
        ' to ManageData's Catch, and that rolls back both transactions. ItemType is always
        ' "Merchandise", and only the date part of each picker is stored.
        PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "insert into " & TableName & "(CompanyCode,ItemCode,StockDesc,ItemType,ItemGroup,ItemSubGroup,UnitOfMeasure, " & _
                   "AltUnitOfMeasure,BulkRetFactor,ReorderLevel,ReserveLevel,DangerLevel,MaximumLevel,UnitPrice,AltUnitPrice, " & _
                   "UnitCostPrice,AltUnitCostPrice,UPC,ManufactureDate,ExpiryDate,RemoveFromReport,ItemBrand,Authorise,Credtedby, " & _
                   "DiscountRate,ImageString,UnitPrice2,BulkQty) values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", _
                   frmParent.CoyCode, txtItemCode.Text, txtDesc.Text, "Merchandise", cmbItemGroup.SelectedValue, cmbItemSubGroup.SelectedValue, txtUnit.Text, _
                   txtAltUnit.Text, CInt(txtBulkRetFactor.Text), CDbl(txtReorder.Text), CDbl(txtReserve.Text), CDbl(txtDanger.Text), CDbl(txtMaximum.Text), _
                   CDbl(txtUnitPrice.Text), CDbl(txtAltUnitPrice.Text), CDbl(txtUnitCostPrice.Text), CDbl(txtAltUnitCostPrice.Text), txtUPC.Text, _
                   dtpManDate.Value.Date, dtpExpDate.Value.Date, RemoveFromReport, cmbBrand.SelectedValue, Authoriser, Credtedby, _
                   CDbl(txtDiscountRate.Text), ImageText(), CDbl(txtUnitPrice2.Text), CDbl(txtBulkQty.Text))
    End Sub

    Private Sub DeleteData()
        ' Rows are deleted from both tables, so an item waiting for authorisation goes as well as
        ' an authorised one. For MODIFY, AddData then writes the row again in the same stock
        ' transaction.
        PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "delete from StockItems where CompanyCode=? and ItemCode=?", frmParent.CoyCode, txtItemCode.Text)
        PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "delete from StockItems2 where CompanyCode=? and ItemCode=?", frmParent.CoyCode, txtItemCode.Text)
    End Sub

    ''' <summary>
    ''' The picture as Base64 JPEG for ImageString; the shared placeholder is stored as "".
    ''' </summary>
    Private Function ImageText() As String
        ' The placeholder is matched by reference with Is. This works because RetrieveData and
        ' ClearControls assign the shared frmParent.PicNoImage.Image object itself.
        If PicStocks.Image Is Nothing OrElse PicStocks.Image Is frmParent.PicNoImage.Image Then Return ""
        Using ms As New System.IO.MemoryStream
            ' The picture is always saved as JPEG, so a GIF or bitmap chosen in PicStocks_Click is
            ' re-encoded.
            PicStocks.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
            Return Convert.ToBase64String(ms.ToArray)
        End Using
    End Function

    ''' <summary>
    ''' A new item's opening quantity, in alternative units as ManageData audits it, becomes its
    ''' 'Opening Balance' row at the chosen location, dated the start of the year.
    ''' </summary>
    Private Sub PostOpeningBalance()
        ' This is the same total as ManageData's audit. For example, 3 units at factor 6 plus 1
        ' alt unit gives 19. A non-numeric quantity counts as 0.
        Dim IOpen = 0, AltOpen = 0
        If IsNumeric(txtOpenQty.Text) = True Then IOpen = txtOpenQty.Text
        If IsNumeric(txtAltOpenQty.Text) = True Then AltOpen = txtAltOpenQty.Text
        Dim TotOpen = (CInt(IOpen) * CInt(txtBulkRetFactor.Text)) + CInt(AltOpen)
        If TotOpen <= 0 Then Exit Sub
        Dim Loc = cmbOpeningLocation.SelectedValue & "", ErrMsg = "", ErrorInd = ""
        ' The voucher of an opening balance is item code and location joined, as in frmStockOpenBalances.
        PostVouchers.StockDelete(txtItemCode.Text & Loc, "Opening Balance")
        ' The balance is posted as a debit ("D"), which btnDisplay_Click adds to the running
        ' balance. It is dated the parent's start-of-year date.
        PostVouchers.StockDebitCredit(txtItemCode.Text & Loc, 0, txtItemCode.Text, Loc, TotOpen, 1, 0, CDate(frmParent.StartYearDate), "D", "Opening Balance", ErrMsg, ErrorInd)
        ' An error reported through ErrorInd is raised as an exception, so ManageData's Catch
        ' shows it and rolls back the audit and stock transactions.
        If ErrorInd = "Y" Then Throw New Exception(ErrMsg)
    End Sub

    ''' <summary>
    ''' Blanks the item fields for a new item and keeps the item code. VarAction is cleared;
    ''' RetrieveData sets it again.
    ''' </summary>
    Private Sub ClearControls()
        VarAction = ""
        ' The factor defaults to 1, the levels to 0 and the prices to "0.00", so AddData's CInt
        ' and CDbl conversions succeed on an untouched form.
        txtDesc.Text = "" : txtUPC.Text = "" : txtUnit.Text = "" : txtAltUnit.Text = "" : txtBulkRetFactor.Text = 1
        txtReorder.Text = 0 : txtReserve.Text = 0 : txtDanger.Text = 0 : txtMaximum.Text = 0 : txtDiscountRate.Text = 0
        txtUnitPrice.Text = "0.00" : txtUnitPrice2.Text = "0.00" : txtBulkQty.Text = "0.00" : txtUnitCostPrice.Text = "0.00"
        txtAltUnitPrice.Text = "0.00" : txtAltUnitCostPrice.Text = "0.00"
        txtOpenQty.Text = "" : txtAltOpenQty.Text = ""
        cmbItemGroup.SelectedValue = "" : cmbItemSubGroup.SelectedValue = "" : cmbBrand.SelectedValue = ""
        chkRemove.Checked = False
        ' The manufacture date comes from the text of the parent's system-date label. The expiry
        ' date is set ten years ahead of the clock.
        dtpManDate.Value = frmParent.lblSysDate.Text
        dtpExpDate.Value = DateTime.Now.AddYears(10)
        ' The shared placeholder object is assigned itself, so that ImageText recognises it and
        ' stores "".
        PicStocks.Image = frmParent.PicNoImage.Image
        ' The opening-balance tab stays hidden until RetrieveData finds no row for the code.
        tabOpeningBalance.Visible = False
        RetrGRNAuth = "" : RetrCredtedby = ""
        ' Blank old values mean ModifyCheck compares against "" until RetrieveData fills them
        ' again.
        descOld = "" : UPCOld = "" : RemoveOld = "" : UnitOld = "" : AltUnitOld = "" : BulkRetFactorOld = ""
        ReorderOld = "" : ReserveOld = "" : DangerOld = "" : MaximumOld = "" : DiscountRateOld = ""
        ItemGroupOld = "" : ItemSubGroupOld = "" : ItemBrandOld = ""
        UnitPriceold = "" : UnitPrice2old = "" : BulkQtyold = "" : UnitCostPriceold = "" : AltUnitPriceOld = "" : AltUnitCostPriceOld = ""
        ManDateOld = "" : ExpDateOld = ""
        ' Stock card rows belong to the previous item, so they are removed.
        dgvStock.Rows.Clear()
        ' This runs last because it reads the just-cleared alt unit. It hides the alt-unit fields
        ' and sets the factor back to 1.
        DisplayAltUnitParameters()
    End Sub

    ''' <summary>
    ''' The factor and the alternative-unit prices and quantity apply only when an alternative unit
    ''' is given; without one the factor is 1.
    ''' </summary>
    Private Sub DisplayAltUnitParameters()
        ' Trim makes an alt unit of only spaces count as none.
        Dim HasAlt As Boolean = txtAltUnit.Text.Trim <> ""
        lblBulkRetFactor.Visible = HasAlt : txtBulkRetFactor.Visible = HasAlt : lblBulkRetFactor2.Visible = HasAlt
        lblAltUnitPrice.Visible = HasAlt : txtAltUnitPrice.Visible = HasAlt
        lblAltUnitCostPrice.Visible = HasAlt : txtAltUnitCostPrice.Visible = HasAlt
        lblAltOpenQty.Visible = HasAlt : txtAltOpenQty.Visible = HasAlt
        If HasAlt Then
            ' For example, unit "CARTON", alt "PIECE" and factor 12 give "No of PIECE in 1 CARTON"
            ' and "1 CARTON = 12 PIECE".
            lblBulkRetFactor.Text = "No of " & txtAltUnit.Text & " in 1 " & txtUnit.Text
            lblBulkRetFactor2.Text = "1 " & txtUnit.Text & " = " & txtBulkRetFactor.Text & " " & txtAltUnit.Text
            lblAltUnitPrice.Text = "Price per " & txtAltUnit.Text
            lblAltUnitCostPrice.Text = "Cost per " & txtAltUnit.Text
        Else
            ' With the factor at 1 and the alt quantity blank, the opening total and the stock
            ' card count main-unit quantities as they are.
            txtBulkRetFactor.Text = 1
            txtAltOpenQty.Text = ""
        End If
    End Sub

    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            ' Looking up an item needs the enquiry right.
            If frmParent.INVStocksItMgtENQ <> 1 Then MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
            ClearControls()
            ' The code is blanked before the lookup dialog. After the dialog closes, RetrieveData
            ' loads whatever code txtItemCode then holds.
            txtItemCode.Text = ""
            frmStockItemLK.ShowDialog()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the code box with another code than the one loaded (RetrieveData keeps it in Tag)
    ''' loads that item, or prepares a new one, discarding unsaved edits.
    ''' </summary>
    Private Sub txtItemCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemCode.LostFocus
        Try
            ' Tag is Nothing until RetrieveData first runs, so the first code entered is always
            ' loaded.
            If txtItemCode.Text = "" Or txtItemCode.Text = txtItemCode.Tag Then Exit Sub
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub txtItemCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemCode.TextChanged
    End Sub

    Private Sub txtAltUnit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAltUnit.LostFocus
        Call DisplayAltUnitParameters()
    End Sub

    Private Sub txtAltUnit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAltUnit.TextChanged
    End Sub

    Private Sub txtBulkRetFactor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBulkRetFactor.LostFocus
        Call DisplayAltUnitParameters()
    End Sub

    Private Sub txtBulkRetFactor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBulkRetFactor.TextChanged
    End Sub

    ''' <summary>
    ''' A stock card is for one location, so another location clears the listed card.
    ''' </summary>
    Private Sub cmbLocations_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLocations.SelectedIndexChanged
        dgvStock.Rows.Clear()
        ' Label12 holds the closing-balance line for the listed card.
        Label12.Text = ""
    End Sub

    ''' <summary>
    ''' Stock card: the balance brought forward before the start date, then each movement of the
    ''' item at the location up to the end date with its running balance (D adds, C takes away).
    ''' </summary>
    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        Try
            dgvStock.Rows.Clear()
            Label12.Text = ""
            If txtItemCode.Text = "" Then MsgBox("Please supply the Stock Item Code", MsgBoxStyle.Information, Me.Text) : Exit Sub
            If cmbLocations.SelectedValue & "" = "" Then MsgBox("Stock Locations must be selected", MsgBoxStyle.Information, Me.Text) : Exit Sub
            Dim TransDs As New DataSet
            ' All movements of the company's accounting year are fetched, ordered by date and then
            ' StockTakeIndex. The item and location are then filtered in memory by
            ' DataTable.Select, with quotes doubled for the filter expression. The order matters,
            ' because the running balance is built row by row.
            TransDs.Tables.Add(PostVouchers.PostQuery(3, "Select * from StockTransactions where CompanyCode=? and AcctYear=? order by TransDate,StockTakeIndex", frmParent.CoyCode & "", frmParent.AcctYear & ""))
            Dim Rows() As DataRow = TransDs.Tables(0).Select("ItemCode='" & txtItemCode.Text.Replace("'", "''") & "' and StockLocations='" & _
                                                          Replace(cmbLocations.SelectedValue & "", "'", "''") & "'")
            Dim Balance As Double = 0
            Dim StartDate As Date = dtpStartDate.Value.Date, EndDate As Date = dtpEndDate.Value.Date
            ProgressBar1.Visible = True : ProgressBar1.Value = 0 : ProgressBar1.Maximum = Rows.Length + 1
            For Each Rw As DataRow In Rows
                Dim Qty As Double = CDbl(Rw("ItemQty"))
                ' Any DebitCredit other than "C", including a blank, counts as incoming.
                If Rw("DebitCredit") & "" = "C" Then Qty = -Qty
                ' Movements before the start date only build the brought-forward balance, and
                ' those after the end date are skipped. For example, +10 before the start and −3
                ' inside the range gives b/f 10, an out of 3 and a balance of 7.
                If CDate(Rw("TransDate")).Date < StartDate Then
                    Balance = Balance + Qty
                ElseIf CDate(Rw("TransDate")).Date <= EndDate Then
                    ' The b/f row is added just before the first movement in the range, so it
                    ' shows the balance before any of them.
                    If dgvStock.Rows.Count = 0 Then dgvStock.Rows.Add(Format(StartDate, "dd/MMM/yyyy"), "", "Balance b/f", "", "", QtyText(Balance))
                    Balance = Balance + Qty
                    Dim QtyIn = "", QtyOut = ""
                    If Qty >= 0 Then QtyIn = QtyText(Qty) Else QtyOut = QtyText(-Qty)
                    dgvStock.Rows.Add(Format(Rw("TransDate"), "dd/MMM/yyyy"), Rw("VoucherNumber"), Rw("TransSource"), QtyIn, QtyOut, QtyText(Balance))
                End If
                ProgressBar1.Value = ProgressBar1.Value + 1
            Next
            ProgressBar1.Visible = False
            ' With no movement in the range, the b/f row is the only row shown.
            If dgvStock.Rows.Count = 0 Then dgvStock.Rows.Add(Format(StartDate, "dd/MMM/yyyy"), "", "Balance b/f", "", "", QtyText(Balance))
            ' Movements after the end date are left out, so this is the balance as at the end
            ' date.
            Label12.Text = "Stock balance of " & txtDesc.Text & " at " & cmbLocations.Text & " as at " & Format(EndDate, "dd/MMM/yyyy") & ": " & QtyText(Balance)
        Catch ex As Exception
            ProgressBar1.Visible = False
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' A quantity in alternative units shown as units and alternative units, e.g. 29 at factor 12 is
    ''' "2 CARTON , 5 PIECE".
    ''' </summary>
    Private Function QtyText(ByVal Qty As Double) As String
        ' Without an alt unit, or without a numeric factor of at least 1, the quantity is shown
        ' plainly with the main unit.
        If txtAltUnit.Text = "" OrElse Not IsNumeric(txtBulkRetFactor.Text) OrElse CInt(txtBulkRetFactor.Text) < 1 Then Return Qty & " " & txtUnit.Text
        Dim Sign = "", Factor As Integer = CInt(txtBulkRetFactor.Text)
        If Qty < 0 Then Sign = "-" : Qty = -Qty
        ' Whole main units come from integer division of the whole part, and the rest, fractions
        ' included, goes to the alt unit. For example, −30.5 at factor 12 gives "-2 CARTON , 6.5
        ' PIECE".
        Return Sign & (Int(Qty) \ Factor) & " " & txtUnit.Text & " , " & (Qty - (Int(Qty) \ Factor) * Factor) & " " & txtAltUnit.Text
    End Function

    Private Sub dgvStock_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStock.CellContentClick
    End Sub

    ''' <summary>
    ''' Opens the voucher of the double-clicked movement.
    ''' </summary>
    Private Sub dgvStock_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvStock.MouseDoubleClick
        Try
            If dgvStock.CurrentRow Is Nothing Then Exit Sub
            ' Rows without a voucher number, such as the b/f row, are ignored.
            If dgvStock.CurrentRow.Cells("clmVoucherNo").Value & "" = "" Then Exit Sub
            ' The row's transaction source and voucher number are passed to TransTypeCheck.
            AutoVoucherNo.TransTypeCheck(dgvStock.CurrentRow.Cells("clmTransSource").Value, dgvStock.CurrentRow.Cells("clmVoucherNo").Value)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
End Class
