''' <summary>
''' Reposts point-of-sale sales to the general ledger for the current company and accounting year,
''' using settings and shared connections held on frmParent. The Load handler fills a GL account
''' combo and hides it. The click handler reveals it only when a sale header has a blank receiving
''' mode. The click checks the POS and GL parameters, then loads sales, invoices, stock items and
''' customers in one query. It opens an audit transaction and a GL posting transaction and clears
''' the year's Sales postings. For each sale header it posts a sales credit, payment debits,
''' optional VAT and commission lines, per-item cost credits to item group accounts and one cost of
''' sales debit through GLDebitCredit, then commits both transactions together.
''' </summary>
Public Class frmRepostPOSSales
    ''' <summary>
    ''' Without a base currency the form is asked to close, but the rest of the handler still runs,
    ''' because nothing exits after Me.Close.
    ''' </summary>
    Private Sub frmRepostPOSSales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("No Base Currency Selected, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
            End If

            Call formProperties(Me)
            Me.DoubleBuffered = True

            ' The combo is bound to the first table of frmParent.GLDs, which
            ' LoadDataSets.GLAccounts fills for the base currency. The combo shows AcctName and
            ' yields AcctCode as SelectedValue.
            Call LoadDataSets.GLAccounts(frmParent.BaseCurrencyCode, "Load", "Assets", "Y")
            cmbGLAccount.DataSource = frmParent.GLDs.Tables(0)
            cmbGLAccount.DisplayMember = "AcctName"
            cmbGLAccount.ValueMember = "AcctCode"

            ' Clearing the selection makes SelectedValue read as empty. btnProcess_Click relies on
            ' that to tell whether the user has picked an account for sales with no receiving
            ' mode.
            Me.cmbGLAccount.SelectedValue = ""
            lblGlAccount.Visible = False
            cmbGLAccount.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Each sale header is posted as a set of GL lines keyed by its VoucherNumber. Any failed check
    ''' leaves through Exit Sub, and the Finally block then calls RollbackOpen.
    ''' </summary>
    Private Sub btnProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcess.Click
        ' The parameter gates are checked in a fixed order, posting enabled first and then the GL
        ' module flag, so only the first failing reason is reported.
        If frmParent.PostSales <> "Yes" Then
            MsgBox("Posting Sales to GL Accounts must be set on POS Parameters", MsgBoxStyle.Information, Me.Text)
        ElseIf frmParent.ModuleGL <> 1 Then
            MsgBox("General Ledger not enabled to work with POS module", MsgBoxStyle.Information, Me.Text)
        Else
            Try


                ' These three accounts are checked before any connection is opened. A missing one
                ' therefore stops the click before a transaction exists.
                If frmParent.ReceivablesAccount = "" Then
                    MsgBox("Receivables account must be set on POS Parameters", MsgBoxStyle.Information, Me.Text)
                    Exit Sub

                ElseIf frmParent.POSSalesGLAccount = "" Then
                    MsgBox("Sales account must be set on POS Parameters", MsgBoxStyle.Information, Me.Text)
                    Exit Sub

                ElseIf frmParent.CostOfSalesAccount = "" Then
                    MsgBox("Cost of sales account must be set on POS Parameters", MsgBoxStyle.Information, Me.Text)
                    Exit Sub

                End If

                ' Appending an empty string turns a Nothing value into an empty string, and
                ' doubling single quotes lets each value sit inside a quoted SQL literal. For
                ' example, a company code of O'K becomes O''K.
                Dim CoyCodeSql As String = CStr(frmParent.CoyCode & "").Replace("'", "''")
                Dim AcctYearSql As String = CStr(frmParent.AcctYear & "").Replace("'", "''")
                Dim CurrencySql As String = CStr(frmParent.BaseCurrencyCode & "").Replace("'", "''")

                ' Six statements go to LoadDataset in one string, and the code reads the results
                ' by position in the order written. Table 0 holds sales headers (SerialNo=0),
                ' table 1 holds sales lines, tables 2 and 3 hold invoices, table 4 holds stock
                ' items and table 5 holds customers.
                Dim sqlSelect = " 03select * from Sales where CompanyCode='" & CoyCodeSql & "' " & _
                               "and AcctYear='" & AcctYearSql & "' and SerialNo=0; " & _
                                "03select * from Sales where CompanyCode='" & CoyCodeSql & "' " & _
                               "and AcctYear='" & AcctYearSql & "' and SerialNo<>0; " & _
                                "03select * from Invoices where CompanyCode='" & CoyCodeSql & "' " & _
                               "and AcctYear='" & AcctYearSql & "' and SerialNo=0; " & _
                               "03select * from Invoices where CompanyCode='" & CoyCodeSql & "' " & _
                               "and AcctYear='" & AcctYearSql & "' and SerialNo<>0; " & _
                                "03select * from StockItems where CompanyCode='" & CoyCodeSql & "' " & _
                                "and UnitOfMeasure<>'' and RemoveFromReport<>'Yes' order by StockDesc asc; " & _
                                "03select CustomerNo,HomeAddress,OfficeAddress,PrefSizes,CustomerRating from Customers where CompanyCode='" & CoyCodeSql & "' " & _
                                "and CurrencyCode='" & CurrencySql & "'"

                Dim DS As DataSet = Nothing
                LoadDataset(sqlSelect, DS, "", "M")
                ' The click stops only when there are neither sales headers nor invoice headers.
                ' Invoices alone still let it go on, although the loop below walks only sales
                ' headers.
                If DS.Tables(0).Rows.Count = 0 And DS.Tables(2).Rows.Count = 0 Then
                    MsgBox("There are no Sales in the system", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If


                ' DBIndex is set to 1 before the audit connection helpers run and to 2 before the
                ' GL posting helpers. The audit transaction is begun first and committed first.
                frmParent.DBIndex = 1
                AudCx()
                frmParent.AudConn.Open()
                frmParent.AudTx = frmParent.AudConn.BeginTransaction
                DBAudTransactions()


                frmParent.DBIndex = 2
                GLPostCx()
                frmParent.GLPostConn.Open()
                frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
                DBGLPostTransactions()

                GLSelectCx()
                Dim bolCheck As String = ""
                Dim ErrMsg As String = ""
                Dim SalesRow As DataRow = Nothing
                Dim ProdRows As Object()
                Dim GLAccountRows As DataRow() = Nothing
                Dim AccountDescription As String
                Dim Account As String
                Dim PayAmt As Double
                Dim PayAmt2 As Double
                Dim DebitAmount As Double
                Dim PayIndex As Integer
                Dim ItemRow As DataRow()
                Dim CostA As Double
                Dim ItemGroupRows As DataRow() = Nothing

                ' If any sale header has a blank ReceivingMode, a fallback account must be chosen
                ' first. The combo is then made visible and the user clicks again.
                GLAccountRows = DS.Tables(0).Select("ReceivingMode=''")
                If GLAccountRows.GetUpperBound(0) >= 0 Then
                    If cmbGLAccount.SelectedValue = "" Then
                        MsgBox("Please select GL Account for Empty Payment Mode---- please note that the GL Account selected will be used for Payment modes that are empty on your system", MsgBoxStyle.Information, Me.Text)
                        lblGlAccount.Visible = True
                        cmbGLAccount.Visible = True
                        Exit Sub
                    End If
                End If

                ' These reloads fill frmParent.StocItemGroupDS and frmParent.POSPaymentModeDS,
                ' which the loop uses to map item groups and payment modes to GL accounts.
                Call LoadDataSets.StockItemGroup("LOAD")
                Call LoadDataSets.POSPaymentMode()

                ' Earlier Sales postings for this company and year are deleted inside GLTx, so they
                ' come back if the Catch below rolls back; the loop reposts only sales, so invoice postings stay.
                DBGLPostTransQuery("delete from GLTransactions where CompanyCode='" & CoyCodeSql & "' " & _
                                "and AcctYear='" & AcctYearSql & "' and TransSource='Sales'")

                ' The bar's maximum is the number of sale headers, and its value is set to the
                ' header index after each voucher is posted.
                ProgressBar1.Visible = True
                ProgressBar1.Maximum = DS.Tables(0).Rows.Count

                For j As Integer = 0 To DS.Tables(0).Rows.Count - 1

                    SalesRow = DS.Tables(0).Rows(j)

                    If frmParent.POSSalesGLAccount = "" Then
                        MsgBox("POS Sales GL Account cannot be empty", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    ElseIf frmParent.CostOfSalesAccount = "" Then
                        MsgBox("Cost Of Sales Account cannot be empty", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    End If

                    Account = ""
                    AccountDescription = ""
                    PayAmt = 0
                    PayAmt2 = 0
                    DebitAmount = 0

                    ' The debit side of a sale depends on whether prices already include VAT. For
                    ' example, with TotalAmountReceived 1000, Discount 50, VAT 75 and ExtraCharge
                    ' 10, "No" gives 1035 and any other setting gives 950.
                    If frmParent.IncludeVATOnPrices = "No" Then
                        DebitAmount = SalesRow("TotalAmountReceived") - SalesRow("Discount") + SalesRow("VAT") + SalesRow("ExtraCharge")
                    Else
                        DebitAmount = SalesRow("TotalAmountReceived") - SalesRow("Discount")
                    End If

                    ' A receiving mode is mapped through the payment mode entries, where
                    ' ExtraInfo2 is the account to debit. When no entry matches, Account stays
                    ' empty and PayAmt stays zero for the debit call below.
                    If SalesRow("ReceivingMode") <> "" Then

                        GLAccountRows = frmParent.POSPaymentModeDS.Tables(0).Select("EntryCode='" & SalesRow("ReceivingMode") & "'")
                        If GLAccountRows.GetUpperBound(0) >= 0 Then
                            Dim PayModeErrMsg As String = "Payment Mode with Code -> " & SalesRow("ReceivingMode") & " has incomplete info, " & _
                                                                   "please go to Entries Definitions to correct it before posting sales to GL"

                            ' A matching payment mode entry needs both ExtraInfo1 and ExtraInfo2
                            ' filled, or posting stops for the whole click.
                            If GLAccountRows(0).Item("ExtraInfo1") = "" Or GLAccountRows(0).Item("ExtraInfo2") = "" Then
                                MsgBox(PayModeErrMsg, MsgBoxStyle.Information, Me.Text)
                                Exit Sub
                            End If

                            Account = GLAccountRows(0).Item("ExtraInfo2")
                            AccountDescription = ""
                            PayAmt = DebitAmount
                            PayAmt2 = 0
                            ' A receiving mode containing "/" is a split payment. ExtraInfo3 names
                            ' the second account, and PaymentModeStr carries the two amounts
                            ' around "=". For example, "600=400" debits 600 to ExtraInfo2 and 400
                            ' to ExtraInfo3.
                            If SalesRow("ReceivingMode").Contains("/") Then
                                If GLAccountRows(0).Item("ExtraInfo3") = "" Then
                                    MsgBox(PayModeErrMsg, MsgBoxStyle.Information, Me.Text)
                                    bolCheck = "Y"
                                    Exit Sub
                                Else
                                    ProdRows = SalesRow("PaymentModeStr").Split("=")
                                    AccountDescription = GLAccountRows(0).Item("ExtraInfo3")
                                    PayAmt = Trim(ProdRows(0).ToString)
                                    PayAmt2 = Trim(ProdRows(1).ToString)
                                End If
                            End If
                        End If

                    Else
                        ' A blank receiving mode falls back to the account picked in the combo for
                        ' the full debit amount.
                        Account = cmbGLAccount.SelectedValue
                        PayAmt = DebitAmount
                    End If

                    ' The lines of this sale are the non-zero SerialNo rows of table 1 with the
                    ' same VoucherNumber.
                    ItemRow = DS.Tables(1).Select("VoucherNumber='" & SalesRow("VoucherNumber") & "'")
                    ' Line numbers for the header's own GL entries start after the item count. For
                    ' example, three item lines give an upper bound of 2, so PayIndex starts at 4.
                    ' No item lines give -1, so it starts at 1.
                    PayIndex = ItemRow.GetUpperBound(0) + 2

                    ' The sales account is credited with amount received less discount, on line
                    ' "0". Each GLDebitCredit call can set bolCheck to "Y", and the check after it
                    ' ends the click.
                    Call GLDebitCredit(frmParent.CoyCode, frmParent.AcctYear, SalesRow("VoucherNumber"), frmParent.POSSalesGLAccount, _
                                       "0", "", SalesRow("TotalAmountReceived") - SalesRow("Discount"), Format(SalesRow("TransDate"), "dd/MMM/yyyy"), _
                                       "C", "POS SALES", "Sales", frmParent.BaseCurrencyCode, 1, ErrMsg, bolCheck, Format(Now, "dd/MMM/yyyy"))
                    If bolCheck = "Y" Then Exit Sub

                    Call GLDebitCredit(frmParent.CoyCode, frmParent.AcctYear, SalesRow("VoucherNumber"), Account, _
                                        PayIndex, "", PayAmt, Format(SalesRow("TransDate"), "dd/MMM/yyyy"), _
                                        "D", "POS SALES", "Sales", frmParent.BaseCurrencyCode, 1, ErrMsg, bolCheck, Format(Now, "dd/MMM/yyyy"))
                    If bolCheck = "Y" Then Exit Sub

                    ' The second debit is posted only for a split payment whose second amount is
                    ' positive, and it takes the next line number.
                    If PayAmt2 > 0 Then
                        PayIndex += 1
                        Call GLDebitCredit(frmParent.CoyCode, frmParent.AcctYear, SalesRow("VoucherNumber"), AccountDescription, _
                                           PayIndex, "", PayAmt2, Format(SalesRow("TransDate"), "dd/MMM/yyyy"), _
                                           "D", "POS SALES", "Sales", frmParent.BaseCurrencyCode, 1, ErrMsg, bolCheck, Format(Now, "dd/MMM/yyyy"))
                        If bolCheck = "Y" Then Exit Sub
                    End If

                    PayIndex += 1
                    ' A positive VAT on the sale needs a VAT account, which is credited with the
                    ' full VAT amount.
                    If SalesRow("VAT") > 0 Then

                        If frmParent.VATAccount = "" Then
                            ErrMsg = "VAT Account not available, please goto Parameters and provide VAT Account"
                            MsgBox(ErrMsg, MsgBoxStyle.Information, Me.Text)
                            Exit Sub
                        End If

                        PayIndex += 1

                        Call GLDebitCredit(frmParent.CoyCode, frmParent.AcctYear, SalesRow("VoucherNumber"), frmParent.VATAccount, _
                                           PayIndex, "", SalesRow("VAT"), Format(SalesRow("TransDate"), "dd/MMM/yyyy"), _
                                            "C", "VAT Payable", "Sales", frmParent.BaseCurrencyCode, 1, ErrMsg, bolCheck, Format(Now, "dd/MMM/yyyy"))
                        If bolCheck = "Y" Then Exit Sub
                    End If

                    ' A positive commission needs a commission account, which is debited with the
                    ' commission on the next line number.
                    If SalesRow("Commission") > 0 Then

                        If frmParent.CommisionAccount = "" Then
                            ErrMsg = "Commission Account not available, please goto Parameters and provide Commission Account"
                            MsgBox(ErrMsg, MsgBoxStyle.Information, Me.Text)
                            Exit Sub
                        End If

                        PayIndex += 1
                        Call GLDebitCredit(frmParent.CoyCode, frmParent.AcctYear, SalesRow("VoucherNumber"), frmParent.CommisionAccount, _
                                           PayIndex, "", SalesRow("Commission"), Format(SalesRow("TransDate"), "dd/MMM/yyyy"), _
                                            "D", "Commission Payable", "Sales", frmParent.BaseCurrencyCode, 1, ErrMsg, bolCheck, Format(Now, "dd/MMM/yyyy"))
                        If bolCheck = "Y" Then Exit Sub
                    End If

                    Dim TotalDebit2 As Double = 0
                    Dim CostOfSales As Double = 0
                    Dim TempDebit2 As Double
                    Dim TotalCredit2 As Double
                    Dim TotalCredit3 As Double


                    ' Each item line gets a net amount and a cost credit, and the cost prices are
                    ' summed for the single cost of sales debit after the loop.
                    For y As Integer = 0 To ItemRow.GetUpperBound(0)

                        ' The item's percentage share of the sale is computed first, and then its
                        ' share of the commission. For example, ItemAmount 200 of
                        ' TotalAmountReceived 1000 is 20 percent, so a commission of 50 gives 10.
                        TempDebit2 = (ItemRow(y).Item("ItemAmount") * 100) / SalesRow("TotalAmountReceived")
                        TotalCredit2 = (SalesRow("Commission") / 100) * TempDebit2


                        ' The discount is turned into a percentage of the item amount and back
                        ' into an amount. For example, Discount 20 on ItemAmount 200 is 10
                        ' percent, which gives back 20.
                        CostA = (ItemRow(y).Item("Discount") * 100) / (ItemRow(y).Item("ItemAmount"))
                        TotalCredit3 = (CostA / 100) * (ItemRow(y).Item("ItemAmount"))

                        ' The net item amount is the item amount less its commission share and its
                        ' discount, rounded to two places. In the example above, 200 - (10 + 20) =
                        ' 170.
                        PayAmt = Math.Round(ItemRow(y).Item("ItemAmount") - (TotalCredit2 + TotalCredit3), 2)

                        TotalDebit2 += PayAmt

                        ' Under this condition, PayAmt is shifted by the gap between the running
                        ' total and the amount received less commission and discount. For example,
                        ' a running total of 900.01 against 900 lowers PayAmt by 0.01.
                        If j = ItemRow.GetUpperBound(0) - 2 Then
                            Dim expr As Double
                            expr = SalesRow("TotalAmountReceived") - (SalesRow("Commission") + SalesRow("Discount"))
                            If Not (TotalDebit2 = expr) Then
                                Dim diffAmt As Double = 0
                                If TotalDebit2 > expr Then
                                    diffAmt = TotalDebit2 - expr
                                    PayAmt -= diffAmt
                                End If
                                If TotalDebit2 < expr Then
                                    diffAmt = expr - TotalDebit2
                                    PayAmt = diffAmt + PayAmt
                                End If
                            End If
                        End If

                        Dim DescriptionA As String = ""
                        Dim GLAccount As String = ""

                        ' An item's GL account is found in two steps. The StockItem code gives its
                        ' ItemGroup from table 4, and that group's entry in StocItemGroupDS gives
                        ' the account in ExtraInfo1.
                        ItemGroupRows = DS.Tables(4).Select("ItemCode='" & ItemRow(y).Item("StockItem").replace("'", "''") & "'")
                        If ItemGroupRows.GetUpperBound(0) < 0 Then
                            MsgBox("Stock Item not found in the system for item code-> " & ItemRow(y).Item("StockItem") & (j + 1), MsgBoxStyle.Information, Me.Text)
                            Exit Sub
                        End If
                        DescriptionA = ItemGroupRows(0).Item("ItemGroup")
                        ' The group code is placed in the filter as it stands, unlike the item
                        ' code above, whose quotes are doubled.
                        ItemGroupRows = frmParent.StocItemGroupDS.Tables(0).Select("EntryCode='" & DescriptionA & "'")
                        If ItemGroupRows.GetUpperBound(0) < 0 Then
                            MsgBox("GL Code not registered for Item Group Code-> " & DescriptionA & " for item code-> " & ItemRow(y).Item("StockItem") & (j + 1), MsgBoxStyle.Information, Me.Text)
                            bolCheck = "Y"
                            Exit Sub
                        End If
                        If ItemGroupRows(0).Item("ExtraInfo1") = "" Then
                            MsgBox("Item Group Code -> " & DescriptionA & " has general ledger account that is empty on Row-> " & (j + 1) & ", please go to Entries Definitions to correct it before making this transaction", MsgBoxStyle.Information, Me.Text)
                            bolCheck = "Y"
                            Exit Sub
                        End If

                        GLAccount = ItemGroupRows(0).Item("ExtraInfo1")

                        ' Each item credits its group account with its cost price, on the item's
                        ' own SerialNo as the line number.
                        Call GLDebitCredit(frmParent.CoyCode, frmParent.AcctYear, SalesRow("VoucherNumber"), GLAccount, ItemRow(y).Item("SerialNo"), _
                                         "", ItemRow(y).Item("CostPrice"), Format(SalesRow("TransDate"), "dd/MMM/yyyy"), "C", _
                                          "Cost Price for Item Code-> " & ItemRow(y).Item("StockItem"), "Sales", frmParent.BaseCurrencyCode, 1, ErrMsg, bolCheck, Format(Now, "dd/MMM/yyyy"))
                        If bolCheck = "Y" Then Exit Sub

                        CostOfSales += ItemRow(y).Item("CostPrice")

                    Next y

                    ' One debit to the cost of sales account balances all the item cost credits
                    ' for this voucher. It is posted on the last PayIndex reached above.
                    Call GLDebitCredit(frmParent.CoyCode, frmParent.AcctYear, SalesRow("VoucherNumber"), frmParent.CostOfSalesAccount, _
                                       PayIndex, "", CostOfSales, Format(SalesRow("TransDate"), "dd/MMM/yyyy"), _
                                        "D", "Posting to Cost of sales account", "Sales", frmParent.BaseCurrencyCode, 1, ErrMsg, bolCheck, Format(Now, "dd/MMM/yyyy"))
                    If bolCheck = "Y" Then Exit Sub
                    ProgressBar1.Value = j

                Next j

                ' The year's Sales postings were deleted earlier inside GLTx, so committing it is
                ' what makes the delete and the new postings take effect together.
                ProgressBar1.Visible = False

                ' Both transactions are committed only after every voucher has posted; any
                ' exception or check that stops the click rolls both back.
                frmParent.AudTx.Commit()
                frmParent.GLTx.Commit()

                ' The connections are closed only on the success path. After an exception or an
                ' early exit, RollbackOpen in the Finally block runs instead.
                frmParent.AudConn.Close()
                frmParent.GLPostConn.Close()
                MsgBox(Me.Text + " Done successfully", MsgBoxStyle.Information, Me.Text)

            Catch ex As Exception
                ' A failure in either rollback is shown on its own, after the original error
                ' message has been displayed.
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
                Try
                    frmParent.AudTx.Rollback()
                    frmParent.GLTx.Rollback()
                Catch ex1 As Exception
                    MsgBox(ex1.Message, MsgBoxStyle.Information, Me.Text)
                End Try
            Finally
                ' RollbackOpen runs after every path through this Try, including the early Exit
                ' Sub returns, successful commits and exceptions.
                RollbackOpen()
            End Try
        End If
    End Sub
End Class
