' Builds sheets of barcode tags for stock items and shows them in a Crystal Reports viewer. Load
' runs one multi-statement query and fills the three filter combos and the grid's item column from
' its result tables; each filter table gets an extra "All" row with an empty value. Print fills
' the BarcodeTag table of a typed InventoryDataset in one of two ways: from a filtered StockItems
' query (Selection) or from per-item counts typed into the grid (Laying). In both, it packs TolCol
' tags into each report row, with TolCol taken from the paper size. It then picks a report class
' by paper size, binds it to the dataset and shows it; crpt keeps that report so the next print
' and FormClosed can release it.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class frmBarcodeTags
    Dim i, j As Object
    Public ds As DataSet
    ''' <summary>
    ''' dr2 is the report row being filled, and it carries over between loop passes until all of its
    ''' TolCol slots are written.
    ''' </summary>
    Dim dr, dr2 As DataRow
    ''' <summary>
    ''' The fourth result table from Load, which has UPC and UnitPrice; the Laying path looks items
    ''' up here rather than querying again.
    ''' </summary>
    Public StockItemDT As DataTable
    Public Image() As Byte

    Private Sub frmBarcodeTags_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Hands the viewer and the last report built by Print to ReleaseReport.
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub

    Private Sub frmBarcodeTags_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            ' These strings must match the Case and If texts in btnPrint_Click and GetMaxColumn
            ' exactly, or no layout or column count is chosen.
            cmbPaperSize.SelectedItem = "A4 2 Columns"
            cmbTagType.SelectedItem = "Selection"
            Dim CoyCode As String = Replace(Convert.ToString(frmParent.CoyCode), "'", "''")
            ' The statements return tables 0 to 3 in this order, and the code below indexes them
            ' by position; tables 0 and 3 both come from StockItems, but only table 3 carries UPC
            ' and UnitPrice.
            Dim SQL As Object = " 03select ItemCode,StockDesc from StockItems where CompanyCode='" & CoyCode & "' order by StockDesc asc; " & _
            "01select * from Entries where CompanyCode='" & CoyCode & "' " & _
            "and EntryType='Item Group' order by Description asc; " & _
            "01select * from Entries where CompanyCode='" & CoyCode & "' " & _
            "and EntryType='Item SubGroup' order by Description asc; " & _
            "03select ItemCode,StockDesc,UPC,UnitPrice from StockItems where CompanyCode='" & CoyCode & "' " & _
                   "order by StockDesc asc"
            Dim ds As DataSet = Nothing
            DBCONN.LoadDataset(SQL, ds, "", "M")
            Dim dr As DataRow = Nothing
            ' Each filter table gets a row with an empty value; btnPrint_Click treats an empty
            ' SelectedValue as "no filter".
            dr = ds.Tables(0).Rows.Add
            dr("ItemCode") = "" : dr("StockDesc") = " All Stock Items"
            dr = ds.Tables(1).Rows.Add
            dr("EntryCode") = "" : dr("Description") = " All Item Groups"
            dr = ds.Tables(2).Rows.Add
            dr("EntryCode") = "" : dr("Description") = " All Item Sub Groups"
            ' The bound combos show the DefaultView, so sorting by description puts the added rows
            ' first, because their text starts with a space.
            ds.Tables(0).DefaultView.Sort = "StockDesc"
            ds.Tables(1).DefaultView.Sort = "Description"
            ds.Tables(2).DefaultView.Sort = "Description"
            cmbStockItem.DataSource = ds.Tables(0)
            cmbStockItem.DisplayMember = "StockDesc"
            cmbStockItem.ValueMember = "ItemCode"
            cmbItemGroup.DataSource = ds.Tables(1)
            cmbItemGroup.DisplayMember = "Description"
            cmbItemGroup.ValueMember = "EntryCode"
            cmbItemSubGroup.DataSource = ds.Tables(2)
            cmbItemSubGroup.DisplayMember = "Description"
            cmbItemSubGroup.ValueMember = "EntryCode"
            ' The grid column uses table 3, which has no "All" row, so each grid line must name a
            ' real item.
            clmStockItem.DataSource = ds.Tables(3)
            clmStockItem.DisplayMember = "StockDesc"
            clmStockItem.ValueMember = "ItemCode"
            StockItemDT = ds.Tables(3)
            ' Starts with every filter on its "All" row, so no filter applies until the user picks
            ' one.
            cmbStockItem.SelectedValue = "" : cmbItemGroup.SelectedValue = "" : cmbItemSubGroup.SelectedValue = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub


    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            Dim ds As New InventoryDataset
            If cmbTagType.SelectedItem = "Selection" Then
                ' Items whose UnitOfMeasure is empty are always left out of Selection tags.
                Dim SQL As Object = "select * from StockItems where CompanyCode='" & Replace(Convert.ToString(frmParent.CoyCode), "'", "''") & "' and UnitOfMeasure<>''"
                ' The tag count is checked only when one item is chosen, because only then does it
                ' set how many tags are printed.
                If cmbStockItem.SelectedValue <> "" Then
                    SQL = SQL & " and ItemCode='" & Replace(Convert.ToString(cmbStockItem.SelectedValue), "'", "''") & "'"
                    If Not IsNumeric(txtNoOfTags.Text) Then MsgBox("No of Tags must be numeric", MsgBoxStyle.Information, Me.Text) : Exit Sub
                    If CInt(txtNoOfTags.Text) < 1 Then MsgBox("No of Tags must not be less than 1", MsgBoxStyle.Information, Me.Text) : Exit Sub
                End If
                ' The group and subgroup filters are added with AND; choosing a single item resets
                ' both to "" in cmbStockItem_SelectionChangeCommitted.
                If cmbItemGroup.SelectedValue <> "" Then SQL = SQL & " and ItemGroup='" & Replace(Convert.ToString(cmbItemGroup.SelectedValue), "'", "''") & "'"
                If cmbItemSubGroup.SelectedValue <> "" Then SQL = SQL & " and ItemSubGroup='" & Replace(Convert.ToString(cmbItemSubGroup.SelectedValue), "'", "''") & "'"
                frmParent.DBIndex = 3
                Dim tblName As Object = "StockItems"
                Dim ds1 As DataSet = Nothing
                DBCONN.LoadDataset(SQL, ds1, tblName, "S")
                If ds1.Tables("StockItems").Rows.Count = 0 Then MsgBox("No Record found for Selected Stock Item Range", MsgBoxStyle.Information, Me.Text) : Exit Sub
                ' IncrementCount is the 1-based slot in the current report row. TolCol stays 1 for
                ' "Zebra" because GetMaxColumn sets nothing for that size.
                Dim IncrementCount As Integer = 1 : Dim TolCol As Integer = 1
                GetMaxColumn(TolCol)
                Dim RowsInTable As Integer
                ProgressBar1.Visible = True
                RowsInTable = ds1.Tables("StockItems").Rows.Count
                ProgressBar1.Maximum = ds1.Tables("StockItems").Rows.Count
                ' With one item, the loop runs once per requested tag and reuses row 0; for
                ' example, a count of 5 gives five copies of that item's tag.
                If cmbStockItem.SelectedValue <> "" Then RowsInTable = txtNoOfTags.Text : ProgressBar1.Maximum = txtNoOfTags.Text
                Dim ItemBarcode As String
                For i = 0 To RowsInTable - 1
                    If cmbStockItem.SelectedValue = "" Then dr = ds1.Tables("StockItems").Rows(i) Else dr = ds1.Tables("StockItems").Rows(0)
                    ItemBarcode = ""
                    ' Uses the UPC when it has text and falls back to ItemCode; Convert.ToString
                    ' turns a DBNull UPC into an empty string, so a null UPC also falls back.
                    If Convert.ToString(dr("UPC")) <> "" Then ItemBarcode = dr("UPC") Else ItemBarcode = dr("ItemCode")
                    ' A new report row starts whenever the slot returns to 1. For example, with
                    ' TolCol 3 and 7 items, slots run 1-3, 1-3, 1, so there are three rows and
                    ' only slot 1 of the last row is filled.
                    If IncrementCount = 1 Then dr2 = ds.Tables("BarcodeTag").Rows.Add
                    ' Description and company name go only to layouts with fewer than 12 columns;
                    ' the 12-column price-only layout gets code, price and barcode text.
                    If TolCol < 12 Then
                        dr2("ItemDesc" & IncrementCount) = dr("StockDesc")
                        dr2("CoyName" & IncrementCount) = frmParent.CoyName
                    End If
                    dr2("ItemCode" & IncrementCount) = dr("ItemCode")
                    dr2("ItemPrice" & IncrementCount) = dr("UnitPrice")
                    dr2("BarcodeText" & IncrementCount) = ItemBarcode
                    ' Wraps the slot back to 1 after the last column, so the next item opens a new
                    ' report row.
                    If IncrementCount = TolCol Then IncrementCount = 1 Else IncrementCount = IncrementCount + 1
                    ProgressBar1.Value = i
                Next
            End If
            If cmbTagType.SelectedItem = "Laying" Then
                If Not IsNumeric(txtNoOfTags.Text) Then MsgBox("No of Tags must be numeric", MsgBoxStyle.Information, Me.Text) : Exit Sub
                If CInt(txtNoOfTags.Text) < 1 Then MsgBox("No of Tags must not be less than 1", MsgBoxStyle.Information, Me.Text) : Exit Sub
                ' Every loop over the grid stops at Rows.Count - 2 and leaves out the last grid
                ' row, so this check needs at least one row before it.
                If (dgvNoOfTags.Rows.Count - 2) < 0 Then MsgBox("There must be at least one item for on the grid", MsgBoxStyle.Information, Me.Text) : Exit Sub
                Dim TolNoOfTags As Object = 0
                CalculateItemTotal(TolNoOfTags)
                ' The typed total must equal the sum of the grid counts; for example, grid counts
                ' 3 and 2 need 5 in the box.
                If CInt(txtNoOfTags.Text) <> TolNoOfTags Then MsgBox("No Of Tags must be equal to Total No Of Tags on the Grid", MsgBoxStyle.Information, Me.Text) : Exit Sub
                ' Every grid row is checked before any tag is added, so a bad row stops the print
                ' with no partial output.
                For i = 0 To dgvNoOfTags.Rows.Count - 2
                    If Not IsNumeric(dgvNoOfTags.Rows(i).Cells("clmNoOfTags").Value) Then MsgBox("No Of Tags on Row-> " & i + 1 & " must be numeric", MsgBoxStyle.Information, Me.Text) : Exit Sub
                    If dgvNoOfTags.Rows(i).Cells("clmStockItem").Value = "" Then MsgBox("Stock Item on Row-> " & i + 1 & " must be selected", MsgBoxStyle.Information, Me.Text) : Exit Sub
                Next
                Dim IncrementCount As Integer = 1 : Dim TolCol As Integer = 1
                GetMaxColumn(TolCol)
                Dim RowsInTable As Object
                RowsInTable = CInt(txtNoOfTags.Text) : ProgressBar1.Maximum = txtNoOfTags.Text
                ProgressBar1.Visible = True
                Dim RowOfaTable, ItemArr As Object : ItemArr = Nothing : RowOfaTable = 0
                For i = 0 To dgvNoOfTags.Rows.Count - 2
                    Dim ItemDesc As Object = "" : Dim ItemPrice As Object = 0.0 : Dim ItemBarcode As Object = ""
                    ' Single quotes in the code are doubled so that the value stays inside the
                    ' filter's string literal.
                    ItemArr = StockItemDT.Select("ItemCode='" & Replace(Convert.ToString(dgvNoOfTags.Rows(i).Cells("clmStockItem").Value), "'", "''") & "'")
                    If ItemArr.GetUpperBound(0) < 0 Then MsgBox("Stock Item Code-> " & dgvNoOfTags.Rows(i).Cells("clmStockItem").Value & " not existing in the system", MsgBoxStyle.Information, Me.Text) : Exit Sub
                    ItemDesc = ItemArr(0)("StockDesc") : ItemPrice = ItemArr(0)("UnitPrice")
                    If Convert.ToString(ItemArr(0)("UPC")) <> "" Then ItemBarcode = ItemArr(0)("UPC") Else ItemBarcode = ItemArr(0)("ItemCode")
                    ' Adds that row's number of tags. IncrementCount carries over between grid
                    ' rows, so tags for different items can share one report row.
                    For j = 1 To CInt(dgvNoOfTags.Rows(i).Cells("clmNoOfTags").Value)
                        If IncrementCount = 1 Then dr2 = ds.Tables("BarcodeTag").Rows.Add
                        If TolCol < 12 Then
                            dr2("ItemDesc" & IncrementCount) = ItemDesc
                            dr2("CoyName" & IncrementCount) = frmParent.CoyName
                        End If
                        dr2("ItemCode" & IncrementCount) = dgvNoOfTags.Rows(i).Cells("clmStockItem").Value
                        dr2("ItemPrice" & IncrementCount) = ItemPrice
                        dr2("BarcodeText" & IncrementCount) = ItemBarcode
                        If IncrementCount = TolCol Then IncrementCount = 1 Else IncrementCount = IncrementCount + 1
                    Next
                    ' Progress moves once per grid row, capped at Maximum, which holds the total
                    ' tag count.
                    ProgressBar1.Value = Math.Min(CInt(i), ProgressBar1.Maximum)
                Next
            End If
            ProgressBar1.Visible = False
            ' Closes and disposes the previous report before a new one is built, so repeated
            ' prints keep only one open report.
            If crpt IsNot Nothing Then CrystalReportViewer1.ReportSource = Nothing : crpt.Close() : crpt.Dispose()
            ' Each size maps to its own report class; the column count GetMaxColumn gave must
            ' match the slot fields that class reads.
            Select Case cmbPaperSize.SelectedItem
                Case "A4 2 Columns" : crpt = New BarcodeTagsCR
                Case "A4 3 Columns" : crpt = New BarcodeTagsCR2
                Case "A4 4 Columns" : crpt = New BarcodeTagsCR3
                Case "A4 5 Columns" : crpt = New BarcodeTagsCR4
                Case "A4 12 Columns Price Only" : crpt = New BarcodeTagsCR5
                Case "Zebra" : crpt = New BarcodeTagsCR6

            End Select
            crpt.SetDataSource(ds)
            CrystalReportViewer1.ReportSource = crpt
            CrystalReportViewer1.Refresh()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Leaves MaxColumn unchanged for any size not listed, such as "Zebra", so the caller's
    ''' starting value of 1 applies.
    ''' </summary>
    Private Sub GetMaxColumn(ByRef MaxColumn)
        If cmbPaperSize.SelectedItem = "A4 2 Columns" Then MaxColumn = 2
        If cmbPaperSize.SelectedItem = "A4 3 Columns" Then MaxColumn = 3
        If cmbPaperSize.SelectedItem = "A4 4 Columns" Then MaxColumn = 4
        If cmbPaperSize.SelectedItem = "A4 5 Columns" Then MaxColumn = 5
        If cmbPaperSize.SelectedItem = "A4 12 Columns Price Only" Then MaxColumn = 12
    End Sub
    ''' <summary>
    ''' Holds the report currently shown; btnPrint_Click replaces it and FormClosed releases it.
    ''' </summary>
    Dim crpt As Object
    Dim mytable As Table
    Dim mylogin As CrystalDecisions.Shared.TableLogOnInfo

    Private Sub cmbStockItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStockItem.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Choosing one item clears and locks the group filters and shows the tag count; choosing "All"
    ''' hides the count and unlocks them.
    ''' </summary>
    Private Sub cmbStockItem_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStockItem.SelectionChangeCommitted
        If cmbStockItem.SelectedValue = "" Then
            lblNoOfTags.Visible = False
            txtNoOfTags.Visible = False
            cmbItemGroup.Enabled = True
            cmbItemSubGroup.Enabled = True
        Else
            lblNoOfTags.Visible = True
            txtNoOfTags.Visible = True
            cmbItemGroup.SelectedValue = ""
            cmbItemSubGroup.SelectedValue = ""
            cmbItemGroup.Enabled = False
            cmbItemSubGroup.Enabled = False
        End If
    End Sub

    Private Sub cmbTagType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTagType.SelectedIndexChanged
        ' Any other type hides only the grid; the count box keeps whatever visibility it had.
        If cmbTagType.SelectedItem = "Laying" Then txtNoOfTags.Visible = True : dgvNoOfTags.Visible = True Else dgvNoOfTags.Visible = False
    End Sub

    Private Sub dgvNoOfTags_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvNoOfTags.CellContentClick

    End Sub

    Private Sub dgvNoOfTags_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvNoOfTags.DataError
        ' A combo value that is not in the list is added to an unbound column's Items, so the cell
        ' keeps it instead of raising an error; for a bound column the error is only passed over.
        If e.Exception.Message = "DataGridViewComboBoxCell value is not valid." Then
            Dim value1 As Object = Me.dgvNoOfTags.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If Not CType(Me.dgvNoOfTags.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Contains(value1) Then
                If CType(Me.dgvNoOfTags.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).DataSource Is Nothing Then CType(Me.dgvNoOfTags.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Add(value1)
                e.ThrowException = False
            End If
        Else
            ' Any other grid data error is reported to the user.
            MsgBox(e.Exception.Message, MsgBoxStyle.Information, "Data Input Error")
        End If
    End Sub

    ''' <summary>
    ''' Runs when the user leaves a grid row: a blank count becomes 0, and a non-numeric count
    ''' cancels the move so the row keeps focus with an error mark.
    ''' </summary>
    Private Sub dgvNoOfTags_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvNoOfTags.RowValidating
        Try
            dgvNoOfTags.EndEdit()
            If dgvNoOfTags.CurrentRow.Cells("clmNoOfTags").Value = Nothing Then dgvNoOfTags.CurrentRow.Cells("clmNoOfTags").Value = 0
            If Not IsNumeric(dgvNoOfTags.CurrentRow.Cells("clmNoOfTags").Value) Then
                MsgBox("No Of Tags must be Numeric", MsgBoxStyle.Information, Me.Text)
                Me.dgvNoOfTags.CurrentRow.Cells("clmNoOfTags").ErrorText = "No Of Tags must be Numeric"
                e.Cancel = True
                Exit Sub
            Else
                dgvNoOfTags.CurrentRow.Cells("clmNoOfTags").ErrorText = ""
            End If


            ' The returned total is not used here; the call renumbers the serial column after the
            ' edit.
            Dim TolNoOfTags As Object = 0
            CalculateItemTotal(TolNoOfTags)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sums the counts of all grid rows except the last and writes a 1-based serial number into
    ''' clmSN for each row it visits.
    ''' </summary>
    Private Sub CalculateItemTotal(ByRef TotalNoOfTags As Integer)
        TotalNoOfTags = 0
        For i = 0 To dgvNoOfTags.Rows.Count - 2

            dgvNoOfTags.Rows(i).Cells("clmSN").Value = i + 1
            TotalNoOfTags = TotalNoOfTags + CInt(dgvNoOfTags.Rows(i).Cells("clmNoOfTags").Value)
        Next
    End Sub



End Class
