Imports MultiPurpose

' The general ledger and banks, reached from the GL module menu as the Admin (see ProgramFixture),
' and the posting rules they rest on.
<Collection("Program")>
Public Class GLTests

    ''' <summary>
    ''' Computed once from the clock; seeded dates, GL lines and expected message texts are all
    ''' built from it, so the tests follow the current year.
    ''' </summary>
    Private Shared ReadOnly Year As String = Now.Year.ToString()
    ' What a dialog saw while it was open (the dialog's answer runs inside its modal loop).
    Private Shared Seen As New List(Of String)

    '---------------------------------------------------------------------------------------------------------
    ' Helpers (program side).
    '---------------------------------------------------------------------------------------------------------

    ''' <summary>Logs in and opens a screen of the GL menu as the user does.</summary>
    Private Shared Sub GLMenu(ByVal Item As Func(Of frmGLMenu, ToolStripMenuItem))
        ' Logs in only while the parent's button panel is disabled, so a test that opens a second
        ' screen, or has already called LoggedIn, does not log in again.
        If Not Forms.frmParent.PanButtons.Enabled Then LoggedIn()
        Click(Forms.frmParent.PicGL)
        Item(Forms.frmGLMenu).PerformClick()
        ' Opening a screen must raise no message, so any message a test left untaken fails here;
        ' this is why tests call TakeMessages or Messages.Clear before the next GLMenu.
        Assert.Empty(Messages)
    End Sub

    ''' <summary>Statements written to the business database in one committed transaction; a statement is SQL text or Stmt(SQL, values for its ? marks).</summary>
    Private Shared Sub Seed(ByVal ParamArray Sql As Object())
        With Forms.frmParent
            ' Opens the parent's connection and begins one transaction on it; every statement
            ' below runs inside that transaction.
            .DBIndex = 2 : DBCONN.Cx() : .Conn.Open() : .Tx = .Conn.BeginTransaction : DBCONN.DBTransactions()
            For Each s In Sql
                ' A string is passed to DBTransQuery as it stands; anything else must be a Tuple
                ' built by Stmt or Line, whose values fill the statement's ? marks through
                ' NewCommand.
                If TypeOf s Is String Then
                    DBCONN.DBTransQuery(s)
                Else
                    Dim t = DirectCast(s, Tuple(Of String, Object()))
                    DBCONN.NewCommand(t.Item1, .Conn, .Tx, t.Item2).ExecuteNonQuery()
                End If
            Next
            ' The commit comes only after every statement has run, so a failing statement ends the
            ' test before anything is committed.
            .Tx.Commit() : .Conn.Close()
        End With
    End Sub

    ''' <summary>
    ''' Seed tells a Stmt from plain SQL by its type, so parameterised statements must go through
    ''' here or Line.
    ''' </summary>
    Private Shared Function Stmt(ByVal Sql As String, ByVal ParamArray Values As Object()) As Tuple(Of String, Object())
        Return Tuple.Create(Sql, Values)
    End Function

    ''' <summary>A GL line of this year (date "MM/dd") as the postings write it.</summary>
    Private Shared Function Line(ByVal Account As String, ByVal DC As String, ByVal Amount As Double, ByVal Voucher As String, ByVal Source As String, ByVal Day As String) As Tuple(Of String, Object())
        ' Opening balances go to period 0; any other source takes its period from the month in
        ' Day, e.g. "02/05" gives period 2 and the date Year/02/05.
        Dim Period As Integer = If(Source = "Opening Balance", 0, CInt(Day.Substring(0, 2)))
        ' A positional insert, so the value order must follow the GLTransactions columns: year,
        ' period, account, voucher, the date twice, side, amount and the source twice between
        ' fixed literals.
        Return Stmt("insert into GLTransactions values('01',?,?,?,?,1,'',?,?,?,?,?,?,'NGN',1,'Admin')",
                    Year, Period, Account, Voucher, Year & "/" & Day, Year & "/" & Day, DC, Amount, Source, Source)
    End Function

    ''' <summary>
    ''' Bank B1 is tied to GL account 1102 with the caption 'Cheque Number', so bank postings in the
    ''' tests land on 1102 and the payment screen shows that caption.
    ''' </summary>
    Private Const Bank As String = "insert into GLBanks values('01','B1','First Bank','0123456789','Marina, Lagos','Current','1102','NGN','Ade',0,'Admin','Admin','Cheque Number')"

    Private Shared Function Text(ByVal Sql As String, ByVal ParamArray Values As Object()) As String()
        ' Each row is flattened to its values joined by single spaces, and DBNull becomes "", so
        ' an empty column shows as a double space, e.g. "69 MOTOR EXPENSES 6  Expenses Y".
        Return Rows("logs/DBAdmin.mdb", Sql, Values).Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(x) x.ToString()))).ToArray()
    End Function

    ''' <summary>The GL lines that match Where: account, side, amount, period; debits first.</summary>
    Private Shared Function GL(ByVal Where As String) As String()
        ' Where is spliced into the SQL as it stands; sorting DebitCredit descending puts D lines
        ' before C, then orders by account, and each row ends with its period, hence the Month
        ' suffix in the expected lines.
        Return Text("select AccountNumber,DebitCredit,TransAmount,PeriodNo from GLTransactions where " & Where & " order by DebitCredit desc, AccountNumber")
    End Function

    Private Shared Function Count(ByVal Table As String) As Long
        ' Reads the single count(*) cell as Long, so tests compare it with 0L.
        Return CLng(Rows("logs/DBAdmin.mdb", "select count(*) from " & Table).Rows(0)(0))
    End Function

    Private Shared Function Grid(ByVal View As DataGridView) As String()
        ' The placeholder new row is skipped; Nothing cells become "" through & "", and Trim drops
        ' the spaces that blank leading or trailing cells leave.
        Return View.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value & "")).Trim()).ToArray()
    End Function

    ''' <summary>The user leaves a box for the next control (the box's LostFocus follows).</summary>
    Private Shared Sub Leave(ByVal Box As Control)
        ' Focusing first makes SelectNextControl move away from this box, so its LostFocus runs;
        ' the assertion fails if a handler kept the focus.
        Box.Focus()
        Box.FindForm().SelectNextControl(Box, True, True, True, True)
        Assert.False(Box.Focused)
    End Sub

    ''' <summary>Picks the item of a bound combo box whose value is Value, as the user does.</summary>
    Private Shared Sub Pick(ByVal Box As ComboBox, ByVal Value As Object)
        Box.SelectedValue = Value
        ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so the handler
        ' the user's pick would trigger is raised here.
        Raise(Box, "OnSelectionChangeCommitted", EventArgs.Empty)
    End Sub

    Private Shared Sub TakeMessages(ByVal ParamArray Expected As String())
        ' Order and count must match exactly; clearing afterwards lets the next check, or GLMenu's
        ' Assert.Empty, start from no messages.
        Assert.Equal(Expected, Messages.ToArray())
        Messages.Clear()
    End Sub

    ''' <summary>Types JV lines (account, debit, credit) into the grid, leaving each row as the user does.</summary>
    Private Shared Sub JVLines(ByVal f As frmJournalVoucher, ByVal ParamArray Lines As Object())
        f.dgvJV.Focus()
        ' Lines come in triples of account, debit and credit, so six values make two rows.
        For k As Integer = 0 To Lines.Length - 1 Step 3
            ' The first cell is left Nothing; the saved-voucher grid later shows serial numbers
            ' there, e.g. "1 6402 100.00 0".
            Dim i As Integer = f.dgvJV.Rows.Add(Nothing, Lines(k), Lines(k + 1), Lines(k + 2))
            ' Each row is left right after it is added, so the form's per-row validation runs once
            ' for every line.
            LeaveRow(f, i)
        Next
    End Sub

    Private Shared Sub LeaveRow(ByVal f As frmJournalVoucher, ByVal i As Integer)
        f.dgvJV.CurrentCell = f.dgvJV.Rows(i).Cells("clmDebit")
        ' Column 2 with the current cell on the debit column imitates leaving row i, which is what
        ' a changed amount needs to be validated again.
        Raise(f.dgvJV, "OnRowValidating", New DataGridViewCellCancelEventArgs(2, i))
    End Sub

    ''' <summary>
    ''' A space and the month number without padding, e.g. " 3" in March; vouchers dated today post
    ''' to the current month's period, which ends each GL line.
    ''' </summary>
    Private Shared ReadOnly Month As String = " " & Now.Month

    '---------------------------------------------------------------------------------------------------------
    ' Journal vouchers and the posting rules.
    '---------------------------------------------------------------------------------------------------------

    ' A JV whose debits and credits differ is refused and writes nothing; balanced, it is saved and posted.
    <Fact>
    Public Sub JournalVoucherPostsOnlyWhenDebitsEqualCredits()
        Run(Sub()
                GLMenu(Function(m) m.mnJournalVoucher)
                Dim f = Forms.frmJournalVoucher
                ' A fresh screen starts in ADD mode with JV1, the first number.
                Assert.Equal({"JV1", "ADD"}, {f.txtVoucherNumber.Text, f.VarAction})
                ' Debits 100 against credits 60, so the first save must be refused.
                JVLines(f, "6402", 100, 0, "1102", 0, 60)
                f.txtDesc.Text = "Office rent"
                Press(f.tbrSave)
                TakeMessages("Total Debits must be equal to Total Credits")
                ' The refused save left no voucher row behind.
                Assert.Equal(0L, Count("JournalVoucher"))
                f.dgvJV.Rows(1).Cells("clmCredit").Value = 100
                ' The corrected credit counts only once its row is left again; totals are then 100
                ' and 100.
                LeaveRow(f, 1)
                Press(f.tbrSave)
                TakeMessages("Journal Voucher-> JV1 Added Successfully")
                Assert.Equal({"6402 D 100" & Month, "1102 C 100" & Month}, GL("VoucherNo='JV1' and TransSource='Journal Voucher'"))
                ' SerialNo 0 holds the voucher header; its lines are numbered from 1.
                Assert.Equal({"Office rent NGN Admin Admin"}, Text("select Description,CurrencyCode,Authorise,PreparedBy from JournalVoucher where SerialNo=0"))
                Assert.Equal({"1 6402 D 100", "2 1102 C 100"}, Text("select SerialNo,ItemGlAccount,DebitCredit,ItemAmount from JournalVoucher where SerialNo>0 order by SerialNo"))
                Assert.Equal("1", Rows("logs/DBAdmin.mdb", "select ParamValue from SystemParameters where FieldName='LastJVNumber'").Rows(0)(0))
                ' After a save the screen holds the saved voucher, so the action turns to DELETE.
                Assert.Equal("DELETE", f.VarAction)
                ' Saved amounts come back with two decimals, and a zero side shows as 0.
                Assert.Equal({"1 6402 100.00 0", "2 1102 0 100.00"}, Grid(f.dgvJV))
            End Sub)
    End Sub

    ' Posting to an account head, or on a date outside the accounting year, is refused and leaves nothing behind;
    ' the same voucher then saves.
    <Fact>
    Public Sub JournalVoucherRefusesAnAccountHeadOrADateOutsideTheYear()
        Run(Sub()
                GLMenu(Function(m) m.mnJournalVoucher)
                Dim f = Forms.frmJournalVoucher
                ' "64" is a two-digit code, an account head according to the refusal below.
                JVLines(f, "64", 100, 0, "1102", 0, 100)
                f.txtDesc.Text = "Rent"
                Press(f.tbrSave)
                TakeMessages("GL Account-> 64 is an Account Head, transactions cannot be posted to it")
                Assert.Equal({0L, 0L}, {Count("JournalVoucher"), Count("GLTransactions")})
                f.dgvJV.Rows(0).Cells("clmGlAccount").Value = "6402"
                ' 31 December of last year lies before the current accounting year.
                f.dtpDate.Value = New Date(Now.Year - 1, 12, 31)
                Press(f.tbrSave)
                ' The refusal shows the date as dd/MMM/yyyy.
                TakeMessages("Transaction Date-> 31/Dec/" & (Now.Year - 1) & " is not within the periods of accounting year-> " & Year)
                Assert.Equal({0L, 0L}, {Count("JournalVoucher"), Count("GLTransactions")})
                ' After two refusals the voucher still saves as JV1, so neither refused save took
                ' a number.
                f.dtpDate.Value = Now.Date
                Press(f.tbrSave)
                TakeMessages("Journal Voucher-> JV1 Added Successfully")
                Assert.Equal({"6402 D 100" & Month, "1102 C 100" & Month}, GL("1=1"))
            End Sub)
    End Sub

    ' Lookup, modify and delete: a voucher called up through the lookup and changed replaces its lines and postings;
    ' unchanged it is not saved again; deleted, its lines and postings go.
    <Fact>
    Public Sub ModifyingAJournalVoucherReplacesItsLines()
        Run(Sub()
                GLMenu(Function(m) m.mnJournalVoucher)
                Dim f = Forms.frmJournalVoucher
                JVLines(f, "6402", 100, 0, "1102", 0, 100)
                f.txtDesc.Text = "Rent"
                Press(f.tbrSave)
                ' New gives JV2 because the first save advanced the counter.
                Press(f.tbrNew)
                Assert.Equal("JV2", f.txtVoucherNumber.Text)
                Messages.Clear()
                ' The handler runs while the modal lookup is open: it records the lookup grid into
                ' Seen and double-clicks its first row to pick that voucher.
                Dialogs("frmJournalVoucherLK") = Sub(d)
                                                     Dim lk = DirectCast(d, frmJournalVoucherLK)
                                                     Seen.AddRange(Grid(lk.dgvJV))
                                                     Raise(lk.dgvJV, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
                                                 End Sub
                Click(f.btnLookup)
                Assert.Equal({"JV1 " & Format(Now, "dd/MMM/yyyy") & " Rent"}, Seen)
                ' The picked voucher is loaded and the screen turns to DELETE mode.
                Assert.Equal({"JV1", "DELETE"}, {f.txtVoucherNumber.Text, f.VarAction})
                f.dgvJV.Focus()
                f.dgvJV.Rows(0).Cells("clmGlAccount").Value = "6610"
                f.dgvJV.Rows(0).Cells("clmDebit").Value = 150
                LeaveRow(f, 0)
                ' A third line crediting 6701 with 50 balances the raised debit: 150 against 100
                ' plus 50.
                JVLines(f, "6701", 0, 50)
                Press(f.tbrSave)
                TakeMessages("Journal Voucher-> JV1 Modified Successfully")
                ' The old 6402 posting is gone; the postings were rewritten from the current
                ' lines.
                Assert.Equal({"6610 D 150" & Month, "1102 C 100" & Month, "6701 C 50" & Month}, GL("VoucherNo='JV1'"))
                Assert.Equal({"6610", "1102", "6701"}, Text("select ItemGlAccount from JournalVoucher where SerialNo>0 order by SerialNo"))
                Press(f.tbrSave)
                ' A second save with nothing edited is refused and writes nothing.
                TakeMessages("There are no changes made to the record, Save operation cancelled")
                Press(f.tbrDelete)
                ' The confirmation text is recorded first, then the outcome.
                TakeMessages("Are you sure you want to delete the Record", "Journal Voucher-> JV1 Deleted Successfully")
                Assert.Equal({0L, 0L}, {Count("JournalVoucher"), Count("GLTransactions")})
                ' Once deleted, the screen goes back to ADD mode.
                Assert.Equal("ADD", f.VarAction)
            End Sub)
    End Sub

    '---------------------------------------------------------------------------------------------------------
    ' Accounts, heads, opening balances.
    '---------------------------------------------------------------------------------------------------------

    ' A head and its accounts are added; an account with GL transactions cannot be deleted, one without can.
    <Fact>
    Public Sub GLAccountsAddsHeadsAndAccountsAndKeepsAccountsWithTransactions()
        Run(Sub()
                GLMenu(Function(m) m.mnGLAccounts)
                Dim f = Forms.frmGLAccounts
                f.txtAcctCodeHead.Text = "69"
                ' Leaving the box with a code not on file sets the button to ADD.
                Leave(f.txtAcctCodeHead)
                Assert.Equal("ADD", f.btnActionHead.Text)
                f.txtAccountNameHead.Text = "MOTOR EXPENSES"
                ' Picks the summary-account item whose text ends in " = 6".
                Commit(f.cmbSumAcct, f.cmbSumAcct.Items.Cast(Of Object).First(Function(x) CStr(x).EndsWith(" = 6")))
                Commit(f.cmbAcctGroup, "Expenses")
                Click(f.btnActionHead)
                TakeMessages("GL Account Head Added Successfully")
                For Each Code In {"6901", "6902"}
                    f.txtAcctCode.Text = Code
                    Leave(f.txtAcctCode)
                    Assert.Equal("ADD", f.btnAction.Text)
                    f.txtAccountName.Text = "Fuel " & Code
                    ' Head items read "name = code".
                    Commit(f.cmbAcctHead, "MOTOR EXPENSES = 69")
                    f.cmbCurrency.SelectedValue = "NGN"
                    Click(f.btnAction)
                    TakeMessages("GL Account Added Successfully")
                Next
                ' The head carries AccountHead Y and an empty currency (the double space); its
                ' accounts carry N, the head code and NGN.
                Assert.Equal({"69 MOTOR EXPENSES 6  Expenses Y", "6901 Fuel 6901 69 NGN Expenses N", "6902 Fuel 6902 69 NGN Expenses N"},
                             Text("select AcctCode,AcctName,SumAcct,CurrencyCode,AccountGroup,AccountHead from GLAccounts where AcctCode like '69%' order by AcctCode"))
                ' A seeded period-1 line gives 6901 a GL transaction this year.
                Seed(Line("6901", "D", 20, "JV9", "Journal Voucher", "01/05"))
                Dialogs("frmGLAccountsLK") = Sub(d)
                                                 Dim lk = DirectCast(d, frmGLAccountsLK)
                                                 ' The lookup's focused item is set to 6901 before
                                                 ' the double-click, which picks that item.
                                                 lk.lvwGLAccount.FocusedItem = lk.lvwGLAccount.Items.Cast(Of ListViewItem).First(Function(x) x.Text = "6901")
                                                 Raise(lk.lvwGLAccount, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                                             End Sub
                Click(f.btnLookup)
                Assert.Equal({"6901", "Fuel 6901", "DELETE"}, {f.txtAcctCode.Text, f.txtAccountName.Text, f.btnAction.Text})
                Click(f.btnAction)
                TakeMessages("Are you sure you want to delete the Record",
                             "There are existing transactions for Account Code-> 6901 for year--> " & Year & ". Accounts with General Ledger transaction(s) cannot be deleted")
                f.txtAcctCode.Text = "6902"
                ' Leaving the box with 6902, which has no transactions, loads it for deletion.
                Leave(f.txtAcctCode)
                Click(f.btnAction)
                TakeMessages("Are you sure you want to delete the Record", "GL Account Deleted Successfully")
                ' Only the head and 6901 remain.
                Assert.Equal({"69", "6901"}, Text("select AcctCode from GLAccounts where AcctCode like '69%' order by AcctCode"))
            End Sub)
    End Sub

    ' A head needs its summary account; a change of its group is carried to the accounts under it.
    <Fact>
    Public Sub AccountHeadsCarryTheirGroupToTheirAccounts()
        Run(Sub()
                GLMenu(Function(m) m.mnAccountHeads)
                Dim f = Forms.frmAccountHeads
                f.txtAcctCodeHead.Text = "H7"
                Leave(f.txtAcctCodeHead)
                f.txtAccountNameHead.Text = "Travel"
                Commit(f.cmbAcctGroup, "Expenses")
                Click(f.btnActionHead)
                ' The head is refused while no summary account is chosen.
                TakeMessages("Summary Account cannot be blank")
                ' " None", with its leading space, is the item chosen for a head without a summary
                ' account.
                Commit(f.cmbSumAcct, " None")
                Click(f.btnActionHead)
                TakeMessages("GL Account Head Added Successfully")
                ' All columns of the single head row, two spaces marking an empty column.
                Assert.Equal({"01 " & Year & " H7 Travel  None Expenses 0 0 0 0 0 0"}, Text("select * from GLAccountHeads"))
                ' An account under H7 is seeded so that the group change below has an account to
                ' reach.
                Seed("insert into GLAccounts values('01','7001','Trips','H7','NGN','Expenses','N')")
                f.txtAcctCodeHead.Text = "H7"
                Leave(f.txtAcctCodeHead)
                ' Leaving the box with an existing head code loads it in DELETE mode.
                Assert.Equal({"DELETE", "Travel"}, {f.btnActionHead.Text, f.txtAccountNameHead.Text})
                Commit(f.cmbAcctGroup, "Liability")
                ' Changing the group switches the action to MODIFY.
                Assert.Equal("MODIFY", f.btnActionHead.Text)
                Click(f.btnActionHead)
                TakeMessages("GL Account Head Modified Successfully")
                ' GLAccountHeads holds only H7 here, so the unjoined query yields one row pairing
                ' the head's group with 7001's.
                Assert.Equal({"Liability Liability"}, Text("select h.AccountGroup, a.AccountGroup from GLAccountHeads h, GLAccounts a where a.AcctCode='7001'"))
            End Sub)
    End Sub

    ' Opening balances must balance; they post at the year start in period 0 and a new update replaces them.
    <Fact>
    Public Sub OpeningBalancesMustBalanceAndReplaceTheOldOnes()
        Run(Sub()
                GLMenu(Function(m) m.mnOpeningBalances)
                Dim f = Forms.frmOpeningBalances
                ' Rows are found by account code through Forms on every call, not through f, so
                ' the lookup still works after the screen is reopened below.
                Dim Row = Function(Code As String) Forms.frmOpeningBalances.dgvOpeningBalance.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("clmAccountCode").Value & "" = Code)
                ' The grid lists accounts but not head 11.
                Assert.False(f.dgvOpeningBalance.Rows.Cast(Of DataGridViewRow).Any(Function(r) r.Cells("clmAccountCode").Value & "" = "11"))
                Row("1102").Cells("clmDebit").Value = "5000"
                Row("3001").Cells("clmCredit").Value = "4000"
                Click(f.btnUpdate)
                ' The refusal gives both totals with thousands separators and two decimals.
                TakeMessages("Total Debit Balance=5,000.00 and Total Credit Balance=4,000.00. Total Debit Balance must be equal to Total Credit Balance")
                Assert.Equal(0L, Count("GLTransactions"))
                Row("3001").Cells("clmCredit").Value = "5000"
                Click(f.btnUpdate)
                TakeMessages("Account Balances Updated Successfully")
                ' Opening balances post in period 0.
                Assert.Equal({"1102 D 5000 0", "3001 C 5000 0"}, GL("TransSource='Opening Balance'"))
                ' Every opening line is dated 1 January of the current year.
                Assert.Equal({New Date(Now.Year, 1, 1)}, Rows("logs/DBAdmin.mdb", "select distinct TransDate from GLTransactions").Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0))))
                Row("1102").Cells("clmDebit").Value = "6000"
                Row("3001").Cells("clmCredit").Value = "6000"
                Click(f.btnUpdate)
                TakeMessages("Account Balances Updated Successfully")
                ' With no filter only the two new lines exist, so the update replaced the 5000
                ' lines instead of adding to them.
                Assert.Equal({"1102 D 6000 0", "3001 C 6000 0"}, GL("1=1"))
                GLMenu(Function(m) m.mnOpeningBalances)
                ' Reopening the screen reads the saved balances back; the total column shows the
                ' net 6,000.00.
                Assert.Equal({"6,000.00", "0.00", "6,000.00"}, {Row("1102").Cells("clmDebit").Value, Row("1102").Cells("clmCredit").Value, Row("1102").Cells("clmTotal").Value})
            End Sub)
    End Sub

    ' Debits of 0.10 and 0.20 balance a credit of 0.30, though their sum as doubles differs from it.
    <Fact>
    Public Sub OpeningBalancesOfCentsBalance()
        Run(Sub()
                GLMenu(Function(m) m.mnOpeningBalances)
                Dim Row = Function(Code As String) Forms.frmOpeningBalances.dgvOpeningBalance.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("clmAccountCode").Value & "" = Code)
                ' As doubles 0.1 + 0.2 is 0.30000000000000004, not 0.3, so this update succeeds
                ' only if the balance test does not compare the raw double sums.
                Row("1101").Cells("clmDebit").Value = "0.10"
                Row("1102").Cells("clmDebit").Value = "0.20"
                Row("3001").Cells("clmCredit").Value = "0.30"
                Click(Forms.frmOpeningBalances.btnUpdate)
                TakeMessages("Account Balances Updated Successfully")
            End Sub)
    End Sub

    '---------------------------------------------------------------------------------------------------------
    ' Payments, lodgements, banks and cash accounts.
    '---------------------------------------------------------------------------------------------------------

    ' A bank payment debits its lines, credits the bank's GL account, writes the withdrawal and prints.
    <Fact>
    Public Sub PaymentVoucherPostsAndPrints()
        Run(Sub()
                LoggedIn()
                Seed(Bank)
                GLMenu(Function(m) m.mnPayments)
                Dim f = Forms.frmPayments
                Assert.Equal("PV1", f.txtVoucherNumber.Text)
                Pick(f.cmbPaymentMode, "Bank")
                Pick(f.cmbBankCash, "B1")
                ' The cheque label takes its text from the chosen bank's caption.
                Assert.Equal("Cheque Number", f.lblChequeNumber.Text)
                f.txtChequeNumber.Text = "000123"
                f.txtPayeeName.Text = "Landlord"
                f.txtDesc.Text = "Rent and power"
                ' Grid cells: serial left empty, description, GL account, amount.
                f.dgvPayments.Rows.Add(Nothing, "Office rent", "6402", "250")
                f.dgvPayments.Rows.Add(Nothing, "Power", "6610", "50")
                Click(f.btnSave)
                TakeMessages("Payment Voucher-> PV1 Added Successfully")
                ' The bank's GL account 1102 is credited with the total, 250 + 50 = 300.
                Assert.Equal({"6402 D 250" & Month, "6610 D 50" & Month, "1102 C 300" & Month}, GL("VoucherNo='PV1' and TransSource='Payment'"))
                ' The payment is written as a 300 withdrawal, not yet reconciled.
                Assert.Equal({"B1 PV1 000123 Payment 0 300 False"}, Text("select BankCode,VoucherNo,ChequeNumber,TransSource,Deposits,Withdrawals,Reconciled from BankTransactions"))
                Assert.Equal({"300 Bank B1 000123 Landlord"}, Text("select TotalAmountPaid,PaymentMode,PaymentCode,ChequeNumber,PayeeName from Payments where SerialNo=0"))
                Assert.Equal({"1 6402 250", "2 6610 50"}, Text("select SerialNo,ItemGlAccount,ItemAmount from Payments where SerialNo>0 order by SerialNo"))
                Assert.Equal("300.00", f.txtTotal.Text)
                Click(f.btnPrint)
                Assert.True(Forms.frmPaymentPrint.Visible)
                Dim Head = f.ds.Tables("PaymentHead").Rows(0)
                ' The print dataset's head row carries the voucher, payee and total.
                Assert.Equal({"PV1", "Landlord", "300"}, {Head("VoucherNumber"), Head("PayeesName"), Head("TotalAmountPaid").ToString()})
                Assert.NotEqual("", Head("AmountInWords") & "")
                ' One print row for each payment line.
                Assert.Equal(2, f.ds.Tables("Payments").Rows.Count)
            End Sub)
    End Sub

    ' A lodgement debits the receiving bank, credits the cash account, writes the deposit; the lookup calls it up.
    <Fact>
    Public Sub CashLodgementPostsToTheBankAndIsFoundByTheLookup()
        Run(Sub()
                LoggedIn()
                ' Cash account C1 posts to GL account 102.
                Seed(Bank, "insert into GLCash values('01','C1','Main Till','102','NGN','No Caption')")
                GLMenu(Function(m) m.mnCashLodgement)
                Dim f = Forms.frmCashLodgement
                Dim No As String = f.txtVoucherNumber.Text
                Pick(f.cmbCashAccount, "C1")
                f.txtLodgersName.Text = "Bola"
                f.txtDesc.Text = "Takings"
                ' Grid cells: serial left empty, description, receiving bank, amount.
                f.dgvLodgement.Rows.Add(Nothing, "Monday takings", "B1", "400")
                Click(f.btnSave)
                TakeMessages("Cash Lodgement-> " & No & " Added Successfully")
                ' The debit goes to B1's GL account 1102 and the credit to the cash account's 102.
                Assert.Equal({"1102 D 400" & Month, "102 C 400" & Month}, GL("TransSource='Cash Lodgement'"))
                Assert.Equal({"B1 " & No & " Cash Lodgement 400 0"}, Text("select BankCode,VoucherNo,TransSource,Deposits,Withdrawals from BankTransactions"))
                Click(f.btnNew)
                ' New gives a different voucher number.
                Assert.NotEqual(No, f.txtVoucherNumber.Text)
                ' Records the lookup rows, makes the first row current and double-clicks it to
                ' pick that lodgement.
                Dialogs("frmCashLodgementLK") = Sub(d)
                                                    Dim lk = DirectCast(d, frmCashLodgementLK)
                                                    Seen.AddRange(Grid(lk.dgvCS))
                                                    lk.dgvCS.CurrentCell = lk.dgvCS.Rows(0).Cells(0)
                                                    Raise(lk.dgvCS, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                                                End Sub
                Click(f.btnLookup)
                Assert.Equal({No & " " & Format(Now, "dd/MMM/yyyy") & " Bola 400.00"}, Seen)
                Assert.Equal({No, "400.00", "Bola"}, {f.txtVoucherNumber.Text, f.txtTotal.Text, f.txtLodgersName.Text})
                ' The picked lodgement's line is loaded back with its serial and two-decimal
                ' amount.
                Assert.Equal({"1 Monday takings B1 400.00"}, Grid(f.dgvLodgement))
            End Sub)
    End Sub

    ' A bank needs all its fields; saved, it is found by the lookup with its GL account.
    <Fact>
    Public Sub BankManagementAddsABankTheLookupFinds()
        Run(Sub()
                GLMenu(Function(m) m.mnBankMgt)
                Dim f = Forms.frmBankMgt
                f.txtBankCode.Text = "B1"
                Leave(f.txtBankCode)
                Assert.Equal("ADD", f.btnAction.Text)
                f.txtBankName.Text = "First Bank"
                f.txtBankAcctNo.Text = "0123456789"
                Commit(f.cmbAcctType, "Current")
                ' Setting SelectedValue is enough here, as the save reads the value.
                f.cmbGlAccount.SelectedValue = "1102"
                Click(f.btnAction)
                ' Every other field is filled, so only the missing caption is refused.
                TakeMessages("Transaction Reference Caption must be selected")
                Commit(f.cmbCaption, "Cheque Number")
                Click(f.btnAction)
                TakeMessages("Bank Account Added Successfully")
                Assert.Equal({"B1 First Bank 0123456789 Current 1102 NGN Cheque Number"},
                             Text("select BankCode,BankName,BankAcctNo,AccountType,GLAccountCode,CurrencyCode,TransRefCaption from GLBanks"))
                Dialogs("frmBankMgtLK") = Sub(d)
                                              Dim lk = DirectCast(d, frmBankMgtLK)
                                              lk.lvwBankMgt.FocusedItem = lk.lvwBankMgt.Items(0)
                                              Raise(lk.lvwBankMgt, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                                          End Sub
                Click(f.btnLookup)
                ' The lookup loads the bank back with its GL account in DELETE mode.
                Assert.Equal({"B1", "First Bank", "1102", "DELETE"}, {f.txtBankCode.Text, f.txtBankName.Text, f.cmbGlAccount.SelectedValue, f.btnAction.Text})
            End Sub)
    End Sub

    ' The bank is saved with the GL account picked by its name in the (sorted) list.
    <Fact>
    Public Sub BankSavesTheGLAccountPickedInItsList()
        Run(Sub()
                GLMenu(Function(m) m.mnBankMgt)
                Dim f = Forms.frmBankMgt
                f.txtBankCode.Text = "B1"
                Leave(f.txtBankCode)
                f.txtBankName.Text = "First Bank"
                f.txtBankAcctNo.Text = "0123456789"
                Commit(f.cmbAcctType, "Current")
                Commit(f.cmbCaption, "Cheque Number")
                ' The item is chosen as the user would by its DataRowView row, and the save must
                ' store the code of that row.
                Commit(f.cmbGlAccount, f.cmbGlAccount.Items.Cast(Of DataRowView).First(Function(r) r("AcctCode") = "1101"))
                Click(f.btnAction)
                TakeMessages("Bank Account Added Successfully")
                Assert.Equal({"B1 1101"}, Text("select BankCode,GLAccountCode from GLBanks"))
            End Sub)
    End Sub

    ' A cash account is saved with its GL account and offered to payments in cash.
    <Fact>
    Public Sub CashManagementAddsACashAccountPaymentsOffer()
        Run(Sub()
                GLMenu(Function(m) m.mnCashMgt)
                Dim f = Forms.frmCashMgt
                f.txtCashCode.Text = "C1"
                Leave(f.txtCashCode)
                Assert.Equal("ADD", f.btnAction.Text)
                f.txtCashName.Text = "Main Till"
                f.cmbGlAccount.SelectedValue = "102"
                Commit(f.cmbCaption, "No Caption")
                Click(f.btnAction)
                TakeMessages("Cash Account Added Successfully")
                Assert.Equal({"C1 Main Till 102 NGN No Caption"}, Text("select CashCode,CashName,GLAccountCode,CurrencyCode,TransRefCaption from GLCash"))
                GLMenu(Function(m) m.mnPayments)
                Pick(Forms.frmPayments.cmbPaymentMode, "Cash")
                ' Cash mode lists the cash accounts; "AccontCode" is the column name as the list
                ' defines it.
                Assert.Equal({"C1"}, Forms.frmPayments.cmbBankCash.Items.Cast(Of DataRowView).Select(Function(r) r("AccontCode")))
            End Sub)
    End Sub

    ' Ticked lines are saved as reconciled, the others as not; the statement lists what is not reconciled.
    <Fact>
    Public Sub BankReconciliationMarksTheTickedLines()
        Run(Sub()
                LoggedIn()
                ' Two bank lines on B1, both seeded unreconciled: a 400 deposit (V1, no cheque)
                ' and a 300 payment (V2, cheque 777).
                Seed(Bank, Line("1102", "D", 400, "V1", "Cash Lodgement", "01/10"), Line("1102", "C", 300, "V2", "Payment", "01/12"),
                     Stmt("insert into BankTransactions values('01',?,'B1','V1','','Cash Lodgement',?,400,0,'False')", Year, Year & "/01/10"),
                     Stmt("insert into BankTransactions values('01',?,'B1','V2','777','Payment',?,0,300,'False')", Year, Year & "/01/12"))
                GLMenu(Function(m) m.mnBankRec)
                Dim f = Forms.frmBankReconciliation
                Pick(f.cmbBank, "B1")
                Assert.Equal({"10/Jan/" & Year & " V1  Cash Lodgement 400.00 0.00 False", "12/Jan/" & Year & " V2 777 Payment 0.00 300.00 False"}, Grid(f.dgvBank))
                ' Only the first line, V1, is ticked.
                f.dgvBank.Rows(0).Cells("clmReconcile").Value = True
                Click(f.btnUpdate)
                TakeMessages("Bank Reconciliation Updated successfully")
                Assert.Equal({"V1 True", "V2 False"}, Text("select VoucherNo,Reconciled from BankTransactions order by VoucherNo"))
                Click(f.btnPrint)
                Assert.True(Forms.frmBankReconciliationRpt.Visible)
                ' GroupCode 0 shows the system balance, 400 - 300 = 100; the unreconciled V2 is
                ' listed with its 300; TransAmount falls back to SystemBalance where it is null.
                Assert.Equal({"0  100", "1 V2 300", "3  400"}, f.ds2.Tables("BankReconciliation").Rows.Cast(Of DataRow).Select(
                             Function(r) r("GroupCode") & " " & r("VoucherNumber") & " " & If(IsDBNull(r("TransAmount")), r("SystemBalance"), r("TransAmount"))))
                Pick(f.cmbBank, "B1")
                ' Picking the bank again reloads the ticks as saved.
                Assert.Equal({True, False}, f.dgvBank.Rows.Cast(Of DataGridViewRow).Select(Function(r) CBool(r.Cells("clmReconcile").Value)))
            End Sub)
    End Sub

    ' The bank's GL lines with their cheque numbers and running balance from the opening balance, and the
    ' bank balances list.
    <Fact>
    Public Sub BankTransactionsAndBalancesShowTheRunningBalance()
        Run(Sub()
                LoggedIn()
                ' Only V2 has a BankTransactions row, so only it gets a cheque number in the grid.
                Seed(Bank, Line("1102", "D", 1000, "1102", "Opening Balance", "01/01"), Line("1102", "D", 400, "V1", "Journal Voucher", "01/10"),
                     Line("1102", "C", 300, "V2", "Payment", "01/12"),
                     Stmt("insert into BankTransactions values('01',?,'B1','V2','777','Payment',?,0,300,'False')", Year, Year & "/01/12"))
                GLMenu(Function(m) m.mnBankTransactions)
                Dim f = Forms.frmBankTransactions
                Pick(f.cmbBank, "B1")
                Dim Start = "01/Jan/" & Year
                ' The running balance starts at the 1,000.00 opening balance: +400 gives 1,400.00,
                ' -300 gives 1,100.00.
                Assert.Equal({"", Start & " " & Start & "    Opening Balance  1,000.00", "",
                              "10/Jan/" & Year & " 10/Jan/" & Year & " V1  Journal Voucher 400.00 0.00 1,400.00",
                              "12/Jan/" & Year & " 12/Jan/" & Year & " V2 777 Payment 0.00 300.00 1,100.00"}, Grid(f.dgvBank))
                Click(f.btnPrint)
                Assert.True(Forms.frmBankTransactionsRpt.Visible)
                GLMenu(Function(m) m.mnBankBalances)
                ' The balances list shows the opening 1,000.00 and the current 1,100.00.
                Assert.Equal({"B1 First Bank NAIRA 1,000.00 1,100.00"}, Grid(Forms.frmBankBalances.dgvBank))
            End Sub)
    End Sub

    '---------------------------------------------------------------------------------------------------------
    ' Enquiries and reports.
    '---------------------------------------------------------------------------------------------------------

    ' An account's period summary from the accounts screen, and its transactions from there.
    <Fact>
    Public Sub PeriodSummaryDrillsIntoTheTransactions()
        Run(Sub()
                LoggedIn()
                Seed(Line("1102", "D", 1000, "1102", "Opening Balance", "01/01"), Line("1102", "D", 400, "V1", "Journal Voucher", "01/10"),
                     Line("1102", "C", 300, "V2", "Payment", "02/05"))
                GLMenu(Function(m) m.mnGLAccounts)
                Dim f = Forms.frmGLAccounts
                f.txtAcctCode.Text = "1102"
                Leave(f.txtAcctCode)
                ' The period-summary button shows once an account on file is loaded.
                Assert.True(f.btnPeriodSummary.Visible)
                Dialogs("frmPeriodSummary") = Sub(d)
                                                  Dim s = DirectCast(d, frmPeriodSummary)
                                                  ' Blank rows are dropped, then the transactions
                                                  ' screen is opened from the dialog; DoEvents lets it
                                                  ' load, and "--" separates its rows from the
                                                  ' summary's in Seen.
                                                  Seen.AddRange(Grid(s.dgvPeriodSummary).Where(Function(x) x <> ""))
                                                  Click(s.btnTransactions)
                                                  Application.DoEvents()
                                                  Seen.Add("--")
                                                  Seen.AddRange(Grid(Forms.frmGlAccountTransactions.dgvGlAcctTrans))
                                                  s.Close()
                                              End Sub
                Click(f.btnPeriodSummary)
                Dim Y = CInt(Year)
                Dim Periods = Seen.TakeWhile(Function(x) x <> "--").ToArray()
                ' Period 1 nets +400 and period 2, the February payment, nets -300.
                Assert.Equal({"1 400.00 0.00 400.00", "2 0.00 300.00 -300.00"}, Periods.Take(2))
                ' The year's lines sum to 400 and 300, net 100; the 1,000 opening balance shows as
                ' last year's balance, and adding the two gives 1,400, 300 and 1,100.
                Assert.Equal({Y & " Sum 400.00 300.00 100.00", Y - 1 & " Balance 1,000.00 0.00 1,000.00", Y & " Balance 1,400.00 300.00 1,100.00"}, Periods.Skip(Periods.Length - 3))
                Assert.Equal({"01/Jan/" & Y & " 01/Jan/" & Y & "  0 Opening Balance Opening Balance 1,000.00 0 1,000.00",
                              "10/Jan/" & Y & " 10/Jan/" & Y & " V1 1 Journal Voucher Journal Voucher 400.00 0 1,400.00",
                              "05/Feb/" & Y & " 05/Feb/" & Y & " V2 1 Payment Payment 0 300.00 1,100.00"}, Seen.SkipWhile(Function(x) x <> "--").Skip(1))
            End Sub)
    End Sub

    ' The GL report gives each account its opening balance and running balance; a later start date carries
    ' the earlier lines into the opening balance.
    <Fact>
    Public Sub GLReportRunsTheBalanceFromTheOpeningBalance()
        Run(Sub()
                LoggedIn()
                Seed(Line("1102", "D", 1000, "1102", "Opening Balance", "01/01"), Line("3001", "C", 1000, "3001", "Opening Balance", "01/01"),
                     Line("6402", "D", 300, "JV1", "Journal Voucher", "01/10"), Line("1102", "C", 300, "JV1", "Journal Voucher", "01/10"))
                GLMenu(Function(m) m.mnGLReport)
                Dim f = Forms.frmGLReport
                Dim Report = Function(Code As String) f.ds2.Tables("GlTransactions").Rows.Cast(Of DataRow).Where(Function(r) r("AccountNo") & "" = Code).Select(
                                 Function(r) r("VoucherNo") & " " & r("Debits") & " " & r("Credits") & " " & r("OpeningBalance") & " " & r("ClosingBalance")).ToArray()
                Click(f.btnDisplay)
                Assert.Empty(Messages)
                ' The report source is a GLReportCR, so the display did build the report.
                Assert.IsType(Of GLReportCR)(f.CrystalReportViewer1.ReportSource)
                ' 1102 opens at 1000; the 300 credit leaves 700.
                Assert.Equal({"JV1  300 1000 700"}, Report("1102"))
                Assert.Equal({"JV1 300  0 300"}, Report("6402"))
                ' 3001 has no lines in the range, only its opening balance, negative because it is
                ' a credit.
                Assert.Equal({"   -1000 -1000"}, Report("3001"))
                f.dtpStartDate.Value = New Date(Now.Year, 1, 11)
                Click(f.btnDisplay)
                ' From 11 January the 10 January credit moves into 1102's opening balance: 1000 -
                ' 300 = 700, and no lines remain.
                Assert.Equal({"   700 700"}, Report("1102"))
            End Sub)
    End Sub

    ' The trial balance's totals are equal; profit and loss and the balance sheet agree with it; the
    ' statement prints.
    <Fact>
    Public Sub FinancialStatementsBalance()
        Run(Sub()
                LoggedIn()
                Seed(Line("1102", "D", 1000, "1102", "Opening Balance", "01/01"), Line("3001", "C", 1000, "3001", "Opening Balance", "01/01"),
                     Line("6402", "D", 300, "JV1", "Journal Voucher", "01/10"), Line("1102", "C", 300, "JV1", "Journal Voucher", "01/10"),
                     Line("1102", "D", 500, "JV2", "Journal Voucher", "01/11"), Line("4001", "C", 500, "JV2", "Journal Voucher", "01/11"))
                GLMenu(Function(m) m.mnTrialBalance)
                Dim f = Forms.frmFinancialStatement
                Click(f.btnDisplay)
                ' 1102 nets 1000 - 300 + 500 = 1,200; debits 1,200 + 300 and credits 500 + 1,000
                ' both total 1,500.
                Assert.Equal({"1102 REGULAR CURRENT ACCOUNT 1,200.00 0.00", "6402 RENT EXPENSE 300.00 0.00", "4001 SALES ACCOUNT 0.00 500.00",
                              "3001 STATED CAPITAL 0.00 1,000.00", "TOTAL 1,500.00 1,500.00"}, Grid(f.dgvStatement))
                Click(f.btnPrint)
                Assert.True(Forms.frmBalanceSheetRpt.Visible)
                ' One print row for each of the four accounts.
                Assert.Equal(4, f.ds2.Tables("TrialBalanceReport").Rows.Count)
                GLMenu(Function(m) m.mnProfitLoss)
                Click(Forms.frmFinancialStatement.btnDisplay)
                ' Collapsing double spaces turns gaps left by empty cells into single spaces; the
                ' profit is 500 - 300 = 200.
                Assert.Equal({"INCOME", "4001 SALES ACCOUNT 500.00", "Total Income 500.00", "EXPENSES", "6402 RENT EXPENSE 300.00", "Total Expenses 300.00",
                              "Net Profit / (Loss) 200.00"}, Grid(Forms.frmFinancialStatement.dgvStatement).Select(Function(s) s.Replace("  ", " ")))
                GLMenu(Function(m) m.mnBalanceSheet)
                Click(Forms.frmFinancialStatement.btnDisplay)
                ' Assets of 1,200 equal capital 1,000 plus the year's profit 200, so the
                ' difference is 0.00.
                Assert.Equal({"ASSETS", "1102 REGULAR CURRENT ACCOUNT 1,200.00", "Total Assets 1,200.00", "LIABILITY", "3001 STATED CAPITAL 1,000.00",
                              "Profit / (Loss) for the Year 200.00", "Total Liability 1,200.00", "Assets less Liabilities 0.00"},
                             Grid(Forms.frmFinancialStatement.dgvStatement).Select(Function(s) s.Replace("  ", " ")))
            End Sub)
    End Sub

    ' With payment authorisation on: a pending payment whose bank has gone is refused when authorised; the run
    ' stops there, reports no success and leaves the voucher pending and unposted.
    <Fact>
    Public Sub AuthorisingAPaymentWithoutItsBankIsRefused()
        Run(Sub()
                LoggedIn()
                Seed(Bank)
                Click(Forms.frmParent.PicAdmin)
                Forms.frmAdminMenu.mnAuthSetup.PerformClick()
                ' Ticking the first child node switches payment authorisation on.
                Forms.frmAuthorisation.TreeView1.Nodes(0).Nodes(0).Checked = True
                Click(Forms.frmAuthorisation.btnUpdate)
                TakeMessages("Authorisation Updated Successfully")
                GLMenu(Function(m) m.mnPayments)
                Dim p = Forms.frmPayments
                Pick(p.cmbPaymentMode, "Bank")
                Pick(p.cmbBankCash, "B1")
                p.txtChequeNumber.Text = "000123"
                p.txtPayeeName.Text = "Landlord"
                p.txtDesc.Text = "Rent"
                p.dgvPayments.Rows.Add(Nothing, "Office rent", "6402", "250")
                Click(p.btnSave)
                Messages.Clear()
                ' With authorisation on the voucher waits in Payments2: its header at SerialNo 0
                ' and one line.
                Assert.Equal({"0", "1"}, Text("select SerialNo from Payments2 where VoucherNumber='PV1' order by SerialNo"))
                ' The bank is removed after the voucher was saved, so authorising finds no bank.
                Seed("delete from GLBanks where BankCode='B1'")

                Click(Forms.frmParent.PicAdmin)
                Forms.frmAdminMenu.mnAuthTrans.PerformClick()
                Dim f = Forms.frmAuthorisationTrans
                Assert.Equal({"PV1", "Payments"}, {f.dgvAuthorise.Rows(0).Cells("clmVoucherNumber").Value, f.dgvAuthorise.Rows(0).Cells("clmTransSource").Value})
                f.dgvAuthorise.Rows(0).Cells("clmSelect").Value = True
                Click(f.btnAuthorise)
                ' The refusal names the payment's bank code.
                TakeMessages("There is no GL Code not registered for Payment Account Code-> B1")
                Assert.Equal({"0", "1"}, Text("select SerialNo from Payments2 where VoucherNumber='PV1' order by SerialNo"))
                Assert.Equal(0L, Count("Payments"))
                ' The voucher is still pending, with no payment row and no GL posting.
                Assert.Empty(GL("VoucherNo='PV1'"))
            End Sub)
    End Sub

    ' A bank with no entries in the period empties the grid the previous bank filled, and there is nothing to print.
    <Fact>
    Public Sub BankTransactionsOfABankWithNoEntriesClearTheGrid()
        Run(Sub()
                LoggedIn()
                ' B2 is a copy of Bank with a new code and name and GL account 1103, which has no
                ' lines.
                Seed(Bank, Bank.Replace("'B1','First Bank'", "'B2','Second Bank'").Replace("'1102'", "'1103'"),
                     Line("1102", "D", 400, "V1", "Journal Voucher", "01/10"))
                GLMenu(Function(m) m.mnBankTransactions)
                Dim f = Forms.frmBankTransactions
                Pick(f.cmbBank, "B1")
                ' B1 shows the 400 line with a 400 running balance.
                Assert.Contains("10/Jan/" & Year & " 10/Jan/" & Year & " V1  Journal Voucher 400.00 0.00 400.00", Grid(f.dgvBank))
                Pick(f.cmbBank, "B2")
                TakeMessages("Transaction Not Found")
                ' The grid B1 filled is empty after B2 is picked.
                Assert.Empty(Grid(f.dgvBank))
                Click(f.btnPrint)
                ' Printing needs rows in the grid.
                TakeMessages("There are no Bank Transactions found in the grid")
            End Sub)
    End Sub

End Class
