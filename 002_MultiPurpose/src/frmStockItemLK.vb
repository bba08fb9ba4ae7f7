''' <summary>
''' Shows a lookup grid of the current company's stock items and lets the user narrow it by item
''' code, description, item type, item group or item subgroup. Each radio button enables its filter
''' control, and unchecking it disables and empties that control. Every filter builds a SELECT on
''' StockItems and passes it to SearchStockItem, which refills the grid through frmParent's shared
''' connection and reader. When a filter input is empty, the unfiltered query built on load in
''' PublicStrquery restores the full list. Double-clicking a row copies its item code to
''' frmStockItem and closes the lookup.
''' </summary>
Public Class frmStockItemLK
    ''' <summary>
    ''' Untyped field holding the unfiltered, description-sorted query built on load. Every filter
    ''' handler falls back to it when its input is empty.
    ''' </summary>
    Public PublicStrquery
    Private Sub frmStockItemLK_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            DoubleBuffered = True
            ' Starts with no filter selected. A radio that was checked lets its handler disable
            ' and clear its control.
            radItemCode.Checked = False
            radDescription.Checked = False
            radItemType.Checked = False
            radItemGroup.Checked = False
            radItemSubGroup.Checked = False
            ' Unbinds both combos before the new tables are bound below.
            cmbItemGroup.DataSource = Nothing
            cmbItemSubGroup.DataSource = Nothing
            ' A two-statement batch. The results come back as tables in statement order, so
            ' Tables(0) holds groups and Tables(1) holds subgroups, as the bindings below assume.
            ' Doubling single quotes keeps the company code inside its SQL literal.
            Dim sqlstr = " 01select * from Entries where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' " & _
                            "and EntryType='Item Group' " & _
                            "order by Description asc; " & _
                            "01select * from Entries where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' " & _
                            "and EntryType='Item SubGroup' " & _
                            "order by Description asc"
            Dim Records As DataSet = Nothing
            Call LoadDataset(sqlstr, Records, "", "M")
            ' Shares the loaded group and subgroup tables with frmParent.
            frmParent.StocItemSubGroupDS = Records
            cmbItemGroup.DataSource = Records.Tables(0)
            cmbItemGroup.DisplayMember = "Description"
            cmbItemGroup.ValueMember = "EntryCode"
            ' ValueMember is EntryCode, so SelectedValue later supplies the code matched against
            ' ItemGroup or ItemSubGroup, not the shown description.
            cmbItemSubGroup.DataSource = Records.Tables(1)
            cmbItemSubGroup.DisplayMember = "Description"
            cmbItemSubGroup.ValueMember = "EntryCode"
            ' Sets both selections to the empty value that the SelectionChangeCommitted handlers
            ' treat as no filter.
            cmbItemGroup.SelectedValue = ""
            cmbItemSubGroup.SelectedValue = ""
            frmParent.DBIndex = 3
            Cx()
            PublicStrquery = "select ItemCode,StockDesc,ItemGroup,UnitOfMeasure, AltUnitOfMeasure from StockItems where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' " & _
                        "order by StockDesc ASC"
            ' Fills the grid with every item for the company on first display.
            SearchStockItem(PublicStrquery)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs DBSelect and then reads frmParent.display row by row. The five columns are added in
    ''' grid order, so Cells(0) is always ItemCode. Open sits outside the Try, so a failure to open
    ''' goes to the caller's Catch. Once open, Finally closes the connection even if reading throws,
    ''' so the next search can open it again.
    ''' </summary>
    Private Sub SearchStockItem(ByVal Strquery)
        frmParent.Conn.Open()
        Try
        DBSelect(Strquery)
        ' Clears the grid first so each search replaces the rows instead of appending to them.
        dgvStock.Rows.Clear()
        While frmParent.display.Read
            dgvStock.Rows.Add(New Object() {frmParent.display("ItemCode"), frmParent.display("StockDesc"), frmParent.display("ItemGroup"), frmParent.display("UnitOfMeasure"), frmParent.display("AltUnitOfMeasure")})
        End While
        Finally
            frmParent.Conn.Close()
        End Try
    End Sub

    Private Sub radItemCode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radItemCode.CheckedChanged
        If radItemCode.Checked = True Then
            txtItemCode.Enabled = True
        Else
            txtItemCode.Enabled = False
            ' Emptying the text raises TextChanged, whose empty-text branch reloads the full list.
            txtItemCode.Text = ""
        End If
    End Sub

    Private Sub radDescription_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDescription.CheckedChanged
        If radDescription.Checked = True Then
            txtDescription.Enabled = True
        Else
            txtDescription.Enabled = False
            txtDescription.Text = ""
        End If
    End Sub

    Private Sub radItemType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radItemType.CheckedChanged
        If radItemType.Checked = True Then
            cmbItemType.Enabled = True
        Else
            cmbItemType.Enabled = False
            ' Clearing the item raises SelectedIndexChanged when an item was chosen. VB compares
            ' Nothing equal to "", so the full list comes back.
            cmbItemType.SelectedItem = Nothing
        End If
    End Sub

    Private Sub radItemGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radItemGroup.CheckedChanged
        If radItemGroup.Checked = True Then
            cmbItemGroup.Enabled = True
        Else
            cmbItemGroup.Enabled = False
            ' SelectionChangeCommitted fires only on user choice, so this programmatic clear
            ' leaves the grid on its last group results.
            cmbItemGroup.SelectedValue = ""
        End If
    End Sub

    Private Sub radItemSubGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radItemSubGroup.CheckedChanged
        If radItemSubGroup.Checked = True Then
            cmbItemSubGroup.Enabled = True
        Else
            cmbItemSubGroup.Enabled = False
            ' Like the group combo, this reset does not refresh the grid.
            cmbItemSubGroup.SelectedValue = ""
        End If
    End Sub

    Private Sub txtItemCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemCode.TextChanged
        Try
            ' Prefix match: typing AB searches ItemCode like 'AB%'. The result is unsorted, unlike
            ' PublicStrquery.
            Dim strQuery = "select ItemCode,StockDesc,ItemGroup,UnitOfMeasure, AltUnitOfMeasure from StockItems where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' " & _
                        "and ItemCode like '" & Replace(txtItemCode.Text, "'", "''") & "%" & "'"
            SearchStockItem(strQuery)
            ' With empty text, the like '%' query above has already run. This second call replaces
            ' its rows with the sorted full list.
            If txtItemCode.Text = "" Then
                SearchStockItem(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        Try
            ' Same prefix search as the item-code handler, applied to StockDesc.
            Dim strQuery = "select ItemCode,StockDesc,ItemGroup,UnitOfMeasure, AltUnitOfMeasure from StockItems where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' " & _
                      "and StockDesc like '" & Replace(txtDescription.Text, "'", "''") & "%" & "'"
            SearchStockItem(strQuery)
            If txtDescription.Text = "" Then
                SearchStockItem(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmbItemType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbItemType.SelectedIndexChanged
        Try
            ' An empty or cleared item type shows all items and skips the ItemType filter.
            If cmbItemType.SelectedItem = "" Then
                SearchStockItem(PublicStrquery)
                Exit Sub
            End If
            Dim strQuery = "select ItemCode,StockDesc,ItemGroup,UnitOfMeasure, AltUnitOfMeasure from StockItems where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' " & _
                      "and ItemType='" & Replace(cmbItemType.SelectedItem, "'", "''") & "'"

            SearchStockItem(strQuery)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Group filtering lives in cmbItemGroup_SelectionChangeCommitted, so binding and programmatic
    ''' changes don't run a search.
    ''' </summary>
    Private Sub cmbItemGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbItemGroup.SelectedIndexChanged
    End Sub

    Private Sub cmbItemSubGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbItemSubGroup.SelectedIndexChanged
    End Sub

    Private Sub dgvStock_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStock.CellContentClick

    End Sub

    Private Sub dgvStock_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvStock.MouseDoubleClick
        ' CurrentRow is Nothing when the grid has no rows, for example after a filter that matched
        ' nothing.
        If dgvStock.CurrentRow Is Nothing Then Exit Sub
        ' Writes to the default instance of frmStockItem, so that form's own TextChanged logic
        ' sees the chosen code.
        frmStockItem.txtItemCode.Text = dgvStock.CurrentRow.Cells(0).Value
        Me.Close()
    End Sub

    Private Sub cmbItemSubGroup_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbItemSubGroup.SelectionChangeCommitted
        Try
            ' SelectedValue is the subgroup's EntryCode from Tables(1), compared with
            ' StockItems.ItemSubGroup.
            If cmbItemSubGroup.SelectedValue = "" Then
                SearchStockItem(PublicStrquery)
                Exit Sub
            End If
            Dim strQuery = "select ItemCode,StockDesc,ItemGroup,UnitOfMeasure, AltUnitOfMeasure from StockItems where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' " & _
                      "and ItemSubGroup='" & Replace(cmbItemSubGroup.SelectedValue, "'", "''") & "'"
            SearchStockItem(strQuery)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub cmbItemGroup_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbItemGroup.SelectionChangeCommitted
        Try
            ' SelectedValue is the group's EntryCode from Tables(0). An empty value restores the
            ' full list.
            If cmbItemGroup.SelectedValue = "" Then
                SearchStockItem(PublicStrquery)
                Exit Sub
            End If
            Dim strQuery = "select ItemCode,StockDesc,ItemGroup,UnitOfMeasure, AltUnitOfMeasure from StockItems where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' " & _
                      "and ItemGroup='" & Replace(cmbItemGroup.SelectedValue, "'", "''") & "'"
            SearchStockItem(strQuery)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
