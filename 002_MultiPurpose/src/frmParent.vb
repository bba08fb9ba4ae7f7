Imports MultiPurpose.GlobalModule
Imports System.Drawing.Color
Imports System.Windows.Forms.Form
Imports System.Data.OleDb
Imports System.Threading
Imports System.Windows
Imports System.Xml.XPath
Imports MultiPurpose.CrystalReportModule
Imports MultiPurpose.ArrayModule
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmParent
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields let handlers be wired with Handles clauses. Assigning a new control to one
    ''' of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents lbluser As System.Windows.Forms.Label
    Friend WithEvents lblyear As System.Windows.Forms.Label
    Friend WithEvents lblSysDate As System.Windows.Forms.Label
    Friend WithEvents PicSaveIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PicDeleteIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PicPrintIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PicNewIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PicCloseIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PicSearchIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PicProcessIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PicLKIcon As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblIndustry As System.Windows.Forms.Label
    Friend WithEvents lblModule As System.Windows.Forms.Label
    Friend WithEvents PicAdmin As System.Windows.Forms.PictureBox
    Friend WithEvents PicGL As System.Windows.Forms.PictureBox
    Friend WithEvents PicInventory As System.Windows.Forms.PictureBox
    Friend WithEvents PicActRecPay As System.Windows.Forms.PictureBox
    Friend WithEvents PicPayroll As System.Windows.Forms.PictureBox
    Friend WithEvents PicFA As System.Windows.Forms.PictureBox
    Friend WithEvents PicPOS As System.Windows.Forms.PictureBox
    Friend WithEvents PicChurch As System.Windows.Forms.PictureBox
    Friend WithEvents PicSchool As System.Windows.Forms.PictureBox
    Friend WithEvents PanTop As System.Windows.Forms.Panel
    Friend WithEvents PanButtons As System.Windows.Forms.Panel
    Friend WithEvents PicPassword As System.Windows.Forms.PictureBox
    Friend WithEvents PicLogout As System.Windows.Forms.PictureBox
    Friend WithEvents PicThemes As System.Windows.Forms.PictureBox
    Friend WithEvents PicExit As System.Windows.Forms.PictureBox
    Friend WithEvents PicDate As System.Windows.Forms.PictureBox
    Friend WithEvents lbluser2 As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents PicYear As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PicNoImage As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread. A slow Tick handler therefore stalls the
    ''' whole window.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so it must not touch this form's controls. When
    ''' RunWorkerAsync is called from the UI thread, ProgressChanged and RunWorkerCompleted are
    ''' raised back on that UI thread.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' The tray icon stays visible until Visible is set to False or the icon is disposed. If
    ''' neither happens on exit, a stale icon can remain.
    ''' </summary>
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents PicWeightBridge As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Each name takes the type written right after it. So data is an OleDbConnection but data2 is
    ''' Object, and calls on data2 are late bound.
    ''' </summary>
    Dim data As OleDbConnection, data2 As Object, strquery As String
    ''' <summary>
    ''' AccessTabledata2 is Object, unlike AccessTabledata, so only AccessTabledata gets
    ''' compile-time checks on OleDbCommand members.
    ''' </summary>
    Dim AccessTabledata As OleDbCommand, AccessTabledata2 As Object
    Dim databasedisplay As OleDbDataReader
    ''' <summary>
    ''' PeriodDs and CurrencyDs are Nothing until filled. Check them before use.
    ''' </summary>
    Public PeriodDs As DataSet
    Public CurrencyDs As DataSet

    ''' <summary>
    ''' None of these names has an As clause, so each is an Object that starts as Nothing. Code that
    ''' reads one before it is loaded gets Nothing, not False or zero. A declaration without a type
    ''' only compiles with Option Strict Off, so this file depends on that setting.
    ''' </summary>
    Public SAFl
    Public SAFlEntDef
    Public SAFlEntDefENQ
    Public SAFlEntDefDAT
    Public SAFlEntDefMOD
    Public SAFlUsers
    Public SAFlUsersENQ
    Public SAFlUsersDAT
    Public SAFlUsersMOD
    Public SAFlUsersList
    Public SAFlBaseCur
    Public SAFlAuditing
    Public SAFlAuthorisation, SAFlAuthorisationSetup
    Public SAFlAuthorisationTrans
    Public SAFlBackupRestore, SAFlBackupRestoreBackup, SAFlBackupRestoreRestore
    Public SAFlCoyDetails, SAFlUt, SAFlMangDatasource
    Public GLSt
    Public GLStEntDef
    Public GLStEntDefENQ
    Public GLStEntDefDAT
    Public GLStEntDefMOD
    Public GLStGLParam
    Public GLStPrdDef
    Public GLStConfFinState
    Public GLTr
    Public GLTrAcctMgt
    Public GLTrAcctMgtManGlAccts
    Public GLTrAcctMgtManGlAcctsENQ
    Public GLTrAcctMgtManGlAcctsDAT
    Public GLTrAcctMgtManGlAcctsMOD
    Public GLTrAcctMgtEntOpenBal
    Public GLTrPv
    Public GLTrPvENQ
    Public GLTrPvDAT
    Public GLTrPvMOD
    Public GLTrRec
    Public GLTrRecENQ
    Public GLTrRecDAT
    Public GLTrRecMOD
    Public GLTrJv
    Public GLTrJvENQ
    Public GLTrJvDAT
    Public GLTrJvMOD
    Public GLTrCl
    Public GLTrClENQ
    Public GLTrClDAT
    Public GLTrClMOD
    Public GLTrRen
    Public GLTrRenENQ
    Public GLTrRenDAT
    Public GLTrRenMOD
    Public GLTrCOST
    Public GLTrCOSTENQ
    Public GLTrCOSTDAT
    Public GLTrCOSTMOD
    Public GLBn
    Public GLBnBanlMgt
    Public GLBnBanlMgtENQ
    Public GLBnBanlMgtDAT
    Public GLBnBanlMgtMOD
    Public GLBnCashMgt
    Public GLBnCashMgtENQ
    Public GLBnCashMgtDAT
    Public GLBnCashMgtMOD
    Public GLBnOvd
    Public GLBnCotVatInt
    Public GLBnBankRec
    Public GLProc
    Public GLProcGenAccts
    Public GLProcEndOfYearWizard
    Public GLRpt
    Public GLRptAccts
    Public GLRptAcctsChart
    Public GLRptAcctsListAcctBal
    Public GLRptAcctsListOpenBal
    Public GLRptAcctsGLReports
    Public GLRptAcctsJournalEnt
    Public GLRptFinSt
    Public GLRptFinStTB
    Public GLRptFinStPL
    Public GLRptFinStBS
    Public GLRptFinStCashFlow
    Public GLRptFinStFiveYr
    Public GLRptFinStValAdded
    Public GLRptBn
    Public GLRptBnListBnTrans
    Public GLRptBnListBnBal
    Public ARPSt
    Public ARPStEntDef
    Public ARPStEntDefENQ
    Public ARPStEntDefDAT
    Public ARPStEntDefMOD
    Public ARPStParam
    Public ARPRec
    Public ARPRecCustMgt
    Public ARPRecCustMgtENQ
    Public ARPRecCustMgtDAT
    Public ARPRecCustMgtMOD
    Public ARPRecCustOpBal
    Public ARPRecTr
    Public ARPRecTrInvoices
    Public ARPRecTrInvoicesENQ
    Public ARPRecTrInvoicesDAT
    Public ARPRecTrInvoicesMOD
    Public ARPRecTrReceipts
    Public ARPRecTrReceiptsENQ
    Public ARPRecTrReceiptsDAT
    Public ARPRecTrReceiptsMOD
    Public ARPRecTrSales
    Public ARPRecTrSalesENQ
    Public ARPRecTrSalesDAT
    Public ARPRecTrSalesMOD
    Public ARPRecTrDebNote
    Public ARPRecTrDebNoteENQ
    Public ARPRecTrDebNoteDAT
    Public ARPRecTrDebNoteMOD
    Public ARPRecTrCrNote
    Public ARPRecTrCrNoteENQ
    Public ARPRecTrCrNoteDAT
    Public ARPRecTrCrNoteMOD
    Public ARPRecTrProfInv
    Public ARPRecTrProfInvENQ
    Public ARPRecTrProfInvDAT
    Public ARPRecTrProfInvMOD
    Public ARPRecTrMobMoney
    Public ARPRecTrMobMoneyENQ
    Public ARPRecTrMobMoneyDAT
    Public ARPRecTrMobMoneyMOD
    Public ARPRecTrMobMoneySetCharges
    Public ARPRecTrDirCustDep
    Public ARPRecTrDirCustDepENQ
    Public ARPRecTrDirCustDepDAT
    Public ARPRecTrDirCustDepMOD
    Public ARPRecManPriceList
    Public ARPRecRpt
    Public ARPRecRptSalesRpt
    Public ARPRecRptMobMoneyRpt
    Public ARPRecRptCustTrans
    Public ARPRecRepostCustTrans
    Public ARPPay
    Public ARPPayVendorsMgt
    Public ARPPayVendorsMgtENQ
    Public ARPPayVendorsMgtDAT
    Public ARPPayVendorsMgtMOD
    Public ARPPayVendorsOpBal
    Public ARPPayTr
    Public ARPPayTrPayments
    Public ARPPayTrPaymentsENQ
    Public ARPPayTrPaymentsDAT
    Public ARPPayTrPaymentsMOD
    Public ARPPayTrSuppInvoices
    Public ARPPayTrSuppInvoicesENQ
    Public ARPPayTrSuppInvoicesDAT
    Public ARPPayTrSuppInvoicesMOD
    Public ARPPayTrPurchOrder
    Public ARPPayTrPurchOrderENQ
    Public ARPPayTrPurchOrderDAT
    Public ARPPayTrPurchOrderMOD
    Public ARPPayRpt
    Public ARPPayRptVendorsTrans
    Public INVSt
    Public INVStEntDef
    Public INVStEntDefENQ
    Public INVStEntDefDAT
    Public INVStEntDefMOD
    Public INVStParam
    Public INVStEnableBrand
    Public INVStocks
    Public INVStocksItMgt
    Public INVStocksItMgtENQ
    Public INVStocksItMgtDAT
    Public INVStocksItMgtMOD
    Public INVPrintBarcodeTags
    Public INVStockTake
    Public INVStockTakeENQ
    Public INVStockTakeDAT
    Public INVStockTakeMOD
    Public INVStockOpBal
    Public INVStockBarcodeInput
    Public INVTr
    Public INVTrGRN
    Public INVTrGRNENQ
    Public INVTrGRNDAT
    Public INVTrGRNMOD
    Public INVTrSkIssues
    Public INVTrSkIssuesENQ
    Public INVTrSkIssuesDAT
    Public INVTrSkIssuesMOD
    Public INVTrStkTrf
    Public INVTrStkTrfENQ
    Public INVTrStkTrfDAT
    Public INVTrStkTrfMOD
    Public INVTrDelNote
    Public INVTrDelNoteENQ
    Public INVTrDelNoteDAT
    Public INVTrDelNoteMOD
    Public INVProc
    Public INVProcEndYr
    Public INVRpt
    Public INVRptAboveMax
    Public INVRptBelowReord
    Public INVRptBelowReserv
    Public INVRptAboveDanger
    Public INVRptStkVal
    Public INVRptStkBalances
    Public INVRptStkStatement
    Public FASt
    Public FAStFAClassMgt
    Public FAStFAClassMgtENQ
    Public FAStFAClassMgtDAT
    Public FAStFAClassMgtMOD
    Public FAStParam
    Public FAFixedAsset
    Public FAFixedAssetAssetMgt
    Public FAFixedAssetAssetMgtENQ
    Public FAFixedAssetAssetMgtDAT
    Public FAFixedAssetAssetMgtMOD
    Public FAFixedAssetAssetComponent
    Public FAFixedAssetAssetComponentENQ
    Public FAFixedAssetAssetComponentDAT
    Public FAFixedAssetAssetComponentMOD
    Public FATr
    Public FATrAssetDisposal
    Public FATrAssetDisposalENQ
    Public FATrAssetDisposalDAT
    Public FATrAssetDisposalMOD
    Public FATrAssetRevaluation
    Public FATrAssetRevaluationENQ
    Public FATrAssetRevaluationDAT
    Public FATrAssetRevaluationMOD
    Public FAProc
    Public FAProcRepost
    Public FARpt
    Public FARptDepSchedule
    Public FARptFASumList
    Public PAYSt
    Public PAYStEntDef
    Public PAYStEntDefENQ
    Public PAYStEntDefDAT
    Public PAYStEntDefMOD
    Public PAYStParam
    Public PAYPayroll
    Public PAYPayrollPayItem
    Public PAYPayrollPayItemENQ
    Public PAYPayrollPayItemDAT
    Public PAYPayrollPayItemMOD
    Public PAYPayrollSpriviRix
    Public PAYPayrollStaffMgt
    Public PAYPayrollStaffMgtENQ
    Public PAYPayrollStaffMgtDAT
    Public PAYPayrollStaffMgtMOD
    Public PAYPayrollMonthPayDeduct
    Public PAYProc
    Public PAYProcProcessMonthSal
    Public PAYProcRepostGL
    Public PAYProcEndOfYear
    Public PAYHR
    Public PAYRpt
    Public PAYRptPaySheet
    Public PAYRptPaySlip
    Public POSSt
    Public POSStEntDef
    Public POSStEntDefENQ
    Public POSStEntDefDAT
    Public POSStEntDefMOD
    Public POSStParam
    Public POSStPrinterReceiptSet
    Public POSStDefaultPOS
    Public POSStDisplayPoleSet
    Public POSStSMSSettings
    Public POSTr
    Public POSTrCustMgt
    Public POSTrCustMgtENQ
    Public POSTrCustMgtDAT
    Public POSTrCustMgtMOD
    Public POSTrCustDebitNote
    Public POSTrCustDebitNoteENQ
    Public POSTrCustDebitNoteDAT
    Public POSTrCustDebitNoteMOD
    Public POSTrCustCreditNote
    Public POSTrCustCreditNoteENQ
    Public POSTrCustCreditNoteDAT
    Public POSTrCustCreditNoteMOD
    Public POSTrSales
    Public POSTrSalesENQ
    Public POSTrSalesDAT
    Public POSTrSalesMOD
    Public POSTrSalesDiscountMOD
    Public POSTrInvoice
    Public POSTrInvoiceENQ
    Public POSTrInvoiceDAT
    Public POSTrInvoiceMOD
    Public POSTrReceipt
    Public POSTrReceiptENQ
    Public POSTrReceiptDAT
    Public POSTrReceiptMOD
    Public POSTrSalesReturns
    Public POSTrSalesReturnsENQ
    Public POSTrSalesReturnsDAT
    Public POSTrSalesReturnsMOD
    Public POSTrProformaInvoice
    Public POSTrProformaInvoiceENQ
    Public POSTrProformaInvoiceDAT
    Public POSTrProformaInvoiceMOD
    Public POSTrSalesOrder
    Public POSTrSalesOrderENQ
    Public POSTrSalesOrderDAT
    Public POSTrSalesOrderMOD
    Public POSTrCustOpBal
    Public POSTrManPriceList
    Public POSTrExpensesManager
    Public POSTrExpensesManagerENQ
    Public POSTrExpensesManagerDAT
    Public POSTrExpensesManagerMOD
    Public POSTrCustomerLoyalty
    Public POSTrSendSMS
    Public POSProc
    Public POSProcRepost
    Public POSProcEndYear
    Public POSRpt
    Public POSRptSalesRpt
    Public POSRptSalesSum
    Public POSRptSalesAnal
    Public POSRptSalesSumByDates
    Public POSRptInvoiceRpt
    Public POSRptOutstandingInv
    Public POSRptDebtorsList
    Public POSRptListCustomers
    Public POSRptDebtorsPaymentRpt
    Public POSRptUndeliveredSales
    Public ChurchSettings
    Public ChurchSettingsEntDef
    Public ChurchSettingsEntDefENQ
    Public ChurchSettingsEntDefDAT
    Public ChurchSettingsEntDefMOD
    Public ChurchSettingsParameters
    Public ChurchSettingsRemittanceSetup
    Public ChurchRecords
    Public ChurchRecordsMembMgt
    Public ChurchRecordsMembMgtENQ
    Public ChurchRecordsMembMgtDAT
    Public ChurchRecordsMembMgtMOD
    Public ChurchRecordsAttend
    Public ChurchRecordsAttendENQ
    Public ChurchRecordsAttendDAT
    Public ChurchRecordsAttendMOD
    Public ChurchRecordsProg
    Public ChurchRecordsProgENQ
    Public ChurchRecordsProgDAT
    Public ChurchRecordsProgMOD
    Public ChurchRecordsWeekAct
    Public ChurchIncome
    Public ChurchIncomeOffering
    Public ChurchIncomeOfferingENQ
    Public ChurchIncomeOfferingDAT
    Public ChurchIncomeOfferingMOD
    Public ChurchIncomeTithe
    Public ChurchIncomeTitheENQ
    Public ChurchIncomeTitheDAT
    Public ChurchIncomeTitheMOD
    Public ChurchIncomeVows
    Public ChurchIncomeVowsMakeVow
    Public ChurchIncomeVowsMakeVowENQ
    Public ChurchIncomeVowsMakeVowDAT
    Public ChurchIncomeVowsMakeVowMOD
    Public ChurchIncomeVowsFufilVow
    Public ChurchIncomeVowsFufilVowENQ
    Public ChurchIncomeVowsFufilVowDAT
    Public ChurchIncomeVowsFufilVowMOD
    Public ChurchIncomeDonations
    Public ChurchIncomeDonationsENQ
    Public ChurchIncomeDonationsDAT
    Public ChurchIncomeDonationsMOD
    Public ChurchIncomeRemittance
    Public ChurchIncomeRemittanceENQ
    Public ChurchIncomeRemittanceSAV
    Public ChurchIncomeRemittanceDEL
    Public ChurchUtility
    Public ChurchUtilityMed
    Public ChurchUtilitySMS
    Public ChurchUtilityCalc
    Public SchoolSettings
    Public SchoolSettingsEntDef
    Public SchoolSettingsEntDefENQ
    Public SchoolSettingsEntDefDAT
    Public SchoolSettingsEntDefMOD
    Public SchoolSettingsParameters
    Public SchoolSettingsGradeMgt
    Public SchoolSettingsInvRecSet
    Public SchoolSettingsTimeTabMgt
    Public SchoolSettingsLinkUID
    Public SchoolSchool
    Public SchoolSchoolStudMgt
    Public SchoolSchoolStudMgtENQ
    Public SchoolSchoolStudMgtDAT
    Public SchoolSchoolStudMgtMOD
    Public SchoolSchoolParentMgt
    Public SchoolSchoolParentMgtENQ
    Public SchoolSchoolParentMgtDAT
    Public SchoolSchoolParentMgtMOD
    Public SchoolSchoolScores
    Public SchoolSchoolGenResult
    Public SchoolSchoolPromotion
    Public SchoolSchoolInvoice
    Public SchoolSchoolInvoiceENQ
    Public SchoolSchoolInvoiceDAT
    Public SchoolSchoolInvoiceMOD
    Public SchoolSchoolReceipt
    Public SchoolSchoolReceiptENQ
    Public SchoolSchoolReceiptDAT
    Public SchoolSchoolReceiptMOD
    Public SchoolSchoolPrefect
    Public SchoolSchoolGradStopAdm
    Public SchoolSchoolAttend
    Public SchoolProc
    Public SchoolProcRepost
    Public SchoolProcEndYear
    Public SchoolRpt
    Public SchoolRptListStud
    Public SchoolRptDebtors
    Public SchoolRptPrintPrefects
    Public WeightBridgeSettings
    Public WeightBridgeSettingsEntDef
    Public WeightBridgeSettingsEntDefENQ
    Public WeightBridgeSettingsEntDefDAT
    Public WeightBridgeSettingsEntDefMOD
    Public WeightBridgeSettingsParameters
    Public WeightBridgeSettingsWBSettings
    Public WeightBridgeSettingsAuthorise
    Public WeightBridgeSettingsDefaultPrinter
    Public WeightBridgeTr
    Public WeightBridgeTrCust
    Public WeightBridgeTrCustCustMgt
    Public WeightBridgeTrCustCustMgtENQ
    Public WeightBridgeTrCustCustMgtDAT
    Public WeightBridgeTrCustCustMgtMOD
    Public WeightBridgeTrCustCustOpBal
    Public WeightBridgeTrCustDirCustDep
    Public WeightBridgeTrCustDirCustDepENQ
    Public WeightBridgeTrCustDirCustDepDAT
    Public WeightBridgeTrCustDirCustDepMOD
    Public WeightBridgeTrCustCusDiscountMgt
    Public WeightBridgeTrCustCusAllocMgt
    Public WeightBridgeTrCustCusAllocMgtENQ
    Public WeightBridgeTrCustCusAllocMgtDAT
    Public WeightBridgeTrCustCusAllocMgtMOD
    Public WeightBridgeTrGenWeightBill
    Public WeightBridgeTrGenWeightBillENQ
    Public WeightBridgeTrGenWeightBillDAT
    Public WeightBridgeTrGenWeightBillMOD
    Public WeightBridgeTrManPriceList
    Public WeightBridgeProc
    Public WeightBridgeProcEndYear
    Public WeightBridgeRpt
    Public WeightBridgeRptSalesRpt
    Public WeightBridgeRptSalesSum
    Public WeightBridgeRptSalesAnal
    Public AuthAuthorisation, AuthPayments, AuthJV, AuthCSLodge, AuthGRN, AuthSale, AuthInv, AuthDelNote, AuthStkTransf, AuthReceipt, AuthStudentReceipt, AuthStkIssue, AuthChIncome, AuthMobMoney, AuthDebNot, AuthCrNot, AuthStkTak, AuthorisationCheck, AuthPaymentVoucher, AuthJournalVoucher, AuthCashLodgement, AuthGoodsReceived, AuthSales, AuthInvoices, AuthReceipts, AuthSupplierInvoice, AuthDeliveryNote, AuthStockTransfer, AuthStudentReceipts, AuthStockIssue, AuthChurchIncome, AuthMobileMoney, AuthDebitNote, AuthCreditNote, AuthStockTake, AuthStockItem, AuthGoodsDispatch, AuthCustomer, AuthGLAccount, AuthBank, AuthCash, AuthVendor, AuthCreditDebitNote, AuthPurchaseOrder, AuthStaff, AuthAssetMgt, AuthAssetComponent

    ''' <summary>
    ''' Connections, readers, transactions and commands here are all held as Object, so every member
    ''' call on them is late bound. A misspelled member or a wrong type shows up only at run time,
    ''' not when compiling.
    ''' </summary>
    Public Conn2
    Public Conn3
    Public Conn4
    Public AudConn
    Public GLPostConn
    Public StockPostConn
    Public GLSelectConn
    Public StockSelectConn
    Public ClassConn
    Public ClassSelectConn
    Public display2
    Public display3
    Public display4
    Public GlPostdisplay
    Public StockPostdisplay
    Public ClassDisplay
    Public DBIndex2
    Public DBIndex3
    Public DBIndex4
    Public Tx
    Public Tx2
    Public Tx3
    Public AudTx
    Public GLTx
    Public StockTx
    Public ClassTx
    Public tabledata
    Public tabledata2
    Public tabledata3
    Public Audtabledata
    Public GLTabledata
    Public StockTabledata
    Public ClassTabledata
    Public ImageTabledata
    Public FirstUse
    Public LastUpdateDateSchool
    ''' <summary>
    ''' Company, user, year and date values are Object. Date arithmetic on them is resolved at run
    ''' time from whatever value was stored.
    ''' </summary>
    Public UID
    Public SysDate
    Public StartYearDate
    Public EndYearDate
    Public BaseCurrencyCode, BaseCurrencyName, BaseFloatCurrencyName, VATAccount, CommisionAccount, ReceivablesAccount, CostOfSalesAccount, SalesStockDeliver
    Public AcademicSession
    Public PostStudentInvRec
    Public PostSales
    Public PrintOnSave
    Public SalesReceiptFormat
    Public ReceiptFooter
    Public ReceiptPrinter
    Public MobMoneyBankCashAcct
    Public MobMoneySalesAcct
    Public SalesServiceManValue
    Public POSSalesGLAccount
    Public POSCreditNoteAccount
    Public POSDebitNoteAccount
    Public POSSalesWindow
    Public IncludeUnitOfMeasure
    Public WBDiscountDebAccount
    Public WBDiscountCredAccount
    Public RetainedEarningsAccount
    Public MobileMoneyAcct
    Public ComboBoxReturnedValue
    Public ChurchTitheGLAccount
    Public ChurchVowsGLAccount
    Public ChurchDonationGLAccount
    Public ChurchVowsReceivables
    Public DepreciationAccount
    Public DepreciationStarts
    Public DepreciationMethod
    Public AutoDepreciationDay
    Public DateStr
    Public Usertype
    Public UserIndexNo
    Public UserSalesLocation
    Public POSDefaultVATPer, POSExtraChargeLabel, POSDefaultExtraChargePer, RestrictictPriceMofication, IncludeVATOnPrices, ItemBrandFilter, CustomerSubAccountStr1, CustomerSubAccountStr2
    Public LoyaltyGlobalRule, LoyaltyGlobalRuleMethod, LoyaltyGlobalRuleValue
    Public POSShowItemImageOnSales, POSAllowNegativeStockOnSales, POSDeliverItemsOnSales, POSDisableTransDate

    ''' <summary>
    ''' PaymentModeDatatable is Nothing until something assigns it.
    ''' </summary>
    Public PaymentModeDatatable As DataTable

    'Datatable Datatypes'
    Public DTVarchar250, DTVarcharMax, DTFloat, DTSDate, DTLDate, DTInt, DTBinary, DTAutoIncrement As Object

    'New Declaration Nd Dataset (to improve loading speed)
    Public GLDs, CustomerDs, StockItemDs, StockLocationDs, SalesManDs, StocItemGroupDS, StocItemSubGroupDS, VendorDs, SalesServiceManDS, CashDs, BankDs, StudentClassDs, StudentSubClassDs, VehicleDs, AcademicSessionDs, NationalityDs, StateDS, LGDS, ReligionDS, ColourDS, SizeDS, RatingDS, SubjectDS, PaymentReceiptModeDS, PaymentReceiptAccountDS, ChurchGroupDS, ChurchDeptDS, ChurchProgrammeDS, OfferingTypeDS, ChurchBranchTypeDS, AssetClassDs, DepartmentDs, DesignationDs, PayItemDs, SalaryLevelDs, StocItemBrandDS, POSPaymentModeDS, CategoryDS As DataSet
    ''' <summary>
    ''' In Visual Basic an As clause covers every name listed before it, so bndSource and bndSource2
    ''' are both BindingSource and both start as Nothing.
    ''' </summary>
    Public bndSource, bndSource2 As BindingSource

    ''' <summary>
    ''' PaintFormName holds a Form reference and is Nothing until assigned.
    ''' </summary>
    Public PaintFormName As Form

    'Lookup Item Display for Duplicate
    ''' <summary>
    ''' ModuleName and DeviceID are untyped, so they are Object.
    ''' </summary>
    Public DeviceID
    ''' <summary>
    ''' These thread connections are separate fields from Conn through Conn4 and data. Any work that
    ''' runs on BackgroundWorker1's DoWork thread therefore has its own objects to use.
    ''' </summary>
    Private Threaddata As OleDbConnection
    Private Threaddata2 As OleDbConnection
    Private ThreadTxData As OleDbConnection
    Private ThreadTxData2 As OleDbConnection
    Private ThreadTabledata As OleDbCommand
    ''' <summary>
    ''' ThreadTabledata2 and ThreadDisplay2 have no type, so they are Object, while their partners
    ''' ThreadTabledata and ThreadDisplay are typed.
    ''' </summary>
    Private ThreadTabledata2
    Private ThreadDisplay As OleDbDataReader
    Private ThreadDisplay2
    ''' <summary>
    ''' ThreadDs is Public, so any form can read or replace it.
    ''' </summary>
    Public ThreadDs As DataSet
    ''' <summary>
    ''' The connection string slots are Object and start as Nothing. Code that builds a connection
    ''' from an unset slot passes Nothing as the string.
    ''' </summary>
    Public ConnStringInd1, ConnStringInd2, ConnStringInd3, ConnStringInd4, ConnStringInd5, ConnStringInd6

End Class
