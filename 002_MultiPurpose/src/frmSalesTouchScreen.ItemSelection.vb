' Lets a touch-screen sales form pick stock items and build the sales grid. The list view toggles
' between stock subgroups and the items of one subgroup, with CurItemMode recording which is
' shown. Picking an item puts its code in lblStockCode, and DisplayItemInputs then fills the input
' labels and boxes from the parent form's stock dataset. The add/edit button validates quantities
' and prices and writes one grid row. CalculateItemTotal then renumbers the rows and refreshes the
' totals and discount. EditMode must be set before DisplayItemInputs runs, because it decides
' whether the inputs come from the dataset or from the current grid row.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports Microsoft.Win32
Imports System.Management
Imports System.IO.Ports

Partial Public Class frmSalesTouchScreen
    Inherits System.Windows.Forms.Form

#Region "Load Item Subgroup"
    ''' <summary>
    ''' Resets the list to subgroup mode and widens the sales grid, then adds one entry per subgroup
    ''' description.
    ''' </summary>
    Private Sub LoadSubgroup()
        lvwStockItems.Items.Clear()
        CurItemMode = "Subgroup"
        btnLvwTitle.Text = "ITEM SUBGROUPS"
        Dim dr As DataRow = Nothing

        AdjustSalesItemGrid("Increase")
        'Load all Stock Item Subgroups
        For i = 0 To frmParent.StocItemSubGroupDS.Tables(0).Rows.Count - 1
            dr = frmParent.StocItemSubGroupDS.Tables(0).Rows(i)
            ' Rows whose EntryCode is "New" are not listed. The GoTo lands just before Next, so it
            ' acts as a continue.
            If dr("EntryCode") = "New" Then GoTo noItem
            With Me.lvwStockItems
                Dim lvi As ListViewItem = .Items.Add(dr("Description"))
                lvi.ImageIndex = 0
            End With
