Imports System.IO
Imports MultiPurpose

' Point of sale through frmPOSMenu as the program joins it (see ProgramFixture). Each test logs in
' as Admin, records two stock items (Rice Bag 250.00 with a 10% line discount, barcode 222; Bath Soap 100.00,
' barcode 111), a registered customer, the payment modes Cash and Cash/Card, and opens the POS menu with the sales
' window that the POSSalesWindow parameter picks. Receipts go to the receipt printer stand-in, in the program folder.
<Collection("Program")>
Public Class POSTests

    ' Statements run in one committed transaction on the database of Index, as the forms post; a statement is SQL text
    ' or Stmt(SQL, values for its ? marks).
    Private Shared Sub Post(ByVal Index As Integer, ByVal ParamArray Sql As Object())
        With Forms.frmParent
            ' DBIndex picks the database that Cx connects to. The tests send system parameters and
            ' SMS settings to 1, ledger tables to 2, and stock, sales and customers to 3.
            ' DBTransQuery gets only the SQL text, so it works on the main form's shared Conn and
            ' Tx, which are set up here as a form's save sets them up.
            .DBIndex = Index : DBCONN.Cx() : .Conn.Open() : .Tx = .Conn.BeginTransaction : DBCONN.DBTransactions()
            For Each s In Sql
                If TypeOf s Is String Then
                    ' Plain text runs as it stands, so any quoting inside it (such as O''NEIL) is
                    ' written into the SQL itself.
                    DBCONN.DBTransQuery(s)
                Else
                    Dim t = DirectCast(s, Tuple(Of String, Object()))
                    ' A tuple made by Stmt runs as a parameterised command, so its values fill the
                    ' ? marks in order and need no quoting.
                    DBCONN.NewCommand(t.Item1, .Conn, .Tx, t.Item2).ExecuteNonQuery()
                End If
            Next
            ' The commit comes only after every statement has run; a statement that throws leaves
            ' Post before it is reached.
            .Tx.Commit() : .Conn.Close()
        End With
    End Sub

    ''' <summary>
    ''' Post tells the two kinds of statement apart by type: a String is raw SQL, and this tuple is
    ''' SQL with its values.
    ''' </summary>
    Private Shared Function Stmt(ByVal Sql As String, ByVal ParamArray Values As Object()) As Tuple(Of String, Object())
        Return Tuple.Create(Sql, Values)
    End Function

    ' Logged in with the stock, customer and payment modes; the POS parameters given as "FieldName=Value"; the POS menu open.
    Private Shared Function Menu(ByVal Window As String, ByVal ParamArray Params As String()) As frmPOSMenu
        ' The steps keep a fixed order: log in, seed the data, set the parameters, then open the
        ' menu. The menu and the sales windows read the parameters and data when they open, so
        ' anything posted after the click may not be seen.
        LoggedIn()
        ' Receipt printing is sent to a folder under the program folder; Printed reads the result
        ' back from there.
        Environment.SetEnvironmentVariable("RECEIPT_PRINTER_DIR", Path.Combine(Folder, "printer"))
        ' This shared prefix already supplies CompanyCode '01'. Each item appends its own values
        ' and the closing parenthesis. Rice costs 200 and Soap 60, and the reports and ledger
        ' tests work their cost and profit figures from those two numbers.
        Const Item As String = "insert into StockItems(CompanyCode,ItemCode,StockDesc,UnitOfMeasure,AltUnitOfMeasure,BulkRetFactor,UnitPrice,AltUnitPrice,UnitCostPrice,AltUnitCostPrice,UPC,DiscountRate,ItemGroup,ItemSubGroup,UnitPrice2,BulkQty,RemoveFromReport) values('01',"
        ' Cash has one ledger account. Cash/Card has two (1100 and 1200), and the split-payment
        ' test debits those two accounts separately.
        Post(3, "insert into Entries values('01','Payment Mode','Cash','Cash','CASH','1100','')",
                "insert into Entries values('01','Payment Mode','Cash/Card','Cash and Card','CASH','1100','1200')",
                "insert into Entries values('01','Item SubGroup','FOOD','Food','','','')",
                "insert into Entries values('01','Item Group','GRP','Groceries','1300','','')",
                Item & "'RICE','Rice Bag','Bag','',1,250,0,200,0,'222',10,'GRP','FOOD',0,0,'No')",
                Item & "'SOAP','Bath Soap','Pcs','',1,100,0,60,0,'111',0,'GRP','FOOD',0,0,'No')",
                "insert into Customers(CompanyCode,CustomerNo,Surname,FirstName,OtherName,CurrencyCode,HomeAddress,ContactPhone,Email) values('01','C001','Okafor','Ada','','NGN','2 Market Road','08030000001','')")
        ' POSPosSalesWindow decides which form mnSales opens. The tests show Classic opening
        ' frmPOSQuickEntry, Touch Screen opening frmSalesTouchScreen, Custom 1 opening
        ' frmSalesCustom1 and Container Count opening frmSalesContainer.
        Post(1, Stmt("update SystemParameters set ParamValue=? where FieldName='POSPosSalesWindow'", Window))
        For Each p In Params
            ' Each parameter is split on "="; part 0 is the field name and part 1 the value. A
            ' value that itself held "=" would keep only the text up to that sign.
            Post(1, Stmt("update SystemParameters set ParamValue=? where FieldName=?", p.Split("="c)(1), p.Split("="c)(0)))
        Next
        ' This row supplies the defaults that the receipt settings test expects to find: the 58 mm
        ' format, printing on save to the selected POS printer, and a footer.
        Rows("logs/DBSystem.mdb", "insert into ReceiptPrinterSettings values('Standard POS 58(48) X 3276','','Use Selected POS Receipt Printer','Thank you')")
        Click(Forms.frmParent.PicPOS)
        Return Forms.frmPOSMenu
    End Function

    ' The rows of Sql in DBAdmin.mdb, each as its values joined by "|".
    Private Shared Function Values(ByVal Sql As String) As String()
        ' Null columns come out as empty text, because DBNull turns into an empty string when
        ' joined. That is why header-only or line-only columns show up as "||" in the expected
        ' rows.
        Return Rows("logs/DBAdmin.mdb", Sql).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
    End Function

    ' What the receipt printer stand-in printed.
    Private Shared Function Printed() As String
        Dim f As String = Path.Combine(Folder, "printer", "default.txt")
        ' Returns an empty string when nothing has been printed, so a test can assert that a sale
        ' printed nothing.
        Return If(File.Exists(f), File.ReadAllText(f), "")
    End Function

    ' The data a report viewer shows (the report's data source).
    Private Shared Function Shown(ByVal Viewer As Object) As DataSet
        ' The viewer is late bound through Object, so ReportSource is read without referencing the
        ' report types here.
        Dim Report As Object = Viewer.ReportSource
        Dim t As Type = Report.GetType()
        ' The field is looked up for each class from the report's own type upward, because
        ' GetField with NonPublic does not return private fields declared on base classes. If no
        ' class declares it, t becomes Nothing and the loop throws.
        While t.GetField("DataSource", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) Is Nothing
            t = t.BaseType
        End While
        Return t.GetField("DataSource", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Report)
    End Function

    ' Rice found by the item search and Soap scanned, in the classic window.
    Private Shared Sub AddRiceAndSoap(ByVal f As frmPOSQuickEntry)
        f.txtSearchItem.Focus()
        f.txtSearchItem.Text = "Rice"
        ' A key-up with an ordinary letter key runs the item search on the text typed so far, as
        ' typing does. Enter is kept for the barcode box below.
        Raise(f.txtSearchItem, "OnKeyUp", New KeyEventArgs(Keys.E))
        ' A content click on row 0 adds the first hit with the quantity in its row, which is 1
        ' unless a test sets clmSearchQty first.
        Raise(f.dgvSearchItem, "OnCellContentClick", New DataGridViewCellEventArgs(0, 0))
        f.txtBarcode.Focus()
        f.txtBarcode.Text = "111"
        ' Enter in the barcode box adds the item with that barcode. Barcode 111 is Soap, at 100.00
        ' and no line discount.
        Raise(f.txtBarcode, "OnKeyUp", New KeyEventArgs(Keys.Enter))
    End Sub

    ' Picks the item of a bound combo box whose value is Value, as the user does.
    Private Shared Sub Pick(ByVal Box As ComboBox, ByVal Value As String)
        ' Empty text is appended so that a DBNull or Nothing value compares as empty text. First
        ' throws if no item carries Value, which makes a missing choice fail the test.
        Commit(Box, Box.Items.Cast(Of DataRowView).First(Function(r) r(Box.ValueMember) & "" = Value))
    End Sub

    ' A cash sale of Rice and Soap in the classic window (POS1: 350.00 less 25.00 discount).
    Private Shared Function ClassicSale(ByVal M As frmPOSMenu) As frmPOSQuickEntry
        M.mnSales.PerformClick()
        Dim f = Forms.frmPOSQuickEntry
        AddRiceAndSoap(f)
        ' The save posts the sale and, with the default receipt settings, prints it as well. The
        ' tests expect the sale number to be POS1 when this is the first sale.
        Press(f.tbrSave)
        Return f
    End Function

    ' The menu seeds the quick-sale defaults once, and its dashboard shows today's and this period's sales and the year's chart.
    <Fact>
    Public Sub MenuSeedsQuickSaleDefaultsOnceAndShowsTheSales()
        Run(Sub()
                LoggedIn()
                ' Other is the first day of next month, which ends up in a different month from
                ' today. In December, Mod 12 + 1 gives January of the same year, so both sales
                ' still fall in this year's chart. In March, for example, it gives April.
                Dim Today As String = Format(Now, "dd/MMM/yyyy"), Other As New Date(Now.Year, Now.Month Mod 12 + 1, 1)
                ' Both sales go straight into SalesTransactions as header rows (SerialNo 0): 480
                ' dated today and 120 in the other month. This lets the dashboard be checked
                ' without making a sale.
                Post(3, Stmt("insert into SalesTransactions(CompanyCode,AcctYear,VoucherNumber,SerialNo,TransSource,TransDate,ItemAmount) values('01',?,'POS7',0,'Sales',?,480)", CStr(Now.Year), Today),
                        Stmt("insert into SalesTransactions(CompanyCode,AcctYear,VoucherNumber,SerialNo,TransSource,TransDate,ItemAmount) values('01',?,'POS8',0,'Sales',?,120)", CStr(Now.Year), Format(Other, "dd/MMM/yyyy")))
                Click(Forms.frmParent.PicPOS)
                Dim M = Forms.frmPOSMenu
                Assert.Empty(Messages)
                Assert.True(M.Visible)
                ' These rows come only from opening the menu; nothing is posted to QuickPOS
                ' beforehand.
                Assert.Equal({"01|Customer|Regular", "01|Locations|main", "01|Description|POS Sales", "01|CustAddress|N/A", "01|PaymentMode|Cash"}, Values("select * from QuickPOS"))
                ' The default location is also written to dloc.txt in the logs folder.
                Assert.Equal("main", File.ReadAllText(Path.Combine(Folder, "logs", "dloc.txt")))
                ' Only POS7 is today's sale. The grid's cells are joined, so the order of its
                ' columns is checked along with their values.
                Assert.Equal({Today & "|POS7|480.00|Sales"}, M.dgvToday.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))))
                ' The period grid also shows one row, since the other sale falls in a different
                ' month.
                Assert.Equal(1, M.dgvMonth.Rows.Count)
                Dim Chart As DataTable = M.chtDailySales.DataSource
                Assert.Equal(12, Chart.Rows.Count)
                ' Chart rows are indexed by month minus one, so each sale lands in the row of its
                ' own month.
                Assert.Equal(480.0, Chart.Rows(Now.Month - 1)("TransAmount"))
                Assert.Equal(120.0, Chart.Rows(Other.Month - 1)("TransAmount"))
                M.Close()
                ' The Customer default is changed by hand between two openings of the menu.
                Post(3, "update QuickPOS set ParamValue='Walk-in' where ParamName='Customer'")
                Click(Forms.frmParent.PicPOS)
                ' The second opening keeps Walk-in, which shows the defaults are only seeded when
                ' they are missing and are not written over.
                Assert.Equal({"Walk-in", "main", "POS Sales", "N/A", "Cash"}, Values("select ParamValue from QuickPOS"))
            End Sub)
    End Sub

    ' Classic: a sale of two items, found by search and by barcode, is saved with its line discount,
    ' posted to sales and stock, and its receipt printed on the receipt printer; the window moves to the next number.
    <Fact>
    Public Sub ClassicWindowSavesPostsAndPrintsASale()
        Run(Sub()
                Menu("Classic").mnSales.PerformClick()
                Dim f = Forms.frmPOSQuickEntry
                ' A new sale starts with the next number and with the quick-sale defaults: the
                ' Regular customer, the main location and Cash.
                Assert.Equal({"Point Of Sales Window", "POS1", "Regular", "main", "Cash"}, {f.Text, f.txtSalesNumber.Text, f.txtCustomer.Text, f.cmbLocation.SelectedValue, f.cmbPaymentMode.SelectedValue})
                AddRiceAndSoap(f)
                ' Rice 250.00 with its 10% line discount (25) plus Soap 100.00 gives 350.00 in
                ' total, less 25, for a net of 325.00.
                Assert.Equal({"350.00", "25", "325.00"}, {f.txtTotalItems.Text, f.txtDiscount.Text, f.txtNetSalesValue.Text})
                Press(f.tbrSave)
                ' The save message comes before the print message, and no other message appears.
                Assert.Equal({"Sales with Sales Number-> POS1 Added Successfully", "Receipt finished printing!"}, Messages.ToArray())
                ' The header row (SerialNo 0) holds the gross amount and the discount. VAT is 0
                ' because no VAT rate is set.
                Assert.Equal({"0|350|25|0|Regular|Regular|Cash"}, Values("select SerialNo,TotalAmountReceived,Discount,VAT,CustomerType,CustomerCode,ReceivingMode from Sales where VoucherNumber='POS1' and SerialNo=0"))
                Assert.Equal({"1|RICE|1|250|25", "2|SOAP|1|100|0"}, Values("select SerialNo,StockItem,ItemQty,ItemAmount,Discount from Sales where VoucherNumber='POS1' and SerialNo<>0 order by SerialNo"))
                ' In SalesTransactions the header carries the net value (350 − 25 = 325) and each
                ' line its gross amount.
                Assert.Equal({"0|325|", "1|250|RICE", "2|100|SOAP"}, Values("select SerialNo,ItemAmount,StockItem from SalesTransactions where VoucherNumber='POS1' order by SerialNo"))
                ' Each item leaves the main location as a credit (C) of one unit.
                Assert.Equal({"RICE|main|1|C", "SOAP|main|1|C"}, Values("select ItemCode,StockLocations,ItemQty,DebitCredit from StockTransactions where VoucherNumber='POS1' order by ItemCode"))
                ' The receipt printer's output is text with Name=Value fields, so single fields
                ' can be checked with Contains.
                Assert.Contains("VoucherNumber=POS1;", Printed())
                Assert.Contains("Description=Rice Bag; Amount=250", Printed())
                Assert.Contains("Description=Discount; Amount=25", Printed())
                ' After the save the window moves on to POS2 and empties its grid, ready for the
                ' next sale.
                Assert.Equal({"POS2", 0}, {f.txtSalesNumber.Text, f.dgvSales.Rows.Count})
            End Sub)
    End Sub

    ' Classic, with negative stock not allowed: an item whose code has a quote is added to the sale when its stock
    ' covers the quantity.
    <Fact>
    Public Sub ClassicWindowAddsAnItemWithAQuoteInItsCodeFromItsStock()
        Run(Sub()
                ' With negative stock refused, an item can only be added when its stock at the
                ' location covers the quantity.
                Dim M = Menu("Classic", "POSAllowNegativeStockOnSales=No")
                Dim Y = Forms.frmParent.AcctYear
                ' The doubled quote in the SQL stores the code as O'NEIL. Its opening balance is a
                ' debit (D) of 5 at main, dated 1 January of the accounting year, so 2 is covered.
                Post(3, "insert into StockItems(CompanyCode,ItemCode,StockDesc,UnitOfMeasure,AltUnitOfMeasure,BulkRetFactor,UnitPrice,AltUnitPrice,UnitCostPrice,AltUnitCostPrice,UPC,DiscountRate,ItemGroup,ItemSubGroup,UnitPrice2,BulkQty,RemoveFromReport) values('01','O''NEIL','Baked Beans','Tin','',1,80,0,50,0,'333',0,'GRP','FOOD',0,0,'No')",
                        Stmt("insert into StockTransactions values('01',?,'OB1','main','Opening Balance','O''NEIL',5,?,1,1,0,'D',2)", CStr(Y), "01/Jan/" & Y))
                M.mnSales.PerformClick()
                Dim f = Forms.frmPOSQuickEntry
                f.txtSearchItem.Focus()
                f.txtSearchItem.Text = "Beans"
                Raise(f.txtSearchItem, "OnKeyUp", New KeyEventArgs(Keys.E))
                ' The quantity is set in the search row before the content click, because the
                ' click adds the row with that quantity.
                f.dgvSearchItem.Rows(0).Cells("clmSearchQty").Value = 2
                Raise(f.dgvSearchItem, "OnCellContentClick", New DataGridViewCellEventArgs(0, 0))
                ' No message means the stock check passed, and the quote in the code did not break
                ' any query the window ran.
                Assert.Empty(Messages)
                Assert.Equal({"O'NEIL|2"}, f.dgvSales.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("clmStockItemCode").Value & "|" & r.Cells("clmQty").Value))
            End Sub)
    End Sub

    ' Touch Screen: an item picked from its subgroup's list with a quantity, another scanned; sold and printed.
    <Fact>
    Public Sub TouchScreenWindowSellsFromTheItemListAndByBarcode()
        Run(Sub()
                Menu("Touch Screen").mnSales.PerformClick()
                Dim f = Forms.frmSalesTouchScreen
                Assert.Equal({"POS1", "Regular", "main", "Cash"}, {f.txtSalesNumber.Text, f.txtCustomer.Text, f.cmbLocation.SelectedValue, f.cmbPaymentMode.SelectedValue})
                ' The list first shows the subgroups, here only Food, and clicking a subgroup then
                ' lists its items.
                Assert.Equal({"Food"}, f.lvwStockItems.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                ' FocusedItem is set before each click because the click handler acts on the
                ' focused item, not on the mouse position.
                f.lvwStockItems.FocusedItem = f.lvwStockItems.Items(0)
                Raise(f.lvwStockItems, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                f.lvwStockItems.FocusedItem = f.lvwStockItems.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Rice Bag")
                Raise(f.lvwStockItems, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                ' The quantity is typed before Add Item so the line takes 2 bags.
                f.txtQty.Text = "2"
                Click(f.btnAddItem)
                f.txtBarcode.Text = "111"
                Raise(f.txtBarcode, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                ' Two Rice at 250 is 500, with a 10% discount of 50. Adding Soap at 100 gives
                ' 600.00 in total, less 50, for a net of 550.00.
                Assert.Equal({"600.00", "50", "550.00"}, {f.lblTotalItems.Text, f.txtDiscount.Text, f.lblNetSalesValue.Text})
                Click(f.btnSell)
                Assert.Equal({"Sales with Sales Number-> POS1 Added Successfully", "Receipt finished printing!"}, Messages.ToArray())
                ' coalesce puts the header's received amount and the lines' amounts in one column:
                ' the header 600/50, Rice 500/50, Soap 100/0.
                Assert.Equal({"0|600|50", "1|500|50", "2|100|0"}, Values("select SerialNo,coalesce(TotalAmountReceived,ItemAmount),Discount from Sales where VoucherNumber='POS1' order by SerialNo"))
                Assert.Equal({"0|550"}, Values("select SerialNo,ItemAmount from SalesTransactions where VoucherNumber='POS1' and SerialNo=0"))
                Assert.Equal({"RICE|2", "SOAP|1"}, Values("select ItemCode,ItemQty from StockTransactions where VoucherNumber='POS1' order by ItemCode"))
                ' The receipt line shows the unit price and the quantity with its unit.
                Assert.Contains("Description=Rice Bag; Amount=500; UnitCost=250; ScreenQty=2 Bag", Printed())
                Assert.Equal("POS2", f.txtSalesNumber.Text)
            End Sub)
    End Sub

    ' Custom 1: a sale to a registered customer is saved without moving stock, whose delivery the delivery
    ' note that opens next records; printing waits for that delivery note.
    <Fact>
    Public Sub Custom1WindowSellsToACustomerAndLeavesDeliveryToTheDeliveryNote()
        Run(Sub()
                Menu("Custom 1").mnSales.PerformClick()
                Dim f = Forms.frmSalesCustom1
                Assert.Equal({"POS1", "main"}, {f.txtSalesNumber.Text, f.cmbLocation.SelectedValue})
                f.txtSearchItem.Focus()
                f.txtSearchItem.Text = "Rice"
                Raise(f.txtSearchItem, "OnKeyUp", New KeyEventArgs(Keys.E))
                ' The current cell is put on the first hit before the content click, as a user's
                ' click on that row would do.
                f.dgvSearchItem.CurrentCell = f.dgvSearchItem.Rows(0).Cells(1)
                Raise(f.dgvSearchItem, "OnCellContentClick", New DataGridViewCellEventArgs(0, 0))
                f.txtBarcode.Focus()
                f.txtBarcode.Text = "111"
                Raise(f.txtBarcode, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                ' Choosing a registered customer and Cash through the bound combo boxes fires the
                ' same selection events the user's choice fires.
                Pick(f.cmbCustomer, "C001")
                Pick(f.cmbPaymentMode, "Cash")
                Assert.Equal({"350.00", "25", "325.00"}, {f.txtTotalItems.Text, f.txtDiscount.Text, f.txtNetSalesValue.Text})
                Press(f.tbrSave)
                ' Only the save message appears; nothing is printed on save in this window.
                Assert.Equal({"Sales with Sales Number-> POS1 Added Successfully"}, Messages.ToArray())
                ' The header records the registered customer C001 and DeliverItems No, so the
                ' goods have not yet left.
                Assert.Equal({"0|350|25|Registered|C001|No", "1|250|25|||", "2|100|0|||"},
                             Values("select SerialNo,coalesce(TotalAmountReceived,ItemAmount),Discount,CustomerType,CustomerCode,DeliverItems from Sales where VoucherNumber='POS1' order by SerialNo"))
                ' The customer's account gets one sale entry (S) for the net 325.
                Assert.Equal({"C001|S|325"}, Values("select CustomerNo,DebitCredit,TransAmount from CustomerTransactions where VoucherNumber='POS1'"))
                ' No stock moves at all until the delivery note records the delivery.
                Assert.Empty(Values("select * from StockTransactions"))
                Assert.True(Forms.frmDeliveryNote.Visible)
                Messages.Clear()
                Press(f.tbrPrint)
                ' Print refuses while no delivery note exists for the sale.
                Assert.Equal({"You cannot print a sale without creating the delivery note"}, Messages.ToArray())
            End Sub)
    End Sub

    ' Container Count: each line carries the containers (count and kind) the goods leave in; they are saved
    ' with the sale and printed on the receipt.
    <Fact>
    Public Sub ContainerWindowSavesTheContainersOfEachLine()
        Run(Sub()
                Menu("Container Count").mnSales.PerformClick()
                Dim f = Forms.frmSalesContainer
                Assert.Equal({"POS1", "Regular", "main", "Cash"}, {f.txtSalesNumber.Text, f.txtCustomer.Text, f.cmbLocation.SelectedValue, f.cmbPaymentMode.SelectedValue})
                For Each Item In {"Rice", "Soap"}
                    f.txtSearchItem.Focus()
                    f.txtSearchItem.Text = Item
                    Raise(f.txtSearchItem, "OnKeyUp", New KeyEventArgs(Keys.E))
                    ' Each search row carries a container count and kind, which the content click
                    ' adds to its line: 3 sacks with the Rice and 1 carton with the Soap.
                    f.dgvSearchItem.Rows(0).Cells("clmSearchBottleQty").Value = If(Item = "Rice", 3, 1)
                    f.dgvSearchItem.Rows(0).Cells("clmSearchBottleDesc").Value = If(Item = "Rice", "Sack", "Carton")
                    f.dgvSearchItem.CurrentCell = f.dgvSearchItem.Rows(0).Cells(1)
                    Raise(f.dgvSearchItem, "OnCellContentClick", New DataGridViewCellEventArgs(0, 0))
                Next
                ' Net equals total here (350.00): the Rice's 10% line discount is not applied in
                ' this window.
                Assert.Equal({"350.00", "350.00"}, {f.txtTotalItems.Text, f.txtNetSalesValue.Text})
                Press(f.tbrSave)
                Assert.Equal({"Sales with Sales Number-> POS1 Added Successfully", "Receipt finished printing!"}, Messages.ToArray())
                Assert.Equal({"1|RICE|250", "2|SOAP|100"}, Values("select SerialNo,StockItem,ItemAmount from Sales where VoucherNumber='POS1' and SerialNo<>0 order by SerialNo"))
                ' One ContainerItems row is saved per line, holding its count and kind.
                Assert.Equal({"3|Sack", "1|Carton"}, Values("select ItemQty,ContainerName from ContainerItems where VoucherNumber='POS1'"))
                ' The receipt totals the containers over all lines: 3 + 1 = 4.
                Assert.Contains("TotalBottles=Total Bottles = 4", Printed())
            End Sub)
    End Sub

    ' The container window totals 2 scans of an item at 2,400.00 as 4,800.00, not from the formatted text's leading 2.
    <Fact>
    Public Sub ContainerWindowTotalsThousands()
        Run(Sub()
                Dim M = Menu("Container Count")
                ' The price is raised to 2400 after the menu opens but before the sales window
                ' opens, so the window reads the new price.
                Post(3, "update StockItems set UnitPrice=2400 where ItemCode='RICE'")
                M.mnSales.PerformClick()
                Dim f = Forms.frmSalesContainer
                For n = 1 To 2
                    f.txtBarcode.Text = "222"
                    ' Each Enter on barcode 222 adds the Rice at 2,400.00, so the running total
                    ' has to be summed from the numbers and not from formatted text.
                    Raise(f.txtBarcode, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                Next
                ' 2 × 2,400.00 = 4,800.00. Parsing the text "2,400.00" as a leading 2 would give a
                ' much smaller total.
                Assert.Equal("4,800.00", f.txtTotalItems.Text)
            End Sub)
    End Sub

    ' A credit invoice to a registered customer, part paid, debits the customer, records the payment as a
    ' receipt and opens frmSalesPrint with the invoice for printing.
    <Fact>
    Public Sub InvoiceDebitsTheCustomerRecordsThePaymentAndOpensForPrinting()
        Run(Sub()
                Menu("Classic").mnInvoice.PerformClick()
                Dim f = Forms.frmPOSQuickEntry
                ' mnInvoice opens the same quick-entry form, titled as an invoice and numbered
                ' from INV1 on its own.
                Assert.Equal({"Credit Sales Invoice", "INV1"}, {f.Text, f.txtSalesNumber.Text})
                ' An invoice has no customer type to choose; it is always made to a registered
                ' customer.
                Assert.False(f.cmbCustomerType.Visible)
                Pick(f.cmbCustomer, "C001")
                Pick(f.cmbLocation, "main")
                AddRiceAndSoap(f)
                f.txtPaid.Text = "100"
                Press(f.tbrSave)
                ' The first save is refused for a blank description, before anything else is
                ' checked.
                Assert.Equal({"Description cannot be blank"}, Messages.ToArray())
                Messages.Clear()
                f.txtDescription.Text = "Goods on credit"
                Press(f.tbrSave)
                Assert.Equal({"Invoice with Invoice Number-> INV1 Added Successfully"}, Messages.ToArray())
                ' FinishedPayment stays N because only 100 of the net 325 is paid. The header
                ' total is the gross 350 with a discount of 25.
                Assert.Equal({"0|C001|350|25|N|Goods on credit", "1|RICE|250|25||", "2|SOAP|100|0||"},
                             Values("select SerialNo,coalesce(CustomerCode,StockItem),coalesce(TotalInvoiceAmount,ItemAmount),Discount,FinishedPayment,ItemDesc from Invoices where VoucherNumber='INV1' order by SerialNo"))
                ' Ordering DebitCredit descending puts D before C. The invoice debits the customer
                ' with the net 325, and the 100 paid is credited as a receipt.
                Assert.Equal({"Invoice|D|325", "Receipt|C|100"}, Values("select TransSource,DebitCredit,TransAmount from CustomerTransactions where CustomerNo='C001' order by DebitCredit desc"))
                ' The payment is also kept as a receipt under the invoice's number, with a header
                ' row and one line of 100.
                Assert.Equal({"0|100|C001", "1|100|"}, Values("select SerialNo,ItemAmount,CustomerCode from Receipts where VoucherNumber='INV1' order by SerialNo"))
                ' Unlike the Custom 1 sale, an invoice moves stock as soon as it is saved.
                Assert.Equal({"RICE", "SOAP"}, Values("select ItemCode from StockTransactions where VoucherNumber='INV1' order by ItemCode"))
                Dim P = Forms.frmSalesPrint
                Assert.True(P.Visible)
                Assert.Equal("Sales Invoice", P.Text)
                ' The checks read the report's own data source, not the printed output. The header
                ' row carries the customer's registered address and phone.
                Dim Head As DataRow = Shown(P.CrystalReportViewer1).Tables("SalesHead").Rows(0)
                Assert.Equal({"INV1", "Registered", "2 Market Road", "08030000001"}, {Head("VoucherNumber"), Head("CustomerType"), Head("CustomerAddress"), Head("CustomerPhoneNo")})
                ' Counting lines with an amount and a serial number above 0 leaves out any summary
                ' rows, so the two items are counted.
                Assert.Equal(2, Shown(P.CrystalReportViewer1).Tables("Sales").Select("Amount>0 and SerialNumber>0").Length)
            End Sub)
    End Sub

    ' A proforma invoice for a walk-in customer is only a quotation: saved, previewed, neither posted nor stocked.
    <Fact>
    Public Sub ProformaInvoiceIsSavedAndPreviewedWithoutPosting()
        Run(Sub()
                Menu("Classic").mnProformaInvoice.PerformClick()
                Dim f = Forms.frmPOSQuickEntry
                ' Proforma invoices have their own PI numbering and, unlike invoices, let the
                ' customer type be chosen.
                Assert.Equal({"Proforma Invoice", "PI1", "Regular"}, {f.Text, f.txtSalesNumber.Text, f.cmbCustomerType.SelectedItem})
                AddRiceAndSoap(f)
                ' A walk-in customer's name is typed in rather than picked, and it is saved as the
                ' CustomerCode.
                f.txtCustomer.Text = "Bello Stores"
                f.txtDescription.Text = "Quotation"
                Press(f.tbrSave)
                Assert.Equal({"Proforma Invoice with Proforma Invoice Number-> PI1 Added Successfully"}, Messages.ToArray())
                Assert.Equal({"0|Regular|Bello Stores|350|25", "1|||250|25", "2|||100|0"},
                             Values("select SerialNo,CustomerType,CustomerCode,coalesce(TotalInvoiceAmount,ItemAmount),Discount from ProformaInvoice where VoucherNumber='PI1' order by SerialNo"))
                ' Saving a proforma posts nothing to sales and moves no stock.
                Assert.Empty(Values("select * from SalesTransactions"))
                Assert.Empty(Values("select * from StockTransactions"))
                Dim P = Forms.frmSalesPrint
                Assert.Equal({True, "Proforma Invoice"}, {P.Visible, P.Text})
                ' The preview shows the typed name as the customer's name.
                Assert.Equal("Bello Stores", Shown(P.CrystalReportViewer1).Tables("SalesHead").Rows(0)("CustomerName"))
            End Sub)
    End Sub

    ' A sales order is taken without posting; the sales window offers it, a sale made from it takes its lines
    ' and uses it up, and a used-up order can no longer be changed.
    <Fact>
    Public Sub SalesOrderIsTakenSoldAndUsedUp()
        Run(Sub()
                Dim M = Menu("Classic")
                M.mnSalesOrder.PerformClick()
                Dim f = Forms.frmPOSQuickEntry
                Assert.Equal({"Sales Order", "SO1"}, {f.Text, f.txtSalesNumber.Text})
                AddRiceAndSoap(f)
                Press(f.tbrSave)
                Assert.Equal({"Sales Order with Sales Order Number-> SO1 Added Successfully"}, Messages.ToArray())
                ' AttachTo stays empty until a sale uses the order.
                Assert.Equal({"0|350|", "1|250|", "2|100|"}, Values("select SerialNo,coalesce(TotalAmountReceived,ItemAmount),AttachTo from SalesOrder where VoucherNumber='SO1' order by SerialNo"))
                ' Taking an order posts no sales transaction.
                Assert.Empty(Values("select * from SalesTransactions"))
                Messages.Clear()
                M.mnSales.PerformClick()
                f = Forms.frmPOSQuickEntry
                ' Only orders that have not been used up are offered, after a blank first entry.
                Assert.Equal({"", "SO1"}, f.cmbSalesOrder.Items.Cast(Of DataRowView).Select(Function(r) r("VoucherNumber")))
                Pick(f.cmbSalesOrder, "SO1")
                ' Choosing the order fills the sale's grid with its lines.
                Assert.Equal({"Rice Bag", "Bath Soap"}, f.dgvSales.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("clmStockItem").Value))
                Press(f.tbrSave)
                ' Messages(0) is used because the sale also prints, which adds a second message.
                Assert.Equal("Sales with Sales Number-> POS1 Added Successfully", Messages(0))
                Assert.Equal({"SO1"}, Values("select OrderNo from Sales where VoucherNumber='POS1' and SerialNo=0"))
                ' The link is kept on both sides: the sale holds OrderNo SO1, and the order's
                ' AttachTo holds POS1.
                Assert.Equal({"POS1"}, Values("select AttachTo from SalesOrder where VoucherNumber='SO1' and SerialNo=0"))
                ' Once used, SO1 drops out of the list.
                Assert.Equal({""}, f.cmbSalesOrder.Items.Cast(Of DataRowView).Select(Function(r) r("VoucherNumber")))
                M.mnSalesOrder.PerformClick()
                f = Forms.frmPOSQuickEntry
                f.txtSalesNumber.Text = "SO1"
                ' Enter in the number box calls up a saved order by its number.
                Raise(f.txtSalesNumber, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                Messages.Clear()
                Press(f.tbrSave)
                ' The save is refused as long as the sale made from the order exists.
                Assert.Equal({"This Sales Order has been used up for a Sale, please delete Sale before working on this Sales Order"}, Messages.ToArray())
            End Sub)
    End Sub

    ' A saved sale called up again prints again on the receipt printer; an unsaved one does not print.
    <Fact>
    Public Sub SavedSaleReprintsOnTheReceiptPrinter()
        Run(Sub()
                Dim f = ClassicSale(Menu("Classic"))
                Messages.Clear()
                ' After the save the window holds no saved record, so Print refuses.
                Press(f.tbrPrint)
                Assert.Equal({"record not in Database for print, please save record before printing"}, Messages.ToArray())
                f.txtSalesNumber.Text = "POS1"
                ' Enter on a saved sale's number loads it again with its totals.
                Raise(f.txtSalesNumber, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                Assert.Equal({"350.00", "25", "325.00"}, {f.txtTotalItems.Text, f.txtDiscount.Text, f.txtNetSalesValue.Text})
                Messages.Clear()
                Press(f.tbrPrint)
                Assert.Equal({"Receipt finished printing!"}, Messages.ToArray())
                ' Each job in the printer file begins with a marker line, so the number of markers
                ' counts the jobs: one from the save and one from the reprint.
                Assert.Equal(2, Printed().Split({"==== print job"}, StringSplitOptions.None).Length - 1)
            End Sub)
    End Sub

    ' Opens Sales Returns from the menu and loads the sale POS1, as typing its number and leaving the box does.
    Private Shared Function ReturnAgainstPOS1(ByVal M As frmPOSMenu) As frmSalesReturn
        M.mnSalesReturns.PerformClick()
        Dim f = Forms.frmSalesReturn
        f.txtSalesNumber.Text = "POS1"
        ' The sale is loaded when the box loses focus, so the form must already have its number at
        ' that point.
        Raise(f.txtSalesNumber, "OnLostFocus", EventArgs.Empty)
        Return f
    End Function

    ' Calls up the first return that the lookup lists, as a double click on its row does.
    Private Shared Sub CallUpFirstReturn(ByVal f As frmSalesReturn)
        ' The lookup dialog is answered by double-clicking its first row, which loads that return
        ' into the form before Lookup returns.
        Dialogs("frmSalesReturnLK") = Sub(d) Raise(DirectCast(d, frmSalesReturnLK).dgvReturns, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
        Click(f.btnLookup)
    End Sub

    ' A return against a sale takes back no more than was bought and puts the goods back in stock;
    ' the lookup lists it.
    <Fact>
    Public Sub ReturnAgainstASaleRestocksNoMoreThanWasBought()
        Run(Sub()
                Dim M = Menu("Classic")
                ClassicSale(M)
                Messages.Clear()
                M.mnSalesReturns.PerformClick()
                Dim f = Forms.frmSalesReturn
                ' Returns have their own numbering, starting at SR1.
                Assert.Equal("SR1", f.txtReturnNumber.Text)
                f.txtSalesNumber.Text = "POS1"
                Raise(f.txtSalesNumber, "OnLostFocus", EventArgs.Empty)
                ' The loaded lines show what was bought and the gross line total, 250.00 for the
                ' Rice with no discount taken off.
                Assert.Equal({"Rice Bag|1|250.00", "Bath Soap|1|100.00"}, f.dgvSales.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("clmStockItem").Value & "|" & r.Cells("clmQtyBought").Value & "|" & r.Cells("clmTotal").Value))
                f.txtDescription.Text = "Torn bag"
                f.dgvSales.Rows(0).Cells("clmQty").Value = 2
                Press(f.tbrSave)
                ' The save checks each row's returned quantity against the quantity bought,
                ' reports the row's number and saves nothing.
                Assert.Equal({"Qty Returned cannot be greater than qty bought on Row-> 1"}, Messages.ToArray())
                Assert.Empty(Values("select * from SalesReturns"))
                Messages.Clear()
                ' The current cell is set and RowValidating raised so the form works out the row
                ' again, as it does when a user leaves the row.
                f.dgvSales.CurrentCell = f.dgvSales.Rows(0).Cells("clmQty")
                f.dgvSales.Rows(0).Cells("clmQty").Value = 1
                Raise(f.dgvSales, "OnRowValidating", New DataGridViewCellCancelEventArgs(0, 0))
                Dim Soap As DataGridViewRow = f.dgvSales.Rows(1)
                f.dgvSales.Rows.Remove(Soap)
                ' Rows.Remove does not raise UserDeletedRow, because WinForms raises that event
                ' only for deletions by the user. It is raised here so the form drops the Soap
                ' line as it would for a user.
                Raise(f.dgvSales, "OnUserDeletedRow", New DataGridViewRowEventArgs(Soap))
                Press(f.tbrSave)
                Assert.Equal({"Sales Returns with Return Number Number-> SR1 Added Successfully"}, Messages.ToArray())
                ' The return total is the Rice's gross 250, and the header also records the sale
                ' it is against.
                Assert.Equal({"0|POS1|250|Regular|Torn bag", "1||250||"}, Values("select SerialNo,SalesNumber,TotalAmountReturned,CustomerType,ItemDesc from SalesReturns where VoucherNumber='SR1' order by SerialNo"))
                Assert.Equal({"1|RICE|1|1"}, Values("select SerialNo,StockItem,ItemQty,QtyBought from SalesReturns where VoucherNumber='SR1' and SerialNo<>0"))
                ' The Rice now has its sale credit (C) and a return debit (D) of the same
                ' quantity, so its stock is back.
                Assert.Equal({"Sales|C|1", "Sales Returns|D|1"}, Values("select TransSource,DebitCredit,ItemQty from StockTransactions where ItemCode='RICE' order by TransSource"))
                CallUpFirstReturn(f)
                ' Calling the return up again shows its number, the sale and the total.
                Assert.Equal({"SR1", "POS1", "250.00"}, {f.txtReturnNumber.Text, f.txtSalesNumber.Text, f.txtTotalValue.Text})
            End Sub)
    End Sub

    ' A part bag of rice (no alternative unit) sold and returned comes back as that part, with no retail remainder, when saved and called up.
    <Fact>
    Public Sub ReturnOfAPartUnitWithoutAlternativeUnitKeepsItsQuantity()
        Run(Sub()
                Dim M = Menu("Classic")
                M.mnSales.PerformClick()
                Dim s = Forms.frmPOSQuickEntry
                s.txtSearchItem.Text = "Rice"
                Raise(s.txtSearchItem, "OnKeyUp", New KeyEventArgs(Keys.E))
                ' A fractional quantity of 1.75 bags is sold, and the item has no alternative
                ' unit.
                s.dgvSearchItem.Rows(0).Cells("clmSearchQty").Value = 1.75
                Raise(s.dgvSearchItem, "OnCellContentClick", New DataGridViewCellEventArgs(0, 0))
                Press(s.tbrSave)
                Dim f = ReturnAgainstPOS1(M)
                f.txtDescription.Text = "Wet"
                Messages.Clear()
                Press(f.tbrSave)
                Assert.Equal({"Sales Returns with Return Number Number-> SR1 Added Successfully"}, Messages.ToArray())
                ' The whole 1.75 is returned, since the quantity bought is the default returned
                ' quantity.
                Assert.Equal({"RICE|1.75|1.75"}, Values("select StockItem,ItemQty,QtyBought from SalesReturns where VoucherNumber='SR1' and SerialNo<>0"))
                CallUpFirstReturn(f)
                Dim r = f.dgvSales.Rows(0)
                ' When called up again, the 1.75 stays as whole units and no part is split off as
                ' retail units (AltQty 0).
                Assert.Equal("1.75|0|1.75|0", r.Cells("clmQty").Value & "|" & r.Cells("clmAltQty").Value & "|" & r.Cells("clmQtyBought").Value & "|" & r.Cells("clmQtyBoughtRet").Value)
            End Sub)
    End Sub

    ' A return of retail units alone (no whole bag) is called up with a unit price of 0, not a division by zero, so its line total stays a number.
    <Fact>
    Public Sub ReturnOfRetailUnitsAloneIsCalledUpWithANumericTotal()
        Run(Sub()
                Dim M = Menu("Classic")
                ClassicSale(M)
                ' The Rice is given an alternative unit with 12 per bag, and the sold line is
                ' changed to 5 at that factor.
                Post(3, "update StockItems set AltUnitOfMeasure='Cup',BulkRetFactor=12 where ItemCode='RICE'", "update Sales set ItemQty=5,BulkRetFact=12 where StockItem='RICE'")
                ' The stock item data is loaded again so the form sees the new alternative unit.
                LoadDataSets.StockItem("Load", "Y", "", "No")
                Dim f = ReturnAgainstPOS1(M)
                ' Only the Rice line is returned.
                f.dgvSales.Rows.RemoveAt(1)
                f.txtDescription.Text = "Wet"
                Press(f.tbrSave)
                Assert.Equal({"RICE|5|250"}, Values("select StockItem,ItemQty,TotalAmountReturned from SalesReturns where VoucherNumber='SR1' and SerialNo<>0"))
                CallUpFirstReturn(f)
                ' Called up, the line holds no whole bags and 5 retail units. Its unit price is 0
                ' rather than the amount divided by the zero whole quantity.
                Assert.Equal("0|5|0", f.dgvSales.Rows(0).Cells("clmQty").Value & "|" & f.dgvSales.Rows(0).Cells("clmAltQty").Value & "|" & f.dgvSales.Rows(0).Cells("clmUnitPrice").Value)
                f.dgvSales.CurrentCell = f.dgvSales.Rows(0).Cells("clmQty")
                Raise(f.dgvSales, "OnRowValidating", New DataGridViewCellCancelEventArgs(0, 0))
                ' Validating the row then gives a total of 0.00 from that price, a number rather
                ' than an error.
                Assert.Equal("0.00", f.txtTotalValue.Text)
            End Sub)
    End Sub

    ' An expense is saved with the next voucher number, listed with the total, called up again and printed as a voucher.
    <Fact>
    Public Sub ExpenseIsSavedListedAndPrinted()
        Run(Sub()
                Menu("Classic").mnExpensesManager.PerformClick()
                Dim f = Forms.frmExpensesManager
                ' The next voucher number, EXP1, is shown before anything has been saved.
                Assert.Equal("EXP1", f.txtVoucherNumber.Text)
                f.txtPayee.Text = "Power Company"
                f.txtAmount.Text = "1500"
                Click(f.btnSave)
                ' The description is checked first; the payee and amount alone are not enough to
                ' save.
                Assert.Equal({"Description cannot be blank"}, Messages.ToArray())
                Messages.Clear()
                f.txtDescription.Text = "Electricity bill"
                Pick(f.cmbPaymentMode, "Cash")
                Click(f.btnSave)
                Assert.Equal({"Expense EXP1 saved"}, Messages.ToArray())
                Assert.Equal({"EXP1|Power Company|Electricity bill|Cash|1500"}, Values("select VoucherNumber,PayeesName,ItemDesc,PaymentMode,TotalAmountPaid from ExpensesManager"))
                ' After the save the number moves on to EXP2, and the grid and the total list the
                ' saved expense.
                Assert.Equal({"EXP2", "Total: 1,500.00", "1"}, {f.txtVoucherNumber.Text, f.lblTotal.Text, f.dgvExpenses.Rows.Count.ToString()})
                ' A double click on a row loads that expense back into the fields, with the amount
                ' formatted.
                Raise(f.dgvExpenses, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
                Assert.Equal({"EXP1", "Power Company", "1,500.00"}, {f.txtVoucherNumber.Text, f.txtPayee.Text, f.txtAmount.Text})
                Click(f.btnPrint)
                Assert.True(Forms.frmPaymentPrint.Visible)
                Dim Head As DataRow = Shown(Forms.frmPaymentPrint.CrystalReportViewer1).Tables("PaymentHead").Rows(0)
                ' The voucher prints as an expense voucher with the unformatted amount.
                Assert.Equal({"EXPENSE VOUCHER", "EXP1", "Power Company", "1500"}, {Head("ReportTitle"), Head("VoucherNumber"), Head("PayeesName"), Head("TotalAmountPaid").ToString()})
            End Sub)
    End Sub

    ' Under the global loyalty rule a registered customer earns a share of the net sale in points, shown in the
    ' loyalty window and on the next sale; points cannot pay for more than the customer has.
    <Fact>
    Public Sub SalesEarnLoyaltyPointsThatCanOnlyPayUpToTheBalance()
        Run(Sub()
                ' Under the global rule, a registered customer earns 10% of the net sale value in
                ' points.
                Dim M = Menu("Classic", "POSLoyaltyGlobalRule=Yes", "POSLoyaltyGlobalRuleMethod=Percentage of Net Sales Value", "POSLoyaltyGlobalRuleValue=10")
                M.mnSales.PerformClick()
                Dim f = Forms.frmPOSQuickEntry
                ' Choosing the Registered type first enables the choice of a registered customer.
                f.cmbCustomerType.SelectedItem = "Registered"
                Pick(f.cmbCustomer, "C001")
                AddRiceAndSoap(f)
                ' 10% of the net 325.00 gives 32.50 points.
                Assert.Equal("32.50", f.txtTotalPoints.Text)
                Press(f.tbrSave)
                Assert.Equal("Sales with Sales Number-> POS1 Added Successfully", Messages(0))
                ' The points earned are recorded as a credit (C) to the customer.
                Assert.Equal({"C001|POS1|C|32.5"}, Values("select CustomerNo,VoucherNumber,DebitCredit,LoyaltyPoint from LoyaltyCustomerTrans"))
                M.mnCustomerLoyalty.PerformClick()
                Dim L = Forms.frmLoyalty
                ' Earned 32.5, redeemed 0, balance 32.5.
                Assert.Equal({"C001|32.5|0|32.5"}, DirectCast(L.dgvCustomers.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r("CustomerNo"), r("PointsEarned"), r("PointsRedeemed"), r("Balance"))))
                ' The sale window is still open after the save and is used again for a second sale
                ' to the same customer.
                f.cmbCustomerType.SelectedItem = "Registered"
                Pick(f.cmbCustomer, "C001")
                ' Choosing the customer shows the points balance that can be redeemed.
                Assert.Equal("32.5", f.txtLoyaltyPoints.Text)
                AddRiceAndSoap(f)
                f.chkRewardPoints.Checked = True
                Messages.Clear()
                Press(f.tbrSave)
                ' Paying a 325 sale with points needs more than the 32.5 held, so the save is
                ' refused.
                Assert.Equal({"Accumulated Loyalty points is not enough to reward customer for this transaction"}, Messages.ToArray())
                ' Nothing is saved for the refused sale.
                Assert.Empty(Values("select * from Sales where VoucherNumber='POS2'"))
            End Sub)
    End Sub

    ' A sale to a registered customer texts the customer through the SMS gateway, and so do messages to
    ' the ticked customers; while the gateway cannot be reached, the sale's message waits in SMSLog for later sending.
    <Fact>
    Public Sub SMSGoesThroughTheGatewayOrWaitsInTheLog()
        Run(Sub()
                Dim M = Menu("Classic")
                ' The SMS account and its default message are set for company 01 before the sales
                ' window opens.
                Post(1, "insert into SMSSettings values('01','shop01','secret','MYSHOP','Thank you for buying')")
                M.mnSales.PerformClick()
                Dim f = Forms.frmPOSQuickEntry
                ' The same registered-customer sale is made twice, once with the gateway down and
                ' once with it running.
                Dim Sell = Sub()
                               f.cmbCustomerType.SelectedItem = "Registered"
                               Pick(f.cmbCustomer, "C001")
                               AddRiceAndSoap(f)
                               Press(f.tbrSave)
                           End Sub
                Sell()
                Assert.Equal("Sales with Sales Number-> POS1 Added Successfully", Messages(0))
                ' The scheduling message is matched only at its end.
                Assert.EndsWith("Error with SMS sending and has been scheduled for future processing", Messages(1))
                Assert.Equal({"Receipt finished printing!"}, Messages.Skip(2))
                ' The message that could not be sent waits in DBSystem.mdb's SMSLog, with the
                ' customer's phone and the account's client ID and sender.
                Assert.Equal({"Thank you for buying|08030000001|shop01|MYSHOP"}, Rows("logs/DBSystem.mdb", "select Message,PhoneNo,ClientID,Sender from SMSLog").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
                Messages.Clear()
                Dim Log As String = Path.Combine(Folder, "sms.log")
                ' The gateway listens on port 8765 and logs each request it gets to sms.log.
                Dim Gateway = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Folder, "SmsGateway.exe") & """ 8765 """ & Log & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Try
                    ' The test waits for the gateway's first output line before making the sale.
                    Gateway.StandardOutput.ReadLine()
                    Sell()
                    ' With the gateway reachable, the second sale reports the SMS as sent and
                    ' moves the window on to POS3.
                    Assert.Equal({"Sales with Sales Number-> POS2 Added Successfully", "SMS also Sent Successfully", "Receipt finished printing!"}, Messages.ToArray())
                    Assert.Equal("POS3", f.txtSalesNumber.Text)
                    Messages.Clear()
                    M.mnSendSMS.PerformClick()
                    Dim S = Forms.frmSendSMS
                    ' The send window starts from the account's default message.
                    Assert.Equal("Thank you for buying", S.txtMessage.Text)
                    S.txtMessage.Text = "New stock in"
                    S.chkAll.Checked = True
                    Click(S.btnSend)
                    ' Ticking all selects every customer, and the one customer is sent to, with
                    ' nothing scheduled.
                    Assert.Equal({"1 message(s) sent, 0 scheduled for later sending."}, Messages.ToArray())
                    ' Each logged request is cut down to its Msg fields, so the check covers only
                    ' the number and the text: first the sale's message, then the one sent to all.
                    Assert.Equal({"MsgTo=08030000001" & vbTab & "MsgDetails=Thank you for buying", "MsgTo=08030000001" & vbTab & "MsgDetails=New stock in"},
                                 File.ReadAllLines(Log).Select(Function(l) l.Split(vbTab).Where(Function(x) x.StartsWith("Msg"))).Select(Function(x) String.Join(vbTab, x)))
                Finally
                    Gateway.Kill()
                End Try
            End Sub)
    End Sub

    ' The SMS gateway account is saved for the company and shown again.
    <Fact>
    Public Sub SMSSettingsAreSavedAndShownAgain()
        Run(Sub()
                Dim M = Menu("Classic")
                M.mnSMSSettings.PerformClick()
                Dim f = Forms.frmSMSSettings
                ' The password holds an apostrophe, so saving and reading it back checks the
                ' quoting.
                f.txtClientID.Text = "shop01" : f.txtPassword.Text = "it's secret" : f.txtSender.Text = "MYSHOP" : f.txtMessage.Text = "Thank you"
                Click(f.btnSave)
                Assert.Equal({"Record Saved Successfully"}, Messages.ToArray())
                ' One row is kept for company 01, holding every field as typed.
                Assert.Equal({"01|shop01|it's secret|MYSHOP|Thank you"}, Values("select * from SMSSettings"))
                M.mnSMSSettings.PerformClick()
                f = Forms.frmSMSSettings
                Assert.Equal({"shop01", "it's secret", "MYSHOP", "Thank you"}, {f.txtClientID.Text, f.txtPassword.Text, f.txtSender.Text, f.txtMessage.Text})
            End Sub)
    End Sub

    ' The receipt and invoice settings are saved, shown again and used: with printing on save disabled a sale
    ' prints nothing, and invoices preview in the chosen format.
    <Fact>
    Public Sub ReceiptPrinterSettingsAreSavedAndUsed()
        Run(Sub()
                Dim M = Menu("Classic")
                M.mnPrinterReceiptSettings.PerformClick()
                Dim f = Forms.frmPrinterReceiptSet
                ' The window opens with the values of the row Menu seeded.
                Assert.Equal({"Standard POS 58(48) X 3276", "Use Selected POS Receipt Printer"}, {f.cmbRecFormat.SelectedItem, f.cmbPrintOnSave.SelectedItem})
                f.cmbRecFormat.SelectedItem = "Standard A4 Paper"
                f.cmbPrintOnSave.SelectedItem = "Disable"
                f.txtRecFooter.Text = "Goods sold are not returnable"
                f.cmbInvFormat.SelectedItem = "Classic"
                Click(f.btnSave)
                Assert.Equal({"Printer / Receipt settings updated successfully"}, Messages.ToArray())
                ' The receipt settings are saved in DBSystem.mdb, and the invoice format in the
                ' company database.
                Assert.Equal({"Standard A4 Paper||Disable|Goods sold are not returnable"}, Rows("logs/DBSystem.mdb", "select * from ReceiptPrinterSettings").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
                Assert.Equal({"Classic"}, Values("select InvoiceFormat from InvoiceSettings"))
                ' The window is closed and opened again from the menu, so the values come back
                ' from the databases and not from the open form.
                f.Close()
                M.mnPrinterReceiptSettings.PerformClick()
                Assert.Equal({"Standard A4 Paper", "Disable", "Classic"}, {Forms.frmPrinterReceiptSet.cmbRecFormat.SelectedItem, Forms.frmPrinterReceiptSet.cmbPrintOnSave.SelectedItem, Forms.frmPrinterReceiptSet.cmbInvFormat.SelectedItem})
                Messages.Clear()
                ClassicSale(M)
                Assert.Equal({"Sales with Sales Number-> POS1 Added Successfully"}, Messages.ToArray())
                ' With printing on save disabled, the sale prints nothing and the printer file
                ' stays empty.
                Assert.Equal("", Printed())
                M.mnInvoice.PerformClick()
                Dim I = Forms.frmPOSQuickEntry
                Pick(I.cmbCustomer, "C001") : Pick(I.cmbLocation, "main")
                I.txtDescription.Text = "Credit"
                AddRiceAndSoap(I)
                Press(I.tbrSave)
                ' The invoice preview uses the report type of the chosen Classic format.
                Assert.IsType(Of InvoiceClassicCR)(Forms.frmSalesPrint.CrystalReportViewer1.ReportSource)
            End Sub)
    End Sub

    ' The quick-sale defaults and the display pole settings reach the sales window: it starts with the walk-in
    ' name and description, and the pole shows the running total with its prefix.
    <Fact>
    Public Sub QuickDefaultsAndTheDisplayPoleReachTheSalesWindow()
        Run(Sub()
                Dim M = Menu("Classic")
                M.mnQuickEntry.PerformClick()
                Dim Q = Forms.frmPOSQuickDefaultEntry
                ' The defaults window shows the values the menu seeded.
                Assert.Equal({"Regular", "main", "POS Sales", "Cash"}, {Q.txtCustomer.Text, Q.cmbLocation.SelectedValue, Q.txtDescription.Text, Q.cmbPaymentMode.SelectedValue})
                Q.txtCustomer.Text = "Walk-in"
                Q.txtDescription.Text = "Counter sale"
                Click(Q.btnSave)
                Assert.Equal({"Quick POS defaults saved"}, Messages.ToArray())
                ' Saving writes all five defaults, including the two changed ones.
                Assert.Equal({"Customer|Walk-in", "Locations|main", "Description|Counter sale", "CustAddress|N/A", "PaymentMode|Cash"}, Values("select ParamName,ParamValue from QuickPOS"))
                Dim Pole As String = Path.Combine(Folder, "pole")
                ' A plain file stands for the pole's port; the pole's output is written to it and
                ' read back.
                File.WriteAllText(Pole, "")
                M.mnDisplayPoleSettings.PerformClick()
                Dim D = Forms.frmDisplayPoleSet
                D.chkEnable.Checked = True
                D.txtPortName.Text = Pole
                D.txtAmountPrefix.Text = "NGN "
                Messages.Clear()
                Click(D.btnSave)
                Assert.Equal({"Display pole settings saved"}, Messages.ToArray())
                ' The pole settings saved hold the port and prefix typed in and the default line
                ' settings: 9600 baud, no parity, 8 data bits, one stop bit and one line.
                Assert.Equal({"Yes|" & Pole & "|9600|None|8|One|NGN |1"}, Rows("logs/DBSystem.mdb", "select EnablePole,PortName,BaudRate,Parity,DataBits,StopBits,AmountPrefix,NoOfLines from DisplayPoleSettings").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
                M.mnSales.PerformClick()
                Dim f = Forms.frmPOSQuickEntry
                ' A new sale starts from the saved walk-in name and description.
                Assert.Equal({"Walk-in", "Counter sale"}, {f.txtCustomer.Text, f.txtDescription.Text})
                ' Opening the sale writes the prefix and a zero total to the pole.
                Assert.Equal("NGN 0", File.ReadAllText(Pole).Substring(0, 5))
                AddRiceAndSoap(f)
                ' After the two items the pole ends with the net 325.00 after its prefix.
                Assert.EndsWith("NGN 325.00", File.ReadAllText(Pole))
            End Sub)
    End Sub

    ' Ledger accounts of the payment modes, item group and POS parameters, for sales posted to the GL.
    Private Const GLParams As String = "POSPostSales=Yes|POSSalesGLAccount=4000|POSCostOfSalesAccount=5000|POSReceivablesAccount=1400"
    Private Shared Sub GLAccounts()
        ' Each "number|name" pair becomes two ? values for one insert, so all seven accounts are
        ' written in one transaction on the ledger database.
        Post(2, {"1100|Cash", "1200|Bank", "1300|Inventory", "1400|Receivables", "4000|Sales", "5000|Cost of Sales", "2200|VAT"}.Select(Function(a) Stmt("insert into GLAccounts values('01',?,?,'','NGN','Assets','N')", a.Split("|"c)(0), a.Split("|"c)(1))).ToArray())
    End Sub

    ' A credit invoice of Rice and Soap to the registered customer with Paid paid at once.
    Private Shared Sub ClassicInvoice(ByVal M As frmPOSMenu, ByVal Paid As String)
        M.mnInvoice.PerformClick()
        Dim f = Forms.frmPOSQuickEntry
        Pick(f.cmbCustomer, "C001") : Pick(f.cmbLocation, "main")
        f.txtDescription.Text = "Goods on credit"
        AddRiceAndSoap(f)
        f.txtPaid.Text = Paid
        ' Paid is typed as text just before the save; it is the part of the net 325 paid at once.
        Press(f.tbrSave)
    End Sub

    ' The sales report, summary, analysis and summary by dates show the day's sale (and the summary by dates the
    ' day's expenses); the view of excluded sales leaves out an excluded voucher.
    <Fact>
    Public Sub SalesReportsShowTheDaysSales()
        Run(Sub()
                Dim M = Menu("Classic")
                ClassicSale(M)
                ' An expense of 1500 today and an exclusion row for POS1 are added. The exclusion
                ' is what the view of excluded sales is checked against.
                Post(3, Stmt("insert into ExpensesManager(CompanyCode,AcctYear,VoucherNumber,TransDate,PayeesName,TotalAmountPaid) values('01',?,'EXP1',?,'Power',1500)", CStr(Now.Year), Format(Now, "dd/MMM/yyyy")),
                        Stmt("insert into SalesExclude values('01',?,'Yes',?,'POS1',325,0)", CStr(Now.Year), Format(Now, "dd/MMM/yyyy")))
                Messages.Clear()
                ' Each report window is opened from its menu item and displayed, and its data
                ' source is returned for the checks.
                Dim Report = Function(Item As ToolStripMenuItem) As DataSet
                                 Item.PerformClick()
                                 Click(Forms.frmSalesReport.btnDisplay)
                                 Return Shown(Forms.frmSalesReport.CrystalReportViewer1)
                             End Function
                Dim Lines = Report(M.mnSalesRpt).Tables("SalesReport").Select("SerialNo>0", "SerialNo")
                Assert.IsType(Of SalesReportCR)(Forms.frmSalesReport.CrystalReportViewer1.ReportSource)
                ' The line amounts are net of line discount. Rice 250 − 25 = 225, with a profit of
                ' 225 − 200 = 25. Soap 100 has a profit of 100 − 60 = 40.
                Assert.Equal({"POS1|Rice Bag|225|25", "POS1|Bath Soap|100|40"}, Lines.Select(Function(r) String.Join("|", r("VoucherNumber"), r("StockItemDesc"), r("ItemAmtTotal"), r("ItemProfit"))))
                Dim Summary = Report(M.mnSalesSummary).Tables("SalesSummary").Rows(0)
                ' One transaction: sold 325.00, at a cost of 200 + 60 = 260.00, giving 65.00
                ' profit.
                Assert.Equal({"1", "325.00", "260.00", "65.00"}, {Summary("TotalTrans").ToString(), Summary("TotalAmountSold"), Summary("TotalProductCost"), Summary("ProfitLoss")})
                Assert.Equal({"Rice Bag|225", "Bath Soap|100"}, Report(M.mnSalesAnalysis).Tables("SalesAnalysis").Rows.Cast(Of DataRow).Select(Function(r) r("ItemName") & "|" & r("TransAmount")))
                Dim ByDates = Report(M.mnSummaryByDate)
                ' The day's sales of 325 were all paid in Cash, the first payment mode column, and
                ' the expenses are 1500.
                Assert.Equal({"325|325|1500"}, ByDates.Tables("SalesSumByDates").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r("TotalSales"), r("Paymode1"), r("Expenses"))))
                Assert.Equal("Cash", ByDates.Tables("SalesSumByDatesHead").Rows(0)("PaymodeStr1"))
                ' POS1 is excluded, so the view of excluded sales shows no rows for it.
                Assert.Empty(Report(M.mnViewExcludeSales).Tables("SalesReport").Rows)
                Assert.Empty(Messages)
            End Sub)
    End Sub

    ' The Admin ticks a goods received voucher to leave it out of the sales and VAT figures; the tick is kept.
    <Fact>
    Public Sub ExcludeSalesKeepsTheTickedGoodsReceivedVouchers()
        Run(Sub()
                Dim M = Menu("Classic")
                Dim Today As String = Format(Now, "dd/MMM/yyyy")
                Post(3, Stmt("insert into GoodsReceived(CompanyCode,AcctYear,VoucherNumber,SerialNo,TransDate) values('01',?,'GRN1',0,?)", CStr(Now.Year), Today),
                        Stmt("insert into GoodsReceived(CompanyCode,AcctYear,VoucherNumber,SerialNo,StockItem,ItemAmount) values('01',?,'GRN1',1,'RICE',2000)", CStr(Now.Year)))
                M.mnExcludeSales2.PerformClick()
                Dim f = Forms.frmExcludeSales
                ' The unticked voucher is listed with its date, its amount and 100.00 of VAT.
                Assert.Equal({"False|" & Today & "|GRN1|2,000.00|100.00"}, f.dgvExclude.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))))
                f.dgvExclude.Rows(0).Cells("clmExcluded").Value = True
                Click(f.btnUpdate)
                Assert.Equal({"Sales Exclude Updated successfully"}, Messages.ToArray())
                ' The update saves the tick as Yes, together with the amount and the VAT.
                Assert.Equal({"Yes|GRN1|2000|100"}, Values("select Excluded,VoucherNumber,TransAmount,VAT from SalesExclude"))
                f.Close()
                M.mnExcludeSales2.PerformClick()
                ' Opening the window again shows the saved tick.
                Assert.Equal(True, Forms.frmExcludeSales.dgvExclude.Rows(0).Cells("clmExcluded").Value)
            End Sub)
    End Sub

    ' A sale posted to the GL debits the paying account and cost of sales and credits sales, VAT and
    ' inventory; reposting rebuilds the same lines once they are lost.
    <Fact>
    Public Sub RepostRebuildsTheLedgerLinesOfTheSales()
        Run(Sub()
                ' Sales are posted to the ledger, with VAT at 7.5% to account 2200.
                Dim M = Menu("Classic", (GLParams & "|POSDefaultVATPer=7.5|POSVATAccount=2200").Split("|"c))
                GLAccounts()
                ClassicSale(M)
                Dim Ledger = Function() Values("select AccountNumber,DebitCredit,TransAmount from GLTransactions where VoucherNo='POS1' and TransSource='Sales' order by AccountNumber,DebitCredit")
                ' 7.5% of 325 is 24.375, shown as 24.38, so cash is debited 325 + 24.38 = 349.38.
                ' Cost of sales is debited and inventory credited with the cost, 200 + 60 = 260.
                Dim Posted = {"1100|D|349.38", "1300|C|260", "2200|C|24.38", "4000|C|325", "5000|D|260"}
                ' Lines are grouped by their first six characters (account and side) and summed,
                ' so the check holds whether a posting is one line or several.
                Assert.Equal(Posted, Ledger().GroupBy(Function(l) l.Substring(0, 6)).Select(Function(g) g.Key & "|" & g.Sum(Function(l) CDbl(l.Split("|"c)(2)))))
                ' Clearing the ledger simulates lost lines; the sale itself stays.
                Post(2, "delete from GLTransactions")
                Messages.Clear()
                M.mnRepostSales.PerformClick()
                Click(Forms.frmRepostPOSSales.btnProcess)
                Assert.Equal({Forms.frmRepostPOSSales.Text & " Done successfully"}, Messages.ToArray())
                ' The repost must give back the same sums for each account and side.
                Assert.Equal(Posted, Ledger().GroupBy(Function(l) l.Substring(0, 6)).Select(Function(g) g.Key & "|" & g.Sum(Function(l) CDbl(l.Split("|"c)(2)))))
            End Sub)
    End Sub

    ' A repost stopped by a missing VAT account leaves nothing open: with the account set, it runs again.
    <Fact>
    Public Sub RepostStoppedByAMissingVATAccountRunsAgain()
        Run(Sub()
                Dim M = Menu("Classic", (GLParams & "|POSDefaultVATPer=7.5|POSVATAccount=2200").Split("|"c))
                GLAccounts()
                ClassicSale(M)
                Post(2, "delete from GLTransactions")
                Messages.Clear()
                M.mnRepostSales.PerformClick()
                ' The VAT account is cleared on the main form only for the first run, so that run
                ' stops at the VAT check.
                Forms.frmParent.VATAccount = ""
                Click(Forms.frmRepostPOSSales.btnProcess)
                Forms.frmParent.VATAccount = "2200"
                Click(Forms.frmRepostPOSSales.btnProcess)
                ' The first run reports the missing account. The second, with the account set
                ' again, finishes, so the stopped run left nothing in its way.
                Assert.Equal({"VAT Account not available, please goto Parameters and provide VAT Account", Forms.frmRepostPOSSales.Text & " Done successfully"}, Messages.ToArray())
                Assert.NotEmpty(Values("select AccountNumber from GLTransactions where VoucherNo='POS1'"))
            End Sub)
    End Sub

    ' Reposting the sales leaves the invoices' ledger lines in place.
    <Fact>
    Public Sub RepostKeepsTheLedgerLinesOfTheInvoices()
        Run(Sub()
                Dim M = Menu("Classic", GLParams.Split("|"c))
                GLAccounts()
                ClassicSale(M)
                ClassicInvoice(M, "100")
                ' Only the invoice's ledger lines, taken in a fixed order so the two lists compare
                ' line by line.
                Dim Ledger = Function() Values("select AccountNumber,DebitCredit,TransAmount from GLTransactions where TransSource='Invoice' order by AccountNumber,DebitCredit,TransAmount")
                Dim Posted = Ledger()
                Assert.NotEmpty(Posted)
                M.mnRepostSales.PerformClick()
                Click(Forms.frmRepostPOSSales.btnProcess)
                ' A sales repost rebuilds the sales lines and leaves the invoice lines exactly as
                ' they were.
                Assert.Equal(Posted, Ledger())
            End Sub)
    End Sub

    ' The invoice report lists every invoice with its status; the outstanding list keeps only those not fully paid.
    <Fact>
    Public Sub InvoiceReportAndOutstandingInvoices()
        Run(Sub()
                Dim M = Menu("Classic")
                ClassicInvoice(M, "100")
                ClassicInvoice(M, "350")
                ' The first invoice pays 100 of the net 325 and stays N. The second pays 350, more
                ' than the net, and is marked Y.
                Assert.Equal({"INV1|N", "INV2|Y"}, Values("select VoucherNumber,FinishedPayment from Invoices where SerialNo=0 order by VoucherNumber"))
                M.mnInvoiceReport.PerformClick()
                ' The rows are sorted before comparing, so the order of the report's rows does not
                ' matter.
                Dim Listed = Function() Shown(Forms.frmInvoiceReport.CrystalReportViewer1).Tables("InvoiceReport").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r("VoucherNumber"), r("CustomerName"), r("TotalInvoiceAmount"), r("InvoiceStatus"))).OrderBy(Function(x) x).ToArray()
                Assert.Equal("INVOICE REPORT", Forms.frmInvoiceReport.Text)
                ' The report's totals are gross (350) for both invoices, whatever was paid.
                Assert.Equal({"INV1|Okafor Ada |350|OWING", "INV2|Okafor Ada |350|PAID"}, Listed())
                M.mnOutstandingInv.PerformClick()
                Assert.IsType(Of OutstandingInvoiceCR)(Forms.frmInvoiceReport.CrystalReportViewer1.ReportSource)
                ' The outstanding report uses its own report type and keeps only the invoice still
                ' owing.
                Assert.Equal({"INV1|Okafor Ada |350|OWING"}, Listed())
            End Sub)
    End Sub

    ' The customer list shows each customer with name, currency and phone.
    <Fact>
    Public Sub CustomerListShowsEachCustomer()
        Run(Sub()
                Dim M = Menu("Classic")
                ' A second customer with an other name is added to check how names are joined.
                Post(3, "insert into Customers(CompanyCode,CustomerNo,Surname,FirstName,OtherName,CurrencyCode,ContactPhone) values('01','C002','Bello','Musa','K','NGN','08050000002')")
                M.mnListCustomers.PerformClick()
                Dim Data = Shown(Forms.frmListCustomers.CrystalReportViewer1)
                Assert.IsType(Of CustomerListCR)(Forms.frmListCustomers.CrystalReportViewer1.ReportSource)
                Assert.Equal(CompanyName, Data.Tables("CoyName").Rows(0)("CoyName"))
                ' The name is surname, first name and other name joined by spaces, so an empty
                ' other name leaves a trailing space. The numbering follows the list's order,
                ' which puts C002 first here.
                Assert.Equal({"1|C002|Bello Musa K|NGN|08050000002", "2|C001|Okafor Ada |NGN|08030000001"}, Data.Tables("CustomersList").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r("SerialNo"), r("CustomerCode"), r("CustomerName"), r("CurrencyCode"), r("Phone1"))))
            End Sub)
    End Sub

    ' The debtors payment report lists the day's payments by customers: an invoice's part payment and a receipt
    ' taken in the simple receipt window.
    <Fact>
    Public Sub DebtorsPaymentReportListsTheDaysPayments()
        Run(Sub()
                Dim M = Menu("Classic")
                ClassicInvoice(M, "100")
                M.mnSimpleReceipt.PerformClick()
                Dim Rec = Forms.frmPOSReceipt
                Assert.Equal("REC1", Rec.txtReceiptNumber.Text)
                Pick(Rec.cmbCustomer, "C001")
                ' The invoice debt is 325 − 100 = 225, and choosing the customer shows it.
                Assert.Equal("Balance owed: 225.00", Rec.lblBalance.Text)
                Pick(Rec.cmbPaymentMode, "Cash")
                Rec.txtAmount.Text = "50"
                Messages.Clear()
                Click(Rec.btnSave)
                Assert.Equal({"Receipt with Receipt Number-> REC1 Added Successfully"}, Messages.ToArray())
                M.mnDebtorsPaymentReport.PerformClick()
                ' Both of the day's payments are listed: the invoice's 100 and the receipt's 50.
                Assert.Equal({"INV1|Okafor Ada |100", "REC1|Okafor Ada |50"}, Shown(Forms.frmDebtorsPaymentReport.CrystalReportViewer1).Tables("DebtorsPayment").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r("VoucherNumber"), r("CustomerName"), r("ItemAmount"))).OrderBy(Function(x) x))
            End Sub)
    End Sub

    ' The VAT report sets the VAT on the day's sales against the purchases, less the excluded goods received.
    <Fact>
    Public Sub VATReportSetsSalesVATAgainstPurchases()
        Run(Sub()
                Dim M = Menu("Classic", "POSDefaultVATPer=7.5")
                Dim Today As String = Format(Now, "dd/MMM/yyyy")
                Dim Year As String = Now.Year.ToString()
                ' Two goods received vouchers, of 2000 and 1000, are added; the second is excluded
                ' with its 50 of VAT.
                Post(3, Stmt("insert into GoodsReceived(CompanyCode,AcctYear,VoucherNumber,SerialNo,TransDate) values('01',?,'GRN1',0,?)", Year, Today),
                        Stmt("insert into GoodsReceived(CompanyCode,AcctYear,VoucherNumber,SerialNo,ItemAmount) values('01',?,'GRN1',1,2000)", Year),
                        Stmt("insert into GoodsReceived(CompanyCode,AcctYear,VoucherNumber,SerialNo,TransDate) values('01',?,'GRN2',0,?)", Year, Today),
                        Stmt("insert into GoodsReceived(CompanyCode,AcctYear,VoucherNumber,SerialNo,ItemAmount) values('01',?,'GRN2',1,1000)", Year),
                        Stmt("insert into SalesExclude values('01',?,'Yes',?,'GRN2',1000,50)", Year, Today))
                ClassicSale(M)
                M.mnVATReport.PerformClick()
                Click(Forms.frmPOSVATReport.btnDisplay)
                ' The figures are read from the form's own dataset rather than from the viewer.
                Dim V As DataRow = Forms.frmPOSVATReport.ds2.Tables("VATAnalysisReport").Rows(0)
                ' Purchases count only the unexcluded 2000, with VAT of 100. The sale's VAT is
                ' 24.38 on 325, a total of 349.38. The expected VAT to pay is 100 − 24.38 = 75.62.
                Assert.Equal({2000.0, 100.0, 24.38, 349.38, 325.0, 75.62}, {"TotalPurchaseAmount", "PurchaseVAT", "SalesVATBalance", "TotalSalesBalance", "TotalSalesNoVAT", "TotalVATToBePaid"}.Select(Function(c) Math.Round(CDbl(V(c)), 2)))
            End Sub)
    End Sub

    ' The debtors list shows what each customer owes; the undelivered sales list keeps the sales and invoices
    ' whose goods did not leave on sale.
    <Fact>
    Public Sub DebtorsListAndUndeliveredSales()
        Run(Sub()
                ' With goods not delivered on sale, neither the sale nor the invoice moves stock.
                Dim M = Menu("Classic", "POSDeliverItemsOnSales=No")
                ClassicSale(M)
                ClassicInvoice(M, "100")
                M.mnDebtorsList.PerformClick()
                Dim D = Forms.frmDebtorsList
                ' Only the invoice is owed: 325 − 100 paid = 225. The cash sale adds nothing.
                Assert.Equal({"C001|Okafor Ada |08030000001|225"}, DirectCast(D.dgvDebtors.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
                Assert.Equal("Total Outstanding: 225.00", D.lblTotal.Text)
                M.mnUndeliveredSales.PerformClick()
                Dim U = Forms.frmUndeliveredSales
                ' Both undelivered documents are listed: the sale under its customer type and the
                ' invoice under its customer code, each with its gross 350.
                Assert.Equal({"Sales|POS1|Regular|350", "Invoices|INV1|C001|350"}, DirectCast(U.dgvSales.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r("TransSource"), r("VoucherNumber"), r("Customer"), r("Amount"))))
                Assert.Empty(Values("select * from StockTransactions"))
            End Sub)
    End Sub

    ' Rule: line discounts, an overall discount shared over the lines and VAT on the discounted value make the net
    ' value that is saved; a discount percentage outside 0 to 100 is refused.
    <Fact>
    Public Sub TotalsApplyLineAndOverallDiscountsThenVAT()
        Run(Sub()
                Menu("Classic", "POSDefaultVATPer=7.5").mnSales.PerformClick()
                Dim f = Forms.frmPOSQuickEntry
                AddRiceAndSoap(f)
                ' 350 less the line discount of 25 gives 325. VAT of 7.5% on 325 is 24.375, shown
                ' as 24.38, for a net of 349.38.
                Assert.Equal({"350.00", "25", "325.00", "24.38", "349.38"}, {f.txtTotalItems.Text, f.txtDiscount.Text, f.txtLessDiscount.Text, f.txtVAT.Text, f.txtNetSalesValue.Text})
                For Each Per In {"150", "10"}
                    ' Each value goes through enter, type and leave, as a user would, so the check
                    ' runs when the box loses focus.
                    Raise(f.txtDiscountPer, "OnEnter", EventArgs.Empty)
                    f.txtDiscountPer.Text = Per
                    Raise(f.txtDiscountPer, "OnLostFocus", EventArgs.Empty)
                Next
                ' 150 is refused with one message, and the 10 that follows is accepted.
                Assert.Equal({"Discount Percentage must be a number from 0 to 100"}, Messages.ToArray())
                ' 10% of 350 is 35, which replaces the line discount: 350 − 35 = 315, VAT 7.5% is
                ' 23.625, shown as 23.63, net 338.63. The tender follows the net value.
                Assert.Equal({"35", "315.00", "23.63", "338.63", "338.63"}, {f.txtDiscount.Text, f.txtLessDiscount.Text, f.txtVAT.Text, f.txtNetSalesValue.Text, f.txtTender.Text})
                Messages.Clear()
                Press(f.tbrSave)
                Assert.Equal("Sales with Sales Number-> POS1 Added Successfully", Messages(0))
                ' The overall discount of 35 is shared equally over the two lines, 17.5 each,
                ' whatever their amounts. VAT is kept only on the header.
                Assert.Equal({"0|350|35|23.63", "1|250|17.5|", "2|100|17.5|"}, Values("select SerialNo,coalesce(TotalAmountReceived,ItemAmount),Discount,VAT from Sales order by SerialNo"))
                ' The header's transaction carries the net 338.63 with the discount and the VAT.
                Assert.Equal({"338.63|35|23.63"}, Values("select ItemAmount,Discount,VAT from SalesTransactions where SerialNo=0"))
            End Sub)
    End Sub

    ' Rule: a payment split over two modes must add up to the net value, when it is entered and when the sale is
    ' saved; each part is debited to its own ledger account.
    <Fact>
    Public Sub SplitPaymentMustAddUpToTheNetValue()
        Run(Sub()
                Dim M = Menu("Classic", GLParams.Split("|"c))
                GLAccounts()
                M.mnSales.PerformClick()
                Dim f = Forms.frmPOSQuickEntry
                AddRiceAndSoap(f)
                ' Second is read each time the dialog opens, so changing it later changes the
                ' answer the next dialog gets.
                Dim Second As String = "100"
                ' The dialog first submits 200 plus Second. If that is refused, it submits the
                ' total less 200, so the second submit always adds up.
                Dialogs("frmPaymentModeSplit") = Sub(d)
                                                     Dim S = DirectCast(d, frmPaymentModeSplit)
                                                     Assert.Equal({"Cash Amount", "Card Amount"}, {S.lblMode1.Text, S.lblMode2.Text})
                                                     S.txtMode1.Text = "200" : S.txtMode2.Text = Second
                                                     Click(S.btnSubmit)
                                                     S.txtMode2.Text = CDbl(S.lblTotalAmount.Text) - 200
                                                     Click(S.btnSubmit)
                                                 End Sub
                ' Choosing the two-account mode opens the split dialog. With a net of 325, 200 +
                ' 100 = 300 is refused, and the second submit gives 325 − 200 = 125.
                Pick(f.cmbPaymentMode, "Cash/Card")
                Assert.Equal({"Payment analysis must be equal to Total Amount"}, Messages.ToArray())
                ' Line breaks are normalised to \n before comparing.
                Assert.Equal("Cash -> 200.00" & vbLf & vbLf & "Card -> 125.00", f.lblPaymentModeAnalysis.Text.Replace(vbCr, ""))
                f.txtBarcode.Text = "111"
                ' Adding a second Soap raises the net to 425, so the split of 325 made earlier no
                ' longer matches.
                Raise(f.txtBarcode, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                Messages.Clear()
                Press(f.tbrSave)
                ' The save checks the split against the net value again and refuses it, saving
                ' nothing.
                Assert.Equal({"Payment Mode analysis not equal to Total Sales Value, please select payment mode again"}, Messages.ToArray())
                Assert.Empty(Values("select * from Sales"))
                Second = "0"
                Messages.Clear()
                Forms.frmPaymentModeSplit.Dispose() ' ShowDialog keeps the window; a new one gets its own answer.
                ' With Second at 0, the first submit (200) is refused, which gives message 0, and
                ' the second submits 425 − 200 = 225.
                Pick(f.cmbPaymentMode, "Cash/Card")
                Press(f.tbrSave)
                Assert.Equal("Sales with Sales Number-> POS1 Added Successfully", Messages(1))
                ' The split is saved as the amounts joined by "=", 200 and 225.
                Assert.Equal({"Cash/Card|200=225"}, Values("select ReceivingMode,PaymentModeStr from Sales where SerialNo=0"))
                ' Each part is debited to its own mode's account: cash 200 to 1100 and card 225 to
                ' 1200.
                Assert.Equal({"1100|D|200", "1200|D|225"}, Values("select AccountNumber,DebitCredit,TransAmount from GLTransactions where AccountNumber in ('1100','1200') order by AccountNumber"))
                Assert.Contains("PaymentMode=Cash -> 200.00 / Card -> 225.00", Printed())
            End Sub)
    End Sub


    ' The weight bridge's price list keeps a material's price and cost price for a customer rating (the only
    ' rating, shown first), and the weight bill charges a customer of that rating this price.
    <Fact>
    Public Sub WeightBridgePriceListPricesTheWeightBill()
        Run(Sub()
                LoggedIn()
                Post(3, "insert into Entries values('01','Rating','GOLD','Gold','','','')",
                        "insert into Entries values('01','Item Group','GRAN','Granite','1301','','')",
                        "insert into StockItems(CompanyCode,ItemCode,StockDesc,ItemType,ItemGroup,ItemSubGroup,UnitOfMeasure,AltUnitOfMeasure,BulkRetFactor,RemoveFromReport) values('01','GR01','Granite','Stock','GRAN','','TON','',1,'No')",
                        "insert into Customers(CompanyCode,CustomerNo,Surname,FirstName,OtherName,CustomerRating,CurrencyCode,HomeAddress,OfficeAddress) values('01','C001','Dangote','Ltd','','GOLD','NGN','','')",
                        "insert into WeightBridgeSettings values('01','main','GRAN')")
                Click(Forms.frmParent.PicWeightBridge)
                ' The weight bridge menu's items are opened through SchoolTests.Menu.
                SchoolTests.Menu(Forms.frmWeightBridgeMenu.mnManagePriceList)
                Dim P = Forms.frmManagePriceList
                ' The only rating gives the only grid row, so row 0 is the price for GOLD.
                P.dgvPriceList.Rows(0).Cells("clmUnitPrice").Value = "5000"
                P.dgvPriceList.Rows(0).Cells("clmUnitPrice2").Value = "3000"
                Click(P.btnUpdate)
                ' The two prices are saved as the unit price and the cost price of GR01 for that
                ' rating.
                Assert.Equal({"GR01|GOLD|5000|3000"}, Values("select ItemCode,CustomerRating,UnitPrice,CostPrice from WeightBillPrice"))
                SchoolTests.Menu(Forms.frmWeightBridgeMenu.mnWeightBill)
                Dim F = Forms.frmGenerateWeightBill
                Pick(F.cmbCustomer, "C001")
                Pick(F.cmbMaterial, "GR01")
                ' Choosing a customer of that rating and the material fills in the saved unit
                ' price, formatted.
                Assert.Equal("5,000.00", F.txtUnitPrice.Text)
            End Sub)
    End Sub

    ' Rule (Classic): the tender is checked and the change worked out against the net value, after the discount.
    <Fact>
    Public Sub ClassicWindowGivesChangeFromTheNetValue()
        Run(Sub()
                Menu("Classic").mnSales.PerformClick()
                Dim f = Forms.frmPOSQuickEntry
                AddRiceAndSoap(f)
                f.txtTender.Text = "330"
                ' The tender is checked and the change worked out when the box loses focus.
                Raise(f.txtTender, "OnLostFocus", EventArgs.Empty)
                Assert.Empty(Messages)
                ' The tender is checked against the net 325, not the gross 350: 330 − 325 = 5.00
                ' change.
                Assert.Equal({"330.00", "5.00"}, {f.txtTender.Text, f.txtChange.Text})
                Press(f.tbrSave)
                ' The tender and the change are saved on the header row.
                Assert.Equal({"330|5"}, Values("select Tender,Change from Sales where VoucherNumber='POS1' and SerialNo=0"))
            End Sub)
    End Sub

    ' Rule (Touch Screen): with price modification restricted, a quantity from the bulk quantity up takes the bulk
    ' price, and a smaller one the unit price again.
    <Fact>
    Public Sub TouchScreenSellsBelowTheBulkQuantityAtTheUnitPrice()
        Run(Sub()
                ' With price changes restricted, the price box follows the bulk rule and is not
                ' typed in by the user.
                Dim M = Menu("Touch Screen", "POSRestrictictPriceMofication=Yes")
                ' The bulk price is 200 from a quantity of 10, against a unit price of 250.
                Post(3, "update StockItems set UnitPrice2=200,BulkQty=10 where ItemCode='RICE'")
                M.mnSales.PerformClick()
                Dim f = Forms.frmSalesTouchScreen
                f.lvwStockItems.FocusedItem = f.lvwStockItems.Items(0)
                Raise(f.lvwStockItems, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                f.lvwStockItems.FocusedItem = f.lvwStockItems.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Rice Bag")
                Raise(f.lvwStockItems, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                f.txtQty.Text = "10"
                ' A quantity of 10 reaches the bulk quantity, so the price drops to 200.00.
                Assert.Equal("200.00", f.txtPrice.Text)
                f.txtQty.Text = "2"
                ' Lowering the quantity to 2 puts the unit price of 250.00 back.
                Assert.Equal("250.00", f.txtPrice.Text)
                Click(f.btnAddItem)
                Click(f.btnSell)
                ' The line is saved at 2 × 250 = 500.
                Assert.Equal({"1|RICE|2|500"}, Values("select SerialNo,StockItem,ItemQty,ItemAmount from Sales where VoucherNumber='POS1' and SerialNo=1"))
            End Sub)
    End Sub

    ' An invoice left unpaid past its due date stays on the outstanding list.
    <Fact>
    Public Sub AnOverdueInvoiceStaysOutstanding()
        Run(Sub()
                Dim M = Menu("Classic")
                ClassicInvoice(M, "100")
                ' The due date is set 30 days before today.
                Post(3, Stmt("update Invoices set DueDate=? where VoucherNumber='INV1'", Now.Date.AddDays(-30)))
                M.mnOutstandingInv.PerformClick()
                ' The invoice is past due and still owing, and it stays listed with the status
                ' OWING.
                Assert.Equal({"INV1|OWING"}, Shown(Forms.frmInvoiceReport.CrystalReportViewer1).Tables("InvoiceReport").Rows.Cast(Of DataRow).Select(Function(r) r("VoucherNumber") & "|" & r("InvoiceStatus")))
            End Sub)
    End Sub

End Class
