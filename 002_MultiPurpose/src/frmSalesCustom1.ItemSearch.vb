' Adds stock items to the sales grid `dgvSales` in two ways. A scanned barcode is looked up in the
' database: a matching grid row has its quantity increased, or else a new row is added. Typed text
' filters the cached stock table `frmParent.StockItemDs` into `dgvSearchItem`, and clicking a
' search row's first column copies that item into the sales grid. Both ways clear a lone sales row
' with an empty item code before adding, and both finish by calling `CalculateItemTotal`. The
' search box shares the `edited` flag and `initText` across its key, enter and leave handlers to
' put its prompt text back.
Partial Public Class frmSalesCustom1
    Inherits System.Windows.Forms.Form

    Private Sub AddItemViaBarcode()
        frmParent.DBIndex = 3
        Cx()
        'open DB connection
        frmParent.Conn.Open()
        ' Single quotes in the scanned code are doubled, so it stays one string literal; for
        ' example AB'1 is sent as 'AB''1'. The company code limits the match to the current
        ' company.
        Dim SQL As String = "select * from StockItems where CompanyCode='" & frmParent.CoyCode & "' and " & _
                            "UPC='" & txtBarcode.Text.Replace("'", "''") & "'"

        ' IF there is Item Brand filter include this in SQL statement
        If frmParent.ItemBrandFilter <> "" Then
            SQL &= " and ItemBrand='" & frmParent.ItemBrandFilter & "'"
        End If
        ' This stays "Unit Of Measure" unless the item has an alternative unit. In that case no
        ' quantity or price is added below: an existing row gets only its cost price recomputed,
        ' and a new row gets zero quantity and price.
        Dim StockDesc As String = "Unit Of Measure"
        DBSelect(SQL)
        ' Only the first returned row is used, so if several items share one UPC, the others are
        ' ignored.
        If frmParent.display.Read = True Then
            If frmParent.POSShowItemImageOnSales = "Yes" Then
                frmPictureDisplay.DisplayInfo(frmParent.display("ItemCode"))
            End If

            If frmParent.display("AltUnitOfMeasure") <> "" Then
                StockDesc = "Alternative Unit Of Measure"
            End If

            Dim insertRow As String = "No"
            ' The loop does not stop at a match, so every sales row holding this item code is
            ' updated.
            For i = 0 To dgvSales.Rows.Count - 1
                If frmParent.display("ItemCode") = dgvSales.Rows(i).Cells("clmStockItemCode").Value Then
                    insertRow = "Yes"
                    Dim Price As Object = 0
                    If StockDesc = "Unit Of Measure" Then
                        ' Example: a row with quantity 2 and total 20.00 at unit price 10.00
                        ' becomes quantity 3 with total 30.00. Its cost price is then recomputed
                        ' as quantity times `UnitCostPrice` plus `clmAltQty` times
                        ' `AltUnitCostPrice`.
                        dgvSales.Rows(i).Cells("clmQty").Value = CDbl(dgvSales.Rows(i).Cells("clmQty").Value) + 1
                        Price = frmParent.display("UnitPrice")
                        dgvSales.Rows(i).Cells("clmScreenQty").Value = dgvSales.Rows(i).Cells("clmQty").Value & " " & frmParent.display("UnitOfMeasure")
                        dgvSales.Rows(i).Cells("clmScreenPrice").Value = Format(frmParent.display("UnitPrice"), "Standard") & " Per " & frmParent.display("UnitOfMeasure")
                    End If
                    dgvSales.Rows(i).Cells("clmTotal").Value = CDbl(dgvSales.Rows(i).Cells("clmTotal").Value) + CDbl(Price)
                    dgvSales.Rows(i).Cells("clmCostPrice").Value = (CDbl(dgvSales.Rows(i).Cells("clmQty").Value) * CDbl(frmParent.display("UnitCostPrice"))) + (CDbl(dgvSales.Rows(i).Cells("clmAltQty").Value) * CDbl(frmParent.display("AltUnitCostPrice")))

                End If

            Next
            If insertRow = "No" Then
                ' A single row with an empty item code is a placeholder, and it is removed so the
                ' scanned item becomes the first line.
                If dgvSales.Rows.Count = 1 Then
                    If dgvSales.Rows(0).Cells("clmStockItemCode").Value = "" Then
                        dgvSales.Rows.Clear()
                    End If
                End If
                Dim Qty As Integer = 0
                Dim AltQty As Integer = 0
                Dim UnitPrice As Double = 0
                Dim UnitCostPrice As Double = 0
                Dim ScreenQty As String = ""
                Dim ScreenPrice As String = ""
                If StockDesc = "Unit Of Measure" Then
                    Qty = 1
                    UnitPrice = frmParent.display("UnitPrice")
                    UnitCostPrice = frmParent.display("UnitCostPrice")
                    ScreenQty = Qty & " " & frmParent.display("UnitOfMeasure")
                    ScreenPrice = Format(frmParent.display("UnitPrice"), "Standard") & " Per " & frmParent.display("UnitOfMeasure")
                End If
                ' The values must follow the column order of `dgvSales`. The first value is the
                ' row count at the time of adding, and the trailing "1", "0", "0", "0" fill the
                ' remaining columns.
                dgvSales.Rows.Add(New Object() {dgvSales.Rows.Count, "Edit", frmParent.display("StockDesc"), "", ScreenQty, ScreenPrice, UnitPrice, Qty, Format(frmParent.display("UnitPrice"), "Standard"), Format(UnitCostPrice, "Standard"), frmParent.display("ItemCode"), "", frmParent.display("DiscountRate"), "1", "0", "0", "0"})
            End If
            ' The connection is closed before `CalculateItemTotal` recomputes the totals from the
            ' grid.
            frmParent.Conn.Close()
            CalculateItemTotal()
        Else
            frmParent.Conn.Close()
            MsgBox("Barcode not found in the system, you can attached a Barcode to your preferred Stock Item in the Stock Management module", MsgBoxStyle.Information, Text)
        End If
    End Sub

    Private Sub cmbCustomer_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomer.SelectionChangeCommitted
        ' "New" is the list entry that starts adding a customer. Each receivables permission is
        ' set to 1 only when the matching POS permission is 1; otherwise it keeps its current
        ' value.
        If cmbCustomer.SelectedValue = "New" Then
            Dim error_report As Object = ""
            If frmParent.POSTrCustMgtENQ = 1 Then frmParent.ARPRecCustMgtENQ = 1
            If frmParent.POSTrCustMgtDAT = 1 Then frmParent.ARPRecCustMgtDAT = 1
            If frmParent.POSTrCustMgtMOD = 1 Then frmParent.ARPRecCustMgtMOD = 1
            AutoAddCodes.Customers(cmbCustomer, error_report, frmParent.BaseCurrencyCode)
            ' `error_report` is checked after the call and shown only when it is not empty.
            If error_report <> "" Then MsgBox(error_report, MsgBoxStyle.Information, Text)
        End If
    End Sub

    Private Sub txtSearchItem_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearchItem.KeyPress
        ' A printable key sets `edited` to True and a control key such as Backspace sets it to
        ' False, so the last key typed decides it.
        edited = Not Char.IsControl(e.KeyChar)
    End Sub

    Private Sub txtSearchItem_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchItem.Enter
        ' Entering clears the box, so the user starts from empty text rather than the prompt.
        txtSearchItem.Clear()
    End Sub

    Private Sub txtSearchItem_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchItem.Leave
        ' On leaving, the prompt text `initText` comes back if the last key was a control key or
        ' if the box is empty.
        If Not edited Then
            txtSearchItem.Text = initText
        End If
        If txtSearchItem.Text = "" Then
            txtSearchItem.Text = initText
        End If
    End Sub

    Private Sub txtSearchItem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchItem.TextChanged

    End Sub

    Private Sub txtSearchItem_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchItem.KeyUp
        ' The search grid is rebuilt from the cached table on every key release and hidden when
        ' the box is empty.
        If txtSearchItem.Text = "" Then
            dgvSearchItem.Rows.Clear()
            dgvSearchItem.Visible = False
        Else
            dgvSearchItem.Rows.Clear()
            dgvSearchItem.Visible = True
            Dim StockItemTable As DataTable = New DataTable
            Dim StockItemCodeColumn As DataColumn
            Dim StockItemRow As DataRow
            Dim foundRows1() As DataRow
            Dim foundRows2() As DataRow
            ' This table records the item codes listed by the prefix pass, so the second pass can
            ' skip them.
            StockItemCodeColumn = New DataColumn("ItemCode", Type.GetType("System.String"))
            StockItemTable.Columns.Add(StockItemCodeColumn)

            foundRows1 = Nothing
            foundRows2 = Nothing
            StockItemRow = Nothing
            ' First pass: descriptions that start with the typed text, escaped for LIKE. For
            ' example, "bol" lists "Bolt M6" here, while "Anchor bolt" appears only in the second
            ' pass.
            foundRows1 = frmParent.StockItemDs.Tables(0).Select("(StockDesc LIKE '" & EscapeLikeText(txtSearchItem.Text) & "%')")
            For j = 0 To foundRows1.GetUpperBound(0)
                ' Each search row starts with quantity 1 and a blank fourth column, ready for the
                ' click handler to read.
                dgvSearchItem.Rows.Add( _
                    New Object() {"Add to grid", _
                                  foundRows1(j)("ItemCode"), _
                                  foundRows1(j)("StockDesc"), _
                                  "", _
                                  1, _
                                  foundRows1(j)("UnitPrice"), _
                                  foundRows1(j)("UnitCostPrice"), _
                                  foundRows1(j)("UnitOfMeasure"), _
                                  foundRows1(j)("DiscountRate")})
                StockItemRow = StockItemTable.Rows.Add()
                StockItemRow("ItemCode") = foundRows1(j)("ItemCode")

            Next j
            ' Second pass: the text anywhere in the description. Prefix matches show up again here
            ' and are filtered out by the lookup below, which doubles the quotes in the item code.
            foundRows1 = frmParent.StockItemDs.Tables(0).Select("(StockDesc LIKE '%" & EscapeLikeText(txtSearchItem.Text) & "%')")
            For j = 0 To foundRows1.GetUpperBound(0)
                foundRows2 = StockItemTable.Select("ItemCode='" & foundRows1(j)("ItemCode").replace("'", "''") & "'")
                ' `GetUpperBound(0)` of an empty array is -1, so a value below zero means the item
                ' was not listed yet.
                If foundRows2.GetUpperBound(0) < 0 Then
                    dgvSearchItem.Rows.Add( _
                        New Object() {"Add to grid", _
                                      foundRows1(j)("ItemCode"), _
                                      foundRows1(j)("StockDesc"), _
                                      "", _
                                      1, _
                                      foundRows1(j)("UnitPrice"), _
                                      foundRows1(j)("UnitCostPrice"), _
                                      foundRows1(j)("UnitOfMeasure"), _
                                      foundRows1(j)("DiscountRate")})
                End If
            Next j
        End If
    End Sub

    Private Sub dgvSearchItem_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSearchItem.CellContentClick
        ' Only a click in column 0, the add column, acts; clicks in other cells are ignored.
        If e.ColumnIndex = 0 Then
            Dim Qty As String = ""
            Dim Price As String = ""
            Dim UnitQty As Double = 0
            Dim UnitPrice As Double = 0
            Dim i As Integer = dgvSearchItem.CurrentRow.Index
            Dim insertRow As String = "No"
            ' The placeholder is only marked here. It is cleared after the row number has been
            ' taken below.
            If dgvSales.Rows.Count = 1 Then
                If dgvSales.Rows(0).Cells("clmStockItemCode").Value = "" Then insertRow = "Yes"
            End If
            ' A non-numeric quantity stops the add. A non-numeric price is reset to 0 and the add
            ' continues.
            If Not IsNumeric(dgvSearchItem.Rows(i).Cells("clmSearchQty").Value) Then
                MsgBox("Qty must be numeric", MsgBoxStyle.Information, Text)
                Exit Sub
            End If
            If Not IsNumeric(dgvSearchItem.Rows(i).Cells("clmSearchPrice").Value) Then
                MsgBox("Item Price must be numeric", MsgBoxStyle.Information, Text)
                dgvSearchItem.Rows(i).Cells("clmSearchPrice").Value = 0
            End If
            dgvSearchItem.Rows(i).Cells("clmSearchQty").Value = CDbl(dgvSearchItem.Rows(i).Cells("clmSearchQty").Value)
            dgvSearchItem.Rows(i).Cells("clmSearchPrice").Value = Format(dgvSearchItem.Rows(i).Cells("clmSearchPrice").Value, "Standard")
            ' With a unit of measure, the display text is set only for a quantity above zero; for
            ' example, quantity 2 at 5.00 per kg shows "2 kg" and "5.00 Per kg". Without a unit,
            ' the quantity becomes 0, so the line total and cost below are 0.
            If dgvSearchItem.Rows(i).Cells("clmSearchUnitMeasure").Value <> "" Then
                Dim Co As Object = " "
                If CDbl(dgvSearchItem.Rows(i).Cells("clmSearchQty").Value) > 0 Then
                    Qty = CDbl(dgvSearchItem.Rows(i).Cells("clmSearchQty").Value) & " " & dgvSearchItem.Rows(i).Cells("clmSearchUnitMeasure").Value
                End If
                If Qty <> "" Then Co = ", "
                UnitQty = dgvSearchItem.Rows(i).Cells("clmSearchQty").Value
                If CDbl(dgvSearchItem.Rows(i).Cells("clmSearchQty").Value) > 0 Then
                    Price = dgvSearchItem.Rows(i).Cells("clmSearchPrice").Value & " Per " & dgvSearchItem.Rows(i).Cells("clmSearchUnitMeasure").Value
                End If
                UnitPrice = dgvSearchItem.Rows(i).Cells("clmSearchPrice").Value
            Else
                Qty = ""
                UnitQty = 0
                Price = dgvSearchItem.Rows(i).Cells("clmSearchPrice").Value
                UnitPrice = dgvSearchItem.Rows(i).Cells("clmSearchPrice").Value
            End If

            ' Bulk price applies only when this setting is "Yes", the item has a unit, its
            ' alternative quantity is 0, and its bulk quantity is above 0. For example, with bulk
            ' quantity 10, a quantity of 12 takes `clmSearchPrice2`, while a quantity of 9 keeps
            ' the normal price.
            If frmParent.RestrictictPriceMofication = "Yes" Then
                If dgvSearchItem.Rows(i).Cells("clmSearchUnitMeasure").Value <> "" Then
                    If CDbl(dgvSearchItem.Rows(i).Cells("clmSearchAltQty").Value) = 0 Then
                        If CDbl(dgvSearchItem.Rows(i).Cells("clmSearchBulkQty").Value) > 0 Then
                            If UnitQty >= CDbl(dgvSearchItem.Rows(i).Cells("clmSearchBulkQty").Value) Then
                                UnitPrice = dgvSearchItem.Rows(i).Cells("clmSearchPrice2").Value
                                Price = dgvSearchItem.Rows(i).Cells("clmSearchPrice2").Value & " Per " & dgvSearchItem.Rows(i).Cells("clmSearchUnitMeasure").Value
                            End If
                        End If
                    End If
                End If
            End If

            Dim CostPrice As Object = 0.0
            ' The line total is formatted with two decimals and converted back to Double; for
            ' example, 3 × 2.345 is stored as 7.04 (rounded by the Standard format).
            Dim CosterPrice As Double = Format(UnitQty * UnitPrice, "Standard")
            ' Cost is the quantity times the search row's unit cost.
            CostPrice = UnitQty * dgvSearchItem.Rows(i).Cells("clmSearchCostPrice").Value
            Dim CurRwIndex As Integer = 1
            ' The count is taken before any placeholder is cleared, so a replaced placeholder
            ' gives the new row the number 1.
            CurRwIndex = dgvSales.Rows.Count
            If insertRow = "Yes" Then
                dgvSales.Rows.Clear()

            End If
            dgvSales.Rows.Add(New Object() {CurRwIndex, _
                                            "Edit", _
                                            dgvSearchItem.Rows(i).Cells("clmSearchStockItem").Value, _
                                            dgvSearchItem.Rows(i).Cells("clmSearchDesc").Value, _
                                            Qty, _
                                            Price, _
                                            CosterPrice, _
                                            UnitQty, _
                                            UnitPrice, _
                                            CostPrice, _
                                            dgvSearchItem.Rows(i).Cells("clmSearchItemCode").Value, _
                                            "", _
                                            dgvSearchItem.Rows(i).Cells("clmDiscountRate2").Value, _
                                            "1", _
                                            "0", _
                                            "0", _
                                            "0"})

            ' Resetting the text does not empty the search grid; it is hidden below after the
            ' totals are recalculated.
            txtSearchItem.Text = ""
            txtSearchItem.Focus()
            CalculateItemTotal()
            dgvSearchItem.Visible = False
        End If
    End Sub

End Class
