Imports System.Data.OleDb
Imports System.Math
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Security.Cryptography
Imports System.IO
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms

Partial Public Class frmLogin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grants the administrator every menu flag and every enquiry, entry and modify flag on
    ''' frmParent across all modules. It only ever writes 1 and never writes 0. Any flag not named
    ''' here keeps whatever value frmParent already held, so running this after a per-user
    ''' permission load can only widen access, never narrow it.
    ''' </summary>
    Sub AdminPermission()
        'Administrator (ALL PAGES)
        With frmParent

            '================================================
            'SUPPER ADMIN
            '================================================
            .SA = 1 'SUPPER ADMIN LIST MENU
            ' Each flag is set to 1 on the line before its If, so within this method every such
            ' test is always true. The nesting follows the menu tree: a child's flags are written
            ' only inside its parent's block. Changing a parent assignment to 0 would leave all of
            ' its children unwritten here, not set to 0, so they would keep their earlier values.
            If .SA = 1 Then
                .SAFl = 1 'SUPPER ADMIN FILE LIST MENU
                If .SAFl = 1 Then
                    .SAFlEntDef = 1 'SUPPER ADMIN FILE LIST ENTRY DEFINITION MENU
                    If .SAFlEntDef = 1 Then
                        ' ENQ, DAT and MOD are the enquiry, entry and modify flags for one screen.
                        ' This trio repeats for each entry screen below, always after that
                        ' screen's own menu flag.
                        .SAFlEntDefENQ = 1 : .SAFlEntDefDAT = 1 : .SAFlEntDefMOD = 1 'SUPPER ADMIN FILE LIST (ENQ, DEL, MOD)
                    End If
                    .SAFlUsers = 1 'SUPPER ADMIN FILE LIST USERS MENU
                    If .SAFlUsers = 1 Then
                        ' Users has a fourth flag, SAFlUsersList, beyond the usual enquiry, entry
                        ' and modify trio.
                        .SAFlUsersENQ = 1 : .SAFlUsersDAT = 1 : .SAFlUsersMOD = 1 : .SAFlUsersList = 1 'SUPPER ADMIN FILE LIST USERS (ENQ, DEL, MOD)
                    End If
                    .SAFlBaseCur = 1
                    .SAFlAuditing = 1 'SUPPER ADMIN FILE LIST SYSTEM AUDITING MENU
                    .SAFlAuthorisation = 1 'SUPPER ADMIN FILE LIST SYSTEM AUTHORISATION MENU
                    If .SAFlAuthorisation = 1 Then
                        .SAFlAuthorisationSetup = 1 : .SAFlAuthorisationTrans = 1 'SUPPER ADMIN FILE LIST SYSTEM AUTHORISATION
                    End If
                    .SAFlBackupRestore = 1 'SUPPER ADMIN FILE LIST BACK UP AND RESTORE MENU
                    If .SAFlBackupRestore = 1 Then
                        ' Backup and restore are granted as two separate flags under one menu, so
                        ' each can hold its own value.
                        .SAFlBackupRestoreBackup = 1 : .SAFlBackupRestoreRestore = 1 'SUPPER ADMIN FILE LIST BACK UP AND RESTORE
                    End If
                    .SAFlCoyDetails = 1 'SUPPER ADMIN FILE LIST COMPANY DETAILS MENU
                    .SAFlUt = 1 'SUPPER ADMIN FILE LIST SYSTEM UTILITY MENU
                    .SAFlMangDatasource = 1 'SUPPER ADMIN FILE LIST MANAGE DATASOURCE MENU
                End If
            End If

            '================================================
            'GENERAL LEDGER
            '================================================
            .GL = 1 'GENERAL LEDGER LIST MENU
            ' Everything for the general ledger is nested here, so the GL menu flag gates setup,
            ' transactions, bank, process and report menus alike.
            If .GL = 1 Then
                .GLSt = 1 'GENERAL LEDGER SETUP MENU
                If .GLSt = 1 Then
                    .GLStEntDef = 1 'GENERAL LEDGER SETUP ENTRY DEFINITION MENU
                    If .GLStEntDef = 1 Then
                        .GLStEntDefENQ = 1 : .GLStEntDefDAT = 1 : .GLStEntDefMOD = 1 'GENERAL LEDGER SETUP ENTRY DEFINITION (ENQ, DEL, MOD)
                    End If
                    .GLStGLParam = 1 'GENERAL LEDGER SETUP GL PARAMETER MENU
                    .GLStPrdDef = 1 'GENERAL LEDGER SETUP PERIOD DEFINITION MENU
                    '***************************INDUSTRIES CONFIGURE FINANCIAL STATEMENTS*******************************
                    .GLStConfFinState = 1 'GENERAL LEDGER SETUP CONFIGURED FINANCIAL STATEMENTS MENU
                    '***************************************************************************************************
                End If
                    ' Despite the deeper indentation, this sits inside the GL block beside GLSt,
                    ' not under it. The transaction menus therefore do not depend on the setup
                    ' menu flag.
                    .GLTr = 1 'GENERAL LEDGER TRANSACTION MENU
                    If .GLTr = 1 Then
                        .GLTrAcctMgt = 1 'GENERAL LEDGER TRANSACTION ACCOUNT MANAGEMENT MENU
                        If .GLTrAcctMgt = 1 Then
                            .GLTrAcctMgtManGlAccts = 1 : .GLTrAcctMgtManGlAcctsENQ = 1 : .GLTrAcctMgtManGlAcctsDAT = 1 : .GLTrAcctMgtManGlAcctsMOD = 1 'GENERAL LEDGER TRANSACTION ACCOUNT MANAGEMENT MANAGE ACCOUNTS(ENQ, DEL, MOD)
                            .GLTrAcctMgtEntOpenBal = 1 'GENERAL LEDGER TRANSACTION ACCOUNT MANAGEMENT ENTER OPENING BALANCE MENU
                        End If
                        .GLTrPv = 1 'GENERAL LEDGER TRANSACTION PAYMENT VOUCHER MENU
                        If .GLTrPv = 1 Then
                            .GLTrPvENQ = 1 : .GLTrPvDAT = 1 : .GLTrPvMOD = 1 'GENERAL LEDGER TRANSACTION PAYMENT VOUCHER
                        End If
                        .GLTrRec = 1 'GENERAL LEDGER TRANSACTION RECIEPT MENU
                        If .GLTrRec = 1 Then
                            .GLTrRecENQ = 1 : .GLTrRecDAT = 1 : .GLTrRecMOD = 1 'GENERAL LEDGER TRANSACTION RECIEPT
                        End If
                        .GLTrJv = 1 'GENERAL LEDGER TRANSACTION JOURNAL VOUCHER MENU
                        If .GLTrJv = 1 Then
                            .GLTrJvENQ = 1 : .GLTrJvDAT = 1 : .GLTrJvMOD = 1 'GENERAL LEDGER TRANSACTION JOURNAL VOUCHER (ENQ, DEL, MOD)
                        End If
                        .GLTrCl = 1 'GENERAL LEDGER TRANSACTION COMMISSION MENU
                        If .GLTrCl = 1 Then
                            .GLTrClENQ = 1 : .GLTrClDAT = 1 : .GLTrClMOD = 1 'GENERAL LEDGER TRANSACTION COMMISSION (ENQ, DEL, MOD)
                        End If
                        .GLTrRen = 1 'GENERAL LEDGER TRANSACTION REVENUE EXPENDITURE
                        If .GLTrRen = 1 Then
                            .GLTrRenENQ = 1 : .GLTrRenDAT = 1 : .GLTrRenMOD = 1 'GENERAL LEDGER TRANSACTION REVENUE EXPENDITURE
                        End If
                        .GLTrCOST = 1 'GENERAL LEDGER TRANSACTION COST CENTRE MENU
                        If .GLTrCOST = 1 Then
                            .GLTrCOSTENQ = 1 : .GLTrCOSTDAT = 1 : .GLTrCOSTMOD = 1 'GENERAL LEDGER TRANSACTION COST CENTRE (ENQ, DEL, MOD)
                        End If
                    End If
                ' The bank, process and report menus also hang directly off GL, not off GLSt or
                ' GLTr.
                .GLBn = 1 'GENERAL LEDGER BANK MENU
                If .GLBn = 1 Then
                    ' The menu flag and its enquiry, entry and modify flags are set on one line
                    ' with no inner If, so the trio is written together with the menu flag every
                    ' time.
                    .GLBnBanlMgt = 1 : .GLBnBanlMgtENQ = 1 : .GLBnBanlMgtDAT = 1 : .GLBnBanlMgtMOD = 1 'GENERAL LEDGER BANK MANAGE BANK (ENQ, DEL, MOD)
                    .GLBnCashMgt = 1 : .GLBnCashMgtENQ = 1 : .GLBnCashMgtDAT = 1 : .GLBnCashMgtMOD = 1 'GENERAL LEDGER BANK CASH MANAGEMENT (ENQ, DEL, MOD)
                    .GLBnOvd = 1 'GENERAL LEDGER BANK OVERDRAFT MENU
                    .GLBnCotVatInt = 1 'GENERAL LEDGER COTVAT INTEREST MENU
                    .GLBnBankRec = 1 'GENERAL LEDGER BANK RECONCILIATION MENU
                End If
                .GLProc = 1 'GENERAL LEDGER PROCESS MENU
                If .GLProc = 1 Then
                    ' Both process entries, including the end-of-year wizard, are written together
                    ' inside GLProc with no further gate.
                    .GLProcGenAccts = 1 : .GLProcEndOfYearWizard = 1
                End If
                .GLRpt = 1 'GENERAL LEDGER REPORTS MENU
                If .GLRpt = 1 Then
                    .GLRptAccts = 1 'GENERAL LEDGER REPORTS ACCOUNTS MENU
                    If .GLRptAccts = 1 Then
                        .GLRptAcctsChart = 1
                        .GLRptAcctsListAcctBal = 1
                        .GLRptAcctsListOpenBal = 1 'GENERAL LEDGER REPORTS LISTING OF OPENING BALANCES MENU 
                        .GLRptAcctsGLReports = 1 'GENERAL LEDGER REPORTS SUMMARY ACCOUNT SCHEDULE MENU 
                        .GLRptAcctsJournalEnt = 1 'GENERAL LEDGER REPORTS JOURNAL ENTRIES


                    End If
                    .GLRptFinSt = 1 'GENERAL LEDGER REPORTS FINANCIAL STATEMENTS MENU
                    If .GLRptFinSt = 1 Then
                        ' GLRptFinStTB, GLRptFinStPL and GLRptFinStBS are granted on one line; the
                        ' remaining statement reports each have their own flag below.
                        .GLRptFinStTB = 1 : .GLRptFinStPL = 1 : .GLRptFinStBS = 1 'GENERAL LEDGER REPORTS FINANCIAL STATEMENTS(MONTHLY, QUARTERLY, 6 MONTHLY, ANNUALLY) INCOME AND EXPENSES MENU
                        .GLRptFinStCashFlow = 1
                        .GLRptFinStFiveYr = 1
                        .GLRptFinStValAdded = 1
                    End If
                    .GLRptBn = 1 'GENERAL LEDGER REPORTS BANK MENU
                    If .GLRptBn = 1 Then
                        .GLRptBnListBnTrans = 1
                        .GLRptBnListBnBal = 1
                    End If
                End If
            End If

            '================================================
            'ACCOUNT RECEIVABLE
            '================================================
            .ARP = 1 'ACCOUNT RECEIVABLE LIST MENU
            ' Receivables setup and the receivable menu both hang off ARP; the payables block that
            ' follows sits outside this one.
            If .ARP = 1 Then
                .ARPSt = 1 'ACCOUNT RECEIVABLE SETUP MENU
                If .ARPSt = 1 Then
                    .ARPStEntDef = 1 'ACCOUNT RECEIVABLE SETUP ENTRY DEFINITION MENU
                    If .ARPStEntDef = 1 Then
                        .ARPStEntDefENQ = 1 : .ARPStEntDefDAT = 1 : .ARPStEntDefMOD = 1 'ACCOUNT RECEIVABLE SETUP ENTRY DEFINITION (ENQ, DEL, MOD)
                    End If
                    ' ARPStParam is a single menu flag with no enquiry, entry or modify trio.
                    .ARPStParam = 1
                End If
                .ARPRec = 1 'ACCOUNT RECEIVABLE RECEIVABLE MENU
                If .ARPRec = 1 Then
                    .ARPRecCustMgt = 1 'ACCOUNT RECEIVABLE RECEIVABLE CUSTOMER MANAGEMENT MENU
                    If .ARPRecCustMgt = 1 Then
                        .ARPRecCustMgtENQ = 1 : .ARPRecCustMgtDAT = 1 : .ARPRecCustMgtMOD = 1
                    End If
                    .ARPRecCustOpBal = 1
                    .ARPRecTr = 1 'ACCOUNT RECEIVABLE RECEIVABLE TRANSACTION MENU
                    If .ARPRecTr = 1 Then
                        .ARPRecTrInvoices = 1 'ACCOUNT RECEIVABLE RECEIVABLE INVOICES MENU
                        If .ARPRecTrInvoices = 1 Then
                            .ARPRecTrInvoicesENQ = 1 : .ARPRecTrInvoicesDAT = 1 : .ARPRecTrInvoicesMOD = 1
                        End If
                        .ARPRecTrReceipts = 1 'ACCOUNT RECEIVABLE RECEIVABLE RECEIPTS MENU
                        If .ARPRecTrReceipts = 1 Then
                            .ARPRecTrReceiptsENQ = 1 : .ARPRecTrReceiptsDAT = 1 : .ARPRecTrReceiptsMOD = 1
                        End If
                        .ARPRecTrSales = 1 'ACCOUNT RECEIVABLE RECEIVABLE SALES MENU
                        If .ARPRecTrSales = 1 Then
                            .ARPRecTrSalesENQ = 1 : .ARPRecTrSalesDAT = 1 : .ARPRecTrSalesMOD = 1
                        End If
                        .ARPRecTrDebNote = 1 'ACCOUNT RECEIVABLE DEBIT NOTE MENU
                        If .ARPRecTrDebNote = 1 Then
                            .ARPRecTrDebNoteENQ = 1 : .ARPRecTrDebNoteDAT = 1 : .ARPRecTrDebNoteMOD = 1
                        End If
                        .ARPRecTrCrNote = 1 'ACCOUNT RECEIVABLE CREDIT NOTE MENU
                        If .ARPRecTrCrNote = 1 Then
                            .ARPRecTrCrNoteENQ = 1 : .ARPRecTrCrNoteDAT = 1 : .ARPRecTrCrNoteMOD = 1
                        End If
                        .ARPRecTrProfInv = 1 'ACCOUNT RECEIVABLE PROFORMA INVOICE MENU
                        If .ARPRecTrProfInv = 1 Then
                            .ARPRecTrProfInvENQ = 1 : .ARPRecTrProfInvDAT = 1 : .ARPRecTrProfInvMOD = 1
                        End If
                        .ARPRecTrMobMoney = 1 'ACCOUNT RECEIVABLE MOBILE MONEY MENU
                        If .ARPRecTrMobMoney = 1 Then
                            .ARPRecTrMobMoneyENQ = 1 : .ARPRecTrMobMoneyDAT = 1 : .ARPRecTrMobMoneyMOD = 1
                            ' Setting mobile money charges is a flag separate from the mobile
                            ' money screen's trio, written inside the same gate.
                            .ARPRecTrMobMoneySetCharges = 1 'ACCOUNT RECEIVABLE MOBILE MONEY SET CHARGES
                        End If
                        .ARPRecTrDirCustDep = 1 'ACCOUNT RECEIVABLE DIRECT CUSTOMER BANKING-DEPOSITS MENU
                        If .ARPRecTrDirCustDep = 1 Then
                            .ARPRecTrDirCustDepENQ = 1 : .ARPRecTrDirCustDepDAT = 1 : .ARPRecTrDirCustDepMOD = 1
                        End If
                        .ARPRecManPriceList = 1
                    End If
                    ' The receivables report menu is nested in ARPRec beside the transaction menu,
                    ' not directly under ARP.
                    .ARPRecRpt = 1 'ACCOUNT RECEIVABLE RECEIVABLE REPORTS MENU
                    If .ARPRecRpt = 1 Then
                        .ARPRecRptSalesRpt = 1
                        .ARPRecRptMobMoneyRpt = 1
                        .ARPRecRptCustTrans = 1
                        .ARPRecRepostCustTrans = 1
                    End If
                End If
            End If

            '================================================
            'ACCOUNT PAYABLE
            '================================================
            .ARPPay = 1 'ACCOUNT RECEIVABLE PAYABLE MENU
            If .ARPPay = 1 Then
                .ARPPayVendorsMgt = 1 'ACCOUNT RECEIVABLE PAYABLE VENDOR MANAGEMENT MENU
                If .ARPPayVendorsMgt = 1 Then
                    .ARPPayVendorsMgtENQ = 1 : .ARPPayVendorsMgtDAT = 1 : .ARPPayVendorsMgtMOD = 1
                End If
                .ARPPayVendorsOpBal = 1
                .ARPPayTr = 1 'ACCOUNT RECEIVABLE PAYABLE TRANSACTION MENU
                If .ARPPayTr = 1 Then
                    .ARPPayTrPayments = 1 'ACCOUNT RECEIVABLE PAYABLE PAYMENT MENU
                    If .ARPPayTrPayments = 1 Then
                        .ARPPayTrPaymentsENQ = 1 : .ARPPayTrPaymentsDAT = 1 : .ARPPayTrPaymentsMOD = 1
                    End If
                    .ARPPayTrSuppInvoices = 1 'ACCOUNT RECEIVABLE PAYABLE SUPPLIER INVOICES MENU
                    If .ARPPayTrSuppInvoices = 1 Then
                        .ARPPayTrSuppInvoicesENQ = 1 : .ARPPayTrSuppInvoicesDAT = 1 : .ARPPayTrSuppInvoicesMOD = 1
                    End If
                    .ARPPayTrPurchOrder = 1 'ACCOUNT RECEIVABLE PAYABLE PURCHASE ORDER MENU
                    If .ARPPayTrPurchOrder = 1 Then
                        .ARPPayTrPurchOrderENQ = 1 : .ARPPayTrPurchOrderDAT = 1 : .ARPPayTrPurchOrderMOD = 1
                    End If
                End If
                .ARPPayRpt = 1 'ACCOUNT RECEIVABLE PAYABLE REPORTS MENU
                If .ARPPayRpt = 1 Then
                    .ARPPayRptVendorsTrans = 1
                End If
            End If

            '================================================
            'INVENTORY
            '================================================
            .INV = 1 'INVENTORY MENU
            ' Inventory follows the same layout as the ledger: setup, stocks, transactions,
            ' process and reports, each written only inside INV.
            If .INV = 1 Then
                .INVSt = 1 'INVENTORY SETUP MENU
                If .INVSt = 1 Then
                    .INVStEntDef = 1 'INVENTORY SETUP ENTRY DEFINITION MENU
                    If .INVStEntDef = 1 Then
                        .INVStEntDefENQ = 1 : .INVStEntDefDAT = 1 : .INVStEntDefMOD = 1 'INVENTORY SETUP ENTRY DEFINITION
                    End If
                    .INVStParam = 1 'INVENTORY PARAMETER MENU
                    .INVStEnableBrand = 1
                End If
                .INVStocks = 1 'INVENTORY STOCK MENU
                If .INVStocks = 1 Then
                    .INVStocksItMgt = 1 'INVENTORY STOCK ITEM MANAGEMENT MENU
                    If .INVStocksItMgt = 1 Then
                        .INVStocksItMgtENQ = 1 : .INVStocksItMgtDAT = 1 : .INVStocksItMgtMOD = 1
                    End If
                    .INVPrintBarcodeTags = 1
                    ' Stock take has no inner If; its menu flag and trio are always written
                    ' together, unlike the item management screen above.
                    .INVStockTake = 1 : .INVStockTakeENQ = 1 : .INVStockTakeDAT = 1 : .INVStockTakeMOD = 1
                    .INVStockOpBal = 1
                    .INVStockBarcodeInput = 1
                End If
                .INVTr = 1 'INVETORY TRANSACTION MENU
                If .INVTr = 1 Then
                    .INVTrGRN = 1 'INVENTORY TRANSACTION GOODS RECIEVED NOTE MENU
                    If .INVTrGRN = 1 Then
                        .INVTrGRNENQ = 1 : .INVTrGRNDAT = 1 : .INVTrGRNMOD = 1
                    End If
                    .INVTrSkIssues = 1 'INVENTORY TRANSACTION STOCK ISSUES MENU
                    If .INVTrSkIssues = 1 Then
                        .INVTrSkIssuesENQ = 1 : .INVTrSkIssuesDAT = 1 : .INVTrSkIssuesMOD = 1
                    End If
                    .INVTrStkTrf = 1 'INVENTORY TRANSACTION STOCK TRANSFER MENU
                    If .INVTrStkTrf = 1 Then
                        .INVTrStkTrfENQ = 1 : .INVTrStkTrfDAT = 1 : .INVTrStkTrfMOD = 1
                    End If
                    .INVTrDelNote = 1 'INVENTORY TRANSACTION DELIVERY NOTE MENU
                    If .INVTrDelNote = 1 Then
                        .INVTrDelNoteENQ = 1 : .INVTrDelNoteDAT = 1 : .INVTrDelNoteMOD = 1
                    End If
                End If
                .INVProc = 1 'INVENTORY PROCESS MENU
                If .INVProc = 1 Then
                    .INVProcEndYr = 1
                End If
                .INVRpt = 1 'INVENTORY REPORT MENU
                If .INVRpt = 1 Then
                    .INVRptAboveMax = 1
                    .INVRptBelowReord = 1
                    .INVRptBelowReserv = 1
                    .INVRptAboveDanger = 1
                    .INVRptStkVal = 1
                    .INVRptStkBalances = 1
                    .INVRptStkStatement = 1
                End If
            End If

            '================================================
            'FIXED ASSETS
            '================================================
            .FA = 1 'FIXED ASSET 
            ' Fixed assets repeat the same layout: setup, assets, transactions, process and
            ' reports, each gated by FA.
            If .FA = 1 Then
                .FASt = 1 'FIXED ASSET  SETUP
                If .FASt = 1 Then
                    .FAStFAClassMgt = 1 'FIXED ASSET  ASSET CLASS MANAGEMENT
                    If .FAStFAClassMgt = 1 Then
                        .FAStFAClassMgtENQ = 1 : .FAStFAClassMgtDAT = 1 : .FAStFAClassMgtMOD = 1 'FIXED ASSET FILE ASSET CLASS
                    End If
                    .FAStParam = 1
                End If
                .FAFixedAsset = 1 'FIXED ASSET  FIXED ASSET
                If .FAFixedAsset = 1 Then
                    .FAFixedAssetAssetMgt = 1 'FIXED ASSET FIXED ASSET ASSET MANAGEMENT
                    If .FAFixedAssetAssetMgt = 1 Then
                        .FAFixedAssetAssetMgtENQ = 1 : .FAFixedAssetAssetMgtDAT = 1 : .FAFixedAssetAssetMgtMOD = 1 'FIXED ASSET FIXED ASSET ASSET MANAGEMENT
                    End If
                    .FAFixedAssetAssetComponent = 1 'FIXED ASSET  ASSET COMPONENT
                    If .FAFixedAssetAssetComponent = 1 Then
                        .FAFixedAssetAssetComponentENQ = 1 : .FAFixedAssetAssetComponentDAT = 1 : .FAFixedAssetAssetComponentMOD = 1 'FIXED ASSET FIXED ASSET ASSET COMPONENT
                    End If
                End If
                .FATr = 1 'FIXED ASSET TRANSACTION
                If .FATr = 1 Then
                    .FATrAssetDisposal = 1 'FIXED ASSET TRANSACTION ASSET DISPOSAL
                    If .FATrAssetDisposal = 1 Then
                        .FATrAssetDisposalENQ = 1 : .FATrAssetDisposalDAT = 1 : .FATrAssetDisposalMOD = 1 'FIXED ASSET TRANSACTION ASSET DISPOSAL
                    End If
                    .FATrAssetRevaluation = 1 'FIXED ASSET TRANSACTION ASSET REVALUATION
                    If .FATrAssetRevaluation = 1 Then
                        .FATrAssetRevaluationENQ = 1 : .FATrAssetRevaluationDAT = 1 : .FATrAssetRevaluationMOD = 1 'FIXED ASSET TRANSACTION ASSET REVAULATION PROCESS
                    End If
                End If
                .FAProc = 1 'FIXED ASSET PROCESS
                If .FAProc = 1 Then
                    .FAProcRepost = 1
                End If
                .FARpt = 1 'FIXED ASSET REPORT
                If .FARpt = 1 Then
                    .FARptDepSchedule = 1 'FIXED ASSET REPORT DEPRECIATION SCHEDULE
                    .FARptFASumList = 1 'FIXED ASSET REPORT LISTING OF FIXED ASSESTS BY SUMMARY
                End If
            End If

            '================================================
            'PAYROLL
            '================================================
            .PAY = 1 'PAYROLL MENU
            ' Payroll setup, the payroll menu, processes and reports are all written only inside
            ' this block.
            If .PAY = 1 Then
                .PAYSt = 1 'PAYROLL SETUP MENU
                If .PAYSt = 1 Then
                    .PAYStEntDef = 1 'PAYROLL SETUP ENTRY DEFINITION MENU
                    If .PAYStEntDef = 1 Then
                        .PAYStEntDefENQ = 1 : .PAYStEntDefDAT = 1 : .PAYStEntDefMOD = 1 'PAYROLL SETUP DEFINITION MENU
                    End If
                    .PAYStParam = 1
                End If
                .PAYPayroll = 1 'PAYROLL MENU
                If .PAYPayroll = 1 Then
                    .PAYPayrollPayItem = 1 'PAYROLL PAY ITEM MENU
                    If .PAYPayrollPayItem = 1 Then
                        .PAYPayrollPayItemENQ = 1 : .PAYPayrollPayItemDAT = 1 : .PAYPayrollPayItemMOD = 1
                    End If
                    .PAYPayrollSpriviRix = 1
                    .PAYPayrollStaffMgt = 1
                    If .PAYPayrollStaffMgt = 1 Then
                        .PAYPayrollStaffMgtENQ = 1 : .PAYPayrollStaffMgtDAT = 1 : .PAYPayrollStaffMgtMOD = 1 'PAYROLL PAY ROLL STAFF MANAGEMENT
                    End If
                    .PAYPayrollMonthPayDeduct = 1
                End If
                .PAYProc = 1 'PAYROLL PROCESS MENU
                If .PAYProc = 1 Then
                    .PAYProcProcessMonthSal = 1 'PAYROLL PROCESS MONTH SALARY
                    .PAYProcRepostGL = 1
                    .PAYProcEndOfYear = 1 'PAYROLL PROCESS END OF YEAR MENU
                End If
                .PAYHR = 1
                If .PAYHR = 1 Then
                    'HUMAN RESOURCE MANAGEMENT
                End If
                .PAYRpt = 1 'PAYROLL REPORT MENU
                If .PAYRpt = 1 Then
                    .PAYRptPaySheet = 1
                    .PAYRptPaySlip = 1
                End If
            End If

            '================================================
            'AUTHORISATION
            '================================================
            .AuthAuthorisation = 1
            ' Authorisation of payments, journal vouchers and goods received notes is a block of
            ' its own. It is not nested in the GL, payables or inventory blocks, so those flags do
            ' not depend on any module menu flag.
            If .AuthAuthorisation = 1 Then
                .AuthPayments = 1 : .AuthJV = 1 : .AuthGRN = 1
                .PAY = 1
            End If

            '================================================
            'CHURCH
            '================================================
            .Church = 1
            ' The church module has settings, records and income; utilities are reached through
            ' income, not directly from Church.
            If .Church = 1 Then
                .ChurchSettings = 1 'Church SETTINGS
                If .ChurchSettings = 1 Then
                    .ChurchSettingsEntDef = 1
                    If .ChurchSettingsEntDef = 1 Then
                        .ChurchSettingsEntDefENQ = 1 : .ChurchSettingsEntDefDAT = 1 : .ChurchSettingsEntDefMOD = 1
                    End If
                    .ChurchSettingsParameters = 1
                    .ChurchSettingsRemittanceSetup = 1
                End If
                .ChurchRecords = 1 'Church RECORDS
                If .ChurchRecords = 1 Then
                    .ChurchRecordsMembMgt = 1
                    If .ChurchRecordsMembMgt = 1 Then
                        .ChurchRecordsMembMgtENQ = 1 : .ChurchRecordsMembMgtDAT = 1 : .ChurchRecordsMembMgtMOD = 1
                    End If
                    .ChurchRecordsAttend = 1
                    If .ChurchRecordsAttend = 1 Then
                        .ChurchRecordsAttendENQ = 1 : .ChurchRecordsAttendDAT = 1 : .ChurchRecordsAttendMOD = 1
                    End If
                    .ChurchRecordsProg = 1
                    If .ChurchRecordsProg = 1 Then
                        .ChurchRecordsProgENQ = 1 : .ChurchRecordsProgDAT = 1 : .ChurchRecordsProgMOD = 1
                    End If
                    .ChurchRecordsWeekAct = 1
                End If
                .ChurchIncome = 1 'Church INCOME
                If .ChurchIncome = 1 Then
                    .ChurchIncomeOffering = 1
                    If .ChurchIncomeOffering = 1 Then
                        .ChurchIncomeOfferingENQ = 1 : .ChurchIncomeOfferingDAT = 1 : .ChurchIncomeOfferingMOD = 1
                    End If
                    .ChurchIncomeTithe = 1
                    If .ChurchIncomeTithe = 1 Then
                        .ChurchIncomeTitheENQ = 1 : .ChurchIncomeTitheDAT = 1 : .ChurchIncomeTitheMOD = 1
                    End If
                    .ChurchIncomeVows = 1
                    If .ChurchIncomeVows = 1 Then
                        .ChurchIncomeVowsMakeVow = 1
                        If .ChurchIncomeVowsMakeVow = 1 Then
                            .ChurchIncomeVowsMakeVowENQ = 1 : .ChurchIncomeVowsMakeVowDAT = 1 : .ChurchIncomeVowsMakeVowMOD = 1
                        End If
                        .ChurchIncomeVowsFufilVow = 1
                        If .ChurchIncomeVowsFufilVow = 1 Then
                            .ChurchIncomeVowsFufilVowENQ = 1 : .ChurchIncomeVowsFufilVowDAT = 1 : .ChurchIncomeVowsFufilVowMOD = 1
                        End If
                    End If
                    .ChurchIncomeDonations = 1
                    If .ChurchIncomeDonations = 1 Then
                        .ChurchIncomeDonationsENQ = 1 : .ChurchIncomeDonationsDAT = 1 : .ChurchIncomeDonationsMOD = 1
                    End If
                    .ChurchIncomeRemittance = 1
                    If .ChurchIncomeRemittance = 1 Then
                        ' This screen's trio is named ENQ, SAV and DEL rather than ENQ, DAT and
                        ' MOD, so a search for the usual DAT and MOD names will not find it.
                        .ChurchIncomeRemittanceENQ = 1 : .ChurchIncomeRemittanceSAV = 1 : .ChurchIncomeRemittanceDEL = 1
                    End If
                    ' The church utility menu is nested inside the church income block, so it is
                    ' written only when ChurchIncome is 1, not directly under Church.
                    .ChurchUtility = 1
                    If .ChurchUtility = 1 Then
                        .ChurchUtilityMed = 1 : .ChurchUtilitySMS = 1 : .ChurchUtilityCalc = 1
                    End If
                End If
            End If

            '================================================
            'POINT OF SALE
            '================================================
            .POS = 1 'POINT OF SALE
            ' The point of sale module follows the setup, transactions, processes and reports
            ' order, each gated by POS.
            If .POS = 1 Then
                .POSSt = 1 'POINT OF SALE SETUP
                If .POSSt = 1 Then
                    .POSStEntDef = 1 'POINT OF SALE ENTRY DEFINITION
                    If .POSStEntDef = 1 Then
                        .POSStEntDefENQ = 1 : .POSStEntDefDAT = 1 : .POSStEntDefMOD = 1 'POINT OF SALE SETUP (ENQ, DEL, MOD)
                    End If
                    .POSStParam = 1 'POINT OF SALE PARAMETERS
                    .POSStPrinterReceiptSet = 1 'POINT OF SALE PRINTER RECEIPT SETUP
                    .POSStDefaultPOS = 1 'POINT OF SALE DEFAULT POS
                    .POSStDisplayPoleSet = 1 'POINT OF SALE DISPLAY POLE SETUP
                    .POSStSMSSettings = 1
                End If
                .POSTr = 1 'POINT OF SALE TRANSACTION
                If .POSTr = 1 Then
                    .POSTrCustMgt = 1 'POINT OF SALE TRANSACTION CUSTOMER MANAGEMENT
                    If .POSTrCustMgt = 1 Then
                        .POSTrCustMgtENQ = 1 : .POSTrCustMgtDAT = 1 : .POSTrCustMgtMOD = 1 'POINT OF SALE TRANSACTION CUSTOMER MANAGEMENT (ENQ, DEL, MOD)
                    End If
                    .POSTrCustDebitNote = 1
                    .POSTrCustDebitNoteENQ = 1 : .POSTrCustDebitNoteDAT = 1 : .POSTrCustDebitNoteMOD = 1
                    ' The credit note gets its menu flag and trio on one line with no gating If.
                    .POSTrCustCreditNote = 1 : .POSTrCustCreditNoteENQ = 1 : .POSTrCustCreditNoteDAT = 1 : .POSTrCustCreditNoteMOD = 1
                    .POSTrSales = 1 'POINT OF SALE  TRANSACTION SALES
                    If .POSTrSales = 1 Then
                        ' Besides the usual trio, the sales screen has a separate discount-modify
                        ' flag, so discount changes are held apart from general sales
                        ' modification.
                        .POSTrSalesENQ = 1 : .POSTrSalesDAT = 1 : .POSTrSalesMOD = 1 : .POSTrSalesDiscountMOD = 1 'POINT OF SALE TRANSACTION SALES (ENQ, DEL, MOD)
                    End If
                    .POSTrInvoice = 1 'POINT OF SALE TRANSACTION INVOICE
                    If .POSTrInvoice = 1 Then
                        .POSTrInvoiceENQ = 1 : .POSTrInvoiceDAT = 1 : .POSTrInvoiceMOD = 1 'POINT OF SALE TRANSACTION INVOICE (ENQ, DEL, MOD)
                    End If
                    .POSTrReceipt = 1 'POINT OF SALE TRANSACTION RECEIPT
                    If .POSTrReceipt = 1 Then
                        .POSTrReceiptENQ = 1 : .POSTrReceiptDAT = 1 : .POSTrReceiptMOD = 1 'POINT OF SALE TRANSACTION RECEIPT (ENQ, DEL, MOD)
                    End If
                    .POSTrSalesReturns = 1 'POINT OF SALE TRANSACTION SALES RETURN
                    If .POSTrSalesReturns = 1 Then
                        .POSTrSalesReturnsENQ = 1 : .POSTrSalesReturnsDAT = 1 : .POSTrSalesReturnsMOD = 1 'POINT OF SALE TRANSACTION SALES RETURN (ENQ, DEL, MOD)
                    End If
                    .POSTrProformaInvoice = 1 'POINT OF SALE TRANSACTION PROFORMA INVOICE 
                    If .POSTrProformaInvoice = 1 Then
                        .POSTrProformaInvoiceENQ = 1 : .POSTrProformaInvoiceDAT = 1 : .POSTrProformaInvoiceMOD = 1 'POINT OF SALE TRANSACTION PROFORMA INVOICE  (ENQ, DEL, MOD)
                    End If
                    .POSTrSalesOrder = 1 'POINT OF SALE TRANSACTION SALES ORDER
                    If .POSTrSalesOrder = 1 Then
                        .POSTrSalesOrderENQ = 1 : .POSTrSalesOrderDAT = 1 : .POSTrSalesOrderMOD = 1 'POINT OF SALE TRANSACTION SALES ORDER (ENQ, DEL, MOD)
                    End If
                    .POSTrCustOpBal = 1
                    .POSTrManPriceList = 1
                    .POSTrExpensesManager = 1
                    If .POSTrExpensesManager = 1 Then
                        .POSTrExpensesManagerENQ = 1 : .POSTrExpensesManagerDAT = 1 : .POSTrExpensesManagerMOD = 1
                    End If
                    .POSTrCustomerLoyalty = 1
                    .POSTrSendSMS = 1
                End If
                .POSProc = 1 'POINT OF SALE PROCESSES
                If .POSProc = 1 Then
                    ' Reposting and the year-end process are both written inside POSProc with no
                    ' further gate.
                    .POSProcRepost = 1 'POINT OF SALE PROCESS(POST TO GL)
                    .POSProcEndYear = 1
                End If
                .POSRpt = 1 'POINT OF SALE REPORT
                If .POSRpt = 1 Then
                    .POSRptSalesRpt = 1 'POINT OF SALE REPORTS SALES REPORT MENU
                    .POSRptSalesSum = 1
                    .POSRptSalesAnal = 1
                    .POSRptSalesSumByDates = 1
                    .POSRptInvoiceRpt = 1
                    .POSRptOutstandingInv = 1
                    .POSRptDebtorsList = 1
                    .POSRptListCustomers = 1
                    .POSRptDebtorsPaymentRpt = 1
                    .POSRptUndeliveredSales = 1
                End If
            End If

            '================================================
            'SCHOOL
            '================================================
            .School = 1
            ' The school module follows the settings, school, processes and reports order, each
            ' gated by School.
            If .School = 1 Then
                .SchoolSettings = 1 'SCHOOL SETTINGS
                If .SchoolSettings = 1 Then
                    .SchoolSettingsEntDef = 1
                    If .SchoolSettingsEntDef = 1 Then
                        .SchoolSettingsEntDefENQ = 1 : .SchoolSettingsEntDefDAT = 1 : .SchoolSettingsEntDefMOD = 1
                    End If
                    .SchoolSettingsParameters = 1 'SCHOOL SETTINGS PARAMETER
                    .SchoolSettingsGradeMgt = 1 : .SchoolSettingsInvRecSet = 1 : .SchoolSettingsTimeTabMgt = 1 : .SchoolSettingsLinkUID = 1
                End If
                .SchoolSchool = 1 'SCHOOL SCHOOL
                If .SchoolSchool = 1 Then
                    ' Student, parent, invoice and receipt screens each set their menu flag and
                    ' trio on one line with no inner If; the flags that follow are single menu
                    ' flags without a trio.
                    .SchoolSchoolStudMgt = 1 : .SchoolSchoolStudMgtENQ = 1 : .SchoolSchoolStudMgtDAT = 1 : .SchoolSchoolStudMgtMOD = 1
                    .SchoolSchoolParentMgt = 1 : .SchoolSchoolParentMgtENQ = 1 : .SchoolSchoolParentMgtDAT = 1 : .SchoolSchoolParentMgtMOD = 1
                    .SchoolSchoolScores = 1 : .SchoolSchoolGenResult = 1 : .SchoolSchoolPromotion = 1
                    .SchoolSchoolInvoice = 1 : .SchoolSchoolInvoiceENQ = 1 : .SchoolSchoolInvoiceDAT = 1 : .SchoolSchoolInvoiceMOD = 1
                    .SchoolSchoolReceipt = 1 : .SchoolSchoolReceiptENQ = 1 : .SchoolSchoolReceiptDAT = 1 : .SchoolSchoolReceiptMOD = 1
                    .SchoolSchoolPrefect = 1
                    .SchoolSchoolGradStopAdm = 1
                    .SchoolSchoolAttend = 1
                End If
                .SchoolProc = 1 'SCHOOL PROCESSES
                If .SchoolProc = 1 Then
                    ' Reposting and year end are set together on one line inside SchoolProc.
                    .SchoolProcRepost = 1 : .SchoolProcEndYear = 1
                End If
                .SchoolRpt = 1 'SCHOOL REPORT
                If .SchoolRpt = 1 Then
                    .SchoolRptListStud = 1 : .SchoolRptDebtors = 1
                    .SchoolRptPrintPrefects = 1
                End If
            End If

            '================================================
            'WEIGHTBRIDGE
            '================================================
            .WeightBridge = 1 : 'WEIGHTBRIDGE INDUSTRIAL MODULE
            ' Everything for the weighbridge module is written inside this block, in the same
            ' settings, transaction, process and report order as POS and School.
            If .WeightBridge = 1 Then
                If .WeightBridge = 1 Then
                    .WeightBridgeSettings = 1 'WEIGHTBRIDGE SETTINGS
                    If .WeightBridgeSettings = 1 Then
                        .WeightBridgeSettingsEntDef = 1
                        If .WeightBridgeSettingsEntDef = 1 Then
                            .WeightBridgeSettingsEntDefENQ = 1 : .WeightBridgeSettingsEntDefDAT = 1 : .WeightBridgeSettingsEntDefMOD = 1
                        End If
                        .WeightBridgeSettingsParameters = 1
                        .WeightBridgeSettingsWBSettings = 1
                        .WeightBridgeSettingsAuthorise = 1
                        .WeightBridgeSettingsDefaultPrinter = 1
                    End If
                    .WeightBridgeTr = 1 'WEIGHTBRIDGE TRANSACTION
                    If .WeightBridgeTr = 1 Then
                        ' The customer submenu groups customer records, opening balances, direct
                        ' deposits, discounts and allocations; weight bills and the price list sit
                        ' beside it under WeightBridgeTr.
                        .WeightBridgeTrCust = 1 'WEIGHT BRIDGE TRANSACTION CUSTOMER MENU
                        If .WeightBridgeTrCust = 1 Then
                            .WeightBridgeTrCustCustMgt = 1
                            If .WeightBridgeTrCustCustMgt = 1 Then
                                .WeightBridgeTrCustCustMgtENQ = 1 : .WeightBridgeTrCustCustMgtDAT = 1 : .WeightBridgeTrCustCustMgtMOD = 1
                            End If
                            .WeightBridgeTrCustCustOpBal = 1
                            .WeightBridgeTrCustDirCustDep = 1
                            If .WeightBridgeTrCustDirCustDep = 1 Then
                                .WeightBridgeTrCustDirCustDepENQ = 1 : .WeightBridgeTrCustDirCustDepDAT = 1 : .WeightBridgeTrCustDirCustDepMOD = 1
                            End If
                            ' The discount flag has no trio, while allocation management below
                            ' carries its own enquiry, entry and modify flags.
                            .WeightBridgeTrCustCusDiscountMgt = 1
                            .WeightBridgeTrCustCusAllocMgt = 1
                            If .WeightBridgeTrCustCusAllocMgt = 1 Then
                                .WeightBridgeTrCustCusAllocMgtENQ = 1 : .WeightBridgeTrCustCusAllocMgtDAT = 1 : .WeightBridgeTrCustCusAllocMgtMOD = 1
                            End If
                        End If
                        .WeightBridgeTrGenWeightBill = 1
                        If .WeightBridgeTrGenWeightBill = 1 Then
                            .WeightBridgeTrGenWeightBillENQ = 1 : .WeightBridgeTrGenWeightBillDAT = 1 : .WeightBridgeTrGenWeightBillMOD = 1
                        End If
                        .WeightBridgeTrManPriceList = 1
                    End If
                    .WeightBridgeProc = 1 'WEIGHTBRIDGE PROCESSES
                    If .WeightBridgeProc = 1 Then
                        ' Year end is the only process flag written for the weighbridge module.
                        .WeightBridgeProcEndYear = 1
                    End If
                    .WeightBridgeRpt = 1 'WEIGHTBRIDGE REPORT
                    If .WeightBridgeRpt = 1 Then
                        .WeightBridgeRptSalesRpt = 1 : .WeightBridgeRptSalesSum = 1 : .WeightBridgeRptSalesAnal = 1
                    End If
                End If
            End If

        End With
    End Sub


End Class
