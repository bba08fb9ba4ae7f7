' Lets the user view and replace the opening stock balances of the current company and accounting
' year, either in a grid that covers every stock item and location pair or for one item and
' location chosen in combo boxes. On load, the item and location lists held on frmParent fill the
' combos, and SearchStockItems builds one grid row per pair from the existing 'Opening Balance'
' rows in StockTransactions, splitting each stored quantity into whole bulk units and a remainder.
' Both update buttons follow the same sequence. They open an audit transaction and a stock-posting
' transaction, validate the input through CheckData, delete the old opening rows, insert
' recomputed totals, write an audit entry and commit both transactions. Choosing an item and then
' a location reloads the single-entry fields through RetrieveSingleSearch.
Partial Public Class frmStockOpenBalances
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Row holders shared by the loops in SearchStockItems: dr is the current stock item and dr2
    ''' the current location.
    ''' </summary>
    Dim dr As DataRow
    Dim dr2 As DataRow
    ''' <summary>
    ''' Form-level loop counters used by SearchStockItems, CheckData and btnUpdate_Click. Only one
    ''' of these runs at a time, so the sharing is harmless, but a nested call from one loop into
    ''' another would overwrite them.
    ''' </summary>
    Dim i, j As Integer
Private Sub frmStockOpenBalances_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
            ' These two calls run before the bindings below, which read frmParent.StockItemDs and
            ' frmParent.StockLocationDs.
            StockItem("Load", "N", "Y", "No")
            StockLocation("Load", "N")
            cmbStockItem.DataSource = frmParent.StockItemDs.Tables(0)
            cmbStockItem.DisplayMember = "StockDesc"
            cmbStockItem.ValueMember = "ItemCode"

            cmbLocations.DataSource = frmParent.StockLocationDs.Tables(0)
            cmbLocations.DisplayMember = "Description"
            cmbLocations.ValueMember = "EntryCode"

            ' Starts with no item or location selected, because later checks test SelectedValue
            ' against an empty string to detect this.
            cmbStockItem.SelectedValue = ""
            cmbLocations.SelectedValue = ""
            SearchStockItems()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch with one row for every item and location pair, excluding the
    ''' placeholder "New" rows. Each row shows the saved opening quantity for that pair, or zero if
    ''' none is saved.
    ''' </summary>
    Private Sub SearchStockItems()
        dgvOpeningBalance.Rows.Clear()
        ' Without any location there are no pairs to show, so the form closes instead of
        ' presenting an empty grid.
        If frmParent.StockLocationDs.Tables(0).Rows.Count = 0 Then
            MsgBox("There is no stock location registered in the system, please go to Entries Definition and register at least one stock location", MsgBoxStyle.Information, Me.Text)
            Close()
            Exit Sub
        End If
        Dim Opbal, drw As Object
        Dim Ds As DataSet
        Dim ColSr() As DataRow
        Dim ItemQty As Object
        Dim BulkFact As Object

        Opbal = " 03Select * from StockTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and AcctYear='" & frmParent.AcctYear & "' and TransSource='Opening Balance'"
        Ds = Nothing
        ' Ds receives every opening-balance row for the company and year in a single query, so the
        ' nested loops below filter it in memory instead of going back to the database for each
        ' pair.
        LoadDataSet(Opbal, Ds, "", "M")
        ' Builds the cross product of items and locations. Rows whose code is "New" are list
        ' placeholders and are skipped on both sides.
        For i = 0 To frmParent.StockItemDs.Tables(0).Rows.Count - 1
            dr = frmParent.StockItemDs.Tables(0).Rows(i)
            If dr("ItemCode") = "New" Then Continue For
            For j = 0 To frmParent.StockLocationDs.Tables(0).Rows.Count - 1
                dr2 = frmParent.StockLocationDs.Tables(0).Rows(j)
                If dr2("EntryCode") = "New" Then Continue For
                ItemQty = 0
                ' Single quotes are doubled in both values so that codes containing an apostrophe
                ' still form a valid DataTable filter. If several rows match, only the first one
                ' is used.
                ColSr = Ds.Tables(0).Select("ItemCode='" & dr("ItemCode").Replace("'", "''") & "' " & _
                "and StockLocations='" & SqlText(dr2("EntryCode")) & "'")
                If ColSr.GetUpperBound(0) >= 0 Then
                    ItemQty = ColSr(0)("ItemQty")
                End If
                ' Splits the stored quantity into whole bulk units and a remainder. For example,
                ' ItemQty 27 with BulkRetFactor 12 gives 27 \ 12 = 2 units, and 27 Mod 12 = 3 is
                ' the remainder. The remainder is only shown, and the row only flagged, when the
                ' item has an alternative unit of measure.
                BulkFact = ItemQty \ dr("BulkRetFactor")
                drw = ""
                Dim TransChk As Boolean = False
                If dr("AltUnitOfMeasure") <> "" Then
                    drw = CStr(ItemQty Mod dr("BulkRetFactor"))
                    TransChk = True
                End If

                ' The argument order has to match the grid's column order. Later code reads these
                ' cells by name: clmItemCode, clmLocation, clmUnitQty, clmAltUnitQty,
                ' clmBulkRetFact and clmAltUnitCheck.
                dgvOpeningBalance.Rows.Add(dr("ItemCode"), dr("StockDesc"), dr2("EntryCode"), CInt(BulkFact), drw, dr("BulkRetFactor"), TransChk)

            Next
        Next
    End Sub

    ''' <summary>
    ''' Makes a value safe to place inside a quoted SQL literal by doubling its single quotes.
    ''' Convert.ToString turns Nothing or DBNull into an empty string, so null cells produce ''
    ''' rather than an exception.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    Private Sub dgvOpeningBalance_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvOpeningBalance.CellContentClick

    End Sub

    ''' <summary>
    ''' When a combo-box cell holds a value that is missing from its column's item list, the value
    ''' is added to the list and the exception is suppressed so the grid still displays the row. Any
    ''' other data error is shown to the user.
    ''' </summary>
    Private Sub dgvOpeningBalance_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvOpeningBalance.DataError

        If e.Exception.Message = "DataGridViewComboBoxCell value is not valid." Then
            Dim value = Me.dgvOpeningBalance.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If Not CType(Me.dgvOpeningBalance.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Contains(value) Then
                CType(Me.dgvOpeningBalance.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Add(value)
                e.ThrowException = False
            End If
        Else
            MsgBox(e.Exception.Message, MsgBoxStyle.Information, "Data Input Error")
        End If

    End Sub

    ''' <summary>
    ''' Normalises the current row before the grid lets the user leave it. Blank quantities become
    ''' 0, and non-numeric quantities cancel the move with an error message.
    ''' </summary>
    Private Sub dgvOpeningBalance_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvOpeningBalance.RowValidating
        Try
            ' Commits the pending edit first, so the checks below see the value just typed and not
            ' the previous one.
            Me.dgvOpeningBalance.EndEdit()

            If Me.dgvOpeningBalance.CurrentRow.Cells("clmUnitQty").Value = Nothing Then
                Me.dgvOpeningBalance.CurrentRow.Cells("clmUnitQty").Value = 0
            End If

            If Me.dgvOpeningBalance.CurrentRow.Cells("clmAltUnitCheck").Value = True Then
                If Me.dgvOpeningBalance.CurrentRow.Cells("clmAltUnitQty").Value = Nothing Then
                    Me.dgvOpeningBalance.CurrentRow.Cells("clmAltUnitQty").Value = 0
                End If
            End If

            If Not IsNumeric(Me.dgvOpeningBalance.CurrentRow.Cells("clmUnitQty").Value) Then
                Me.dgvOpeningBalance.CurrentRow.Cells("clmUnitQty").Value = ""
                MsgBox("Item Quantity must be Numeric")
                Me.dgvOpeningBalance.CurrentRow.Cells("clmUnitQty").ErrorText = "Item Quantity must be Numeric"
                e.Cancel = True
                Exit Sub
            ElseIf Me.dgvOpeningBalance.CurrentRow.Cells("clmAltUnitCheck").Value = True Then
                If Not IsNumeric(Me.dgvOpeningBalance.CurrentRow.Cells("clmAltUnitQty").Value) Then
                    Me.dgvOpeningBalance.CurrentRow.Cells("clmAltUnitQty").Value = ""
                    MsgBox("Item Quantity must be Numeric")
                    Me.dgvOpeningBalance.CurrentRow.Cells("clmAltUnitQty").ErrorText = "Item Quantity must be Numeric"
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            Me.dgvOpeningBalance.CurrentRow.Cells("clmUnitQty").ErrorText = ""
            Me.dgvOpeningBalance.CurrentRow.Cells("clmAltUnitQty").ErrorText = ""
            ' CInt rounds to the nearest whole number with ties going to even, so 2.5 is stored as
            ' 2 and 3.5 as 4. Fractional quantities never reach the update.
            Me.dgvOpeningBalance.CurrentRow.Cells("clmUnitQty").Value = CInt(Me.dgvOpeningBalance.CurrentRow.Cells("clmUnitQty").Value)
            If Me.dgvOpeningBalance.CurrentRow.Cells("clmAltUnitCheck").Value = True Then
                Me.dgvOpeningBalance.CurrentRow.Cells("clmAltUnitQty").Value = CInt(Me.dgvOpeningBalance.CurrentRow.Cells("clmAltUnitQty").Value)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sets ErrorInd to "Y" at the first invalid input, and the caller tests it afterwards. "M"
    ''' checks every grid row, including the alternative quantity only on flagged rows. "S" checks
    ''' the single-entry text boxes and both combo selections.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd As Object, ByVal TransType As Object)
        If TransType = "M" Then
            For i = 0 To dgvOpeningBalance.Rows.Count - 1
                If Not IsNumeric(dgvOpeningBalance.Rows(i).Cells("clmUnitQty").Value) Then
                    ' Row numbers in the message are 1-based because the loop index starts at 0.
                    MsgBox("Item Quantity on Row-> " & (CInt(i + 1)) & " must be numeric", MsgBoxStyle.Information, Me.Text)
                    ErrorInd = "Y"
                    Exit Sub
                ElseIf dgvOpeningBalance.Rows(i).Cells("clmAltUnitCheck").Value = True Then
                    If Not IsNumeric(dgvOpeningBalance.Rows(i).Cells("clmAltUnitQty").Value) Then
                        MsgBox("Item Quantity on Row-> " & (CInt(i + 1)) & " must be numeric", MsgBoxStyle.Information, Me.Text)
                        ErrorInd = "Y"
                        Exit Sub
                    End If
                End If
            Next
        End If
        If TransType = "S" Then
            If Not IsNumeric(txtUnitQty.Text) Then
                MsgBox("Item Quantity must be numeric", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            ' The alternative quantity box is only visible for items that have an alternative
            ' unit, so an empty hidden box is not treated as an error.
            If txtAltUnitQty.Visible = True Then
                If Not IsNumeric(txtAltUnitQty.Text) Then
                    MsgBox("Item Quantity must be numeric", MsgBoxStyle.Information, Me.Text)
                    ErrorInd = "Y"
                    Exit Sub
                End If
            End If
            If cmbStockItem.SelectedValue = "" Then
                MsgBox("Please select Stock Item", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If cmbLocations.SelectedValue = "" Then
                MsgBox("Please select Stock Location", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Replaces every opening balance of the company and year with the grid contents. The audit
    ''' connection is opened first and the stock-posting connection second, and DBIndex is set
    ''' before each connection call.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Try
            frmParent.DBIndex = 1
            DBConn.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBConn.DBAudTransactions()
            frmParent.DBIndex = 3
            DBConn.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBConn.DBStockPostTransactions()
            Dim ErrInd, AMsg, TrxDesc As Object
            ErrInd = ""
            ' Validation runs after both transactions are open, so an invalid grid rolls back and
            ' closes both connections before anything is deleted.
            CheckData(ErrInd, "M")
            If ErrInd = "Y" Then frmParent.AudTx.Rollback() : frmParent.StockTx.Rollback() : frmParent.AudConn.Close() : frmParent.StockPostConn.Close() : Exit Sub

            ' Every existing opening-balance row is removed before the insert loop runs, so pairs
            ' with a zero total end up with no row at all.
            DBConn.DBStockPostTransQuery("delete from StockTransactions where CompanyCode='" & _
            frmParent.CoyCode & "' " & "and AcctYear='" & frmParent.AcctYear & "' and TransSource='Opening Balance'")
            Dim ValQty, CurAltQty, ItemLoc As Object
            ProgressBar1.Maximum = dgvOpeningBalance.Rows.Count
            For i = 0 To dgvOpeningBalance.Rows.Count - 1
                CurAltQty = 0
                If dgvOpeningBalance.Rows(i).Cells("clmAltUnitCheck").Value = True Then
                    CurAltQty = CInt(dgvOpeningBalance.Rows(i).Cells("clmAltUnitQty").Value)
                End If
                ' Recombines the two grid quantities into a single quantity. For example, 2 units
                ' with factor 12 and an alternative quantity of 3 gives 2 * 12 + 3 = 27, which is
                ' the same total that SearchStockItems split apart.
                ValQty = CInt(dgvOpeningBalance.Rows(i).Cells("clmUnitQty").Value) * CInt(dgvOpeningBalance.Rows(i).Cells("clmBulkRetFact").Value) + CurAltQty
                If ValQty >= 1 Then
                    ' The key stored in the third column is the item code immediately followed by
                    ' the location code, with no separator.
                    ItemLoc = dgvOpeningBalance.Rows(i).Cells("clmItemCode").Value & dgvOpeningBalance.Rows(i).Cells("clmLocation").Value
                    DBConn.DBStockPostTransQuery("insert into StockTransactions values('" & _
                    frmParent.CoyCode & "', " & "'" & frmParent.AcctYear & "','" & SqlText(ItemLoc) & "', " & _
                    "'" & SqlText(dgvOpeningBalance.Rows(i).Cells("clmLocation").Value) & "','Opening Balance', " & _
                    "'" & SqlText(dgvOpeningBalance.Rows(i).Cells("clmItemCode").Value) & "','" & ValQty & "', " & _
                    "'" & frmParent.StartYearDate & "','0','1','0','D','2')")
                End If
                ProgressBar1.Value = i
            Next
            ProgressBar1.Visible = False
            AMsg = "Updated Stock Opening Balances"
            TrxDesc = "Updated Stock Opening Balances"
            ' The audit entry is written inside the audit transaction, so it is only committed
            ' together with the stock changes, and the audit transaction commits first.
            AuditTransaction("Stock Opening Balance", AMsg, TrxDesc)
            frmParent.AudTx.Commit()
            frmParent.StockTx.Commit()
            frmParent.AudConn.Close()
            frmParent.StockPostConn.Close()
            MsgBox("Stock Item Balances Updated Successfully", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' Both rollbacks are attempted after the error has been shown, and a failure during
            ' rollback is reported separately.
            Try
                frmParent.AudTx.Rollback()
                frmParent.StockTx.Rollback()
            Catch exp As Exception
                MsgBox(exp.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try

    End Sub

    Private Sub cmbLocations_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnSingleClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSingleClose.Click
        Close()
    End Sub

    Private Sub cmbStockItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStockItem.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Rejects the "New" placeholder. For a real item it loads the bulk factor and shows or hides
    ''' the alternative quantity box according to whether the item has an alternative unit.
    ''' CheckData("S") and btnSingleUpdate_Click rely on that visibility.
    ''' </summary>
    Private Sub cmbStockItem_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStockItem.SelectionChangeCommitted
        If cmbStockItem.SelectedValue = "New" Then
            cmbStockItem.SelectedValue = ""
            MsgBox("You cannot select New", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        frmParent.DBIndex = 3
        DBConn.Cx()
        frmParent.Conn.Open()
        ' Items with an empty UnitOfMeasure are not found by this query, so they end in the "not
        ' found" message.
        DBConn.DBSelect("select * from StockItems where CompanyCode='" & _
        frmParent.CoyCode & "' " & "and ItemCode='" & _
        SqlText(cmbStockItem.SelectedValue) & "' and UnitOfMeasure<>''")
        If frmParent.display.Read = True Then
            txtBulkRetFact.Text = frmParent.display("BulkRetFactor")
            If frmParent.display("AltUnitOfMeasure") <> "" Then
                txtAltUnitQty.Visible = True
                lblAltUnitQty.Visible = True
            Else
                txtAltUnitQty.Visible = False
                lblAltUnitQty.Visible = False
            End If

            frmParent.Conn.Close()
            ' The connection is closed before RetrieveSingleSearch runs, because that method opens
            ' the same frmParent.Conn again.
            RetrieveSingleSearch()
        Else
            frmParent.Conn.Close()
            MsgBox("Stock Item not found in the database", MsgBoxStyle.Information, Me.Text)
        End If

    End Sub
    ''' <summary>
    ''' Replaces the opening balance of only the selected item and location pair, inside the same
    ''' pair of audit and stock-posting transactions that the grid update uses.
    ''' </summary>
    Private Sub btnSingleUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSingleUpdate.Click
        Try
            frmParent.DBIndex = 1
            DBConn.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBConn.DBAudTransactions()
            frmParent.DBIndex = 3
            DBConn.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBConn.DBStockPostTransactions()
            DBConn.StockSelectCx()
            Dim ErrInd, AMsg, TrxDesc As Object
            ErrInd = ""
            CheckData(ErrInd, "S")
            If ErrInd = "Y" Then frmParent.AudTx.Rollback() : frmParent.StockTx.Rollback() : frmParent.AudConn.Close() : frmParent.StockPostConn.Close() : Exit Sub
            ' The delete is limited to the chosen item and location, so all other opening balances
            ' stay untouched.
            DBConn.DBStockPostTransQuery("delete from StockTransactions where CompanyCode='" & _
            frmParent.CoyCode & "' " & "and AcctYear='" & frmParent.AcctYear & "' and TransSource='Opening Balance' " & _
            "and ItemCode='" & SqlText(cmbStockItem.SelectedValue) & "' and StockLocations='" & SqlText(cmbLocations.SelectedValue) & "' ")
            Dim ValQty, CurAltQty, ItemLoc As Object
            ItemLoc = cmbStockItem.SelectedValue & cmbLocations.SelectedValue
            CurAltQty = 0
            ' The alternative quantity only counts when its box is visible. For items without an
            ' alternative unit the total is made of whole bulk units only.
            If txtAltUnitQty.Visible = True Then
                CurAltQty = txtAltUnitQty.Text
            End If
            ' For example, 4 units times a factor of 6 plus an alternative quantity of 1 stores
            ' 25. A total below 1 leaves the pair with no opening row.
            ValQty = CInt(txtUnitQty.Text) * CInt(txtBulkRetFact.Text) + CInt(CurAltQty)
            If ValQty >= 1 Then
                DBConn.DBStockPostTransQuery("insert into StockTransactions values('" & _
       frmParent.CoyCode & "', " & "'" & frmParent.AcctYear & "','" & SqlText(ItemLoc) & "','" & SqlText(cmbLocations.SelectedValue) & "', " & _
       "'Opening Balance', " & "'" & SqlText(cmbStockItem.SelectedValue) & "','" & ValQty & "', " & _
       "'" & frmParent.StartYearDate & "','0','1','0','D','2')")
            End If

            AMsg = "Updated Stock Opening Balances"
            ' The audit description records the values as entered, so it also contains the hidden
            ' alternative quantity text for items without an alternative unit.
            TrxDesc = "ItemCode=" & cmbStockItem.SelectedValue & "/LocationCode=" & cmbLocations.SelectedValue & "/UnitQty=" & txtUnitQty.Text & _
            "/AltUnitQty=" & txtAltUnitQty.Text
            AuditTransaction("Stock Opening Balance", AMsg, TrxDesc)
            frmParent.AudTx.Commit()
            frmParent.StockTx.Commit()
            frmParent.AudConn.Close()
            frmParent.StockPostConn.Close()
            MsgBox("Stock Item Balance Updated Successfully", MsgBoxStyle.Information, Me.Text)

            ' Clears the entry fields after a successful save. The bulk factor goes back to 1 so
            ' the next split is not divided by a stale factor.
            cmbStockItem.SelectedValue = ""
            cmbLocations.SelectedValue = ""
            txtUnitQty.Text = ""
            txtAltUnitQty.Text = ""
            txtBulkRetFact.Text = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Try
                frmParent.AudTx.Rollback()
                frmParent.StockTx.Rollback()
            Catch exp As Exception
                MsgBox(exp.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try
    End Sub

    Private Sub cmbLocations_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLocations.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Rejects the "New" placeholder location. Otherwise it refreshes the quantity fields for the
    ''' newly chosen pair.
    ''' </summary>
    Private Sub cmbLocations_SelectionChangeCommitted1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocations.SelectionChangeCommitted
        If cmbLocations.SelectedValue = "New" Then
            cmbLocations.SelectedValue = ""
            MsgBox("You cannot select New", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        RetrieveSingleSearch()
    End Sub
    ''' <summary>
    ''' Shows the saved opening quantity of the selected pair as whole bulk units plus a remainder.
    ''' It does nothing beyond a prompt when either selection is empty, and it uses zero when no
    ''' opening row exists.
    ''' </summary>
    Private Sub RetrieveSingleSearch()
        Dim Itemqty, BulkFact, AltQty As Object
        Try
            frmParent.DBIndex = 3
            DBConn.Cx()
            If cmbStockItem.SelectedValue = "" Then
                MsgBox("Please Select Stock Item", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            If cmbLocations.SelectedValue = "" Then
                MsgBox("Please Select Stock Item Location", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            Itemqty = 0
            frmParent.Conn.Open()
            DBConn.DBSelect("Select * from StockTransactions where CompanyCode='" & _
            frmParent.CoyCode & "' " & "and AcctYear='" & frmParent.AcctYear & "' and ItemCode='" & SqlText(cmbStockItem.SelectedValue) & "' " & _
            "and TransSource='Opening Balance' and StockLocations='" & SqlText(cmbLocations.SelectedValue) & "'")
            If frmParent.display.Read = True Then
                Itemqty = frmParent.display("ItemQty")
            End If
            frmParent.Conn.Close()
            ' The factor comes from txtBulkRetFact, which the item selection fills. For example,
            ' 25 with factor 6 shows 4 units and 1 left over.
            BulkFact = Itemqty \ CInt(txtBulkRetFact.Text)
            AltQty = Itemqty Mod CInt(txtBulkRetFact.Text)
            txtUnitQty.Text = CInt(BulkFact)
            txtAltUnitQty.Text = CInt(AltQty)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
End Class
