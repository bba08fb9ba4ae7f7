' Saves a stock item from this form and records the change in the audit log, and handles the
' form's combo boxes, price fields and links. ManageData chooses its path from VarAction. It
' checks the add limit and validates input, refuses to delete an item that has transactions, then
' opens a stock-posting connection and an audit connection, each with its own transaction, and
' writes, audits and commits them together. The connections, transactions and DBIndex are shared
' through frmParent. DBIndex is set before each DBCONN connection call, and the transactions are
' begun before the write routines run. The export link copies stock item rows into a fresh
' InventoryDataset and then opens the export form.
Partial Public Class frmStockItem
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one save for the action in VarAction. ADD and MODIFY are validated first. MODIFY is
    ''' carried out as a delete followed by an add inside the same pair of transactions, so the
    ''' stored record is replaced rather than edited in place.
    ''' </summary>
    Private Sub ManageData()
        Try
            ' ProgramCulture is read back after each check call. A value of "Y" means the check
            ' failed and the save stops before any connection is opened.
            Dim ProgramCulture = ""
            Dim VarResult = ""
            If VarAction = "ADD" Then
                ' Applies only to ADD. It checks the StockItems count against
                ' frmParent.MaxStockNo. When the result is "Y", VarResult holds the message shown
                ' to the user.
                ValidateRestrictions.OtherNonVoucherPrograms( _
                3, _
                "StockItems", _
                "Stock Items", _
                frmParent.MaxStockNo, _
                ProgramCulture, _
                VarResult)
                If ProgramCulture = "Y" Then
                    MsgBox(VarResult, vbInformation, Me.Text)
                    Exit Sub
                End If
            End If
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                ' Reset so that only CheckData's result decides whether this save stops.
                ProgramCulture = ""
                CheckData(ProgramCulture)
                If ProgramCulture = "Y" Then
                    Exit Sub
                End If
            End If
            If VarAction = "DELETE" Then
                If VarAction = "DELETE" Then
                    Dim VarMsg = MsgBox("Are you sure you want to delete the Record", vbOKCancel, Me.Text)
                    If VarMsg = vbCancel Then Exit Sub
                End If
                ' DBIndex must be 3 before StockSelectCx so that the select connection targets the
                ' stock database.
                frmParent.DBIndex = 3
                Call DBCONN.StockSelectCx()
                frmParent.StockSelectConn.Open()
                ' Looks for any StockTransactions row for this company and item code. Single
                ' quotes in the code are doubled so the literal stays intact.
                Call DBCONN.DBStockPostSelect("select ItemCode from StockTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and ItemCode='" & txtItemCode.Text.Replace("'", "''") & "'")
                ' Any matching row blocks the delete. The select connection is closed before the
                ' message and before exiting, so it is not left open.
                If frmParent.StockPostdisplay.HasRows = True Then
                    frmParent.StockSelectConn.Close()
                    MsgBox("You can not " & VarAction & " a Stock Item with transactions in the system. The record(s) " & _
                        "specified for modification cannot be modified while there are transactions, " & _
                        "to Achieve this, you will need to first delete " & _
                        "all the transactions relating to this Stock Item in the system", vbInformation, Me.Text)
                    Exit Sub
                End If
                frmParent.StockSelectConn.Close()
            End If
            ' Opens the posting connection and begins its transaction. DBStockPostTransactions
            ' must be called after BeginTransaction so that later stock writes join StockTx.
            frmParent.DBIndex = 3
            Call DBCONN.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            Call DBCONN.DBStockPostTransactions()
            ' DBIndex is switched to 1 so that AudCx builds the audit connection, which gets its
            ' own transaction, AudTx.
            frmParent.DBIndex = 1
            Call DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            Call DBCONN.DBAudTransactions()
            ' The delete step runs before the add step, so a modified item's old row is removed
            ' before its new values are written.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then DeleteData()
            If VarAction = "ADD" Or VarAction = "MODIFY" Then AddData()
            If VarAction = "ADD" Then
                ' The opening balance is posted only when an item is created, never on a modify.
                Call PostOpeningBalance()
            End If
            Dim DescX = "", ValueX = ""
            If VarAction = "ADD" Then DescX = "Created New Stock Item"
            If VarAction = "MODIFY" Then DescX = "Modified Existing Stock Item"
            If VarAction = "DELETE" Then DescX = "Deleted Existing Stock Item"
            ' Builds the audit value as name=value pairs joined by "/", taken from the control
            ' text as displayed. Combo values are the selected codes.
            ValueX = "ItemCode=" & txtItemCode.Text & _
            "/Desc=" & txtDesc.Text & _
            "/UPC=" & txtUPC.Text & _
            "/ItemGroup=" & cmbItemGroup.SelectedValue & _
            "/ItemSubGroup=" & cmbItemSubGroup.SelectedValue & _
            "/ItemBrand=" & cmbBrand.SelectedValue & _
            "/ReorderLevel=" & txtReorder.Text & _
            "/ReserveLevel=" & txtReserve.Text & _
            "/DangerLevel=" & txtDanger.Text & _
            "/DiscountRate=" & txtDiscountRate.Text & _
            "/MaximumLevel=" & txtMaximum.Text & _
            "/ManDate=" & dtpManDate.Text & _
            "/ExpDate=" & dtpExpDate.Text & _
            "/Unit=" & txtUnit.Text & _
            "/UnitPrice=" & txtUnitPrice.Text & _
            "/BulkPrice=" & txtUnitPrice2.Text & _
            "/BulkQty=" & txtBulkQty.Text & _
            "/UnitCostPrice=" & txtUnitCostPrice.Text & _
            "/AltUnit=" & txtAltUnit.Text & _
            "/AltUnitPrice=" & txtAltUnitPrice.Text & _
            "/AltUnitCostPrice=" & txtAltUnitCostPrice.Text
            Call AutoVoucherNo.AuditTransaction("Stock Item", DescX, ValueX)
            ' Non-numeric opening quantities count as 0. The total is the main quantity times the
            ' bulk/retail factor plus the alternate quantity. For example, 5 with a factor of 12
            ' plus 3 gives 63.
            Dim IOpen = 0, AltOpen = 0, TotOpen
            If IsNumeric(txtOpenQty.Text) = True Then IOpen = txtOpenQty.Text
            If IsNumeric(txtAltOpenQty.Text) = True Then AltOpen = txtAltOpenQty.Text
            TotOpen = (CInt(IOpen) * CInt(txtBulkRetFactor.Text)) + CInt(AltOpen)
            ' The opening-balance audit entry is written only when the computed total is non-zero.
            If TotOpen = 0 Then
            Else
                Call AutoVoucherNo.AuditTransaction("Stock Opening Balance", "Stock Opening Balances", _
                "Qty=" & txtOpenQty.Text & _
                "/AltQty=" & txtAltOpenQty.Text & _
                "/LocationCode=" & cmbOpeningLocation.SelectedValue)
            End If
            ' Both transactions are committed only after every write and audit call has succeeded.
            ' The connections are closed afterwards.
            frmParent.AudTx.Commit()
            frmParent.StockTx.Commit()
            frmParent.AudConn.Close()
            frmParent.StockPostConn.Close()
            ' When AddItem is "Y", the saved code is handed back through
            ' frmParent.ComboBoxReturnedValue and the form closes, skipping the success message
            ' and the reset.
            If AddItem = "Y" Then
                frmParent.ComboBoxReturnedValue = txtItemCode.Text
                Me.Close()
                Exit Sub
            End If
            If VarAction = "ADD" Then MsgBox("Stock Item Code-> " & txtItemCode.Text & " Added Successfully", vbInformation, Me.Text)
            If VarAction = "MODIFY" Then MsgBox("Stock Item Code-> " & txtItemCode.Text & " Modified Successfully", vbInformation, Me.Text)
            If VarAction = "DELETE" Then MsgBox("Stock Item Code-> " & txtItemCode.Text & " Deleted Successfully", vbInformation, Me.Text)
            ' Clears the inputs and reloads the data, so the form is ready for the next record.
            Call ClearControls()
            Call RetrieveData()
        Catch ex As Exception
            ' Shows the error and then rolls back both transactions. The inner Try reports a
            ' rollback failure instead of letting it escape the handler.
            MsgBox(ex.Message, vbInformation, Me.Text)
            Try : frmParent.AudTx.Rollback() : frmParent.StockTx.Rollback() : Catch exp As Exception : MsgBox(exp.Message, vbInformation, Me.Text) : End Try
        End Try
    End Sub
    Private Sub cmbItemGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbItemGroup.SelectedIndexChanged
    End Sub

    Private Sub cmbItemGroup_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbItemGroup.SelectionChangeCommitted
        ' Choosing the "New" entry calls the AutoAddCodes routine for item groups. Here a
        ' non-empty ProgramCulture is message text to display, not a "Y" flag as in ManageData.
        If cmbItemGroup.SelectedValue = "New" Then
            Dim ProgramCulture = ""
            Call AutoAddCodes.StocItemGroup(cmbItemGroup, ProgramCulture, frmParent.INVStEntDefDAT)
            If ProgramCulture <> "" Then
                MsgBox(ProgramCulture, vbInformation, Me.Text)
            Else
            End If
        Else
        End If
    End Sub
    Private Sub cmbItemSubGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbItemSubGroup.SelectedIndexChanged
    End Sub

    Private Sub cmbItemSubGroup_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbItemSubGroup.SelectionChangeCommitted
        ' Same pattern as the item group combo, using the sub-group add routine.
        If cmbItemSubGroup.SelectedValue = "New" Then
            Dim ProgramCulture = ""
            Call AutoAddCodes.StocItemSubGroup(cmbItemSubGroup, ProgramCulture, frmParent.INVStEntDefDAT)
            If ProgramCulture <> "" Then
                MsgBox(ProgramCulture, vbInformation, Me.Text)
            Else
            End If
        Else
        End If
    End Sub
    ''' <summary>
    ''' Calls DisplayAltUnitParameters every time the unit field loses focus.
    ''' </summary>
    Private Sub txtUnit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnit.LostFocus
        Call DisplayAltUnitParameters()
    End Sub
    Private Sub txtUnit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnit.TextChanged
    End Sub
    Private Sub txtUnitPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnitPrice.LostFocus
        Call Format(txtUnitPrice.Text, "Standard")
    End Sub
    Private Sub txtUnitPrice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnitPrice.TextChanged
    End Sub
    Private Sub txtUnitCostPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnitCostPrice.LostFocus
        Call Format(txtUnitCostPrice.Text, "Standard")
    End Sub
    Private Sub txtUnitCostPrice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnitCostPrice.TextChanged
    End Sub
    Private Sub txtAltUnitPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAltUnitPrice.LostFocus
        Call Format(txtAltUnitPrice.Text, "Standard")
    End Sub
    Private Sub txtAltUnitPrice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAltUnitPrice.TextChanged
    End Sub
    Private Sub txtAltUnitCostPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAltUnitCostPrice.LostFocus
        Call Format(txtAltUnitCostPrice.Text, "Standard")
    End Sub
    Private Sub txtAltUnitCostPrice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAltUnitCostPrice.TextChanged
    End Sub
    Private Sub LinkLoad_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLoad.LinkClicked
        ' Closing the default instance first makes ShowDialog open a fresh form. ProgramSource is
        ' set before showing so the loader receives it.
        frmLoadExcel.Close()
        frmLoadExcel.ProgramSource = "Stock Item"
        frmLoadExcel.ShowDialog()
    End Sub
    Private Sub LinkMutipleStock_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkMutipleStock.LinkClicked
        ' Only a permission value of exactly 1 opens the multiple-item form. Any other value shows
        ' the denial message and returns.
        If frmParent.INVStocksItMgtMOD <> 1 Then
            MsgBox("User not allowed to perform Stock Item Modification, please contact the Administrator for proper understanding", vbInformation, "Permission Denied") : Exit Sub
        End If
        frmStockItemMultiple.Close()
        frmStockItemMultiple.ShowDialog()
    End Sub


    Private Sub cmbBrand_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBrand.SelectedIndexChanged
    End Sub

    Private Sub cmbBrand_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBrand.SelectionChangeCommitted
        ' Same pattern as the item group combo, using the brand add routine.
        If cmbBrand.SelectedValue = "New" Then
            Dim ProgramCulture = ""
            Call AutoAddCodes.StockItemBrand(cmbBrand, ProgramCulture, frmParent.INVStEntDefDAT)
            If ProgramCulture <> "" Then
                MsgBox(ProgramCulture, vbInformation, Me.Text)
            Else
            End If
        Else
        End If
    End Sub

    Private Sub LinkExport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkExport.LinkClicked
        Try
            ' Selects this company's stock items, leaving out those marked RemoveFromReport 'Yes',
            ' ordered by description.
            Dim StrSql = " 03select * from StockItems where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and RemoveFromReport<>'Yes' order by StockDesc"
            Dim dsItems As DataSet = Nothing : Call DBCONN.LoadDataset(StrSql, dsItems, "", "M")
            ' The class-level ds is replaced on every export, so rows from an earlier export do
            ' not pile up.
            ds = New InventoryDataset
            Dim drItem As DataRow = Nothing
            ' Copies only the listed columns, one new StockItems row per source row. An empty
            ' result leaves the table empty.
            For i = 0 To dsItems.Tables(0).Rows.Count - 1
                dr = dsItems.Tables(0).Rows(i)
                drItem = ds.Tables("StockItems").Rows.Add()
                drItem("ItemCode") = dr("ItemCode")
                drItem("StockDesc") = dr("StockDesc")
                drItem("ItemGroup") = dr("ItemGroup")
                drItem("ItemSubGroup") = dr("ItemSubGroup")
                drItem("UnitOfMeasure") = dr("UnitOfMeasure")
                drItem("AltUnitOfMeasure") = dr("AltUnitOfMeasure")
                drItem("BulkRetFactor") = dr("BulkRetFactor")
                drItem("UnitPrice") = dr("UnitPrice")
                drItem("UnitPrice2") = dr("UnitPrice2")
                drItem("BulkQty") = dr("BulkQty")
                drItem("AltUnitPrice") = dr("AltUnitPrice")
                drItem("UnitCostPrice") = dr("UnitCostPrice")
                drItem("AltUnitCostPrice") = dr("AltUnitCostPrice")
                drItem("UPC") = dr("UPC")
                drItem("ItemBrand") = dr("ItemBrand")
                drItem("DiscountRate") = dr("DiscountRate")
            Next i
            ' Closing first reopens the export form as a fresh, non-modal instance.
            frmExportStockItems.Close()
            frmExportStockItems.Show()
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, Me.Text)
        End Try
    End Sub

End Class
