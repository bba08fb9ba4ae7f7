Imports MultiPurpose

' The inventory module through frmInventoryMenu, as the Admin of a Demo company meets it.
' Quantities are stored in alternative units: A001 is sold in CARTONs of 12 PACKs, so 2 cartons 5 packs is 29.
<Collection("Program")>
Public Class InventoryTests

    Private Const Db As String = "logs/DBAdmin.mdb"

    ' Logged in, with the item group and sub-group that stock items need and a second stock location (the
    ' demo plan lets the program register only one: SHOP is test data), the inventory menu opened from the
    ' main window.
    Private Shared Function Menu() As frmInventoryMenu
        LoggedIn()
        Rows(Db, "insert into Entries values('01','Item Group','GEN','General','','',''),('01','Item SubGroup','GEN','General','','','')," &
                 "('01','Stock Locations','SHOP','Shop Floor','','','')")
        Click(Forms.frmParent.PicInventory)
        Return Forms.frmInventoryMenu
    End Function

    ' Menu with A001 (CARTON of 12 PACK, 2 cartons 5 packs at main) and B001 (LOAF, 10 at Location).
    Private Shared Function MenuWithItems(Optional ByVal Location As String = "main", Optional ByVal Reorder As Integer = 0, Optional ByVal Maximum As Integer = 0) As frmInventoryMenu
        Dim m = Menu()
        m.mnStockItem.PerformClick()
        AddItem("A001", "Apple Juice", "CARTON", "PACK", 12, "2", "5", "main", Reorder, Maximum)
        AddItem("B001", "Bread", "LOAF", "", 1, "10", "", Location, Reorder)
        Assert.Equal({"Stock Item Code-> A001 Added Successfully", "Stock Item Code-> B001 Added Successfully"}, Messages.ToArray())
        Messages.Clear()
        Return m
    End Function

    ' A new item on the open frmStockItem as a user enters it: the code typed and left, the fields filled, Save.
    Private Shared Sub AddItem(ByVal Code As String, ByVal Desc As String, ByVal Unit As String, ByVal AltUnit As String, ByVal Factor As Integer,
                               ByVal OpenQty As String, ByVal OpenAlt As String, Optional ByVal Location As String = "main",
                               Optional ByVal Reorder As Integer = 0, Optional ByVal Maximum As Integer = 0)
        Dim f = Forms.frmStockItem
        f.txtItemCode.Focus()
        f.txtItemCode.Text = Code
        f.txtDesc.Focus()
        f.txtDesc.Text = Desc : f.txtUnit.Text = Unit : f.txtAltUnit.Text = AltUnit
        Raise(f.txtAltUnit, "OnLostFocus", EventArgs.Empty)
        f.txtBulkRetFactor.Text = Factor
        f.cmbItemGroup.SelectedValue = "GEN" : f.cmbItemSubGroup.SelectedValue = "GEN"
        f.txtUnitPrice.Text = "1200" : f.txtUnitCostPrice.Text = "1000" : f.txtAltUnitPrice.Text = "110" : f.txtAltUnitCostPrice.Text = "90"
        f.txtReorder.Text = Reorder : f.txtMaximum.Text = Maximum
        f.txtOpenQty.Text = OpenQty : f.txtAltOpenQty.Text = OpenAlt : f.cmbOpeningLocation.SelectedValue = Location
        Press(f.tbrSave)
    End Sub

    ' A grid line typed by the user: its cells, then the row left (RowValidating numbers the lines).
    Private Shared Function Line(ByVal Grid As DataGridView, ByVal ParamArray Cells As Object()) As DataGridViewRow
        Dim r = Grid.Rows(Grid.Rows.Add())
        For i = 0 To Cells.Length - 1 Step 2
            r.Cells(CStr(Cells(i))).Value = Cells(i + 1)
        Next
        Grid.CurrentCell = r.Cells(1)
        Raise(Grid, "OnRowValidating", New DataGridViewCellCancelEventArgs(1, r.Index))
        Return r
    End Function

    ' A goods received note for one line, through frmGoodsReceived.
    Private Shared Sub Receive(ByVal m As frmInventoryMenu, ByVal Item As String, ByVal Units As Integer, ByVal Amount As Double)
        m.mnGoodsReceived.PerformClick()
        Dim g = Forms.frmGoodsReceived
        g.txtDescription.Focus() : g.txtDescription.Text = "From supplier"
        Line(g.dgvGRN, "clmStockItem", Item, "clmLocation", "main", "clmUnitQty", Units, "clmAltUnitQty", 0, "clmAmount", Amount)
        Press(g.tbrSave)
    End Sub

    ' The balance of an item at a location from StockTransactions: receipts (D) less issues (C).
    Private Shared Function Balance(ByVal Item As String, ByVal Location As String) As Double
        Return CDbl(Rows(Db, "select coalesce(sum(case DebitCredit when 'D' then ItemQty else -ItemQty end),0) from StockTransactions " &
                             "where ItemCode=? and StockLocations=?", Item, Location).Rows(0)(0))
    End Function

    ' The rows of a query on the business database, each as its values joined by spaces.
    Private Shared Function Query(ByVal Sql As String, ByVal ParamArray Values As Object()) As String()
        Return Rows(Db, Sql, Values).Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(x) Convert.ToString(x)))).ToArray()
    End Function

    ' The rows of a report table, each as the named columns joined by spaces.
    Private Shared Function Texts(ByVal t As DataTable, ByVal ParamArray Columns As String()) As String()
        Return t.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", Columns.Select(Function(c) Convert.ToString(r(c))))).ToArray()
    End Function

    ' A table of the data source that the report viewer (the Crystal stand-in) of a form shows.
    Private Shared Function Report(ByVal Owner As Form, ByVal Table As String) As DataTable
        Dim Viewer = Owner.Controls.Find("CrystalReportViewer1", True).First()
        Return Viewer.Controls.OfType(Of ComboBox)().First().Items.Cast(Of DataTable)().First(Function(t) t.TableName = Table)
    End Function

    ' Picks the first row of a lookup window's grid with a double click.
    Private Shared Sub PickFirst(ByVal Lookup As Form, ByVal GridName As String)
        Dim g = DirectCast(Lookup.Controls.Find(GridName, True)(0), DataGridView)
        g.CurrentCell = g.Rows(0).Cells(0)
        Raise(g, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0))
    End Sub

    ' A new item is saved with its opening quantity as an 'Opening Balance' at the start of the year; the
    ' lookup calls it up, a change saves as a modification, the stock card shows its balance, and an item with
    ' transactions cannot be deleted.
    <Fact>
    Public Sub StockItemIsSavedWithItsOpeningBalanceAndCalledUp()
        Run(Sub()
                MenuWithItems()
                Assert.Equal({"A001 Apple Juice Merchandise GEN GEN CARTON PACK 12 1200 110 1000 90 Admin"},
                             Query("select ItemCode,StockDesc,ItemType,ItemGroup,ItemSubGroup,UnitOfMeasure,AltUnitOfMeasure,BulkRetFactor,UnitPrice,AltUnitPrice,UnitCostPrice,AltUnitCostPrice,Authorise from StockItems where ItemCode='A001'"))
                Assert.Equal({"A001main main Opening Balance A001 29 D", "B001main main Opening Balance B001 10 D"},
                             Query("select VoucherNumber,StockLocations,TransSource,ItemCode,ItemQty,DebitCredit from StockTransactions order by ItemCode"))
                Assert.Equal(New Date(Now.Year, 1, 1), CDate(Rows(Db, "select TransDate from StockTransactions").Rows(0)(0)))
                Dim f = Forms.frmStockItem
                Dialogs("frmStockItemLK") = Sub(x) PickFirst(x, "dgvStock")
                Click(f.btnLookup)
                Assert.Equal({"A001", "Apple Juice", "1,200.00", "12"}, {f.txtItemCode.Text, f.txtDesc.Text, f.txtUnitPrice.Text, f.txtBulkRetFactor.Text})
                f.cmbLocations.SelectedValue = "main"
                Click(f.btnDisplay)
                Assert.Equal("Stock balance of Apple Juice at MAIN STORE as at 31/Dec/" & Now.Year & ": 2 CARTON , 5 PACK", f.Label12.Text)
                f.txtDesc.Text = "Apple Juice 1L"
                Press(f.tbrSave)
                Press(f.tbrDelete)
                Assert.Equal({"Stock Item Code-> A001 Modified Successfully", "Are you sure you want to delete the Record",
                              "You can not DELETE a Stock Item with transactions in the system. The record(s) specified for modification cannot be modified while there are transactions, to Achieve this, you will need to first delete all the transactions relating to this Stock Item in the system"},
                             Messages.ToArray())
                Assert.Equal({"Apple Juice 1L 12 Admin"}, Query("select StockDesc,BulkRetFactor,Credtedby from StockItems where ItemCode='A001'"))
                Assert.Equal(29.0, Balance("A001", "main"))
            End Sub)
    End Sub

    ' Rules: an opening quantity of alternative units that makes a whole unit is refused, and the demo
    ' edition's limit of 25 stock items stops the 26th with the plan's message.
    <Fact>
    Public Sub StockItemRefusesABadOpeningQuantityAndTheItemPastTheDemoLimit()
        Run(Sub()
                Dim m = Menu()
                m.mnStockItem.PerformClick()
                AddItem("A001", "Apple Juice", "CARTON", "PACK", 12, "1", "12")
                Assert.Equal({"Alternative Unit Qty for Opening Balance must not be greater than or equal to Bulk Retail Factor"}, Messages.ToArray())
                Assert.Equal(0L, Rows(Db, "select count(*) from StockItems").Rows(0)(0))
                Messages.Clear()
                Assert.Equal(25, Forms.frmParent.MaxStockNo)
                For i = 1 To 25
                    Rows(Db, "insert into StockItems(CompanyCode,ItemCode,StockDesc) values('01',?,?)", "X" & i, "Item " & i)
                Next
                AddItem("Z001", "One Too Many", "PIECE", "", 1, "", "")
                Assert.Equal({"Maximum number of Stock Items allowed in the system for the PLAN purchased is 25. You cannot register more than 25 Stock Items"}, Messages.ToArray())
                Assert.Equal(25L, Rows(Db, "select count(*) from StockItems").Rows(0)(0))
            End Sub)
    End Sub

    ' Prices of many items change together (frmStockItemMultiple) and the export lists the items.
    <Fact>
    Public Sub ManyItemsChangeTogetherAndTheExportListsThem()
        Run(Sub()
                MenuWithItems()
                Dim f = Forms.frmStockItem
                Dialogs("frmStockItemMultiple") = Sub(x)
                                                      Dim g = DirectCast(x.Controls.Find("dgvStockItems", True)(0), DataGridView)
                                                      Dim t = DirectCast(g.DataSource, DataTable)
                                                      t.Select("ItemCode='B001'")(0)("UnitPrice") = 250
                                                      t.Select("ItemCode='A001'")(0)("ReorderLevel") = 3
                                                      Click(x.Controls.Find("btnUpdate", True)(0))
                                                      Click(x.Controls.Find("btnClose", True)(0))
                                                  End Sub
                Raise(f.LinkMutipleStock, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(f.LinkMutipleStock.Links(0)))
                Assert.Equal({"2 Stock Item(s) Modified Successfully"}, Messages.ToArray())
                Assert.Equal({"A001 1200 3", "B001 250 0"}, Query("select ItemCode,UnitPrice,ReorderLevel from StockItems order by ItemCode"))
                Raise(f.LinkExport, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(f.LinkExport.Links(0)))
                Dim x2 = Forms.frmExportStockItems
                Assert.Equal("2 Stock Item(s)", x2.lblCount.Text)
                Assert.Equal({"Apple Juice", "Bread"}, x2.dgvStockItems.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("StockDesc").Value)))
            End Sub)
    End Sub

    ' Barcode tags of one item, as many as asked, fill the two columns of the A4 layout row by row.
    <Fact>
    Public Sub BarcodeTagsFillTheColumnsOfTheLayout()
        Run(Sub()
                Dim m = MenuWithItems()
                m.mnBarcodeTags.PerformClick()
                Dim b = Forms.frmBarcodeTags
                b.cmbStockItem.SelectedValue = "A001"
                Raise(b.cmbStockItem, "OnSelectionChangeCommitted", EventArgs.Empty)
                b.txtNoOfTags.Text = "3"
                Click(b.btnPrint)
                Assert.Empty(Messages)
                Assert.Equal({"A001 A001 1200 Apple Juice | A001 A001 1200 Apple Juice", "A001 A001 1200 Apple Juice | "},
                             Report(b, "BarcodeTag").Rows.Cast(Of DataRow).Select(Function(r) String.Join(" | ", {1, 2}.Select(Function(i) Trim(r("ItemCode" & i) & " " & r("BarcodeText" & i) & " " & r("ItemPrice" & i) & " " & r("ItemDesc" & i))))))
            End Sub)
    End Sub

    ' A stock take posts the difference from the balance so the balance equals the count (a shortage as
    ' C, a surplus as D); a changed count is posted again from the balance before it.
    <Fact>
    Public Sub StockTakeAdjustsTheBalancesToTheCount()
        Run(Sub()
                Dim m = MenuWithItems()
                m.mnStockTake.PerformClick()
                Dim k = Forms.frmStockTake
                k.txtDescription.Focus() : k.txtDescription.Text = "Year end count"
                k.cmbLocation.SelectedValue = "main"
                Line(k.dgvStockTake, "clmStockItem", "A001", "clmUnitQty", 2, "clmAltUnitQty", 0)
                Line(k.dgvStockTake, "clmStockItem", "B001", "clmUnitQty", 12, "clmAltUnitQty", 0)
                Press(k.tbrSave)
                Assert.Equal({"Stock Take-> ST1 Added Successfully"}, Messages.ToArray())
                Assert.Equal({24.0, 12.0}, {Balance("A001", "main"), Balance("B001", "main")})
                Assert.Equal({"A001 5 C", "B001 2 D"}, Query("select ItemCode,ItemQty,DebitCredit from StockTransactions where TransSource='Stock Take' order by ItemCode"))
                Messages.Clear()
                k.dgvStockTake.Rows(0).Cells("clmUnitQty").Value = 1
                Press(k.tbrSave)
                Assert.Equal({"Stock Take-> ST1 Modified Successfully"}, Messages.ToArray())
                Assert.Equal({12.0, 12.0}, {Balance("A001", "main"), Balance("B001", "main")})
                Assert.Equal({"ST1 0 main  ", "ST1 1 main A001 12", "ST1 2 main B001 12"}, Query("select VoucherNumber,SerialNo,StockLocations,StockItem,ItemQty from StockTake order by SerialNo"))
            End Sub)
    End Sub

    ' The opening balances grid replaces the year's opening rows of every item and location; the single
    ' item tab replaces one.
    <Fact>
    Public Sub OpeningBalancesReplaceTheOpeningRows()
        Run(Sub()
                Dim m = MenuWithItems()
                m.mnOpenBalance.PerformClick()
                Dim o = Forms.frmStockOpenBalances
                Dim Grid = o.dgvOpeningBalance.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) r.Cells("clmItemCode").Value & "@" & r.Cells("clmLocation").Value)
                Assert.Equal({"2", "5"}, {Grid("A001@main").Cells("clmUnitQty").Value & "", Grid("A001@main").Cells("clmAltUnitQty").Value & ""})
                Assert.Equal(4, Grid.Count)
                Grid("A001@SHOP").Cells("clmUnitQty").Value = 1 : Grid("A001@SHOP").Cells("clmAltUnitQty").Value = 3
                Click(o.btnUpdate)
                Assert.Equal({"Stock Item Balances Updated Successfully"}, Messages.ToArray())
                Assert.Equal({"A001 main 29", "A001 SHOP 15", "B001 main 10"}, Query("select ItemCode,StockLocations,ItemQty from StockTransactions where TransSource='Opening Balance' order by ItemCode,StockLocations"))
                Messages.Clear()
                o.cmbStockItem.SelectedValue = "B001" : Raise(o.cmbStockItem, "OnSelectionChangeCommitted", EventArgs.Empty)
                o.cmbLocations.SelectedValue = "main" : Raise(o.cmbLocations, "OnSelectionChangeCommitted", EventArgs.Empty)
                Assert.Equal("10", o.txtUnitQty.Text)
                o.txtUnitQty.Text = "7"
                Click(o.btnSingleUpdate)
                Assert.Equal({"Please Select Stock Item Location", "Stock Item Balance Updated Successfully"}, Messages.ToArray())
                Assert.Equal({7.0, 15.0, 29.0}, {Balance("B001", "main"), Balance("A001", "SHOP"), Balance("A001", "main")})
                Assert.Equal(New Date(Now.Year, 1, 1), CDate(Rows(Db, "select TransDate from StockTransactions where ItemCode='B001'").Rows(0)(0)))
            End Sub)
    End Sub

    ' A goods received note adds its quantity and value to the location; the lookup calls it up again and
    ' it prints.
    <Fact>
    Public Sub GoodsReceivedAddsToTheBalance()
        Run(Sub()
                Dim m = MenuWithItems()
                Receive(m, "A001", 3, 3000)
                Assert.Equal({"Goods Received Note-> GRN1 Added Successfully"}, Messages.ToArray())
                Assert.Equal(65.0, Balance("A001", "main"))
                Assert.Equal({"GRN1 GRN A001 36 3000 D"}, Query("select VoucherNumber,TransSource,ItemCode,ItemQty,ItemAmount,DebitCredit from StockTransactions where TransSource='GRN'"))
                Assert.Equal({"0 From supplier    Admin", "1  main A001 36 "},
                             Query("select SerialNo,ItemDesc,StockLocations,StockItem,ItemQty,Authorise from GoodsReceived order by SerialNo"))
                Messages.Clear()
                Dim g = Forms.frmGoodsReceived
                Dialogs("frmGoodsReceivedLK") = Sub(x) PickFirst(x, "dgvGRN")
                Click(g.btnLookup)
                Assert.Equal({"GRN1", "From supplier", "DELETE"}, {g.txtVoucherNumber.Text, g.txtDescription.Text, g.VarAction})
                Assert.Equal({"A001", "main", "3", "0", "3,000.00"}, {"clmStockItem", "clmLocation", "clmUnitQty", "clmAltUnitQty", "clmAmount"}.Select(Function(c) g.dgvGRN.Rows(0).Cells(c).Value & ""))
                Press(g.tbrPrint)
                Assert.Empty(Messages)
                ' The grid's combo cells give their display text under .NET and their value under Mono.
                Assert.Matches("^1 (Apple Juice|A001) (MAIN STORE|main) 3 , 0$", Texts(Report(Forms.frmGoodsReceivedRpt, "GRNItems"), "SerialNumber", "StockItemDesc", "StockLoc", "Qty").Single())
            End Sub)
    End Sub

    ' The balance rule: an issue beyond the balance is refused and writes nothing; an issue within it
    ' takes its quantity from the location.
    <Fact>
    Public Sub StockIssueTakesFromTheBalanceAndIsRefusedBeyondIt()
        Run(Sub()
                Dim m = MenuWithItems()
                m.mnStockIssues.PerformClick()
                Dim s = Forms.frmStockIssue
                s.txtDescription.Focus() : s.txtDescription.Text = "To kitchen" : s.txtIssueTo.Text = "Kitchen"
                Dim r = Line(s.dgvStockIssue, "clmStockItem", "A001", "clmLocation", "main", "clmUnitQty", 2, "clmAltUnitQty", 6)
                Press(s.tbrSave)
                Assert.Equal({"There is no enough Stock Balance to carry out Stock Item Transaction for Item Code A001"}, Messages.ToArray())
                Messages.Clear()
                r.Cells("clmAltUnitQty").Value = 5
                Press(s.tbrSave)
                Assert.Equal({"Stock Issue with Voucher-> ISS1 Added Successfully"}, Messages.ToArray())
                Assert.Equal(0.0, Balance("A001", "main"))
                Assert.Equal({"ISS1 Stock Issue 29 C"}, Query("select VoucherNumber,TransSource,ItemQty,DebitCredit from StockTransactions where ItemCode='A001' and TransSource<>'Opening Balance'"))
                Assert.Equal({"0 Kitchen  ", "1  main A001"}, Query("select SerialNo,IssueTo,StockLocations,StockItem from StockIssue order by SerialNo"))
            End Sub)
    End Sub

    ' The balance rule: a transfer beyond the sending location's balance is refused; a transfer takes
    ' from the sending location and adds to the receiving one.
    <Fact>
    Public Sub StockTransferMovesStockBetweenLocations()
        Run(Sub()
                Dim m = MenuWithItems()
                m.mStockTransfer.PerformClick()
                Dim t = Forms.frmStockTransfer
                t.txtDescription.Focus() : t.txtDescription.Text = "To the shop"
                t.cmbSendingLoc.SelectedValue = "main" : t.cmbReceivingLoc.SelectedValue = "SHOP"
                Dim r = Line(t.dgvStockTransfer, "clmStockItem", "B001", "clmUnitQty", 11, "clmAltUnitQty", 0)
                Press(t.tbrSave)
                Assert.Matches("^Current Stock Balance of (Bread|B001) for location-> MAIN STORE is not enough to carry on with the Stock Transfer$", Messages.Single())
                Messages.Clear()
                r.Cells("clmUnitQty").Value = 4
                Line(t.dgvStockTransfer, "clmStockItem", "A001", "clmUnitQty", 1, "clmAltUnitQty", 7)
                Press(t.tbrSave)
                Assert.Equal({"Stock Transfer with Stock Transfer No-> TRF1 Added Successfully"}, Messages.ToArray())
                Assert.Equal({6.0, 4.0, 10.0, 19.0}, {Balance("B001", "main"), Balance("B001", "SHOP"), Balance("A001", "main"), Balance("A001", "SHOP")})
                Messages.Clear()
                Press(t.tbrPrint)
                Assert.Empty(Messages)
                Assert.Equal({"TRF1 MAIN STORE Shop Floor"}, Texts(Report(Forms.frmStockTransferRpt, "GRNHead"), "VoucherNumber", "SendingLocation", "ReceivingLocation"))
            End Sub)
    End Sub

    ' A delivery note delivers part of an invoice's lines from stock; the next note offers only the rest and
    ' refuses more.
    <Fact>
    Public Sub DeliveryNotesDeliverAnInvoiceInParts()
        Run(Sub()
                Dim m = MenuWithItems()
                Dim Day As String = Now.ToString("yyyy-MM-dd") & " 00:00:00"
                Rows(Db, "insert into SalesTransactions(CompanyCode,AcctYear,VoucherNumber,SerialNo,TransSource,TransDate,CustomerCode,StockItem,SalesLocations,ItemQty,BulkRetFact) " &
                         "values('01',?,'INV7',0,'Invoice',?,'C001','','',0,1),('01',?,'INV7',1,'Invoice',?,'C001','A001','main',24,12)", Now.Year.ToString(), Day, Now.Year.ToString(), Day)
                m.mnDeliveryNote.PerformClick()
                Dim d = Forms.frmDeliveryNote
                d.txtDescription.Focus() : d.txtDescription.Text = "First load"
                d.cmbSalesSource.SelectedItem = "Invoice" : d.txtSalesVoucherNo.Text = "INV7"
                Click(d.btnLoadSales)
                Dim Cols = {"clmStockItem", "clmLocation", "clmOrdered", "clmDelivered", "clmUnitQty", "clmAltUnitQty", "clmRest"}
                Assert.Equal({"A001", "main", "2 , 0", "0 , 0", "2", "0", "24"}, Cols.Select(Function(c) d.dgvDeliveryNote.Rows(0).Cells(c).Value & ""))
                d.dgvDeliveryNote.Rows(0).Cells("clmUnitQty").Value = 1 : d.dgvDeliveryNote.Rows(0).Cells("clmAltUnitQty").Value = 6
                Press(d.tbrSave)
                Assert.Equal({"Delivery Note-> DEL1 Added Successfully"}, Messages.ToArray())
                Assert.Equal(11.0, Balance("A001", "main"))
                Assert.Equal({"0 C001 Invoice INV7 First load  ", "1  Invoice INV7  A001 18"}, Query("select SerialNo,CustomerCode,SalesSource,SalesVoucherNumber,ItemDesc,StockItem,ItemQty from DeliveryNote order by SerialNo"))
                Messages.Clear()
                Press(d.tbrNew)
                d.txtDescription.Focus() : d.txtDescription.Text = "Second load"
                d.cmbSalesSource.SelectedItem = "Invoice" : d.txtSalesVoucherNo.Text = "INV7"
                Click(d.btnLoadSales)
                Assert.Equal({"A001", "main", "2 , 0", "1 , 6", "0", "6", "6"}, Cols.Select(Function(c) d.dgvDeliveryNote.Rows(0).Cells(c).Value & ""))
                d.dgvDeliveryNote.Rows(0).Cells("clmUnitQty").Value = 1 : d.dgvDeliveryNote.Rows(0).Cells("clmAltUnitQty").Value = 0
                Press(d.tbrSave)
                Assert.Equal({"Quantity on Row-> 1 is more than the quantity still to be delivered"}, Messages.ToArray())
                Assert.Equal(11.0, Balance("A001", "main"))
            End Sub)
    End Sub

    ' The brand restriction of each user is saved and shown again.
    <Fact>
    Public Sub BrandRestrictionIsSavedPerUser()
        Run(Sub()
                Dim m = Menu()
                Rows(Db, "insert into Entries values('01','Item Brand','BR1','Brand One','','','')")
                m.mnEnableBrand.PerformClick()
                Dim b = Forms.frmEnableBrand
                Assert.Equal({"Admin"}, b.dgvBrand.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("clmUsers").Value)))
                b.dgvBrand.Rows(0).Cells("clmBrand").Value = "BR1"
                Press(b.tbrSave)
                Assert.Equal({"Brand Restriction updated successfully"}, Messages.ToArray())
                Assert.Equal({"01 Admin BR1"}, Query("select * from BandRestrict"))
                m.mnEnableBrand.PerformClick()
                Assert.Equal("BR1", Forms.frmEnableBrand.dgvBrand.Rows(0).Cells("clmBrand").Value)
            End Sub)
    End Sub

    ' The brand restriction of the user who logs in narrows the stock items that the windows offer to that brand.
    <Fact>
    Public Sub BrandRestrictionNarrowsTheItemsAtLogin()
        Run(Sub()
                Dim m = Menu()
                Rows(Db, "insert into Entries values('01','Item Brand','BR1','Brand One','','','')")
                Rows(Db, "insert into StockItems(CompanyCode,ItemCode,StockDesc,UnitOfMeasure,ItemBrand) values('01','A001','Apple Juice','CARTON','BR1'),('01','B001','Bread','LOAF','')")
                m.mnEnableBrand.PerformClick()
                Forms.frmEnableBrand.dgvBrand.Rows(0).Cells("clmBrand").Value = "BR1"
                Press(Forms.frmEnableBrand.tbrSave)
                Click(Forms.frmParent.PicLogout)
                Login("Admin", AdminPassword)
                Click(Forms.frmParent.PicInventory)
                Forms.frmInventoryMenu.mnGoodsReceived.PerformClick()
                Dim Offered = DirectCast(Forms.frmGoodsReceived.clmStockItem.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ItemCode")))
                Assert.Equal({"A001", "New", ""}, Offered)
            End Sub)
    End Sub

    ' The level reports list the items of a location whose balance is past the level (in whole units).
    <Fact>
    Public Sub LevelReportsListTheItemsPastTheirLevels()
        Run(Sub()
                Dim m = MenuWithItems(Reorder:=5, Maximum:=1)
                m.mnReorderLevel.PerformClick()
                Dim l = Forms.frmStockItemLevels
                l.cmbLocation.SelectedValue = "main"
                Click(l.btnDisplay)
                Assert.Equal({"A001 2 CARTON , 5 PACK 5 CARTON"}, Texts(Report(l, "StockReport"), "ItemCode", "StockBalance", "LevelValue"))
                m.mnMaxLevel.PerformClick()
                l = Forms.frmStockItemLevels
                l.cmbLocation.SelectedValue = "main"
                Click(l.btnDisplay)
                Assert.Equal({"A001 2 CARTON , 5 PACK 1 CARTON"}, Texts(Report(l, "StockReport"), "ItemCode", "StockBalance", "LevelValue"))
                Assert.Equal("List of Items Above Maximum Levels", Report(l, "CompanyName").Rows(0)("ReportHeading"))
                Assert.Empty(Messages)
            End Sub)
    End Sub

    ' The balance, valuation (at cost: whole units and the rest) and statement reports of a location.
    <Fact>
    Public Sub BalanceValuationAndStatementReports()
        Run(Sub()
                Dim m = MenuWithItems()
                Receive(m, "A001", 3, 3000)
                Messages.Clear()
                Dim Display = Function(Item As ToolStripMenuItem) As frmStockBalances
                                  Item.PerformClick()
                                  Forms.frmStockBalances.cmbLocation.SelectedValue = "main"
                                  Click(Forms.frmStockBalances.btnDisplay)
                                  Return Forms.frmStockBalances
                              End Function
                Assert.Equal({"A001 5 CARTON , 5 PACK", "B001 10  LOAF"}, Texts(Report(Display(m.mnListStockBalances), "StockReport"), "ItemCode", "StockBalance"))
                Dim v = Display(m.mnStockValuation)
                Assert.Equal({"A001 5,450.00", "B001 10,000.00"}, Texts(Report(v, "StockReport"), "ItemCode", "LevelValue"))
                Assert.Equal("Total Stock Value--->> 15,450.00", Report(v, "CompanyName").Rows(0)("TotalValueLabel"))
                Assert.Equal({"A001 29 36 0 5", "B001 10 0 0 10"},
                             Texts(Report(Display(m.mnListStockStatement), "StockReport"), "ItemCode", "OpeningStockBalance", "Purchases", "Sales", "UnitStockBalance"))
                Assert.Empty(Messages)
            End Sub)
    End Sub

    ' The grid of balances by location, with the total of each item, for all items or those chosen.
    <Fact>
    Public Sub BalancesByLocationGrid()
        Run(Sub()
                Dim m = MenuWithItems(Location:="SHOP")
                m.mnStockBalancesLoc.PerformClick()
                Click(Forms.frmStockBalanceGridInput.btnDisplay)
                Dim g = Forms.frmStockBalancesGrid.dgvStock
                Assert.Equal({"MAIN STORE", "Shop Floor", "Total"}, {g.Columns("Location0").HeaderText, g.Columns("Location1").HeaderText, g.Columns("TotalQty").HeaderText})
                Dim Shown = Function() g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join(" | ", {"ItemCode", "Location0", "Location1", "TotalQty"}.Select(Function(c) r.Cells(c).Value & ""))).ToArray()
                Assert.Equal({"A001 | 2 CARTON , 5 PACK | 0 CARTON , 0 PACK | 2 CARTON , 5 PACK", "B001 | 0  LOAF | 10  LOAF | 10  LOAF"}, Shown())
                Dim i = Forms.frmStockBalanceGridInput
                i.chkAll.Checked = False
                i.dgvStock.CurrentCell = i.dgvStock.Rows(1).Cells(3)
                Raise(i.dgvStock, "OnCellContentClick", New DataGridViewCellEventArgs(3, 1))
                Click(i.btnDisplay)
                g = Forms.frmStockBalancesGrid.dgvStock
                Assert.Equal({"B001 | 0  LOAF | 10  LOAF | 10  LOAF"}, Shown())
                Assert.Empty(Messages)
            End Sub)
    End Sub

    ' After login the main window's timer checks the stock in the background and warns in the tray of an
    ' item at or below its reorder level.
    <Fact>
    Public Sub BackgroundCheckWarnsOfAnItemBelowItsReorderLevel()
        Run(Sub()
                MenuWithItems(Reorder:=3)
                Dim Tray = Forms.frmParent.NotifyIcon1
                Dim Until = Now.AddSeconds(60)
                While Tray.BalloonTipText = "" AndAlso Now < Until
                    Application.DoEvents() : Threading.Thread.Sleep(50)
                End While
                Assert.Equal("Stock Item Code-> A001 with Description-> Apple Juice is below or equal to Reorder Level for Stock Location-> MAIN STORE", Tray.BalloonTipText)
                Assert.Equal("Flex+ ERP Business Solution Notification BAR", Tray.BalloonTipTitle)
            End Sub)
    End Sub

    ' A saved transfer called up again is changed: the quantity of a line that took the whole balance is
    ' lowered and a line is added; the sending location gets back what the old lines took before the check.
    <Fact>
    Public Sub StockTransferIsModifiedWithALowerQuantityAndANewLine()
        Run(Sub()
                Dim m = MenuWithItems()
                m.mStockTransfer.PerformClick()
                Dim t = Forms.frmStockTransfer
                t.txtDescription.Focus() : t.txtDescription.Text = "To the shop"
                t.cmbSendingLoc.SelectedValue = "main" : t.cmbReceivingLoc.SelectedValue = "SHOP"
                Line(t.dgvStockTransfer, "clmStockItem", "B001", "clmUnitQty", 10, "clmAltUnitQty", 0)
                Press(t.tbrSave)
                Assert.Equal({"Stock Transfer with Stock Transfer No-> TRF1 Added Successfully"}, Messages.ToArray())
                Messages.Clear()
                Assert.Equal("DELETE", t.VarAction)
                t.dgvStockTransfer.Rows(0).Cells("clmUnitQty").Value = 9
                Line(t.dgvStockTransfer, "clmStockItem", "A001", "clmUnitQty", 1, "clmAltUnitQty", 0)
                Press(t.tbrSave)
                Assert.Equal({"Stock Transfer with Stock Transfer No-> TRF1 Modified Successfully"}, Messages.ToArray())
                Assert.Equal({1.0, 9.0, 17.0, 12.0}, {Balance("B001", "main"), Balance("B001", "SHOP"), Balance("A001", "main"), Balance("A001", "SHOP")})
            End Sub)
    End Sub

    ' In MODIFY: a voucher's old lines of an item all count back into the balance, so saving a change to an
    ' issue that took the whole balance in two lines of the same item goes through.
    <Fact>
    Public Sub ModifiedStockIssueCountsEveryOldLineOfAnItem()
        Run(Sub()
                Dim m = MenuWithItems()
                m.mnStockIssues.PerformClick()
                Dim s = Forms.frmStockIssue
                s.txtDescription.Focus() : s.txtDescription.Text = "To kitchen" : s.txtIssueTo.Text = "Kitchen"
                Line(s.dgvStockIssue, "clmStockItem", "A001", "clmLocation", "main", "clmUnitQty", 1, "clmAltUnitQty", 5)
                Line(s.dgvStockIssue, "clmStockItem", "A001", "clmLocation", "main", "clmUnitQty", 1, "clmAltUnitQty", 0)
                Press(s.tbrSave)
                Assert.Equal({"Stock Issue with Voucher-> ISS1 Added Successfully"}, Messages.ToArray())
                Assert.Equal(0.0, Balance("A001", "main"))
                Messages.Clear()
                Dialogs("frmStockIssueLK") = Sub(x) PickFirst(x, "dgvStockIssue")
                Click(s.btnLookup)
                Assert.Equal({"ISS1", "DELETE"}, {s.txtVoucherNumber.Text, s.VarAction})
                s.txtDescription.Text = "To the kitchen"
                Press(s.tbrSave)
                Assert.Equal({"Stock Issue with Voucher-> ISS1 Modified Successfully"}, Messages.ToArray())
                Assert.Equal(0.0, Balance("A001", "main"))
                Assert.Equal({"17 C", "12 C"}, Query("select ItemQty,DebitCredit from StockTransactions where VoucherNumber='ISS1' order by SerialNo"))
            End Sub)
    End Sub

End Class
