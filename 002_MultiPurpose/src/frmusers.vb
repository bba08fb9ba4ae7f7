' Builds a fixed, multi-level menu of functions inside TreeView1, with one top-level branch for
' each of INVENTORY MANAGEMENT, FIXED ASSETS, PAYROLL / HR, POS and Weight Bridge. Each builder
' adds its own root to the tree. It then moves TreeView1.SelectedNode down into groups and back up
' to parents, and every new node becomes a child of whatever node is selected at that moment. The
' order of the SelectedNode assignments therefore decides the whole hierarchy. Most branches
' follow one shape: Settings, a transactions group, Processing and Reports, with record screens
' split into Enquiries, Data Entry and Modification leaves. Every builder ends by collapsing its
' root, and the order in which the builders are called sets the order of the top-level branches.
Partial Class frmusers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The tree that all builders write into. Its SelectedNode property is shared state: every
    ''' builder except FANode starts by selecting its own new root, and then uses the selection as
    ''' the insertion point for child nodes.
    ''' </summary>
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView

    ''' <summary>
    ''' Adds the INVENTORY MANAGEMENT branch with Settings, Stocks, Transactions, Processing and
    ''' Reports groups. For example, the path INVENTORY MANAGEMENT\Stocks\Stock Take\Data Entry
    ''' exists because Stocks was selected when Stock Take was added, and Stock Take was then
    ''' selected before its children were added.
    ''' </summary>
    Private Sub InventoryNode()
        ' These variables are only local handles for nodes once they have been added. The label
        ' text, not the variable name, says what each entry is, and the numbering in the names
        ' does not follow the menu order.
        Dim inv1, inv2, inv3, inv4, inv5, inv6, inv7, inv10, inv11, inv13, inv15, inv16, inv17, inv18, inv19, inv20, inv21, inv22 As TreeNode
        Dim inv32, inv33, inv34, inv35, inv36 As TreeNode
        Dim root As New TreeNode("INVENTORY MANAGEMENT")
        ' Adding to TreeView1.Nodes, rather than to SelectedNode.Nodes, makes this a top-level
        ' entry. Calling the builder a second time would add a second root with the same label
        ' instead of replacing the first.
        TreeView1.Nodes.Add(root)
        ' From here on the selected node is the insertion point. Each SelectedNode.Nodes.Add
        ' creates a child of it, and each later reassignment moves the point down into a new group
        ' or back up to a parent.
        TreeView1.SelectedNode = root

        'STOCK GENERAL SETTINGS
        Dim stcksetting As New TreeNode("Settings")
        TreeView1.SelectedNode.Nodes.Add(stcksetting)
        TreeView1.SelectedNode = stcksetting

        inv7 = New TreeNode("Entries Definition")
        TreeView1.SelectedNode.Nodes.Add(inv7)
        ' Selecting Entries Definition makes the next three nodes its children. This gives the
        ' Enquiries / Data Entry / Modification trio used for most record screens in this file.
        TreeView1.SelectedNode = inv7

        ' Labels such as Enquiries repeat across many groups, so Text alone cannot tell nodes
        ' apart. Only the parent chain can, as in the FullPath INVENTORY
        ' MANAGEMENT\Settings\Entries Definition\Enquiries with the default separator.
        inv11 = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(inv11)

        inv10 = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(inv10)

        inv13 = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(inv13)

        ' Stepping back to Settings is what makes Inventory Parameters and Enable Brand
        ' Restriction siblings of Entries Definition. Without this step they would become a fourth
        ' and fifth child of Entries Definition.
        TreeView1.SelectedNode = stcksetting

        inv2 = New TreeNode("Inventory Parameters")
        TreeView1.SelectedNode.Nodes.Add(inv2)

        inv4 = New TreeNode("Enable Brand Restriction")
        TreeView1.SelectedNode.Nodes.Add(inv4)

        'STOCKS
        TreeView1.SelectedNode = root
        ' Stocks hangs off the root only because the selection was reset to the root just above.
        ' Before that reset, the last selection was still Settings.
        Dim stock As New TreeNode("Stocks")
        TreeView1.SelectedNode.Nodes.Add(stock)
        TreeView1.SelectedNode = stock

        inv22 = New TreeNode("Stock Item Management")
        TreeView1.SelectedNode.Nodes.Add(inv22)
        TreeView1.SelectedNode = inv22


        inv20 = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(inv20)

        inv19 = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(inv19)

        inv21 = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(inv21)
        ' Returning to Stocks after the Stock Item Management trio lets Print Barcode Tags, Stock
        ' Take and Enter Opening Stock Balances sit beside Stock Item Management rather than under
        ' it.
        TreeView1.SelectedNode = stock

        inv3 = New TreeNode("Print Barcode Tags")
        TreeView1.SelectedNode.Nodes.Add(inv3)
        TreeView1.SelectedNode = stock

        ' Stock Take is added while Stocks is selected and is then selected itself, so its trio is
        ' placed one level below it.
        Dim stktk As New TreeNode("Stock Take")
        TreeView1.SelectedNode.Nodes.Add(stktk)
        TreeView1.SelectedNode = stktk

        Dim inv26 As New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(inv26)

        Dim inv25 As New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(inv25)

        Dim inv27 As New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(inv27)
        TreeView1.SelectedNode = stock

        inv1 = New TreeNode("Enter Opening Stock Balances")
        TreeView1.SelectedNode.Nodes.Add(inv1)
        TreeView1.SelectedNode = root

        ' Transactions goes under the root because of the reset just above. Goods Received Note,
        ' Stock Issues, Stock Transfer and Delivery Note each get their own trio, and the
        ' selection returns to Transactions between them.
        Dim transactions As New TreeNode("Transactions")
        TreeView1.SelectedNode.Nodes.Add(transactions)
        TreeView1.SelectedNode = transactions

        'STOCK RECEIPTS
        inv18 = New TreeNode("Goods Received Note")
        TreeView1.SelectedNode.Nodes.Add(inv18)
        TreeView1.SelectedNode = inv18

        inv16 = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(inv16)

        inv15 = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(inv15)

        inv17 = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(inv17)
        TreeView1.SelectedNode = transactions

        'STOCK ISSUES
        inv6 = New TreeNode("Stock Issues")
        TreeView1.SelectedNode.Nodes.Add(inv6)
        TreeView1.SelectedNode = inv6

        Dim inv8 As New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(inv8)

        Dim inv9 As New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(inv9)

        Dim inv14 As New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(inv14)
        TreeView1.SelectedNode = transactions

        Dim inv31 As New TreeNode("Stock Transfer")
        TreeView1.SelectedNode.Nodes.Add(inv31)
        TreeView1.SelectedNode = inv31

        Dim inv29 As New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(inv29)

        Dim inv28 As New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(inv28)

        Dim inv30 As New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(inv30)
        TreeView1.SelectedNode = transactions


        inv5 = New TreeNode("Delivery Note")
        TreeView1.SelectedNode.Nodes.Add(inv5)
        TreeView1.SelectedNode = inv5

        inv32 = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(inv32)

        inv33 = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(inv33)

        inv34 = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(inv34)
        ' Delivery Note's children were added while Delivery Note was selected. This reset to the
        ' root is needed so that Processing becomes a top-level group of the module and not a
        ' fourth child of Delivery Note.
        TreeView1.SelectedNode = root

        'PROCESSING
        inv35 = New TreeNode("Processing")
        TreeView1.SelectedNode.Nodes.Add(inv35)
        TreeView1.SelectedNode = inv35

        ' Processing holds a single leaf in this branch.
        inv36 = New TreeNode("Run End Of Year Wizard")
        TreeView1.SelectedNode.Nodes.Add(inv36)
        TreeView1.SelectedNode = root

        'REPORTS

        Dim reports As New TreeNode("Reports")
        ' Every report entry is a leaf added directly under Reports, with no trio beneath it. The
        ' order of the Add calls is the order shown on screen.
        TreeView1.SelectedNode.Nodes.Add(reports)
        TreeView1.SelectedNode = reports

        Dim itemrreports As TreeNode
        Dim stockreports As TreeNode
        Dim suplliersreports As TreeNode
        Dim customersreports As TreeNode

        itemrreports = New TreeNode("Items Above Maximum Levels")
        TreeView1.SelectedNode.Nodes.Add(itemrreports)

        stockreports = New TreeNode("Items Below ReOrder Levels")
        TreeView1.SelectedNode.Nodes.Add(stockreports)

        suplliersreports = New TreeNode("Items Below Reserve Level")
        TreeView1.SelectedNode.Nodes.Add(suplliersreports)

        customersreports = New TreeNode("Items Above Danger Level")
        TreeView1.SelectedNode.Nodes.Add(customersreports)
        Dim sVreports As TreeNode
        sVreports = New TreeNode("Stock Valuation Report")
        TreeView1.SelectedNode.Nodes.Add(sVreports)

        Dim brreports As TreeNode
        brreports = New TreeNode("List Stock Balances")
        TreeView1.SelectedNode.Nodes.Add(brreports)

        Dim srreports As TreeNode
        srreports = New TreeNode("List Stock Statement")
        TreeView1.SelectedNode.Nodes.Add(srreports)

        ' Collapse folds the whole branch so that only the root label shows. The selection is left
        ' on Reports, the last node selected.
        root.Collapse()

    End Sub


    ''' <summary>
    ''' Adds FIXED ASSETS as a top-level entry with no children, so Collapse has nothing to fold. It
    ''' never assigns SelectedNode, so the selection stays as it was before the call.
    ''' </summary>
    Private Sub FANode()
        Dim root As New TreeNode("FIXED ASSETS")
        TreeView1.Nodes.Add(root)
        root.Collapse()

    End Sub


    ''' <summary>
    ''' Adds the PAYROLL / HR branch with Settings, Payroll, Processing, an HR leaf and Reports,
    ''' using the same pattern of moving the selection down and back up.
    ''' </summary>
    Private Sub PayrollNode()


        Dim faa1, faa2, faa3, faa4, faa5, faa6, faa7, faa8, faa9, faa10, faa11, faa13 As TreeNode
        Dim root As New TreeNode("PAYROLL / HR")
        TreeView1.Nodes.Add(root)
        TreeView1.SelectedNode = root

        'SETTINGS
        Dim settings As New TreeNode("Settings")
        TreeView1.SelectedNode.Nodes.Add(settings)
        TreeView1.SelectedNode = settings

        faa4 = New TreeNode("Entries Definition")
        TreeView1.SelectedNode.Nodes.Add(faa4)
        TreeView1.SelectedNode = faa4

        faa1 = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(faa1)

        faa2 = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(faa2)

        faa6 = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(faa6)

        TreeView1.SelectedNode = settings


        ' Parameters is added after stepping back to Settings, so it becomes a sibling of Entries
        ' Definition and not a fourth child of it.
        faa13 = New TreeNode("Parameters")
        TreeView1.SelectedNode.Nodes.Add(faa13)

        'PAYROLL
        TreeView1.SelectedNode = root
        Dim pay As New TreeNode("Payroll")
        TreeView1.SelectedNode.Nodes.Add(pay)

        TreeView1.SelectedNode = pay

        ' Under Payroll, Payroll Items and Staff Management each get a trio, while Salary Level
        ' and Monthly Payments / Deductions are plain leaves.
        faa9 = New TreeNode("Payroll Items")
        TreeView1.SelectedNode.Nodes.Add(faa9)

        TreeView1.SelectedNode = faa9

        faa5 = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(faa5)

        faa3 = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(faa3)

        faa7 = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(faa7)
        TreeView1.SelectedNode = pay

        faa11 = New TreeNode("Salary Level")
        TreeView1.SelectedNode.Nodes.Add(faa11)
        ' Selecting Payroll again is what places Staff Management beside Salary Level instead of
        ' below it.
        TreeView1.SelectedNode = pay
        Dim nf, fa1, fa2, fa3 As TreeNode
        nf = New TreeNode("Staff Management")
        TreeView1.SelectedNode.Nodes.Add(nf)
        TreeView1.SelectedNode = nf

        fa1 = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(fa1)

        fa2 = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(fa2)

        fa3 = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(fa3)
        TreeView1.SelectedNode = pay

        ' This leaf goes under Payroll because the selection was moved back to Payroll after the
        ' Staff Management trio.
        faa10 = New TreeNode("Monthly Payments / Deductions")
        TreeView1.SelectedNode.Nodes.Add(faa10)

        'PROCESSING

        TreeView1.SelectedNode = root
        Dim proc As New TreeNode("Processing")
        TreeView1.SelectedNode.Nodes.Add(proc)
        TreeView1.SelectedNode = proc

        Dim salary As New TreeNode("Process Monthly Salary")
        TreeView1.SelectedNode.Nodes.Add(salary)

        Dim repost As New TreeNode("Repost To General Ledger")
        TreeView1.SelectedNode.Nodes.Add(repost)

        Dim yer As New TreeNode("Run End Of Year Wizard")
        TreeView1.SelectedNode.Nodes.Add(yer)

        TreeView1.SelectedNode = root


        ' HR is added while the root is selected, so it becomes a top-level leaf of the module
        ' with no children, placed between Processing and Reports.
        faa8 = New TreeNode("HR")
        TreeView1.SelectedNode.Nodes.Add(faa8)
        TreeView1.SelectedNode = root

        'REPORTS
        Dim reports As New TreeNode("Reports")
        TreeView1.SelectedNode.Nodes.Add(reports)
        TreeView1.SelectedNode = reports

        Dim prsheets As TreeNode
        Dim facd As TreeNode

        ' Pay Sheets and Pay Slips are leaves directly under Reports.
        prsheets = New TreeNode("Pay Sheets")
        TreeView1.SelectedNode.Nodes.Add(prsheets)

        facd = New TreeNode("Pay Slips")
        TreeView1.SelectedNode.Nodes.Add(facd)

        root.Collapse()
    End Sub


    ''' <summary>
    ''' Adds the POS branch. Settings holds an Entries Definition trio plus settings leaves;
    ''' Transactions holds many document groups, each with its trio; Processing and Reports hold
    ''' leaves only.
    ''' </summary>
    Private Sub POSNode()


        Dim pos1, pos2, pos3, pos4, pos5, pos6, pos7, pos9 As TreeNode
        Dim berc, pp, apr As TreeNode
        Dim pos19, pos21, pos22, pos33 As TreeNode
        Dim pos23, pos24 As TreeNode
        Dim pos14, pos17, pos18 As TreeNode
        Dim pos25, pos26, pos27, pos28 As TreeNode
        Dim pos41, pos42 As TreeNode
        Dim pos30, pos31, pos32 As TreeNode
        Dim pos53, pos54, pos55 As TreeNode
        Dim debnote, debnoteEnquiries, debnoteData, debnoteMod As TreeNode
        Dim crdnote, crdenquiries, crddata, crdmod As TreeNode
        Dim inenquiries, indata, inmod As TreeNode
        Dim Returns, Retenquiries, Retdata, Retmod As TreeNode
        Dim myprice, expenq, expdata, expmod As TreeNode
        Dim root As New TreeNode("POS")
        TreeView1.Nodes.Add(root)
        TreeView1.SelectedNode = root

        'POS SETTINGS

        Dim sett As New TreeNode("Settings")
        TreeView1.SelectedNode.Nodes.Add(sett)
        TreeView1.SelectedNode = sett

        Dim paramsPOS As New TreeNode("Entries Definition")
        TreeView1.SelectedNode.Nodes.Add(paramsPOS)
        TreeView1.SelectedNode = paramsPOS

        pos21 = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(pos21)

        pos19 = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(pos19)

        pos22 = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(pos22)

        ' After the Entries Definition trio, the selection returns to Settings so that the five
        ' settings leaves that follow become siblings of Entries Definition.
        TreeView1.SelectedNode = sett

        Dim CRdeident As New TreeNode("POS Parameters")
        TreeView1.SelectedNode.Nodes.Add(CRdeident)

        Dim pos57 As New TreeNode("Printer / Receipt Settings")
        TreeView1.SelectedNode.Nodes.Add(pos57)

        Dim l As New TreeNode("Quick Default POS Entries Settings")
        TreeView1.SelectedNode.Nodes.Add(l)


        Dim status As New TreeNode("Display Pole Settings")
        TreeView1.SelectedNode.Nodes.Add(status)


        Dim SMSPOS As New TreeNode("SMS Settings")
        TreeView1.SelectedNode.Nodes.Add(SMSPOS)

        'TRANSACTIONS

        TreeView1.SelectedNode = root
        Dim trans As New TreeNode("Transactions")
        TreeView1.SelectedNode.Nodes.Add(trans)
        TreeView1.SelectedNode = trans

        'RECEIVABLES

        Dim rec As New TreeNode("Customer Management")
        ' Customer Management goes under Transactions because Transactions was selected just
        ' above. It is selected in turn so that it receives its own trio.
        TreeView1.SelectedNode.Nodes.Add(rec)

        TreeView1.SelectedNode = rec

        pos2 = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(pos2)

        pos3 = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(pos3)

        pos1 = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(pos1)
        ' Returning to Transactions after each trio keeps Debit Note, Credit Note, Sales, Invoice,
        ' Receipt, Sales Returns, Proforma Invoice, Sales Order and Expenses Manager all at the
        ' same level. Leaving out one of these resets would nest the next document under the
        ' previous one.
        TreeView1.SelectedNode = trans


        debnote = New TreeNode("Debit Note")
        TreeView1.SelectedNode.Nodes.Add(debnote)
        TreeView1.SelectedNode = debnote

        debnoteEnquiries = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(debnoteEnquiries)

        debnoteData = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(debnoteData)

        debnoteMod = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(debnoteMod)
        TreeView1.SelectedNode = trans


        crdnote = New TreeNode("Credit Note")
        TreeView1.SelectedNode.Nodes.Add(crdnote)
        TreeView1.SelectedNode = crdnote

        crdenquiries = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(crdenquiries)

        crddata = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(crddata)

        crdmod = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(crdmod)

        TreeView1.SelectedNode = trans

        'SALES


        Dim sales As New TreeNode("Sales")
        TreeView1.SelectedNode.Nodes.Add(sales)

        TreeView1.SelectedNode = sales


        pos23 = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(pos23)

        pos27 = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(pos27)

        pos28 = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(pos28)

        ' After the usual trio, Sales gets a fourth child, Discount Modification. It is the only
        ' document group in this branch with more than the three standard children.
        pos53 = New TreeNode("Discount Modification")
        TreeView1.SelectedNode.Nodes.Add(pos53)
        TreeView1.SelectedNode = trans


        Dim inv As New TreeNode("Invoice")
        TreeView1.SelectedNode.Nodes.Add(inv)
        TreeView1.SelectedNode = inv

        inenquiries = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(inenquiries)

        indata = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(indata)

        inmod = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(inmod)
        TreeView1.SelectedNode = trans

        pos33 = New TreeNode("Receipt")
        TreeView1.SelectedNode.Nodes.Add(pos33)
        TreeView1.SelectedNode = pos33


        pos31 = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(pos31)

        pos30 = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(pos30)

        pos32 = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(pos32)
        TreeView1.SelectedNode = trans


        Returns = New TreeNode("Sales Returns")
        TreeView1.SelectedNode.Nodes.Add(Returns)
        TreeView1.SelectedNode = Returns


        Retenquiries = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(Retenquiries)

        Retdata = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(Retdata)

        Retmod = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(Retmod)

        TreeView1.SelectedNode = trans

        berc = New TreeNode("Proforma Invoice")
        TreeView1.SelectedNode.Nodes.Add(berc)
        TreeView1.SelectedNode = berc

        pp = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(pp)

        apr = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(apr)

        pos4 = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(pos4)

        TreeView1.SelectedNode = trans

        Dim sorder As New TreeNode("Sales Order")
        TreeView1.SelectedNode.Nodes.Add(sorder)
        TreeView1.SelectedNode = sorder


        pos25 = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(pos25)

        pos24 = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(pos24)

        pos26 = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(pos26)
        TreeView1.SelectedNode = trans

        ' Enter Customers Opening Balances and Manage Price List are leaves added while
        ' Transactions is still selected, so they sit beside the document groups.
        pos5 = New TreeNode("Enter Customers Opening Balances")
        TreeView1.SelectedNode.Nodes.Add(pos5)

        myprice = New TreeNode("Manage Price List")
        TreeView1.SelectedNode.Nodes.Add(myprice)
        TreeView1.SelectedNode = trans

        Dim exp As New TreeNode("Expenses Manager")
        TreeView1.SelectedNode.Nodes.Add(exp)
        TreeView1.SelectedNode = exp

        expenq = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(expenq)

        expdata = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(expdata)

        expmod = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(expmod)

        TreeView1.SelectedNode = trans

        ' Customer Loyalty Management and Send SMS are further leaves under Transactions. The
        ' selection is set to Transactions again before each one.
        pos18 = New TreeNode("Customer Loyalty Management")
        TreeView1.SelectedNode.Nodes.Add(pos18)

        TreeView1.SelectedNode = trans
        Dim sms As New TreeNode("Send SMS")
        TreeView1.SelectedNode.Nodes.Add(sms)

        TreeView1.SelectedNode = root


        'PROCESSING...................
        Dim procesposs As New TreeNode("Processing")
        TreeView1.SelectedNode.Nodes.Add(procesposs)
        TreeView1.SelectedNode = procesposs


        ' Processing holds two leaves here: reposting sales to the ledger and the end-of-year
        ' wizard.
        pos42 = New TreeNode("Repost Sales To General Ledger")
        TreeView1.SelectedNode.Nodes.Add(pos42)

        pos9 = New TreeNode("Run End Of Year Wizard")
        TreeView1.SelectedNode.Nodes.Add(pos9)
        TreeView1.SelectedNode = root

        'REPORTS....................

        Dim reports As New TreeNode("Reports")
        TreeView1.SelectedNode.Nodes.Add(reports)
        TreeView1.SelectedNode = reports

        ' Every sales, invoice and debtor report is a leaf added directly under Reports. Their
        ' on-screen order follows the order of the Add calls below.
        Dim Salesrs As TreeNode
        Salesrs = New TreeNode("Sales Report")
        TreeView1.SelectedNode.Nodes.Add(Salesrs)

        pos54 = New TreeNode("Sales Summary")
        TreeView1.SelectedNode.Nodes.Add(pos54)

        pos41 = New TreeNode("Sales Analysis")
        TreeView1.SelectedNode.Nodes.Add(pos41)

        pos55 = New TreeNode("Sales Summary By Dates")
        TreeView1.SelectedNode.Nodes.Add(pos55)


        pos14 = New TreeNode("Invoice Report")
        TreeView1.SelectedNode.Nodes.Add(pos14)

        pos17 = New TreeNode("Outstanding Invoice")
        TreeView1.SelectedNode.Nodes.Add(pos17)

        pos6 = New TreeNode("Debtors List")
        TreeView1.SelectedNode.Nodes.Add(pos6)

        Dim billList As TreeNode
        billList = New TreeNode("List Customers")
        TreeView1.SelectedNode.Nodes.Add(billList)

        pos7 = New TreeNode("Debtors Payment Report")
        TreeView1.SelectedNode.Nodes.Add(pos7)

        Dim undeliver As New TreeNode("List Of Undelivered Sales")
        TreeView1.SelectedNode.Nodes.Add(undeliver)


        ' Collapse folds the POS branch down to its root label. The selection is left on Reports.
        root.Collapse()

    End Sub


    ''' <summary>
    ''' Adds the Weight Bridge branch. Unlike POS, its customer screens sit one level deeper, under
    ''' an extra Customer group inside Transactions.
    ''' </summary>
    Private Sub WeightBridgeNode()

        Dim cr1, cr2, cr3, cr8 As TreeNode
        Dim dr1, dr5 As TreeNode
        Dim sfacct, sfaccreate, sfaccset, sfaccsett As TreeNode
        Dim pos15, pos16, pos17, pos18 As TreeNode
        Dim symb, sinq, sdat, sedit As TreeNode
        Dim PurTrans, prdenq, prddat, prdmo As TreeNode
        Dim root As New TreeNode("Weight Bridge")
        TreeView1.Nodes.Add(root)
        TreeView1.SelectedNode = root

        'SETTINGS----------------------------------------------------------------------------------

        Dim CRsett As New TreeNode("Settings")
        TreeView1.SelectedNode.Nodes.Add(CRsett)
        TreeView1.SelectedNode = CRsett

        Dim CRparams As New TreeNode("Entries Definition")
        TreeView1.SelectedNode.Nodes.Add(CRparams)
        TreeView1.SelectedNode = CRparams

        cr2 = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(cr2)

        cr1 = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(cr1)

        cr3 = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(cr3)
        TreeView1.SelectedNode = CRsett

        Dim CRdeident As New TreeNode("Weight Bridge Parameters")
        TreeView1.SelectedNode.Nodes.Add(CRdeident)

        Dim CRsettings As New TreeNode("Weight Bridge Settings")
        TreeView1.SelectedNode.Nodes.Add(CRsettings)

        ' This leaf and Printer / Receipt Settings are added while Settings is selected, so they
        ' sit beside Weight Bridge Parameters and Weight Bridge Settings.
        cr8 = New TreeNode("Authorise Sale for Customers with Debit / Zero Balance")
        TreeView1.SelectedNode.Nodes.Add(cr8)

        Dim pos57 As New TreeNode("Printer / Receipt Settings")
        TreeView1.SelectedNode.Nodes.Add(pos57)

        'TRANSACTIONS--------------------------------------------------------------

        TreeView1.SelectedNode = root
        Dim trans As New TreeNode("Transactions")
        TreeView1.SelectedNode.Nodes.Add(trans)
        TreeView1.SelectedNode = trans

        'customer------------------

        Dim cust As New TreeNode("Customer")
        ' Customer is an extra grouping level. For example, Weight
        ' Bridge\Transactions\Customer\Customer Management\Enquiries is five levels deep.
        TreeView1.SelectedNode.Nodes.Add(cust)
        TreeView1.SelectedNode = cust

        sfacct = New TreeNode("Customer Management")
        TreeView1.SelectedNode.Nodes.Add(sfacct)
        TreeView1.SelectedNode = sfacct

        sfaccreate = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(sfaccreate)

        sfaccset = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(sfaccset)

        sfaccsett = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(sfaccsett)
        ' Going back to Customer places Enter Customers Opening Balances beside Customer
        ' Management. Customer Direct Deposit, added next while Customer is still selected, then
        ' gets its own trio.
        TreeView1.SelectedNode = cust

        Dim wded As New TreeNode("Enter Customers Opening Balances")
        TreeView1.SelectedNode.Nodes.Add(wded)

        pos15 = New TreeNode("Customer Direct Deposit")
        TreeView1.SelectedNode.Nodes.Add(pos15)
        TreeView1.SelectedNode = pos15


        pos17 = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(pos17)

        pos16 = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(pos16)

        pos18 = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(pos18)
        ' The selection returns to Customer so that Customers Discount Management and Customer
        ' Allocation Management stay inside the Customer group.
        TreeView1.SelectedNode = cust

        Dim dc As New TreeNode("Customers Discount Management")
        TreeView1.SelectedNode.Nodes.Add(dc)

        symb = New TreeNode("Customer Allocation Management")
        TreeView1.SelectedNode.Nodes.Add(symb)
        TreeView1.SelectedNode = symb


        sinq = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(sinq)

        sdat = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(sdat)

        sedit = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(sedit)
        ' Selecting Transactions, not Customer, after the allocation trio is what moves Generate
        ' Weight Bill out of the Customer group and makes it a sibling of Customer.
        TreeView1.SelectedNode = trans



        PurTrans = New TreeNode("Generate Weight Bill")
        TreeView1.SelectedNode.Nodes.Add(PurTrans)
        TreeView1.SelectedNode = PurTrans


        prdenq = New TreeNode("Enquiries")
        TreeView1.SelectedNode.Nodes.Add(prdenq)

        prddat = New TreeNode("Data Entry")
        TreeView1.SelectedNode.Nodes.Add(prddat)

        prdmo = New TreeNode("Modification")
        TreeView1.SelectedNode.Nodes.Add(prdmo)

        TreeView1.SelectedNode = trans


        ' Manage Price List is a leaf under Transactions, added while Transactions is still
        ' selected after the Generate Weight Bill trio.
        Dim myprice As New TreeNode("Manage Price List")
        TreeView1.SelectedNode.Nodes.Add(myprice)

        'PROCESSING-----------------------------------------------------------------------------------------------

        TreeView1.SelectedNode = root
        Dim pay As New TreeNode("Processing")
        TreeView1.SelectedNode.Nodes.Add(pay)
        TreeView1.SelectedNode = pay

        ' Processing holds only the end-of-year wizard leaf in this branch.
        dr1 = New TreeNode("Run End Of Year Wizard")
        TreeView1.SelectedNode.Nodes.Add(dr1)

        '-------------------------------------------------------------------------------
        TreeView1.SelectedNode = root
        ' Reports is added while the root is selected and is then selected itself, so the report
        ' leaves below attach to it.
        Dim reports As New TreeNode("Reports")
        TreeView1.SelectedNode.Nodes.Add(reports)

        'REPORTS==============================================================================================================
        TreeView1.SelectedNode = reports

        ' Sales Report, Sales Summary and Sales Analysis are the three report leaves for this
        ' module.
        Dim Salesrs As TreeNode
        Salesrs = New TreeNode("Sales Report")
        TreeView1.SelectedNode.Nodes.Add(Salesrs)

        Dim ddd As New TreeNode("Sales Summary")
        TreeView1.SelectedNode.Nodes.Add(ddd)

        dr5 = New TreeNode("Sales Analysis")
        TreeView1.SelectedNode.Nodes.Add(dr5)

        ' Collapse folds the Weight Bridge branch to its root label, and the selection stays on
        ' Reports.
        root.Collapse()

    End Sub


End Class
