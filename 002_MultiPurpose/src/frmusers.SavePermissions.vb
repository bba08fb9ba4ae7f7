Imports MultiPurpose.CodeClass
Imports MultiPurpose.GlobalCode
Imports MultiPurpose.AccountingClass
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports MultiPurpose.LoginClass
Imports System.Data.OleDb


Partial Public Class frmusers
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Grants one permission code for every ticked node of TreeView1 by calling AddPermission with
    ''' a fixed string. Each node is found by its position, never by its text, name or key. The tree
    ''' must therefore keep each branch and each child in exactly the order read here. Inserting,
    ''' moving or removing a node shifts every later sibling onto a different code without any
    ''' error. A position past the end of a TreeNodeCollection throws ArgumentOutOfRangeException.
    ''' In that case the method stops part way, and the codes for the nodes read before the failing
    ''' one have already been added. Every check stands alone. A ticked child is granted even when
    ''' its parent is not ticked, and a ticked parent grants only its own code, never those of its
    ''' children.
    ''' </summary>
    Private Sub AdminGlPermission()
        ' The administration branch has no index guard. TreeView1 must always hold a root node at
        ' position 0 with the full administration subtree below it. An empty tree throws here
        ' before any code is added.
        If TreeView1.Nodes(0).Checked = True Then
            AddPermission("SA")
        End If
        ' The first child of the administration root must hold at least eight children, read below
        ' as positions 0 to 7. From users at position 0 to utility at position 7, one fewer child
        ' throws on the last reads.
        If TreeView1.Nodes(0).Nodes(0).Checked = True Then
            ' The administration block compares Checked with "= True", while the module blocks
            ' further down test Checked on its own. Both read the same Boolean. This check grants
            ' "SAFl" for the first child of the administration root. It is the only child of that
            ' root that the method reads, so a sibling added at position 1 or later is never
            ' checked anywhere in the method.
            AddPermission("SAFl")
        End If
        'Management of Users
        If TreeView1.Nodes(0).Nodes(0).Nodes(0).Checked = True Then
            ' Codes in this block are built by appending one segment to the parent's code: "SA",
            ' then "SAFl", then "SAFlUsers", then "SAFlUsersENQ". The method never derives a code
            ' from its parent. Every string is typed out in full, so renaming a branch means
            ' editing each literal below it by hand.
            AddPermission("SAFlUsers")
        End If
        ' The users node needs four children, mapped by position to ENQ, DAT, MOD and List. Most
        ' other entity branches stop after MOD.
        If TreeView1.Nodes(0).Nodes(0).Nodes(0).Nodes(0).Checked = True Then
            ' Worked example: if only TreeView1.Nodes(0).Nodes(0).Nodes(0).Nodes(1) is ticked, the
            ' users block makes a single call, AddPermission("SAFlUsersDAT"). The users node, ENQ,
            ' MOD and List add nothing, because each of their checks is read separately.
            AddPermission("SAFlUsersENQ")
        End If
        If TreeView1.Nodes(0).Nodes(0).Nodes(0).Nodes(1).Checked = True Then
            AddPermission("SAFlUsersDAT")
        End If
        If TreeView1.Nodes(0).Nodes(0).Nodes(0).Nodes(2).Checked = True Then
            AddPermission("SAFlUsersMOD")
        End If
        If TreeView1.Nodes(0).Nodes(0).Nodes(0).Nodes(3).Checked = True Then
            AddPermission("SAFlUsersList")
        End If
        'Entity Definitions
        If TreeView1.Nodes(0).Nodes(0).Nodes(1).Checked = True Then
            ' Administration entity definitions also needs four children, in the order ENQ, DAT,
            ' MOD and List.
            AddPermission("SAFlEntDef")
        End If
        ' Entity definitions sits at position 1 under the first administration child, so its ENQ
        ' is read at Nodes(0).Nodes(0).Nodes(1).Nodes(0). If it swapped places with users, the two
        ' four-code blocks would be granted to each other's nodes with no error.
        If TreeView1.Nodes(0).Nodes(0).Nodes(1).Nodes(0).Checked = True Then
            AddPermission("SAFlEntDefENQ")
        End If
        If TreeView1.Nodes(0).Nodes(0).Nodes(1).Nodes(1).Checked = True Then
            AddPermission("SAFlEntDefDAT")
        End If
        If TreeView1.Nodes(0).Nodes(0).Nodes(1).Nodes(2).Checked = True Then
            AddPermission("SAFlEntDefMOD")
        End If
        If TreeView1.Nodes(0).Nodes(0).Nodes(1).Nodes(3).Checked = True Then
            AddPermission("SAFlEntDefList")
        End If
        'Base Currencies
        If TreeView1.Nodes(0).Nodes(0).Nodes(2).Checked = True Then
            ' Base currencies, auditing, company details and utility are single nodes, and no
            ' child is read under them. Children added to them later grant nothing unless lines
            ' are added here.
            AddPermission("SAFlBaseCur")
        End If
        'Auditing
        If TreeView1.Nodes(0).Nodes(0).Nodes(3).Checked = True Then
            AddPermission("SAFlAuditing")
        End If
        'Authorisation
        If TreeView1.Nodes(0).Nodes(0).Nodes(4).Checked = True Then
            ' The administration authorisation codes granted here are different strings from
            ' "AuthAuthorisation", "AuthPayments", "AuthJV" and "AuthGRN", which the AuthIndex
            ' branch grants further down. Ticking an entry in one branch adds nothing from the
            ' other.
            AddPermission("SAFlAuthorisation")
        End If
        ' Authorisation needs two children, with setup at position 0 and transactions at position
        ' 1.
        If TreeView1.Nodes(0).Nodes(0).Nodes(4).Nodes(0).Checked = True Then
            AddPermission("SAFlAuthorisationSetup")
        End If
        If TreeView1.Nodes(0).Nodes(0).Nodes(4).Nodes(1).Checked = True Then
            AddPermission("SAFlAuthorisationTrans")
        End If
        'Backup and Restore
        If TreeView1.Nodes(0).Nodes(0).Nodes(5).Checked = True Then
            ' Backup and restore sits at position 5, between authorisation at 4 and company
            ' details at 6. An entry inserted before it moves this check, both of its children and
            ' the two later single nodes onto different tree nodes.
            AddPermission("SAFlBackupRestore")
        End If
        ' Backup and restore needs two children, with backup at position 0 and restore at position
        ' 1. Swapping the two would swap the granted codes.
        If TreeView1.Nodes(0).Nodes(0).Nodes(5).Nodes(0).Checked = True Then
            AddPermission("SAFlBackupRestoreBackup")
        End If
        If TreeView1.Nodes(0).Nodes(0).Nodes(5).Nodes(1).Checked = True Then
            AddPermission("SAFlBackupRestoreRestore")
        End If
        'Company Details
        If TreeView1.Nodes(0).Nodes(0).Nodes(6).Checked = True Then
            AddPermission("SAFlCoyDetails")
        End If
        'Utility
        If TreeView1.Nodes(0).Nodes(0).Nodes(7).Checked = True Then
            ' Utility is the last administration read. After this line nothing reads
            ' TreeView1.Nodes(0) again, so any child added below the first administration child at
            ' position 8 or later is never granted a code.
            AddPermission("SAFlUt")
        End If
        'General Ledger
        If GLIndex > 0 Then
            ' Ticking the module root grants only "GL", none of the codes below it.
            If TreeView1.Nodes(GLIndex).Checked Then
                ' The GLIndex guard skips the entire ledger branch when the value is 0 or
                ' negative, and position 0 stays the administration root. A positive value beyond
                ' the last root node passes the guard, and reading TreeView1.Nodes(GLIndex) then
                ' throws before any ledger code is added.
                AddPermission("GL")
            End If
            ' The ledger root needs five children at positions 0 to 4: setup, transactions, bank
            ' operations, processing and reports.
            If TreeView1.Nodes(GLIndex).Nodes(0).Checked Then
                ' Setup at position 0 needs four children: entity definitions, parameters, period
                ' definitions, and the financial statement configuration node at position 3. Only
                ' entity definitions has children that are read.
                AddPermission("GLSt")
            End If
            'General Ledger Setup
            If TreeView1.Nodes(GLIndex).Nodes(0).Nodes(0).Checked Then
                ' Ledger entity definitions has three access children, ENQ, DAT and MOD, at
                ' positions 0 to 2. Unlike the administration entity nodes, no List child is read
                ' here, so a fourth child under it grants nothing.
                AddPermission("GLStEntDef")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(0).Nodes(0).Nodes(0).Checked Then
                AddPermission("GLStEntDefENQ")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(0).Nodes(0).Nodes(1).Checked Then
                AddPermission("GLStEntDefDAT")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(0).Nodes(0).Nodes(2).Checked Then
                AddPermission("GLStEntDefMOD")
            End If
            'GL Parameters 
            If TreeView1.Nodes(GLIndex).Nodes(0).Nodes(1).Checked Then
                AddPermission("GLStGLParam")
            End If
            'Period definitions
            If TreeView1.Nodes(GLIndex).Nodes(0).Nodes(2).Checked Then
                AddPermission("GLStPrdDef")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(0).Nodes(3).Checked Then
                ' The fourth setup child grants "GLStConfFinState". A new setup entry inserted
                ' anywhere before position 3 would make this check grant that code to whichever
                ' node then sits at position 3.
                AddPermission("GLStConfFinState")
            End If
            'General Ledger Transactions Menu
            If TreeView1.Nodes(GLIndex).Nodes(1).Checked Then
                ' Transactions at position 1 needs seven children, read at positions 0 to 6:
                ' account management; the payment, receipt, journal, close and "Ren" vouchers; and
                ' cost objects. Every voucher and cost objects needs three children for ENQ, DAT
                ' and MOD.
                AddPermission("GLTr")
            End If
            'General Ledger Account Management
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(0).Checked Then
                AddPermission("GLTrAcctMgt")
            End If
            'Account List
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(0).Nodes(0).Checked Then
                ' Account management holds two children. The account list at position 0 has its
                ' own ENQ, DAT and MOD children. Opening balances at position 1 is a single node
                ' with no children read.
                AddPermission("GLTrAcctMgtManGlAccts")
            End If
            ' Account list sits under account management, so its ENQ, DAT and MOD are read at
            ' depth five below the ledger root. The voucher entries that follow are one level
            ' shallower.
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(0).Nodes(0).Nodes(0).Checked Then
                ' Worked example: with GLIndex = 2, this check reads
                ' TreeView1.Nodes(2).Nodes(1).Nodes(0).Nodes(0).Nodes(0) and, if it is ticked,
                ' adds "GLTrAcctMgtManGlAcctsENQ".
                AddPermission("GLTrAcctMgtManGlAcctsENQ")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(0).Nodes(0).Nodes(1).Checked Then
                AddPermission("GLTrAcctMgtManGlAcctsDAT")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(0).Nodes(0).Nodes(2).Checked Then
                AddPermission("GLTrAcctMgtManGlAcctsMOD")
            End If
            'Enter Opening Balances
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(0).Nodes(1).Checked Then
                ' Opening balances is read at the same depth as the account list node, one level
                ' above the account list's access children.
                AddPermission("GLTrAcctMgtEntOpenBal")
            End If
            ' This is the payment voucher node at position 1 under transactions. Its three
            ' children follow as ENQ, DAT and MOD.
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(1).Checked Then
                AddPermission("GLTrPv")
            End If
            'Payments Voucher
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(1).Nodes(0).Checked Then
                AddPermission("GLTrPvENQ")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(1).Nodes(1).Checked Then
                AddPermission("GLTrPvDAT")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(1).Nodes(2).Checked Then
                AddPermission("GLTrPvMOD")
            End If
            'Receipt Voucher
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(2).Checked Then
                ' The receipt, journal, close, "Ren" and cost object nodes at positions 2 to 6
                ' repeat one pattern. Each node grants its own code, and its positions 0, 1 and 2
                ' grant that code followed by ENQ, DAT and MOD.
                AddPermission("GLTrRec")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(2).Nodes(0).Checked Then
                AddPermission("GLTrRecENQ")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(2).Nodes(1).Checked Then
                AddPermission("GLTrRecDAT")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(2).Nodes(2).Checked Then
                AddPermission("GLTrRecMOD")
            End If
            'Journal Voucher
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(3).Checked Then
                AddPermission("GLTrJv")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(3).Nodes(0).Checked Then
                AddPermission("GLTrJvENQ")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(3).Nodes(1).Checked Then
                AddPermission("GLTrJvDAT")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(3).Nodes(2).Checked Then
                AddPermission("GLTrJvMOD")
            End If
            'Close Voucher
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(4).Checked Then
                AddPermission("GLTrCl")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(4).Nodes(0).Checked Then
                AddPermission("GLTrClENQ")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(4).Nodes(1).Checked Then
                AddPermission("GLTrClDAT")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(4).Nodes(2).Checked Then
                AddPermission("GLTrClMOD")
            End If
            'Reversal Voucher
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(5).Checked Then
                AddPermission("GLTrRen")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(5).Nodes(0).Checked Then
                AddPermission("GLTrRenENQ")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(5).Nodes(1).Checked Then
                AddPermission("GLTrRenDAT")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(5).Nodes(2).Checked Then
                AddPermission("GLTrRenMOD")
            End If
            'Cost Objects
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(6).Checked Then
                ' Cost objects at position 6 is the last transaction child read. With only six
                ' children under transactions, this read throws after every earlier ledger
                ' transaction code has been added.
                AddPermission("GLTrCOST")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(6).Nodes(0).Checked Then
                AddPermission("GLTrCOSTENQ")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(6).Nodes(1).Checked Then
                AddPermission("GLTrCOSTDAT")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(1).Nodes(6).Nodes(2).Checked Then
                AddPermission("GLTrCOSTMOD")
            End If
            'Bank Operations
            If TreeView1.Nodes(GLIndex).Nodes(2).Checked Then
                ' Bank operations at position 2 needs five children. Only the first two,
                ' "GLBnBanlMgt" and "GLBnCashMgt", carry ENQ, DAT and MOD children. The overdraft,
                ' charges and reconciliation nodes grant one code each.
                AddPermission("GLBn")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(2).Nodes(0).Checked Then
                AddPermission("GLBnBanlMgt")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(2).Nodes(0).Nodes(0).Checked Then
                AddPermission("GLBnBanlMgtENQ")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(2).Nodes(0).Nodes(1).Checked Then
                AddPermission("GLBnBanlMgtDAT")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(2).Nodes(0).Nodes(2).Checked Then
                AddPermission("GLBnBanlMgtMOD")
            End If
            'Cash Mgt
            If TreeView1.Nodes(GLIndex).Nodes(2).Nodes(1).Checked Then
                AddPermission("GLBnCashMgt")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(2).Nodes(1).Nodes(0).Checked Then
                AddPermission("GLBnCashMgtENQ")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(2).Nodes(1).Nodes(1).Checked Then
                AddPermission("GLBnCashMgtDAT")
            End If
            If TreeView1.Nodes(GLIndex).Nodes(2).Nodes(1).Nodes(2).Checked Then
                AddPermission("GLBnCashMgtMOD")
            End If
            'Bank Overdraft Bal.
            If TreeView1.Nodes(GLIndex).Nodes(2).Nodes(2).Checked Then
                AddPermission("GLBnOvd")
            End If
            'COT / VAT / Interest
            If TreeView1.Nodes(GLIndex).Nodes(2).Nodes(3).Checked Then
                AddPermission("GLBnCotVatInt")
            End If
            'Bank Reconciliation
            If TreeView1.Nodes(GLIndex).Nodes(2).Nodes(4).Checked Then
                ' Bank reconciliation at position 4 is the last read under bank operations, so a
                ' sixth bank child grants nothing.
                AddPermission("GLBnBankRec")
            End If
            'General Ledger Processing Menu
            If TreeView1.Nodes(GLIndex).Nodes(3).Checked Then
                ' Processing at position 3 needs two children, generate accounts and the end of
                ' year wizard. Neither has children that are read.
                AddPermission("GLProc")
            End If
            'Generate Accounts
            If TreeView1.Nodes(GLIndex).Nodes(3).Nodes(0).Checked Then
                AddPermission("GLProcGenAccts")
            End If
            'End of year wizard
            If TreeView1.Nodes(GLIndex).Nodes(3).Nodes(1).Checked Then
                AddPermission("GLProcEndOfYearWizard")
            End If
            'General Ledger Reports Menu
            If TreeView1.Nodes(GLIndex).Nodes(4).Checked Then
                ' Reports at position 4 needs three children: account reports with five entries,
                ' financial statements with six and bank reports with two. Every report entry is a
                ' single node.
                AddPermission("GLRpt")
            End If
            'General Ledger Account Reports
            If TreeView1.Nodes(GLIndex).Nodes(4).Nodes(0).Checked Then
                AddPermission("GLRptAccts")
            End If
            'Account List
            If TreeView1.Nodes(GLIndex).Nodes(4).Nodes(0).Nodes(0).Checked Then
                ' The account list report grants "GLRptAcctsChart". This is a different string
                ' from "GLTrAcctMgtManGlAccts" under transactions, so ticking one of the two
                ' account list entries does not grant the other's code.
                AddPermission("GLRptAcctsChart")
            End If
            'List Account Balance
            If TreeView1.Nodes(GLIndex).Nodes(4).Nodes(0).Nodes(1).Checked Then
                AddPermission("GLRptAcctsListAcctBal")
            End If
            'List Opening Balance
            If TreeView1.Nodes(GLIndex).Nodes(4).Nodes(0).Nodes(2).Checked Then
                AddPermission("GLRptAcctsListOpenBal")
            End If
            'General Ledger
            If TreeView1.Nodes(GLIndex).Nodes(4).Nodes(0).Nodes(3).Checked Then
                AddPermission("GLRptAcctsGLReports")
            End If
            'Journal Entry History
            If TreeView1.Nodes(GLIndex).Nodes(4).Nodes(0).Nodes(4).Checked Then
                AddPermission("GLRptAcctsJournalEnt")
            End If
            'General Ledger Financial Statements
            If TreeView1.Nodes(GLIndex).Nodes(4).Nodes(1).Checked Then
                AddPermission("GLRptFinSt")
            End If
            'Trial Balance
            If TreeView1.Nodes(GLIndex).Nodes(4).Nodes(1).Nodes(0).Checked Then
                ' Financial statements are read at positions 0 to 5, from trial balance to value
                ' added. The value added read at position 5 means this node must keep six
                ' children.
                AddPermission("GLRptFinStTB")
            End If
            'Profit and Loss
            If TreeView1.Nodes(GLIndex).Nodes(4).Nodes(1).Nodes(1).Checked Then
                AddPermission("GLRptFinStPL")
            End If
            'Balance Sheet
            If TreeView1.Nodes(GLIndex).Nodes(4).Nodes(1).Nodes(2).Checked Then
                AddPermission("GLRptFinStBS")
            End If
            'Cash Flow
            If TreeView1.Nodes(GLIndex).Nodes(4).Nodes(1).Nodes(3).Checked Then
                AddPermission("GLRptFinStCashFlow")
            End If
            'Five year Review
            If TreeView1.Nodes(GLIndex).Nodes(4).Nodes(1).Nodes(4).Checked Then
                AddPermission("GLRptFinStFiveYr")
            End If
            'Value Added
            If TreeView1.Nodes(GLIndex).Nodes(4).Nodes(1).Nodes(5).Checked Then
                AddPermission("GLRptFinStValAdded")
            End If
            'Bank Reports
            If TreeView1.Nodes(GLIndex).Nodes(4).Nodes(2).Checked Then
                AddPermission("GLRptBn")
            End If
            'List Bank Transactions
            If TreeView1.Nodes(GLIndex).Nodes(4).Nodes(2).Nodes(0).Checked Then
                AddPermission("GLRptBnListBnTrans")
            End If
            'List Bank Balances
            If TreeView1.Nodes(GLIndex).Nodes(4).Nodes(2).Nodes(1).Checked Then
                ' Listing bank balances at position 1 of bank reports is the last ledger read.
                ' After it, control moves straight to the receivable and payable guard.
                AddPermission("GLRptBnListBnBal")
            End If
        End If
        'Accounts Receivable and Payable
        If ARPIndex > 0 Then
            If TreeView1.Nodes(ARPIndex).Checked Then
                ' Like GLIndex, ARPIndex at 0 or below skips this branch. The module blocks run in
                ' a fixed order in the code: ledger, receivable and payable, inventory, payroll,
                ' point of sale, school, authorisation, church, weighbridge. The AddPermission
                ' calls follow that order whatever the root positions are. With ARPIndex = 1 and
                ' GLIndex = 2, the ledger codes are still added first.
                AddPermission("ARP")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(0).Checked Then
                ' The receivable and payable root needs three children: setup, receivable and
                ' payable. Setup needs two: entity definitions with three access children, and
                ' parameters at position 1.
                AddPermission("ARPSt")
            End If
            'Accounts Receivable And Payable Setup
            If TreeView1.Nodes(ARPIndex).Nodes(0).Nodes(0).Checked Then
                AddPermission("ARPStEntDef")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(0).Nodes(0).Nodes(0).Checked Then
                AddPermission("ARPStEntDefENQ")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(0).Nodes(0).Nodes(1).Checked Then
                AddPermission("ARPStEntDefDAT")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(0).Nodes(0).Nodes(2).Checked Then
                AddPermission("ARPStEntDefMOD")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(0).Nodes(1).Checked Then
                AddPermission("ARPStParam")
            End If
            'Accounts Receivable
            If TreeView1.Nodes(ARPIndex).Nodes(1).Checked Then
                ' Receivable at position 1 needs six children: customer management, opening
                ' balance, transactions, price list, reports and the repost node, at positions 0
                ' to 5.
                AddPermission("ARPRec")
            End If
            'Customer Management
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(0).Checked Then
                AddPermission("ARPRecCustMgt")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(0).Nodes(0).Checked Then
                AddPermission("ARPRecCustMgtENQ")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(0).Nodes(1).Checked Then
                AddPermission("ARPRecCustMgtDAT")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(0).Nodes(2).Checked Then
                AddPermission("ARPRecCustMgtMOD")
            End If
            'Customer Opening Balance
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(1).Checked Then
                AddPermission("ARPRecCustOpBal")
            End If
            'Customer Transactions
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Checked Then
                ' Transactions at position 2 under receivable holds eight document types in a
                ' fixed order: invoices, receipts, sales, debit note, credit note, proforma,
                ' mobile money and direct deposit. Each needs ENQ, DAT and MOD at positions 0 to
                ' 2.
                AddPermission("ARPRecTr")
            End If
            'Customer Invoices
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(0).Checked Then
                ' Worked example: with ARPIndex = 2 and only
                ' TreeView1.Nodes(2).Nodes(1).Nodes(2).Nodes(0).Nodes(1) ticked, the receivable
                ' section adds just "ARPRecTrInvoicesDAT". The invoices, transactions and
                ' receivable codes stay ungranted.
                AddPermission("ARPRecTrInvoices")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(0).Nodes(0).Checked Then
                AddPermission("ARPRecTrInvoicesENQ")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(0).Nodes(1).Checked Then
                AddPermission("ARPRecTrInvoicesDAT")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(0).Nodes(2).Checked Then
                AddPermission("ARPRecTrInvoicesMOD")
            End If
            'Customer Receipt
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(1).Checked Then
                AddPermission("ARPRecTrReceipts")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(1).Nodes(0).Checked Then
                AddPermission("ARPRecTrReceiptsENQ")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(1).Nodes(1).Checked Then
                AddPermission("ARPRecTrReceiptsDAT")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(1).Nodes(2).Checked Then
                AddPermission("ARPRecTrReceiptsMOD")
            End If
            'Sales
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(2).Checked Then
                AddPermission("ARPRecTrSales")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(2).Nodes(0).Checked Then
                AddPermission("ARPRecTrSalesENQ")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(2).Nodes(1).Checked Then
                AddPermission("ARPRecTrSalesDAT")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(2).Nodes(2).Checked Then
                AddPermission("ARPRecTrSalesMOD")
            End If
            'Debit Note
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(3).Checked Then
                AddPermission("ARPRecTrDebNote")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(3).Nodes(0).Checked Then
                AddPermission("ARPRecTrDebNoteENQ")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(3).Nodes(1).Checked Then
                AddPermission("ARPRecTrDebNoteDAT")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(3).Nodes(2).Checked Then
                AddPermission("ARPRecTrDebNoteMOD")
            End If
            'Credit Note
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(4).Checked Then
                AddPermission("ARPRecTrCrNote")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(4).Nodes(0).Checked Then
                AddPermission("ARPRecTrCrNoteENQ")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(4).Nodes(1).Checked Then
                AddPermission("ARPRecTrCrNoteDAT")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(4).Nodes(2).Checked Then
                AddPermission("ARPRecTrCrNoteMOD")
            End If
            'Proforma
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(5).Checked Then
                ' Proforma grants "ARPRecTrProfInv", a different string from
                ' "POSTrProformaInvoice" in the point of sale branch. Ticking one does not add the
                ' other.
                AddPermission("ARPRecTrProfInv")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(5).Nodes(0).Checked Then
                AddPermission("ARPRecTrProfInvENQ")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(5).Nodes(1).Checked Then
                AddPermission("ARPRecTrProfInvDAT")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(5).Nodes(2).Checked Then
                AddPermission("ARPRecTrProfInvMOD")
            End If
            'Mobile Money Transactions
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(6).Checked Then
                AddPermission("ARPRecTrMobMoney")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(6).Nodes(0).Checked Then
                AddPermission("ARPRecTrMobMoneyENQ")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(6).Nodes(1).Checked Then
                AddPermission("ARPRecTrMobMoneyDAT")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(6).Nodes(2).Checked Then
                AddPermission("ARPRecTrMobMoneyMOD")
            End If
            ' Mobile money is the only customer transaction with a fourth child. Its code ends in
            ' SetCharges instead of extending the ENQ, DAT and MOD set. The mobile money node must
            ' therefore keep at least four children. Worked example: with ARPIndex = 3, this check
            ' reads TreeView1.Nodes(3).Nodes(1).Nodes(2).Nodes(6).Nodes(3).
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(6).Nodes(3).Checked Then
                AddPermission("ARPRecTrMobMoneySetCharges")
            End If
            'Direct Customer Deposit
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(7).Checked Then
                ' Direct customer deposit at position 7 is the last transaction child read, so the
                ' transactions node needs eight children.
                AddPermission("ARPRecTrDirCustDep")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(7).Nodes(0).Checked Then
                AddPermission("ARPRecTrDirCustDepENQ")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(7).Nodes(1).Checked Then
                AddPermission("ARPRecTrDirCustDepDAT")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(7).Nodes(2).Checked Then
                AddPermission("ARPRecTrDirCustDepMOD")
            End If
            'Manage Price List
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(3).Checked Then
                ' The price list at position 3 under receivable grants "ARPRecManPriceList". The
                ' point of sale and weighbridge branches each grant their own separate price list
                ' code further down.
                AddPermission("ARPRecManPriceList")
            End If
            'Accounts Receivable Reports
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(4).Checked Then
                ' Receivable reports at position 4 needs three single children: sales report,
                ' mobile money report and customer transaction listing, at positions 0 to 2.
                AddPermission("ARPRecRpt")
            End If
            'Account Receivable Reports
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(4).Nodes(0).Checked Then
                AddPermission("ARPRecRptSalesRpt")
            End If
            'Mobile Money Reports
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(4).Nodes(1).Checked Then
                AddPermission("ARPRecRptMobMoneyRpt")
            End If
            'Customer Transactions listing
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(4).Nodes(2).Checked Then
                AddPermission("ARPRecRptCustTrans")
            End If
            'Repost Customer Transactions to GL
            If TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(5).Checked Then
                ' Repost at position 5 is the last receivable child read. It has no children of
                ' its own that are checked.
                AddPermission("ARPRecRepostCustTrans")
            End If
            'Account Payable
            If TreeView1.Nodes(ARPIndex).Nodes(2).Checked Then
                ' Payable at position 2 needs four children: vendor management with three access
                ' children, opening balance, transactions, and reports at position 3.
                AddPermission("ARPPay")
            End If
            'Vendor Management
            If TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(0).Checked Then
                AddPermission("ARPPayVendorsMgt")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(0).Nodes(0).Checked Then
                AddPermission("ARPPayVendorsMgtENQ")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(0).Nodes(1).Checked Then
                AddPermission("ARPPayVendorsMgtDAT")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(0).Nodes(2).Checked Then
                AddPermission("ARPPayVendorsMgtMOD")
            End If
            'Vendors Opening Balance
            If TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(1).Checked Then
                AddPermission("ARPPayVendorsOpBal")
            End If
            'Account payable Transactions
            If TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Checked Then
                ' Payable transactions needs three document types, each with ENQ, DAT and MOD at
                ' positions 0 to 2: payments, supplier invoices and purchase orders.
                AddPermission("ARPPayTr")
            End If
            'Vendor Payments
            If TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(0).Checked Then
                AddPermission("ARPPayTrPayments")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(0).Nodes(0).Checked Then
                AddPermission("ARPPayTrPaymentsENQ")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(0).Nodes(1).Checked Then
                AddPermission("ARPPayTrPaymentsDAT")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(0).Nodes(2).Checked Then
                AddPermission("ARPPayTrPaymentsMOD")
            End If
            'Suppliers Invoices
            If TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(1).Checked Then
                AddPermission("ARPPayTrSuppInvoices")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(1).Nodes(0).Checked Then
                AddPermission("ARPPayTrSuppInvoicesENQ")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(1).Nodes(1).Checked Then
                AddPermission("ARPPayTrSuppInvoicesDAT")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(1).Nodes(2).Checked Then
                AddPermission("ARPPayTrSuppInvoicesMOD")
            End If
            'Purchase Orders
            If TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(2).Checked Then
                AddPermission("ARPPayTrPurchOrder")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(2).Nodes(0).Checked Then
                AddPermission("ARPPayTrPurchOrderENQ")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(2).Nodes(1).Checked Then
                AddPermission("ARPPayTrPurchOrderDAT")
            End If
            If TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(2).Nodes(2).Checked Then
                AddPermission("ARPPayTrPurchOrderMOD")
            End If
            'Account Payable Reports
            If TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(3).Checked Then
                ' Payable reports needs only one child. Position 0 is the only one read, and it
                ' grants "ARPPayRptVendorsTrans".
                AddPermission("ARPPayRpt")
            End If
            'Vendors Transactions Listing
            If TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(3).Nodes(0).Checked Then
                AddPermission("ARPPayRptVendorsTrans")
            End If
        End If
        'Inventory
        If InventoryIndex > 0 Then
            If TreeView1.Nodes(InventoryIndex).Checked Then
                ' The inventory root needs five children: setup, stocks, transactions, processing
                ' and reports, at positions 0 to 4.
                AddPermission("INV")
            End If
            If TreeView1.Nodes(InventoryIndex).Nodes(0).Checked Then
                ' Setup needs three children: entity definitions with three access children,
                ' parameters, and the brand node at position 2.
                AddPermission("INVSt")
            End If
            'Inventory Setup
            If TreeView1.Nodes(InventoryIndex).Nodes(0).Nodes(0).Checked Then
                AddPermission("INVStEntDef")
            End If
            If TreeView1.Nodes(InventoryIndex).Nodes(0).Nodes(0).Nodes(0).Checked Then
                AddPermission("INVStEntDefENQ")
            End If
            If TreeView1.Nodes(InventoryIndex).Nodes(0).Nodes(0).Nodes(1).Checked Then
                AddPermission("INVStEntDefDAT")
            End If
            If TreeView1.Nodes(InventoryIndex).Nodes(0).Nodes(0).Nodes(2).Checked Then
                AddPermission("INVStEntDefMOD")
            End If
            If TreeView1.Nodes(InventoryIndex).Nodes(0).Nodes(1).Checked Then
                AddPermission("INVStParam")
            End If
            If TreeView1.Nodes(InventoryIndex).Nodes(0).Nodes(2).Checked Then
                AddPermission("INVStEnableBrand")
            End If
            'Inventory Stocks Menu
            If TreeView1.Nodes(InventoryIndex).Nodes(1).Checked Then
                ' Stocks at position 1 needs four children: items management with three access
                ' children, barcode printing, stock take with three access children, and opening
                ' balance.
                AddPermission("INVStocks")
            End If
            'Items Management
            If TreeView1.Nodes(InventoryIndex).Nodes(1).Nodes(0).Checked Then
                AddPermission("INVStocksItMgt")
            End If
            If TreeView1.Nodes(InventoryIndex).Nodes(1).Nodes(0).Nodes(0).Checked Then
                AddPermission("INVStocksItMgtENQ")
            End If
            If TreeView1.Nodes(InventoryIndex).Nodes(1).Nodes(0).Nodes(1).Checked Then
                AddPermission("INVStocksItMgtDAT")
            End If
            If TreeView1.Nodes(InventoryIndex).Nodes(1).Nodes(0).Nodes(2).Checked Then
                AddPermission("INVStocksItMgtMOD")
            End If
            'Items Print Barcode
            If TreeView1.Nodes(InventoryIndex).Nodes(1).Nodes(1).Checked Then
                ' Unlike most codes here, this one does not begin with its parent's code
                ' "INVStocks". The stock take and opening balance codes that follow begin with
                ' "INVStock" instead. A prefix match against "INVStocks" finds none of these
                ' three.
                AddPermission("INVPrintBarcodeTags")
            End If
            ' Position 2 under stocks is the stock take node. Its children follow as ENQ, DAT and
            ' MOD.
            If TreeView1.Nodes(InventoryIndex).Nodes(1).Nodes(2).Checked Then
                AddPermission("INVStockTake")
            End If
            'Stock take
            If TreeView1.Nodes(InventoryIndex).Nodes(1).Nodes(2).Nodes(0).Checked Then
                AddPermission("INVStockTakeENQ")
            End If
            If TreeView1.Nodes(InventoryIndex).Nodes(1).Nodes(2).Nodes(1).Checked Then
                AddPermission("INVStockTakeDAT")
            End If
            If TreeView1.Nodes(InventoryIndex).Nodes(1).Nodes(2).Nodes(2).Checked Then
                AddPermission("INVStockTakeMOD")
            End If
            'Stock opening Balance
            If TreeView1.Nodes(InventoryIndex).Nodes(1).Nodes(3).Checked Then
                ' Stock opening balance is a single node at position 3 under stocks.
                AddPermission("INVStockOpBal")
            End If
            'Inventory Transactions
            'INVTr
            If TreeView1.Nodes(InventoryIndex).Nodes(2).Checked Then
                ' Transactions at position 2 needs four document children: goods received, issues,
                ' transfers and delivery notes. Each has ENQ, DAT and MOD at positions 0 to 2.
                AddPermission("INVTr")
            End If
            'Goods Received note
            'INVTrGRN
            If TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(0).Checked Then
                AddPermission("INVTrGRN")
            End If
            'INVTrGRNENQ
            If TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(0).Nodes(0).Checked Then
                AddPermission("INVTrGRNENQ")
            End If
            'INVTrGRNDAT
            If TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(0).Nodes(1).Checked Then
                AddPermission("INVTrGRNDAT")
            End If
            'INVTrGRNMOD
            If TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(0).Nodes(2).Checked Then
                AddPermission("INVTrGRNMOD")
            End If
            'Stocks Issues
            If TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(1).Checked Then
                AddPermission("INVTrSkIssues")
            End If
            'SkIssuesENQ
            If TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(1).Nodes(0).Checked Then
                AddPermission("INVTrSkIssuesENQ")
            End If
            'SkIssuesDAT
            If TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(1).Nodes(1).Checked Then
                AddPermission("INVTrSkIssuesDAT")
            End If
            'SkIssuesMOD
            If TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(1).Nodes(2).Checked Then
                AddPermission("INVTrSkIssuesMOD")
            End If
            'Stock Transfer
            If TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(2).Checked Then
                AddPermission("INVTrStkTrf")
            End If
            'StkTrfENQ
            If TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(2).Nodes(0).Checked Then
                AddPermission("INVTrStkTrfENQ")
            End If
            'StkTrfDAT
            If TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(2).Nodes(1).Checked Then
                AddPermission("INVTrStkTrfDAT")
            End If
            'StkTrfMOD
            If TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(2).Nodes(2).Checked Then
                AddPermission("INVTrStkTrfMOD")
            End If
            'Delivery Note
            If TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(3).Checked Then
                ' The delivery note at position 3 is the last inventory transaction child read.
                AddPermission("INVTrDelNote")
            End If
            If TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(3).Nodes(0).Checked Then
                AddPermission("INVTrDelNoteENQ")
            End If
            If TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(3).Nodes(1).Checked Then
                AddPermission("INVTrDelNoteDAT")
            End If
            If TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(3).Nodes(2).Checked Then
                AddPermission("INVTrDelNoteMOD")
            End If
            'Inventory Processing
            If TreeView1.Nodes(InventoryIndex).Nodes(3).Checked Then
                ' Processing at position 3 needs one child, the end of year node at position 0. A
                ' second processing child grants nothing.
                AddPermission("INVProc")
            End If
            'End of Year
            If TreeView1.Nodes(InventoryIndex).Nodes(3).Nodes(0).Checked Then
                AddPermission("INVProcEndYr")
            End If
            'Inventory Reports
            If TreeView1.Nodes(InventoryIndex).Nodes(4).Checked Then
                ' Reports at position 4 needs seven single children, read in order from above
                ' maximum at position 0 to the stock statement at position 6.
                AddPermission("INVRpt")
            End If
            'Above Maximum Report
            If TreeView1.Nodes(InventoryIndex).Nodes(4).Nodes(0).Checked Then
                AddPermission("INVRptAboveMax")
            End If
            'Below Reorder Level Reports
            If TreeView1.Nodes(InventoryIndex).Nodes(4).Nodes(1).Checked Then
                AddPermission("INVRptBelowReord")
            End If
            'Below Reserved Level Report
            If TreeView1.Nodes(InventoryIndex).Nodes(4).Nodes(2).Checked Then
                AddPermission("INVRptBelowReserv")
            End If
            'Above Danger Level Reports
            If TreeView1.Nodes(InventoryIndex).Nodes(4).Nodes(3).Checked Then
                AddPermission("INVRptAboveDanger")
            End If
            'Stock Value
            If TreeView1.Nodes(InventoryIndex).Nodes(4).Nodes(4).Checked Then
                AddPermission("INVRptStkVal")
            End If
            'List of Stock Balances
            If TreeView1.Nodes(InventoryIndex).Nodes(4).Nodes(5).Checked Then
                AddPermission("INVRptStkBalances")
            End If
            'Stock Statements Report
            If TreeView1.Nodes(InventoryIndex).Nodes(4).Nodes(6).Checked Then
                ' The stock statement at position 6 is the last inventory read. A missing seventh
                ' report child throws here after all the earlier inventory codes have been added.
                AddPermission("INVRptStkStatement")
            End If
        End If
        'Payroll
        If PayrollIndex > 0 Then
            If TreeView1.Nodes(PayrollIndex).Checked Then
                ' The payroll root needs five children: setup, payroll, processing, human
                ' resources and reports, at positions 0 to 4.
                AddPermission("PAY")
            End If
            'Payroll Setup
            If TreeView1.Nodes(PayrollIndex).Nodes(0).Checked Then
                ' Setup needs two children: entity definitions with ENQ, DAT and MOD at positions
                ' 0 to 2, and parameters at position 1.
                AddPermission("PAYSt")
            End If
            'Entitlement Definitions
            If TreeView1.Nodes(PayrollIndex).Nodes(0).Nodes(0).Checked Then
                AddPermission("PAYStEntDef")
            End If
            If TreeView1.Nodes(PayrollIndex).Nodes(0).Nodes(0).Nodes(0).Checked Then
                AddPermission("PAYStEntDefENQ")
            End If
            If TreeView1.Nodes(PayrollIndex).Nodes(0).Nodes(0).Nodes(1).Checked Then
                AddPermission("PAYStEntDefDAT")
            End If
            If TreeView1.Nodes(PayrollIndex).Nodes(0).Nodes(0).Nodes(2).Checked Then
                AddPermission("PAYStEntDefMOD")
            End If
            If TreeView1.Nodes(PayrollIndex).Nodes(0).Nodes(1).Checked Then
                AddPermission("PAYStParam")
            End If
            'Payroll
            If TreeView1.Nodes(PayrollIndex).Nodes(1).Checked Then
                ' The payroll node at position 1 needs four children. Pay items at 0 and staff
                ' management at 2 carry ENQ, DAT and MOD. Positions 1 and 3 are single nodes.
                AddPermission("PAYPayroll")
            End If
            'Pay Items
            If TreeView1.Nodes(PayrollIndex).Nodes(1).Nodes(0).Checked Then
                AddPermission("PAYPayrollPayItem")
            End If
            If TreeView1.Nodes(PayrollIndex).Nodes(1).Nodes(0).Nodes(0).Checked Then
                AddPermission("PAYPayrollPayItemENQ")
            End If
            If TreeView1.Nodes(PayrollIndex).Nodes(1).Nodes(0).Nodes(1).Checked Then
                AddPermission("PAYPayrollPayItemDAT")
            End If
            If TreeView1.Nodes(PayrollIndex).Nodes(1).Nodes(0).Nodes(2).Checked Then
                AddPermission("PAYPayrollPayItemMOD")
            End If
            'Salary Levels
            If TreeView1.Nodes(PayrollIndex).Nodes(1).Nodes(1).Checked Then
                ' This grants the string "PAYPayrollSpriviRix" exactly as written. No child of
                ' position 1 is read.
                AddPermission("PAYPayrollSpriviRix")
            End If
            'Staff Management
            If TreeView1.Nodes(PayrollIndex).Nodes(1).Nodes(2).Checked Then
                AddPermission("PAYPayrollStaffMgt")
            End If
            If TreeView1.Nodes(PayrollIndex).Nodes(1).Nodes(2).Nodes(0).Checked Then
                AddPermission("PAYPayrollStaffMgtENQ")
            End If
            If TreeView1.Nodes(PayrollIndex).Nodes(1).Nodes(2).Nodes(1).Checked Then
                AddPermission("PAYPayrollStaffMgtDAT")
            End If
            If TreeView1.Nodes(PayrollIndex).Nodes(1).Nodes(2).Nodes(2).Checked Then
                AddPermission("PAYPayrollStaffMgtMOD")
            End If
            'Monthly Pay / Deduction
            If TreeView1.Nodes(PayrollIndex).Nodes(1).Nodes(3).Checked Then
                AddPermission("PAYPayrollMonthPayDeduct")
            End If
            'Payroll Processing
            If TreeView1.Nodes(PayrollIndex).Nodes(2).Checked Then
                ' Processing at position 2 needs three single children: monthly salary at 0,
                ' repost at 1 and end of year at 2.
                AddPermission("PAYProc")
            End If
            'Process Monthly Salary
            If TreeView1.Nodes(PayrollIndex).Nodes(2).Nodes(0).Checked Then
                AddPermission("PAYProcProcessMonthSal")
            End If
            'Repost Transaction to General Ledger
            If TreeView1.Nodes(PayrollIndex).Nodes(2).Nodes(1).Checked Then
                AddPermission("PAYProcRepostGL")
            End If
            'End of Year
            If TreeView1.Nodes(PayrollIndex).Nodes(2).Nodes(2).Checked Then
                AddPermission("PAYProcEndOfYear")
            End If
            'PAYHumanResources
            If TreeView1.Nodes(PayrollIndex).Nodes(3).Checked Then
                ' Human resources at position 3 grants "PAYHR". None of its children is read.
                AddPermission("PAYHR")
            End If
            'Payroll Reports
            If TreeView1.Nodes(PayrollIndex).Nodes(4).Checked Then
                ' Reports at position 4 needs two children, the pay sheet at 0 and the pay slip at
                ' 1. The pay slip is the last payroll read.
                AddPermission("PAYRpt")
            End If
            'Pay-Sheet
            If TreeView1.Nodes(PayrollIndex).Nodes(4).Nodes(0).Checked Then
                AddPermission("PAYRptPaySheet")
            End If
            'Pay-Slip
            If TreeView1.Nodes(PayrollIndex).Nodes(4).Nodes(1).Checked Then
                AddPermission("PAYRptPaySlip")
            End If
        End If
        'POS
        If POSIndex > 0 Then
            If TreeView1.Nodes(POSIndex).Checked Then
                ' The point of sale root needs four children: setup, transactions, processing and
                ' reports.
                AddPermission("POS")
            End If
            'Point Of Sale Setup
            If TreeView1.Nodes(POSIndex).Nodes(0).Checked Then
                ' Setup needs six children. Only entity definitions at position 0 has access
                ' children. Parameters, printer and receipt, default point of sale, pole display
                ' and SMS settings grant one code each.
                AddPermission("POSSt")
            End If
            'Entity Definitions
            If TreeView1.Nodes(POSIndex).Nodes(0).Nodes(0).Checked Then
                AddPermission("POSStEntDef")
            End If
            If TreeView1.Nodes(POSIndex).Nodes(0).Nodes(0).Nodes(0).Checked Then
                AddPermission("POSStEntDefENQ")
            End If
            If TreeView1.Nodes(POSIndex).Nodes(0).Nodes(0).Nodes(1).Checked Then
                AddPermission("POSStEntDefDAT")
            End If
            If TreeView1.Nodes(POSIndex).Nodes(0).Nodes(0).Nodes(2).Checked Then
                AddPermission("POSStEntDefMOD")
            End If
            'POS Parameter
            If TreeView1.Nodes(POSIndex).Nodes(0).Nodes(1).Checked Then
                AddPermission("POSStParam")
            End If
            'Printer and Receipt Setup
            If TreeView1.Nodes(POSIndex).Nodes(0).Nodes(2).Checked Then
                AddPermission("POSStPrinterReceiptSet")
            End If
            'Default PointOfSale
            If TreeView1.Nodes(POSIndex).Nodes(0).Nodes(3).Checked Then
                AddPermission("POSStDefaultPOS")
            End If
            'Pole Display Settings
            If TreeView1.Nodes(POSIndex).Nodes(0).Nodes(4).Checked Then
                AddPermission("POSStDisplayPoleSet")
            End If
            'Manage SMS Settings
            If TreeView1.Nodes(POSIndex).Nodes(0).Nodes(5).Checked Then
                AddPermission("POSStSMSSettings")
            End If
            'POS Transactions
            If TreeView1.Nodes(POSIndex).Nodes(1).Checked Then
                ' Transactions is the widest node in the method, with fourteen children at
                ' positions 0 to 13. Positions 0 to 8 and 11 have ENQ, DAT and MOD, and sales at 3
                ' has a fourth child. Positions 9, 10, 12 and 13 are single nodes.
                AddPermission("POSTr")
            End If
            'POSTrCustMgt
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(0).Checked Then
                AddPermission("POSTrCustMgt")
            End If
            'POSTrCustMgtENQ
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(0).Nodes(0).Checked Then
                ' Worked example: with POSIndex = 5, this check reads
                ' TreeView1.Nodes(5).Nodes(1).Nodes(0).Nodes(0) and, if it is ticked, adds
                ' "POSTrCustMgtENQ".
                AddPermission("POSTrCustMgtENQ")
            End If
            'POSTrCustMgtDAT
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(0).Nodes(1).Checked Then
                AddPermission("POSTrCustMgtDAT")
            End If
            'POSTrCustMgtMOD
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(0).Nodes(2).Checked Then
                AddPermission("POSTrCustMgtMOD")
            End If
            'Customer Debit Note
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(1).Checked Then
                AddPermission("POSTrCustDebitNote")
            End If
            'POSTrCustDebitNoteENQ
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(1).Nodes(0).Checked Then
                AddPermission("POSTrCustDebitNoteENQ")
            End If
            'POSTrCustDebitNoteDAT
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(1).Nodes(1).Checked Then
                AddPermission("POSTrCustDebitNoteDAT")
            End If
            'POSTrCustDebitNoteMOD
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(1).Nodes(2).Checked Then
                AddPermission("POSTrCustDebitNoteMOD")
            End If
            'Customer Credit Note
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(2).Checked Then
                AddPermission("POSTrCustCreditNote")
            End If
            'POSTrCustCreditNoteENQ
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(2).Nodes(0).Checked Then
                AddPermission("POSTrCustCreditNoteENQ")
            End If
            'POSTrCustCreditNoteDAT
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(2).Nodes(1).Checked Then
                AddPermission("POSTrCustCreditNoteDAT")
            End If
            'POSTrCustCreditNoteMOD
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(2).Nodes(2).Checked Then
                AddPermission("POSTrCustCreditNoteMOD")
            End If
            'POS Direct sales Transactions
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(3).Checked Then
                ' Sales at position 3 must keep four children, not three, because of the discount
                ' read below its MOD.
                AddPermission("POSTrSales")
            End If
            'POSTrSalesENQ
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(3).Nodes(0).Checked Then
                AddPermission("POSTrSalesENQ")
            End If
            'POSTrSalesDAT
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(3).Nodes(1).Checked Then
                AddPermission("POSTrSalesDAT")
            End If
            'POSTrSalesMOD
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(3).Nodes(2).Checked Then
                AddPermission("POSTrSalesMOD")
            End If
            ' Sales is the only point of sale transaction with a fourth child. It grants its own
            ' discount code, apart from POSTrSalesMOD, so ticking MOD alone does not grant this
            ' one.
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(3).Nodes(3).Checked Then
                AddPermission("POSTrSalesDiscountMOD")
            End If
            'Post Invoice
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(4).Checked Then
                AddPermission("POSTrInvoice")
            End If
            'POSTrInvoiceENQ
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(4).Nodes(0).Checked Then
                AddPermission("POSTrInvoiceENQ")
            End If
            'POSTrInvoiceDAT
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(4).Nodes(1).Checked Then
                AddPermission("POSTrInvoiceDAT")
            End If
            'POSTrInvoiceMOD
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(4).Nodes(2).Checked Then
                AddPermission("POSTrInvoiceMOD")
            End If
            'Post Receipt
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(5).Checked Then
                AddPermission("POSTrReceipt")
            End If
            'POSTrReceiptENQ
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(5).Nodes(0).Checked Then
                AddPermission("POSTrReceiptENQ")
            End If
            'POSTrReceiptDAT
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(5).Nodes(1).Checked Then
                AddPermission("POSTrReceiptDAT")
            End If
            'POSTrReceiptMOD
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(5).Nodes(2).Checked Then
                AddPermission("POSTrReceiptMOD")
            End If
            'Sales Returns
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(6).Checked Then
                AddPermission("POSTrSalesReturns")
            End If
            'POSTrSalesReturnsENQ
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(6).Nodes(0).Checked Then
                AddPermission("POSTrSalesReturnsENQ")
            End If
            'POSTrSalesReturnsDAT
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(6).Nodes(1).Checked Then
                AddPermission("POSTrSalesReturnsDAT")
            End If
            'POSTrSalesReturnsMOD
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(6).Nodes(2).Checked Then
                AddPermission("POSTrSalesReturnsMOD")
            End If
            'Proforma Invoice
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(7).Checked Then
                AddPermission("POSTrProformaInvoice")
            End If
            'POSTrProformaInvoiceENQ
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(7).Nodes(0).Checked Then
                AddPermission("POSTrProformaInvoiceENQ")
            End If
            'POSTrProformaInvoiceDAT
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(7).Nodes(1).Checked Then
                AddPermission("POSTrProformaInvoiceDAT")
            End If
            'POSTrProformaInvoiceMOD
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(7).Nodes(2).Checked Then
                AddPermission("POSTrProformaInvoiceMOD")
            End If
            'Sales Order
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(8).Checked Then
                AddPermission("POSTrSalesOrder")
            End If
            'POSTrSalesOrderENQ
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(8).Nodes(0).Checked Then
                AddPermission("POSTrSalesOrderENQ")
            End If
            'POSTrSalesOrderDAT
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(8).Nodes(1).Checked Then
                AddPermission("POSTrSalesOrderDAT")
            End If
            'POSTrSalesOrderMOD
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(8).Nodes(2).Checked Then
                AddPermission("POSTrSalesOrderMOD")
            End If
            'Customer Opening Balance
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(9).Checked Then
                ' Opening balance at 9 and price list at 10 are single nodes. Expenses manager at
                ' 11 again has three access children, so the regular pattern breaks at these two
                ' positions only.
                AddPermission("POSTrCustOpBal")
            End If
            'Manage Price List
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(10).Checked Then
                AddPermission("POSTrManPriceList")
            End If
            'Expenses Manager
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(11).Checked Then
                AddPermission("POSTrExpensesManager")
            End If
            'Expenses Manager
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(11).Nodes(0).Checked Then
                ' The expenses manager's ENQ, DAT and MOD are read at positions 0 to 2 under
                ' transaction position 11.
                AddPermission("POSTrExpensesManagerENQ")
            End If
            'Expenses Manager
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(11).Nodes(1).Checked Then
                AddPermission("POSTrExpensesManagerDAT")
            End If
            'Expenses Manager
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(11).Nodes(2).Checked Then
                AddPermission("POSTrExpensesManagerMOD")
            End If
            'Manage Customer Loyalty
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(12).Checked Then
                AddPermission("POSTrCustomerLoyalty")
            End If
            'Send SMS Submenu
            If TreeView1.Nodes(POSIndex).Nodes(1).Nodes(13).Checked Then
                ' Send SMS at position 13 is the last transaction read. With fewer than fourteen
                ' transaction children, the method throws here after the earlier point of sale
                ' codes have been added.
                AddPermission("POSTrSendSMS")
            End If
            'Point of Sale Processing Menu
            If TreeView1.Nodes(POSIndex).Nodes(2).Checked Then
                ' Processing at position 2 needs two single children: repost at 0 and the end of
                ' year at 1.
                AddPermission("POSProc")
            End If
            'Repost Transaction to GL
            If TreeView1.Nodes(POSIndex).Nodes(2).Nodes(0).Checked Then
                AddPermission("POSProcRepost")
            End If
            'End Of Year Wizard
            If TreeView1.Nodes(POSIndex).Nodes(2).Nodes(1).Checked Then
                AddPermission("POSProcEndYear")
            End If
            'Point of Sale Reports Menu
            If TreeView1.Nodes(POSIndex).Nodes(3).Checked Then
                ' Reports at position 3 needs ten single children, read from the sales report at
                ' position 0 to undelivered sales at position 9.
                AddPermission("POSRpt")
            End If
            'Sales Report
            If TreeView1.Nodes(POSIndex).Nodes(3).Nodes(0).Checked Then
                AddPermission("POSRptSalesRpt")
            End If
            'Sales Summary
            If TreeView1.Nodes(POSIndex).Nodes(3).Nodes(1).Checked Then
                AddPermission("POSRptSalesSum")
            End If
            'Sales Analysis
            If TreeView1.Nodes(POSIndex).Nodes(3).Nodes(2).Checked Then
                AddPermission("POSRptSalesAnal")
            End If
            'Sales Summary by Date
            If TreeView1.Nodes(POSIndex).Nodes(3).Nodes(3).Checked Then
                AddPermission("POSRptSalesSumByDates")
            End If
            'Invoice Report
            If TreeView1.Nodes(POSIndex).Nodes(3).Nodes(4).Checked Then
                AddPermission("POSRptInvoiceRpt")
            End If
            'Unpaid Invoice/ Outstanding Invoice
            If TreeView1.Nodes(POSIndex).Nodes(3).Nodes(5).Checked Then
                AddPermission("POSRptOutstandingInv")
            End If
            'Debtors Listing
            If TreeView1.Nodes(POSIndex).Nodes(3).Nodes(6).Checked Then
                AddPermission("POSRptDebtorsList")
            End If
            'List of Customers
            If TreeView1.Nodes(POSIndex).Nodes(3).Nodes(7).Checked Then
                AddPermission("POSRptListCustomers")
            End If
            'Debtors Payment Reports
            If TreeView1.Nodes(POSIndex).Nodes(3).Nodes(8).Checked Then
                AddPermission("POSRptDebtorsPaymentRpt")
            End If
            'Undelivered Sales Report
            If TreeView1.Nodes(POSIndex).Nodes(3).Nodes(9).Checked Then
                ' Undelivered sales at position 9 is the last point of sale read.
                AddPermission("POSRptUndeliveredSales")
            End If
        End If
        'School
        If SchoolIndex > 0 Then
            If TreeView1.Nodes(SchoolIndex).Checked Then
                ' The school root needs four children: settings, school, processing and reports.
                AddPermission("School")
            End If
            'School Setting
            If TreeView1.Nodes(SchoolIndex).Nodes(0).Checked Then
                ' Settings needs six children. Entity definitions at 0 has ENQ, DAT and MOD. Five
                ' single nodes follow, from parameters at 1 to the UID link at 5.
                AddPermission("SchoolSettings")
            End If
            'Entity Definition
            If TreeView1.Nodes(SchoolIndex).Nodes(0).Nodes(0).Checked Then
                AddPermission("SchoolSettingsEntDef")
            End If
            If TreeView1.Nodes(SchoolIndex).Nodes(0).Nodes(0).Nodes(0).Checked Then
                AddPermission("SchoolSettingsEntDefENQ")
            End If
            If TreeView1.Nodes(SchoolIndex).Nodes(0).Nodes(0).Nodes(1).Checked Then
                AddPermission("SchoolSettingsEntDefDAT")
            End If
            If TreeView1.Nodes(SchoolIndex).Nodes(0).Nodes(0).Nodes(2).Checked Then
                AddPermission("SchoolSettingsEntDefMOD")
            End If
            'School Parameters
            If TreeView1.Nodes(SchoolIndex).Nodes(0).Nodes(1).Checked Then
                AddPermission("SchoolSettingsParameters")
            End If
            'Grade Management
            If TreeView1.Nodes(SchoolIndex).Nodes(0).Nodes(2).Checked Then
                AddPermission("SchoolSettingsGradeMgt")
            End If
            'Invoice and Receipt Settings
            If TreeView1.Nodes(SchoolIndex).Nodes(0).Nodes(3).Checked Then
                AddPermission("SchoolSettingsInvRecSet")
            End If
            'Time Table Management
            If TreeView1.Nodes(SchoolIndex).Nodes(0).Nodes(4).Checked Then
                AddPermission("SchoolSettingsTimeTabMgt")
            End If
            'Link School UID with City Council UID
            If TreeView1.Nodes(SchoolIndex).Nodes(0).Nodes(5).Checked Then
                AddPermission("SchoolSettingsLinkUID")
            End If
            'School
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Checked Then
                ' School at position 1 needs ten children. Student management, parent management,
                ' invoices and receipts, at positions 0, 1, 5 and 6, have access children. The
                ' other six are single nodes.
                AddPermission("SchoolSchool")
            End If
            'Student Management
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(0).Checked Then
                AddPermission("SchoolSchoolStudMgt")
            End If
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(0).Nodes(0).Checked Then
                AddPermission("SchoolSchoolStudMgtENQ")
            End If
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(0).Nodes(1).Checked Then
                AddPermission("SchoolSchoolStudMgtDAT")
            End If
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(0).Nodes(2).Checked Then
                AddPermission("SchoolSchoolStudMgtMOD")
            End If
            'Parent Management
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(1).Checked Then
                AddPermission("SchoolSchoolParentMgt")
            End If
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(1).Nodes(0).Checked Then
                AddPermission("SchoolSchoolParentMgtENQ")
            End If
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(1).Nodes(1).Checked Then
                AddPermission("SchoolSchoolParentMgtDAT")
            End If
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(1).Nodes(2).Checked Then
                AddPermission("SchoolSchoolParentMgtMOD")
            End If
            'Student Score
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(2).Checked Then
                ' Scores, results and promotions, at positions 2 to 4, sit between the management
                ' nodes and the invoice node. A new entry among them moves invoices and receipts,
                ' together with their access children, onto different nodes.
                AddPermission("SchoolSchoolScores")
            End If
            'Generate Results
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(3).Checked Then
                AddPermission("SchoolSchoolGenResult")
            End If
            'Promotions
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(4).Checked Then
                AddPermission("SchoolSchoolPromotion")
            End If
            'Post Invoices
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(5).Checked Then
                AddPermission("SchoolSchoolInvoice")
            End If
            'SchoolSchoolInvoiceENQ
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(5).Nodes(0).Checked Then
                AddPermission("SchoolSchoolInvoiceENQ")
            End If
            'SchoolSchoolInvoiceDAT
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(5).Nodes(1).Checked Then
                AddPermission("SchoolSchoolInvoiceDAT")
            End If
            'SchoolSchoolInvoiceMOD
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(5).Nodes(2).Checked Then
                AddPermission("SchoolSchoolInvoiceMOD")
            End If
            'Post School Receipts
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(6).Checked Then
                AddPermission("SchoolSchoolReceipt")
            End If
            'SchoolSchoolReceiptENQ
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(6).Nodes(0).Checked Then
                AddPermission("SchoolSchoolReceiptENQ")
            End If
            'SchoolSchoolReceiptDAT
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(6).Nodes(1).Checked Then
                AddPermission("SchoolSchoolReceiptDAT")
            End If
            'SchoolSchoolReceiptMOD
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(6).Nodes(2).Checked Then
                AddPermission("SchoolSchoolReceiptMOD")
            End If
            'Generate Prefect List
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(7).Checked Then
                AddPermission("SchoolSchoolPrefect")
            End If
            'Grade and Stop Admission
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(8).Checked Then
                AddPermission("SchoolSchoolGradStopAdm")
            End If
            'School Attendance List
            If TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(9).Checked Then
                ' Attendance at position 9 is the last child of the school node that is read.
                AddPermission("SchoolSchoolAttend")
            End If
            'School Processing
            If TreeView1.Nodes(SchoolIndex).Nodes(2).Checked Then
                ' Processing at position 2 needs two single children: repost at 0 and the end of
                ' year at 1.
                AddPermission("SchoolProc")
            End If
            'Repost Transaction to General Ledger
            If TreeView1.Nodes(SchoolIndex).Nodes(2).Nodes(0).Checked Then
                AddPermission("SchoolProcRepost")
            End If
            'End Of Year and Promotion Wizard
            If TreeView1.Nodes(SchoolIndex).Nodes(2).Nodes(1).Checked Then
                AddPermission("SchoolProcEndYear")
            End If
            'School and Student Related Reports
            If TreeView1.Nodes(SchoolIndex).Nodes(3).Checked Then
                ' Reports at position 3 needs three single children: the list of students, debtors
                ' and prefects.
                AddPermission("SchoolRpt")
            End If
            'List of Students
            If TreeView1.Nodes(SchoolIndex).Nodes(3).Nodes(0).Checked Then
                AddPermission("SchoolRptListStud")
            End If
            'Print Debtors
            If TreeView1.Nodes(SchoolIndex).Nodes(3).Nodes(1).Checked Then
                AddPermission("SchoolRptDebtors")
            End If
            'Print List of Prefects
            If TreeView1.Nodes(SchoolIndex).Nodes(3).Nodes(2).Checked Then
                AddPermission("SchoolRptPrintPrefects")
            End If
        End If

        'Authorisation Utility
        If AuthIndex > 0 Then
            If TreeView1.Nodes(AuthIndex).Checked Then
                ' The authorisation module root grants "AuthAuthorisation" and needs three single
                ' children: payments, JV and GRN, at positions 0 to 2. No grandchild of this root
                ' is read.
                AddPermission("AuthAuthorisation")
            End If
            'Authorisation Utility Payment
            If TreeView1.Nodes(AuthIndex).Nodes(0).Checked Then
                AddPermission("AuthPayments")
            End If
            'Authorisation Utility JV
            If TreeView1.Nodes(AuthIndex).Nodes(1).Checked Then
                AddPermission("AuthJV")
            End If
            'Authorisation Utility GRN
            If TreeView1.Nodes(AuthIndex).Nodes(2).Checked Then
                AddPermission("AuthGRN")
            End If
        End If

        ' Church needs four children: settings, records, income and utility.
        If ChurchIndex > 0 Then
            If TreeView1.Nodes(ChurchIndex).Checked Then
                AddPermission("Church")
            End If
            'Church Settings  Menu
            If TreeView1.Nodes(ChurchIndex).Nodes(0).Checked Then
                ' Settings needs three children: entity definitions with ENQ, DAT and MOD,
                ' parameters at 1 and remittance setup at 2.
                AddPermission("ChurchSettings")
            End If
            'Entity definitions
            If TreeView1.Nodes(ChurchIndex).Nodes(0).Nodes(0).Checked Then
                AddPermission("ChurchSettingsEntDef")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(0).Nodes(0).Nodes(0).Checked Then
                AddPermission("ChurchSettingsEntDefENQ")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(0).Nodes(0).Nodes(1).Checked Then
                AddPermission("ChurchSettingsEntDefDAT")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(0).Nodes(0).Nodes(2).Checked Then
                AddPermission("ChurchSettingsEntDefMOD")
            End If
            'Church Parameters
            If TreeView1.Nodes(ChurchIndex).Nodes(0).Nodes(1).Checked Then
                AddPermission("ChurchSettingsParameters")
            End If
            'Remittance Setup
            If TreeView1.Nodes(ChurchIndex).Nodes(0).Nodes(2).Checked Then
                AddPermission("ChurchSettingsRemittanceSetup")
            End If
            'Church Records
            If TreeView1.Nodes(ChurchIndex).Nodes(1).Checked Then
                ' Records needs four children. Member management, attendance and program carry
                ' access children at positions 0 to 2 of each. Week activities at position 3 is a
                ' single node.
                AddPermission("ChurchRecords")
            End If
            'Member Management
            If TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(0).Checked Then
                AddPermission("ChurchRecordsMembMgt")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(0).Nodes(0).Checked Then
                AddPermission("ChurchRecordsMembMgtENQ")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(0).Nodes(1).Checked Then
                AddPermission("ChurchRecordsMembMgtDAT")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(0).Nodes(2).Checked Then
                AddPermission("ChurchRecordsMembMgtMOD")
            End If
            'Attendance Management
            If TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(1).Checked Then
                AddPermission("ChurchRecordsAttend")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(1).Nodes(0).Checked Then
                AddPermission("ChurchRecordsAttendENQ")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(1).Nodes(1).Checked Then
                AddPermission("ChurchRecordsAttendDAT")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(1).Nodes(2).Checked Then
                AddPermission("ChurchRecordsAttendMOD")
            End If
            'Church Program
            If TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(2).Checked Then
                AddPermission("ChurchRecordsProg")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(2).Nodes(0).Checked Then
                AddPermission("ChurchRecordsProgENQ")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(2).Nodes(1).Checked Then
                AddPermission("ChurchRecordsProgDAT")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(2).Nodes(2).Checked Then
                AddPermission("ChurchRecordsProgMOD")
            End If
            'Week Activities
            If TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(3).Checked Then
                AddPermission("ChurchRecordsWeekAct")
            End If
            'Church Income Menu
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Checked Then
                ' Income needs five children: offering, tithe, vows, donations and remittance, at
                ' positions 0 to 4.
                AddPermission("ChurchIncome")
            End If
            'Offering
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(0).Checked Then
                AddPermission("ChurchIncomeOffering")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(0).Nodes(0).Checked Then
                AddPermission("ChurchIncomeOfferingENQ")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(0).Nodes(1).Checked Then
                AddPermission("ChurchIncomeOfferingDAT")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(0).Nodes(2).Checked Then
                AddPermission("ChurchIncomeOfferingMOD")
            End If
            'Tithe
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(1).Checked Then
                AddPermission("ChurchIncomeTithe")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(1).Nodes(0).Checked Then
                AddPermission("ChurchIncomeTitheENQ")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(1).Nodes(1).Checked Then
                AddPermission("ChurchIncomeTitheDAT")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(1).Nodes(2).Checked Then
                AddPermission("ChurchIncomeTitheMOD")
            End If
            'Vows-Makes Vow
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(2).Checked Then
                ' Vows grants its own code, and its two children also grant codes. Make vow at 0
                ' and "FufilVow" at 1 each carry ENQ, DAT and MOD, so these codes are read four
                ' levels below the church root.
                AddPermission("ChurchIncomeVows")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(2).Nodes(0).Checked Then
                AddPermission("ChurchIncomeVowsMakeVow")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(2).Nodes(0).Nodes(0).Checked Then
                ' Worked example: with ChurchIndex = 7, the make vow ENQ check reads
                ' TreeView1.Nodes(7).Nodes(2).Nodes(2).Nodes(0).Nodes(0).
                AddPermission("ChurchIncomeVowsMakeVowENQ")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(2).Nodes(0).Nodes(1).Checked Then
                AddPermission("ChurchIncomeVowsMakeVowDAT")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(2).Nodes(0).Nodes(2).Checked Then
                AddPermission("ChurchIncomeVowsMakeVowMOD")
            End If
            'Vows-Fufil Vow
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(2).Nodes(1).Checked Then
                AddPermission("ChurchIncomeVowsFufilVow")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(2).Nodes(1).Nodes(0).Checked Then
                AddPermission("ChurchIncomeVowsFufilVowENQ")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(2).Nodes(1).Nodes(1).Checked Then
                AddPermission("ChurchIncomeVowsFufilVowDAT")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(2).Nodes(1).Nodes(2).Checked Then
                AddPermission("ChurchIncomeVowsFufilVowMOD")
            End If
            'Donations
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(3).Checked Then
                AddPermission("ChurchIncomeDonations")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(3).Nodes(0).Checked Then
                AddPermission("ChurchIncomeDonationsENQ")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(3).Nodes(1).Checked Then
                AddPermission("ChurchIncomeDonationsDAT")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(3).Nodes(2).Checked Then
                AddPermission("ChurchIncomeDonationsMOD")
            End If
            'Monthly Remittance
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(4).Checked Then
                ' Remittance at position 4 differs from every other three-child node here. Its
                ' children grant ENQ, SAV and DEL, not ENQ, DAT and MOD, so a ticked remittance
                ' child never adds a code ending in DAT or MOD.
                AddPermission("ChurchIncomeRemittance")
            End If
            'ChurchIncomeRemittanceENQ
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(4).Nodes(0).Checked Then
                AddPermission("ChurchIncomeRemittanceENQ")
            End If
            'ChurchIncomeRemittanceSAV
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(4).Nodes(1).Checked Then
                AddPermission("ChurchIncomeRemittanceSAV")
            End If
            'ChurchIncomeRemittanceDEL
            If TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(4).Nodes(2).Checked Then
                AddPermission("ChurchIncomeRemittanceDEL")
            End If
            'Church Utility
            If TreeView1.Nodes(ChurchIndex).Nodes(3).Checked Then
                ' Utility at position 3 needs three single children, granting the Med, SMS and
                ' Calc codes at positions 0 to 2.
                AddPermission("ChurchUtility")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(3).Nodes(0).Checked Then
                AddPermission("ChurchUtilityMed")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(3).Nodes(1).Checked Then
                AddPermission("ChurchUtilitySMS")
            End If
            If TreeView1.Nodes(ChurchIndex).Nodes(3).Nodes(2).Checked Then
                AddPermission("ChurchUtilityCalc")
            End If
        End If

        ' Weighbridge needs four children: settings with five entries, transactions with three,
        ' processing with one and reports with three.
        If WeightBridgeIndex > 0 Then
            If TreeView1.Nodes(WeightBridgeIndex).Checked Then
                AddPermission("WeightBridge")
            End If
            'WeightBridge Settings  Menu
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(0).Checked Then
                ' Settings needs five children. Entity definitions at 0 has ENQ, DAT and MOD.
                ' Parameters, the weighbridge settings node, authorise and default printer follow
                ' as single nodes.
                AddPermission("WeightBridgeSettings")
            End If
            'Entity definitions
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(0).Nodes(0).Checked Then
                AddPermission("WeightBridgeSettingsEntDef")
            End If
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(0).Nodes(0).Nodes(0).Checked Then
                AddPermission("WeightBridgeSettingsEntDefENQ")
            End If
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(0).Nodes(0).Nodes(1).Checked Then
                AddPermission("WeightBridgeSettingsEntDefDAT")
            End If
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(0).Nodes(0).Nodes(2).Checked Then
                AddPermission("WeightBridgeSettingsEntDefMOD")
            End If
            'WeightBridge Parameters
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(0).Nodes(1).Checked Then
                AddPermission("WeightBridgeSettingsParameters")
            End If
            'WeightBridge Settings
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(0).Nodes(2).Checked Then
                AddPermission("WeightBridgeSettingsWBSettings")
            End If
            'WeightBridge Authorisation
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(0).Nodes(3).Checked Then
                AddPermission("WeightBridgeSettingsAuthorise")
            End If
            'WeightBridge Default Printer
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(0).Nodes(4).Checked Then
                AddPermission("WeightBridgeSettingsDefaultPrinter")
            End If
            'WeightBridge Transactions
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Checked Then
                ' Weighbridge transactions holds the customer group at 0, the general bill at 1
                ' and the price list at 2.
                AddPermission("WeightBridgeTr")
            End If
            'Customer 
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Checked Then
                ' The customer group needs five children: management with access children, opening
                ' balance, direct deposit with access children, discount, and allocation with
                ' access children, at positions 0 to 4.
                AddPermission("WeightBridgeTrCust")
            End If
            'Customer Management
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(0).Checked Then
                AddPermission("WeightBridgeTrCustCustMgt")
            End If
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(0).Nodes(0).Checked Then
                ' Worked example: with WeightBridgeIndex = 8, this check reads
                ' TreeView1.Nodes(8).Nodes(1).Nodes(0).Nodes(0).Nodes(0) and, if it is ticked,
                ' adds "WeightBridgeTrCustCustMgtENQ".
                AddPermission("WeightBridgeTrCustCustMgtENQ")
            End If
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(0).Nodes(1).Checked Then
                AddPermission("WeightBridgeTrCustCustMgtDAT")
            End If
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(0).Nodes(2).Checked Then
                AddPermission("WeightBridgeTrCustCustMgtMOD")
            End If
            'Customer Opening Balance
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(1).Checked Then
                AddPermission("WeightBridgeTrCustCustOpBal")
            End If
            'Direct Customer Deposit
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(2).Checked Then
                AddPermission("WeightBridgeTrCustDirCustDep")
            End If
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(2).Nodes(0).Checked Then
                AddPermission("WeightBridgeTrCustDirCustDepENQ")
            End If
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(2).Nodes(1).Checked Then
                AddPermission("WeightBridgeTrCustDirCustDepDAT")
            End If
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(2).Nodes(2).Checked Then
                AddPermission("WeightBridgeTrCustDirCustDepMOD")
            End If
            'Customer Discount Management
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(3).Checked Then
                ' Discount management at position 3 is a single node. Allocation at position 4
                ' follows it with its own ENQ, DAT and MOD, which makes it the deepest weighbridge
                ' read.
                AddPermission("WeightBridgeTrCustCusDiscountMgt")
            End If
            'Customer Allocation Management
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(4).Checked Then
                AddPermission("WeightBridgeTrCustCusAllocMgt")
            End If
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(4).Nodes(0).Checked Then
                AddPermission("WeightBridgeTrCustCusAllocMgtENQ")
            End If
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(4).Nodes(1).Checked Then
                AddPermission("WeightBridgeTrCustCusAllocMgtDAT")
            End If
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(4).Nodes(2).Checked Then
                AddPermission("WeightBridgeTrCustCusAllocMgtMOD")
            End If
            'General Weighbridge Bill.
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(1).Checked Then
                ' The general bill at position 1 carries ENQ, DAT and MOD at positions 0 to 2.
                AddPermission("WeightBridgeTrGenWeightBill")
            End If
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(1).Nodes(0).Checked Then
                AddPermission("WeightBridgeTrGenWeightBillENQ")
            End If
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(1).Nodes(1).Checked Then
                AddPermission("WeightBridgeTrGenWeightBillDAT")
            End If
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(1).Nodes(2).Checked Then
                AddPermission("WeightBridgeTrGenWeightBillMOD")
            End If
            ' Position 2 under weighbridge transactions grants the price list code and has no
            ' access children.
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(2).Checked Then
                AddPermission("WeightBridgeTrManPriceList")
            End If
            'Weightbridge processing
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(2).Checked Then
                ' Processing at position 2 needs one child, the end of year node at position 0.
                AddPermission("WeightBridgeProc")
            End If
            'Process End of year
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(2).Nodes(0).Checked Then
                AddPermission("WeightBridgeProcEndYear")
            End If
            'Weightbridge Reports
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(3).Checked Then
                AddPermission("WeightBridgeRpt")
            End If
            ' The three weighbridge report children map by position to sales report, sales summary
            ' and sales analysis.
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(3).Nodes(0).Checked Then
                AddPermission("WeightBridgeRptSalesRpt")
            End If
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(3).Nodes(1).Checked Then
                AddPermission("WeightBridgeRptSalesSum")
            End If
            If TreeView1.Nodes(WeightBridgeIndex).Nodes(3).Nodes(2).Checked Then
                ' Sales analysis is the last read in the method. Reaching it without an exception
                ' means every position read in the administration branch and in each branch whose
                ' index is above 0 existed.
                AddPermission("WeightBridgeRptSalesAnal")
            End If
        End If
    End Sub
End Class
