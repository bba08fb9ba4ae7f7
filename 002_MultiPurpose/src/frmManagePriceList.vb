''' <summary>
''' The stock items' selling prices in one grid: unit price, second unit price and alternate unit
''' price. Update writes the prices that were changed to StockItems, with an audit entry.
''' Opened by the weight bridge menu (TransSource "WeightBridge"), it keeps the weight bill prices
''' instead: each item's unit price and cost price for the chosen customer rating, in WeightBillPrice.
''' </summary>
Public Class frmManagePriceList
    ''' <summary>
    ''' ItemDt keeps the prices as they were loaded; Update compares the grid against it to find
    ''' changes. It is reloaded after each update and after each rating change.
    ''' </summary>
    Dim ItemDt As DataTable
    ''' <summary>
    ''' The caller sets this before the form is shown. Any value other than "WeightBridge",
    ''' including Nothing, gives the stock item mode.
    ''' </summary>
    Public TransSource As Object

    Private Sub frmManagePriceList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
            If TransSource = "WeightBridge" Then
                Dim Conn As Object = NewConnection(1)
                Conn.Open()
                ' The ratings are bound before LoadItems runs, so cmbRating.SelectedValue already
                ' holds the first rating for the price query; with no ratings it is Nothing, and &
                ' "" makes it an empty string.
                cmbRating.DataSource = ParamTable(Conn, "select EntryCode,Description from Entries where CompanyCode=? and EntryType='Rating' order by Description", frmParent.CoyCode & "")
                Conn.Close()
                cmbRating.DisplayMember = "Description" : cmbRating.ValueMember = "EntryCode"
                lblRating.Visible = True : cmbRating.Visible = True
                ' The grid's columns are reused: the second price column shows the cost price, and
                ' the alternate unit columns are hidden because this mode reads the alternate
                ' price as a constant 0.
                clmUnitPrice2.HeaderText = "Cost Price" : clmAltUnit.Visible = False : clmAltUnitPrice.Visible = False
            End If
            LoadItems()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub LoadItems()
        Dim Conn As Object = NewConnection(3)
        Conn.Open()
        ' The left join lists every stock item; an item with no WeightBillPrice row for the rating
        ' gets null prices, which SearchItems shows as 0.00.
        If TransSource = "WeightBridge" Then
            'the rating's cost price stands in the second price's column
            ItemDt = ParamTable(Conn, "select s.ItemCode,s.StockDesc,s.UnitOfMeasure,s.AltUnitOfMeasure,w.UnitPrice,w.CostPrice as UnitPrice2,0 as AltUnitPrice from StockItems s " & _
                                "left join (select ItemCode,UnitPrice,CostPrice from WeightBillPrice where CompanyCode=? and CustomerRating=?) w on s.ItemCode=w.ItemCode " & _
                                "where s.CompanyCode=? order by s.StockDesc", frmParent.CoyCode & "", cmbRating.SelectedValue & "", frmParent.CoyCode & "")
        Else
            ItemDt = ParamTable(Conn, "select ItemCode,StockDesc,UnitOfMeasure,AltUnitOfMeasure,UnitPrice,UnitPrice2,AltUnitPrice from StockItems " & _
                                "where CompanyCode=? order by StockDesc", frmParent.CoyCode & "")
        End If
        Conn.Close()
        ' The grid is rebuilt from the new ItemDt, so any edits not yet saved are discarded.
        SearchItems()
    End Sub

    ''' <summary>
    ''' Lists the items whose code or description contains the search text, ignoring case.
    ''' </summary>
    Private Sub SearchItems()
        Dim Search As String = txtSearch.Text.Trim().ToUpper()
        ' Grid rows are copied from ItemDt rather than bound, so each search rebuilds them and
        ' loses unsaved edits.
        dgvPriceList.Rows.Clear()
        For Each Row As DataRow In ItemDt.Rows
            If Search = "" OrElse (Row("ItemCode") & "").ToUpper().Contains(Search) OrElse (Row("StockDesc") & "").ToUpper().Contains(Search) Then
                ' Val of a null price's empty text is 0. "Standard" gives two decimals with
                ' thousands separators; for example, 1234.5 shows as 1,234.50, which CDbl in
                ' Update reads back as 1234.5.
                dgvPriceList.Rows.Add(Row("ItemCode") & "", Row("StockDesc") & "", Row("UnitOfMeasure") & "", Format(Val(Row("UnitPrice") & ""), "Standard"), _
                                      Format(Val(Row("UnitPrice2") & ""), "Standard"), Row("AltUnitOfMeasure") & "", Format(Val(Row("AltUnitPrice") & ""), "Standard"))
            End If
        Next
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        Try
            If ItemDt IsNot Nothing Then SearchItems()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub cmbRating_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRating.SelectionChangeCommitted
        Try
            LoadItems()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub dgvPriceList_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvPriceList.CellValidating
        ' Read-only columns such as the code, description and units are not checked.
        If dgvPriceList.Columns(e.ColumnIndex).ReadOnly Then Exit Sub
        ' For example, "abc" or "-5" is refused; cancelling keeps the user in the cell until the
        ' entry is fixed.
        If Not IsNumeric(e.FormattedValue) OrElse CDbl(e.FormattedValue) < 0 Then
            MsgBox("Prices must be numeric and not less than zero", MsgBoxStyle.Information, Me.Text)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Writes the listed items whose prices differ from the stored ones, in one transaction.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Try
            ' EndEdit commits the cell being edited, so the loop reads its new value.
            dgvPriceList.EndEdit()
            ' Two transactions are opened: StockTx for the price writes and AudTx for the audit
            ' entry. Both commit only after the loop, and the Catch rolls both back.
            frmParent.DBIndex = 3
            DBCONN.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBCONN.DBStockPostTransactions()
            frmParent.DBIndex = 1
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()

            Dim Changed As Integer = 0
            Dim Details As String = ""
            For Each GridRow As DataGridViewRow In dgvPriceList.Rows
                Dim ItemCode As String = GridRow.Cells("clmItemCode").Value & ""
                ' CellValidating has ensured that edited cells are numeric, so CDbl parses the
                ' formatted text.
                Dim UnitPrice As Double = CDbl(GridRow.Cells("clmUnitPrice").Value)
                Dim UnitPrice2 As Double = CDbl(GridRow.Cells("clmUnitPrice2").Value)
                Dim AltUnitPrice As Double = CDbl(GridRow.Cells("clmAltUnitPrice").Value)
                ' The stored row is found by item code, with quotes doubled for the Select filter;
                ' a grid row whose code matches nothing writes nothing.
                For Each Row As DataRow In ItemDt.Select("ItemCode='" & Replace(ItemCode, "'", "''") & "'")
                    ' A row is written only when at least one of its three prices differs from the
                    ' stored one. Because Val turns null into 0, a price row that is absent and
                    ' still shows 0.00 is left alone; a stored 10 edited to 12 is written.
                    If Val(Row("UnitPrice") & "") <> UnitPrice Or Val(Row("UnitPrice2") & "") <> UnitPrice2 Or Val(Row("AltUnitPrice") & "") <> AltUnitPrice Then
                        If TransSource = "WeightBridge" Then
                            ' The delete followed by the insert replaces the price row for this
                            ' company, item and rating. The insert's values are positional:
                            ' company, item, rating, unit price, then cost price.
                            PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "delete from WeightBillPrice where CompanyCode=? and ItemCode=? and CustomerRating=?", _
                                                  frmParent.CoyCode & "", ItemCode, cmbRating.SelectedValue & "")
                            PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "insert into WeightBillPrice values(?,?,?,?,?)", _
                                                  frmParent.CoyCode & "", ItemCode, cmbRating.SelectedValue & "", UnitPrice, UnitPrice2)
                            Details = Details & "/ItemCode=" & ItemCode & "/CustomerRating=" & cmbRating.SelectedValue & "/UnitPrice=" & UnitPrice & "/CostPrice=" & UnitPrice2
                            Changed += 1
                            ' Continue For skips the StockItems update below for weight bill
                            ' prices.
                            Continue For
                        End If
                        PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "update StockItems set UnitPrice=?,UnitPrice2=?,AltUnitPrice=? " & _
                                              "where CompanyCode=? and ItemCode=?", UnitPrice, UnitPrice2, AltUnitPrice, frmParent.CoyCode & "", ItemCode)
                        ' Details collects "/name=value" pairs; Mid(Details, 2) at the audit call
                        ' drops the leading slash.
                        Details = Details & "/ItemCode=" & ItemCode & "/UnitPrice=" & UnitPrice & "/UnitPrice2=" & UnitPrice2 & "/AltUnitPrice=" & AltUnitPrice
                        Changed += 1
                    End If
                Next
            Next
            ' The audit entry is written only when something changed, inside AudTx, so it commits
            ' or rolls back together with the audit transaction.
            If Changed > 0 Then AutoVoucherNo.AuditTransaction("Manage Price List", IIf(TransSource = "WeightBridge", "Modified Weight Bill Prices", "Modified Stock Item Prices"), Mid(Details, 2))
            frmParent.StockTx.Commit()
            frmParent.AudTx.Commit()
            frmParent.StockPostConn.Close()
            frmParent.AudConn.Close()
            MsgBox(Changed & " Stock Item Price(s) Updated Successfully", MsgBoxStyle.Information, Me.Text)
            ' Reloading makes ItemDt hold the saved prices, so the next Update compares against
            ' them.
            LoadItems()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' Rollback errors are shown, not rethrown.
            Try
                frmParent.StockTx.Rollback()
                frmParent.AudTx.Rollback()
            Catch ex2 As Exception
                MsgBox(ex2.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
