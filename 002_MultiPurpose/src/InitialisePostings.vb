''' <summary>
''' Voucher posting: turns a saved voucher into its ledger lines. The caller fills ds with the
''' voucher's item table (named after the routine, e.g. "Sales", "JournalVoucher", "SuppInvoice"),
''' opens the posting transactions it needs and commits them after a routine returns with
''' ErrorInd not "Y". GL and bank lines go through GLPostConn/GLTx, stock, customer, vendor and
''' sales lines through StockPostConn/StockTx, student and member lines through Conn/Tx.
''' VarAction "MODIFY" and "DELETE" first remove the lines the voucher posted before; "DELETE"
''' stops there. Every GL voucher must balance: its debits must equal its credits.
''' </summary>
Module InitialisePostings

    ''' <summary>
    ''' Shared by every routine here and set by the caller before each posting. Items reads the
    ''' named item table from it, and a missing DataSet or table gives no rows, so a routine then
    ''' writes only its voucher-level lines.
    ''' </summary>
    Public ds As DataSet

    ''' <summary>
    ''' Running totals of the current voucher's GL lines. GLStart zeroes them, GLLine adds each
    ''' posted amount to one side, and GLBalanced compares them. They are module-level and shared by
    ''' every routine, so one voucher's GL lines must be written and checked before another voucher
    ''' starts.
    ''' </summary>
    Private GLDebits As Double
    ''' <summary>
    ''' A negative amount posted on the debit side is added here, and a negative credit goes to
    ''' GLDebits; see GLLine.
    ''' </summary>
    Private GLCredits As Double

    '=============================================================================================
    ' General ledger
    '=============================================================================================

    ''' <summary>
    ''' Journal voucher: each "JournalVoucher" row debits ItemDebit or credits ItemCredit to its
    ''' GLAccount.
    ''' </summary>
    Public Sub JVs(ByVal VarAction As Object, ByRef Msg As Object, ByRef ErrorInd As Object, ByVal VoucherNo As Object, ByVal TransDate As Object, _
                   ByVal Desc As Object, ByVal CurrencyCode As Object, ByVal ExchangeRate As Object)
        ' Source tags every GL line this routine writes. GLDebitCreditDelete uses it together with
        ' the voucher number, so MODIFY and DELETE find only this voucher's journal-voucher lines.
        Const Source As String = "Journal Voucher"
        Try
            ' On MODIFY the old lines are deleted and the voucher is posted again in full. On
            ' DELETE the routine stops after the deletion, so no balance check runs.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then GLDebitCreditDelete(frmParent.CoyCode, frmParent.AcctYear, VoucherNo, Source)
            If VarAction = "DELETE" Then Exit Sub
            GLStart()
            ' Each row is offered to GLLine twice, once per side, and both lines share the row's
            ' SN as serial number. GLLine skips a zero amount, so a row with only ItemDebit filled
            ' yields a single debit line.
            For Each r As DataRow In Items("JournalVoucher")
                ' A failed line exits at once and keeps the Msg and ErrorInd that GLDebitCredit
                ' set. The caller sees the error, and the later lines are not written.
                If Not GLLine(VoucherNo, r("GLAccount"), r("SN"), "", PostNum(r("ItemDebit")), TransDate, "D", Desc, Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
                If Not GLLine(VoucherNo, r("GLAccount"), r("SN"), "", PostNum(r("ItemCredit")), TransDate, "C", Desc, Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
            Next
            ' Example: rows debiting 500 and crediting 300 and 200 give debits 500 and credits
            ' 500, so ErrorInd stays clear. A credit of 250 instead of 200 leaves 500 against 450
            ' and sets ErrorInd to "Y".
            GLBalanced(Source, VoucherNo, Msg, ErrorInd)
        Catch ex As Exception
            ' Exceptions become Msg and ErrorInd "Y" instead of being thrown. Every public routine
            ' here does the same, so callers must check ErrorInd.
            Msg = ex.Message : ErrorInd = "Y"
        End Try
    End Sub

    ''' <summary>
    ''' Payment voucher: each "Payments" row debits its GLAccount; the paying bank or cash GL
    ''' account is credited with the total. A bank payment also writes a withdrawal to
    ''' BankTransactions, and a payment to a vendor (CustomerMode "Vendor") debits the vendor.
    ''' </summary>
    Public Sub Payments(ByVal VarAction As Object, ByRef Msg As Object, ByRef ErrorInd As Object, ByVal ChequeNo As Object, ByVal VoucherNo As Object, _
                        ByVal TotalAmount As Object, ByVal TransDate As Object, ByVal Desc As Object, ByVal CurrencyCode As Object, ByVal ExchangeRate As Object, _
                        ByVal PaymentMode As Object, ByVal PaymentCode As Object, ByVal CustomerMode As Object, ByVal CustomerCode As Object, _
                        ByVal BankGLAcct As Object, ByVal PostedDate As Object)
        ' Source keys the GL, bank and vendor lines alike, so the three deletes below remove
        ' exactly what this routine wrote for the voucher.
        Const Source As String = "Payment"
        Try
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                GLDebitCreditDelete(frmParent.CoyCode, frmParent.AcctYear, VoucherNo, Source)
                BankDelete(VoucherNo, Source)
                ' Vendor lines live on the stock connection. They are removed only when
                ' PostConnOpen reports it open, which is the same condition that guards writing
                ' them below.
                If PostConnOpen(frmParent.StockPostConn) Then PartyDelete("VendorTransactions", VoucherNo, Source)
            End If
            If VarAction = "DELETE" Then Exit Sub

            Dim BankCode As Object = ""
            ' BankCode comes back non-empty only when PaymentCode is found in GLBanks and
            ' PaymentMode is not "Cash". Only then is a BankTransactions withdrawal written.
            Dim PayAccount As Object = BankCashAccount(PaymentMode, PaymentCode, BankCode)
            ' An explicit BankGLAcct wins; the looked-up account is used only when none was
            ' passed.
            If Convert.ToString(BankGLAcct) = "" Then BankGLAcct = PayAccount

            GLStart()
            Dim Total As Double = 0
            ' n keeps the SN of the last row read, so the balancing credit is numbered after it.
            ' For example, rows with SN 1, 2 and 3 put the bank line at serial 4.
            Dim n As Integer = 0
            For Each r As DataRow In Items("Payments")
                n = PostNum(r("SN"))
                If Not GLLine(VoucherNo, r("GLAccount"), r("SN"), ChequeNo, PostNum(r("ItemAmount")), TransDate, "D", r("ItemDesc"), Source, CurrencyCode, ExchangeRate, Msg, ErrorInd, PostedDate) Then Exit Sub
                Total = Total + PostNum(r("ItemAmount"))
            Next
            ' Example: rows of 120 and 80 debit 200 in all, and the bank account is credited 200.
            ' With no rows, Total is 0 and GLLine skips the credit.
            If Not GLLine(VoucherNo, BankGLAcct, n + 1, ChequeNo, Total, TransDate, "C", Desc, Source, CurrencyCode, ExchangeRate, Msg, ErrorInd, PostedDate) Then Exit Sub
            If Not GLBalanced(Source, VoucherNo, Msg, ErrorInd) Then Exit Sub

            ' The withdrawal is written only after the balance check has passed.
            If BankCode <> "" Then BankLine(BankCode, VoucherNo, ChequeNo, Source, TransDate, 0, Total)
            If CustomerMode = "Vendor" And Convert.ToString(CustomerCode) <> "" And PostConnOpen(frmParent.StockPostConn) Then
                ' The vendor is debited with TotalAmount as passed in, not with the Total summed
                ' from the rows.
                PartyLine("VendorTransactions", "VendorNo", CustomerCode, VoucherNo, Source, TransDate, "D", TotalAmount, Desc, "")
            End If
        Catch ex As Exception
            Msg = ex.Message : ErrorInd = "Y"
        End Try
    End Sub

    ''' <summary>
    ''' Cash lodgement: each "CashLodgement" row debits its bank (a GLBanks code or a GL account)
    ''' and writes a deposit to BankTransactions; the cash account is credited with the total.
    ''' </summary>
    Public Sub CashLodgement(ByVal VarAction As Object, ByRef Msg As Object, ByRef ErrorInd As Object, ByVal VoucherNo As Object, ByVal TotalAmount As Object, _
                             ByVal TransDate As Object, ByVal Desc As Object, ByVal CurrencyCode As Object, ByVal ExchangeRate As Object, ByVal CashAccount As Object)
        Const Source As String = "Cash Lodgement"
        Try
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                GLDebitCreditDelete(frmParent.CoyCode, frmParent.AcctYear, VoucherNo, Source)
                BankDelete(VoucherNo, Source)
            End If
            If VarAction = "DELETE" Then Exit Sub

            Dim CashCode As Object = ""
            ' Mode "Cash" makes BankCashAccount look only in GLCash. When CashAccount is not a
            ' cash code there, the value itself is used as the GL account.
            Dim CashGL As Object = BankCashAccount("Cash", CashAccount, CashCode)
            If Convert.ToString(CashGL) = "" Then CashGL = CashAccount

            GLStart()
            Dim Total As Double = 0
            Dim n As Integer = 0
            For Each r As DataRow In Items("CashLodgement")
                Dim BankCode As Object = ""
                ' BankGLAccountCode may be a GLBanks code or a GL account. Example: "B01" found in
                ' GLBanks gives that bank's GL account and BankCode "B01". A GL account such as
                ' "1200" is not found, so it is used as is, and BankOfAccount finds the bank, if
                ' any, that owns it.
                Dim BankGL As Object = BankCashAccount("Bank", r("BankGLAccountCode"), BankCode)
                If Convert.ToString(BankGL) = "" Then
                    BankGL = r("BankGLAccountCode")
                    BankCode = BankOfAccount(BankGL)
                End If
                n = PostNum(r("SN"))
                If Not GLLine(VoucherNo, BankGL, r("SN"), "", PostNum(r("ItemAmount")), TransDate, "D", r("ItemDesc"), Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
                ' Deposits are written row by row inside the loop, before the balance check,
                ' whereas Payments writes its bank line only after the check.
                If BankCode <> "" Then BankLine(BankCode, VoucherNo, "", Source, TransDate, PostNum(r("ItemAmount")), 0)
                Total = Total + PostNum(r("ItemAmount"))
            Next
            ' The cash credit takes the serial after the last row's SN and the sum of all rows,
            ' which balances the per-row bank debits.
            If Not GLLine(VoucherNo, CashGL, n + 1, "", Total, TransDate, "C", Desc, Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
            GLBalanced(Source, VoucherNo, Msg, ErrorInd)
        Catch ex As Exception
            Msg = ex.Message : ErrorInd = "Y"
        End Try
    End Sub

    ''' <summary>
    ''' Mobile money transfer: the bank or cash account receives amount plus charges, the mobile
    ''' money account is credited with the amount and the income account with the charges.
    ''' </summary>
    Public Sub MobileMoney(ByVal VarAction As Object, ByRef Msg As Object, ByRef ErrorInd As Object, ByVal VoucherNo As Object, ByVal Amount As Object, _
                           ByVal Charges As Object, ByVal TransDate As Object, ByVal BankCashAcct As Object, ByVal SalesAcct As Object, _
                           ByVal MobileMoneyAcct As Object, ByVal CurrencyCode As Object, ByVal ExchangeRate As Object)
        Const Source As String = "Mobile Money"
        Try
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then GLDebitCreditDelete(frmParent.CoyCode, frmParent.AcctYear, VoucherNo, Source)
            If VarAction = "DELETE" Then Exit Sub
            ' Charges may be zero without a sales account, because GLLine then skips the charges
            ' line. Any nonzero charge needs SalesAcct.
            If Convert.ToString(BankCashAcct) = "" Or Convert.ToString(MobileMoneyAcct) = "" Or (PostNum(Charges) <> 0 And Convert.ToString(SalesAcct) = "") Then
                Msg = "Mobile Money GL Accounts are not complete, please go to Parameters and provide them"
                ErrorInd = "Y"
                Exit Sub
            End If
            GLStart()
            ' Example: Amount 1000 and Charges 50 debit the bank or cash account 1050, and credit
            ' 1000 to mobile money and 50 to the income account, so both totals are 1050.
            If Not GLLine(VoucherNo, BankCashAcct, 1, "", PostNum(Amount) + PostNum(Charges), TransDate, "D", "Mobile Money Transfer", Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
            If Not GLLine(VoucherNo, MobileMoneyAcct, 2, "", PostNum(Amount), TransDate, "C", "Mobile Money Transfer", Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
            If Not GLLine(VoucherNo, SalesAcct, 3, "", PostNum(Charges), TransDate, "C", "Mobile Money Charges", Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
            GLBalanced(Source, VoucherNo, Msg, ErrorInd)
        Catch ex As Exception
            Msg = ex.Message : ErrorInd = "Y"
        End Try
    End Sub

    '=============================================================================================
    ' Receivables and payables
    '=============================================================================================

    ''' <summary>
    ''' Sales, invoice or weight bill. Writes the SalesTransactions header (SerialNo 0) and one row
    ''' per "Sales" item, the customer line for a registered customer ("S" for a cash sale, "D"
    ''' for credit), loyalty points, the stock lines of the "DeliveryNote" table when POS delivers
    ''' on sale, and, when PostSales is "Yes", the GL lines: the paying accounts (or receivables)
    ''' are debited, VAT and sales credited, and item cost moved from inventory to cost of sales.
    ''' </summary>
    Public Sub Sales(ByVal VarAction As Object, ByRef Msg As Object, ByRef ErrorInd As Object, ByVal ChequeNo As Object, ByVal VoucherNo As Object, _
                     ByVal TransSource As Object, ByVal Amount As Object, ByVal TransDate As Object, ByVal Desc As Object, ByVal CurrencyCode As Object, _
                     ByVal ExchangeRate As Object, ByVal PaymentMode As Object, ByVal PaymentCode As Object, ByVal PostSales As Object, _
                     ByVal CustomerType As Object, ByVal CustomerCode As Object, ByVal UserID As Object, ByVal ServiceMan As Object, _
                     ByVal Discount As Object, ByVal VAT As Object, ByVal Commission As Object, ByVal TotalItems As Object, ByVal SalesGLAccount As Object, _
                     ByVal OpDate As Object, ByVal QtyDescription As Object, ByVal ReceivablesAcct As Object, ByVal CostOfSalesAcct As Object, _
                     ByVal TotalPoints As Object, ByVal ReceiptPrint As Object, ByVal RewardPoints As Object, ByVal PaymentModeSplit As Object, _
                     ByVal BankCashGL1 As Object, ByVal BankCashGL2 As Object, ByVal BankCashAmount1 As Object, ByVal BankCashAmount2 As Object, _
                     ByVal BankCashCheque1 As Object, ByVal BankCashCheque2 As Object)
        Dim Source As Object = TransSource
        ' Decided once, before any posting. GL lines are deleted and written only when PostSales
        ' reads as yes and the GL connection is open; the sales, customer, loyalty and stock lines
        ' are handled either way.
        Dim PostGL As Boolean = Wanted(PostSales) And PostConnOpen(frmParent.GLPostConn)
        Try
            ' MODIFY and DELETE clear every table this routine writes to for this voucher and
            ' Source, so a re-post does not duplicate rows.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                If PostGL Then GLDebitCreditDelete(frmParent.CoyCode, frmParent.AcctYear, VoucherNo, Source)
                PostExec(frmParent.StockPostConn, frmParent.StockTx, "delete from SalesTransactions where CompanyCode=? and AcctYear=? and VoucherNumber=? and TransSource=?", _
                         frmParent.CoyCode, frmParent.AcctYear, VoucherNo, Source)
                PostExec(frmParent.StockPostConn, frmParent.StockTx, "delete from LoyaltyCustomerTrans where CompanyCode=? and AcctYear=? and VoucherNumber=? and TransSource=?", _
                         frmParent.CoyCode, frmParent.AcctYear, VoucherNo, Source)
                PartyDelete("CustomerTransactions", VoucherNo, Source)
                StockDelete(VoucherNo, Source)
            End If
            If VarAction = "DELETE" Then Exit Sub
            ' The date is checked only after the old lines are removed. A MODIFY with a bad date
            ' therefore still deletes and returns ErrorInd "Y".
            If Not IsDate(TransDate) Then
                Msg = "Transaction Date-> " & TransDate & " is not a valid date" : ErrorInd = "Y" : Exit Sub
            End If
            ' A missing or zero exchange rate becomes 1, so the rows stored below never carry a
            ' rate of 0.
            If Num0(ExchangeRate) Then ExchangeRate = 1
            Dim OpDateValue As Object = Now
            ' OPDateTime falls back to the current time when OpDate is not a date.
            If IsDate(OpDate) Then OpDateValue = CDate(OpDate)

            ' Sales lines: the header and one row per item, each carrying the header's fields.
            Dim SalesSql As String = "insert into SalesTransactions(CompanyCode,AcctYear,VoucherNumber,SerialNo,TransSource,TransDate,Description," & _
                "CustomerType,CustomerCode,PaymentMode,SalesMan,UserID,Discount,VAT,Commission,TotalAmount,ItemAmount,StockItem," & _
                "SalesLocations,ItemQty,BulkRetFact,CostPrice,CurrencyCode,ExchangeRate,OPDateTime,PaymentModeStr) " & _
                "values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            ' The header row has SerialNo 0 and carries the voucher totals. Amount goes into both
            ' TotalAmount and ItemAmount, the item fields are blank or zero, and BulkRetFact is 1.
            PostExec(frmParent.StockPostConn, frmParent.StockTx, SalesSql, frmParent.CoyCode, frmParent.AcctYear, VoucherNo, 0, Source, CDate(TransDate), _
                     Text0(Desc), Text0(CustomerType), Text0(CustomerCode), Text0(PaymentMode), Text0(ServiceMan), Text0(UserID), PostNum(Discount), _
                     PostNum(VAT), PostNum(Commission), PostNum(Amount), PostNum(Amount), "", "", 0, 1, 0, CurrencyCode, PostNum(ExchangeRate), OpDateValue, _
                     Text0(PaymentModeSplit))
            For Each r As DataRow In Items("Sales")
                ' Item rows repeat the voucher's Amount as TotalAmount and leave VAT and
                ' Commission at 0, so those figures sit only on the header. ItemDiscount is 0 when
                ' the table has no such column.
                PostExec(frmParent.StockPostConn, frmParent.StockTx, SalesSql, frmParent.CoyCode, frmParent.AcctYear, VoucherNo, CInt(PostNum(r("SN"))), _
                         Source, CDate(TransDate), Text0(Desc), Text0(CustomerType), Text0(CustomerCode), Text0(PaymentMode), Text0(ServiceMan), Text0(UserID), _
                         ColNum(r, "ItemDiscount"), 0, 0, PostNum(Amount), PostNum(r("ItemAmount")), Text0(r("StockItem")), Text0(r("ItemLocation")), _
                         PostNum(r("ItemQty")), PostNum(r("BulkRetFact")), PostNum(r("CostPrice")), CurrencyCode, PostNum(ExchangeRate), OpDateValue, "")
            Next

            ' Customer and loyalty lines for a registered customer.
            If CustomerType = "Registered" And Convert.ToString(CustomerCode) <> "" Then
                Dim DC As String = "D"
                ' Only Source "Sales" marks the customer line "S"; an invoice or any other source
                ' posts a plain debit.
                If Source = "Sales" Then DC = "S"
                PartyLine("CustomerTransactions", "CustomerNo", CustomerCode, VoucherNo, Source, TransDate, DC, Amount, Desc, QtyDescription)
                ' Points earned are credited to the customer and points spent debited, as POSSales.GetCustLoyaltyBalance counts them.
                If PostNum(TotalPoints) > 0 Then LoyaltyLine(CustomerCode, VoucherNo, Source, TransDate, "C", TotalPoints)
                ' Reward points are deducted only when ReceiptPrint reads as yes; earned points
                ' are credited whenever they are above 0.
                If Wanted(ReceiptPrint) And PostNum(RewardPoints) > 0 Then LoyaltyLine(CustomerCode, VoucherNo, Source, TransDate, "D", RewardPoints)
            End If

            ' Stock leaves the location on sale when POS delivers items on sales.
            If (Source = "Sales" Or Source = "Invoice") And frmParent.POSDeliverItemsOnSales = "Yes" Then
                For Each r As DataRow In Items("DeliveryNote")
                    ' Each delivery row is credited at its own location with amount 0. The first
                    ' stock error stops the loop with ErrorInd already set.
                    StockDebitCredit(VoucherNo, r("SN"), r("StockItem"), r("ItemLocation"), r("ItemQty"), r("BulkRetFact"), 0, TransDate, "C", Source, Msg, ErrorInd)
                    If ErrorInd = "Y" Then Exit Sub
                Next
            End If

            ' From here on only GL lines are written; without GL posting the voucher ends after
            ' its operational lines.
            If Not PostGL Then Exit Sub
            ' Blank accounts fall back to the defaults held on frmParent.
            If Convert.ToString(SalesGLAccount) = "" Then SalesGLAccount = frmParent.POSSalesGLAccount
            If Convert.ToString(ReceivablesAcct) = "" Then ReceivablesAcct = frmParent.ReceivablesAccount
            If Convert.ToString(CostOfSalesAcct) = "" Then CostOfSalesAcct = frmParent.CostOfSalesAccount
            Desc = Text0(Desc)
            ' An empty description becomes Source plus voucher number, e.g. "Sales 1045".
            If Desc = "" Then Desc = Source & " " & VoucherNo

            GLStart()
            Dim Received As Double = 0
            ' Voucher-level GL serials start at 900, apart from the item SN values that the cost
            ' lines below use. The sales credit itself is numbered 0.
            Dim n As Integer = 900
            ' A split cash sale debits the two paying accounts with their own amounts and cheque
            ' numbers; GLLine skips a zero second amount. Any other sale debits receivables with
            ' Amount.
            If Source = "Sales" And Convert.ToString(BankCashGL1) <> "" Then
                If Not GLLine(VoucherNo, BankCashGL1, n, BankCashCheque1, PostNum(BankCashAmount1), TransDate, "D", Desc, Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
                If Not GLLine(VoucherNo, BankCashGL2, n + 1, BankCashCheque2, PostNum(BankCashAmount2), TransDate, "D", Desc, Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
                ' Received, not Amount, drives the credit side, so a split sale balances on what
                ' the two accounts took in. For example, 700 and 460 give Received 1160.
                Received = PostNum(BankCashAmount1) + PostNum(BankCashAmount2)
            Else
                Received = PostNum(Amount)
                If Not GLLine(VoucherNo, ReceivablesAcct, n, ChequeNo, Received, TransDate, "D", Desc, Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
            End If
            Dim SalesValue As Double = Received
            ' VAT is split off only when it is positive and a VAT account is set; otherwise the
            ' whole receipt is credited to sales. Example: Received 1160 with VAT 160 credits 160
            ' to VAT and 1000 to sales.
            If PostNum(VAT) > 0 And Convert.ToString(frmParent.VATAccount) <> "" Then
                If Not GLLine(VoucherNo, frmParent.VATAccount, n + 2, "", PostNum(VAT), TransDate, "C", "VAT Payable", Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
                SalesValue = SalesValue - PostNum(VAT)
            End If
            If Not GLLine(VoucherNo, SalesGLAccount, 0, "", SalesValue, TransDate, "C", Desc, Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub

            ' Cost of the items sold: each item's inventory account is credited with its cost.
            Dim CostOfSales As Double = 0
            ' Without a cost of sales account no cost lines are written. Rows lacking a GL account
            ' or with zero CostPrice are left out of both sides, so the item credits and the total
            ' debit below always match.
            If Convert.ToString(CostOfSalesAcct) <> "" Then
                For Each r As DataRow In Items("Sales")
                    If Text0(r("GLAccount")) <> "" And PostNum(r("CostPrice")) <> 0 Then
                        ' CostPrice is posted as it stands in the row; it is not multiplied by
                        ' ItemQty here.
                        If Not GLLine(VoucherNo, r("GLAccount"), r("SN"), "", PostNum(r("CostPrice")), TransDate, "C", "Cost Price for Item Code-> " & r("StockItem"), Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
                        CostOfSales = CostOfSales + PostNum(r("CostPrice"))
                    End If
                Next
                ' Example: item costs of 600 and 200 credit their inventory accounts, and cost of
                ' sales is debited 800.
                If Not GLLine(VoucherNo, CostOfSalesAcct, n + 3, "", CostOfSales, TransDate, "D", "Posting to Cost of sales account", Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
            End If
            GLBalanced(Source, VoucherNo, Msg, ErrorInd)
        Catch ex As Exception
            Msg = ex.Message : ErrorInd = "Y"
        End Try
    End Sub

    ''' <summary>
    ''' Receipt (ARP, POS, direct customer deposit, school, church): credits the payer (customer,
    ''' student or member) and, when PostGL is "Y"/"Yes", debits the receiving bank or cash
    ''' account and credits each "Receipts" row's GL account (receivables when the row has none).
    ''' </summary>
    Public Sub Receipts(ByVal VarAction As Object, ByRef Msg As Object, ByRef ErrorInd As Object, ByVal ChequeNo As Object, ByVal VoucherNo As Object, _
                        ByVal ModuleName As Object, ByVal TransSource As Object, ByVal Amount As Object, ByVal TransDate As Object, ByVal Desc As Object, _
                        ByVal CurrencyCode As Object, ByVal ExchangeRate As Object, ByVal ReceivingMode As Object, ByVal ReceivingCode As Object, _
                        ByVal PostGL As Object, ByVal CustomerCode As Object, ByVal AcademicSession As Object, ByVal StudentClass As Object, _
                        ByVal Term As Object, ByVal BankAccountNo As Object)
        ' The GL, bank and payer lines are all keyed by ModuleName. TransSource only picks which
        ' payer table and connection are used.
        Dim Source As Object = ModuleName
        Dim GL As Boolean = Wanted(PostGL) And PostConnOpen(frmParent.GLPostConn)
        Try
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                If GL Then
                    GLDebitCreditDelete(frmParent.CoyCode, frmParent.AcctYear, VoucherNo, Source)
                    BankDelete(VoucherNo, Source)
                End If
                ' The payer line is removed whether or not GL posting is on, because it is written
                ' in both cases below.
                PayerDelete(TransSource, VoucherNo, Source)
            End If
            If VarAction = "DELETE" Then Exit Sub

            If Convert.ToString(CustomerCode) <> "" Then
                ' SCHOOL and CHURCH payers are written on frmParent.Conn; all others go to
                ' CustomerTransactions on the stock connection. Each is a credit of the full
                ' Amount.
                Select Case TransSource
                    Case "SCHOOL"
                        PostExec(frmParent.Conn, frmParent.Tx, "insert into StudentTransactions(CompanyCode,AcctYear,StudentNo,VoucherNumber,TransSource," & _
                                 "TransDate,DebitCredit,TransAmount,ItemDesc,AcademicSession,StudentClass,Term) values(?,?,?,?,?,?,?,?,?,?,?,?)", _
                                 frmParent.CoyCode, frmParent.AcctYear, CustomerCode, VoucherNo, Source, CDate(TransDate), "C", PostNum(Amount), _
                                 Text0(Desc), Text0(AcademicSession), Text0(StudentClass), Text0(Term))
                    Case "CHURCH"
                        PartyLineOn(frmParent.Conn, frmParent.Tx, "MemberTransactions", "MemberNo", CustomerCode, VoucherNo, Source, TransDate, "C", Amount, Desc)
                    Case Else
                        PartyLine("CustomerTransactions", "CustomerNo", CustomerCode, VoucherNo, Source, TransDate, "C", Amount, Desc, "")
                End Select
            End If

            If Not GL Then Exit Sub
            Dim BankCode As Object = ""
            Dim ReceivingGL As Object = BankCashAccount(ReceivingMode, ReceivingCode, BankCode)
            ' A receiving code found in neither GLBanks nor GLCash stops GL posting with an error,
            ' after the payer line has already been written.
            If Convert.ToString(ReceivingGL) = "" Then
                Msg = "There is no GL Account registered for Receiving Account Code-> " & ReceivingCode
                ErrorInd = "Y"
                Exit Sub
            End If
            Dim Receivable As Object = frmParent.ReceivablesAccount
            ' Church receipts with no row account are credited to the vows receivable instead of
            ' the general receivables account.
            If TransSource = "CHURCH" Then Receivable = frmParent.ChurchVowsReceivables

            GLStart()
            Dim Total As Double = 0
            Dim Rows As DataRow() = Items("Receipts")
            For Each r As DataRow In Rows
                Dim Account As Object = r("GLAccount")
                ' A row with no GL account credits the receivable account chosen above.
                If Text0(Account) = "" Then Account = Receivable
                If Not GLLine(VoucherNo, Account, r("SN"), ChequeNo, PostNum(r("ItemAmount")), TransDate, "C", r("ItemDesc"), Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
                Total = Total + PostNum(r("ItemAmount"))
            Next
            ' With no rows, the whole Amount is credited to the receivable at serial 1. When rows
            ' exist, Amount is not used on the GL side. Example: rows of 300 and 200 credit 500,
            ' and the receiving account is debited 500.
            If Rows.Length = 0 Then
                Total = PostNum(Amount)
                If Not GLLine(VoucherNo, Receivable, 1, ChequeNo, Total, TransDate, "C", Desc, Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
            End If
            If Not GLLine(VoucherNo, ReceivingGL, 0, ChequeNo, Total, TransDate, "D", Desc, Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
            If Not GLBalanced(Source, VoucherNo, Msg, ErrorInd) Then Exit Sub
            ' The bank deposit is written only for a GLBanks code, and only after the voucher
            ' balances.
            If BankCode <> "" Then BankLine(BankCode, VoucherNo, ChequeNo, Source, TransDate, Total, 0)
        Catch ex As Exception
            Msg = ex.Message : ErrorInd = "Y"
        End Try
    End Sub

    ''' <summary>
    ''' Debit note (TransType "DebitNote") or credit note ("CreditNote") to a customer. A debit
    ''' note debits the customer and receivables and credits each "DBCRNote" row's account; a
    ''' credit note does the reverse.
    ''' </summary>
    Public Sub DBCRNote(ByVal TransType As Object, ByVal VarAction As Object, ByRef Msg As Object, ByRef ErrorInd As Object, ByVal VoucherNo As Object, _
                        ByVal Amount As Object, ByVal TransDate As Object, ByVal Desc As Object, ByVal CurrencyCode As Object, ByVal ExchangeRate As Object, _
                        ByVal CustomerCode As Object, ByVal Beneficiary As Object, ByVal PostGL As Object, ByVal ReceivablesAcct As Object)
        Dim Source As Object = TransType
        Dim GL As Boolean = Wanted(PostGL) And PostConnOpen(frmParent.GLPostConn)
        Try
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                If GL Then GLDebitCreditDelete(frmParent.CoyCode, frmParent.AcctYear, VoucherNo, Source)
                PartyDelete("CustomerTransactions", VoucherNo, Source)
            End If
            If VarAction = "DELETE" Then Exit Sub
            Dim CustomerSide As String = "D"
            Dim ItemSide As String = "C"
            ' Example: a credit note with rows of 40 and 60 debits each row's account and credits
            ' receivables 100. A debit note posts the same amounts on the opposite sides.
            If TransType = "CreditNote" Then CustomerSide = "C" : ItemSide = "D"
            ' The customer line takes the same side as receivables, so the customer ledger and the
            ' GL move together.
            If Convert.ToString(CustomerCode) <> "" Then PartyLine("CustomerTransactions", "CustomerNo", CustomerCode, VoucherNo, Source, TransDate, CustomerSide, Amount, Desc, "")

            If Not GL Then Exit Sub
            ' A blank receivables account falls back to frmParent.ReceivablesAccount.
            If Convert.ToString(ReceivablesAcct) = "" Then ReceivablesAcct = frmParent.ReceivablesAccount
            GLStart()
            Dim Total As Double = 0
            For Each r As DataRow In Items("DBCRNote")
                If Not GLLine(VoucherNo, r("GLAccount"), r("SN"), "", PostNum(r("ItemAmount")), TransDate, ItemSide, r("ItemDesc"), Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
                Total = Total + PostNum(r("ItemAmount"))
            Next
            If Not GLLine(VoucherNo, ReceivablesAcct, 0, "", Total, TransDate, CustomerSide, Desc, Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
            GLBalanced(Source, VoucherNo, Msg, ErrorInd)
        Catch ex As Exception
            Msg = ex.Message : ErrorInd = "Y"
        End Try
    End Sub

    ''' <summary>
    ''' Returned sales: the items go back into stock ("SalesReturns" table), a registered
    ''' customer is credited, and when sales post to the GL the returns (or sales) account is
    ''' debited and receivables credited.
    ''' </summary>
    Public Sub SalesReturns(ByVal VarAction As Object, ByRef Msg As Object, ByRef ErrorInd As Object, ByVal VoucherNo As Object, ByVal TotalValue As Object, _
                            ByVal TransDate As Object, ByVal CustomerType As Object, ByVal CustomerCode As Object)
        Const Source As String = "Sales Returns"
        ' Unlike Sales, GL posting here follows frmParent.PostSales and needs the exact text
        ' "Yes".
        Dim GL As Boolean = frmParent.PostSales = "Yes" And PostConnOpen(frmParent.GLPostConn)
        Try
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                StockDelete(VoucherNo, Source)
                PartyDelete("CustomerTransactions", VoucherNo, Source)
                If GL Then GLDebitCreditDelete(frmParent.CoyCode, frmParent.AcctYear, VoucherNo, Source)
            End If
            If VarAction = "DELETE" Then Exit Sub
            For Each r As DataRow In Items("SalesReturns")
                ' Returned items are debited back into their locations with amount 0; the first
                ' stock error stops the loop.
                StockDebitCredit(VoucherNo, r("SN"), r("StockItem"), r("ItemLocation"), r("ItemQty"), r("BulkRetFact"), 0, TransDate, "D", Source, Msg, ErrorInd)
                If ErrorInd = "Y" Then Exit Sub
            Next
            Dim Registered As Boolean = CustomerType = "Registered" And Convert.ToString(CustomerCode) <> ""
            If Registered Then PartyLine("CustomerTransactions", "CustomerNo", CustomerCode, VoucherNo, Source, TransDate, "C", TotalValue, "Sales Returns", "")

            ' GL lines are written only for a registered customer; any other return changes stock
            ' only.
            If Not GL Or Not Registered Then Exit Sub
            Dim ReturnsAccount As Object = frmParent.POSCreditNoteAccount
            If Convert.ToString(ReturnsAccount) = "" Then ReturnsAccount = frmParent.POSSalesGLAccount
            GLStart()
            ' These GL lines use the base currency at rate 1, whatever currency the sale was in.
            ' Example: TotalValue 250 debits the returns account 250 and credits receivables 250.
            If Not GLLine(VoucherNo, ReturnsAccount, 1, "", PostNum(TotalValue), TransDate, "D", "Sales Returns", Source, frmParent.BaseCurrencyCode, 1, Msg, ErrorInd) Then Exit Sub
            If Not GLLine(VoucherNo, frmParent.ReceivablesAccount, 2, "", PostNum(TotalValue), TransDate, "C", "Sales Returns", Source, frmParent.BaseCurrencyCode, 1, Msg, ErrorInd) Then Exit Sub
            GLBalanced(Source, VoucherNo, Msg, ErrorInd)
        Catch ex As Exception
            Msg = ex.Message : ErrorInd = "Y"
        End Try
    End Sub

    ''' <summary>
    ''' Weight bill allocated to a customer instead of sold: the customer is debited and the
    ''' allocation account credited through receivables; the materials leave stock when a
    ''' "DeliveryNote" table is given.
    ''' </summary>
    Public Sub SalesAllocation(ByVal VarAction As Object, ByRef Msg As Object, ByRef ErrorInd As Object, ByVal VoucherNo As Object, ByVal TransSource As Object, _
                               ByVal Amount As Object, ByVal TransDate As Object, ByVal Desc As Object, ByVal CurrencyCode As Object, ByVal ExchangeRate As Object, _
                               ByVal CustomerCode As Object, ByVal OpDate As Object, ByVal QtyDescription As Object, ByVal ReceivablesAcct As Object, _
                               ByVal AllocationGLAccount As Object, ByVal StockGLAccount As Object, ByVal CostPrice As Object)
        Dim Source As Object = TransSource
        Try
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                ' GL deletion and posting here do not depend on any PostGL flag or connection
                ' check.
                GLDebitCreditDelete(frmParent.CoyCode, frmParent.AcctYear, VoucherNo, Source)
                PartyDelete("CustomerTransactions", VoucherNo, Source)
                StockDelete(VoucherNo, Source)
            End If
            If VarAction = "DELETE" Then Exit Sub
            If Convert.ToString(CustomerCode) <> "" Then PartyLine("CustomerTransactions", "CustomerNo", CustomerCode, VoucherNo, Source, TransDate, "D", Amount, Desc, QtyDescription)
            ' Items gives no rows when ds has no DeliveryNote table, and stock is then left
            ' untouched.
            For Each r As DataRow In Items("DeliveryNote")
                StockDebitCredit(VoucherNo, r("SN"), r("StockItem"), r("ItemLocation"), r("ItemQty"), r("BulkRetFact"), 0, TransDate, "C", Source, Msg, ErrorInd)
                If ErrorInd = "Y" Then Exit Sub
            Next
            If Convert.ToString(ReceivablesAcct) = "" Then ReceivablesAcct = frmParent.ReceivablesAccount
            GLStart()
            ' Example: Amount 400 debits receivables 400 and credits the allocation account 400.
            If Not GLLine(VoucherNo, ReceivablesAcct, 1, "", PostNum(Amount), TransDate, "D", Desc, Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
            If Not GLLine(VoucherNo, AllocationGLAccount, 2, "", PostNum(Amount), TransDate, "C", Desc, Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
            GLBalanced(Source, VoucherNo, Msg, ErrorInd)
        Catch ex As Exception
            Msg = ex.Message : ErrorInd = "Y"
        End Try
    End Sub

    ''' <summary>
    ''' Supplier invoice: the vendor is credited with the invoice total; each "SuppInvoice" row
    ''' debits its DebitAccount and the credit (payables) account takes the total.
    ''' </summary>
    Public Sub SupplierInvoice(ByVal VarAction As Object, ByRef Msg As Object, ByRef ErrorInd As Object, ByVal VendorCode As Object, ByVal VoucherNo As Object, _
                               ByVal ChequeNo As Object, ByVal Amount As Object, ByVal TransDate As Object, ByVal Desc As Object, ByVal CurrencyCode As Object, _
                               ByVal ExchangeRate As Object, ByVal CreditAccount As Object)
        Const Source As String = "Supplier Invoice"
        Try
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                GLDebitCreditDelete(frmParent.CoyCode, frmParent.AcctYear, VoucherNo, Source)
                ' The delete is also narrowed to VendorCode, so only this vendor's line for the
                ' voucher is removed.
                PostExec(frmParent.StockPostConn, frmParent.StockTx, _
                         "delete from VendorTransactions where CompanyCode=? and AcctYear=? and VendorNo=? and VoucherNumber=? and TransSource=?", _
                         frmParent.CoyCode, frmParent.AcctYear, VendorCode, VoucherNo, Source)
            End If
            If VarAction = "DELETE" Then Exit Sub
            ' PartyLine skips a zero Amount, so an invoice with no value writes no vendor line.
            PartyLine("VendorTransactions", "VendorNo", VendorCode, VoucherNo, Source, TransDate, "C", Amount, Desc, "")
            GLStart()
            Dim Total As Double = 0
            Dim n As Integer = 0
            For Each r As DataRow In Items("SuppInvoice")
                n = PostNum(r("SN"))
                If Not GLLine(VoucherNo, r("DebitAccount"), r("SN"), ChequeNo, PostNum(r("ItemAmount")), TransDate, "D", r("ItemDesc"), Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
                Total = Total + PostNum(r("ItemAmount"))
            Next
            ' The credit account takes the sum of the rows at serial n + 1; Amount is used only
            ' for the vendor line.
            If Not GLLine(VoucherNo, CreditAccount, n + 1, ChequeNo, Total, TransDate, "C", Desc, Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
            GLBalanced(Source, VoucherNo, Msg, ErrorInd)
        Catch ex As Exception
            Msg = ex.Message : ErrorInd = "Y"
        End Try
    End Sub

    ''' <summary>
    ''' Student invoice: the student is debited (StudentTransactions on the school connection);
    ''' when invoices post to the GL, receivables is debited and each "StudentInvoice" row's
    ''' SalesAcct credited.
    ''' </summary>
    Public Sub StudentInvoice(ByVal VarAction As Object, ByRef Msg As Object, ByRef ErrorInd As Object, ByVal InvoiceNo As Object, ByVal TransSource As Object, _
                              ByVal Amount As Object, ByVal TransDate As Object, ByVal StudentNo As Object, ByVal StudentName As Object, _
                              ByVal AcademicSession As Object, ByVal StudentClass As Object, ByVal Term As Object, ByVal CurrencyCode As Object, _
                              ByVal ExchangeRate As Object, ByVal PostGL As Object, ByVal ReceivablesAcct As Object)
        Dim Source As Object = TransSource
        Dim GL As Boolean = Wanted(PostGL) And PostConnOpen(frmParent.GLPostConn)
        Try
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                If GL Then GLDebitCreditDelete(frmParent.CoyCode, frmParent.AcctYear, InvoiceNo, Source)
                ' PayerDelete with "SCHOOL" removes the StudentTransactions line on
                ' frmParent.Conn.
                PayerDelete("SCHOOL", InvoiceNo, Source)
            End If
            If VarAction = "DELETE" Then Exit Sub
            ' The student line is written whether or not GL posting is on. Its description is
            ' Source and StudentName joined by " for ".
            PostExec(frmParent.Conn, frmParent.Tx, "insert into StudentTransactions(CompanyCode,AcctYear,StudentNo,VoucherNumber,TransSource," & _
                     "TransDate,DebitCredit,TransAmount,ItemDesc,AcademicSession,StudentClass,Term) values(?,?,?,?,?,?,?,?,?,?,?,?)", _
                     frmParent.CoyCode, frmParent.AcctYear, StudentNo, InvoiceNo, Source, CDate(TransDate), "D", PostNum(Amount), _
                     Text0(Source) & " for " & Text0(StudentName), Text0(AcademicSession), Text0(StudentClass), Text0(Term))

            If Not GL Then Exit Sub
            GLStart()
            Dim Total As Double = 0
            For Each r As DataRow In Items("StudentInvoice")
                If Not GLLine(InvoiceNo, r("SalesAcct"), r("SN"), "", PostNum(r("ItemAmount")), TransDate, "C", r("ItemDesc"), Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
                Total = Total + PostNum(r("ItemAmount"))
            Next
            ' ReceivablesAcct is used as passed, with no fallback to frmParent.ReceivablesAccount.
            ' It takes the sum of the rows at serial 0.
            If Not GLLine(InvoiceNo, ReceivablesAcct, 0, "", Total, TransDate, "D", Text0(Source) & " for " & Text0(StudentName), Source, CurrencyCode, ExchangeRate, Msg, ErrorInd) Then Exit Sub
            GLBalanced(Source, InvoiceNo, Msg, ErrorInd)
        Catch ex As Exception
            Msg = ex.Message : ErrorInd = "Y"
        End Try
    End Sub

    '=============================================================================================
    ' Stock
    '=============================================================================================

    ''' <summary>
    ''' Goods received: each "GRN" row adds its quantity to its location.
    ''' </summary>
    Public Sub GRN(ByVal VarAction As Object, ByRef Msg As Object, ByRef ErrorInd As Object, ByVal VoucherNo As Object, ByVal TransDate As Object)
        ' The table name and the stored Source are passed separately. The Source, "GRN" here, is
        ' what a later MODIFY or DELETE matches on.
        StockVoucher("GRN", "GRN", "D", VarAction, Msg, ErrorInd, VoucherNo, TransDate, Nothing)
    End Sub

    ''' <summary>
    ''' Stock issue: each "StockIssue" row takes its quantity from its location.
    ''' </summary>
    Public Sub StockIssue(ByVal VarAction As Object, ByRef Msg As Object, ByRef ErrorInd As Object, ByVal VoucherNo As Object, ByVal TransDate As Object)
        ' The stored Source "Stock Issue" differs from the table name "StockIssue"; the lines are
        ' found again by the Source.
        StockVoucher("StockIssue", "Stock Issue", "C", VarAction, Msg, ErrorInd, VoucherNo, TransDate, Nothing)
    End Sub

    ''' <summary>
    ''' Delivery note: each "DeliveryNote" row takes its quantity from its location. VoucherNo is
    ''' the delivery key (source=sales number=date).
    ''' </summary>
    Public Sub DeliveryNote(ByVal VarAction As Object, ByRef Msg As Object, ByRef ErrorInd As Object, ByVal VoucherNo As Object, ByVal TransDate As Object)
        ' "Delivery Note" is the Source stored on these lines, and it is distinct from the "Sales"
        ' or "Invoice" stock lines that Sales writes.
        StockVoucher("DeliveryNote", "Delivery Note", "C", VarAction, Msg, ErrorInd, VoucherNo, TransDate, Nothing)
    End Sub

    ''' <summary>
    ''' Stock transfer: each "StockTransfer" row leaves the sending location and enters the
    ''' receiving one.
    ''' </summary>
    Public Sub StockTransfer(ByVal VarAction As Object, ByRef Msg As Object, ByRef ErrorInd As Object, ByVal VoucherNo As Object, ByVal TransDate As Object, _
                             ByVal SendingLocation As Object, ByVal ReceivingLocation As Object)
        Try
            ' The location check is skipped on DELETE, so an existing transfer can always be
            ' removed.
            If Convert.ToString(SendingLocation) = Convert.ToString(ReceivingLocation) And VarAction <> "DELETE" Then
                Msg = "Sending and Receiving Locations must not be the same" : ErrorInd = "Y" : Exit Sub
            End If
            ' StockVoucher clears the old lines under Source "Stock Transfer", then writes the
            ' sending leg as credits at SendingLocation with each row's ItemAmount.
            StockVoucher("StockTransfer", "Stock Transfer", "C", VarAction, Msg, ErrorInd, VoucherNo, TransDate, SendingLocation)
            ' The receiving leg is written only when the sending leg succeeded and the action is
            ' not DELETE. It reuses each row's SN, amount 0 and the same Source, so both legs
            ' match the voucher and Source that StockVoucher passes to StockDelete.
            If ErrorInd = "Y" Or VarAction = "DELETE" Then Exit Sub
            For Each r As DataRow In Items("StockTransfer")
                StockDebitCredit(VoucherNo, r("SN"), r("StockItem"), ReceivingLocation, r("ItemQty"), r("BulkRetFact"), 0, TransDate, "D", "Stock Transfer", Msg, ErrorInd)
                If ErrorInd = "Y" Then Exit Sub
            Next
        Catch ex As Exception
            Msg = ex.Message : ErrorInd = "Y"
        End Try
    End Sub

    ''' <summary>
    ''' Shared stock posting: removes the voucher's old lines on MODIFY/DELETE, then writes one
    ''' line per row of TableName on side DC, at the row's ItemLocation unless Location is given.
    ''' </summary>
    Private Sub StockVoucher(ByVal TableName As String, ByVal Source As String, ByVal DC As String, ByVal VarAction As Object, ByRef Msg As Object, _
                             ByRef ErrorInd As Object, ByVal VoucherNo As Object, ByVal TransDate As Object, ByVal Location As Object)
        Try
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then StockDelete(VoucherNo, Source)
            If VarAction = "DELETE" Then Exit Sub
            For Each r As DataRow In Items(TableName)
                ' Nothing means each row's own ItemLocation is used; StockTransfer passes the
                ' sending location to override it for every row.
                Dim ItemLocation As Object = Location
                If ItemLocation Is Nothing Then ItemLocation = r("ItemLocation")
                ' The amount is 0 when the item table has no ItemAmount column; the first stock
                ' error stops the loop.
                StockDebitCredit(VoucherNo, r("SN"), r("StockItem"), ItemLocation, r("ItemQty"), r("BulkRetFact"), ColNum(r, "ItemAmount"), TransDate, DC, Source, Msg, ErrorInd)
                If ErrorInd = "Y" Then Exit Sub
            Next
        Catch ex As Exception
            Msg = ex.Message : ErrorInd = "Y"
        End Try
    End Sub

    '=============================================================================================
    ' Helpers
    '=============================================================================================

    ''' <summary>
    ''' The rows of ds's table TableName, or none when ds or the table is absent.
    ''' </summary>
    Private Function Items(ByVal TableName As String) As DataRow()
        If ds Is Nothing OrElse Not ds.Tables.Contains(TableName) Then Return New DataRow() {}
        ' Select() with no filter returns every row as an array, so the loops walk a fixed list of
        ' rows.
        Return ds.Tables(TableName).Select()
    End Function

    Private Sub GLStart()
        ' This must run before a voucher's first GLLine; otherwise the previous voucher's totals
        ' would be carried into the next balance check.
        GLDebits = 0
        GLCredits = 0
    End Sub

    ''' <summary>
    ''' One GL line through GLDebitCredit, counted for the balance check. False on error.
    ''' </summary>
    Private Function GLLine(ByVal VoucherNo As Object, ByVal Account As Object, ByVal SerialNo As Object, ByVal ChequeNo As Object, ByVal Amount As Double, _
                            ByVal TransDate As Object, ByVal DC As String, ByVal Desc As Object, ByVal Source As Object, ByVal CurrencyCode As Object, _
                            ByVal ExchangeRate As Object, ByRef Msg As Object, ByRef ErrorInd As Object, Optional ByVal PostedDate As Object = Nothing) As Boolean
        ' Zero amounts are neither written nor counted and report success. Callers can therefore
        ' pass optional lines, such as VAT or charges, without testing them first.
        If Amount = 0 Then Return True
        ' PostedDate defaults to the current time when it is missing or not a date.
        If PostedDate Is Nothing OrElse Not IsDate(PostedDate) Then PostedDate = Now
        ' Cleared so that the check below reflects only this GLDebitCredit call, not an error left
        ' over from an earlier step.
        ErrorInd = ""
        GLDebitCredit(frmParent.CoyCode, frmParent.AcctYear, VoucherNo, Account, SerialNo, Text0(ChequeNo), Amount, TransDate, DC, Text0(Desc), _
                      Source, CurrencyCode, ExchangeRate, Msg, ErrorInd, PostedDate)
        If ErrorInd = "Y" Then Return False
        ' A line counts on its stated side when the amount is positive and on the other side when
        ' it is negative. Example: "D" 50 adds 50 to debits, "C" -20 adds 20 to debits, and "D"
        ' -30 adds 30 to credits.
        If (DC = "D") = (Amount > 0) Then GLDebits = GLDebits + Math.Abs(Amount) Else GLCredits = GLCredits + Math.Abs(Amount)
        Return True
    End Function

    ''' <summary>
    ''' The balance rule: the voucher's GL debits must equal its credits (to the cent).
    ''' </summary>
    Private Function GLBalanced(ByVal Source As Object, ByVal VoucherNo As Object, ByRef Msg As Object, ByRef ErrorInd As Object) As Boolean
        ' Both totals are rounded to 2 decimals before comparing, so residue such as 100.004
        ' against 100.001 still balances at 100.00 each. The message shows both in the "Standard"
        ' format.
        If Math.Round(GLDebits, 2) <> Math.Round(GLCredits, 2) Then
            Msg = "Voucher-> " & VoucherNo & " (" & Source & ") does not balance: Total Debits=" & Format(GLDebits, "Standard") & _
                  " and Total Credits=" & Format(GLCredits, "Standard") & ". Posting cancelled"
            ErrorInd = "Y"
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The GL account of a bank (GLBanks.BankCode) or cash account (GLCash.CashCode); Mode
    ''' "Cash" looks in GLCash first. BankCode is set when the code is a bank.
    ''' </summary>
    Private Function BankCashAccount(ByVal Mode As Object, ByVal Code As Object, ByRef BankCode As Object) As Object
        BankCode = ""
        ' An empty code or a closed GL connection gives "" without any lookup, and callers treat
        ' "" as no account found.
        If Convert.ToString(Code) = "" Or Not PostConnOpen(frmParent.GLPostConn) Then Return ""
        Dim t As DataTable
        ' Any mode other than "Cash" tries GLBanks first, and only a GLBanks hit sets BankCode.
        ' Example: Mode "Bank" with a code present in both tables returns the GLBanks account and
        ' sets BankCode; Mode "Cash" never consults GLBanks.
        If Mode <> "Cash" Then
            t = PostRows(frmParent.GLPostConn, frmParent.GLTx, "select GLAccountCode from GLBanks where CompanyCode=? and BankCode=?", frmParent.CoyCode, Code)
            If t.Rows.Count > 0 Then
                BankCode = Code
                Return Text0(t.Rows(0)(0))
            End If
        End If
        t = PostRows(frmParent.GLPostConn, frmParent.GLTx, "select GLAccountCode from GLCash where CompanyCode=? and CashCode=?", frmParent.CoyCode, Code)
        ' The first row returned wins; a code found in neither table gives "".
        If t.Rows.Count > 0 Then Return Text0(t.Rows(0)(0))
        If Mode = "Cash" Then Return ""
        Return ""
    End Function

    ''' <summary>
    ''' The bank whose GL account is GLAccount, or "".
    ''' </summary>
    Private Function BankOfAccount(ByVal GLAccount As Object) As Object
        If Convert.ToString(GLAccount) = "" Then Return ""
        ' When several banks share the GL account, the first row returned is used.
        Dim t As DataTable = PostRows(frmParent.GLPostConn, frmParent.GLTx, "select BankCode from GLBanks where CompanyCode=? and GLAccountCode=?", frmParent.CoyCode, GLAccount)
        If t.Rows.Count = 0 Then Return ""
        Return Text0(t.Rows(0)(0))
    End Function

    Private Sub BankLine(ByVal BankCode As Object, ByVal VoucherNo As Object, ByVal ChequeNo As Object, ByVal Source As Object, ByVal TransDate As Object, _
                         ByVal Deposits As Double, ByVal Withdrawals As Double)
        ' New bank lines are stored with Reconciled "False". Callers pass 0 for whichever of
        ' Deposits and Withdrawals they are not using.
        PostExec(frmParent.GLPostConn, frmParent.GLTx, "insert into BankTransactions(CompanyCode,AcctYear,BankCode,VoucherNo,ChequeNumber,TransSource," & _
                 "TransDate,Deposits,Withdrawals,Reconciled) values(?,?,?,?,?,?,?,?,?,?)", _
                 frmParent.CoyCode, frmParent.AcctYear, BankCode, VoucherNo, Text0(ChequeNo), Source, CDate(TransDate), Deposits, Withdrawals, "False")
    End Sub

    Private Sub BankDelete(ByVal VoucherNo As Object, ByVal Source As Object)
        ' Matches the same company, year, voucher and Source keys that BankLine writes, so a
        ' re-post removes all of this voucher's bank lines for the year.
        PostExec(frmParent.GLPostConn, frmParent.GLTx, "delete from BankTransactions where CompanyCode=? and AcctYear=? and VoucherNo=? and TransSource=?", _
                 frmParent.CoyCode, frmParent.AcctYear, VoucherNo, Source)
    End Sub

    ''' <summary>
    ''' One customer or vendor line on the stock (operations) connection.
    ''' </summary>
    Private Sub PartyLine(ByVal TableName As String, ByVal CodeColumn As String, ByVal Code As Object, ByVal VoucherNo As Object, ByVal Source As Object, _
                          ByVal TransDate As Object, ByVal DC As String, ByVal Amount As Object, ByVal Desc As Object, ByVal ScreenQty As Object)
        ' A zero amount writes nothing, so an empty voucher leaves no party line behind.
        If PostNum(Amount) = 0 Then Exit Sub
        Dim Sql As String = "insert into " & TableName & "(CompanyCode,AcctYear," & CodeColumn & ",VoucherNumber,TransSource,TransDate,DebitCredit,TransAmount,ItemDesc"
        ' Only CustomerTransactions carries ScreenQty; other tables go through PartyLineOn on the
        ' same stock connection.
        If TableName = "CustomerTransactions" Then
            PostExec(frmParent.StockPostConn, frmParent.StockTx, Sql & ",ScreenQty) values(?,?,?,?,?,?,?,?,?,?)", frmParent.CoyCode, frmParent.AcctYear, Code, _
                     VoucherNo, Source, CDate(TransDate), DC, PostNum(Amount), Text0(Desc), Text0(ScreenQty))
        Else
            PartyLineOn(frmParent.StockPostConn, frmParent.StockTx, TableName, CodeColumn, Code, VoucherNo, Source, TransDate, DC, Amount, Desc)
        End If
    End Sub

    ''' <summary>
    ''' Takes the connection and transaction explicitly, so church members can be written on
    ''' frmParent.Conn while vendors use the stock connection.
    ''' </summary>
    Private Sub PartyLineOn(ByVal Conn As Object, ByVal Tx As Object, ByVal TableName As String, ByVal CodeColumn As String, ByVal Code As Object, _
                            ByVal VoucherNo As Object, ByVal Source As Object, ByVal TransDate As Object, ByVal DC As String, ByVal Amount As Object, ByVal Desc As Object)
        If PostNum(Amount) = 0 Then Exit Sub
        PostExec(Conn, Tx, "insert into " & TableName & "(CompanyCode,AcctYear," & CodeColumn & ",VoucherNumber,TransSource,TransDate,DebitCredit," & _
                 "TransAmount,ItemDesc) values(?,?,?,?,?,?,?,?,?)", frmParent.CoyCode, frmParent.AcctYear, Code, VoucherNo, Source, CDate(TransDate), _
                 DC, PostNum(Amount), Text0(Desc))
    End Sub

    Private Sub PartyDelete(ByVal TableName As String, ByVal VoucherNo As Object, ByVal Source As Object)
        ' Always runs on the stock connection; student and member lines are removed through
        ' PayerDelete instead.
        PostExec(frmParent.StockPostConn, frmParent.StockTx, "delete from " & TableName & " where CompanyCode=? and AcctYear=? and VoucherNumber=? and TransSource=?", _
                 frmParent.CoyCode, frmParent.AcctYear, VoucherNo, Source)
    End Sub

    ''' <summary>
    ''' Removes a receipt's payer line: students and members on Conn, customers on the stock
    ''' connection.
    ''' </summary>
    Private Sub PayerDelete(ByVal TransSource As Object, ByVal VoucherNo As Object, ByVal Source As Object)
        ' TransSource picks the table the same way Receipts picks where to insert: SCHOOL goes to
        ' StudentTransactions, CHURCH to MemberTransactions, and anything else to
        ' CustomerTransactions.
        Dim TableName As String = "CustomerTransactions"
        If TransSource = "SCHOOL" Then TableName = "StudentTransactions"
        If TransSource = "CHURCH" Then TableName = "MemberTransactions"
        If TableName = "CustomerTransactions" Then
            PartyDelete(TableName, VoucherNo, Source)
        Else
            PostExec(frmParent.Conn, frmParent.Tx, "delete from " & TableName & " where CompanyCode=? and AcctYear=? and VoucherNumber=? and TransSource=?", _
                     frmParent.CoyCode, frmParent.AcctYear, VoucherNo, Source)
        End If
    End Sub

    Private Sub LoyaltyLine(ByVal CustomerCode As Object, ByVal VoucherNo As Object, ByVal Source As Object, ByVal TransDate As Object, ByVal DC As String, ByVal Points As Object)
        ' Writes even a zero point value; Sales calls it only when the points are above 0.
        PostExec(frmParent.StockPostConn, frmParent.StockTx, "insert into LoyaltyCustomerTrans(CompanyCode,AcctYear,CustomerNo,VoucherNumber,TransSource," & _
                 "TransDate,DebitCredit,LoyaltyPoint) values(?,?,?,?,?,?,?,?)", frmParent.CoyCode, frmParent.AcctYear, CustomerCode, VoucherNo, Source, _
                 CDate(TransDate), DC, PostNum(Points))
    End Sub

    Private Function Wanted(ByVal Flag As Object) As Boolean
        ' The test ignores case: "Yes", "y", "TRUE" and "1" are wanted, while "No", "" and Nothing
        ' are not, since Convert.ToString turns Nothing into "".
        Dim s As String = Convert.ToString(Flag).ToUpper()
        Return s = "Y" Or s = "YES" Or s = "TRUE" Or s = "1"
    End Function

    Private Function Text0(ByVal Value As Object) As String
        ' Nothing and DBNull give "". Doubled apostrophes collapse to one, so "O''Neil" is stored
        ' as "O'Neil".
        If Value Is Nothing OrElse IsDBNull(Value) Then Return ""
        Return Convert.ToString(Value).Replace("''", "'")
    End Function

    Private Function Num0(ByVal Value As Object) As Boolean
        ' True when PostNum gives 0; Sales uses it to replace an empty or zero exchange rate with
        ' 1.
        Return PostNum(Value) = 0
    End Function

    ''' <summary>
    ''' A row's numeric column, 0 when the table has no such column.
    ''' </summary>
    Private Function ColNum(ByVal r As DataRow, ByVal Column As String) As Double
        ' Guards item tables that lack an optional column such as ItemDiscount or ItemAmount,
        ' instead of letting the row lookup throw.
        If Not r.Table.Columns.Contains(Column) Then Return 0
        Return PostNum(r(Column))
    End Function

End Module
