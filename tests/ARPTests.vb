Imports MultiPurpose

' Receivables, payables and sales through frmARPMenu, as the Admin of a Demo company meets them
' (see ProgramFixture), and the rules they rest on.
<Collection("Program")>
Public Class ARPTests

    Private Const Db As String = "logs/DBAdmin.mdb"
    Private Shared ReadOnly Month As String = " " & Now.Month

    '---------------------------------------------------------------------------------------------------------
    ' Helpers (program side).
    '---------------------------------------------------------------------------------------------------------

    ' Logged in, with what sales need (item group GEN whose GL account is the stock account 1301, the merchandise
    ' item A001 at 100 a PACK, sales man SM1, the cash till C1 on account 102), the ARP receivables (1201) and cost
    ' of sales (5001) accounts, the sales income account 4001 (the POS parameter POSSalesGLAccount, the program's
    ' only one) and two customers, C1 and C2; the ARP menu opened from the main window.
    Private Shared Function Menu() As frmARPMenu
        LoggedIn()
        Rows(Db, "insert into Entries values('01','Item Group','GEN','General','1301','',''),('01','Item SubGroup','GEN','General','','','')," &
                 "('01','Sales Man','SM1','Sola','','','')")
        Rows(Db, "insert into StockItems(CompanyCode,ItemCode,StockDesc,ItemType,ItemGroup,ItemSubGroup,UnitOfMeasure,AltUnitOfMeasure,BulkRetFactor,UnitPrice,AltUnitPrice,UnitCostPrice,AltUnitCostPrice,UnitPrice2) " &
                 "values('01','A001','Apple Juice','Merchandise','GEN','GEN','PACK','',1,100,0,60,0,0)")
        Rows(Db, "insert into GLCash values('01','C1','Main Till','102','NGN','No Caption')")
        Rows(Db, "update SystemParameters set ParamValue='1201' where FieldName='ReceivablesAccount'")
        Rows(Db, "update SystemParameters set ParamValue='5001' where FieldName='CostOfSalesAccount'")
        Rows(Db, "update SystemParameters set ParamValue='4001' where FieldName='POSSalesGLAccount'")
        For Each c In {"C1 Okafor Ada", "C2 Bello Musa"}
            Customer(c.Split(" "c))
        Next
        Click(Forms.frmParent.PicActRecPay)
        Assert.Empty(Messages)
        Return Forms.frmARPMenu
    End Function

    ' A customer row with every field, as frmCustomers stores one (code, surname, first name).
    Private Shared Sub Customer(ByVal Values As String())
        Dim Cells As New List(Of Object) From {"01", Values(0), "", Values(1), Values(2), "", Now.Date, "", "", "", "", "", "", Now.Date, "", "", "", "NGN"}
        Cells.AddRange(Enumerable.Repeat(Of Object)("", 17))
        Rows(Db, "insert into Customers values(" & String.Join(",", Cells.Select(Function(x) "?")) & ")", Cells.ToArray())
    End Sub

    ' The rows of a query on the business database, each as its values joined by spaces.
    Private Shared Function Query(ByVal Sql As String, ByVal ParamArray Values As Object()) As String()
        Return Rows(Db, Sql, Values).Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(x) Convert.ToString(x))).Trim()).ToArray()
    End Function

    ' The GL lines of a voucher: account, side, amount, period; debits first.
    Private Shared Function GL(ByVal Voucher As String) As String()
        Return Query("select AccountNumber,DebitCredit,TransAmount,PeriodNo from GLTransactions where VoucherNo=? order by DebitCredit desc, AccountNumber", Voucher)
    End Function

    Private Shared Sub TakeMessages(ByVal ParamArray Expected As String())
        Assert.Equal(Expected, Messages.ToArray())
        Messages.Clear()
    End Sub

    ' Picks the item of a bound combo box whose value is Value, as the user does.
    Private Shared Sub Pick(ByVal Box As ComboBox, ByVal Value As Object)
        Box.Focus()
        Box.SelectedValue = Value
        Raise(Box, "OnSelectionChangeCommitted", EventArgs.Empty)
    End Sub

    ' Picks the item of a combo box of "Name = Code" texts whose code is Code.
    Private Shared Sub PickCode(ByVal Box As ComboBox, ByVal Code As String)
        Commit(Box, Box.Items.Cast(Of Object).First(Function(x) CStr(x).EndsWith("= " & Code)))
    End Sub

    ' The user moves into a box (the one left gets its LostFocus) and types.
    Private Shared Sub Type(ByVal Box As Control, ByVal Text As String)
        Box.Focus()
        Box.Text = Text
    End Sub

    ' A sales line as the user enters it: the item picked in the grid's combo (frmChooseItemQty asks the quantity),
    ' the location chosen, the row left.
    Private Shared Sub SaleLine(ByVal f As frmSales, ByVal Item As String, ByVal Qty As Integer)
        Dim g = f.dgvSales
        g.Focus()
        Dim r = g.Rows(g.Rows.Add())
        g.CurrentCell = r.Cells("clmStockItem")
        g.BeginEdit(True)
        Dim Box = DirectCast(g.EditingControl, ComboBox)
        ' Mono's editing combo neither takes the column's list nor leaves the item code in the cell, as .NET's does.
        If Box.DataSource Is Nothing Then Box.DataSource = f.clmStockItem.DataSource : Box.DisplayMember = "StockDesc" : Box.ValueMember = "ItemCode"
        Dialogs("frmChooseItemQty") = Sub(d)
                                          Dim q = DirectCast(d, frmChooseItemQty)
                                          q.txtUnitQty.Text = Qty
                                          Click(q.btnOK)
                                      End Sub
        Pick(Box, Item)
        g.EndEdit()
        r.Cells("clmStockItem").Value = Item
        r.Cells("clmLocation").Value = "main"
        Raise(g, "OnRowValidating", New DataGridViewCellCancelEventArgs(1, r.Index))
    End Sub

    ' Fills and saves the open frmSales for customer C1 (a registered customer on a sale), paid in cash on a sale.
    Private Shared Sub SaveSale(ByVal f As frmSales)
        SaleLine(f, "A001", 3)
        If f.TransType = "Sales" Then
            f.cmbCustomerType.SelectedItem = "Registered"
            Pick(f.CmbReceivingMode, "Cash")
            Pick(f.CmbBankCash, "C1")
        End If
        Pick(f.cmbCustomer, "C1")
        Pick(f.cmbSalesMan, "SM1")
        Type(f.txtDescription, "Juice")
        Type(f.txtTotalSalesValue, f.txtNetSalesValue.Text)
        Press(f.tbrSave)
    End Sub

    ' A receipt line of the open frmReceipt paying Amount of invoice Invoice.
    Private Shared Sub ReceiptLine(ByVal r As frmReceipt, ByVal Invoice As String, ByVal Amount As Double)
        Dim g = r.dgvReceipt
        g.Focus()
        Dim Row = g.Rows(g.Rows.Add())
        g.CurrentCell = Row.Cells("clmTotal")
        Row.Cells("clmInvoiceNumber").Value = Invoice
        Row.Cells("clmTotal").Value = Amount
        Raise(g, "OnRowValidating", New DataGridViewCellCancelEventArgs(1, Row.Index))
        Type(r.txtTotalReceiptValue, Amount)
        Type(r.txtDescription, "Payment")
    End Sub

    ' Picks the first row of a lookup window's grid with a double click.
    Private Shared Sub PickFirst(ByVal Lookup As Form, ByVal GridName As String)
        Dim g = DirectCast(Lookup.Controls.Find(GridName, True)(0), DataGridView)
        g.CurrentCell = g.Rows(0).Cells(0)
        Raise(g, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0))
    End Sub

    ' Calls up a customer on the open frmCustomers through its lookup, searching for Search.
    Private Shared Sub CallUpCustomer(ByVal f As frmCustomers, ByVal Search As String)
        Dialogs("frmCustomersLK") = Sub(d)
                                        DirectCast(d, frmCustomersLK).txtSearch.Text = Search
                                        PickFirst(d, "dgvCustomers")
                                    End Sub
        Click(f.btnLookup)
        Forms.frmCustomersLK.Dispose()      ' the fixture answers a window once; the next lookup is a new one
    End Sub

    '---------------------------------------------------------------------------------------------------------
    ' Customers.
    '---------------------------------------------------------------------------------------------------------

    ' Two customers are added on the numbers the screen offers; one with transactions cannot be deleted,
    ' one without can.
    <Fact>
    Public Sub CustomersAreAddedAndOneWithTransactionsIsKept()
        Run(Sub()
                Menu().mnCustMgt.PerformClick()
                Dim f = Forms.frmCustomers
                Assert.Equal({"CUS1", "ADD"}, {f.txtCustomerNo.Text, f.VarAction})
                Type(f.txtsurname, "Eze") : Type(f.txtfirst, "Chidi") : Type(f.txtphone, "0803")
                Press(f.tbrSave)
                TakeMessages("Customer No-> CUS1 Added Successfully")
                Assert.Equal("DELETE", f.VarAction)
                Press(f.tbrNew)
                Assert.Equal({"CUS2", "ADD"}, {f.txtCustomerNo.Text, f.VarAction})
                Type(f.txtsurname, "Ojo") : Type(f.txtfirst, "Tunde")
                Press(f.tbrSave)
                TakeMessages("Customer No-> CUS2 Added Successfully")
                Assert.Equal({"CUS1 Eze Chidi NGN 0803 Admin", "CUS2 Ojo Tunde NGN  Admin"},
                             Query("select CustomerNo,Surname,FirstName,CurrencyCode,ContactPhone,Authorise from Customers where CustomerNo like 'CUS%' order by CustomerNo"))
                Rows(Db, "insert into CustomerTransactions values('01',?,'CUS1','OB','Opening Balance',?,'D',50,'Opening Balance','')", Now.Year.ToString(), New Date(Now.Year, 1, 1))
                CallUpCustomer(f, "Eze")
                Assert.Equal({"CUS1", "Eze", "DELETE"}, {f.txtCustomerNo.Text, f.txtsurname.Text, f.VarAction})
                Press(f.tbrDelete)
                TakeMessages("Are you sure you want to delete the Record", "You can not DELETE a Customer with transactions in the system. To Achieve this, you will need to first delete all the transactions relating to this Customer in the system")
                CallUpCustomer(f, "Ojo")
                Press(f.tbrDelete)
                TakeMessages("Are you sure you want to delete the Record", "Customer No-> CUS2 Deleted Successfully")
                Assert.Equal({"CUS1"}, Query("select CustomerNo from Customers where CustomerNo like 'CUS%'"))
            End Sub)
    End Sub

    ' The demo edition registers no more customers than its licence allows (MaxCustSuppNo from the Demo MPdll.dll):
    ' at the limit the save is refused with the plan's message and writes nothing; the screen stays for adding.
    <Fact>
    Public Sub TheDemoEditionsCustomerLimitRefusesOneMore()
        Run(Sub()
                Dim m = Menu()
                Dim Limit As Integer = Forms.frmParent.MaxCustSuppNo
                Assert.True(Limit > 2)
                For n = 3 To Limit
                    Rows(Db, "insert into Customers(CompanyCode,CustomerNo,Surname,CurrencyCode) values('01',?,'Seeded','NGN')", "X" & n)
                Next
                m.mnCustMgt.PerformClick()
                Dim f = Forms.frmCustomers
                Type(f.txtsurname, "Eze")
                Press(f.tbrSave)
                TakeMessages("Maximum number of Customers allowed in the system for the PLAN purchased is " & Limit & ". You cannot register more than " & Limit & " Customers")
                Assert.Equal(CLng(Limit), CLng(Rows(Db, "select count(*) from Customers").Rows(0)(0)))
                Assert.Equal({"CUS1", "ADD"}, {f.txtCustomerNo.Text, f.VarAction})
            End Sub)
    End Sub

    '---------------------------------------------------------------------------------------------------------
    ' Opening balances, sales and invoices, receipts.
    '---------------------------------------------------------------------------------------------------------

    ' Opening balances typed per customer are stored at the start of the year (a negative one as a credit)
    ' and shown on the customer.
    <Fact>
    Public Sub CustomerOpeningBalancesAreStoredAndShownOnTheCustomer()
        Run(Sub()
                Dim m = Menu()
                m.mnCustOpenBal.PerformClick()
                Dim f = Forms.frmCustomerOpenBalances
                Dim Grid = Function() f.dgvOpenBal.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))).ToArray()
                Assert.Equal({"C2 Bello Musa 0.00", "C1 Okafor Ada 0.00"}, Grid())
                f.dgvOpenBal.Rows(0).Cells("clmBalance").Value = "-200"
                f.dgvOpenBal.Rows(1).Cells("clmBalance").Value = "500"
                Click(f.btnUpdate)
                TakeMessages("Customers Opening Balances Updated Successfully")
                Assert.Equal({"C2 Bello Musa -200.00", "C1 Okafor Ada 500.00"}, Grid())
                Assert.Equal({"C1 Opening Balance D 500", "C2 Opening Balance C 200"},
                             Query("select CustomerNo,TransSource,DebitCredit,TransAmount from CustomerTransactions order by CustomerNo"))
                Assert.Equal(New Date(Now.Year, 1, 1), CDate(Rows(Db, "select TransDate from CustomerTransactions").Rows(0)(0)))
                m.mnCustMgt.PerformClick()
                CallUpCustomer(Forms.frmCustomers, "Okafor")
                Assert.Equal({"C1", "500.00", "500.00"}, {Forms.frmCustomers.txtCustomerNo.Text, Forms.frmCustomers.txtOpeningBalance.Text, Forms.frmCustomers.txtCurBalance.Text})
            End Sub)
    End Sub

    ' A cash sale from the ARP menu, as the menu opens frmSales, is saved with its line, marks the registered
    ' customer, and posts the till against the sales account.
    <Fact>
    Public Sub ACashSalePostsTheTillAgainstTheSalesAccount()
        Run(Sub()
                Menu().mnSales.PerformClick()
                Dim f = Forms.frmSales
                Assert.Equal({"SAL1", "ADD"}, {f.txtSalesNumber.Text, f.VarAction})
                SaveSale(f)
                TakeMessages("Sales with Sales Number-> SAL1 Added Successfully")
                Assert.Equal({"300 Cash C1 Registered C1 SM1 Juice Admin"}, Query("select TotalAmountReceived,ReceivingMode,ReceivingCode,CustomerType,CustomerCode,SalesMan,ItemDesc,Authorise from Sales where SerialNo=0"))
                Assert.Equal({"1 A001 main 3 100 300"}, Query("select SerialNo,StockItem,SalesLocations,ItemQty,UnitPrice,ItemAmount from Sales where SerialNo>0"))
                Assert.Equal({"C1 SAL1 Sales S 300"}, Query("select CustomerNo,VoucherNumber,TransSource,DebitCredit,TransAmount from CustomerTransactions"))
                Assert.Equal({"102 D 300" & Month, "4001 C 300" & Month}, GL("SAL1"))
                Assert.Equal({"SAL1", "DELETE", "300.00"}, {f.txtSalesNumber.Text, f.VarAction, f.txtTotalSalesValue.Text})
            End Sub)
    End Sub

    ' The sales form opens with the ARP parameters even after the POS menu put its own in the same fields: the sale
    ' still posts to the ledger.
    <Fact>
    Public Sub ASaleAfterThePOSMenuStillPosts()
        Run(Sub()
                Dim m = Menu()
                Click(Forms.frmParent.PicPOS)
                m.mnSales.PerformClick()
                SaveSale(Forms.frmSales)
                TakeMessages("Sales with Sales Number-> SAL1 Added Successfully")
                Assert.Equal({"102 D 300" & Month, "4001 C 300" & Month}, GL("SAL1"))
            End Sub)
    End Sub

    ' An invoice charges the customer and receivables; a receipt for part of it leaves it open, the
    ' receipt of the rest marks it paid and it is no longer offered.
    <Fact>
    Public Sub AReceiptMarksTheInvoiceItPaysInFull()
        Run(Sub()
                Dim m = Menu()
                m.mnInvoices.PerformClick()
                Dim f = Forms.frmSales
                Assert.Equal("INV1", f.txtSalesNumber.Text)
                SaveSale(f)
                TakeMessages("Invoice with Invoice Number-> INV1 Added Successfully")
                Assert.Equal({"1201 D 300" & Month, "4001 C 300" & Month}, GL("INV1"))
                Assert.Equal({"C1 INV1 Invoice D 300"}, Query("select CustomerNo,VoucherNumber,TransSource,DebitCredit,TransAmount from CustomerTransactions"))
                Dim Paid = Function() CStr(Rows(Db, "select FinishedPayment from Invoices where VoucherNumber='INV1' and SerialNo=0").Rows(0)(0))
                Assert.Equal("N", Paid())

                m.mnReceipts.PerformClick()
                Dim r = Forms.frmReceipt
                Assert.Equal({"REC1", "ADD"}, {r.txtReceiptNumber.Text, r.VarAction})
                Pick(r.cmbCustomer, "C1")
                Assert.Equal({"", "INV1"}, r.clmInvoiceNumber.Items.Cast(Of Object).ToArray())
                Pick(r.CmbReceivingMode, "Cash")
                Pick(r.CmbBankCash, "C1")
                ReceiptLine(r, "INV1", 100)
                Press(r.tbrSave)
                TakeMessages("Receipt with Receipt Number-> REC1 Added Successfully")
                Assert.Equal("N", Paid())
                Assert.Equal({"102 D 100" & Month, "1201 C 100" & Month}, GL("REC1"))

                Press(r.tbrNew)
                Assert.Equal("REC2", r.txtReceiptNumber.Text)
                Pick(r.cmbCustomer, "C1")
                Pick(r.CmbReceivingMode, "Cash")
                Pick(r.CmbBankCash, "C1")
                ReceiptLine(r, "INV1", 200)
                Press(r.tbrSave)
                TakeMessages("Receipt with Receipt Number-> REC2 Added Successfully")
                Assert.Equal("Y", Paid())
                Assert.Equal({"C1 INV1 Invoice D 300", "C1 REC1 Receipt C 100", "C1 REC2 Receipt C 200"},
                             Query("select CustomerNo,VoucherNumber,TransSource,DebitCredit,TransAmount from CustomerTransactions order by VoucherNumber"))
                Press(r.tbrNew)
                Pick(r.cmbCustomer, "C1")
                Assert.Equal({""}, r.clmInvoiceNumber.Items.Cast(Of Object).ToArray())
            End Sub)
    End Sub

    '---------------------------------------------------------------------------------------------------------
    ' Debit and credit notes.
    '---------------------------------------------------------------------------------------------------------

    ' A debit note charges the customer and credits its lines' accounts against receivables; a credit note
    ' does the reverse.
    <Fact>
    Public Sub DebitAndCreditNotesPostToTheCustomerAndTheLedger()
        Run(Sub()
                Dim m = Menu()
                For Each Kind In {"DebitNote", "CreditNote"}
                    If Kind = "DebitNote" Then m.mnDebitNote.PerformClick() Else m.mnCreditNote.PerformClick()
                    Dim f = Forms.frmDebitCreditNote
                    Assert.Equal("ADD", f.VarAction)
                    Dim No = f.txtVoucherNumber.Text
                    Pick(f.cmbCustomer, "C1")
                    f.dgvNote.Focus()
                    Dim i = f.dgvNote.Rows.Add(Nothing, "Delivery charge", "4002", "40")
                    Raise(f.dgvNote, "OnRowValidating", New DataGridViewCellCancelEventArgs(1, i))
                    Type(f.txtTotalAmount, "40") : Type(f.txtDescription, "Delivery")
                    Press(f.tbrSave)
                    TakeMessages(f.Text & " Number-> " & No & " Added Successfully")
                    Dim Side As String = If(Kind = "DebitNote", "D", "C")
                    Assert.Equal({"C1 " & Kind & " " & Side & " 40"}, Query("select CustomerNo,TransSource,DebitCredit,TransAmount from CustomerTransactions where VoucherNumber=? and TransSource=?", No, Kind))
                    Assert.Equal(If(Kind = "DebitNote", {"1201 D 40" & Month, "4002 C 40" & Month}, {"4002 D 40" & Month, "1201 C 40" & Month}),
                                 Query("select AccountNumber,DebitCredit,TransAmount,PeriodNo from GLTransactions where VoucherNo=? and TransSource=? order by DebitCredit desc", No, Kind))
                Next
                Assert.Equal({"Customer Debit Note", "Customer Credit Note"}, Query("select distinct TransSource from GlStatement where TransSource like 'Customer%' order by TransSource desc"))
            End Sub)
    End Sub

    '---------------------------------------------------------------------------------------------------------
    ' Mobile money.
    '---------------------------------------------------------------------------------------------------------

    ' Charge bands are set, a transfer takes its band's charge; a save refused for a bad phone number leaves
    ' nothing behind, and the corrected transfer is stored and posted (till debited, mobile money account and
    ' income credited). The report lists it for all users and for the user who made it.
    <Fact>
    Public Sub AMobileMoneyTransferTakesItsChargeAndIsReported()
        Run(Sub()
                Dim m = Menu()
                Rows(Db, "update SystemParameters set ParamValue='102' where FieldName='MobMoneyBankCashAcct'")
                Rows(Db, "update SystemParameters set ParamValue='4101' where FieldName='MobMoneySalesAcct'")
                Rows(Db, "update SystemParameters set ParamValue='1102' where FieldName='MobileMoneyAcct'")
                m.LoadParameters()
                m.mnMobileMoney.PerformClick()
                Dim f = Forms.frmMobileMoney
                Assert.Equal({"MM1", "ADD"}, {f.txtTransNumber.Text, f.VarAction})
                f.dgvMobMoney.Rows.Add(1, 0, 1000, 50)
                f.dgvMobMoney.Rows.Add(2, 1000.01, 5000, 100)
                Click(f.btnUpdate)
                TakeMessages("Mobile Money Charges Updated Successfully")
                Assert.Equal({"1 0 1000 50", "2 1000.01 5000 100"}, Query("select SN,AmountFrom,AmountTo,AmountCharged from MobileMoneyCharges order by SN"))
                Type(f.txtAmount, "1500")
                Type(f.txtSendName, "Ada")
                Assert.Equal({"1,500.00", "100.00", "1,600.00"}, {f.txtAmount.Text, f.txtCharges.Text, f.txtTotal.Text})
                Type(f.txtRecName, "Musa") : Type(f.txtPhone, "0803-x")
                Press(f.tbrSave)
                TakeMessages("Phone No must be numeric")
                Type(f.txtPhone, "0803")
                Press(f.tbrSave)
                TakeMessages("Mobile Money Number-> MM1 Added Successfully")
                Assert.Equal({"MM1 1500 100 Ada Musa 0803 Admin"}, Query("select VoucherNumber,TransAmount,Charges,SenderName,ReceiverName,PhoneNo,UserID from MobileMoney"))
                Assert.Equal({"102 D 1600" & Month, "1102 C 1500" & Month, "4101 C 100" & Month}, GL("MM1"))

                m.mnMobMoneyReport.PerformClick()
                Dim r = Forms.frmMobileMoneyReport
                For Each User In {"ALL", "Admin"}
                    r.CmbUser.SelectedValue = User
                    Click(r.btnDisplay)
                    Assert.Empty(Messages)
                    Dim Shown = DirectCast(r.ds2, ARPDataset).Tables("MobMoneyReport")
                    Assert.Equal({"MM1 Ada Musa 1500 100 1600"}, Shown.Rows.Cast(Of DataRow).Select(Function(x) String.Join(" ", {x("VoucherNumber"), x("SenderName"), x("ReceiverName"), x("TransAmount"), x("Charges"), x("TotalAmount")})).ToArray())
                Next
            End Sub)
    End Sub

    '---------------------------------------------------------------------------------------------------------
    ' Supplier invoices, vendors.
    '---------------------------------------------------------------------------------------------------------

    ' A vendor is added on the number offered, listed, and the next number offered.
    <Fact>
    Public Sub VendorIsAddedAndListed()
        Run(Sub()
                Menu().mnVendors.PerformClick()
                Dim v = Forms.frmVendors
                Assert.Equal({"VEND1", "ADD"}, {v.txtVendorNo.Text, v.VarAction})
                Type(v.txtVendorName, "Acme Supplies") : Type(v.txtPhone, "0801")
                Press(v.tbrSave)
                TakeMessages("Vendor Code-> VEND1 Added Successfully")
                Assert.Equal({"VEND1 Acme Supplies NGN 0801 Admin"}, Query("select VendorNo,VendorName,CurrencyCode,ContactPhone,Authorise from Vendors"))
                Assert.Equal({"VEND1", "Acme Supplies", "NGN"}, v.dgvVendors.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray())
                Press(v.tbrNew)
                Assert.Equal({"VEND2", "ADD"}, {v.txtVendorNo.Text, v.VarAction})
            End Sub)
    End Sub

    ' A supplier invoice refused (its total differs from its lines) leaves nothing behind; corrected, it is
    ' stored, credits the vendor, posts its lines against the credit account and names the vendor, currency and
    ' credit account in its audit record; the vendor then shows the balance and cannot be deleted.
    <Fact>
    Public Sub ASupplierInvoiceIsPostedAndKeepsItsVendor()
        Run(Sub()
                Dim m = Menu()
                Rows(Db, "insert into Vendors(CompanyCode,VendorNo,VendorName,CurrencyCode,Authorise) values('01','VEND1','Acme Supplies','NGN','Admin')")
                m.mnSuppInvoices.PerformClick()
                Dim f = Forms.frmSupplierInvoice
                Type(f.txtInvoiceNumber, "INV-77")
                f.cmbVendor.Focus()
                TakeMessages("Please select Vendor Code")
                PickCode(f.cmbVendor, "VEND1")
                Assert.Equal({"ADD", "1.00"}, {f.btnAction.Text, f.txtExchangeRate.Text})
                ' Leaving the invoice number again clears the screen (the vendor list too; VendorCode keeps the vendor);
                ' the base currency's rate stays 1.
                Type(f.txtInvoiceNumber, "INV-77")
                f.cmbCreditAccount.Focus()
                Assert.Equal("1.00", f.txtExchangeRate.Text)
                PickCode(f.cmbCreditAccount, "2102")
                Dim g = f.dgvSuppInvoice
                g.Focus()
                Dim r = g.Rows(g.Rows.Add())
                r.Cells("clmDebitAccount").Value = f.clmDebitAccount.Items.Cast(Of Object).First(Function(x) CStr(x).EndsWith("= 6001"))
                r.Cells("clmDesc").Value = "Paper" : r.Cells("clmQty").Value = 4 : r.Cells("clmUnitPrice").Value = 25
                g.CurrentCell = r.Cells(1)
                Raise(g, "OnRowValidating", New DataGridViewCellCancelEventArgs(1, r.Index))
                Assert.Equal("100.00", f.txtTotalItems.Text)
                Type(f.txtTotalInvoiceValue, "90") : Type(f.txtDescription, "Stationery")
                Click(f.btnAction)
                TakeMessages("Total Invoice Value must be equal to Total Amount on all Items")
                Type(f.txtTotalInvoiceValue, "100")
                f.txtDescription.Focus()
                Click(f.btnAction)
                TakeMessages("Suppliers Invoice with Invoice Number-> INV-77 for Vendor->  Added Successfully")
                Assert.Equal({"VEND1 INV-77 100 2102 Stationery Admin"}, Query("select VendorNo,VoucherNumber,TotalInvoiceAmount,CreditAccountCode,ItemDesc,Authorise from SupplierInvoice where SerialNo=0"))
                Assert.Equal({"1 6001 Paper 4 25 100"}, Query("select SerialNo,DebitAccountCode,ItemDesc,ItemQty,UnitPrice,ItemAmount from SupplierInvoice where SerialNo>0"))
                Assert.Equal({"6001 D 100" & Month, "2102 C 100" & Month}, GL("INV-77"))
                Assert.Equal({"VEND1 INV-77 Supplier Invoice C 100"}, Query("select VendorNo,VoucherNumber,TransSource,DebitCredit,TransAmount from VendorTransactions"))
                Assert.Matches("^VendorCode=VEND1/Currency Code=NGN/.*/CreditAccountCode=2102/", Query("select TransMemo from GlStatement where TransSource='Supplier Invoice'").Single())

                m.mnVendors.PerformClick()
                Dim v = Forms.frmVendors
                v.dgvVendors.CurrentCell = v.dgvVendors.Rows(0).Cells(0)
                Raise(v.dgvVendors, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0))
                Assert.Equal({"VEND1", "100.00", "DELETE"}, {v.txtVendorNo.Text, v.txtBalance.Text, v.VarAction})
                Press(v.tbrDelete)
                TakeMessages("Are you sure you want to delete the Record", "You can not DELETE a Vendor with transactions in the system. To Achieve this, you will need to first delete all the transactions relating to this Vendor in the system")
                Assert.Equal(1, Query("select VendorNo from Vendors").Length)
            End Sub)
    End Sub

    ' A supplier invoice with a free line on account 6002, which is then deleted from the chart: called up again
    ' and modified, the invoice keeps that line's full account code.
    <Fact>
    Public Sub ASupplierInvoiceModifiedKeepsTheCodeOfADeletedAccount()
        Run(Sub()
                Dim m = Menu()
                Rows(Db, "insert into Vendors(CompanyCode,VendorNo,VendorName,CurrencyCode,Authorise) values('01','VEND1','Acme Supplies','NGN','Admin')")
                m.mnSuppInvoices.PerformClick()
                Dim f = Forms.frmSupplierInvoice
                Type(f.txtInvoiceNumber, "INV-78")
                f.cmbVendor.Focus()
                TakeMessages("Please select Vendor Code")
                PickCode(f.cmbVendor, "VEND1")
                PickCode(f.cmbCreditAccount, "2102")
                Dim g = f.dgvSuppInvoice
                g.Focus()
                For Each Line In {"6001 Paper 4 25", "6002 Samples 1 0"}
                    Dim v = Line.Split(" "c)
                    Dim r = g.Rows(g.Rows.Add())
                    r.Cells("clmDebitAccount").Value = f.clmDebitAccount.Items.Cast(Of Object).First(Function(x) CStr(x).EndsWith("= " & v(0)))
                    r.Cells("clmDesc").Value = v(1) : r.Cells("clmQty").Value = v(2) : r.Cells("clmUnitPrice").Value = v(3)
                    g.CurrentCell = r.Cells(1)
                    Raise(g, "OnRowValidating", New DataGridViewCellCancelEventArgs(1, r.Index))
                Next
                Type(f.txtTotalInvoiceValue, "100") : Type(f.txtDescription, "Stationery")
                Click(f.btnAction)
                TakeMessages("Suppliers Invoice with Invoice Number-> INV-78 for Vendor-> Acme Supplies = VEND1 Added Successfully")
                Rows(Db, "delete from GLAccounts where AcctCode='6002'")

                m.mnSuppInvoices.PerformClick()
                f = Forms.frmSupplierInvoice
                Type(f.txtInvoiceNumber, "INV-78")
                f.cmbVendor.Focus()
                TakeMessages("Please select Vendor Code")
                PickCode(f.cmbVendor, "VEND1")
                Assert.Equal("DELETE", f.btnAction.Text)
                Type(f.txtDescription, "Stationery and samples")
                f.txtTotalInvoiceValue.Focus()
                Assert.Equal("MODIFY", f.btnAction.Text)
                Click(f.btnAction)
                TakeMessages("Suppliers Invoice with Invoice Number-> INV-78 for Vendor-> Acme Supplies = VEND1 Modified Successfully")
                Assert.Equal({"1 6001 Paper 100", "2 6002 Samples 0"}, Query("select SerialNo,DebitAccountCode,ItemDesc,ItemAmount from SupplierInvoice where SerialNo>0 order by SerialNo"))
                Assert.Equal({"6001 D 100" & Month, "2102 C 100" & Month}, GL("INV-78"))
            End Sub)
    End Sub

    '---------------------------------------------------------------------------------------------------------
    ' Price list.
    '---------------------------------------------------------------------------------------------------------

    ' The price list finds items by search text; Update writes only the prices changed, and the item offers
    ' the new price on the next sale.
    <Fact>
    Public Sub ThePriceListUpdatesTheChangedPrices()
        Run(Sub()
                Dim m = Menu()
                Rows(Db, "insert into StockItems(CompanyCode,ItemCode,StockDesc,ItemType,ItemGroup,ItemSubGroup,UnitOfMeasure,AltUnitOfMeasure,BulkRetFactor,UnitPrice,AltUnitPrice,UnitPrice2) " &
                         "values('01','B001','Bread','Merchandise','GEN','GEN','LOAF','',1,50,0,0)")
                m.mnManagePriceList.PerformClick()
                Dim f = Forms.frmManagePriceList
                Dim Codes = Function() f.dgvPriceList.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("clmItemCode").Value)).ToArray()
                Assert.Equal({"A001", "B001"}, Codes())
                f.txtSearch.Text = "juice"
                Assert.Equal({"A001"}, Codes())
                f.dgvPriceList.Rows(0).Cells("clmUnitPrice").Value = "120"
                Click(f.btnUpdate)
                TakeMessages("1 Stock Item Price(s) Updated Successfully")
                Assert.Equal({"A001 120", "B001 50"}, Query("select ItemCode,UnitPrice from StockItems order by ItemCode"))
                Assert.Equal({"ItemCode=A001/UnitPrice=120/UnitPrice2=0/AltUnitPrice=0"}, Query("select TransMemo from GlStatement where TransSource='Manage Price List'"))
                m.mnSales.PerformClick()
                SaleLine(Forms.frmSales, "A001", 2)
                Assert.Equal("240.00", Forms.frmSales.txtTotalItems.Text)
            End Sub)
    End Sub

    ' A statement from the start of the year opens on the opening balance alone; the year's first day's
    ' invoice is listed once, in the period.
    <Fact>
    Public Sub AStatementFromTheYearStartCountsItsFirstDayOnce()
        Run(Sub()
                Dim m = Menu()
                Dim YearStart As New Date(Now.Year, 1, 1)
                Rows(Db, "insert into CustomerTransactions values('01',?,'C1','OB','Opening Balance',?,'D',500,'Opening Balance','')", Now.Year.ToString(), YearStart)
                Rows(Db, "insert into CustomerTransactions values('01',?,'C1','INV9','Invoice',?,'D',300,'Juice','')", Now.Year.ToString(), YearStart)
                m.mnCustMgt.PerformClick()
                Dim f = Forms.frmCustomers
                CallUpCustomer(f, "Okafor")
                f.TabControl1.SelectedTab = f.btnDisplay.Parent
                f.dtpStartDate.Value = YearStart
                f.dtpEndDate.Value = Now.Date
                Click(f.btnDisplay)
                Assert.Empty(Messages)
                Assert.Equal({"Opening Balance 500.00 DR", "Invoice 800.00 DR"},
                             f.dgvCustomer.Rows.Cast(Of DataGridViewRow).Where(Function(r) CStr(r.Cells("clmTransSource").Value) <> "").Select(Function(r) r.Cells("clmTransSource").Value & " " & r.Cells("clmBalance").Value).ToArray())
            End Sub)
    End Sub

End Class
