' Partial piece of the login form holding one routine that writes the value 1 into a fixed set of
' flag members on frmParent, grouped by name prefix (GL, ARP, INV, FA, PAY, POS, School, Church,
' WeightBridge). It reads nothing and returns nothing, so its whole effect is the state it leaves
' on frmParent for other code to consult. It only assigns 1 and never clears a flag, so any flag
' absent from its list keeps whatever value it held before the call.
Partial Public Class frmLogin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Assigns 1 to each listed flag and nothing else. The assignments are independent, so their
    ''' order carries no meaning, and a second call leaves the same state as the first. Whether a
    ''' flag ends up set depends only on whether it appears in this list.
    ''' </summary>
    Public Sub AuditorPermission()
        ' The root GL flag is set together with the nested GLTrAcctMgt chain beneath it, so a
        ' check at any of these levels finds 1.
        frmParent.GL = 1
        frmParent.GLTrAcctMgt = 1
        frmParent.GLTrAcctMgtManGlAccts = 1
        frmParent.GLTrAcctMgtManGlAcctsENQ = 1

        ' Most transaction flags come in pairs: a base name and the same name with ENQ appended.
        ' Both halves are set here, so dropping only one leaves the pair out of step.
        frmParent.GLTrPv = 1
        frmParent.GLTrPvENQ = 1
        frmParent.GLTrRec = 1
        frmParent.GLTrRecENQ = 1
        frmParent.GLTrJv = 1
        frmParent.GLTrJvENQ = 1
        frmParent.GLTrCl = 1
        frmParent.GLTrClENQ = 1
        frmParent.GLTrRen = 1
        frmParent.GLTrRenENQ = 1
        frmParent.GLTrCOST = 1
        frmParent.GLTrCOSTENQ = 1

        ' Report flags have no ENQ partner and are set by a single assignment each.
        frmParent.GLRptAcctsListAcctBal = 1
        frmParent.GLRptAcctsListOpenBal = 1
        frmParent.GLRptAcctsGLReports = 1
        frmParent.GLRptAcctsJournalEnt = 1

        frmParent.GLRptFinSt = 1
        frmParent.GLRptFinStTB = 1
        frmParent.GLRptFinStPL = 1
        frmParent.GLRptFinStBS = 1
        frmParent.GLRptFinStCashFlow = 1
        frmParent.GLRptFinStFiveYr = 1
        frmParent.GLRptFinStValAdded = 1

        frmParent.GLRptBn = 1
        frmParent.GLRptBnListBnTrans = 1
        frmParent.GLRptBnListBnBal = 1


        ' The ARP group starts with its root flag, then ARPRecTr and its paired children.
        ' ARPRecRpt and ARPPay follow under the same prefix.
        frmParent.ARP = 1

        frmParent.ARPRecTr = 1

        frmParent.ARPRecTrInvoices = 1
        frmParent.ARPRecTrInvoicesENQ = 1

        frmParent.ARPRecTrReceipts = 1
        frmParent.ARPRecTrReceiptsENQ = 1

        frmParent.ARPRecTrSales = 1
        frmParent.ARPRecTrSalesENQ = 1

        frmParent.ARPRecTrDebNote = 1
        frmParent.ARPRecTrDebNoteENQ = 1

        frmParent.ARPRecTrCrNote = 1
        frmParent.ARPRecTrCrNoteENQ = 1

        frmParent.ARPRecTrProfInv = 1
        frmParent.ARPRecTrProfInvENQ = 1

        frmParent.ARPRecTrDirCustDep = 1
        frmParent.ARPRecTrDirCustDepENQ = 1


        frmParent.ARPRecRpt = 1
        frmParent.ARPRecRptSalesRpt = 1
        frmParent.ARPRecRptMobMoneyRpt = 1
        frmParent.ARPRecRptCustTrans = 1

        ' ARPPay has its own Tr and Rpt branches below it, matching the layout of the ARPRec
        ' branch above.
        frmParent.ARPPay = 1

        frmParent.ARPPayTr = 1

        frmParent.ARPPayTrPayments = 1
        frmParent.ARPPayTrPaymentsENQ = 1
        frmParent.ARPPayTrSuppInvoices = 1
        frmParent.ARPPayTrSuppInvoicesENQ = 1
        frmParent.ARPPayTrPurchOrder = 1
        frmParent.ARPPayTrPurchOrderENQ = 1


        frmParent.ARPPayRpt = 1
        frmParent.ARPPayRptVendorsTrans = 1


        ' Unlike FA and POS, the INV group sets no INVTr or INVRpt flag. Only the root INV and the
        ' leaf flags receive 1.
        frmParent.INV = 1

        frmParent.INVTrGRN = 1
        frmParent.INVTrGRNENQ = 1

        frmParent.INVTrSkIssues = 1
        frmParent.INVTrSkIssuesENQ = 1

        frmParent.INVTrStkTrf = 1
        frmParent.INVTrStkTrfENQ = 1

        frmParent.INVTrDelNote = 1
        frmParent.INVTrDelNoteENQ = 1


        frmParent.INVRptStkVal = 1
        frmParent.INVRptStkBalances = 1
        frmParent.INVRptStkStatement = 1


        ' FA also sets the intermediate flags FAFixedAsset, FATr and FARpt, in addition to the
        ' leaves.
        frmParent.FA = 1


        frmParent.FAFixedAsset = 1

        frmParent.FAFixedAssetAssetMgt = 1
        frmParent.FAFixedAssetAssetMgtENQ = 1


        frmParent.FAFixedAssetAssetComponent = 1
        frmParent.FAFixedAssetAssetComponentENQ = 1


        frmParent.FATr = 1

        frmParent.FATrAssetDisposal = 1
        frmParent.FATrAssetDisposalENQ = 1

        frmParent.FATrAssetRevaluation = 1
        frmParent.FATrAssetRevaluationENQ = 1

        frmParent.FARpt = 1

        frmParent.FARptDepSchedule = 1

        frmParent.FARptFASumList = 1

        ' PAYPayrollSpriviRix has no ENQ partner, and PAYHR is set with no child flags listed.
        frmParent.PAY = 1

        frmParent.PAYPayroll = 1

        frmParent.PAYPayrollPayItem = 1
        frmParent.PAYPayrollPayItemENQ = 1

        frmParent.PAYPayrollSpriviRix = 1

        frmParent.PAYPayrollStaffMgt = 1
        frmParent.PAYPayrollStaffMgtENQ = 1


        frmParent.PAYHR = 1

        frmParent.PAYRpt = 1

        frmParent.PAYRptPaySheet = 1

        frmParent.PAYRptPaySlip = 1


        ' POS sets the intermediate flags POSTr and POSRpt. Each of the nine POSTr entries is
        ' paired with an ENQ flag.
        frmParent.POS = 1

        frmParent.POSTr = 1

        frmParent.POSTrCustDebitNote = 1
        frmParent.POSTrCustDebitNoteENQ = 1

        frmParent.POSTrCustCreditNote = 1
        frmParent.POSTrCustCreditNoteENQ = 1

        frmParent.POSTrSales = 1
        frmParent.POSTrSalesENQ = 1

        frmParent.POSTrInvoice = 1
        frmParent.POSTrInvoiceENQ = 1

        frmParent.POSTrReceipt = 1
        frmParent.POSTrReceiptENQ = 1

        frmParent.POSTrSalesReturns = 1
        frmParent.POSTrSalesReturnsENQ = 1

        frmParent.POSTrProformaInvoice = 1
        frmParent.POSTrProformaInvoiceENQ = 1

        frmParent.POSTrSalesOrder = 1
        frmParent.POSTrSalesOrderENQ = 1

        frmParent.POSTrExpensesManager = 1
        frmParent.POSTrExpensesManagerENQ = 1


        frmParent.POSRpt = 1

        frmParent.POSRptSalesRpt = 1
        frmParent.POSRptSalesSum = 1
        frmParent.POSRptSalesAnal = 1
        frmParent.POSRptSalesSumByDates = 1

        frmParent.POSRptInvoiceRpt = 1
        frmParent.POSRptOutstandingInv = 1
        frmParent.POSRptDebtorsList = 1
        frmParent.POSRptListCustomers = 1
        frmParent.POSRptDebtorsPaymentRpt = 1
        frmParent.POSRptUndeliveredSales = 1


        ' No root School flag is assigned. The group begins directly at its child flags.
        frmParent.SchoolSchoolInvoice = 1
        frmParent.SchoolSchoolInvoiceENQ = 1

        frmParent.SchoolSchoolReceipt = 1
        frmParent.SchoolSchoolReceiptENQ = 1

        frmParent.SchoolRptDebtors = 1


        ' As with School, no root Church flag is set. ChurchIncome and ChurchIncomeVows act as
        ' intermediate levels.
        frmParent.ChurchRecords = 1


        frmParent.ChurchIncome = 1

        frmParent.ChurchIncomeOffering = 1
        frmParent.ChurchIncomeOfferingENQ = 1

        frmParent.ChurchIncomeTithe = 1
        frmParent.ChurchIncomeTitheENQ = 1

        frmParent.ChurchIncomeVows = 1

        frmParent.ChurchIncomeVowsMakeVow = 1
        frmParent.ChurchIncomeVowsMakeVowENQ = 1

        frmParent.ChurchIncomeVowsFufilVow = 1
        frmParent.ChurchIncomeVowsFufilVowENQ = 1

        frmParent.ChurchIncomeDonations = 1
        frmParent.ChurchIncomeDonationsENQ = 1

        frmParent.ChurchIncomeRemittance = 1
        frmParent.ChurchIncomeRemittanceENQ = 1


        ' WeightBridge is set at every level of its nesting: the root, WeightBridgeTr,
        ' WeightBridgeTrCust, and then the paired leaf flags.
        frmParent.WeightBridge = 1


        frmParent.WeightBridgeTr = 1


        frmParent.WeightBridgeTrCust = 1


        frmParent.WeightBridgeTrCustCustMgt = 1
        frmParent.WeightBridgeTrCustCustMgtENQ = 1

        frmParent.WeightBridgeTrCustDirCustDep = 1
        frmParent.WeightBridgeTrCustDirCustDepENQ = 1

        frmParent.WeightBridgeTrCustCusAllocMgt = 1
        frmParent.WeightBridgeTrCustCusAllocMgtENQ = 1


        frmParent.WeightBridgeTrGenWeightBill = 1
        frmParent.WeightBridgeTrGenWeightBillENQ = 1


        ' This is the last block. Once it runs, every flag named in the routine holds 1, and
        ' control returns without any further checks.
        frmParent.WeightBridgeRpt = 1

        frmParent.WeightBridgeRptSalesRpt = 1
        frmParent.WeightBridgeRptSalesSum = 1
        frmParent.WeightBridgeRptSalesAnal = 1

    End Sub


End Class
