' Saves, modifies or deletes a receipt for one of several sources (ARP, CustDeposit, SCHOOL,
' CHURCH, POS), chosen by TransSource, with the action chosen by VarAction. ManageData opens a
' connection and transaction on each database it touches through DBCONN and frmParent. It then
' validates the entry, deletes the old rows, adds the new ones and hands a DataSet of grid lines
' to InitialisePostings.Receipts. It writes an audit entry and commits everything only after all
' of these steps succeed. A MODIFY is carried out as a DELETE of the existing data followed by a
' fresh ADD inside the same transactions.
Partial Public Class frmReceipt
    Inherits Form

#Region "PROCEDURES AND FUNCTIONS(SUBS AND METHODS)"
    ''' <summary>
    ''' The only error path that rolls back is the Catch block, which reaches it through exceptions;
    ''' failures reported through ErrMsg = "Y" simply leave the Sub.
    ''' </summary>
    Private Sub ManageData()
        Try


            'Begin Transaction by Specifing the required database then Open , Begin Tx and set the form tx variable
            'Note that once the tx variable is set the same tx variable would be passed to all update queries .
            'After all edit are done, commit tx and close connecton
            frmParent.DBIndex = 3
            ' frmParent.DBIndex is set before each DBCONN call, so this assignment must come
            ' first; the stock connection is opened and its transaction is begun before the other
            ' databases.
            DBCONN.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBCONN.DBStockPostTransactions()
            DBCONN.StockSelectCx()
            DBCONN.ClassSelectCx()


            ' SCHOOL and CHURCH use the shared Conn/Tx pair but on different indexes (6 and 5), so
            ' at most one of these two blocks runs for a given TransSource.
            If TransSource = "SCHOOL" Then
                frmParent.DBIndex = 6
                DBCONN.Cx()
                frmParent.Conn.Open()
                frmParent.Tx = frmParent.Conn.BeginTransaction
                DBCONN.DBTransactions()
                DBCONN.ClassSelectCx()
            End If

            If TransSource = "CHURCH" Then
                frmParent.DBIndex = 5
                DBCONN.Cx()
                frmParent.Conn.Open()
                frmParent.Tx = frmParent.Conn.BeginTransaction
                DBCONN.DBTransactions()
                DBCONN.ClassSelectCx()
            End If

            ' Each database follows the same sequence: set the index, build the connection, open
            ' it, begin the transaction, then register it through DBCONN.
            frmParent.DBIndex = 2
            DBCONN.GLPostCx()
            frmParent.GLPostConn.Open()
            frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
            DBCONN.DBGLPostTransactions()
            DBCONN.GLSelectCx()


            frmParent.DBIndex = 1
            DBCONN.ClassCx()
            frmParent.ClassConn.Open()
            frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
            DBCONN.DBClassTransactions()

            ' The audit connection reuses DBIndex 1, which was set for the class database just
            ' above.
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()

            ' Both values are Objects that the called routines fill in; the code treats ErrMsg
            ' equal to "Y" as a failure and RetValue as the message to show.
            Dim ErrMsg As Object = ""
            Dim RetValue As Object = ""
            ' Integrity checks run only for ADD and MODIFY; a DELETE goes straight to the
            ' confirmation prompt.
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                'Check for data integrity
                ErrMsg = ""
                CheckData(ErrMsg)
                If ErrMsg = "Y" Then
                    Exit Sub
                End If
            End If
            ' MODIFY shares the delete path with DELETE but skips the confirmation prompt, so
            ' existing rows are removed before AddData re-inserts them.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                If VarAction = "DELETE" Then
                    Dim WillDelete = MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text)
                    If WillDelete = MsgBoxResult.Cancel Then
                        Exit Sub
                    End If
                End If
                DeleteData()
                ' Customer deposits keep no finished-payment records, so the payment reversal is
                ' skipped for them here and the later ADD is skipped as well.
                If TransSource <> "CustDeposit" Then
                    UpdateFinishedPayment("DELETE")
                End If
            End If
            'Add Record
            If VarAction = "ADD" Then
                ErrMsg = ""
                ' Each source validates its number against its own table and last-number key, and
                ' passes its own database index (3, 6 or 5) to the validation.
                If TransSource = "ARP" Then

                    AutoVoucherNo.ValidateVoucherNumber("Receipts", "VoucherNumber", txtReceiptNumber.Text, "LastReceiptNumber",
                                                            ErrMsg, Prefix, "Y", Me.Text, "Receipt Generation", frmParent.MaxVoucherNo, 3, "No")
                    If ErrMsg = "Y" Then Exit Sub
                End If

                If TransSource = "CustDeposit" Then
                    AutoVoucherNo.ValidateVoucherNumber("CustomerDeposit", "VoucherNumber", txtReceiptNumber.Text, "LastCustomerDepositNumber",
                                                            ErrMsg, Prefix, "Y", Me.Text, "Direct Customer Deposit", frmParent.MaxVoucherNo, 3, "No")
                    If ErrMsg = "Y" Then Exit Sub
                End If

                If TransSource = "SCHOOL" Then

                    AutoVoucherNo.ValidateVoucherNumber("StudentReceipt", "VoucherNumber", txtReceiptNumber.Text, "LastStudentReceiptNumber",
                                                            ErrMsg, Prefix, "N", Me.Text, "Student Receipt Generation", frmParent.MaxVoucherNo, 6, "No")
                    If ErrMsg = "Y" Then Exit Sub
                End If

                If TransSource = "CHURCH" Then

                    AutoVoucherNo.ValidateVoucherNumber("VowsFufilled", "VoucherNumber", txtReceiptNumber.Text, "LastChurchIncomeNo",
                                                            ErrMsg, Prefix, "N", Me.Text, "Vow Fufilment", frmParent.MaxVoucherNo, 5, "No")
                    If ErrMsg = "Y" Then Exit Sub
                End If

                If TransSource = "POS" Then

                    AutoVoucherNo.ValidateVoucherNumber("Receipts", "VoucherNumber", txtReceiptNumber.Text, "POSLastReceiptNumber",
                                                            ErrMsg, Prefix, "Y", Me.Text, "Receipt Generation", frmParent.MaxVoucherNo, 3, "No")
                    If ErrMsg = "Y" Then Exit Sub
                End If

            End If

            'REFER TO POSTING DESIGN ON TABLE VAROUCHER NUMBER
            Dim ModuleName = "Receipt"
            ' CanPostGL defaults to "Y". For example, SCHOOL with PostStudentInvRec = "No" gives
            ' "N", and CHURCH or POS with ModuleGL = 2 also gives "N"; ARP and CustDeposit always
            ' keep "Y".
            Dim CanPostGL = "Y"
            If TransSource = "CustDeposit" Then ModuleName = "Direct Customer Deposit"
            ' ModuleName names the transaction both for posting and for the audit trail.
            If TransSource = "SCHOOL" Then
                If frmParent.PostStudentInvRec = "No" Then
                    CanPostGL = "N"
                End If
                ModuleName = "Student Receipt"
            End If
            If TransSource = "CHURCH" Then
                If frmParent.ModuleGL <> 1 Then
                    CanPostGL = "N"
                End If
                ModuleName = "Vow Fufilment"
            End If

            If TransSource = "POS" Then
                If frmParent.ModuleGL <> 1 Then
                    CanPostGL = "N"
                End If
                ModuleName = "POS Receipt"
            End If


            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                AddData()
                'Add The BankDepositDetails
                If (TransSource <> "CustDeposit") Then
                    ' The order matters: the receipt rows are written by AddData first, and only
                    ' then are the finished payments recorded against them.
                    UpdateFinishedPayment("ADD")
                End If
                'Submit For approval
                If TransSource = "ARP" Then
                    ' When authorisation is switched on (flag = 1), a new ARP, SCHOOL or CHURCH
                    ' receipt jumps past GL posting to the audit step, so it is saved but not
                    ' posted. A MODIFY is always posted.
                    If VarAction = "ADD" And frmParent.AuthReceipts = 1 Then
                        GoTo SkipPosting      'SKIP POSTING
                    End If
                End If
                If TransSource = "SCHOOL" Then
                    If VarAction = "ADD" And frmParent.AuthStudentReceipts = 1 Then
                        GoTo SkipPosting 'SKIP POSTING
                    End If
                End If
                If TransSource = "CHURCH" Then
                    If VarAction = "ADD" And frmParent.AuthChurchIncome = 1 Then
                        GoTo SkipPosting 'SKIP POSTING
                    End If
                End If
                '--REFER TO PERFORM POSTING FOR PAYMENTS IN INITIALISEPOSTING SCRIPT---
                InitialisePostings.ds = New DataSet
                ' A new DataSet is built on every save so that no lines from a previous save carry
                ' over into InitialisePostings.
                InitialisePostings.ds.Tables.Clear()
                Dim dt As DataTable
                dt = New DataTable("Receipts")
                dt.Columns.Add("SN")
                dt.Columns.Add("ItemDesc")
                dt.Columns.Add("InvoiceNumber")
                dt.Columns.Add("GLAccount")
                dt.Columns.Add("ItemAmount")


                InitialisePostings.ds.Tables.Add(dt)
                Dim drw As DataRow
                ' The last grid row is excluded; for example, with Rows.Count = 4 the loop reads
                ' rows 0, 1 and 2.
                For i = 0 To dgvReceipt.Rows.Count - 2
                    drw = InitialisePostings.ds.Tables("Receipts").Rows.Add
                    drw("SN") = dgvReceipt.Rows(i).Cells("clmSN").Value
                    ' Single quotes are doubled for SQL text, so O'Neil becomes O''Neil; the same
                    ' is done to the description passed below.
                    drw("ItemDesc") = dgvReceipt.Rows(i).Cells("clmDesc").Value.Replace("'", "''")

                    drw("InvoiceNumber") = dgvReceipt.Rows(i).Cells("clmInvoiceNumber").Value
                    drw("GLAccount") = dgvReceipt.Rows(i).Cells("clmGLAccount").Value
                    ' CDbl throws on a blank or non-numeric total, which sends control to the
                    ' Catch block and rolls back.
                    drw("ItemAmount") = CDbl(dgvReceipt.Rows(i).Cells("clmTotal").Value)


                Next
            End If

            ' This call runs for DELETE as well as for ADD and MODIFY; for DELETE no DataSet is
            ' built in this pass.
            InitialisePostings.Receipts(VarAction, RetValue, ErrMsg, txtChequeNumber.Text, txtReceiptNumber.Text,
                                        ModuleName, TransSource, CDbl(txtTotalReceiptValue.Text), dtpDate.Text, txtDescription.Text.Replace("'", "''"), cmbCurrency.SelectedValue, CDbl(txtExchangeRate.Text),
                                        CmbReceivingMode.SelectedValue, CmbBankCash.SelectedValue, CanPostGL, cmbCustomer.SelectedValue, frmParent.AcademicSession, StudentClass, cmbTerm.SelectedItem, ReceivingBankAccountNo)


            ' A posting failure reported through ErrMsg shows RetValue and leaves the Sub without
            ' committing.
            If ErrMsg = "Y" Then
                MsgBox(RetValue, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
' Both the normal path and the authorisation skip arrive here, so every saved or deleted receipt
' gets an audit entry.
SkipPosting:

            'GET AUDITTRAIL INFORMATION
            Dim val As Object = ""
            Dim descr As Object = ""
            If VarAction = "ADD" Then
                val = "Created New " & ModuleName
            End If
            If VarAction = "MODIFY" Then
                val = "Modified Existing " & ModuleName
            End If
            If VarAction = "DELETE" Then
                val = "Deleted Existing " & ModuleName
            End If

            ' Unlike the posting call, the audit text uses the raw description and grid text, with
            ' single quotes left as typed.
            descr = ("Voucher Number=" & txtReceiptNumber.Text & "/" & _
                        "Currency Code=") & cmbCurrency.SelectedValue & "/ExchangeRate=" & txtExchangeRate.Text & "/" & _
                        "Voucher Date=" & dtpDate.Text & "/Desc=" & txtDescription.Text & "/" & _
                        "CustomerCode=" & cmbCustomer.SelectedValue & "/" & _
                                                        "ReceivingMode=" & CmbReceivingMode.SelectedValue & "/ReceivingBankCash=" & CmbBankCash.SelectedValue & "" & _
                                                        "/TotalRecValue=" & txtTotalReceiptValue.Text
            ' The cheque number and term are added only when their controls are visible, so the
            ' audit text follows the current form layout.
            If txtChequeNumber.Visible = True Then
                descr = descr & "/TransCaption=" & txtChequeNumber.Text
            End If
            If cmbTerm.Visible = True Then
                descr = descr & "/Term=" & cmbTerm.SelectedItem
            End If

            ' This loop uses the same last-row exclusion as the DataSet loop, so the audit trail
            ' lists exactly the lines that were posted.
            For i = 0 To dgvReceipt.Rows.Count - 2
                descr = descr & "/---Items Created--- Desc=" & dgvReceipt.Rows(i).Cells("clmDesc").Value & _
                                "/InvNo=" & dgvReceipt.Rows(i).Cells("clmInvoiceNumber").Value & "/GLAccountCode=" & _
                                dgvReceipt.Rows(i).Cells("clmGLAccount").Value & "/Total=" & dgvReceipt.Rows(i).Cells("clmTotal").Value
            Next

            ' The audit entry is written inside the open transactions, so it is committed or
            ' rolled back together with the data.
            AutoVoucherNo.AuditTransaction(ModuleName, val, descr)
            'COMMIT TX--> 
            '   DO THIS AFTER ALL OPERATIONS ON ALL IMPACTED DATABASES HAVE BEEN SUCCESSFULLY EXECUTED
            'ROLLBACK TX -->
            '   THIS BLOCK OF CODE IS EXECUTED BY THE CATCH BLOCK WHEN AN EXCEPTION IS ENCOUNTERED. NOTICE THE EXCEPTION PHRASE=> 
            '   ON ERROR ,DISPLAY EXCEPTION MESSAGE, ROLLBACK REQUIRED TX AND CLOSE REQUIRED DATABASE tx

            frmParent.StockTx.Commit()
            frmParent.GLTx.Commit()
            frmParent.ClassTx.Commit()
            frmParent.AudTx.Commit()

            'CLOSES THE OPEN CONNECTIONS WHEN A PARTICULAR TX IS OPEN 
            'MAINTAIN A STRICT PATTERN TO ENSURE PROPER CLOSURE RULES.
            'THE ORDER MUST CLEARLY REFLECT THE ORDER OF TRANSACTIONS

            frmParent.StockPostConn.Close()
            ' Connections are closed only after all four commits have returned.
            frmParent.GLPostConn.Close()
            frmParent.ClassConn.Close()
            frmParent.AudConn.Close()

            'MANAGE OTHER AREAS OF THE SOFTWARE THAT ARE NOT DEPENDENT ON OTHER DATABASES
            If TransSource = "SCHOOL" Or TransSource = "CHURCH" Then
                ' The SCHOOL/CHURCH transaction is committed last, after the other connections
                ' have already closed.
                frmParent.Tx.Commit()
                frmParent.Conn.Close()

            End If

            ' POS has no name of its own here, so its success message uses the default "Receipt".
            Dim VchName As Object = "Receipt"
            If TransSource = "CustDeposit" Then VchName = "Direct Customer Deposit"
            If TransSource = "SCHOOL" Then VchName = "Student Receipt"
            If TransSource = "CHURCH" Then VchName = "Vow Fufilment"
            If VarAction = "ADD" Then MsgBox(VchName & " with Receipt Number-> " & txtReceiptNumber.Text & " Added Successfully", MsgBoxStyle.Information, Me.Text)
            If VarAction = "MODIFY" Then MsgBox(VchName & " with Receipt Number-> " & txtReceiptNumber.Text & " Modified Successfully", MsgBoxStyle.Information, Me.Text)
            If VarAction = "DELETE" Then MsgBox(VchName & " with Receipt Number-> " & txtReceiptNumber.Text & " Deleted Successfully", MsgBoxStyle.Information, Me.Text)

            ' The form is cleared and reloaded only after a successful commit; on error the
            ' entered data stays on screen.
            ClearControls()
            RetrieveData()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)

            'ROLLBACK REQUIRED TX 
            'DONT CLOSE CONNECTIONS, JUST ROLLBACKWITHOUT CLOSING CONNECTIONS
            Try
                ' One Try wraps all five rollbacks, so an exception from any one of them shows its
                ' message and skips the rollbacks after it; connections are left open.
                frmParent.StockTx.Rollback()
                frmParent.Tx.Rollback()
                frmParent.GLTx.Rollback()
                frmParent.ClassTx.Rollback()
                frmParent.AudTx.Rollback()

            Catch ex2 As Exception
                MsgBox(ex2.Message, MsgBoxStyle.Information, Me.Text)

            End Try

        End Try
    End Sub

#End Region

End Class
