''' <summary>
''' Lets the user choose stock items for a stock balance report and then opens frmStockBalancesGrid.
''' LoadGrid fills dgvStock with the current company's reportable stock items. It runs again on each
''' keystroke in the search box. Clicking a row's button copies its code and description into
''' dgvStock2. btnDisplay_Click builds the public StockItemQuery from dgvStock2, or leaves it empty
''' when chkAll is checked, before closing and showing the report form.
''' </summary>
Public Class frmStockBalanceGridInput
    Public StockItemQuery As String
    Private dr As DataRow
    Private dr2 As DataRow
    ''' <summary>
    ''' Loop counter shared by LoadGrid and btnDisplay_Click.
    ''' </summary>
    Private i As Integer

    Private Sub frmStockBalanceGridInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
            ' If chkAll was unchecked, this raises CheckedChanged and hides both grids, so the
            ' form starts in "all items" mode.
            chkAll.Checked = True
            LoadGrid("")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub LoadGrid(ByVal SearchString As String)
        Try
            Dim sql As Object
            sql = " 03select * from StockItems where CompanyCode='" & frmParent.CoyCode & "' " _
                & "and UnitOfMeasure<>'' and RemoveFromReport='No'"
            ' An empty search string adds no description filter. The text box handler has already
            ' doubled any quotes.
            If SearchString <> "" Then
                sql = sql & " and StockDesc like '%" & SearchString & "%'"
            End If
            sql = sql & " order by StockDesc"
            Dim ds As DataSet = Nothing
            LoadDataset(sql, ds, "", "M")
            ' Old rows are cleared so each search replaces the list. count numbers the rows from
            ' 1, so three matches show 1, 2, 3.
            dgvStock.Rows.Clear()
            Dim count As Object = 1
            For i = 0 To ds.Tables(0).Rows.Count - 1
                dr = ds.Tables(0).Rows(i)
                dgvStock.Rows.Add(count, dr("ItemCode"), dr("StockDesc"), "Add To Grid")
                count = count + 1
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub txtSearchItem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchItem.TextChanged
        Try
            ' Doubling single quotes keeps input such as O'Neil intact as O''Neil inside the SQL
            ' string literal.
            LoadGrid(txtSearchItem.Text.Replace("'", "''"))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub dgvStock_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStock.CellContentClick
        ' Column 3 is the "Add To Grid" cell filled by LoadGrid. Nothing checks for repeats, so
        ' clicking the same item twice adds it twice.
        If e.ColumnIndex = 3 Then
            Dim row As Object = dgvStock.CurrentRow.Index
            dgvStock2.Rows.Add(dgvStock.Rows(row).Cells("clmItemCode").Value, dgvStock.Rows(row).Cells("clmDesc").Value)
        End If
    End Sub

    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        Try
            ' An empty StockItemQuery means no item filter.
            If chkAll.Checked = True Then
                StockItemQuery = ""
            Else
                ' Stops an empty selection from producing a bare "()" filter.
                If dgvStock2.Rows.Count = 0 Then
                    MsgBox("There is no Stock Item included for display", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                StockItemQuery = ""
                For i = 0 To dgvStock2.Rows.Count - 1
                    Dim itemCode As String = Convert.ToString(dgvStock2.Rows(i).Cells("clmItemCode2").Value).Replace("'", "''")
                    ' Codes A1 then B2 give (ItemCode='A1' or ItemCode='B2'). The wrapping
                    ' parentheses keep the OR terms together as one condition.
                    If StockItemQuery = "" Then
                        StockItemQuery = "ItemCode='" & itemCode & "'"
                    Else
                        StockItemQuery = StockItemQuery & " or ItemCode='" & itemCode & "'"
                    End If
                Next
                StockItemQuery = "(" & StockItemQuery & ")"
            End If
            ' Closing and then showing the default instance rebuilds the report form with the new
            ' StockItemQuery.
            frmStockBalancesGrid.Close()
            frmStockBalancesGrid.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        ' The grids are hidden in "all items" mode because btnDisplay_Click ignores dgvStock2
        ' then.
        If chkAll.Checked = True Then
            dgvStock.Visible = False
            dgvStock2.Visible = False
        Else
            dgvStock.Visible = True
            dgvStock2.Visible = True
        End If
    End Sub

    Private Sub dgvStock2_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If e.ColumnIndex = 2 Then
            Dim row As Object = dgvStock.CurrentRow.Index
            dgvStock2.Rows.Add(dgvStock.Rows(row).Cells("clmItemCode").Value, dgvStock.Rows(row).Cells("clmDesc").Value)
        End If
    End Sub

    Private Sub dgvStock2_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStock2.CellContentClick

    End Sub

    Private Sub dgvStock2_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvStock2.UserDeletingRow
        ' The new-row placeholder is skipped. Because No is the default button, pressing Enter
        ' keeps the row.
        If e.Row.IsNewRow = False Then
            Dim msg2, style2, response2
            msg2 = "Are you sure you want to Remove Stock Item from List?"
            style2 = vbYesNo + vbQuestion + vbDefaultButton2
            response2 = MsgBox(msg2, style2)
            If response2 = vbNo Then
                e.Cancel = True
            End If
        End If
    End Sub
End Class
