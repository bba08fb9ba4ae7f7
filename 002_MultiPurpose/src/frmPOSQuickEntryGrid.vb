''' <summary>
''' Adds a sales line to, or edits one line of, the grid of the sales window that opened it
''' (frmPOSQuickEntry, or frmSalesContainer with its bottle columns). Callers set EditMode ("add"
''' or "edit"), RowIndex for an edit and AddlineClicked, then ShowDialog.
''' </summary>
Public Class frmPOSQuickEntryGrid
    ''' <summary>
    ''' EditMode is compared with "edit" as a late-bound string, so the default "add" or any other
    ''' value takes the add path both when the dialog shows and when it saves.
    ''' </summary>
    Public EditMode As Object = "add"
    Public AddlineClicked As Object = ""
    ''' <summary>
    ''' RowIndex is read only when EditMode is "edit". An index at or past the grid's row count
    ''' makes both the load and the save fall back to adding a new line.
    ''' </summary>
    Public RowIndex As Object = 0
    ''' <summary>
    ''' Target is set each time the dialog becomes visible. btnOK_Click uses it again to read the
    ''' location and SalesDs, so both steps work against the same sales window.
    ''' </summary>
    Dim Target As Form
    Dim Grid As DataGridView
    Dim SalesInvTransSource As Object
    ''' <summary>
    ''' PageLoad is True while the stock combo is rebound, so cmbStockItem_SelectionChangeCommitted
    ''' exits instead of loading prices during binding.
    ''' </summary>
    Dim PageLoad As Boolean

    Private Sub frmPOSQuickEntryGrid_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' VisibleChanged also fires on hide, so only the change to visible reloads the dialog. The
        ' reload runs again each time the dialog is reshown.
        If Not Me.Visible Then Exit Sub
        Try
            ' The calling window is the active one when the dialog opens.
            Target = Form.ActiveForm
            ' If the active form is neither sales window, there is a fallback. The container
            ' window is used only when the setting is "Container Count" and that window is open;
            ' otherwise the default frmPOSQuickEntry instance is used.
            If Not (TypeOf Target Is frmSalesContainer Or TypeOf Target Is frmPOSQuickEntry) Then
                If frmParent.POSSalesWindow = "Container Count" AndAlso Application.OpenForms("frmSalesContainer") IsNot Nothing Then Target = frmSalesContainer Else Target = frmPOSQuickEntry
            End If
            If TypeOf Target Is frmSalesContainer Then
                Grid = CType(Target, frmSalesContainer).dgvSales
                SalesInvTransSource = CType(Target, frmSalesContainer).SalesInvTransSource
            Else
                Grid = CType(Target, frmPOSQuickEntry).dgvSales
                SalesInvTransSource = CType(Target, frmPOSQuickEntry).SalesInvTransSource
            End If
            ' The bottle fields show only when the target grid has a clmBottleQty column. On save,
            ' their visibility decides whether bottle cells are validated and written.
            Dim Container As Boolean = Grid.Columns.Contains("clmBottleQty")
            lblBottleQty.Visible = Container : txtBottleQty.Visible = Container
            lblBottleDesc.Visible = Container : txtBottleDesc.Visible = Container

            PageLoad = True
            ' Rows with an empty code or the code "New" are filtered out, and the items are sorted
            ' by description.
            Dim Items As New DataView(frmParent.StockItemDs.Tables(0))
            Items.RowFilter = "ItemCode<>'' and ItemCode<>'New'"
            Items.Sort = "StockDesc"
            cmbStockItem.DataSource = Items
            cmbStockItem.DisplayMember = "StockDesc"
            cmbStockItem.ValueMember = "ItemCode"
            PageLoad = False
            ' The edit values load only when the index is in range and that row holds a stock
            ' code. Otherwise the add defaults show, but with EditMode "edit" and an index in
            ' range, the save still writes into that row.
            If EditMode = "edit" AndAlso RowIndex < Grid.Rows.Count AndAlso Grid.Rows(RowIndex).Cells("clmStockItemCode").Value & "" <> "" Then
                Dim Row As DataGridViewRow = Grid.Rows(RowIndex)
                ' SelectionChangeCommitted is not raised by setting SelectedValue in code. So
                ' ShowUnits is called directly, and the prices come from the row rather than from
                ' the stock table.
                cmbStockItem.SelectedValue = Row.Cells("clmStockItemCode").Value
                ShowUnits()
                txtQty.Text = PostNum(Row.Cells("clmQty").Value)
                txtAltQty.Text = PostNum(Row.Cells("clmAltQty").Value)
                txtPrice.Text = Format(PostNum(Row.Cells("clmPrice").Value), "Standard")
                txtAltPrice.Text = Format(PostNum(Row.Cells("clmAltPrice").Value), "Standard")
                If Container Then txtBottleQty.Text = Row.Cells("clmBottleQty").Value & "" : txtBottleDesc.Text = Row.Cells("clmBottleDesc").Value & ""
                btnOK.Text = "Update"
            Else
                cmbStockItem.SelectedIndex = -1
                cmbStockItem.Text = ""
                ' A new line starts at quantity 1 and price 0. The price is filled once the user
                ' commits an item.
                txtQty.Text = 1 : txtAltQty.Text = 0 : txtPrice.Text = 0 : txtAltPrice.Text = 0
                txtBottleQty.Text = 1 : txtBottleDesc.Text = ""
                lblUnit.Text = "" : lblAltUnit.Text = ""
                btnOK.Text = "Add"
            End If
            ShowTotal()
            cmbStockItem.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Function StockRow() As DataRow
        ' StockRow returns Nothing when nothing is selected or the code is not in the shared stock
        ' table. Single quotes are doubled so a code containing ' does not break the Select
        ' filter.
        If cmbStockItem.SelectedValue Is Nothing Then Return Nothing
        Dim Found() As DataRow = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & (cmbStockItem.SelectedValue & "").Replace("'", "''") & "'")
        If Found.Length = 0 Then Return Nothing
        Return Found(0)
    End Function

    Private Sub ShowUnits()
        Dim r As DataRow = StockRow()
        If r Is Nothing Then Exit Sub
        lblUnit.Text = r("UnitOfMeasure") & ""
        lblAltUnit.Text = r("AltUnitOfMeasure") & ""
        ' The alternative-unit fields appear only when BulkRetFactor is above 1. For example, a
        ' factor of 12 shows them, while 1 or blank hides them.
        Dim HasAlt As Boolean = Val(r("BulkRetFactor") & "") > 1
        lblAltQty.Visible = HasAlt : txtAltQty.Visible = HasAlt : lblAltPrice.Visible = HasAlt : txtAltPrice.Visible = HasAlt : lblAltUnit.Visible = HasAlt
    End Sub

    Private Sub cmbStockItem_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStockItem.SelectionChangeCommitted, cmbStockItem.Leave
        ' This handler also runs on Leave, so tabbing out of the combo reloads the item's list
        ' prices over any typed or edited price.
        If PageLoad Then Exit Sub
        Dim r As DataRow = StockRow()
        If r Is Nothing Then Exit Sub
        ShowUnits()
        txtPrice.Text = Format(Val(r("UnitPrice") & ""), "Standard")
        txtAltPrice.Text = Format(Val(r("AltUnitPrice") & ""), "Standard")
        If frmParent.POSShowItemImageOnSales = "Yes" Then frmPictureDisplay.DisplayInfo(r("ItemCode"))
        ShowTotal()
    End Sub

    Private Sub Amounts_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged, txtAltQty.TextChanged, txtPrice.TextChanged, txtAltPrice.TextChanged
        ShowTotal()
    End Sub

    Private Sub ShowTotal()
        ' Commas are stripped from the prices because the "Standard" format adds separators and
        ' Val stops at the first comma. For example, qty 2 at "1,500.00" plus alt qty 3 at
        ' "150.00" gives Total: 3,450.00.
        lblTotal.Text = "Total: " & Format(Val(txtQty.Text) * Val(Replace(txtPrice.Text, ",", "")) + Val(txtAltQty.Text) * Val(Replace(txtAltPrice.Text, ",", "")), "Standard")
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Dim r As DataRow = StockRow()
            If r Is Nothing Then MsgBox("Stock Item must be selected", MsgBoxStyle.Information, Me.Text) : Exit Sub
            If Not IsNumeric(txtQty.Text) Or Not IsNumeric(txtAltQty.Text) Then MsgBox("Qty must be numeric", MsgBoxStyle.Information, Me.Text) : Exit Sub
            If Not IsNumeric(txtPrice.Text) Or Not IsNumeric(txtAltPrice.Text) Then MsgBox("Item Price must be numeric", MsgBoxStyle.Information, Me.Text) : Exit Sub
            Dim Qty As Double = CDbl(txtQty.Text), AltQty As Double = CDbl(txtAltQty.Text)
            Dim Price As Double = CDbl(txtPrice.Text), AltPrice As Double = CDbl(txtAltPrice.Text)
            ' A blank or zero factor becomes 1, which disables the alternative-quantity limit
            ' below.
            Dim Factor As Integer = CInt(Val(r("BulkRetFactor") & "")) : If Factor < 1 Then Factor = 1
            ' Neither quantity may be negative, and together they must be above zero. For example,
            ' 0 and 0 is refused, while 0 and 3 is accepted.
            If Qty < 0 Or AltQty < 0 Or Qty + AltQty = 0 Then MsgBox("Quantity must be greater than zero", MsgBoxStyle.Information, Me.Text) : Exit Sub
            ' With a factor of 12, an alternative quantity of 11 passes and 12 is refused.
            If Factor > 1 AndAlso AltQty >= Factor Then MsgBox("Alternative Unit of measure Quantity cannot be Greater than or Equal to No of equivalent unit of measure quantity", MsgBoxStyle.Information, Me.Text) : Exit Sub
            If (Qty > 0 And Price = 0) Or (AltQty > 0 And AltPrice = 0) Then MsgBox("Item price cannot be equal to zero when Qty is greater than 0", MsgBoxStyle.Information, Me.Text) : Exit Sub
            If txtBottleQty.Visible Then
                If Not IsNumeric(txtBottleQty.Text) Then MsgBox("Qty in Bottles must be numeric", MsgBoxStyle.Information, Me.Text) : Exit Sub
                If txtBottleDesc.Text = "" Then MsgBox("Desc Of Bottles cannot be Empty", MsgBoxStyle.Information, Me.Text) : Exit Sub
            End If
            Dim msg As String = ""
            Dim Location As Object, SalesDs As DataSet
            If TypeOf Target Is frmSalesContainer Then
                Location = CType(Target, frmSalesContainer).cmbLocation.SelectedValue : SalesDs = CType(Target, frmSalesContainer).SalesDs
            Else
                Location = CType(Target, frmPOSQuickEntry).cmbLocation.SelectedValue : SalesDs = CType(Target, frmPOSQuickEntry).SalesDs
            End If
            ' The stock check gets "ADD" and today's date even when editing. Any non-empty msg
            ' blocks the line.
            POSSales.AddLineQtyCheck(msg, SalesInvTransSource & "", Location & "", r("ItemCode") & "", SalesDs, "ADD", Qty, AltQty, Factor, Format(Now, "yyyy/MM/dd"))
            If msg <> "" Then MsgBox(msg, MsgBoxStyle.Information, Me.Text) : Exit Sub

            Dim Unit As String = r("UnitOfMeasure") & "", AltUnit As String = r("AltUnitOfMeasure") & ""
            Dim ScreenQty As String = "", ScreenPrice As String = ""
            ' Both units are joined into the screen text. For example, 2 Box and 3 Pcs give "2
            ' Box, 3 Pcs".
            If Qty > 0 Then ScreenQty = Qty & " " & Unit : ScreenPrice = Format(Price, "Standard") & " Per " & Unit
            If AltQty > 0 Then
                If ScreenQty <> "" Then ScreenQty = ScreenQty & ", " : ScreenPrice = ScreenPrice & ", "
                ScreenQty = ScreenQty & AltQty & " " & AltUnit : ScreenPrice = ScreenPrice & Format(AltPrice, "Standard") & " Per " & AltUnit
            End If
            Dim Index As Integer
            ' An edit reuses the row. Only new rows get the Edit text, zero loyalty points, a
            ' blank GL account and the item's discount rate, so an edit keeps those cells
            ' unchanged.
            If EditMode = "edit" AndAlso RowIndex < Grid.Rows.Count Then
                Index = RowIndex
            Else
                Index = Grid.Rows.Add()
                Grid.Rows(Index).Cells("clmEdit").Value = "Edit"
                Grid.Rows(Index).Cells("clmLoyaltyPoint").Value = 0
                Grid.Rows(Index).Cells("clmGLAccount").Value = ""
                Grid.Rows(Index).Cells("clmDiscountRate").Value = Val(r("DiscountRate") & "")
            End If
            With Grid.Rows(Index)
                ' The serial number follows the row position, so an edited row is renumbered to
                ' its index plus one.
                .Cells("clmSN").Value = Index + 1
                .Cells("clmStockItem").Value = r("StockDesc")
                .Cells("clmScreenQty").Value = ScreenQty
                .Cells("clmScreenPrice").Value = ScreenPrice
                .Cells("clmTotal").Value = Format(Qty * Price + AltQty * AltPrice, "Standard")
                .Cells("clmQty").Value = Qty
                .Cells("clmAltQty").Value = AltQty
                .Cells("clmPrice").Value = Format(Price, "Standard")
                .Cells("clmAltPrice").Value = Format(AltPrice, "Standard")
                .Cells("clmBulkRetFact").Value = Factor
                ' Cost is stored as a line total: qty times unit cost plus alt qty times alt unit
                ' cost.
                .Cells("clmCostPrice").Value = Qty * Val(r("UnitCostPrice") & "") + AltQty * Val(r("AltUnitCostPrice") & "")
                .Cells("clmStockItemCode").Value = r("ItemCode")
                If txtBottleQty.Visible Then .Cells("clmBottleQty").Value = CDbl(txtBottleQty.Text) : .Cells("clmBottleDesc").Value = txtBottleDesc.Text
            End With
            ' The grid has already been changed directly, so closing is all that remains and no
            ' result is returned to the caller.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
