' Builds and shows a sales report for the chosen date range and filters. The Display click checks
' the filter ranges and assembles one multi-statement query, whose result tables are then read by
' position. It turns those rows into tables of a new ARPDataset according to ReportSource and the
' selected format. Along the way it tallies totals per payment mode in a local table and fills the
' shared SaleAnalysisDt summary, which the "Dynamic With Details" layout also prints. It then
' picks a Crystal report class, binds it to the filled dataset and hands it to the viewer, closing
' the previously shown report when it is replaced.
Partial Public Class frmSalesReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every early exit shows a message and leaves the viewer on whatever report it already had.
    ''' Any exception thrown while querying or building rows is caught at the end and shown as a
    ''' message box, so nothing propagates to the caller.
    ''' </summary>
    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        Try
            ' The date check runs before any SQL is built, so an inverted range never reaches the
            ' database. Equal start and end dates pass and give a single-day report, because both
            ' bounds below are inclusive (>= and <=).
            If dtpStartDate.Value > dtpEndDate.Value Then
                MsgBox("Start Date cannot be greater than the End Date", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                Exit Sub
            End If
            ' Var collects the readable filter description printed on the report. sqlstr filters
            ' header rows (SerialNo=0), Vard filters line rows (SerialNo<>0), AltSQL lists
            ' distinct grouping values, and Vare names the column AltSQL groups by.
            Dim Var, Vare, Vard, sqlstr, AltSQL As Object
            Var = "Sales Report using dates between-> " & Format$(dtpStartDate.Value, "dd/MMM/yyyy") & " and " & Format$(dtpEndDate.Value, "dd/MMM/yyyy")
            ' The header query carries the company, accounting year and inclusive date bounds. The
            ' line and distinct queries repeat exactly the same bounds, so headers, lines and the
            ' grouping list cover the same period. The filters added below go to some of the three
            ' queries and not others.
            sqlstr = " 03select * from SalesTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                    "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 " & _
                    "and TransDate>= " & AutoVoucherNo.ConvertDate(Format$(dtpStartDate.Value, "yyyy/MM/dd")) & " and TransDate<= " & _
                    AutoVoucherNo.ConvertDate(Format$(dtpEndDate.Value, "yyyy/MM/dd")) & ""

            ' The line query differs from the header query only in SerialNo<>0. The item and
            ' location ranges below narrow these lines but not the headers.
            Vard = " 03select * from SalesTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                    "and AcctYear='" & frmParent.AcctYear & "' and SerialNo<>0 " & _
                    "and TransDate>= " & AutoVoucherNo.ConvertDate(Format$(dtpStartDate.Value, "yyyy/MM/dd")) & " and TransDate<= " & _
                    AutoVoucherNo.ConvertDate(Format$(dtpEndDate.Value, "yyyy/MM/dd")) & ""

            ' StockItem is the default grouping column, and only "Sales Summary By Dates" switches
            ' it to TransDate, which makes table 8 one row per sale date instead of one per item.
            ' The "Products Only" test compares ReportSource, not the format combo, and sets the
            ' same value as the default.
            Vare = "StockItem"
            If ReportSource = "Sales Summary By Dates" Then Vare = "TransDate"
            If ReportSource = "Products Only" Then Vare = "StockItem"

            ' The distinct list is drawn from line rows (SerialNo<>0), so an item or date appears
            ' only if it has at least one sale line in range. Its ORDER BY is appended just before
            ' the batch is joined, after every filter clause has been added.
            AltSQL = " 03select distinct(" & Vare & ") from SalesTransactions where CompanyCode='" & _
                        frmParent.CoyCode & "' " & _
                       "and AcctYear='" & frmParent.AcctYear & "' and SerialNo<>0 " & _
                       "and TransDate>= " & AutoVoucherNo.ConvertDate(Format$(dtpStartDate.Value, "yyyy/MM/dd")) & " and TransDate<= " & _
                       AutoVoucherNo.ConvertDate(Format$(dtpEndDate.Value, "yyyy/MM/dd")) & ""

            ' The payment-mode filter narrows only the header query. Lines of other vouchers stay
            ' in the line table, but the Sales Report loop reaches lines only through a selected
            ' header, so they are ignored there.
            If cmbPaymentMode.SelectedValue <> "" Then
                sqlstr = sqlstr & " and PaymentMode='" & SqlText(cmbPaymentMode.SelectedValue) & "'"
                Var = Var & ", Payment Mode->  " & cmbPaymentMode.SelectedValue

            End If

            ' The range is checked and applied only when a start item is chosen; the end combo's
            ' value is then used as the upper bound as it stands. Both bounds are inclusive and
            ' narrow the line query and the distinct list. A header whose lines all fall outside
            ' the range finds no lines later and is skipped.
            If CmbStartStockItem.SelectedValue <> "" Then
                If CmbStartStockItem.SelectedValue > CmbEndStockItem.SelectedValue Then
                    MsgBox("Start Stock Item Code cannot be greater than the End Stock Item Code", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                    Exit Sub
                End If
                ' Each bound goes through SqlText, so an item code containing a quote is doubled
                ' rather than ending the SQL string literal.
                Vard = Vard & " and StockItem>='" & SqlText(CmbStartStockItem.SelectedValue) & "' " & _
                          "and StockItem<='" & SqlText(CmbEndStockItem.SelectedValue) & "'"
                AltSQL = AltSQL & " and StockItem>='" & SqlText(CmbStartStockItem.SelectedValue) & "' " & _
                          "and StockItem<='" & SqlText(CmbEndStockItem.SelectedValue) & "'"
                Var = Var & ", StockItem between->  " & CmbStartStockItem.Text & " and " & CmbEndStockItem.Text

            End If


            ' Sales locations follow the same rule as stock items. The inclusive range narrows
            ' lines and the distinct list, and Var shows the combo texts rather than the codes.
            If cmbStartLocation.SelectedValue <> "" Then
                If cmbStartLocation.SelectedValue > cmbEndLocation.SelectedValue Then
                    MsgBox("Start Sale Location Code cannot be greater than the End Sale Location Code", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                    Exit Sub
                End If
                Vard = Vard & " and SalesLocations>='" & SqlText(cmbStartLocation.SelectedValue) & "' " & _
                          "and SalesLocations<='" & SqlText(cmbEndLocation.SelectedValue) & "'"
                AltSQL = AltSQL & " and SalesLocations>='" & SqlText(cmbStartLocation.SelectedValue) & "' " & _
                        "and SalesLocations<='" & SqlText(cmbEndLocation.SelectedValue) & "'"
                Var = Var & ", Sales Locations between->  " & cmbStartLocation.Text & " and " & cmbEndLocation.Text

            End If

            ' Summary and Analysis filter on one cashier, and that filter goes into all three
            ' queries so header totals and line totals agree. Every other report source uses a
            ' salesman range that narrows only the headers.
            If ReportSource = "Sales Summary" Or ReportSource = "Sales Analysis" Then
                If cmbCashier.SelectedValue <> "" Then
                    sqlstr = sqlstr & " and SalesMan='" & SqlText(cmbCashier.SelectedValue) & "'"
                    Vard = Vard & " and SalesMan='" & SqlText(cmbCashier.SelectedValue) & "'"
                    AltSQL = AltSQL & " and SalesMan='" & SqlText(cmbCashier.SelectedValue) & "'"
                    Var = Var & ", Cashier->  " & cmbCashier.SelectedValue

                End If

            Else
                If cmbStartSaleMan.SelectedValue <> "" Then
                    ' The salesman order check runs only when a start salesman is chosen; an empty
                    ' start means no salesman filter at all.
                    If cmbStartSaleMan.SelectedValue > cmbEndSaleMan.SelectedValue Then
                        MsgBox("Start Sales Man Code cannot be greater than the End Sales Man Code", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                        Exit Sub
                    End If
                    sqlstr = sqlstr & " and SalesMan>='" & SqlText(cmbStartSaleMan.SelectedValue) & "' " & _
                              "and SalesMan<='" & SqlText(cmbEndSaleMan.SelectedValue) & "'"

                    Var = Var & ", Sales Man between->  " & cmbStartSaleMan.SelectedValue & " and " & cmbEndSaleMan.SelectedValue

                End If

            End If
            ' The service-man range applies to the header query for every report source, inclusive
            ' at both ends.
            If cmbStartServiceMan.SelectedValue <> "" Then
                If cmbStartServiceMan.SelectedValue > cmbEndServiceMan.SelectedValue Then
                    MsgBox("Start Sales Service Man Code cannot be greater than the End Sales Service Man Code", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                    Exit Sub
                End If
                sqlstr = sqlstr & " and SalesServiceMan>='" & SqlText(cmbStartServiceMan.SelectedValue) & "' " & _
                          "and SalesServiceMan<='" & SqlText(cmbEndServiceMan.SelectedValue) & "'"
                Var = Var & ", Sales Service Man between->  " & cmbStartServiceMan.SelectedValue & " and " & cmbEndServiceMan.SelectedValue

            End If
            ' "Both" adds no customer-type filter. "Regular" customers are matched by codes typed
            ' into text boxes, with quotes doubled inline. Other types use the customer combos.
            If cmbCustomerType.SelectedItem <> "Both" Then
                sqlstr = sqlstr & " and CustomerType='" & SqlText(cmbCustomerType.SelectedItem) & "'"
                Var = Var & " with Customer Type->  " & cmbCustomerType.SelectedItem
                If cmbCustomerType.SelectedItem = "Regular" Then
                    ' For Regular the order check runs even when both boxes are empty, which
                    ' passes because equal strings are not greater. The range clause is added only
                    ' when the start box has text.
                    If txtStartCustomer.Text > txtEndCustomer.Text Then
                        MsgBox("Start Customer cannot be greater than the End Customer", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                        Exit Sub
                    End If
                    If txtStartCustomer.Text <> "" Then
                        sqlstr = sqlstr & " and CustomerCode>='" & Replace(txtStartCustomer.Text, "'", "''") & "' and CustomerCode<='" _
                            & Replace(txtEndCustomer.Text, "'", "''") & "'"
                        Var = Var & ", Customer between->  " & txtStartCustomer.Text & " and " & txtEndCustomer.Text
                    End If
                Else
                    If cmbStartCustomer.SelectedValue <> "" Then
                        If cmbStartCustomer.SelectedValue > cmbEndCustomer.SelectedValue Then
                            MsgBox("Start Customer Code cannot be greater than the End Customer Code", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                            Exit Sub
                        End If
                        sqlstr = sqlstr & " and CustomerCode>='" & SqlText(cmbStartCustomer.SelectedValue) & "' " & _
                                  "and CustomerCode<='" & SqlText(cmbEndCustomer.SelectedValue) & "'"
                        Var = Var & ", Customer between->  " & cmbStartCustomer.SelectedValue & " and " & cmbEndCustomer.SelectedValue

                    End If

                End If

            End If
            ' An empty transaction source adds nothing. A chosen source filters headers and lines
            ' but not the distinct list, so table 8 can still hold items or dates that occur only
            ' under other sources.
            If cmbTransSource.SelectedItem <> "" Then
                sqlstr = sqlstr & " and TransSource='" & SqlText(cmbTransSource.SelectedItem) & "'"
                Vard = Vard & " and TransSource='" & SqlText(cmbTransSource.SelectedItem) & "'"
                Var = Var & ", Trans Source-> " & cmbTransSource.SelectedItem
            End If


            ' "By Customer - Products View" is handed to DisplayCustomerByProductsView with the
            ' filtered header query, the filtered line query and the description, and nothing
            ' below runs for it. Those two queries therefore reach it without the ORDER BY clauses
            ' or the lookup statements added later.
            If cmbFormat.SelectedItem = "By Customer - Products View" Then
                Call DisplayCustomerByProductsView(sqlstr, Vard, Var)
                Exit Sub
            End If
            ' The ORDER BY uses the same column the distinct list selects, so table 8 comes back
            ' sorted by item code or by date.
            AltSQL = AltSQL & " order by " & Vare

            ' The statements are joined with semicolons, and the code below reads the results by
            ' position. Table 0 holds headers by date, 1 lines by SerialNo, 2 stock items, 3
            ' customers, 4 entries, 5 receipts, 6 sales returns, 7 exclusions, 8 the distinct list
            ' and 9 expenses. Adding or reordering a statement shifts every index used later.
            ' Receipts, returns and exclusions are filtered by company and date only.
            sqlstr = sqlstr & " order by TransDate;" & Vard & " order by SerialNo; " & _
                "03select ItemCode,StockDesc,UnitOfMeasure,AltUnitOfMeasure,ItemGroup,ItemSubGroup,ItemBrand from StockItems where CompanyCode='" & frmParent.CoyCode & "'; " & _
                "03select CustomerNo,Surname,FirstName,OtherName from Customers where CompanyCode='" & frmParent.CoyCode & "'; " & _
                "01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and (EntryType='Currency' or EntryType='Stock Locations' or EntryType='Sales Man' or EntryType='Sales Man' " & _
                "or EntryType='Item Group' or EntryType='Item SubGroup'); " & _
                "03select * from Receipts where CompanyCode='" & frmParent.CoyCode & "' and SerialNo=0 " & _
                "and TransDate>= " & AutoVoucherNo.ConvertDate(Format$(dtpStartDate.Value, "yyyy/MM/dd")) & " " & _
                "and TransDate<= " & AutoVoucherNo.ConvertDate(Format$(dtpEndDate.Value, "yyyy/MM/dd")) & "; " & _
                "03select * from SalesReturns where CompanyCode='" & frmParent.CoyCode & "' and SerialNo=0 " & _
                "and TransDate>= " & AutoVoucherNo.ConvertDate(Format$(dtpStartDate.Value, "yyyy/MM/dd")) & " " & _
                "and TransDate<= " & AutoVoucherNo.ConvertDate(Format$(dtpEndDate.Value, "yyyy/MM/dd")) & "; " & _
                "03select * from SalesExclude where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and TransDate>= " & AutoVoucherNo.ConvertDate(Format$(dtpStartDate.Value, "yyyy/MM/dd")) & " " & _
                "and TransDate<= " & AutoVoucherNo.ConvertDate(Format$(dtpEndDate.Value, "yyyy/MM/dd")) & ""

            ' The distinct list is appended as table 8 and the expenses query as table 9. Expenses
            ' are filtered by accounting year as well as by date.
            sqlstr = sqlstr & ";" & AltSQL & "; " & _
                                 "03select * from ExpensesManager where CompanyCode='" & frmParent.CoyCode & "' and AcctYear='" & frmParent.AcctYear & "' " & _
                                 "and TransDate>= " & AutoVoucherNo.ConvertDate(Format$(dtpStartDate.Value, "yyyy/MM/dd")) & " " & _
                                 "and TransDate<= " & AutoVoucherNo.ConvertDate(Format$(dtpEndDate.Value, "yyyy/MM/dd")) & ""

            Dim LoadDS As DataSet
            LoadDS = Nothing
            Call LoadDataset(sqlstr, LoadDS, "", "M")
            ds = LoadDS
            ' Only the header table decides "no record". When it is empty, no report rows are
            ' built and the viewer keeps its previous report.
            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("No record found for parameters selected " & frmParent.AcctYear, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                Exit Sub
            End If

            ' A new ARPDataset is created on each click, and SaleAnalysisDt is cleared, so rows
            ' from an earlier display do not pile up in the new report.
            ds2 = New ARPDataset

            ProgressBar1.Visible = True
            SaleAnalysisDt.Rows.Clear()

            ' The analysis link stays hidden until the Sales Report loop processes at least one
            ' header that has lines.
            LinkAnalysis.Visible = False
            'create POS Payment types
            Dim PaymentModeDt As DataTable
            ' The payment-mode table is seeded with every code from frmParent.POSPaymentModeDS
            ' that has no "/", each with a zero total and positions counted from 1. For example,
            ' codes Cash, Card and Cash/Card give Cash at position 1 and Card at position 2.
            ' Combined codes are skipped here, and their parts are matched by name later.
            PaymentModeDt = New DataTable
            Dim UnitColumn, AmtColumn, PayPos As DataColumn
            Dim drow As DataRow
            UnitColumn = New DataColumn("PaymentMode", Type.GetType("System.String"))
            AmtColumn = New DataColumn("TotalAmount", Type.GetType("System.Double"))
            PayPos = New DataColumn("PaymodePos", Type.GetType("System.Int32"))
            PaymentModeDt.Columns.Add(UnitColumn)
            PaymentModeDt.Columns.Add(AmtColumn)
            PaymentModeDt.Columns.Add(PayPos)
            ' PayPosNo advances only when a row is added, so the positions stay consecutive even
            ' when combined codes sit between single ones.
            Dim PayPosNo As Object = 1
            drow = Nothing
            For i = 0 To frmParent.POSPaymentModeDS.Tables(0).Rows.Count - 1
                dr3 = frmParent.POSPaymentModeDS.Tables(0).Rows(i)
                If dr3("EntryCode").ToString.Contains("/") = True Then
                Else
                    drow = PaymentModeDt.Rows.Add()
                    drow("PaymentMode") = dr3("EntryCode")
                    drow("TotalAmount") = 0.0
                    drow("PaymodePos") = PayPosNo
                    PayPosNo = PayPosNo + 1
                End If

            Next

            ' The totals are Objects started at 0.0, so additions stay Double. TransAmt and
            ' TotalSales each add every detailed line total. TotalAmount takes the lines of
            ' "Sales" headers and TotalCredit the lines of all other sources. Only the
            ' detailed-line branch of the Sales Report loop feeds them.
            Dim TransAmt, TotalAmount, TotalCredit, TotalReceipt, TotalExpenses, TotalProfit, TotalSales As Object
            TransAmt = 0.0
            TotalAmount = 0.0
            TotalCredit = 0.0
            TotalReceipt = 0.0
            TotalExpenses = 0.0
            TotalProfit = 0.0
            TotalSales = 0.0

            If ReportSource = "Sales Report" Then

                ' Products Only builds one row per distinct stock item from table 8. It sums
                ' quantity and amount over the matching line rows and numbers the rows from 1.
                If cmbFormat.SelectedItem = "Products Only" Then
                    Dim Ph() As DataRow
                    Ph = Nothing

                    Dim RowNo As Object = 1
                    For j = 0 To ds.Tables(8).Rows.Count - 1
                        dr = ds.Tables(8).Rows(j)
                        Dim SumObject, FundSumObject, TransAmount, TransFund As Object
                        SumObject = Nothing
                        FundSumObject = Nothing
                        TransAmount = 0.0
                        TransFund = 0.0
                        ' Compute returns DBNull when no line matches the filter. The IsDBNull
                        ' checks keep the zero defaults in that case.
                        SumObject = ds.Tables(1).Compute("SUM(ItemQty)", "StockItem='" & dr("StockItem") & "'")
                        If Not IsDBNull(SumObject) Then
                            TransAmount = CDbl(SumObject)
                        End If

                        FundSumObject = ds.Tables(1).Compute("SUM(ItemAmount)", "StockItem='" & dr("StockItem") & "'")
                        If Not IsDBNull(FundSumObject) Then
                            ' CInt rounds the summed amount to a whole number, so 1234.6 is stored
                            ' as 1235.
                            TransFund = CInt(FundSumObject)
                        End If
                        Dim StockCode As Object
                        StockCode = dr("StockItem")
                        Dim UOM As Object
                        UOM = ""
                        ' When the item code has a catalogue match, the description replaces the
                        ' code and its unit is appended to the quantity text. Otherwise the raw
                        ' code is shown and the unit is blank.
                        Ph = ds.Tables(2).Select("ItemCode= '" & StockCode & "'")
                        If Ph.GetUpperBound(0) >= 0 Then
                            StockCode = Ph(0)("StockDesc")
                            UOM = Ph(0)("UnitOfMeasure")

                        End If

                        dr2 = ds2.Tables("SalesReport").Rows.Add()
                        dr2("SerialNo") = RowNo
                        dr2("StockItemDesc") = StockCode

                        dr2("ItemAmount") = TransFund
                        dr2("Qty") = SumObject & " " & UOM
                        RowNo = RowNo + 1
                    Next

                Else

                    ' The detailed path walks every header row in date order and advances the
                    ' progress bar once per header, whether the header is used or skipped.
                    ProgressBar1.Maximum = ds.Tables(0).Rows.Count
                    Dim CustomerDR(), ItemDR(), EntryDR() As DataRow
                    CustomerDR = Nothing
                    ItemDR = Nothing
                    EntryDR = Nothing
                    Dim DetailSerial As Object
                    DetailSerial = 1
                    For i = 0 To ds.Tables(0).Rows.Count - 1
                        dr = ds.Tables(0).Rows(i)
                        ' When Excluded is "Yes", a header whose voucher number has an exclusion
                        ' row marked Excluded='Yes' is skipped completely. Control jumps to Line3,
                        ' which only moves the progress bar.
                        If Excluded = "Yes" Then
                            CustomerDR = ds.Tables(7).Select("VoucherNumber= '" & dr("VoucherNumber") & "' and Excluded='Yes'")
                            If CustomerDR.GetUpperBound(0) >= 0 Then
                                GoTo Line3
                            End If

                        End If
                        ' Lines belong to a header when both the voucher number and the
                        ' transaction source match. A header with no lines, for example because
                        ' the item or location range removed them all, is skipped.
                        CustomerDR = ds.Tables(1).Select("VoucherNumber= '" & dr("VoucherNumber") & "' and TransSource='" & dr("TransSource") & "'")
                        If CustomerDR.GetUpperBound(0) < 0 Then
                            GoTo Line3

                        End If
                        LinkAnalysis.Visible = True
                        Dim CustomerName, SalesMan As Object
                        ' The customer name is built from surname, first name and other name, and
                        ' the raw code is kept when no customer matches. The salesman code is
                        ' swapped for its "Sales Man" entry description in the same way.
                        CustomerName = dr("CustomerCode")
                        CustomerDR = ds.Tables(3).Select("CustomerNo= '" & CustomerName & "'")
                        If CustomerDR.GetUpperBound(0) >= 0 Then
                            CustomerName = CustomerDR(0)("Surname") & " " & CustomerDR(0)("FirstName") & " " & CustomerDR(0)("OtherName")
                        End If
                        SalesMan = dr("SalesMan")
                        CustomerDR = ds.Tables(4).Select("EntryType= 'Sales Man' and EntryCode='" & SalesMan & "'")
                        If CustomerDR.GetUpperBound(0) >= 0 Then
                            SalesMan = CustomerDR(0)("Description")
                        End If
                        ' Format A and B add one header row per voucher. These formats then also
                        ' fall into the Else branch below and get a row for each line.
                        If cmbFormat.SelectedItem = "Format A" Or cmbFormat.SelectedItem = "Format B" Then
                            dr2 = ds2.Tables("SalesReport").Rows.Add()
                            dr2("TransDate") = dr("TransDate")
                            dr2("OPDate") = dr("OPDateTime")

                            dr2("VoucherNumber") = dr("VoucherNumber")
                            dr2("SerialNo") = dr("SerialNo")
                            dr2("CustomerType") = dr("CustomerType")
                            dr2("Commission") = dr("Commission")
                            dr2("CustomerCode") = dr("CustomerCode")
                            dr2("CustomerName") = CustomerName
                            dr2("SalesMan") = SalesMan

                        End If

                        ' "By Customer - Date View" adds one row per voucher with the header
                        ' amount. Because the line loop sits in the Else branch, this format gets
                        ' no line rows and no payment tally.
                        If cmbFormat.SelectedItem = "By Customer - Date View" Then
                            dr2 = ds2.Tables("SalesReport").Rows.Add()
                            dr2("TransDate") = dr("TransDate")
                            dr2("OPDate") = dr("OPDateTime")
                            dr2("VoucherNumber") = dr("VoucherNumber")
                            dr2("CustomerName") = CustomerName
                            dr2("ItemAmount") = dr("ItemAmount")
                        Else
                            ' "Dynamic Without Details" adds one row per voucher. Its SerialNo is
                            ' the header index plus one, so skipped headers leave gaps in the
                            ' numbering. VAT is added to the amount only when prices exclude VAT.
                            If cmbFormat.SelectedItem = "Dynamic Without Details" Then
                                dr2 = ds2.Tables("SalesReport").Rows.Add()
                                dr2("TransDate") = dr("TransDate")
                                dr2("OPDate") = dr("OPDateTime")
                                dr2("VoucherNumber") = dr("VoucherNumber")
                                dr2("SerialNo") = i + 1
                                dr2("ItemAmount") = dr("ItemAmount")
                                dr2("Discount") = dr("Discount")
                                dr2("VAT") = dr("VAT")
                                dr2("CustomerName") = CustomerName
                                dr2("SalesMan") = SalesMan
                                dr2("Qty") = ""
                                Dim ItemAmt As Double = 0
                                If frmParent.IncludeVATOnPrices = "No" Then
                                    ItemAmt = dr("ItemAmount") + dr2("VAT") - dr2("Discount")
                                Else
                                    ItemAmt = dr("ItemAmount") - dr2("Discount")
                                End If

                                dr2("ItemAmtTotal") = ItemAmt
                                Dim ItemProfit As Object = 0.0
                                ' Profit is worked out only for Admin users; everyone else sees 0.
                                If frmParent.Usertype = "Admin" Then
                                    ItemProfit = ItemAmt - dr("CostPrice")
                                End If
                                dr2("ItemProfit") = ItemProfit

                            End If

                            ' The lines are selected again because CustomerDR was reused for the
                            ' customer and salesman lookups. The line count is used to spread the
                            ' header VAT evenly across the lines.
                            CustomerDR = ds.Tables(1).Select("VoucherNumber= '" & dr("VoucherNumber") & "' and TransSource='" & dr("TransSource") & "'")
                            Dim Rows As Integer = CustomerDR.GetUpperBound(0) + 1
                            For j = 0 To CustomerDR.GetUpperBound(0)
                                Dim ItemAmt As Double = 0
                                ' Without Details builds no line rows but still works out the
                                ' line total and jumps to the payment-mode tally.
                                If cmbFormat.SelectedItem = "Dynamic Without Details" Then
                                    Dim LineVAT As Double = dr("VAT")
                                    ' A positive VAT is split evenly, so VAT 30 over 3 lines gives
                                    ' 10 per line. A zero or negative VAT is applied whole to
                                    ' every line.
                                    If dr("VAT") > 0 Then LineVAT = dr("VAT") / Rows
                                    If frmParent.IncludeVATOnPrices = "No" Then
                                        ItemAmt = CustomerDR(j)("ItemAmount") + LineVAT - CustomerDR(j)("Discount")
                                    Else
                                        ItemAmt = CustomerDR(j)("ItemAmount") - CustomerDR(j)("Discount")
                                    End If
                                    GoTo Line1
                                End If

                                ' The item lookups default to blanks, so a line whose item is
                                ' missing from the catalogue still produces a row with its raw
                                ' code.
                                Dim StockCode, uom, auom, ItemGrp, ItemSubGrp, Brand As Object
                                Dim SalesLocation As Object
                                uom = ""
                                auom = ""
                                Brand = ""
                                ItemGrp = ""
                                ItemSubGrp = ""

                                StockCode = CustomerDR(j)("StockItem")
                                ItemDR = ds.Tables(2).Select("ItemCode= '" & StockCode & "'")
                                If ItemDR.GetUpperBound(0) >= 0 Then
                                    StockCode = ItemDR(0)("StockDesc")
                                    uom = ItemDR(0)("UnitOfMeasure")
                                    auom = ItemDR(0)("AltUnitOfMeasure")
                                    Brand = ItemDR(0)("ItemBrand")
                                    ItemGrp = ItemDR(0)("ItemGroup")
                                    ItemSubGrp = ItemDR(0)("ItemSubGroup")

                                End If
                                ' The location code is replaced by its "Stock Locations" entry
                                ' description when one exists.
                                SalesLocation = CustomerDR(j)("SalesLocations")
                                ItemDR = ds.Tables(4).Select("EntryType= 'Stock Locations' and EntryCode='" & SalesLocation & "'")
                                If ItemDR.GetUpperBound(0) >= 0 Then
                                    SalesLocation = ItemDR(0)("Description")

                                End If

                                ' One report row is added per line. Its SerialNo comes from the
                                ' line and is renumbered later for "Dynamic With Details".
                                dr2 = ds2.Tables("SalesReport").Rows.Add()
                                dr2("TransDate") = dr("TransDate")
                                dr2("VoucherNumber") = dr("VoucherNumber")
                                dr2("SerialNo") = CustomerDR(j)("SerialNo")
                                dr2("StockItem") = CustomerDR(j)("StockItem")
                                dr2("SalesLocations") = SalesLocation
                                dr2("StockItemDesc") = StockCode
                                dr2("CostPrice") = CustomerDR(j)("CostPrice")
                                If dr("VAT") > 0 Then
                                    dr2("VAT") = dr("VAT") / Rows
                                Else
                                    dr2("VAT") = dr("VAT")
                                End If

                                dr2("Discount") = CustomerDR(j)("Discount")
                                ' For example, ItemAmount 100, a VAT share of 10 and Discount 5
                                ' give 105 when prices exclude VAT ("No") and 95 otherwise.
                                If frmParent.IncludeVATOnPrices = "No" Then
                                    ItemAmt = CustomerDR(j)("ItemAmount") + dr2("VAT") - dr2("Discount")
                                Else
                                    ItemAmt = CustomerDR(j)("ItemAmount") - dr2("Discount")
                                End If

                                dr2("ItemAmount") = CustomerDR(j)("ItemAmount")

                                dr2("ItemAmtTotal") = ItemAmt
                                ' Each line total feeds TotalSales and TransAmt, and then either
                                ' TotalAmount (source "Sales") or TotalCredit.
                                TotalSales = TotalSales + ItemAmt

                                Dim ItemProfit As Object = 0.0
                                If frmParent.Usertype = "Admin" Then
                                    ItemProfit = ItemAmt - CustomerDR(j)("CostPrice")
                                End If
                                dr2("ItemProfit") = ItemProfit
                                TransAmt = TransAmt + ItemAmt
                                If dr("TransSource") = "Sales" Then
                                    TotalAmount = TotalAmount + ItemAmt
                                Else
                                    TotalCredit = TotalCredit + ItemAmt
                                End If

                                TotalProfit = TotalProfit + ItemProfit
                                ' With no alternate unit, the quantity shows as "qty  unit". With
                                ' an alternate unit, integer division and Mod by BulkRetFact split
                                ' it, so ItemQty 27 with factor 12 shows "2 unit , 3 altunit".
                                ' With no unit, Qty is blank and QtyNumeric is left unset.
                                If uom <> "" Then
                                    If auom = "" Then
                                        dr2("Qty") = CustomerDR(j)("ItemQty") & "  " & uom
                                        dr2("QtyNumeric") = CustomerDR(j)("ItemQty")
                                    Else
                                        dr2("Qty") = (CustomerDR(j)("ItemQty") \ CustomerDR(j)("BulkRetFact")) & " " & uom & " , " & _
                                         (CustomerDR(j)("ItemQty") Mod CustomerDR(j)("BulkRetFact")) & " " & auom
                                        dr2("QtyNumeric") = CustomerDR(j)("ItemQty")
                                    End If

                                Else
                                    dr2("Qty") = ""
                                End If

                                ' Customer-style formats get a unit price from the line total, so
                                ' 105 over 3 items gives 35. They also get brand and group codes
                                ' as stored on the item.
                                If cmbFormat.SelectedItem = "By Customer" Or cmbFormat.SelectedItem = "By Customer - Show Groups" Or _
                                                               cmbFormat.SelectedItem = "Small Paper (80mm)" Then
                                    dr2("CustomerName") = CustomerName
                                    dr2("UnitPriceMini") = dr2("ItemAmtTotal") / CustomerDR(j)("ItemQty")
                                    dr2("ItemBrand") = Brand
                                    dr2("ItemGroup") = ItemGrp
                                    dr2("ItemSubGroup") = ItemSubGrp

                                End If
                                ' "Dynamic With Details" numbers its lines continuously across all
                                ' vouchers, starting at 1, instead of using each line's own
                                ' SerialNo.
                                If cmbFormat.SelectedItem = "Dynamic With Details" Then
                                    dr2("OPDate") = dr("OPDateTime")
                                    dr2("CustomerName") = CustomerName
                                    dr2("SalesMan") = SalesMan
                                    dr2("SerialNo") = DetailSerial
                                    DetailSerial = DetailSerial + 1

                                End If
Line1:
                                ' Only Small Paper, Dynamic With Details and Dynamic Without
                                ' Details tally payment modes. Small Paper also replaces the
                                ' formatted quantity with a whole number and records the header's
                                ' payment mode.
                                If cmbFormat.SelectedItem = "Small Paper (80mm)" Or cmbFormat.SelectedItem = "Dynamic With Details" Or _
                                                                cmbFormat.SelectedItem = "Dynamic Without Details" Then
                                    If cmbFormat.SelectedItem = "Small Paper (80mm)" Then
                                        dr2("Qty") = CInt(CustomerDR(j)("ItemQty"))
                                        dr2("QtyNumeric") = CInt(CustomerDR(j)("ItemQty"))

                                        dr2("PaymentMode") = dr("PaymentMode")

                                    End If
                                    Dim ModeSplt(), AmtSplt() As Object

                                    ' A split payment such as mode "Cash/Card" with amount string
                                    ' "500=300" adds 500 to Cash and 300 to Card. This happens
                                    ' only on the first line (j = 0), so each voucher counts once.
                                    ' Only the first two parts are used, and a mode not already in
                                    ' the table is added without a position.
                                    If dr("PaymentMode").Contains("/") Then
                                        ModeSplt = dr("PaymentMode").Split("/")
                                        AmtSplt = dr("PaymentModeStr").Split("=")
                                        If j = 0 Then
                                            EntryDR = PaymentModeDt.Select("PaymentMode= '" & Trim(ModeSplt(0).ToString) & "'")

                                            If EntryDR.GetUpperBound(0) < 0 Then
                                                drow = PaymentModeDt.Rows.Add()
                                                drow("PaymentMode") = Trim(ModeSplt(0).ToString)
                                                drow("TotalAmount") = CDbl(Trim(AmtSplt(0).ToString))
                                            Else
                                                EntryDR(0)("TotalAmount") = EntryDR(0)("TotalAmount") + CDbl(Trim(AmtSplt(0).ToString))
                                            End If
                                            EntryDR = PaymentModeDt.Select("PaymentMode= '" & Trim(ModeSplt(1).ToString) & "'")

                                            If EntryDR.GetUpperBound(0) < 0 Then
                                                drow = PaymentModeDt.Rows.Add()
                                                drow("PaymentMode") = Trim(ModeSplt(1).ToString)
                                                drow("TotalAmount") = CDbl(Trim(AmtSplt(1).ToString))
                                            Else
                                                EntryDR(0)("TotalAmount") = EntryDR(0)("TotalAmount") + CDbl(Trim(AmtSplt(1).ToString))
                                            End If

                                        End If
                                    Else
                                        ' A single-mode voucher adds each line's total to its
                                        ' mode, so the mode's total is the sum of the voucher's
                                        ' lines. A mode missing from the seeded table is added
                                        ' with no position.
                                        EntryDR = PaymentModeDt.Select("PaymentMode= '" & dr("PaymentMode") & "'")

                                        If EntryDR.GetUpperBound(0) < 0 Then
                                            drow = PaymentModeDt.Rows.Add()
                                            drow("PaymentMode") = dr("PaymentMode")
                                            drow("TotalAmount") = ItemAmt
                                        Else
                                            EntryDR(0)("TotalAmount") = EntryDR(0)("TotalAmount") + ItemAmt
                                        End If
                                    End If


                                End If
                            Next
                        End If
Line3:
                        ' The progress bar shows the index of the last processed header, including
                        ' headers that were skipped.
                        ProgressBar1.Value = i
                    Next

                    Dim AmountObject As Object
                    AmountObject = Nothing
                    ' Receipts and expenses are summed over their whole tables, because those
                    ' queries were already limited to the company and date range. An empty table
                    ' yields DBNull and leaves the total at zero.
                    AmountObject = ds.Tables(5).Compute("SUM(ItemAmount)", "")

                    If Not IsDBNull(AmountObject) Then
                        TotalReceipt = AmountObject
                    End If


                    Dim ExObject As Object
                    ExObject = Nothing
                    ExObject = ds.Tables(9).Compute("SUM(TotalAmountPaid)", "")

                    If Not IsDBNull(ExObject) Then
                        TotalExpenses = ExObject
                    End If

                    Dim newRow As DataRow
                    ' The summary rows go into SaleAnalysisDt as text in the "Standard" numeric
                    ' format, with group separators and two decimals in the current culture.
                    newRow = SaleAnalysisDt.Rows.Add()
                    newRow("Description") = "Total Sales"
                    newRow("NumericValue") = Format(TransAmt, "Standard")

                    newRow = SaleAnalysisDt.Rows.Add()
                    newRow("Description") = "Total Cash / Bank"
                    newRow("NumericValue") = Format(TotalAmount, "Standard")

                    newRow = SaleAnalysisDt.Rows.Add()
                    newRow("Description") = "Total Credit"
                    newRow("NumericValue") = Format(TotalCredit, "Standard")

                    newRow = SaleAnalysisDt.Rows.Add()
                    newRow("Description") = "Total Receipt"
                    newRow("NumericValue") = Format(TotalReceipt, "Standard")

                    newRow = SaleAnalysisDt.Rows.Add()
                    newRow("Description") = "Total Money Collected + Receipts"
                    ' Money collected adds receipts to cash sales, so 800 plus 200 gives 1000.
                    ' "Balance - Expense" then subtracts expenses, so 150 of expenses leaves 850.
                    newRow("NumericValue") = Format(TotalAmount + TotalReceipt, "Standard")

                    newRow = SaleAnalysisDt.Rows.Add()
                    newRow("Description") = "Total Expense"
                    newRow("NumericValue") = Format(TotalExpenses, "Standard")

                    newRow = SaleAnalysisDt.Rows.Add()
                    newRow("Description") = "Balance - Expense"
                    newRow("NumericValue") = Format((TotalAmount + TotalReceipt) - TotalExpenses, "Standard")

                    ' The first two added rows stay empty as spacers, and the third carries the
                    ' profit figure.
                    newRow = SaleAnalysisDt.Rows.Add()
                    newRow = SaleAnalysisDt.Rows.Add()
                    newRow = SaleAnalysisDt.Rows.Add()
                    newRow("Description") = "Total Profit On Sales"
                    newRow("NumericValue") = Format(TotalProfit, "Standard")

                    newRow = SaleAnalysisDt.Rows.Add()
                    newRow("Description") = "Expenses"
                    newRow("NumericValue") = Format(TotalExpenses, "Standard")
                    newRow = SaleAnalysisDt.Rows.Add()
                    newRow("Description") = "Net Profit"
                    ' Net profit is sales profit less expenses, so 300 less 150 gives 150. For
                    ' non-Admin users profit is 0 and the net figure comes out negative whenever
                    ' there are expenses.
                    newRow("NumericValue") = Format((TotalProfit - TotalExpenses), "Standard")

                    newRow = SaleAnalysisDt.Rows.Add()
                    newRow = SaleAnalysisDt.Rows.Add()
                    Dim ModeName As Object
                    ' Only modes with a positive total are listed, so seeded modes that saw no
                    ' sales are left out. An empty mode name is shown as "No Sales Items".
                    For i = 0 To PaymentModeDt.Rows.Count - 1
                        dr = PaymentModeDt.Rows(i)
                        ModeName = dr("PaymentMode")
                        If ModeName = "" Then ModeName = "No Sales Items"
                        If dr("TotalAmount") > 0 Then
                            newRow = SaleAnalysisDt.Rows.Add()
                            newRow("Description") = ModeName
                            newRow("NumericValue") = Format(dr("TotalAmount"), "Standard")
                        End If

                    Next
                End If
            End If

            If ReportSource = "Sales Summary" Then
                ' Sales Summary writes one row of whole-table totals: the line quantity, the
                ' header count, the header amount and the summed CostPrice column of the lines.
                dr2 = ds2.Tables("SalesSummary").Rows.Add()
                dr2("CoyName") = frmParent.CoyName
                dr2("TransDate1") = Format$(dtpStartDate.Value, "dd/MMM/yyyy")
                dr2("TransDate2") = Format$(dtpEndDate.Value, "dd/MMM/yyyy")
                dr2("TransTime") = Format$(Now(), "H:mm:ss")
                Dim Cashier As Object
                Cashier = "ALL Cashiers"
                If cmbCashier.SelectedValue <> "" Then Cashier = cmbCashier.SelectedValue
                dr2("Cashier") = Cashier
                Dim TotalQty, TotalTrans, TotalPosAmount, TotCost As Object
                Dim CostObject, TransQty, PosAmount, Purchs As Object
                TotalQty = 0
                TotalTrans = 0
                TotalPosAmount = 0.0
                TotCost = 0.0
                TransQty = Nothing
                Purchs = Nothing
                PosAmount = Nothing
                CostObject = Nothing
                TransQty = ds.Tables(1).Compute("SUM(ItemQty)", "")
                If Not IsDBNull(TransQty) Then
                    TotalQty = CDbl(TransQty)
                End If

                Purchs = ds.Tables(0).Compute("COUNT(VoucherNumber)", "")
                If Not IsDBNull(Purchs) Then
                    TotalTrans = CInt(Purchs)
                End If
                PosAmount = ds.Tables(0).Compute("SUM(ItemAmount)", "")
                If Not IsDBNull(PosAmount) Then
                    TotalPosAmount = CDbl(PosAmount)
                End If
                CostObject = ds.Tables(1).Compute("SUM(CostPrice)", "")
                If Not IsDBNull(CostObject) Then
                    TotCost = CDbl(CostObject)
                End If


                dr2("TotalItemQty") = TotalQty
                dr2("TotalTrans") = TotalTrans
                dr2("TotalAmountSold") = Format(TotalPosAmount, "Standard")
                ' The average purchase is the amount over the number of transactions, rounded to 2
                ' decimals, so 1000 over 8 gives 125.00. Profit/loss is filled only for Admin
                ' users and is otherwise an empty string.
                dr2("AveragePurchStrength") = Format(Math.Round(TotalPosAmount / TotalTrans, 2), "Standard")
                dr2("TotalProductCost") = Format(TotCost, "Standard")
                Dim ProfitLoss As Object = ""
                If frmParent.Usertype = "Admin" Then
                    ProfitLoss = Format((TotalPosAmount - TotCost), "Standard")
                End If
                dr2("ProfitLoss") = ProfitLoss

            End If


            ' Sales Analysis adds a row for every pair of distinct item and "Stock Locations"
            ' entry, including pairs with no sales, which get zeros. The row amount is sum minus
            ' discount minus commission plus VAT.
            If ReportSource = "Sales Analysis" Then
                Dim SumObject As Object
                SumObject = Nothing
                Dim TransAmt1 As Object = 0.0

                SumObject = ds.Tables(0).Compute("SUM(ItemAmount)", "")
                If Not IsDBNull(SumObject) Then
                    ' CInt rounds the header total to a whole number before it is used as the
                    ' percentage base.
                    TransAmt1 = CInt(SumObject)
                End If
                ProgressBar1.Maximum = ds.Tables(0).Rows.Count

                Dim ItemsDr(), ItemDr(), LocationDR() As DataRow
                ItemsDr = Nothing
                ItemDr = Nothing
                LocationDR = Nothing
                ItemsDr = ds.Tables(8).Select("")

                For j = 0 To ItemsDr.GetUpperBound(0)
                    ' The same location rows are selected again on every item pass, so each item
                    ' gets one row per location.
                    LocationDR = ds.Tables(4).Select("EntryType= 'Stock Locations'")
                    For k = 0 To LocationDR.GetUpperBound(0)
                        Dim TransObject, FundObject, SalesDiscount, SalesCom, VatSum As Object
                        Dim TransQty, QtySum, Disc, Comm, Vat As Object

                        TransObject = Nothing
                        FundObject = Nothing
                        SalesDiscount = Nothing
                        SalesCom = Nothing
                        VatSum = Nothing
                        TransQty = 0.0
                        QtySum = 0.0
                        Disc = 0.0
                        Comm = 0.0
                        Vat = 0.0
                        Dim TransCriteria As Object
                        TransCriteria = "StockItem='" & ItemsDr(j)("StockItem") & "' and SalesLocations='" & LocationDR(k)("EntryCode") & "'"

                        TransObject = ds.Tables(1).Compute("SUM(ItemAmount)", TransCriteria)
                        If Not IsDBNull(TransObject) Then
                            TransQty = CDbl(TransObject)
                        End If


                        SalesDiscount = ds.Tables(1).Compute("SUM(Discount)", TransCriteria)

                        If Not IsDBNull(SalesDiscount) Then
                            Disc = CDbl(SalesDiscount)

                        End If


                        SalesCom = ds.Tables(1).Compute("SUM(Commission)", TransCriteria)

                        If Not IsDBNull(SalesCom) Then
                            Comm = CDbl(SalesCom)

                        End If

                        VatSum = ds.Tables(1).Compute("SUM(VAT)", TransCriteria)

                        If Not IsDBNull(VatSum) Then
                            Vat = CDbl(VatSum)

                        End If

                        FundObject = ds.Tables(1).Compute("SUM(ItemQty)", "StockItem='" & ItemsDr(j)("StockItem") & "' and SalesLocations='" & LocationDR(k)("EntryCode") & "'")
                        If Not IsDBNull(FundObject) Then
                            QtySum = CDbl(FundObject)
                        End If
                        Dim StockCode, ItemGrp, ItemSubGrp As Object

                        ItemGrp = ""
                        ItemSubGrp = ""
                        StockCode = ItemsDr(j)("StockItem")
                        ItemDr = ds.Tables(2).Select("ItemCode= '" & StockCode & "'")
                        If ItemDr.GetUpperBound(0) >= 0 Then
                            StockCode = ItemDr(0)("StockDesc")
                            ItemGrp = ItemDr(0)("ItemGroup")
                            ItemSubGrp = ItemDr(0)("ItemSubGroup")
                        End If
                        ItemDr = ds.Tables(4).Select("EntryType= 'Item Group' and EntryCode='" & ItemGrp & "'")
                        If ItemDr.GetUpperBound(0) >= 0 Then
                            ItemGrp = ItemDr(0)("Description")
                        End If
                        ItemDr = ds.Tables(4).Select("EntryType= 'Item SubGroup' and EntryCode='" & ItemSubGrp & "'")
                        If ItemDr.GetUpperBound(0) >= 0 Then
                            ItemSubGrp = ItemDr(0)("Description")
                        End If
                        dr2 = ds2.Tables("SalesAnalysis").Rows.Add()
                        dr2("ItemName") = StockCode
                        dr2("ItemGroup") = ItemGrp
                        dr2("ItemSubGroup") = ItemSubGrp
                        dr2("TransAmount") = (TransQty - Disc - Comm) + Vat
                        dr2("ItemQty") = QtySum
                        ' The percentage is the pair's gross line amount against the rounded
                        ' header total, so 250 against 1000 gives 25.
                        dr2("TransPercentage") = (TransQty * 100) / TransAmt1
                        dr2("SalesLocations") = LocationDR(k)("Description")

                    Next

                Next

                ' One heading row records the company, the period, the run time and the cashier,
                ' falling back to "ALL Cashiers" when none is chosen.
                dr2 = ds2.Tables("SalesAnalysisHead").Rows.Add()
                dr2("CoyName") = frmParent.CoyName
                dr2("TransDate1") = Format$(dtpStartDate.Value, "dd/MMM/yyyy")
                dr2("TransDate2") = Format$(dtpEndDate.Value, "dd/MMM/yyyy")
                dr2("TransTime2") = Format$(Now(), "H:mm:ss")
                Dim Cashier As Object
                Cashier = "ALL Cashiers"
                If cmbCashier.SelectedValue <> "" Then Cashier = cmbCashier.SelectedValue
                dr2("Cashier2") = Cashier

            End If

            ' By Dates adds one row per distinct sale date from table 8. It sums header amounts
            ' and expenses whose TransDate matches the date written as yyyy/MM/dd in the Compute
            ' filter, with zero when nothing matches.
            If ReportSource = "Sales Summary By Dates" Then
                Dim EntryDR(), PaymentDR() As DataRow
                EntryDR = Nothing
                PaymentDR = Nothing
                For j = 0 To ds.Tables(8).Rows.Count - 1
                    dr = ds.Tables(8).Rows(j)
                    dr2 = ds2.Tables("SalesSumByDates").Rows.Add()
                    dr2("TransDate") = Format$(dr("TransDate"), "dd/MMM/yyyy")
                    Dim TotSumObject, TotExSumObject As Object

                    TotSumObject = Nothing
                    TotExSumObject = Nothing
                    TotSumObject = ds.Tables(0).Compute("SUM(ItemAmount)", "TransDate='" & Format$(dr("TransDate"), "yyyy/MM/dd") & "'")
                    If Not IsDBNull(TotSumObject) Then

                        dr2("TotalSales") = CDbl(TotSumObject)
                    Else
                        dr2("TotalSales") = 0.0

                    End If

                    TotExSumObject = ds.Tables(9).Compute("SUM(TotalAmountPaid)", "TransDate='" & Format$(dr("TransDate"), "yyyy/MM/dd") & "'")
                    If Not IsDBNull(TotExSumObject) Then

                        dr2("Expenses") = CDbl(TotExSumObject)
                    Else
                        dr2("Expenses") = 0.0

                    End If
                    Dim SumObject As Object = Nothing
                    For k = 0 To frmParent.POSPaymentModeDS.Tables(0).Rows.Count - 1
                        dr3 = frmParent.POSPaymentModeDS.Tables(0).Rows(k)
                        ' Each part of a combined code is matched by name in the payment-mode
                        ' table. Its column, "Paymode" plus the position, gets the sum of headers
                        ' whose PaymentMode equals that single part exactly. A part with no row in
                        ' the table writes no column.
                        If dr3("EntryCode").Contains("/") Then
                            Dim ModeSplt() As Object
                            ModeSplt = dr3("EntryCode").Split("/")
                            EntryDR = PaymentModeDt.Select("PaymentMode= '" & Trim(ModeSplt(0).ToString) & "'")
                            If EntryDR.GetUpperBound(0) >= 0 Then
                                SumObject = ds.Tables(0).Compute("SUM(ItemAmount)", "TransDate='" & _
                                                                Format$(dr("TransDate"), "yyyy/MM/dd") & "' and PaymentMode='" & Trim(ModeSplt(0).ToString) & "'")
                                If Not IsDBNull(SumObject) Then
                                    dr2("Paymode" & EntryDR(0)("PaymodePos")) = CDbl(SumObject)
                                Else
                                    dr2("Paymode" & EntryDR(0)("PaymodePos")) = 0.0

                                End If
                            End If
                            EntryDR = PaymentModeDt.Select("PaymentMode= '" & Trim(ModeSplt(1).ToString) & "'")
                            If EntryDR.GetUpperBound(0) >= 0 Then
                                SumObject = ds.Tables(0).Compute("SUM(ItemAmount)", "TransDate='" & _
                                                                Format$(dr("TransDate"), "yyyy/MM/dd") & "' and PaymentMode='" & Trim(ModeSplt(1).ToString) & "'")
                                If Not IsDBNull(SumObject) Then
                                    dr2("Paymode" & EntryDR(0)("PaymodePos")) = CDbl(SumObject)
                                Else
                                    dr2("Paymode" & EntryDR(0)("PaymodePos")) = 0.0

                                End If
                            End If


                        Else
                            ' Single codes fill their own positional column the same way, so a
                            ' mode at position 2 fills "Paymode2".
                            EntryDR = PaymentModeDt.Select("PaymentMode= '" & dr3("EntryCode") & "'")
                            If EntryDR.GetUpperBound(0) >= 0 Then
                                SumObject = ds.Tables(0).Compute("SUM(ItemAmount)", "TransDate='" & _
                                                                Format$(dr("TransDate"), "yyyy/MM/dd") & "' " & _
                                                                "and PaymentMode='" & dr3("EntryCode") & "'")
                                If Not IsDBNull(SumObject) Then
                                    dr2("Paymode" & EntryDR(0)("PaymodePos")) = CDbl(SumObject)
                                Else
                                    dr2("Paymode" & EntryDR(0)("PaymodePos")) = 0.0

                                End If
                            End If
                        End If

                    Next

                Next
            End If

            Dim StartStockString, EndStockString, PaymentMode, SL As Object

            StartStockString = ""
            EndStockString = ""
            PaymentMode = ""
            SL = ""
            Dim Materials As Object
            Materials = ""
            ' Material analysis reads MaterialGroup from the weigh-bridge settings over connection
            ' index 1. It then loads that group's stock items that have a unit and are not removed
            ' from reports, sorted by description. More than five materials stops the report.
            If ReportSource = "MATERIAL ANALAYSIS" Then
                ProgressBar1.Maximum = ds.Tables(0).Rows.Count
                Dim CustomerDR(), ItemDR() As DataRow
                CustomerDR = Nothing
                ItemDR = Nothing
                'get matetials
                Dim MaterialGroup As Object = ""
                frmParent.DBIndex = 1
                DBCONN.Cx()
                frmParent.Conn.Open()
                DBSelect("select * from WeightBridgeSettings where CompanyCode='" & frmParent.CoyCode & "'")
                If frmParent.display.Read = True Then
                    MaterialGroup = frmParent.display("MaterialGroup")
                End If
                frmParent.Conn.Close()
                Dim matstr As Object
                matstr = " 03select * from StockItems where CompanyCode='" & frmParent.CoyCode & "' " & _
                                     "and UnitOfMeasure<>'' and RemoveFromReport<>'Yes' and ItemGroup='" & SqlText(MaterialGroup) & "' order by StockDesc asc"
                Dim RmDS As DataSet = Nothing
                Call LoadDataset(matstr, RmDS, "", "M")
                If RmDS.Tables(0).Rows.Count > 5 Then
                    MsgBox("No of materials greater than 5, report cannot be generated", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                    Exit Sub
                End If
                ' The names of up to five materials are held in these five variables. They are
                ' written later to MatName0 through MatName4, in the same order as the columns
                ' Material0 through Material4.
                For k = 0 To RmDS.Tables(0).Rows.Count - 1
                    If k = 0 Then StartStockString = RmDS.Tables(0).Rows(0)("StockDesc")
                    If k = 1 Then EndStockString = RmDS.Tables(0).Rows(1)("StockDesc")
                    If k = 2 Then PaymentMode = RmDS.Tables(0).Rows(2)("StockDesc")
                    If k = 3 Then SL = RmDS.Tables(0).Rows(3)("StockDesc")
                    If k = 4 Then Materials = RmDS.Tables(0).Rows(4)("StockDesc")

                Next

                ' Each header with lines gets one row per line, numbered by header index plus one.
                ' A line whose item is one of the materials fills that material's column with its
                ' quantity, and sets the unit price as amount over quantity.
                For i = 0 To ds.Tables(0).Rows.Count - 1
                    dr = ds.Tables(0).Rows(i)

                    Dim CustomerName, StockCode, Ph As Object

                    CustomerDR = ds.Tables(1).Select("VoucherNumber= '" & dr("VoucherNumber") & "' and TransSource='" & dr("TransSource") & "'")
                    If CustomerDR.GetUpperBound(0) < 0 Then
                        GoTo Line4
                    End If
                    CustomerName = dr("CustomerCode")
                    CustomerDR = ds.Tables(3).Select("CustomerNo= '" & CustomerName & "'")
                    If CustomerDR.GetUpperBound(0) >= 0 Then
                        CustomerName = CustomerDR(0)("Surname") & " " & CustomerDR(0)("FirstName") & " " & CustomerDR(0)("OtherName")
                    End If

                    CustomerDR = ds.Tables(1).Select("VoucherNumber= '" & dr("VoucherNumber") & "' and TransSource='" & dr("TransSource") & "'")

                    For j = 0 To CustomerDR.GetUpperBound(0)
                        dr2 = ds2.Tables("MaterialAnalysis").Rows.Add()
                        dr2("SerialNo") = i + 1
                        dr2("TransDate") = dr("TransDate")
                        dr2("OPDate") = dr("OPDateTime")

                        dr2("VoucherNumber") = dr("VoucherNumber")
                        dr2("MaterialCustomerName") = CustomerName

                        dr2("Amount") = CustomerDR(j)("ItemAmount")
                        Ph = ""
                        StockCode = CustomerDR(j)("StockItem")
                        ItemDR = ds.Tables(2).Select("ItemCode= '" & StockCode & "'")
                        If ItemDR.GetUpperBound(0) >= 0 Then
                            StockCode = ItemDR(0)("StockDesc")
                            Ph = ItemDR(0)("UnitOfMeasure")

                        End If
                        Dim MatRow As DataRow
                        MatRow = Nothing

                        For k = 0 To RmDS.Tables(0).Rows.Count - 1
                            MatRow = RmDS.Tables(0).Rows(k)
                            If MatRow("ItemCode") = CustomerDR(j)("StockItem") Then
                                dr2("Material" & k) = CustomerDR(j)("ItemQty")
                                dr2("UnitPrice") = CustomerDR(j)("ItemAmount") / CustomerDR(j)("ItemQty")
                                Exit For

                            End If
                        Next

                    Next

Line4:
                    ProgressBar1.Value = i
                Next

            End If
            ProgressBar1.Visible = False
            ' A company row holding the filter description is added for every report source.
            ' Material analysis also writes the material names into it.
            dr2 = ds2.Tables("CompanyName").Rows.Add()
            dr2("CoyName") = frmParent.CoyName
            dr2("OtherInfo") = Var
            If ReportSource = "MATERIAL ANALAYSIS" Then
                dr2("MatName0") = StartStockString
                dr2("MatName1") = EndStockString
                dr2("MatName2") = PaymentMode
                dr2("MatName3") = SL
                dr2("MatName4") = Materials

            End If
            ' The current report is remembered so it can be closed once a different one is chosen.
            ' If no branch below assigns crpt, it stays the same object and is simply bound again.
            Dim OldRpt As Object = crpt
            If ReportSource = "Sales Summary By Dates" Then
                dr2 = ds2.Tables("SalesSumByDatesHead").Rows.Add()
                dr2("CoyName") = frmParent.CoyName
                dr2("OtherInfo") = Var
                ' Each payment mode's name goes into the "PaymodeStr" heading column that matches
                ' its position, labelling the Paymode columns filled per date.
                For k = 0 To PaymentModeDt.Rows.Count - 1
                    dr3 = PaymentModeDt.Rows(k)
                    dr2("PaymodeStr" & dr3("PaymodePos")) = dr3("PaymentMode")
                Next
                crpt = New SalesSumByDatesCR
            End If


            If ReportSource = "Sales Report" Then

                ' Each format maps to its own Crystal report class. The two Dynamic formats share
                ' SalesReport4CR, and Small Paper uses SalesReportMini3CR.
                If cmbFormat.SelectedItem = "Format A" Then crpt = New SalesReportCR
                If cmbFormat.SelectedItem = "Format B" Then crpt = New SalesReport2CR
                If cmbFormat.SelectedItem = "By Customer" Then crpt = New SalesReportMiniCR
                If cmbFormat.SelectedItem = "By Customer - Show Groups" Then crpt = New SalesReportMini2CR

                If cmbFormat.SelectedItem = "By Customer - Date View" Then crpt = New SalesReportMini4CR

                If cmbFormat.SelectedItem = "Products Only" Then crpt = New SalesReport3CR
                If cmbFormat.SelectedItem = "Dynamic With Details" Or cmbFormat.SelectedItem = "Dynamic Without Details" Then
                    If cmbFormat.SelectedItem = "Dynamic With Details" Then

                        ' Three blank rows separate the detail lines from the summary. Each
                        ' SaleAnalysisDt row is then appended with its description in CustomerName
                        ' and its value in ItemAmount, so the summary prints in the same table as
                        ' the details.
                        dr2 = ds2.Tables("SalesReport").Rows.Add()
                        dr2 = ds2.Tables("SalesReport").Rows.Add()
                        dr2 = ds2.Tables("SalesReport").Rows.Add()

                        For i = 0 To SaleAnalysisDt.Rows.Count - 1
                            dr = SaleAnalysisDt.Rows(i)
                            dr2 = ds2.Tables("SalesReport").Rows.Add()
                            dr2("CustomerName") = dr("Description")
                            dr2("ItemAmount") = dr("NumericValue")
                        Next
                    End If
                    crpt = New SalesReport4CR
                End If
                If cmbFormat.SelectedItem = "Small Paper (80mm)" Then

                    Dim RetString As String
                    Dim TypeString As Object
                    RetString = ""
                    TypeString = ""
                    Dim ReturnSum, NetRet As Object
                    ReturnSum = Nothing
                    NetRet = 0.0
                    ' When there are returns, the text block shows the returns total and net
                    ' sales, TotalSales less returns.
                    ReturnSum = ds.Tables(6).Compute("SUM(TotalAmountReturned)", "")
                    If Not IsDBNull(ReturnSum) Then
                        NetRet = ReturnSum
                        RetString = RetString & Environment.NewLine & "SALES RETURNS     ->      " & CDbl(ReturnSum)
                        RetString = RetString & Environment.NewLine

                        RetString = RetString & Environment.NewLine & "NET SALES     ->      " & Format(TotalSales - CDbl(ReturnSum), "Standard")

                    End If


                    ' Each payment mode with a positive total is listed by name and amount, and an
                    ' empty name is shown as "No Sales Items".
                    For i = 0 To PaymentModeDt.Rows.Count - 1
                        dr = PaymentModeDt.Rows(i)
                        TypeString = dr("PaymentMode")
                        If TypeString = "" Then TypeString = "No Sales Items"

                        If dr("TotalAmount") > 0 Then
                            RetString = RetString & Environment.NewLine & TypeString & "     ->      " & dr("TotalAmount")

                        End If

                    Next
                    Dim DebtorSum, DebtorAmount As Object
                    DebtorSum = Nothing
                    DebtorAmount = 0.0
                    DebtorSum = ds.Tables(5).Compute("SUM(ItemAmount)", "")
                    If Not IsDBNull(DebtorSum) Then
                        DebtorAmount = DebtorSum
                        RetString = RetString & Environment.NewLine & "Debtors Payment     ->      " & CDbl(DebtorSum)

                    End If

                    ' Grand total is TotalSales plus debtor receipts minus returns, so 1000 plus
                    ' 200 minus 50 gives 1150. The block is stored in the CoyName table rather
                    ' than CompanyName.
                    RetString = RetString & Environment.NewLine & "Grand Total Sales     ->      " & Format((TotalSales + CDbl(DebtorAmount) - NetRet), "Standard")
                    dr2 = ds2.Tables("CoyName").Rows.Add()
                    dr2("CoyName") = frmParent.CoyName
                    dr2("OtherInfo") = "Sales Report between-> " & dtpStartDate.Text & " and " & dtpEndDate.Text

                    dr2("PayModeAnalysis") = RetString

                    crpt = New SalesReportMini3CR

                End If

            End If
            If ReportSource = "Sales Summary" Then
                crpt = New SalesSummaryCR
            End If
            If ReportSource = "Sales Analysis" Then
                crpt = New SalesAnalysisCR
            End If
            If ReportSource = "MATERIAL ANALAYSIS" Then
                crpt = New SalesMaterialAnalysisCR
            End If

            ' The replaced report is closed and disposed before the new one is bound, so each
            ' click does not keep an old report object open.
            If OldRpt IsNot Nothing AndAlso OldRpt IsNot crpt Then OldRpt.Close() : OldRpt.Dispose()
            crpt.SetDataSource(ds2)
            CrystalReportViewer1.ReportSource = crpt
            CrystalReportViewer1.Refresh()
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Converts the value with Convert.ToString and doubles each single quote, so O'Brien becomes
    ''' O''Brien inside a SQL string literal.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function


End Class