noItem:
        Next
    End Sub

    ''' <summary>
    ''' Finds the item by description, doubling apostrophes so the Select filter stays valid. With
    ''' duplicate descriptions the first match wins. When nothing matches it shows a message, sets
    ''' ErrorItem to "Y" and leaves ItemCode and DscRate untouched, so callers must test ErrorItem.
    ''' </summary>
    Private Sub ConvertItemDescToCode(ByVal ItemDesc As Object, ByRef ItemCode As Object, ByRef ErrorItem As Object, ByRef DscRate As Object)
        Dim dr As DataRow() = Nothing
        dr = frmParent.StockItemDs.Tables(0).Select("StockDesc='" & ItemDesc.replace("'", "''") & "'")
        If dr.GetUpperBound(0) < 0 Then
            MsgBox("There is no Item Code attached to this Subgroup")
            ErrorItem = "Y"
            Return
        End If
        ItemCode = dr(0)("ItemCode")
        DscRate = dr(0)("DiscountRate")
    End Sub

    ''' <summary>
    ''' Same lookup for subgroups: description to EntryCode, with "Y" in ErrorGroup when there is no
    ''' match.
    ''' </summary>
    Private Sub ConvertGroupDescToCode(ByVal GroupDesc As Object, ByRef GroupCode As Object, ByRef ErrorGroup As Object)
        Dim dr As DataRow() = Nothing
        dr = frmParent.StocItemSubGroupDS.Tables(0).Select("Description='" & GroupDesc.replace("'", "''") & "'")
        If dr.GetUpperBound(0) < 0 Then
            MsgBox("There is no Subgroup Code attached to this Subgroup")
            ErrorGroup = "Y"
            Return
        End If
        GroupCode = dr(0)("EntryCode")
    End Sub

#End Region

    ''' <summary>
    ''' Only the exact value "Increase" hides the input group and gives the grid its tall 375-pixel
    ''' layout. Any other value shows the group and shrinks the grid to 225 pixels beneath it.
    ''' </summary>
    Private Sub AdjustSalesItemGrid(ByVal Operation)
        If Operation = "Increase" Then
            grpAdd.Visible = False
            dgvSales.Location = New System.Drawing.Point(479, 228)
            dgvSales.Size = New System.Drawing.Size(383, 375)
        Else : grpAdd.Visible = True
            dgvSales.Location = New System.Drawing.Point(474, 379)
            dgvSales.Size = New System.Drawing.Size(383, 225)
        End If

    End Sub

    Private Sub btnAddItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddItem.Click
        If lblStockName.Text = "" Then
            MsgBox("Stock Item must be selected", MsgBoxStyle.Information, Me.Text)
            Return
        ElseIf Not IsNumeric(txtQty.Text) Then
            MsgBox("Qty must be numeric", MsgBoxStyle.Information, Me.Text)
            Return
        ElseIf Not lblUnit.Text = "" Then
            If Not IsNumeric(txtAltQty.Text) Then
                MsgBox("Alternative Qty must be numeric", MsgBoxStyle.Information, Me.Text)
                Return
            ElseIf CInt(txtQty.Text) < 1 And CInt(txtAltQty.Text) < 1 Then
                MsgBox("Quantity must not be less than 1", MsgBoxStyle.Information, Me.Text)
                Return
            End If
        End If
        ' The alternative quantity must stay below the bulk factor. With a factor of 12, a value
        ' of 11 is accepted and 12 is refused.
        If CInt(txtAltQty.Text) >= CInt(lblBulkRetFact.Text) Then
            MsgBox("Alternative Unit of measure Quantity cannot be Greater than or Equal to No of equivalent unit of measure quantity", MsgBoxStyle.Information, Me.Text)
        Else
            If Not IsNumeric(txtPrice.Text) Then
                MsgBox("Item Price must be numeric", MsgBoxStyle.Information, Me.Text)
                ' A non-numeric price becomes 0, so the next check rejects it whenever the
                ' quantity is above 0.
                txtPrice.Text = 0
            End If
            If CInt(txtQty.Text) > 0 And txtPrice.Text = 0 Then
                MsgBox("Item price cannot be equal to zero when Qty is greater than 0", MsgBoxStyle.Information, Me.Text)
                Return
            End If
            If Not IsNumeric(txtAltPrice.Text) Then
                MsgBox("Item Price must be numeric", MsgBoxStyle.Information, Me.Text)
                txtAltPrice.Text = 0
            End If
            If CInt(txtAltQty.Text) > 0 And txtAltPrice.Text = 0 Then
                MsgBox("Alternative Item price cannot be equal to zero when Alternative Qty is greater than zero", MsgBoxStyle.Information, Me.Text)
                Return
            End If
            ' Quantities are normalised to whole numbers and prices to "Standard" format (two
            ' decimals) before they are parsed again below.
            txtQty.Text = CInt(txtQty.Text)
            txtAltQty.Text = CInt(txtAltQty.Text)
            txtPrice.Text = Format(txtPrice.Text, "Standard")
            txtAltPrice.Text = Format(txtAltPrice.Text, "Standard")
            If Not lblUnit.Text = "" Then
                ' The separator turns into ", " only once a unit quantity has been written, and
                ' the price text reuses it. For example, 2 Box at 50.00 plus 3 Pcs at 5.00 gives
                ' "2 Box, 3 Pcs" and "50.00 Per Box, 5.00 Per Pcs". With 0 Box it gives just "3
                ' Pcs".
                Dim Seperator As Object = " "
                ScreenQty = ""
                ScreenPrice = ""
                If CInt(txtQty.Text) > 0 Then ScreenQty = CInt(txtQty.Text) & " " & lblUnit.Text
                If ScreenQty <> "" Then Seperator = ", "
                If CInt(txtAltQty.Text) > 0 Then ScreenQty = ScreenQty & Seperator & CInt(txtAltQty.Text) & " " & lblAltUnit.Text
                UnitQty = CInt(txtQty.Text)
                AltUnitQty = CInt(txtAltQty.Text)
                If CInt(txtQty.Text) > 0 Then ScreenPrice = txtPrice.Text & " Per " & lblUnit.Text
                If CInt(txtAltQty.Text) > 0 Then ScreenPrice = ScreenPrice & Seperator & txtAltPrice.Text & " Per " & lblAltUnit.Text
                UnitPrice = CDbl(txtPrice.Text)
                AltUnitPrice = CDbl(txtAltPrice.Text)
            Else
                ' Items without a unit of measure store both quantities as 0 and show only the
                ' price text.
                ScreenQty = ""
                UnitQty = 0
                AltUnitQty = 0
                ScreenPrice = txtPrice.Text
                UnitPrice = CDbl(txtPrice.Text)
                AltUnitPrice = CDbl(txtAltPrice.Text)
            End If
            Dim CostPrice As Object = 0.0
            Dim Total As Double = 0
            ' With the example above, Total is 2 × 50 + 3 × 5 = 105. It is formatted as "105.00"
            ' and then converted back to Double. The cost is built the same way from the
            ' cost-price labels.
            Total = Format((UnitQty * UnitPrice) + (AltUnitQty * AltUnitPrice), "Standard")
            CostPrice = (UnitQty * lblUnitCostPrice.Text) + (AltUnitQty * lblAltUnitCostPrice.Text)

            Dim RowNo As Integer = 1
            If EditMode = "add" Then
                Dim CalcDisc As Object = 0.0
                ' The serial number here is provisional, because CalculateItemTotal renumbers
                ' every row.
                RowNo = dgvSales.Rows.Count
                ' Values are added by position, so their order must match the grid's column order
                ' (the empty value is the GL account). DisplayItemInputs reads cells 5 to 8 and
                ' dgvSales_MouseClick reads cell 11 by index.
                dgvSales.Rows.Add(RowNo, lblStockName.Text, ScreenQty, ScreenPrice, Total, UnitQty, AltUnitQty, UnitPrice, AltUnitPrice, _
                                  CInt(lblBulkRetFact.Text), CostPrice, lblStockCode.Text, "", CalcDisc, lblDscRate.Text)
            Else
                ' Edit mode overwrites the row at RowIndex by column name. The GL account and
                ' calculated-discount cells keep their existing values.
                dgvSales.Rows(RowIndex).Cells("clmStockItem").Value = lblStockName.Text
                dgvSales.Rows(RowIndex).Cells("clmScreenQty").Value = ScreenQty
                dgvSales.Rows(RowIndex).Cells("clmScreenPrice").Value = ScreenPrice
                dgvSales.Rows(RowIndex).Cells("clmTotal").Value = Total
                dgvSales.Rows(RowIndex).Cells("clmQty").Value = UnitQty
                dgvSales.Rows(RowIndex).Cells("clmAltQty").Value = AltUnitQty
                dgvSales.Rows(RowIndex).Cells("clmPrice").Value = UnitPrice
                dgvSales.Rows(RowIndex).Cells("clmAltPrice").Value = AltUnitPrice
                dgvSales.Rows(RowIndex).Cells("clmBulkRetFact").Value = CInt(lblBulkRetFact.Text)
                dgvSales.Rows(RowIndex).Cells("clmCostPrice").Value = CostPrice
                dgvSales.Rows(RowIndex).Cells("clmStockItemCode").Value = lblStockCode.Text
                dgvSales.Rows(RowIndex).Cells("clmDiscountRate").Value = lblDscRate.Text
            End If
            ' Both paths refresh the totals and go back to the wide grid layout.
            CalculateItemTotal()
            AdjustSalesItemGrid("Increase")
        End If
    End Sub

    ''' <summary>
    ''' In subgroup mode a click opens that subgroup's items. In item mode it loads the item into
    ''' the inputs as a new line. Any exception is shown as a message, not raised.
    ''' </summary>
    Private Sub lvwStockItems_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lvwStockItems.MouseClick
        Try
            If CurItemMode = "Subgroup" Then
                Dim SubgroupCode As Object = ""
                Dim ErrorSubgroup As Object = ""
                Call AdjustSalesItemGrid("Increase")
                Dim dri() As DataRow = Nothing
                Dim dr As DataRow = Nothing
                ConvertGroupDescToCode(lvwStockItems.FocusedItem.SubItems(0).Text, SubgroupCode, ErrorSubgroup)
                If ErrorSubgroup = "Y" Then Return
                'Ensure that the selected Subgrp from the grdview EntryCode Matches is retrieved frm the item dataset
                dri = frmParent.StockItemDs.Tables(0).Select("ItemSubGroup='" & SubgroupCode & "'")
                If dri.GetUpperBound(0) < 0 Then
                    MsgBox("There are no Stock Items attached to this Subgroup")
                    Return
                End If
                ' The list is emptied only after items are found, so an empty subgroup leaves the
                ' subgroup list on screen.
                lvwStockItems.Clear()
                For j = 0 To dri.GetUpperBound(0)
                    Dim lvi As ListViewItem = lvwStockItems.Items.Add(dri(j)("StockDesc"))
                    lvi.ImageIndex = 0
                Next
                ' From now on the title button reads as "back"; clicking it calls LoadSubgroup.
                CurItemMode = "Items"
                btnLvwTitle.Text = "Back To ITEM SUBGROUP"
            Else
                Dim dri() As DataRow = Nothing
                Dim dr As DataRow = Nothing
                Dim ItemCode As Object = ""
                Dim ErrorItem As Object = ""
                Dim DscRate As Object = 0
                ConvertItemDescToCode(lvwStockItems.FocusedItem.SubItems(0).Text, ItemCode, ErrorItem, DscRate)
                If ErrorItem = "Y" Then Return
                lblStockCode.Text = ItemCode
                lblDscRate.Text = DscRate
                ' Selecting from the list always starts a new line, so DisplayItemInputs takes its
                ' defaults from the dataset.
                EditMode = "add"
                btnAddItem.Text = "ADD"
                DisplayItemInputs()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub lvwStockItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lvwStockItems.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Fills the inputs for the item in lblStockCode and does nothing if that code is not in the
    ''' dataset. In add mode it defaults to quantity 1, alternative 0 and the catalogue prices. In
    ''' edit mode it reads cells 5 to 8 of the current row, which hold quantity, alternative
    ''' quantity, price and alternative price in the order btnAddItem_Click adds them.
    ''' </summary>
    Private Sub DisplayItemInputs()
        Dim dr As DataRow() = Nothing
        dr = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & lblStockCode.Text & "'")
        If dr.GetUpperBound(0) >= 0 Then
            lblStockName.Text = dr(0)("StockDesc")
            lblUnit.Text = dr(0)("UnitOfMeasure")
            lblAltUnit.Text = dr(0)("AltUnitOfMeasure")
            lblUnitCostPrice.Text = dr(0)("UnitCostPrice")
            lblAltUnitCostPrice.Text = dr(0)("AltUnitCostPrice")
            lblBulkPrice.Text = dr(0)("UnitPrice2")
            lblUnitPrice.Text = dr(0)("UnitPrice")
            lblBulkQty.Text = dr(0)("BulkQty")
            lblBulkRetFact.Text = dr(0)("BulkRetFactor")
            If EditMode = "add" Then
                txtQty.Text = "1"
                txtAltQty.Text = "0"
                txtPrice.Text = dr(0)("UnitPrice")
                txtAltPrice.Text = dr(0)("AltUnitPrice")
            Else
                txtQty.Text = dgvSales.CurrentRow.Cells(5).Value
                txtAltQty.Text = dgvSales.CurrentRow.Cells(6).Value
                txtPrice.Text = dgvSales.CurrentRow.Cells(7).Value
                txtAltPrice.Text = dgvSales.CurrentRow.Cells(8).Value
            End If
            AdjustSalesItemGrid("Decrease")
            ' A bulk factor of 1 means there is no alternative unit, so its label, quantity and
            ' price controls are hidden.
            If CInt(lblBulkRetFact.Text) = 1 Then
                lblAltUnit.Visible = False
                txtAltQty.Visible = False
                lblQty2.Visible = False
                txtAltPrice.Visible = False
            Else
                lblAltUnit.Visible = True
                txtAltQty.Visible = True
                lblQty2.Visible = True
                txtAltPrice.Visible = True
            End If
        End If

    End Sub

    Private Sub btnLvwTitle_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLvwTitle.Click
        LoadSubgroup()
    End Sub

    Private Sub dgvSales_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvSales.CellContentClick

    End Sub

    ''' <summary>
    ''' Cell 11 holds the stock code in the order rows are added. EditMode is set before
    ''' DisplayItemInputs, so the inputs come from this row.
    ''' </summary>
    Private Sub dgvSales_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dgvSales.MouseClick
        lblStockCode.Text = dgvSales.CurrentRow.Cells(11).Value
        btnAddItem.Text = "EDIT"
        EditMode = "edit"
        DisplayItemInputs()
    End Sub

    ''' <summary>
    ''' Renumbers rows from 1, formats each row total, and sums the totals. It also adds up the
    ''' discount as rate/100 × total per row. For example, rows of 100 at 10% and 50 at 0% give a
    ''' total of 150.00 and a discount of 10.
    ''' </summary>
    Private Sub CalculateItemTotal()
        lblTotalItems.Text = 0
        txtDiscount.Text = 0
        For i = 0 To dgvSales.Rows.Count - 1
            dgvSales.Rows(i).Cells("clmSN").Value = i + 1
            dgvSales.Rows(i).Cells("clmTotal").Value = Format(dgvSales.Rows(i).Cells("clmTotal").Value, "Standard")
            lblTotalItems.Text = CDbl(lblTotalItems.Text) + CDbl(dgvSales.Rows(i).Cells("clmTotal").Value)
            txtDiscount.Text = CDbl(txtDiscount.Text) + ((CDbl(dgvSales.Rows(i).Cells("clmDiscountRate").Value) / 100) * (dgvSales.Rows(i).Cells("clmTotal").Value))
        Next
        lblTotalItems.Text = Format(lblTotalItems.Text, "Standard")
        ' The percentage is computed only for a non-zero total, which avoids division by zero.
        ' Otherwise txtDiscountPer keeps its earlier value. In the example it is 10 × 100 / 150 ≈
        ' 6.67.
        If lblTotalItems.Text <> 0 Then txtDiscountPer.Text = (CDbl(txtDiscount.Text) * 100) / CDbl(lblTotalItems.Text)
        ' After the net value is recalculated, the new total is sent to the display pole along
        ' with its port and formatting settings.
        CalculateNetValue()
        AutoVoucherNo.ShowDisplayPoleText(lblTotalItems.Text, EnableDisplayPole, PortName, BaudRate, EnableCharacterRestriction, NoOfCharacter, PortParity, DataBit, StopBit, _
        showError, EnableNumericOnly, AmountPrefix, NoofLines, lblTotalItems.Text)

    End Sub

End Class
