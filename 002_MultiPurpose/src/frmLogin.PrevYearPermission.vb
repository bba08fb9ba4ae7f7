' Lets the login form set up session values on the shared parent form frmParent. Picking a company
' in cmbCompany copies its name, code and address into frmParent's Coy fields. Pressing Enter in
' either the ID or the password box starts ProcessLogin. PrevYearPermission clears a fixed set of
' per-module Boolean permission flags on frmParent. InitialisePaymentModeDataset rebuilds
' frmParent.PaymentModeDatatable with a blank row and two payment modes.
Partial Public Class frmLogin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets a fixed list of permission flags on frmParent to False, grouped by module prefix. It
    ''' never sets a flag to True. Any of these flags granted before the call are withdrawn, and any
    ''' frmParent flag not named here keeps its current value. Flags ending in DAT and MOD come in
    ''' pairs for the same screen, and each pair is cleared together, so no screen keeps one half of
    ''' a pair. A flag added to frmParent is only cleared if a line for it is added to the matching
    ''' group.
    ''' </summary>
    Sub PrevYearPermission()
        ' SA group: entity definitions, users and the three authorisation flags.
        frmParent.SAFlEntDefDAT = False
        frmParent.SAFlEntDefMOD = False
        frmParent.SAFlUsersDAT = False
        frmParent.SAFlUsersMOD = False
        frmParent.SAFlAuthorisation = False
        frmParent.SAFlAuthorisationSetup = False
        frmParent.SAFlAuthorisationTrans = False
        ' GL group: setup, account management, vouchers, bank and cash handling, and the
        ' processing flags, including the end-of-year wizard.
        frmParent.GLStEntDefDAT = False
        frmParent.GLStEntDefMOD = False
        frmParent.GLStGLParam = False
        frmParent.GLStPrdDef = False
        frmParent.GLStConfFinState = False
        frmParent.GLTrAcctMgtManGlAcctsDAT = False
        frmParent.GLTrAcctMgtManGlAcctsMOD = False
        frmParent.GLTrAcctMgtEntOpenBal = False
        frmParent.GLTrPvDAT = False
        frmParent.GLTrPvMOD = False
        frmParent.GLTrRecDAT = False
        frmParent.GLTrRecMOD = False
        frmParent.GLTrJvDAT = False
        frmParent.GLTrJvMOD = False
        frmParent.GLTrClDAT = False
        frmParent.GLTrClMOD = False
        frmParent.GLTrRenDAT = False
        frmParent.GLTrRenMOD = False
        frmParent.GLTrCOSTDAT = False
        frmParent.GLTrCOSTMOD = False
        frmParent.GLBnBanlMgtDAT = False
        frmParent.GLBnBanlMgtMOD = False
        frmParent.GLBnCashMgtDAT = False
        frmParent.GLBnCashMgtMOD = False
        frmParent.GLBnOvd = False
        frmParent.GLBnCotVatInt = False
        frmParent.GLBnBankRec = False
        frmParent.GLProc = False
        frmParent.GLProcGenAccts = False
        frmParent.GLProcEndOfYearWizard = False

        ' ARP group: the receivables customer and transaction flags first, then the payables
        ' vendor, payment, supplier invoice and purchase order flags.
        frmParent.ARPStEntDefDAT = False
        frmParent.ARPStEntDefMOD = False
        frmParent.ARPStParam = False
        frmParent.ARPRec = False
        frmParent.ARPRecCustMgtDAT = False
        frmParent.ARPRecCustMgtMOD = False
        frmParent.ARPRecCustOpBal = False
        frmParent.ARPRecTrInvoicesDAT = False
        frmParent.ARPRecTrInvoicesMOD = False
        frmParent.ARPRecTrReceiptsDAT = False
        frmParent.ARPRecTrReceiptsMOD = False
        frmParent.ARPRecTrSalesDAT = False
        frmParent.ARPRecTrSalesMOD = False
        frmParent.ARPRecTrDebNoteDAT = False
        frmParent.ARPRecTrDebNoteMOD = False
        frmParent.ARPRecTrCrNoteDAT = False
        frmParent.ARPRecTrCrNoteMOD = False
        frmParent.ARPRecTrProfInvDAT = False
        frmParent.ARPRecTrProfInvMOD = False
        frmParent.ARPRecTrMobMoneyDAT = False
        frmParent.ARPRecTrMobMoneyMOD = False
        frmParent.ARPRecTrDirCustDepDAT = False
        frmParent.ARPRecTrDirCustDepMOD = False
        frmParent.ARPRecManPriceList = False
        frmParent.ARPRecTrMobMoneySetCharges = False
        frmParent.ARPPayVendorsMgtDAT = False
        frmParent.ARPPayVendorsMgtMOD = False
        frmParent.ARPPayVendorsOpBal = False
        frmParent.ARPPayTrPaymentsDAT = False
        frmParent.ARPPayTrPaymentsMOD = False
        frmParent.ARPPayTrSuppInvoicesDAT = False
        frmParent.ARPPayTrSuppInvoicesMOD = False
        frmParent.ARPPayTrPurchOrderDAT = False
        frmParent.ARPPayTrPurchOrderMOD = False

        ' INV group. INVStEnableBrand sits between the stock item DAT and MOD flags, but it is
        ' cleared the same way as the rest.
        frmParent.INVStEntDefDAT = False
        frmParent.INVStEntDefMOD = False
        frmParent.INVStocksItMgtDAT = False
        frmParent.INVStEnableBrand = False
        frmParent.INVStocksItMgtMOD = False
        frmParent.INVStockTakeDAT = False
        frmParent.INVStockTakeMOD = False
        frmParent.INVStockBarcodeInput = False
        frmParent.INVTrGRNDAT = False
        frmParent.INVTrGRNMOD = False
        frmParent.INVTrSkIssuesDAT = False
        frmParent.INVTrSkIssuesMOD = False
        frmParent.INVTrStkTrfDAT = False
        frmParent.INVTrStkTrfMOD = False
        frmParent.INVTrDelNoteDAT = False
        frmParent.INVTrDelNoteMOD = False
        frmParent.INVProc = False
        frmParent.INVProcEndYr = False

        ' FA group: class and asset management, components, disposal, revaluation and the
        ' processing and repost flags.
        frmParent.FAStFAClassMgtDAT = False
        frmParent.FAStFAClassMgtMOD = False
        frmParent.FAStParam = False
        frmParent.FAFixedAssetAssetMgtDAT = False
        frmParent.FAFixedAssetAssetMgtMOD = False
        frmParent.FAFixedAssetAssetComponentDAT = False
        frmParent.FAFixedAssetAssetComponentMOD = False
        frmParent.FATrAssetDisposalDAT = False
        frmParent.FATrAssetDisposalMOD = False
        frmParent.FATrAssetRevaluationDAT = False
        frmParent.FATrAssetRevaluationMOD = False
        frmParent.FAProc = False
        frmParent.FAProcRepost = False

        ' PAY group: pay items, staff, monthly pay and deductions, and the three processing flags.
        frmParent.PAYStEntDefDAT = False
        frmParent.PAYStEntDefMOD = False
        frmParent.PAYPayrollPayItemDAT = False
        frmParent.PAYPayrollPayItemMOD = False
        frmParent.PAYPayrollSpriviRix = False
        frmParent.PAYPayrollStaffMgtDAT = False
        frmParent.PAYPayrollStaffMgtMOD = False
        frmParent.PAYPayrollMonthPayDeduct = False
        frmParent.PAYProcProcessMonthSal = False
        frmParent.PAYProcRepostGL = False
        frmParent.PAYProcEndOfYear = False

        ' Church group: settings, member, attendance and programme records, the income types,
        ' remittance saving and deletion, and the utility flags.
        frmParent.ChurchSettingsEntDefDAT = False
        frmParent.ChurchSettingsEntDefMOD = False
        frmParent.ChurchSettingsParameters = False
        frmParent.ChurchSettingsRemittanceSetup = False
        frmParent.ChurchRecordsMembMgtDAT = False
        frmParent.ChurchRecordsMembMgtMOD = False
        frmParent.ChurchRecordsAttendDAT = False
        frmParent.ChurchRecordsAttendMOD = False
        frmParent.ChurchRecordsProgDAT = False
        frmParent.ChurchRecordsProgMOD = False
        frmParent.ChurchIncomeOfferingDAT = False
        frmParent.ChurchIncomeOfferingMOD = False
        frmParent.ChurchIncomeTitheDAT = False
        frmParent.ChurchIncomeTitheMOD = False
        frmParent.ChurchIncomeVowsMakeVowDAT = False
        frmParent.ChurchIncomeVowsMakeVowMOD = False
        frmParent.ChurchIncomeVowsFufilVowDAT = False
        frmParent.ChurchIncomeVowsFufilVowMOD = False
        frmParent.ChurchIncomeDonationsDAT = False
        frmParent.ChurchIncomeDonationsMOD = False
        frmParent.ChurchIncomeRemittanceSAV = False
        frmParent.ChurchIncomeRemittanceDEL = False
        frmParent.ChurchUtilityMed = False
        frmParent.ChurchUtilitySMS = False

        ' POS group. The sales discount flag has only a MOD form, with no DAT partner.
        frmParent.POSStEntDefDAT = False
        frmParent.POSStEntDefMOD = False
        frmParent.POSStParam = False
        frmParent.POSStPrinterReceiptSet = False
        frmParent.POSTrCustMgtDAT = False
        frmParent.POSTrCustMgtMOD = False
        frmParent.POSTrCustDebitNoteDAT = False
        frmParent.POSTrCustDebitNoteMOD = False
        frmParent.POSTrCustCreditNoteDAT = False
        frmParent.POSTrCustCreditNoteMOD = False
        frmParent.POSTrSalesDAT = False
        frmParent.POSTrSalesMOD = False
        frmParent.POSTrSalesDiscountMOD = False
        frmParent.POSTrInvoiceDAT = False
        frmParent.POSTrInvoiceMOD = False
        frmParent.POSTrReceiptDAT = False
        frmParent.POSTrReceiptMOD = False
        frmParent.POSTrSalesReturnsDAT = False
        frmParent.POSTrSalesReturnsMOD = False
        frmParent.POSTrProformaInvoiceDAT = False
        frmParent.POSTrProformaInvoiceMOD = False
        frmParent.POSTrSalesOrderDAT = False
        frmParent.POSTrSalesOrderMOD = False
        frmParent.POSTrCustOpBal = False
        frmParent.POSTrExpensesManagerDAT = False
        frmParent.POSTrExpensesManagerMOD = False

        ' The POS customer loyalty and processing flags, including end of year, are cleared after
        ' the transaction flags.
        frmParent.POSTrCustomerLoyalty = False
        frmParent.POSProc = False
        frmParent.POSProcRepost = False
        frmParent.POSProcEndYear = False

        'School module
        frmParent.SchoolSettingsEntDefDAT = False
        frmParent.SchoolSettingsEntDefMOD = False
        frmParent.SchoolSettingsParameters = False
        frmParent.SchoolSettingsGradeMgt = False
        frmParent.SchoolSettingsInvRecSet = False
        frmParent.SchoolSettingsTimeTabMgt = False
        frmParent.SchoolSchoolStudMgtDAT = False
        frmParent.SchoolSchoolStudMgtMOD = False
        frmParent.SchoolSchoolParentMgtDAT = False
        frmParent.SchoolSchoolParentMgtMOD = False
        frmParent.SchoolSchoolScores = False
        frmParent.SchoolSchoolPromotion = False
        frmParent.SchoolSchoolInvoiceDAT = False
        frmParent.SchoolSchoolInvoiceMOD = False
        frmParent.SchoolSchoolReceiptDAT = False
        frmParent.SchoolSchoolReceiptMOD = False
        frmParent.SchoolSchoolPrefect = False
        frmParent.SchoolSchoolGradStopAdm = False
        frmParent.SchoolSchoolAttend = False
        frmParent.SchoolProc = False
        frmParent.SchoolProcRepost = False
        frmParent.SchoolProcEndYear = False


        'WeightBridge
        frmParent.WeightBridgeSettingsEntDefDAT = False
        frmParent.WeightBridgeSettingsEntDefMOD = False
        frmParent.WeightBridgeSettingsParameters = False
        frmParent.WeightBridgeSettingsWBSettings = False
        frmParent.WeightBridgeSettingsAuthorise = False
        frmParent.WeightBridgeSettingsDefaultPrinter = False
        frmParent.WeightBridgeTrCustCustMgtDAT = False
        frmParent.WeightBridgeTrCustCustMgtMOD = False
        frmParent.WeightBridgeTrCustCustOpBal = False
        frmParent.WeightBridgeTrCustDirCustDepDAT = False
        frmParent.WeightBridgeTrCustDirCustDepMOD = False
        frmParent.WeightBridgeTrCustCusAllocMgtDAT = False
        frmParent.WeightBridgeTrCustCusAllocMgtMOD = False
        frmParent.WeightBridgeTrGenWeightBillDAT = False
        frmParent.WeightBridgeTrGenWeightBillMOD = False
        frmParent.WeightBridgeTrManPriceList = False
        frmParent.WeightBridgeProc = False
        frmParent.WeightBridgeProcEndYear = False
    End Sub

    Private Sub cmbCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCompany.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Runs on SelectionChangeCommitted instead of SelectedIndexChanged. WinForms raises this event
    ''' only when the user commits a choice, so setting the selection from code does not update the
    ''' company fields on frmParent.
    ''' </summary>
    Private Sub cmbCompany_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCompany.SelectionChangeCommitted
        'Change Patner Detail To Current Selected Patner
        Dim ComAndAdd() As String
        ' Each combo item must be a KeyValuePair(Of String, String), or CType throws an
        ' InvalidCastException. The key holds the code and the address, and the value holds the
        ' display name.
        Dim str As String = CType(cmbCompany.SelectedItem, KeyValuePair(Of String, String)).Key
        Dim text As String = CType(cmbCompany.SelectedItem, KeyValuePair(Of String, String)).Value
        ' Splits the key at every "=" character. Only pieces 0 and 1 are read, so the key must
        ' hold at least one "=". For example, key "A1 = X Y" gives code "A1" and address "X Y"
        ' after trimming. With "A1=X=Z", the address becomes "X" and "Z" is dropped.
        ComAndAdd = str.Split(New Char() {"="c})
        ' The company name comes from the item's value unchanged, while the code and address are
        ' trimmed of surrounding spaces.
        frmParent.CoyName = text
        frmParent.CoyCode = Trim(ComAndAdd(0).ToString)
        frmParent.CoyAddress = Trim(ComAndAdd(1).ToString)
    End Sub

    Private Sub txtPassword_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyUp
        ' Checks for Enter on KeyUp, so the login starts when the key is released. Each release of
        ' Enter calls ProcessLogin again.
        If e.KeyCode = Keys.Enter Then
            ProcessLogin()
        End If
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged


    End Sub

    Private Sub txtID_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtID.KeyUp
        ' Enter in the ID box also submits the login, so the user can log in from either field
        ' without moving to the password box.
        If e.KeyCode = Keys.Enter Then
            ProcessLogin()
        End If
    End Sub
    ''' <summary>
    ''' Replaces frmParent.PaymentModeDatatable with a new table every time it runs. Calling it
    ''' twice leaves three rows, not six, and any earlier table reference held elsewhere no longer
    ''' matches frmParent's.
    ''' </summary>
    Private Sub InitialisePaymentModeDataset()
        ' The table gets two string columns, and PaymentCode and PaymentDesc carry the same text
        ' in every row.
        frmParent.PaymentModeDatatable = New DataTable()

        'Create 2 Columns for Table
        Dim column1 As New DataColumn("PaymentCode", GetType(System.String))
        Dim column2 As New DataColumn("PaymentDesc", GetType(System.String))

        frmParent.PaymentModeDatatable.Columns.Add(column1)
        frmParent.PaymentModeDatatable.Columns.Add(column2)

        'Adding blank row
        Dim row As DataRow = frmParent.PaymentModeDatatable.Rows.Add()
        row("PaymentCode") = ""
        row("PaymentDesc") = ""

        'PaymentMode Row
        row = frmParent.PaymentModeDatatable.Rows.Add()
        row("PaymentCode") = "Bank"
        row("PaymentDesc") = "Bank"

        'PaymentMode Row
        row = frmParent.PaymentModeDatatable.Rows.Add()
        row("PaymentCode") = "Cash"
        row("PaymentDesc") = "Cash"
    End Sub

    Private Sub txtID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtID.TextChanged

    End Sub

End Class
