' Builds a stock balance report in one of two modes, picked by ProgramSource ("Stock Valuation" or
' "Stock Statement"), so the caller must set that field before the form loads. On load it fills
' the filter combo boxes from one batched query and, in valuation mode, reads two inventory system
' parameters. btnDisplay_Click builds a filtered item query plus a transaction query and asks
' AutoVoucherNo.GetStockBalanceMultiple for each item's balance. It then writes one row per item
' into an InventoryDataset and binds a Crystal report chosen by mode and options. The current
' report in crpt is released on close and before each new report is built.
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Public Class frmStockBalances
    Dim mytable As CrystalDecisions.CrystalReports.Engine.Table
    Dim mylogin As CrystalDecisions.Shared.TableLogOnInfo
    ''' <summary>
    ''' Holds the report currently shown in CrystalReportViewer1, late-bound because it can be any
    ''' of four report classes.
    ''' </summary>
    Dim crpt
    ''' <summary>
    ''' ProgramSource is set by the caller; the other two are filled from SystemParameters in Load,
    ''' and stay Nothing if no matching parameter row exists.
    ''' </summary>
    Public ProgramSource, StockValuationCalculateUsing, StockValueMethod

    ''' <summary>
    ''' Turns Nothing or DBNull into an empty string and doubles single quotes so the value can sit
    ''' inside a quoted SQL or DataTable filter literal, e.g. Men's becomes Men''s.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return CStr(value).Replace("'", "''")
    End Function

    Private Sub frmStockBalances_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub

    Private Sub frmStockBalances_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If ProgramSource = "Stock Valuation" Then Text = "Stock Valuation Report"
            If ProgramSource = "Stock Statement" Then
                Text = "Stock Statement Report"
                lblFormat.Visible = True
                cmbFormat.Visible = True
                cmbFormat.SelectedItem = "Format 1"
            End If
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True

            Dim qrystring

            Dim dt As DataSet = Nothing
            Dim dr As DataRow
            ' Four queries are batched with semicolons, and the code below reads the results as
            ' tables 0 to 3 in this order, so reordering them shifts every table index used later.
            qrystring = " 03select ItemCode,StockDesc from StockItems " _
                        & "where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " _
                        & "order by StockDesc asc; " _
                        & "01select * from Entries " _
                        & "where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " _
                        & "and EntryType='Item Group' order by Description asc; " _
                        & "01select * from Entries " _
                        & "where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " _
                        & "and EntryType='Item SubGroup' order by Description asc; " _
                        & "01select * from Entries " _
                        & "where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " _
                        & "and EntryType='Stock Locations' order by Description asc"
            DBCONN.LoadDataset(qrystring, dt, "", "M")

            dr = Nothing
            ' Each added row gets an empty code, which is the "no filter" value that
            ' btnDisplay_Click tests with <> "".
            dr = dt.Tables(0).Rows.Add()
            dr("ItemCode") = ""
            dr("StockDesc") = " All Stock Items"

            dr = dt.Tables(1).Rows.Add()
            dr("EntryCode") = ""
            dr("Description") = " All Item Groups"

            dr = dt.Tables(2).Rows.Add()
            dr("EntryCode") = ""
            dr("Description") = " All Item Sub Groups"

            ' The leading space in the "All" captions makes those rows sort ahead of real names in
            ' the bound views.
            dt.Tables(0).DefaultView.Sort = "StockDesc"
            dt.Tables(1).DefaultView.Sort = "Description"
            dt.Tables(2).DefaultView.Sort = "Description"

            cmbStockItem.DataSource = dt.Tables(0)
            cmbStockItem.DisplayMember = "StockDesc"
            cmbStockItem.ValueMember = "ItemCode"

            cmbItemGroup.DataSource = dt.Tables(1)
            cmbItemGroup.DisplayMember = "Description"
            cmbItemGroup.ValueMember = "EntryCode"

            cmbItemSubGroup.DataSource = dt.Tables(2)
            cmbItemSubGroup.DisplayMember = "Description"
            cmbItemSubGroup.ValueMember = "EntryCode"

            ' Locations get no "All" row and no preselection, because a report is only built for
            ' one chosen location.
            cmbLocation.DataSource = dt.Tables(3)
            cmbLocation.DisplayMember = "Description"
            cmbLocation.ValueMember = "EntryCode"

            cmbStockItem.SelectedValue = ""
            cmbItemGroup.SelectedValue = ""
            cmbItemSubGroup.SelectedValue = ""

            dtpAsAt.Format = DateTimePickerFormat.Custom
            dtpAsAt.CustomFormat = frmParent.Dateformat
            ' Sets the as-at date to today, with the time part dropped by going through a
            ' date-only string.
            dtpAsAt.Value = Format$(Now, "dd/MMM/yyyy")

            chkGroupDisplay.Visible = False

            ' Valuation mode reads whether stock is valued at cost or selling price; any value
            ' other than "Selling Price" leaves cost price in use.
            If ProgramSource = "Stock Valuation" Then
                frmParent.DBIndex = 1
                DBCONN.Cx()
                frmParent.Conn.Open()
                DBCONN.DBSelect("select * from SystemParameters where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " _
                                & "and ModuleName='Inventory' and (FieldName='StockValuationCalculateUsing' " _
                                & "or FieldName='StockValueMethod')")
                Do While frmParent.display.Read = True
                    If frmParent.display("FieldName") = "StockValuationCalculateUsing" Then StockValuationCalculateUsing = frmParent.display("ParamValue")
                    If frmParent.display("FieldName") = "StockValueMethod" Then StockValueMethod = frmParent.display("ParamValue")
                Loop
                frmParent.Conn.Close()

                ' The group display option exists only in valuation mode, where it switches the
                ' report to StockReportCR2.
                chkGroupDisplay.Visible = True


            End If

        Catch ex As Exception
            ' Any load failure is only shown as a message, so the form can stay open with some
            ' combo boxes unfilled.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        Try
            ' An empty location value blocks the report; this also catches the case where nothing
            ' is selected yet.
            If cmbLocation.SelectedValue = "" Then
                MsgBox("Stock Locations must be selected", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                Exit Sub
            End If
            Dim asatcriteria, qrystring

            ' asatcriteria becomes the OtherInfo header text; the statement form shows dd/MM/yyyy
            ' and the valuation form dd/MMM/yyyy.
            asatcriteria = "Stock balances as at-> " & Format$(dtpAsAt.Value, "dd/MM/yyyy") & " For Stock Location=>" & cmbLocation.SelectedValue
            If ProgramSource = "Stock Valuation" Then asatcriteria = "Stock Valuation as at-> " & Format$(dtpAsAt.Value, "dd/MMM/yyyy") & " For Stock Location=>" & cmbLocation.SelectedValue

            ' Each filter below is appended only when its combo value is non-empty, e.g. group G1
            ' alone gives "... RemoveFromReport='No' and ItemGroup='G1' order by StockDesc".
            qrystring = " 03select * from StockItems where CompanyCode='" & SqlText(frmParent.CoyCode) & "' and UnitOfMeasure<>'' " _
                        & "and RemoveFromReport='No'"
            ' An unselected item type yields Nothing, which VB compares equal to an empty string,
            ' so no filter is added.
            If cmbItemType.SelectedItem <> "" Then
                qrystring = qrystring & " and ItemType='" & SqlText(cmbItemType.SelectedItem) & "'"
                asatcriteria = asatcriteria & ", Item Type->  " & cmbItemType.SelectedItem
            End If
            If cmbStockItem.SelectedValue <> "" Then
                qrystring = qrystring & " and ItemCode='" & SqlText(cmbStockItem.SelectedValue) & "'"
                asatcriteria = asatcriteria & ", Stock Item->  " & cmbStockItem.Text
            End If
            If cmbItemGroup.SelectedValue <> "" Then
                qrystring = qrystring & " and ItemGroup='" & SqlText(cmbItemGroup.SelectedValue) & "'"
                asatcriteria = asatcriteria & ", Item Group->  " & cmbItemGroup.Text
            End If
            If cmbItemSubGroup.SelectedValue <> "" Then
                qrystring = qrystring & " and ItemSubGroup='" & SqlText(cmbItemSubGroup.SelectedValue) & "'"
                asatcriteria = asatcriteria & ", Item Subgroup->  " & cmbItemSubGroup.Text
            End If
            ' The second query, returned as table 1, holds every transaction for the company and
            ' accounting year up to the as-at date, across all items and locations, in date and
            ' StockTakeIndex order.
            qrystring = qrystring & " order by StockDesc; " _
                        & "03Select * from StockTransactions " _
                        & "where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " _
                        & "and AcctYear='" & SqlText(frmParent.AcctYear) & "' " _
                        & "and TransDate<= " & AutoVoucherNo.ConvertDate(Format(dtpAsAt.Value, "yyyy/MM/dd")) _
                        & " order by TransDate,StockTakeIndex"
            Dim debitDr() As DataRow, creditDr() As DataRow
            Dim dt As DataSet = Nothing
            Dim dr, ndr As DataRow
            DBCONN.LoadDataset(qrystring, dt, "", "M")
            ' Only the item list is checked; items with no transactions still get a row.
            If dt.Tables(0).Rows.Count = 0 Then
                MsgBox("No record found for parameters selected", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            Dim slreportdata As List(Of StockGeneric)
            ' slreportdata is built once from the transaction table and passed to every per-item
            ' balance call.
            AutoVoucherNo.CreateGenericLic(slreportdata, dt.Tables(1))

            Dim ds1 As New InventoryDataset
            'Loop round 
            ProgressBar1.Visible = True
            ' The bar's value runs from 0 to the row count minus one.
            ProgressBar1.Maximum = dt.Tables(0).Rows.Count
            Dim indx As Integer
            debitDr = Nothing
            creditDr = Nothing
            dr = Nothing
            ndr = Nothing
            Dim ReportTotalValue = 0.0
            ' Column names for the main-unit and alternate-unit prices; they switch to the selling
            ' price columns once the valuation parameter asks for it, and are never reset.
            Dim itemslevelvalue = "UnitCostPrice"
            Dim altitemslevelvalue = "AltUnitCostPrice"
            For indx = 0 To dt.Tables(0).Rows.Count - 1
                dr = dt.Tables(0).Rows(indx)
                Dim qtybal As Object
                qtybal = 0
                Dim arraysize As Integer = dt.Tables(1).Rows.Count
                ' qtybal starts at 0 and is read after this call as the item's balance at the
                ' chosen location on the as-at date, counted in alternate units when the item has
                ' them.
                AutoVoucherNo.GetStockBalanceMultiple(dt.Tables(1), Format$(dtpAsAt.Value, "yyyy/MM/dd"), cmbLocation.SelectedValue, dr("ItemCode"), qtybal, slreportdata)
                Dim stockstring = ""
                ' With an alternate unit, the balance is split by integer division, e.g. 27 with
                ' BulkRetFactor 12 gives "2 <UnitOfMeasure> , 3 <AltUnitOfMeasure>"; a factor of 0
                ' raises a divide-by-zero, caught below.
                If dr("AltUnitOfMeasure") = "" Then
                    stockstring = qtybal & "  " & dr("UnitOfMeasure")
                Else
                    stockstring = qtybal \ dr("BulkRetFactor") & " " & dr("UnitOfMeasure") & " , " _
                                    & qtybal Mod dr("BulkRetFactor") & " " & dr("AltUnitOfMeasure")
                End If
                ndr = ds1.Tables("StockReport").Rows.Add()
                ndr("ItemCode") = dr("ItemCode")
                ndr("StockDesc") = dr("StockDesc")
                ndr("UPC") = dr("UPC")
                ndr("ItemType") = dr("ItemType")
                ndr("CostPrice") = dr("UnitCostPrice")
                ndr("SellingPrice") = dr("UnitPrice")
                ndr("ItemGroup") = dr("ItemGroup")
                ndr("StockBalance") = stockstring

                If ProgramSource = "Stock Valuation" Then
                    Dim valuation = ""
                    Dim mainunits = 0, alternateunits = 0

                    If dr("AltUnitOfMeasure") = "" Then
                        mainunits = qtybal
                    Else
                        mainunits = qtybal \ dr("BulkRetFactor")
                        alternateunits = qtybal Mod dr("BulkRetFactor")
                    End If
                    If StockValuationCalculateUsing = "Selling Price" Then
                        itemslevelvalue = "UnitPrice"
                        altitemslevelvalue = "AltUnitPrice"
                    End If
                    ndr("UnitPrice") = dr(itemslevelvalue) & " Per " & dr("UnitOfMeasure")
                    ' Whole main units are priced at the main price and the remainder at the
                    ' alternate price, e.g. 2 at 60 plus 3 at 5 gives "135.00". The total sums
                    ' these two-decimal figures.
                    valuation = Format(mainunits * dr(itemslevelvalue) + alternateunits * dr(altitemslevelvalue), "Standard")
                    ReportTotalValue = ReportTotalValue + CDbl(valuation)
                    ndr("LevelValue") = valuation
                    ndr("GroupBalance") = qtybal
                    ndr("GroupValue") = valuation
                End If


                ' Statement mode takes the opening balance from the first matching Opening Balance
                ' transaction (not a sum), and sums debits as purchases and credits as sales,
                ' excluding opening balances.
                If ProgramSource = "Stock Statement" Then
                    Dim temqty As Object = Nothing, temqty2 As Object = Nothing
                    Dim openbal = 0, purchasesqty = 0, salesqty = 0
                    debitDr = dt.Tables(1).Select("ItemCode='" & SqlText(dr("ItemCode")) & "' " _
                                                    & "and StockLocations='" & cmbLocation.SelectedValue _
                                                    & "' and TransSource='Opening Balance'")
                    If debitDr.GetUpperBound(0) >= 0 Then
                        openbal = debitDr(0)("ItemQty")
                    End If
                    temqty = dt.Tables(1).Compute("SUM(ItemQty)", "DebitCredit='D' and StockLocations='" & cmbLocation.SelectedValue _
                                                  & "' and ItemCode='" & SqlText(dr("ItemCode")) & "' " _
                                                    & "and TransSource<>'Opening Balance' and TransDate<='" & Format(dtpAsAt.Value, "yyyy/MM/dd") & "'")
                    temqty2 = dt.Tables(1).Compute("SUM(ItemQty)", "DebitCredit='C' and StockLocations='" & cmbLocation.SelectedValue _
                                                   & "' and ItemCode='" & SqlText(dr("ItemCode")) & "' " _
                                                   & "and TransSource<>'Opening Balance' and TransDate<='" & Format(dtpAsAt.Value, "yyyy/MM/dd") & "'")
                    ' Compute returns DBNull when no transaction matches, so the quantities then
                    ' stay 0.
                    If Not IsDBNull(temqty) Then
                        purchasesqty = CDbl(temqty)
                    End If
                    If Not IsDBNull(temqty2) Then
                        salesqty = CDbl(temqty2)
                    End If
                    ndr("OpeningStockBalance") = openbal
                    ndr("Purchases") = purchasesqty
                    ndr("Sales") = salesqty
                    ' Whole main units only; the remainder in alternate units is not shown in this
                    ' column.
                    ndr("UnitStockBalance") = qtybal \ dr("BulkRetFactor")
                End If

                ProgressBar1.Value = indx
            Next
            ProgressBar1.Visible = False
            ' The CompanyName table carries a single header row; valuation mode replaces the
            ' heading and adds the formatted grand total.
            ndr = ds1.Tables("CompanyName").Rows.Add()
            ndr("CoyName") = frmParent.CoyName
            ndr("ReportHeading") = "List Of Stock Balances"
            If ProgramSource = "Stock Valuation" Then
                ndr("LevelLabel") = "Stock Value"
                ndr("ReportHeading") = "Stock Valuation Report"
                ndr("TotalValueLabel") = "Total Stock Value--->> " & Format(ReportTotalValue, "Standard")
            End If
            ndr("OtherInfo") = asatcriteria

            ' Releases the previous report before a new one replaces crpt, so repeated displays do
            ' not keep old reports alive.
            ReleaseReport(CrystalReportViewer1, crpt)
            If ProgramSource = "Stock Statement" Then
                If cmbFormat.SelectedItem = "Format 1" Then
                    crpt = New StockStatementCR()
                Else
                    crpt = New StockStatementCR2()
                End If

            Else
                If chkGroupDisplay.Checked = True Then
                    crpt = New StockReportCR2
                Else : crpt = New StockReportCR()
                End If

            End If

            ' The report is bound to the whole InventoryDataset, both the StockReport rows and the
            ' CompanyName header row.
            crpt.SetDataSource(ds1)
            CrystalReportViewer1.ReportSource = crpt
            CrystalReportViewer1.Refresh()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
End Class
