' Reads the permission codes stored for the current company and user and turns each one into a
' flag on frmParent. UserPermission sends one query for the Operations column of Permissions,
' filtered by frmParent.CoyCode and frmParent.UID, through DBCONN.LoadDataset. It then walks the
' returned rows, compares each Operations value with a fixed list of codes, and sets the matching
' frmParent field to 1. frmParent is the shared state: it supplies the company and user before the
' query and holds the raised flags after the loop. Flags are only ever raised here, so any reset
' to 0 has to happen before this method runs.
Partial Public Class frmLogin
    Inherits Form

    ''' <summary>
    ''' Returns nothing; its whole result is the set of frmParent fields it raises. Each single-line
    ''' If is tested on its own, with no ElseIf, so every row is compared against every code in the
    ''' list. A code matches only when the whole text is equal, so a row holding SAFl does not
    ''' satisfy the test for SA. Rows whose code appears nowhere in the list change nothing, and a
    ''' code stored twice just writes 1 twice.
    ''' </summary>
    Public Sub UserPermission()
        Dim r As DataRow = Nothing
        ' DS starts as Nothing and is passed to LoadDataset to receive the query result. The loop
        ' below goes straight to DS.Tables(0), so it relies on LoadDataset leaving DS holding at
        ' least one table.
        Dim DS As DataSet = Nothing
        ' The filter uses both CompanyCode and UserId, so the same user can hold different rights
        ' in different companies. Each value is first joined with an empty string, which turns it
        ' into a String. Replace then doubles every single quote so the value stays one SQL
        ' literal: a user id of ab'c is sent as 'ab''c'.
        DBCONN.LoadDataset(" 01select Operations from Permissions where " & _
        "CompanyCode='" & Replace(frmParent.CoyCode & "", "'", "''") & "' " & _
        "and UserId='" & Replace(frmParent.UID & "", "'", "''") & "'", DS, "", "M")
        ' With zero rows the range is 0 To -1 and the body never runs, leaving the frmParent flags
        ' as they were. Row order does not matter, because a flag set to 1 is never lowered in
        ' this loop.
        For i = 0 To DS.Tables(0).Rows.Count - 1
            ' r is reassigned to the current row, and each test below reads r("Operations")
            ' afresh, so all comparisons in one pass of the loop look at the same row.
            r = DS.Tables(0).Rows(i)
            'Setting
            If r("Operations") = "SA" Then frmParent.SA = 1
            ' The Setting codes nest by prefix (SA, SAFl, SAFlEntDef, SAFlEntDefENQ), but every
            ' level is a row and a flag of its own. A user holding only SAFlEntDefENQ gets that
            ' one flag, while SA, SAFl and SAFlEntDef are left untouched.
            If r("Operations") = "SAFl" Then frmParent.SAFl = 1
            If r("Operations") = "SAFlEntDef" Then frmParent.SAFlEntDef = 1
            ' The ENQ, DAT and MOD variants of SAFlEntDef are three independent codes. Granting
            ' SAFlEntDefDAT sets SAFlEntDefDAT = 1 and leaves SAFlEntDefENQ and SAFlEntDefMOD as
            ' they were, so each variant must be stored as its own row.
            If r("Operations") = "SAFlEntDefENQ" Then frmParent.SAFlEntDefENQ = 1
            If r("Operations") = "SAFlEntDefDAT" Then frmParent.SAFlEntDefDAT = 1
            If r("Operations") = "SAFlEntDefMOD" Then frmParent.SAFlEntDefMOD = 1
            ' SAFlUsers follows the same bare-code-plus-three-variants shape. SAFlUsersList is a
            ' separate code again and is not implied by any of the four before it.
            If r("Operations") = "SAFlUsers" Then frmParent.SAFlUsers = 1
            If r("Operations") = "SAFlUsersENQ" Then frmParent.SAFlUsersENQ = 1
            If r("Operations") = "SAFlUsersDAT" Then frmParent.SAFlUsersDAT = 1
            If r("Operations") = "SAFlUsersMOD" Then frmParent.SAFlUsersMOD = 1
            If r("Operations") = "SAFlUsersList" Then frmParent.SAFlUsersList = 1
            ' SAFlBaseCur and SAFlAuditing are single codes with no variant rows, each raising
            ' just its own field.
            If r("Operations") = "SAFlBaseCur" Then frmParent.SAFlBaseCur = 1
            If r("Operations") = "SAFlAuditing" Then frmParent.SAFlAuditing = 1
            ' The SAFlAuthorisation codes here are separate strings from the Auth codes in the
            ' Authorisation block further down; a row for one family sets nothing in the other.
            If r("Operations") = "SAFlAuthorisation" Then frmParent.SAFlAuthorisation = 1
            If r("Operations") = "SAFlAuthorisationSetup" Then frmParent.SAFlAuthorisationSetup = 1
            If r("Operations") = "SAFlAuthorisationTrans" Then frmParent.SAFlAuthorisationTrans = 1
            ' SAFlBackupRestore, SAFlBackupRestoreBackup and SAFlBackupRestoreRestore each need a
            ' row of their own, so holding the first alone raises neither of the two after it.
            If r("Operations") = "SAFlBackupRestore" Then frmParent.SAFlBackupRestore = 1
            If r("Operations") = "SAFlBackupRestoreBackup" Then frmParent.SAFlBackupRestoreBackup = 1
            If r("Operations") = "SAFlBackupRestoreRestore" Then frmParent.SAFlBackupRestoreRestore = 1
            ' SAFlCoyDetails is a single code that raises only its own field.
            If r("Operations") = "SAFlCoyDetails" Then frmParent.SAFlCoyDetails = 1
            If r("Operations") = "SAFlUt" Then frmParent.SAFlUt = 1
            ' SAFlUt is tested twice in a row, and this second test writes SAFlMangDatasource. One
            ' SAFlUt row therefore raises two flags, SAFlUt and SAFlMangDatasource, and no code in
            ' this method raises SAFlMangDatasource by itself.
            If r("Operations") = "SAFlUt" Then frmParent.SAFlMangDatasource = 1

            'General Ledger
            If r("Operations") = "GL" Then frmParent.GL = 1
            ' GLSt keeps the one-flag-per-code rule, with GLStEntDef and its three variants listed
            ' below it.
            If r("Operations") = "GLSt" Then frmParent.GLSt = 1
            If r("Operations") = "GLStEntDef" Then frmParent.GLStEntDef = 1
            If r("Operations") = "GLStEntDefENQ" Then frmParent.GLStEntDefENQ = 1
            If r("Operations") = "GLStEntDefDAT" Then frmParent.GLStEntDefDAT = 1
            If r("Operations") = "GLStEntDefMOD" Then frmParent.GLStEntDefMOD = 1
            ' GLStGLParam and GLStPrdDef are single codes whose field names match their text.
            If r("Operations") = "GLStGLParam" Then frmParent.GLStGLParam = 1
            If r("Operations") = "GLStPrdDef" Then frmParent.GLStPrdDef = 1
            ' Here the stored code GLStConfTbPl raises a field with a different name,
            ' GLStConfFinState, so a search for either name alone will not show the link between
            ' them.
            If r("Operations") = "GLStConfTbPl" Then frmParent.GLStConfFinState = 1
            ' The group code GLTr raises GLTrAcctMgt rather than a field named GLTr, so a row for
            ' GLTr and a row for GLTrAcctMgt have the same effect in this method.
            If r("Operations") = "GLTr" Then frmParent.GLTrAcctMgt = 1
            If r("Operations") = "GLTrAcctMgt" Then frmParent.GLTrAcctMgt = 1
            ' GLTrAcctMgtManGlAccts and its ENQ, DAT and MOD variants sit one name level deeper,
            ' as four separate codes under GLTrAcctMgt.
            If r("Operations") = "GLTrAcctMgtManGlAccts" Then frmParent.GLTrAcctMgtManGlAccts = 1
            If r("Operations") = "GLTrAcctMgtManGlAcctsENQ" Then frmParent.GLTrAcctMgtManGlAcctsENQ = 1
            If r("Operations") = "GLTrAcctMgtManGlAcctsDAT" Then frmParent.GLTrAcctMgtManGlAcctsDAT = 1
            If r("Operations") = "GLTrAcctMgtManGlAcctsMOD" Then frmParent.GLTrAcctMgtManGlAcctsMOD = 1
            ' GLTrAcctMgtEntOpenBal is one code with no variants.
            If r("Operations") = "GLTrAcctMgtEntOpenBal" Then frmParent.GLTrAcctMgtEntOpenBal = 1
            ' From GLTrPv down to GLTrCOSTMOD, six kinds (Pv, Rec, Jv, Cl, Ren, COST) each take
            ' four codes, the bare name plus ENQ, DAT and MOD, which makes 24 tests in a row.
            If r("Operations") = "GLTrPv" Then frmParent.GLTrPv = 1
            If r("Operations") = "GLTrPvENQ" Then frmParent.GLTrPvENQ = 1
            If r("Operations") = "GLTrPvDAT" Then frmParent.GLTrPvDAT = 1
            If r("Operations") = "GLTrPvMOD" Then frmParent.GLTrPvMOD = 1
            If r("Operations") = "GLTrRec" Then frmParent.GLTrRec = 1
            If r("Operations") = "GLTrRecENQ" Then frmParent.GLTrRecENQ = 1
            If r("Operations") = "GLTrRecDAT" Then frmParent.GLTrRecDAT = 1
            If r("Operations") = "GLTrRecMOD" Then frmParent.GLTrRecMOD = 1
            If r("Operations") = "GLTrJv" Then frmParent.GLTrJv = 1
            If r("Operations") = "GLTrJvENQ" Then frmParent.GLTrJvENQ = 1
            If r("Operations") = "GLTrJvDAT" Then frmParent.GLTrJvDAT = 1
            If r("Operations") = "GLTrJvMOD" Then frmParent.GLTrJvMOD = 1
            If r("Operations") = "GLTrCl" Then frmParent.GLTrCl = 1
            If r("Operations") = "GLTrClENQ" Then frmParent.GLTrClENQ = 1
            If r("Operations") = "GLTrClDAT" Then frmParent.GLTrClDAT = 1
            If r("Operations") = "GLTrClMOD" Then frmParent.GLTrClMOD = 1
            If r("Operations") = "GLTrRen" Then frmParent.GLTrRen = 1
            If r("Operations") = "GLTrRenENQ" Then frmParent.GLTrRenENQ = 1
            If r("Operations") = "GLTrRenDAT" Then frmParent.GLTrRenDAT = 1
            If r("Operations") = "GLTrRenMOD" Then frmParent.GLTrRenMOD = 1
            If r("Operations") = "GLTrCOST" Then frmParent.GLTrCOST = 1
            If r("Operations") = "GLTrCOSTENQ" Then frmParent.GLTrCOSTENQ = 1
            If r("Operations") = "GLTrCOSTDAT" Then frmParent.GLTrCOSTDAT = 1
            If r("Operations") = "GLTrCOSTMOD" Then frmParent.GLTrCOSTMOD = 1
            ' Like GLTr, the group code GLBn raises a lower field, GLBnBanlMgt, which the next
            ' line also raises from its own code.
            If r("Operations") = "GLBn" Then frmParent.GLBnBanlMgt = 1
            If r("Operations") = "GLBnBanlMgt" Then frmParent.GLBnBanlMgt = 1
            If r("Operations") = "GLBnBanlMgtENQ" Then frmParent.GLBnBanlMgtENQ = 1
            If r("Operations") = "GLBnBanlMgtDAT" Then frmParent.GLBnBanlMgtDAT = 1
            If r("Operations") = "GLBnBanlMgtMOD" Then frmParent.GLBnBanlMgtMOD = 1
            ' GLBnCashMgt repeats the four-code pattern of GLBnBanlMgt just above.
            If r("Operations") = "GLBnCashMgt" Then frmParent.GLBnCashMgt = 1
            If r("Operations") = "GLBnCashMgtENQ" Then frmParent.GLBnCashMgtENQ = 1
            If r("Operations") = "GLBnCashMgtDAT" Then frmParent.GLBnCashMgtDAT = 1
            If r("Operations") = "GLBnCashMgtMOD" Then frmParent.GLBnCashMgtMOD = 1
            ' GLBnOvd, GLBnCotVatInt and GLBnBankRec are single codes with no ENQ, DAT or MOD
            ' rows.
            If r("Operations") = "GLBnOvd" Then frmParent.GLBnOvd = 1
            If r("Operations") = "GLBnCotVatInt" Then frmParent.GLBnCotVatInt = 1
            If r("Operations") = "GLBnBankRec" Then frmParent.GLBnBankRec = 1
            ' GLProc raises GLProcGenAccts, the same field the following line sets from the
            ' GLProcGenAccts code, while GLProcEndOfYearWizard has to be granted by its own row.
            If r("Operations") = "GLProc" Then frmParent.GLProcGenAccts = 1
            If r("Operations") = "GLProcGenAccts" Then frmParent.GLProcGenAccts = 1
            If r("Operations") = "GLProcEndOfYearWizard" Then frmParent.GLProcEndOfYearWizard = 1
            ' GLRpt likewise raises GLRptAccts rather than a field of its own name. The codes
            ' below, from GLRptAcctsChart to GLRptAcctsJournalEnt, still need one row each.
            If r("Operations") = "GLRpt" Then frmParent.GLRptAccts = 1
            If r("Operations") = "GLRptAccts" Then frmParent.GLRptAccts = 1
            If r("Operations") = "GLRptAcctsChart" Then frmParent.GLRptAcctsChart = 1
            If r("Operations") = "GLRptAcctsListAcctBal" Then frmParent.GLRptAcctsListAcctBal = 1
            If r("Operations") = "GLRptAcctsListOpenBal" Then frmParent.GLRptAcctsListOpenBal = 1
            If r("Operations") = "GLRptAcctsGLReports" Then frmParent.GLRptAcctsGLReports = 1
            If r("Operations") = "GLRptAcctsJournalEnt" Then frmParent.GLRptAcctsJournalEnt = 1
            ' Unlike GLRpt, GLRptFinSt sets its own GLRptFinSt field. The six codes under it (TB,
            ' PL, BS, CashFlow, FiveYr, ValAdded) are each granted separately.
            If r("Operations") = "GLRptFinSt" Then frmParent.GLRptFinSt = 1
            If r("Operations") = "GLRptFinStTB" Then frmParent.GLRptFinStTB = 1
            If r("Operations") = "GLRptFinStPL" Then frmParent.GLRptFinStPL = 1
            If r("Operations") = "GLRptFinStBS" Then frmParent.GLRptFinStBS = 1
            If r("Operations") = "GLRptFinStCashFlow" Then frmParent.GLRptFinStCashFlow = 1
            If r("Operations") = "GLRptFinStFiveYr" Then frmParent.GLRptFinStFiveYr = 1
            If r("Operations") = "GLRptFinStValAdded" Then frmParent.GLRptFinStValAdded = 1
            ' GLRptBn and its two listing codes are three separate rows.
            If r("Operations") = "GLRptBn" Then frmParent.GLRptBn = 1
            If r("Operations") = "GLRptBnListBnTrans" Then frmParent.GLRptBnListBnTrans = 1
            If r("Operations") = "GLRptBnListBnBal" Then frmParent.GLRptBnListBnBal = 1

            'Accounts Receivable and Payable
            If r("Operations") = "ARP" Then frmParent.ARP = 1
            ' In this block the group codes ARP and ARPSt raise fields of their own names, not a
            ' lower field as GLTr, GLBn, GLProc and GLRpt do.
            If r("Operations") = "ARPSt" Then frmParent.ARPSt = 1
            If r("Operations") = "ARPStEntDef" Then frmParent.ARPStEntDef = 1
            If r("Operations") = "ARPStEntDefENQ" Then frmParent.ARPStEntDefENQ = 1
            If r("Operations") = "ARPStEntDefDAT" Then frmParent.ARPStEntDefDAT = 1
            If r("Operations") = "ARPStEntDefMOD" Then frmParent.ARPStEntDefMOD = 1
            ' ARPStParam is a single code.
            If r("Operations") = "ARPStParam" Then frmParent.ARPStParam = 1
            ' ARPRec and, further down, ARPPay are group codes on rows of their own; neither one
            ' implies any code listed beneath it.
            If r("Operations") = "ARPRec" Then frmParent.ARPRec = 1
            If r("Operations") = "ARPRecCustMgt" Then frmParent.ARPRecCustMgt = 1
            If r("Operations") = "ARPRecCustMgtENQ" Then frmParent.ARPRecCustMgtENQ = 1
            If r("Operations") = "ARPRecCustMgtDAT" Then frmParent.ARPRecCustMgtDAT = 1
            If r("Operations") = "ARPRecCustMgtMOD" Then frmParent.ARPRecCustMgtMOD = 1
            ' ARPRecCustOpBal is one code with no variants, separate from the four ARPRecCustMgt
            ' codes above it.
            If r("Operations") = "ARPRecCustOpBal" Then frmParent.ARPRecCustOpBal = 1
            ' Under ARPRecTr, eight kinds (Invoices, Receipts, Sales, DebNote, CrNote, ProfInv,
            ' MobMoney, DirCustDep) each use a bare code plus ENQ, DAT and MOD. Raising every flag
            ' for them takes 32 rows plus ARPRecTr itself.
            If r("Operations") = "ARPRecTr" Then frmParent.ARPRecTr = 1
            If r("Operations") = "ARPRecTrInvoices" Then frmParent.ARPRecTrInvoices = 1
            If r("Operations") = "ARPRecTrInvoicesENQ" Then frmParent.ARPRecTrInvoicesENQ = 1
            If r("Operations") = "ARPRecTrInvoicesDAT" Then frmParent.ARPRecTrInvoicesDAT = 1
            If r("Operations") = "ARPRecTrInvoicesMOD" Then frmParent.ARPRecTrInvoicesMOD = 1
            If r("Operations") = "ARPRecTrReceipts" Then frmParent.ARPRecTrReceipts = 1
            If r("Operations") = "ARPRecTrReceiptsENQ" Then frmParent.ARPRecTrReceiptsENQ = 1
            If r("Operations") = "ARPRecTrReceiptsDAT" Then frmParent.ARPRecTrReceiptsDAT = 1
            If r("Operations") = "ARPRecTrReceiptsMOD" Then frmParent.ARPRecTrReceiptsMOD = 1
            If r("Operations") = "ARPRecTrSales" Then frmParent.ARPRecTrSales = 1
            If r("Operations") = "ARPRecTrSalesENQ" Then frmParent.ARPRecTrSalesENQ = 1
            If r("Operations") = "ARPRecTrSalesDAT" Then frmParent.ARPRecTrSalesDAT = 1
            If r("Operations") = "ARPRecTrSalesMOD" Then frmParent.ARPRecTrSalesMOD = 1
            If r("Operations") = "ARPRecTrDebNote" Then frmParent.ARPRecTrDebNote = 1
            If r("Operations") = "ARPRecTrDebNoteENQ" Then frmParent.ARPRecTrDebNoteENQ = 1
            If r("Operations") = "ARPRecTrDebNoteDAT" Then frmParent.ARPRecTrDebNoteDAT = 1
            If r("Operations") = "ARPRecTrDebNoteMOD" Then frmParent.ARPRecTrDebNoteMOD = 1
            If r("Operations") = "ARPRecTrCrNote" Then frmParent.ARPRecTrCrNote = 1
            If r("Operations") = "ARPRecTrCrNoteENQ" Then frmParent.ARPRecTrCrNoteENQ = 1
            If r("Operations") = "ARPRecTrCrNoteDAT" Then frmParent.ARPRecTrCrNoteDAT = 1
            If r("Operations") = "ARPRecTrCrNoteMOD" Then frmParent.ARPRecTrCrNoteMOD = 1
            If r("Operations") = "ARPRecTrProfInv" Then frmParent.ARPRecTrProfInv = 1
            If r("Operations") = "ARPRecTrProfInvENQ" Then frmParent.ARPRecTrProfInvENQ = 1
            If r("Operations") = "ARPRecTrProfInvDAT" Then frmParent.ARPRecTrProfInvDAT = 1
            If r("Operations") = "ARPRecTrProfInvMOD" Then frmParent.ARPRecTrProfInvMOD = 1
            If r("Operations") = "ARPRecTrMobMoney" Then frmParent.ARPRecTrMobMoney = 1
            If r("Operations") = "ARPRecTrMobMoneyENQ" Then frmParent.ARPRecTrMobMoneyENQ = 1
            If r("Operations") = "ARPRecTrMobMoneyDAT" Then frmParent.ARPRecTrMobMoneyDAT = 1
            If r("Operations") = "ARPRecTrMobMoneyMOD" Then frmParent.ARPRecTrMobMoneyMOD = 1
            ' ARPRecTrMobMoneySetCharges is a standalone code, so holding ARPRecTrMobMoneyMOD does
            ' not raise it.
            If r("Operations") = "ARPRecTrMobMoneySetCharges" Then frmParent.ARPRecTrMobMoneySetCharges = 1
            If r("Operations") = "ARPRecTrDirCustDep" Then frmParent.ARPRecTrDirCustDep = 1
            If r("Operations") = "ARPRecTrDirCustDepENQ" Then frmParent.ARPRecTrDirCustDepENQ = 1
            If r("Operations") = "ARPRecTrDirCustDepDAT" Then frmParent.ARPRecTrDirCustDepDAT = 1
            If r("Operations") = "ARPRecTrDirCustDepMOD" Then frmParent.ARPRecTrDirCustDepMOD = 1
            ' ARPRecManPriceList is its own code; POSTrManPriceList and WeightBridgeTrManPriceList
            ' further down are different strings with different fields.
            If r("Operations") = "ARPRecManPriceList" Then frmParent.ARPRecManPriceList = 1
            ' ARPRecRpt and the codes after it, down to ARPRecRepostCustTrans, are single codes,
            ' each raising one field.
            If r("Operations") = "ARPRecRpt" Then frmParent.ARPRecRpt = 1
            If r("Operations") = "ARPRecRptSalesRpt" Then frmParent.ARPRecRptSalesRpt = 1
            If r("Operations") = "ARPRecRptMobMoneyRpt" Then frmParent.ARPRecRptMobMoneyRpt = 1
            If r("Operations") = "ARPRecRptCustTrans" Then frmParent.ARPRecRptCustTrans = 1
            If r("Operations") = "ARPRecRepostCustTrans" Then frmParent.ARPRecRepostCustTrans = 1
            If r("Operations") = "ARPPay" Then frmParent.ARPPay = 1
            ' ARPPayVendorsMgt has the four-code shape, with ARPPayVendorsOpBal as a separate
            ' single code after it.
            If r("Operations") = "ARPPayVendorsMgt" Then frmParent.ARPPayVendorsMgt = 1
            If r("Operations") = "ARPPayVendorsMgtENQ" Then frmParent.ARPPayVendorsMgtENQ = 1
            If r("Operations") = "ARPPayVendorsMgtDAT" Then frmParent.ARPPayVendorsMgtDAT = 1
            If r("Operations") = "ARPPayVendorsMgtMOD" Then frmParent.ARPPayVendorsMgtMOD = 1
            If r("Operations") = "ARPPayVendorsOpBal" Then frmParent.ARPPayVendorsOpBal = 1
            ' ARPPayTr covers Payments, SuppInvoices and PurchOrder, each with a bare code and
            ' ENQ, DAT and MOD, for 12 codes beneath the group code.
            If r("Operations") = "ARPPayTr" Then frmParent.ARPPayTr = 1
            If r("Operations") = "ARPPayTrPayments" Then frmParent.ARPPayTrPayments = 1
            If r("Operations") = "ARPPayTrPaymentsENQ" Then frmParent.ARPPayTrPaymentsENQ = 1
            If r("Operations") = "ARPPayTrPaymentsDAT" Then frmParent.ARPPayTrPaymentsDAT = 1
            If r("Operations") = "ARPPayTrPaymentsMOD" Then frmParent.ARPPayTrPaymentsMOD = 1
            If r("Operations") = "ARPPayTrSuppInvoices" Then frmParent.ARPPayTrSuppInvoices = 1
            If r("Operations") = "ARPPayTrSuppInvoicesENQ" Then frmParent.ARPPayTrSuppInvoicesENQ = 1
            If r("Operations") = "ARPPayTrSuppInvoicesDAT" Then frmParent.ARPPayTrSuppInvoicesDAT = 1
            If r("Operations") = "ARPPayTrSuppInvoicesMOD" Then frmParent.ARPPayTrSuppInvoicesMOD = 1
            If r("Operations") = "ARPPayTrPurchOrder" Then frmParent.ARPPayTrPurchOrder = 1
            If r("Operations") = "ARPPayTrPurchOrderENQ" Then frmParent.ARPPayTrPurchOrderENQ = 1
            If r("Operations") = "ARPPayTrPurchOrderDAT" Then frmParent.ARPPayTrPurchOrderDAT = 1
            If r("Operations") = "ARPPayTrPurchOrderMOD" Then frmParent.ARPPayTrPurchOrderMOD = 1
            ' ARPPayRpt has one code under it, ARPPayRptVendorsTrans.
            If r("Operations") = "ARPPayRpt" Then frmParent.ARPPayRpt = 1
            If r("Operations") = "ARPPayRptVendorsTrans" Then frmParent.ARPPayRptVendorsTrans = 1

            'Inventory
            If r("Operations") = "INV" Then frmParent.INV = 1
            ' The Inventory block starts at INV. INVSt and its entry-definition codes follow the
            ' same one-flag-per-code rule as the other areas.
            If r("Operations") = "INVSt" Then frmParent.INVSt = 1
            If r("Operations") = "INVStEntDef" Then frmParent.INVStEntDef = 1
            If r("Operations") = "INVStEntDefENQ" Then frmParent.INVStEntDefENQ = 1
            If r("Operations") = "INVStEntDefDAT" Then frmParent.INVStEntDefDAT = 1
            If r("Operations") = "INVStEntDefMOD" Then frmParent.INVStEntDefMOD = 1
            ' INVStParam and INVStEnableBrand are separate single codes.
            If r("Operations") = "INVStParam" Then frmParent.INVStParam = 1
            If r("Operations") = "INVStEnableBrand" Then frmParent.INVStEnableBrand = 1
            ' INVStocks and INVStocksItMgt are distinct codes, and INVStocksItMgt then adds its
            ' own ENQ, DAT and MOD rows.
            If r("Operations") = "INVStocks" Then frmParent.INVStocks = 1
            If r("Operations") = "INVStocksItMgt" Then frmParent.INVStocksItMgt = 1
            If r("Operations") = "INVStocksItMgtENQ" Then frmParent.INVStocksItMgtENQ = 1
            If r("Operations") = "INVStocksItMgtDAT" Then frmParent.INVStocksItMgtDAT = 1
            If r("Operations") = "INVStocksItMgtMOD" Then frmParent.INVStocksItMgtMOD = 1
            ' INVPrintBarcodeTags carries no Stocks segment in its text, yet it is tested the same
            ' way; only the exact text of a code decides whether it matches.
            If r("Operations") = "INVPrintBarcodeTags" Then frmParent.INVPrintBarcodeTags = 1
            ' INVStockTake has the four-code shape, while INVStockOpBal and INVStockBarcodeInput
            ' below it are single codes.
            If r("Operations") = "INVStockTake" Then frmParent.INVStockTake = 1
            If r("Operations") = "INVStockTakeENQ" Then frmParent.INVStockTakeENQ = 1
            If r("Operations") = "INVStockTakeDAT" Then frmParent.INVStockTakeDAT = 1
            If r("Operations") = "INVStockTakeMOD" Then frmParent.INVStockTakeMOD = 1
            If r("Operations") = "INVStockOpBal" Then frmParent.INVStockOpBal = 1
            If r("Operations") = "INVStockBarcodeInput" Then frmParent.INVStockBarcodeInput = 1
            ' Under INVTr, four kinds (GRN, SkIssues, StkTrf, DelNote) each take four codes, 16 in
            ' all.
            If r("Operations") = "INVTr" Then frmParent.INVTr = 1
            If r("Operations") = "INVTrGRN" Then frmParent.INVTrGRN = 1
            If r("Operations") = "INVTrGRNENQ" Then frmParent.INVTrGRNENQ = 1
            If r("Operations") = "INVTrGRNDAT" Then frmParent.INVTrGRNDAT = 1
            If r("Operations") = "INVTrGRNMOD" Then frmParent.INVTrGRNMOD = 1
            If r("Operations") = "INVTrSkIssues" Then frmParent.INVTrSkIssues = 1
            If r("Operations") = "INVTrSkIssuesENQ" Then frmParent.INVTrSkIssuesENQ = 1
            If r("Operations") = "INVTrSkIssuesDAT" Then frmParent.INVTrSkIssuesDAT = 1
            If r("Operations") = "INVTrSkIssuesMOD" Then frmParent.INVTrSkIssuesMOD = 1
            If r("Operations") = "INVTrStkTrf" Then frmParent.INVTrStkTrf = 1
            If r("Operations") = "INVTrStkTrfENQ" Then frmParent.INVTrStkTrfENQ = 1
            If r("Operations") = "INVTrStkTrfDAT" Then frmParent.INVTrStkTrfDAT = 1
            If r("Operations") = "INVTrStkTrfMOD" Then frmParent.INVTrStkTrfMOD = 1
            If r("Operations") = "INVTrDelNote" Then frmParent.INVTrDelNote = 1
            If r("Operations") = "INVTrDelNoteENQ" Then frmParent.INVTrDelNoteENQ = 1
            If r("Operations") = "INVTrDelNoteDAT" Then frmParent.INVTrDelNoteDAT = 1
            If r("Operations") = "INVTrDelNoteMOD" Then frmParent.INVTrDelNoteMOD = 1

            ' INVProc and INVProcEndYr are separate rows. The INVProcEndYr flag is set from its
            ' own row whether or not INVProc is present.
            If r("Operations") = "INVProc" Then frmParent.INVProc = 1
            If r("Operations") = "INVProcEndYr" Then frmParent.INVProcEndYr = 1

            ' INVRpt is followed by seven report codes, from INVRptAboveMax to INVRptStkStatement,
            ' each raising one field.
            If r("Operations") = "INVRpt" Then frmParent.INVRpt = 1
            If r("Operations") = "INVRptAboveMax" Then frmParent.INVRptAboveMax = 1
            If r("Operations") = "INVRptBelowReord" Then frmParent.INVRptBelowReord = 1
            If r("Operations") = "INVRptBelowReserv" Then frmParent.INVRptBelowReserv = 1
            If r("Operations") = "INVRptAboveDanger" Then frmParent.INVRptAboveDanger = 1
            If r("Operations") = "INVRptStkVal" Then frmParent.INVRptStkVal = 1
            If r("Operations") = "INVRptStkBalances" Then frmParent.INVRptStkBalances = 1
            If r("Operations") = "INVRptStkStatement" Then frmParent.INVRptStkStatement = 1

            'Authorisation
            If r("Operations") = "AuthAuthorisation" Then frmParent.AuthAuthorisation = 1
            ' The Authorisation block has no group code of its own. AuthAuthorisation,
            ' AuthPayments, AuthJV and AuthGRN are four single codes, each with its own field and
            ' no variants.
            If r("Operations") = "AuthPayments" Then frmParent.AuthPayments = 1
            If r("Operations") = "AuthJV" Then frmParent.AuthJV = 1
            If r("Operations") = "AuthGRN" Then frmParent.AuthGRN = 1

            'Fixed Assets
            If r("Operations") = "FA" Then frmParent.FA = 1
            ' Fixed Assets keeps the same layout: FA and FASt, then FAStFAClassMgt with ENQ, DAT
            ' and MOD, and FAStParam as a single code.
            If r("Operations") = "FASt" Then frmParent.FASt = 1
            If r("Operations") = "FAStFAClassMgt" Then frmParent.FAStFAClassMgt = 1
            If r("Operations") = "FAStFAClassMgtENQ" Then frmParent.FAStFAClassMgtENQ = 1
            If r("Operations") = "FAStFAClassMgtDAT" Then frmParent.FAStFAClassMgtDAT = 1
            If r("Operations") = "FAStFAClassMgtMOD" Then frmParent.FAStFAClassMgtMOD = 1
            If r("Operations") = "FAStParam" Then frmParent.FAStParam = 1
            ' FAFixedAsset groups two four-code sets, FAFixedAssetAssetMgt and
            ' FAFixedAssetAssetComponent, so eight codes sit below it.
            If r("Operations") = "FAFixedAsset" Then frmParent.FAFixedAsset = 1
            If r("Operations") = "FAFixedAssetAssetMgt" Then frmParent.FAFixedAssetAssetMgt = 1
            If r("Operations") = "FAFixedAssetAssetMgtENQ" Then frmParent.FAFixedAssetAssetMgtENQ = 1
            If r("Operations") = "FAFixedAssetAssetMgtDAT" Then frmParent.FAFixedAssetAssetMgtDAT = 1
            If r("Operations") = "FAFixedAssetAssetMgtMOD" Then frmParent.FAFixedAssetAssetMgtMOD = 1
            If r("Operations") = "FAFixedAssetAssetComponent" Then frmParent.FAFixedAssetAssetComponent = 1
            If r("Operations") = "FAFixedAssetAssetComponentENQ" Then frmParent.FAFixedAssetAssetComponentENQ = 1
            If r("Operations") = "FAFixedAssetAssetComponentDAT" Then frmParent.FAFixedAssetAssetComponentDAT = 1
            If r("Operations") = "FAFixedAssetAssetComponentMOD" Then frmParent.FAFixedAssetAssetComponentMOD = 1
            ' FATr covers FATrAssetDisposal and FATrAssetRevaluation, each a bare code plus three
            ' variants.
            If r("Operations") = "FATr" Then frmParent.FATr = 1
            If r("Operations") = "FATrAssetDisposal" Then frmParent.FATrAssetDisposal = 1
            If r("Operations") = "FATrAssetDisposalENQ" Then frmParent.FATrAssetDisposalENQ = 1
            If r("Operations") = "FATrAssetDisposalDAT" Then frmParent.FATrAssetDisposalDAT = 1
            If r("Operations") = "FATrAssetDisposalMOD" Then frmParent.FATrAssetDisposalMOD = 1
            If r("Operations") = "FATrAssetRevaluation" Then frmParent.FATrAssetRevaluation = 1
            If r("Operations") = "FATrAssetRevaluationENQ" Then frmParent.FATrAssetRevaluationENQ = 1
            If r("Operations") = "FATrAssetRevaluationDAT" Then frmParent.FATrAssetRevaluationDAT = 1
            If r("Operations") = "FATrAssetRevaluationMOD" Then frmParent.FATrAssetRevaluationMOD = 1
            ' FAProc and FAProcRepost are single codes, as are FARpt and its two codes below.
            If r("Operations") = "FAProc" Then frmParent.FAProc = 1
            If r("Operations") = "FAProcRepost" Then frmParent.FAProcRepost = 1
            If r("Operations") = "FARpt" Then frmParent.FARpt = 1
            If r("Operations") = "FARptDepSchedule" Then frmParent.FARptDepSchedule = 1
            If r("Operations") = "FARptFASumList" Then frmParent.FARptFASumList = 1

            'Payroll
            If r("Operations") = "PAY" Then frmParent.PAY = 1
            ' Payroll codes start with PAY. PAYPayrollSpriviRix and PAYPayrollMonthPayDeduct are
            ' single rights with no ENQ, DAT or MOD split.
            If r("Operations") = "PAYSt" Then frmParent.PAYSt = 1
            ' PAYStEntDef follows the bare-plus-ENQ/DAT/MOD shape, and PAYStParam after it is a
            ' single code.
            If r("Operations") = "PAYStEntDef" Then frmParent.PAYStEntDef = 1
            If r("Operations") = "PAYStEntDefENQ" Then frmParent.PAYStEntDefENQ = 1
            If r("Operations") = "PAYStEntDefDAT" Then frmParent.PAYStEntDefDAT = 1
            If r("Operations") = "PAYStEntDefMOD" Then frmParent.PAYStEntDefMOD = 1
            If r("Operations") = "PAYStParam" Then frmParent.PAYStParam = 1
            ' PAYPayroll groups PAYPayrollPayItem and PAYPayrollStaffMgt, both with four codes,
            ' alongside the two single rights named in the comment above.
            If r("Operations") = "PAYPayroll" Then frmParent.PAYPayroll = 1
            If r("Operations") = "PAYPayrollPayItem" Then frmParent.PAYPayrollPayItem = 1
            If r("Operations") = "PAYPayrollPayItemENQ" Then frmParent.PAYPayrollPayItemENQ = 1
            If r("Operations") = "PAYPayrollPayItemDAT" Then frmParent.PAYPayrollPayItemDAT = 1
            If r("Operations") = "PAYPayrollPayItemMOD" Then frmParent.PAYPayrollPayItemMOD = 1
            If r("Operations") = "PAYPayrollSpriviRix" Then frmParent.PAYPayrollSpriviRix = 1
            If r("Operations") = "PAYPayrollStaffMgt" Then frmParent.PAYPayrollStaffMgt = 1
            If r("Operations") = "PAYPayrollStaffMgtENQ" Then frmParent.PAYPayrollStaffMgtENQ = 1
            If r("Operations") = "PAYPayrollStaffMgtDAT" Then frmParent.PAYPayrollStaffMgtDAT = 1
            If r("Operations") = "PAYPayrollStaffMgtMOD" Then frmParent.PAYPayrollStaffMgtMOD = 1
            If r("Operations") = "PAYPayrollMonthPayDeduct" Then frmParent.PAYPayrollMonthPayDeduct = 1
            ' PAYProc and its three codes are single rows. PAYProcRepostGL is granted by its own
            ' row and does not depend on any GL code in this method.
            If r("Operations") = "PAYProc" Then frmParent.PAYProc = 1
            If r("Operations") = "PAYProcProcessMonthSal" Then frmParent.PAYProcProcessMonthSal = 1
            If r("Operations") = "PAYProcRepostGL" Then frmParent.PAYProcRepostGL = 1
            If r("Operations") = "PAYProcEndOfYear" Then frmParent.PAYProcEndOfYear = 1

            ' PAYHR is a single code with nothing beneath it in this method.
            If r("Operations") = "PAYHR" Then frmParent.PAYHR = 1
            ' PAYRpt, PAYRptPaySheet and PAYRptPaySlip are three separate codes.
            If r("Operations") = "PAYRpt" Then frmParent.PAYRpt = 1
            If r("Operations") = "PAYRptPaySheet" Then frmParent.PAYRptPaySheet = 1
            If r("Operations") = "PAYRptPaySlip" Then frmParent.PAYRptPaySlip = 1

            'Church
            If r("Operations") = "Church" Then frmParent.Church = 1
            ' The Church block follows the same rule, with ChurchSettings, its entry-definition
            ' codes and two single setting codes.
            If r("Operations") = "ChurchSettings" Then frmParent.ChurchSettings = 1
            If r("Operations") = "ChurchSettingsEntDef" Then frmParent.ChurchSettingsEntDef = 1
            If r("Operations") = "ChurchSettingsEntDefENQ" Then frmParent.ChurchSettingsEntDefENQ = 1
            If r("Operations") = "ChurchSettingsEntDefDAT" Then frmParent.ChurchSettingsEntDefDAT = 1
            If r("Operations") = "ChurchSettingsEntDefMOD" Then frmParent.ChurchSettingsEntDefMOD = 1
            If r("Operations") = "ChurchSettingsParameters" Then frmParent.ChurchSettingsParameters = 1
            ' ChurchSettingsRemittanceSetup is a different code from the ChurchIncomeRemittance
            ' family further down; one does not raise the other.
            If r("Operations") = "ChurchSettingsRemittanceSetup" Then frmParent.ChurchSettingsRemittanceSetup = 1
            If r("Operations") = "ChurchRecords" Then frmParent.ChurchRecords = 1
            ' ChurchRecords holds three four-code sets (MembMgt, Attend, Prog) and one single
            ' code, ChurchRecordsWeekAct.
            If r("Operations") = "ChurchRecordsMembMgt" Then frmParent.ChurchRecordsMembMgt = 1
            If r("Operations") = "ChurchRecordsMembMgtENQ" Then frmParent.ChurchRecordsMembMgtENQ = 1
            If r("Operations") = "ChurchRecordsMembMgtDAT" Then frmParent.ChurchRecordsMembMgtDAT = 1
            If r("Operations") = "ChurchRecordsMembMgtMOD" Then frmParent.ChurchRecordsMembMgtMOD = 1
            If r("Operations") = "ChurchRecordsAttend" Then frmParent.ChurchRecordsAttend = 1
            If r("Operations") = "ChurchRecordsAttendENQ" Then frmParent.ChurchRecordsAttendENQ = 1
            If r("Operations") = "ChurchRecordsAttendDAT" Then frmParent.ChurchRecordsAttendDAT = 1
            If r("Operations") = "ChurchRecordsAttendMOD" Then frmParent.ChurchRecordsAttendMOD = 1
            If r("Operations") = "ChurchRecordsProg" Then frmParent.ChurchRecordsProg = 1
            If r("Operations") = "ChurchRecordsProgENQ" Then frmParent.ChurchRecordsProgENQ = 1
            If r("Operations") = "ChurchRecordsProgDAT" Then frmParent.ChurchRecordsProgDAT = 1
            If r("Operations") = "ChurchRecordsProgMOD" Then frmParent.ChurchRecordsProgMOD = 1
            If r("Operations") = "ChurchRecordsWeekAct" Then frmParent.ChurchRecordsWeekAct = 1
            ' ChurchIncomeOffering and ChurchIncomeTithe each take the bare code plus ENQ, DAT and
            ' MOD.
            If r("Operations") = "ChurchIncome" Then frmParent.ChurchIncome = 1
            If r("Operations") = "ChurchIncomeOffering" Then frmParent.ChurchIncomeOffering = 1
            If r("Operations") = "ChurchIncomeOfferingENQ" Then frmParent.ChurchIncomeOfferingENQ = 1
            If r("Operations") = "ChurchIncomeOfferingDAT" Then frmParent.ChurchIncomeOfferingDAT = 1
            If r("Operations") = "ChurchIncomeOfferingMOD" Then frmParent.ChurchIncomeOfferingMOD = 1
            If r("Operations") = "ChurchIncomeTithe" Then frmParent.ChurchIncomeTithe = 1
            If r("Operations") = "ChurchIncomeTitheENQ" Then frmParent.ChurchIncomeTitheENQ = 1
            If r("Operations") = "ChurchIncomeTitheDAT" Then frmParent.ChurchIncomeTitheDAT = 1
            If r("Operations") = "ChurchIncomeTitheMOD" Then frmParent.ChurchIncomeTitheMOD = 1
            ' ChurchIncomeVows is a group code on its own row. ChurchIncomeVowsMakeVow and
            ' ChurchIncomeVowsFufilVow reach a fourth name level, and each brings four codes of
            ' its own.
            If r("Operations") = "ChurchIncomeVows" Then frmParent.ChurchIncomeVows = 1
            If r("Operations") = "ChurchIncomeVowsMakeVow" Then frmParent.ChurchIncomeVowsMakeVow = 1
            If r("Operations") = "ChurchIncomeVowsMakeVowENQ" Then frmParent.ChurchIncomeVowsMakeVowENQ = 1
            If r("Operations") = "ChurchIncomeVowsMakeVowDAT" Then frmParent.ChurchIncomeVowsMakeVowDAT = 1
            If r("Operations") = "ChurchIncomeVowsMakeVowMOD" Then frmParent.ChurchIncomeVowsMakeVowMOD = 1
            ' The FufilVow codes are matched on their exact text, so stored rows must use this
            ' same text for these fields to be raised.
            If r("Operations") = "ChurchIncomeVowsFufilVow" Then frmParent.ChurchIncomeVowsFufilVow = 1
            If r("Operations") = "ChurchIncomeVowsFufilVowENQ" Then frmParent.ChurchIncomeVowsFufilVowENQ = 1
            If r("Operations") = "ChurchIncomeVowsFufilVowDAT" Then frmParent.ChurchIncomeVowsFufilVowDAT = 1
            If r("Operations") = "ChurchIncomeVowsFufilVowMOD" Then frmParent.ChurchIncomeVowsFufilVowMOD = 1
            ' ChurchIncomeDonations has the usual four codes.
            If r("Operations") = "ChurchIncomeDonations" Then frmParent.ChurchIncomeDonations = 1
            If r("Operations") = "ChurchIncomeDonationsENQ" Then frmParent.ChurchIncomeDonationsENQ = 1
            If r("Operations") = "ChurchIncomeDonationsDAT" Then frmParent.ChurchIncomeDonationsDAT = 1
            If r("Operations") = "ChurchIncomeDonationsMOD" Then frmParent.ChurchIncomeDonationsMOD = 1
            ' ChurchIncomeRemittance uses SAV and DEL variants in place of DAT and MOD. A row
            ' reading ChurchIncomeRemittanceDAT would match no test here and be ignored.
            If r("Operations") = "ChurchIncomeRemittance" Then frmParent.ChurchIncomeRemittance = 1
            If r("Operations") = "ChurchIncomeRemittanceENQ" Then frmParent.ChurchIncomeRemittanceENQ = 1
            If r("Operations") = "ChurchIncomeRemittanceSAV" Then frmParent.ChurchIncomeRemittanceSAV = 1
            If r("Operations") = "ChurchIncomeRemittanceDEL" Then frmParent.ChurchIncomeRemittanceDEL = 1
            ' ChurchUtility and its three codes, Med, SMS and Calc, are single rows.
            If r("Operations") = "ChurchUtility" Then frmParent.ChurchUtility = 1
            If r("Operations") = "ChurchUtilityMed" Then frmParent.ChurchUtilityMed = 1
            If r("Operations") = "ChurchUtilitySMS" Then frmParent.ChurchUtilitySMS = 1
            If r("Operations") = "ChurchUtilityCalc" Then frmParent.ChurchUtilityCalc = 1

            'Point Of Sale
            If r("Operations") = "POS" Then frmParent.POS = 1
            ' The Point Of Sale block opens with POS, POSSt and POSStEntDef in the four-code
            ' shape.
            If r("Operations") = "POSSt" Then frmParent.POSSt = 1
            If r("Operations") = "POSStEntDef" Then frmParent.POSStEntDef = 1
            If r("Operations") = "POSStEntDefENQ" Then frmParent.POSStEntDefENQ = 1
            If r("Operations") = "POSStEntDefDAT" Then frmParent.POSStEntDefDAT = 1
            If r("Operations") = "POSStEntDefMOD" Then frmParent.POSStEntDefMOD = 1
            ' Five setup codes follow, from POSStParam to POSStSMSSettings, each a single row.
            If r("Operations") = "POSStParam" Then frmParent.POSStParam = 1
            If r("Operations") = "POSStPrinterReceiptSet" Then frmParent.POSStPrinterReceiptSet = 1
            If r("Operations") = "POSStDefaultPOS" Then frmParent.POSStDefaultPOS = 1
            If r("Operations") = "POSStDisplayPoleSet" Then frmParent.POSStDisplayPoleSet = 1
            If r("Operations") = "POSStSMSSettings" Then frmParent.POSStSMSSettings = 1
            ' POSTr groups POSTrCustMgt, POSTrCustDebitNote and POSTrCustCreditNote, each with a
            ' bare code plus ENQ, DAT and MOD.
            If r("Operations") = "POSTr" Then frmParent.POSTr = 1
            If r("Operations") = "POSTrCustMgt" Then frmParent.POSTrCustMgt = 1
            If r("Operations") = "POSTrCustMgtENQ" Then frmParent.POSTrCustMgtENQ = 1
            If r("Operations") = "POSTrCustMgtDAT" Then frmParent.POSTrCustMgtDAT = 1
            If r("Operations") = "POSTrCustMgtMOD" Then frmParent.POSTrCustMgtMOD = 1
            If r("Operations") = "POSTrCustDebitNote" Then frmParent.POSTrCustDebitNote = 1
            If r("Operations") = "POSTrCustDebitNoteENQ" Then frmParent.POSTrCustDebitNoteENQ = 1
            If r("Operations") = "POSTrCustDebitNoteDAT" Then frmParent.POSTrCustDebitNoteDAT = 1
            If r("Operations") = "POSTrCustDebitNoteMOD" Then frmParent.POSTrCustDebitNoteMOD = 1
            If r("Operations") = "POSTrCustCreditNote" Then frmParent.POSTrCustCreditNote = 1
            If r("Operations") = "POSTrCustCreditNoteENQ" Then frmParent.POSTrCustCreditNoteENQ = 1
            If r("Operations") = "POSTrCustCreditNoteDAT" Then frmParent.POSTrCustCreditNoteDAT = 1
            If r("Operations") = "POSTrCustCreditNoteMOD" Then frmParent.POSTrCustCreditNoteMOD = 1
            If r("Operations") = "POSTrSales" Then frmParent.POSTrSales = 1
            If r("Operations") = "POSTrSalesENQ" Then frmParent.POSTrSalesENQ = 1
            If r("Operations") = "POSTrSalesDAT" Then frmParent.POSTrSalesDAT = 1
            If r("Operations") = "POSTrSalesMOD" Then frmParent.POSTrSalesMOD = 1
            ' POSTrSalesDiscountMOD has no bare, ENQ or DAT partner. It raises only its own field
            ' and is independent of POSTrSalesMOD.
            If r("Operations") = "POSTrSalesDiscountMOD" Then frmParent.POSTrSalesDiscountMOD = 1
            ' Invoice, Receipt, SalesReturns, ProformaInvoice and SalesOrder repeat the four-code
            ' shape, 20 codes in all.
            If r("Operations") = "POSTrInvoice" Then frmParent.POSTrInvoice = 1
            If r("Operations") = "POSTrInvoiceENQ" Then frmParent.POSTrInvoiceENQ = 1
            If r("Operations") = "POSTrInvoiceDAT" Then frmParent.POSTrInvoiceDAT = 1
            If r("Operations") = "POSTrInvoiceMOD" Then frmParent.POSTrInvoiceMOD = 1
            If r("Operations") = "POSTrReceipt" Then frmParent.POSTrReceipt = 1
            If r("Operations") = "POSTrReceiptENQ" Then frmParent.POSTrReceiptENQ = 1
            If r("Operations") = "POSTrReceiptDAT" Then frmParent.POSTrReceiptDAT = 1
            If r("Operations") = "POSTrReceiptMOD" Then frmParent.POSTrReceiptMOD = 1
            If r("Operations") = "POSTrSalesReturns" Then frmParent.POSTrSalesReturns = 1
            If r("Operations") = "POSTrSalesReturnsENQ" Then frmParent.POSTrSalesReturnsENQ = 1
            If r("Operations") = "POSTrSalesReturnsDAT" Then frmParent.POSTrSalesReturnsDAT = 1
            If r("Operations") = "POSTrSalesReturnsMOD" Then frmParent.POSTrSalesReturnsMOD = 1
            If r("Operations") = "POSTrProformaInvoice" Then frmParent.POSTrProformaInvoice = 1
            If r("Operations") = "POSTrProformaInvoiceENQ" Then frmParent.POSTrProformaInvoiceENQ = 1
            If r("Operations") = "POSTrProformaInvoiceDAT" Then frmParent.POSTrProformaInvoiceDAT = 1
            If r("Operations") = "POSTrProformaInvoiceMOD" Then frmParent.POSTrProformaInvoiceMOD = 1
            If r("Operations") = "POSTrSalesOrder" Then frmParent.POSTrSalesOrder = 1
            If r("Operations") = "POSTrSalesOrderENQ" Then frmParent.POSTrSalesOrderENQ = 1
            If r("Operations") = "POSTrSalesOrderDAT" Then frmParent.POSTrSalesOrderDAT = 1
            If r("Operations") = "POSTrSalesOrderMOD" Then frmParent.POSTrSalesOrderMOD = 1
            ' POSTrCustOpBal and POSTrManPriceList are single codes; this price-list flag is
            ' separate from ARPRecManPriceList.
            If r("Operations") = "POSTrCustOpBal" Then frmParent.POSTrCustOpBal = 1
            If r("Operations") = "POSTrManPriceList" Then frmParent.POSTrManPriceList = 1
            ' POSTrExpensesManager has four codes, while POSTrCustomerLoyalty and POSTrSendSMS
            ' after it are single.
            If r("Operations") = "POSTrExpensesManager" Then frmParent.POSTrExpensesManager = 1
            If r("Operations") = "POSTrExpensesManagerENQ" Then frmParent.POSTrExpensesManagerENQ = 1
            If r("Operations") = "POSTrExpensesManagerDAT" Then frmParent.POSTrExpensesManagerDAT = 1
            If r("Operations") = "POSTrExpensesManagerMOD" Then frmParent.POSTrExpensesManagerMOD = 1
            If r("Operations") = "POSTrCustomerLoyalty" Then frmParent.POSTrCustomerLoyalty = 1
            If r("Operations") = "POSTrSendSMS" Then frmParent.POSTrSendSMS = 1

            ' POSProc, POSProcRepost and POSProcEndYear are granted separately.
            If r("Operations") = "POSProc" Then frmParent.POSProc = 1
            If r("Operations") = "POSProcRepost" Then frmParent.POSProcRepost = 1
            If r("Operations") = "POSProcEndYear" Then frmParent.POSProcEndYear = 1

            ' POSRpt is followed by ten single report codes, from POSRptSalesRpt to
            ' POSRptUndeliveredSales.
            If r("Operations") = "POSRpt" Then frmParent.POSRpt = 1
            If r("Operations") = "POSRptSalesRpt" Then frmParent.POSRptSalesRpt = 1
            If r("Operations") = "POSRptSalesSum" Then frmParent.POSRptSalesSum = 1
            If r("Operations") = "POSRptSalesAnal" Then frmParent.POSRptSalesAnal = 1
            If r("Operations") = "POSRptSalesSumByDates" Then frmParent.POSRptSalesSumByDates = 1
            If r("Operations") = "POSRptInvoiceRpt" Then frmParent.POSRptInvoiceRpt = 1
            If r("Operations") = "POSRptOutstandingInv" Then frmParent.POSRptOutstandingInv = 1
            If r("Operations") = "POSRptDebtorsList" Then frmParent.POSRptDebtorsList = 1
            If r("Operations") = "POSRptListCustomers" Then frmParent.POSRptListCustomers = 1
            If r("Operations") = "POSRptDebtorsPaymentRpt" Then frmParent.POSRptDebtorsPaymentRpt = 1
            If r("Operations") = "POSRptUndeliveredSales" Then frmParent.POSRptUndeliveredSales = 1

            'School
            If r("Operations") = "School" Then frmParent.School = 1
            ' School and SchoolSettings are separate group codes, and neither raises the other.
            If r("Operations") = "SchoolSettings" Then frmParent.SchoolSettings = 1
            If r("Operations") = "SchoolSettingsEntDef" Then frmParent.SchoolSettingsEntDef = 1
            If r("Operations") = "SchoolSettingsEntDefENQ" Then frmParent.SchoolSettingsEntDefENQ = 1
            If r("Operations") = "SchoolSettingsEntDefDAT" Then frmParent.SchoolSettingsEntDefDAT = 1
            If r("Operations") = "SchoolSettingsEntDefMOD" Then frmParent.SchoolSettingsEntDefMOD = 1
            ' Five single setting codes follow, from SchoolSettingsParameters to
            ' SchoolSettingsLinkUID.
            If r("Operations") = "SchoolSettingsParameters" Then frmParent.SchoolSettingsParameters = 1
            If r("Operations") = "SchoolSettingsGradeMgt" Then frmParent.SchoolSettingsGradeMgt = 1
            If r("Operations") = "SchoolSettingsInvRecSet" Then frmParent.SchoolSettingsInvRecSet = 1
            If r("Operations") = "SchoolSettingsTimeTabMgt" Then frmParent.SchoolSettingsTimeTabMgt = 1
            If r("Operations") = "SchoolSettingsLinkUID" Then frmParent.SchoolSettingsLinkUID = 1
            ' SchoolSchool groups SchoolSchoolStudMgt and SchoolSchoolParentMgt, each in the
            ' four-code shape.
            If r("Operations") = "SchoolSchool" Then frmParent.SchoolSchool = 1
            If r("Operations") = "SchoolSchoolStudMgt" Then frmParent.SchoolSchoolStudMgt = 1
            If r("Operations") = "SchoolSchoolStudMgtENQ" Then frmParent.SchoolSchoolStudMgtENQ = 1
            If r("Operations") = "SchoolSchoolStudMgtDAT" Then frmParent.SchoolSchoolStudMgtDAT = 1
            If r("Operations") = "SchoolSchoolStudMgtMOD" Then frmParent.SchoolSchoolStudMgtMOD = 1
            If r("Operations") = "SchoolSchoolParentMgt" Then frmParent.SchoolSchoolParentMgt = 1
            If r("Operations") = "SchoolSchoolParentMgtENQ" Then frmParent.SchoolSchoolParentMgtENQ = 1
            If r("Operations") = "SchoolSchoolParentMgtDAT" Then frmParent.SchoolSchoolParentMgtDAT = 1
            If r("Operations") = "SchoolSchoolParentMgtMOD" Then frmParent.SchoolSchoolParentMgtMOD = 1
            ' SchoolSchoolScores, SchoolSchoolGenResult and SchoolSchoolPromotion are single
            ' codes.
            If r("Operations") = "SchoolSchoolScores" Then frmParent.SchoolSchoolScores = 1
            If r("Operations") = "SchoolSchoolGenResult" Then frmParent.SchoolSchoolGenResult = 1
            If r("Operations") = "SchoolSchoolPromotion" Then frmParent.SchoolSchoolPromotion = 1
            ' SchoolSchoolInvoice and SchoolSchoolReceipt each take the bare code plus ENQ, DAT
            ' and MOD.
            If r("Operations") = "SchoolSchoolInvoice" Then frmParent.SchoolSchoolInvoice = 1
            If r("Operations") = "SchoolSchoolInvoiceENQ" Then frmParent.SchoolSchoolInvoiceENQ = 1
            If r("Operations") = "SchoolSchoolInvoiceDAT" Then frmParent.SchoolSchoolInvoiceDAT = 1
            If r("Operations") = "SchoolSchoolInvoiceMOD" Then frmParent.SchoolSchoolInvoiceMOD = 1
            If r("Operations") = "SchoolSchoolReceipt" Then frmParent.SchoolSchoolReceipt = 1
            If r("Operations") = "SchoolSchoolReceiptENQ" Then frmParent.SchoolSchoolReceiptENQ = 1
            If r("Operations") = "SchoolSchoolReceiptDAT" Then frmParent.SchoolSchoolReceiptDAT = 1
            If r("Operations") = "SchoolSchoolReceiptMOD" Then frmParent.SchoolSchoolReceiptMOD = 1
            ' Three more single codes close SchoolSchool, from SchoolSchoolPrefect to
            ' SchoolSchoolAttend.
            If r("Operations") = "SchoolSchoolPrefect" Then frmParent.SchoolSchoolPrefect = 1
            If r("Operations") = "SchoolSchoolGradStopAdm" Then frmParent.SchoolSchoolGradStopAdm = 1
            If r("Operations") = "SchoolSchoolAttend" Then frmParent.SchoolSchoolAttend = 1

            ' SchoolProc, SchoolProcRepost and SchoolProcEndYear are three separate rows, as are
            ' SchoolRpt and its three codes below.
            If r("Operations") = "SchoolProc" Then frmParent.SchoolProc = 1
            If r("Operations") = "SchoolProcRepost" Then frmParent.SchoolProcRepost = 1
            If r("Operations") = "SchoolProcEndYear" Then frmParent.SchoolProcEndYear = 1

            If r("Operations") = "SchoolRpt" Then frmParent.SchoolRpt = 1
            If r("Operations") = "SchoolRptListStud" Then frmParent.SchoolRptListStud = 1
            If r("Operations") = "SchoolRptDebtors" Then frmParent.SchoolRptDebtors = 1
            If r("Operations") = "SchoolRptPrintPrefects" Then frmParent.SchoolRptPrintPrefects = 1

            'Weigh Bridge
            If r("Operations") = "WeightBridge" Then frmParent.WeightBridge = 1
            ' Every code in this block begins with WeightBridge. WeightBridgeSettings is its own
            ' group code, with entry definitions in four codes, then four single settings up to
            ' WeightBridgeSettingsDefaultPrinter.
            If r("Operations") = "WeightBridgeSettings" Then frmParent.WeightBridgeSettings = 1
            If r("Operations") = "WeightBridgeSettingsEntDef" Then frmParent.WeightBridgeSettingsEntDef = 1
            If r("Operations") = "WeightBridgeSettingsEntDefENQ" Then frmParent.WeightBridgeSettingsEntDefENQ = 1
            If r("Operations") = "WeightBridgeSettingsEntDefDAT" Then frmParent.WeightBridgeSettingsEntDefDAT = 1
            If r("Operations") = "WeightBridgeSettingsEntDefMOD" Then frmParent.WeightBridgeSettingsEntDefMOD = 1
            If r("Operations") = "WeightBridgeSettingsParameters" Then frmParent.WeightBridgeSettingsParameters = 1
            If r("Operations") = "WeightBridgeSettingsWBSettings" Then frmParent.WeightBridgeSettingsWBSettings = 1
            If r("Operations") = "WeightBridgeSettingsAuthorise" Then frmParent.WeightBridgeSettingsAuthorise = 1
            If r("Operations") = "WeightBridgeSettingsDefaultPrinter" Then frmParent.WeightBridgeSettingsDefaultPrinter = 1
            ' WeightBridgeTr and WeightBridgeTrCust are two group codes on separate rows, and
            ' holding one does not raise the other.
            If r("Operations") = "WeightBridgeTr" Then frmParent.WeightBridgeTr = 1
            If r("Operations") = "WeightBridgeTrCust" Then frmParent.WeightBridgeTrCust = 1
            ' WeightBridgeTrCustCustMgt has four codes, WeightBridgeTrCustCustOpBal one, and
            ' WeightBridgeTrCustDirCustDep four more.
            If r("Operations") = "WeightBridgeTrCustCustMgt" Then frmParent.WeightBridgeTrCustCustMgt = 1
            If r("Operations") = "WeightBridgeTrCustCustMgtENQ" Then frmParent.WeightBridgeTrCustCustMgtENQ = 1
            If r("Operations") = "WeightBridgeTrCustCustMgtDAT" Then frmParent.WeightBridgeTrCustCustMgtDAT = 1
            If r("Operations") = "WeightBridgeTrCustCustMgtMOD" Then frmParent.WeightBridgeTrCustCustMgtMOD = 1
            If r("Operations") = "WeightBridgeTrCustCustOpBal" Then frmParent.WeightBridgeTrCustCustOpBal = 1
            If r("Operations") = "WeightBridgeTrCustDirCustDep" Then frmParent.WeightBridgeTrCustDirCustDep = 1
            If r("Operations") = "WeightBridgeTrCustDirCustDepENQ" Then frmParent.WeightBridgeTrCustDirCustDepENQ = 1
            If r("Operations") = "WeightBridgeTrCustDirCustDepDAT" Then frmParent.WeightBridgeTrCustDirCustDepDAT = 1
            If r("Operations") = "WeightBridgeTrCustDirCustDepMOD" Then frmParent.WeightBridgeTrCustDirCustDepMOD = 1
            ' WeightBridgeTrCustCusDiscountMgt is a single code, while
            ' WeightBridgeTrCustCusAllocMgt below it has the four-code shape.
            If r("Operations") = "WeightBridgeTrCustCusDiscountMgt" Then frmParent.WeightBridgeTrCustCusDiscountMgt = 1
            If r("Operations") = "WeightBridgeTrCustCusAllocMgt" Then frmParent.WeightBridgeTrCustCusAllocMgt = 1
            If r("Operations") = "WeightBridgeTrCustCusAllocMgtENQ" Then frmParent.WeightBridgeTrCustCusAllocMgtENQ = 1
            If r("Operations") = "WeightBridgeTrCustCusAllocMgtDAT" Then frmParent.WeightBridgeTrCustCusAllocMgtDAT = 1
            If r("Operations") = "WeightBridgeTrCustCusAllocMgtMOD" Then frmParent.WeightBridgeTrCustCusAllocMgtMOD = 1
            ' WeightBridgeTrGenWeightBill uses the four-code shape, and WeightBridgeTrManPriceList
            ' after it is a single code separate from the price-list codes of the other areas.
            If r("Operations") = "WeightBridgeTrGenWeightBill" Then frmParent.WeightBridgeTrGenWeightBill = 1
            If r("Operations") = "WeightBridgeTrGenWeightBillENQ" Then frmParent.WeightBridgeTrGenWeightBillENQ = 1
            If r("Operations") = "WeightBridgeTrGenWeightBillDAT" Then frmParent.WeightBridgeTrGenWeightBillDAT = 1
            If r("Operations") = "WeightBridgeTrGenWeightBillMOD" Then frmParent.WeightBridgeTrGenWeightBillMOD = 1
            If r("Operations") = "WeightBridgeTrManPriceList" Then frmParent.WeightBridgeTrManPriceList = 1

            ' WeightBridgeProc and WeightBridgeProcEndYear are separate rows.
            If r("Operations") = "WeightBridgeProc" Then frmParent.WeightBridgeProc = 1
            If r("Operations") = "WeightBridgeProcEndYear" Then frmParent.WeightBridgeProcEndYear = 1

            ' WeightBridgeRpt and its three codes end the list. A row whose code is not found
            ' among the tests above leaves frmParent unchanged, and the loop moves on to the next
            ' row.
            If r("Operations") = "WeightBridgeRpt" Then frmParent.WeightBridgeRpt = 1
            If r("Operations") = "WeightBridgeRptSalesRpt" Then frmParent.WeightBridgeRptSalesRpt = 1
            If r("Operations") = "WeightBridgeRptSalesSum" Then frmParent.WeightBridgeRptSalesSum = 1
            If r("Operations") = "WeightBridgeRptSalesAnal" Then frmParent.WeightBridgeRptSalesAnal = 1

        Next
    End Sub
End Class
