''' <summary>
''' Changes the prices, reorder level and discount rate of many stock items at once: the items of
''' the company are listed in an editable grid and Update writes the changed rows back to
''' StockItems. frmStockItem opens it for users with the stock item modify permission.
''' </summary>
Public Class frmStockItemMultiple
    ''' <summary>
    ''' Holds the company's items for the grid. After load it carries no pending changes, so the
    ''' rows the user edits are the only ones marked modified. It stays Nothing if loading fails,
    ''' and the search and Update handlers check for that.
    ''' </summary>
    Private ItemsDT As DataTable

    Private Sub frmStockItemMultiple_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            ' The single ? placeholder takes CoyCode. Appending "" turns a Nothing company code
            ' into an empty string.
            ItemsDT = PostVouchers.PostQuery(3, "select ItemCode,StockDesc,UnitPrice,UnitCostPrice,AltUnitPrice,AltUnitCostPrice,ReorderLevel,DiscountRate from StockItems " & _
                                             "where CompanyCode=? order by StockDesc", frmParent.CoyCode & "")
            ' Marks every loaded row Unchanged, so the ModifiedCurrent select in btnUpdate_Click
            ' returns only rows the user has edited.
            ItemsDT.AcceptChanges()
            dgvStockItems.DataSource = ItemsDT
            ' ItemCode is read-only because Update uses the row's ItemCode in its where clause.
            dgvStockItems.Columns("ItemCode").ReadOnly = True
            dgvStockItems.Columns("StockDesc").ReadOnly = True
            dgvStockItems.Columns("StockDesc").Width = 220
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        If ItemsDT Is Nothing Then Exit Sub
        ' Doubling the apostrophe keeps the filter literal closed. Wrapping [, % and * in brackets
        ' makes them match literally instead of acting as wildcards, so typing 50% gives StockDesc
        ' like '%50[%]%'. The filter only changes the view, so Update still sees edits on hidden
        ' rows.
        ItemsDT.DefaultView.RowFilter = "StockDesc like '%" & txtSearch.Text.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]") & "%'"
    End Sub

    ''' <summary>
    ''' Raised when typed text cannot be converted to the column's type. Handling the event replaces
    ''' the grid's default error dialog with this message.
    ''' </summary>
    Private Sub dgvStockItems_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvStockItems.DataError
        MsgBox(dgvStockItems.Columns(e.ColumnIndex).HeaderText & " must be numeric", MsgBoxStyle.Information, Me.Text)
    End Sub

    ''' <summary>
    ''' Writes every changed row in one stock transaction, with one audit entry per item.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If ItemsDT Is Nothing Then Exit Sub
        ' Commits the cell still being edited, so its value is in ItemsDT before the select below.
        dgvStockItems.EndEdit()
        ' Returns only rows changed since the last AcceptChanges. For example, editing the prices
        ' of two items yields two rows.
        Dim Changed() As DataRow = ItemsDT.Select("", "", DataViewRowState.ModifiedCurrent)
        If Changed.Length = 0 Then MsgBox("There are no changes made, Update operation cancelled", MsgBoxStyle.Information, Me.Text) : Exit Sub
        For Each Rw As DataRow In Changed
            For Each Col In New String() {"UnitPrice", "UnitCostPrice", "AltUnitPrice", "AltUnitCostPrice", "ReorderLevel", "DiscountRate"}
                ' Every changed row is checked before any connection opens, so one bad value
                ' cancels the whole update and nothing is written.
                If Not IsNumeric(Rw(Col)) OrElse CDbl(Rw(Col)) < 0 Then MsgBox(Col & " of Item Code " & Rw("ItemCode") & " must be numeric and not less than zero", MsgBoxStyle.Information, Me.Text) : Exit Sub
            Next
            If CDbl(Rw("DiscountRate")) > 100 Then MsgBox("DiscountRate of Item Code " & Rw("ItemCode") & " must not be greater than 100", MsgBoxStyle.Information, Me.Text) : Exit Sub
        Next
        Try
            frmParent.DBIndex = 3
            DBCONN.StockPostCx()
            frmParent.StockPostConn.Open()
            ' The stock and audit databases each get their own connection and transaction. DBIndex
            ' is set to 3 before the stock routines and to 1 before the audit routines.
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBCONN.DBStockPostTransactions()
            frmParent.DBIndex = 1
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()
            For Each Rw As DataRow In Changed
                ' Parameters fill the ? marks in order: the six new values first, then CompanyCode
                ' and ItemCode for the where clause.
                PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "update StockItems set UnitPrice=?,UnitCostPrice=?,AltUnitPrice=?,AltUnitCostPrice=?,ReorderLevel=?,DiscountRate=? " & _
                                        "where CompanyCode=? and ItemCode=?", CDbl(Rw("UnitPrice")), CDbl(Rw("UnitCostPrice")), CDbl(Rw("AltUnitPrice")), _
                                        CDbl(Rw("AltUnitCostPrice")), CDbl(Rw("ReorderLevel")), CDbl(Rw("DiscountRate")), frmParent.CoyCode, Rw("ItemCode"))
                AutoVoucherNo.AuditTransaction("Stock Item", "Modified Existing Stock Item", "ItemCode=" & Rw("ItemCode") & "/UnitPrice=" & Rw("UnitPrice") & _
                                               "/UnitCostPrice=" & Rw("UnitCostPrice") & "/AltUnitPrice=" & Rw("AltUnitPrice") & "/AltUnitCostPrice=" & Rw("AltUnitCostPrice") & _
                                               "/ReorderLevel=" & Rw("ReorderLevel") & "/DiscountRate=" & Rw("DiscountRate"))
            Next
            ' Nothing is committed until every row and audit entry has been written, so an
            ' exception inside the loop leaves both transactions uncommitted.
            frmParent.AudTx.Commit()
            frmParent.StockTx.Commit()
            frmParent.AudConn.Close()
            frmParent.StockPostConn.Close()
            ' After a successful save the rows stop counting as modified, so a second click
            ' reports no changes. On failure this is skipped, and the edits stay pending for
            ' another attempt.
            ItemsDT.AcceptChanges()
            MsgBox(Changed.Length & " Stock Item(s) Modified Successfully", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' The rollbacks have their own Try, so an error from either one is shown instead of
            ' escaping the handler.
            Try : frmParent.AudTx.Rollback() : frmParent.StockTx.Rollback() : Catch exp As Exception : MsgBox(exp.Message, MsgBoxStyle.Information, Me.Text) : End Try
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
