Imports System
Imports Microsoft.VisualBasic
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports System.Drawing.Printing

Public Class frmStockBalancesGrid

    ''' <summary>
    ''' Form-level loop counters and a row holder shared by every method below; LoadGrid uses i for
    ''' items and j for locations, while the search handler swaps them, so neither counter keeps its
    ''' value across calls.
    ''' </summary>
    Dim dr As DataRow
    Dim i As Integer
    Dim j As Integer
    ''' <summary>
    ''' Mirrors the grid, with one row per stock item holding the already formatted text, so that
    ''' the search box can rebuild the grid without querying the database again.
    ''' </summary>
    Public PublicStockDT As DataTable
    ''' <summary>
    ''' Stock-location entries ordered by Description; a row's position i becomes the column name
    ''' "Location" &amp; i in both the grid and PublicStockDT, so every loop over it must see the
    ''' same row order.
    ''' </summary>
    Public LocDT As DataTable

    ''' <summary>
    ''' The order of steps matters: LocDT must be filled before either column builder runs, and both
    ''' the grid columns and PublicStockDT must exist before LoadGrid writes cells by name. Any
    ''' failure shows a message and skips the remaining steps.
    ''' </summary>
    Private Sub StockBalancesGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            MultiPurpose.FormDesign.formProperties(Me)

            Me.DoubleBuffered = True
            Dim Query As Object
            Query = " 01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
                    "and EntryType='Stock Locations' order by Description asc"
            Dim LocDS As DataSet = Nothing
            Dim LocDR As DataRow = Nothing
            DBCONN.LoadDataset(Query, LocDS, "", "M")
            ' The sort applies only to the default view; the loops below read LocDT.Rows, whose
            ' order comes from the query's own order by.
            LocDS.Tables(0).DefaultView.Sort = "Description"
            LocDT = LocDS.Tables(0)

            Me.dtpAsAt.Format = DateTimePickerFormat.Custom
            Me.dtpAsAt.CustomFormat = frmParent.Dateformat
            Me.dtpAsAt.Value = Format(Now, "dd/MMM/yyyy")

            CreateGridColumns()
            CreateGridTable()
            LoadGrid()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the in-memory copy of the grid layout. Every column except SN is a string because the
    ''' quantity cells hold composed text rather than numbers. The location columns are added
    ''' between the fixed columns and TotalQty, one per LocDT row.
    ''' </summary>
    Private Sub CreateGridTable()

        PublicStockDT = New DataTable
        Dim SN As New DataColumn("SN", Type.GetType("System.Int32"))
        Dim ItemCode As New DataColumn("ItemCode", Type.GetType("System.String"))
        Dim StockDesc As New DataColumn("StockDesc", Type.GetType("System.String"))
        Dim UnitPrice As New DataColumn("UnitPrice", Type.GetType("System.String"))
        Dim UnitCostPrice As New DataColumn("UnitCostPrice", Type.GetType("System.String"))
        Dim UPC As New DataColumn("UPC", Type.GetType("System.String"))
        Dim ItemSize As New DataColumn("ItemSize", Type.GetType("System.String"))
        PublicStockDT.Columns.Add(SN)
        PublicStockDT.Columns.Add(ItemCode)
        PublicStockDT.Columns.Add(StockDesc)
        PublicStockDT.Columns.Add(UnitPrice)
        PublicStockDT.Columns.Add(UnitCostPrice)
        PublicStockDT.Columns.Add(UPC)
        PublicStockDT.Columns.Add(ItemSize)
        For i = 0 To LocDT.Rows.Count - 1
            dr = LocDT.Rows(i)
            Dim L1 As New DataColumn("Location" & i, Type.GetType("System.String"))
            PublicStockDT.Columns.Add(L1)
        Next i
        Dim LTotal As New DataColumn("TotalQty", Type.GetType("System.String"))
        PublicStockDT.Columns.Add(LTotal)

    End Sub
    ''' <summary>
    ''' Column Name values are the keys that LoadGrid and the search handler use to address cells;
    ''' only the header text of each location column comes from its Description.
    ''' </summary>
    Private Sub CreateGridColumns()
        Dim ColIndex As Integer
        Dim SN As DataGridViewColumn = New DataGridViewTextBoxColumn
        SN.HeaderText = "SN"
        SN.Name = "SN"
        ColIndex = dgvStock.Columns.Add(SN)

        Dim ProdCode As DataGridViewColumn = New DataGridViewTextBoxColumn
        ProdCode.HeaderText = "Item Code"
        ProdCode.Name = "ItemCode"
        ColIndex = dgvStock.Columns.Add(ProdCode)

        Dim ItemDesc As DataGridViewColumn = New DataGridViewTextBoxColumn
        ItemDesc.HeaderText = "Description"
        ItemDesc.Name = "StockDesc"
        ColIndex = dgvStock.Columns.Add(ItemDesc)

        Dim SellPrice As DataGridViewColumn = New DataGridViewTextBoxColumn
        SellPrice.HeaderText = "Selling Price"
        SellPrice.Name = "UnitPrice"
        ColIndex = dgvStock.Columns.Add(SellPrice)

        Dim CostPrice As DataGridViewColumn = New DataGridViewTextBoxColumn
        CostPrice.HeaderText = "Cost Price"
        CostPrice.Name = "UnitCostPrice"
        ColIndex = dgvStock.Columns.Add(CostPrice)

        For i = 0 To LocDT.Rows.Count - 1
            dr = LocDT.Rows(i)
            Dim L1 As DataGridViewColumn = New DataGridViewTextBoxColumn
            L1.HeaderText = dr("Description")
            L1.Name = "Location" & i
            ColIndex = dgvStock.Columns.Add(L1)
        Next i

        Dim Total As DataGridViewColumn = New DataGridViewTextBoxColumn
        Total.HeaderText = "Total"
        Total.Name = "TotalQty"
        ColIndex = dgvStock.Columns.Add(Total)

    End Sub
    ''' <summary>
    ''' Loads items and transactions in one batch: Tables(0) holds the reportable stock items and
    ''' Tables(1) holds this year's transactions dated on or before the picker date. For each item,
    ''' it asks for the balance at every location and writes identical text to the grid row and to a
    ''' new PublicStockDT row.
    ''' </summary>
    Private Sub LoadGrid()
        Try
            Dim StockItemQuery As Object
            Dim DS As DataSet

            StockItemQuery = " 03select * from StockItems where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and UnitOfMeasure<>'' and RemoveFromReport='No' "
            ' The appended filter is followed directly by "order by", so it has to end in
            ' whitespace for the query to stay valid.
            If frmStockBalanceGridInput.StockItemQuery <> "" Then StockItemQuery &= " and " & frmStockBalanceGridInput.StockItemQuery
            StockItemQuery &= "order by StockDesc; " & _
            "03Select * from StockTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmParent.AcctYear & "' " & _
            "and TransDate<= " & AutoVoucherNo.ConvertDate(Format(dtpAsAt.Value, "yyyy/MM/dd")) & _
            " order by TransDate,StockTakeIndex"

            DS = Nothing
            DBCONN.LoadDataset(StockItemQuery, DS, "", "M")

            ' With no items, the grid and PublicStockDT stay empty, and the transaction table is
            ' never read.
            If DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Stock Items not found in the system", MsgBoxStyle.Information, Me.Text)
                Return
            End If

            Dim StockGenericList As List(Of StockGeneric)
            ' StockGenericList starts with no value and is handed, along with the transaction
            ' table, to CreateGenericLic; the same list is then passed to every balance lookup
            ' below.
            AutoVoucherNo.CreateGenericLic(StockGenericList, DS.Tables(1))

            Dim SDS As DataSet = New InventoryDataset
            Dim StockArr As DataRow() = Nothing
            Dim LocationArr As DataRow() = Nothing
            Dim dr2 As DataRow = Nothing
            Dim PublicStockDR As DataRow = Nothing
            Dim LocDR As DataRow = Nothing
            Dim StockUnits As Double = 0.0
            Dim StockCostPriceField As String = "UnitCostPrice"
            Dim StockAltCostPriceField As String = "AltUnitCostPrice"
            Dim AcctName As String = "Stock Balance"
            Dim Category As String = ""
            Dim SN As Integer = 1

            For i = 0 To DS.Tables(0).Rows.Count - 1
                dr2 = DS.Tables(0).Rows(i)
                ' Rows.Add returns the index of the new row, and that index is then used to
                ' address the row's cells.
                Dim ADR As Object = dgvStock.Rows.Add
                dgvStock.Rows(ADR).Cells("SN").Value = SN
                dgvStock.Rows(ADR).Cells("ItemCode").Value = dr2("ItemCode")
                dgvStock.Rows(ADR).Cells("StockDesc").Value = dr2("StockDesc")
                dgvStock.Rows(ADR).Cells("UnitPrice").Value = dr2("UnitPrice")
                dgvStock.Rows(ADR).Cells("UnitCostPrice").Value = dr2("UnitCostPrice")

                PublicStockDR = PublicStockDT.Rows.Add()
                PublicStockDR("SN") = SN
                PublicStockDR("ItemCode") = dr2("ItemCode")
                PublicStockDR("StockDesc") = dr2("StockDesc")
                PublicStockDR("UnitPrice") = dr2("UnitPrice")
                PublicStockDR("UnitCostPrice") = dr2("UnitCostPrice")

                Dim TQty As Double = 0
                For j = 0 To LocDT.Rows.Count - 1
                    LocDR = LocDT.Rows(j)
                    Dim QtyAtLoc As Object = 0.0
                    ' QtyAtLoc starts at zero and is passed to collect this item's balance at this
                    ' location as at the picker date, which is formatted month-first here.
                    AutoVoucherNo.GetStockBalanceMultiple(DS.Tables(1), _
                        Format(CDate(dtpAsAt.Text), "MM/dd/yyyy"), LocDR("EntryCode"), _
                        dr2("ItemCode"), QtyAtLoc, StockGenericList)

                    Dim QtyStr As String = ""

                    ' Without an alternate unit, the quantity is shown as is. Otherwise it is
                    ' split by BulkRetFactor: for 27 with a factor of 12, \ gives 2 in
                    ' UnitOfMeasure and Mod gives 3 in AltUnitOfMeasure. A factor of zero makes \
                    ' throw, which the outer Catch turns into a message and stops filling the
                    ' remaining items.
                    If dr2("AltUnitOfMeasure") = "" Then
                        QtyStr = QtyAtLoc & "  " & dr2("UnitOfMeasure")
                    Else
                        QtyStr = (QtyAtLoc \ dr2("BulkRetFactor")) & " " & dr2("UnitOfMeasure") & " , " & QtyAtLoc Mod dr2("BulkRetFactor") & " " & dr2("AltUnitOfMeasure")
                    End If

                    dgvStock.Rows(ADR).Cells("Location" & j).Value = QtyStr

                    PublicStockDR("Location" & j) = QtyStr

                    ' The raw quantities are summed across locations before formatting, so the
                    ' total is split into units in the same way as each location.
                    TQty += QtyAtLoc
                Next j
                ' A zero total is shown as blank, whereas a zero location balance still shows "0"
                ' with its unit.
                If TQty = 0 Then
                    dgvStock.Rows(ADR).Cells("TotalQty").Value = ""
                    PublicStockDR("TotalQty") = ""
                Else
                    Dim TotalQty As String = ""
                    If dr2("AltUnitOfMeasure") = "" Then
                        TotalQty = TQty & "  " & dr2("UnitOfMeasure")
                    Else
                        TotalQty = (TQty \ dr2("BulkRetFactor")) & " " & dr2("UnitOfMeasure") & " , " & TQty Mod dr2("BulkRetFactor") & " " & dr2("AltUnitOfMeasure")
                    End If
                    dgvStock.Rows(ADR).Cells("TotalQty").Value = TotalQty
                    PublicStockDR("TotalQty") = TotalQty
                End If
                ' SN follows the item order of the query and is stored in PublicStockDT, so
                ' filtered results keep their original numbers.
                SN += 1
            Next i

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Each keystroke clears the grid and refills it from the PublicStockDT rows whose StockDesc
    ''' contains the typed text; empty text gives '%%', which matches every row.
    ''' </summary>
    Private Sub txtSearchItem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchItem.TextChanged
        Try
            dgvStock.Rows.Clear()
            Dim PublicArr() As DataRow = Nothing
            PublicArr = PublicStockDT.Select("(StockDesc LIKE '%" & EscapeLikeText(txtSearchItem.Text) & "%')")
            ' An empty result has an upper bound of -1, so the loop does not run and the grid
            ' stays empty.
            For j = 0 To PublicArr.GetUpperBound(0)
                Dim ADR As Object = dgvStock.Rows.Add
                dgvStock.Rows(ADR).Cells("SN").Value = PublicArr(j)("SN")
                dgvStock.Rows(ADR).Cells("ItemCode").Value = PublicArr(j)("ItemCode")
                dgvStock.Rows(ADR).Cells("StockDesc").Value = PublicArr(j)("StockDesc")
                dgvStock.Rows(ADR).Cells("UnitPrice").Value = PublicArr(j)("UnitPrice")
                dgvStock.Rows(ADR).Cells("UnitCostPrice").Value = PublicArr(j)("UnitCostPrice")

                For i = 0 To LocDT.Rows.Count - 1
                    dr = LocDT.Rows(i)
                    dgvStock.Rows(ADR).Cells("Location" & i).Value = PublicArr(j)("Location" & i)
                Next i
                dgvStock.Rows(ADR).Cells("TotalQty").Value = PublicArr(j)("TotalQty")

            Next j

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

End Class
''' <summary>
''' Holds only text values, ItemQty included, for the list that LoadGrid passes to the AutoVoucherNo
''' routines.
''' </summary>
Public Class StockGeneric
    Public Property ItemCode As String
    Public Property TransSource As String
    Public Property StockLocations As String
    Public Property DebitCredit As String
    Public Property ItemQty As String
End Class
