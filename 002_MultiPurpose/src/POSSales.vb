Imports System.Data.OleDb
Imports System.Windows.Forms
Public Class POSSales
    ''' <summary>
    ''' Saves, changes or deletes one voucher of the type named by SalesInvTransSource ("Sales",
    ''' "Invoice", "Proforma Invoice" or "Sales Order") from the window's controls. VarAction picks
    ''' the path. ADD and MODIFY are validated by CheckData. MODIFY and DELETE first remove the
    ''' stored rows through DeleteData. ADD checks the voucher number. ADD and MODIFY write the rows
    ''' again through AddData. InitialisePostings.Sales and the audit record run before the commits.
    ''' msg is set on each early exit and in the Catch, and an ErrorInd of "Y" from any step ends
    ''' the run.
    ''' </summary>
    Public Shared Sub ManageData(ByRef msg As String, ByVal SalesInvTransSource As String, ByVal SalesTitle As String, ByVal Prefix As String, ByVal AttachTo As String, ByVal txtSalesNumber As TextBox, ByVal dtpDate As DateTimePicker, ByVal cmbCustomerType As ComboBox, ByVal txtCustomer As TextBox, ByVal cmbCustomer As ComboBox, ByVal VarAction As String, ByVal dgvSales As DataGridView, ByVal SalesLocation As String, ByVal NetSalesValue As Double, ByVal txtDescription As TextBox, ByVal cmbPaymentMode As ComboBox, ByVal cmbServiceMan As ComboBox, ByVal txtTotalRewardPoints As TextBox, ByVal chkRewardPoints As CheckBox, ByVal txtTotalPoints As TextBox, ByVal PaymentModeSplitStr As String, ByVal txtVAT As TextBox, ByVal txtCommission As TextBox, ByVal TotalItems As Double, ByVal txtDiscount As TextBox, ByVal txtExtraCharge As TextBox, ByVal txtTender As TextBox, ByVal txtChange As TextBox, ByVal OpDate As String, ByVal cmbSalesOrder As ComboBox, ByVal OrderNo As String, ByVal SalesDs As DataSet, ByVal dtpDueDate As DateTimePicker, ByVal txtPaid As TextBox)
        Dim CustomerValue As Object
        Try
            ' CustomerValue stays empty unless the customer type is Regular or Registered. An
            ' empty value is then written into the header row and the audit text.
            CustomerValue = ""
            ' Windows without a paid box (sales, container, custom) pass Nothing: nothing is paid.
            If txtPaid Is Nothing Then txtPaid = New TextBox With {.Text = "0"}
            ' A sales order whose AttachTo holds a sale or invoice number is locked for every
            ' action. This test runs before any connection is opened, so this exit needs no
            ' rollback.
            If SalesInvTransSource = "Sales Order" Then
                If AttachTo <> "" Then
                    msg = "This Sales Order has been used up for a Sale, please delete Sale before working on this Sales Order"
                    MsgBox(msg, MsgBoxStyle.Information, SalesTitle)
                    Exit Sub
                End If
            End If
            ' The GL posting connection and its transaction exist only when PostSales is "Yes".
            ' The commit and the rollback further down test the same flag, so GLTx is never
            ' touched otherwise.
            If frmParent.PostSales = "Yes" Then
                ' DBIndex is set before each connection builder, the same way OpenConnection sets
                ' it before DBCONN.Cx, so each builder works against the database numbered here.
                frmParent.DBIndex = 2
                DBCONN.GLPostCx()
                frmParent.GLPostConn.Open()
                frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
                DBCONN.DBGLPostTransactions()
                DBCONN.GLSelectCx()
            End If
            ' The stock connection and transaction are opened for every action. All inserts,
            ' updates and deletes made through DBStockPostTransQuery happen between here and the
            ' commit of StockTx near the end.
            frmParent.DBIndex = 3
            DBCONN.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBCONN.DBStockPostTransactions()
            DBCONN.StockSelectCx()
            DBCONN.ClassSelectCx()
            ' The class and audit connections both use DBIndex 1. All of the transactions stay
            ' open until the commits that follow the audit record.
            frmParent.DBIndex = 1
            DBCONN.ClassCx()
            frmParent.ClassConn.Open()
            frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
            DBCONN.DBClassTransactions()
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()
            ' ErrorInd is handed ByRef to each validating or posting step and reads "Y" after any
            ' of them fails.
            Dim ErrorInd As Object = ""
            Dim CustomerNumber As String = "Sales" & "=" & txtSalesNumber.Text & "=" & dtpDate.Text
            ' A Regular customer is known only by the typed name, and a Registered one by the code
            ' selected in cmbCustomer.
            If cmbCustomerType.SelectedItem = "Regular" Then CustomerValue = txtCustomer.Text
            If cmbCustomerType.SelectedItem = "Registered" Then CustomerValue = cmbCustomer.SelectedValue
            ' CheckData fills these six values ByRef only for a Sales voucher when PostSales is
            ' "Yes" and the GL module is on. Otherwise they reach InitialisePostings.Sales as zero
            ' and empty text.
            Dim BankOrCashAmount1 As Object = 0.0
            Dim BankOrCashAmount2 As Object = 0.0
            Dim BankOrCashCheque1 As Object = ""
            Dim BankOrCashCheque2 As Object = ""
            Dim BankOrCashGLAcct1 As Object = ""
            Dim BankOrCashGLAcct2 As Object = ""
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                ErrorInd = ""
                ' DELETE skips validation altogether. CheckData can also write each row's GL
                ' account into the clmGLAccount cell, which the postings table below copies.
                CheckData(SalesDs, VarAction, ErrorInd, SalesTitle, SalesInvTransSource, txtSalesNumber, dtpDate, cmbPaymentMode, cmbCustomerType, txtCustomer, cmbCustomer, chkRewardPoints, txtTotalRewardPoints, PaymentModeSplitStr, NetSalesValue, txtDescription, cmbServiceMan, dgvSales, SalesLocation, BankOrCashAmount1, BankOrCashAmount2, BankOrCashCheque1, BankOrCashCheque2, BankOrCashGLAcct1, BankOrCashGLAcct2, dtpDueDate, txtPaid)
                If ErrorInd = "Y" Then
                    msg = "Error Validating records"
                    ' From here on, each early exit passes through DBCONN.RollbackOpen, because
                    ' the transactions opened above are already running.
                    DBCONN.RollbackOpen() : Exit Sub
                End If
            End If
            ' MODIFY is carried out as delete-then-reinsert. DeleteData drops every stored row of
            ' the voucher number, and AddData writes the window's current rows afresh.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                If VarAction = "DELETE" Then
                    Dim Prompt = MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, SalesTitle)
                    ' Cancel ends the run with nothing deleted, because the delete statements have
                    ' not run yet.
                    If Prompt = MsgBoxResult.Cancel Then msg = "Operation cancelled" : DBCONN.RollbackOpen() : Exit Sub
                End If
                DeleteData(SalesInvTransSource, txtSalesNumber, VarAction)
            End If
            ' Only ADD checks the voucher number, each type against its own table, column, counter
            ' and caption. MODIFY and DELETE keep the number that is already on file.
            If VarAction = "ADD" Then
                If SalesInvTransSource = "Sales" Then
                    AutoVoucherNo.ValidateVoucherNumber("Sales", "VoucherNumber", txtSalesNumber.Text, "POSLastSalesNumber", ErrorInd, Prefix, "Y", SalesTitle, "Cash Sales", frmParent.MaxVoucherNo, 3, "No")
                    If ErrorInd = "Y" Then msg = "Invalid voucher number" : DBCONN.RollbackOpen() : Exit Sub
                End If
                If SalesInvTransSource = "Invoice" Then
                    AutoVoucherNo.ValidateVoucherNumber("Invoices", "VoucherNumber", txtSalesNumber.Text, "POSLastInvoiceNumber", ErrorInd, Prefix, "Y", SalesTitle, "Credit Sale Invoices", frmParent.MaxVoucherNo, 3, "No")
                    If ErrorInd = "Y" Then msg = "Invalid voucher number" : DBCONN.RollbackOpen() : Exit Sub
                End If
                If SalesInvTransSource = "Proforma Invoice" Then
                    AutoVoucherNo.ValidateVoucherNumber("ProformaInvoice", "VoucherNumber", txtSalesNumber.Text, "POSLastProformaInvoiceNumber", ErrorInd, Prefix, "Y", SalesTitle, "Proforma Invoice", frmParent.MaxVoucherNo, 3, "No")
                    If ErrorInd = "Y" Then msg = "Invalid voucher number" : DBCONN.RollbackOpen() : Exit Sub
                End If
                If SalesInvTransSource = "Sales Order" Then
                    AutoVoucherNo.ValidateVoucherNumber("SalesOrder", "VoucherNumber", txtSalesNumber.Text, "POSLastSalesOrderNumber", ErrorInd, Prefix, "Y", SalesTitle, "Sales Order", frmParent.MaxVoucherNo, 3, "No")
                    If ErrorInd = "Y" Then msg = "Invalid voucher number" : DBCONN.RollbackOpen() : Exit Sub
                End If
            End If
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                ' AddData writes the header row and the item rows. For a sale or invoice it also
                ' links the selected sales order.
                AddData(CustomerValue, SalesInvTransSource, AttachTo, txtSalesNumber, dtpDate, txtDescription, cmbPaymentMode, cmbServiceMan, txtTotalRewardPoints, chkRewardPoints, txtTotalPoints, PaymentModeSplitStr, txtVAT, txtCommission, TotalItems, txtDiscount, txtExtraCharge, txtTender, txtChange, OpDate, cmbCustomerType, cmbSalesOrder, dgvSales, SalesLocation, OrderNo, dtpDueDate, txtPaid)
                ' Proforma invoices and sales orders move no stock and post nothing to the ledger.
                ' They jump past the postings table, InitialisePostings.Sales and the receipt,
                ' straight to the audit record.
                If SalesInvTransSource = "Proforma Invoice" Or SalesInvTransSource = "Sales Order" Then GoTo OverPostings
                ' InitialisePostings.ds is shared state. This run replaces it with a new set for
                ' InitialisePostings.Sales to read: a "Sales" table with quantity, amount, cost,
                ' discount and GL account per line, and a "DeliveryNote" table with quantities
                ' only. For DELETE no table is built here, yet InitialisePostings.Sales still runs
                ' with VarAction DELETE.
                InitialisePostings.ds = New DataSet
                InitialisePostings.ds.Tables.Clear()
                Dim dt As DataTable = New DataTable("Sales")
                dt.Columns.Add("SN")
                dt.Columns.Add("StockItem")
                dt.Columns.Add("ItemLocation")
                dt.Columns.Add("ItemQty")
                dt.Columns.Add("ItemAmount")
                dt.Columns.Add("BulkRetFact")
                dt.Columns.Add("GLAccount")
                dt.Columns.Add("CostPrice")
                dt.Columns.Add("ItemDiscount")
                InitialisePostings.ds.Tables.Add(dt)
                Dim dt1 As DataTable = New DataTable("DeliveryNote")
                dt1.Columns.Add("SN")
                dt1.Columns.Add("StockItem")
                dt1.Columns.Add("ItemLocation")
                dt1.Columns.Add("ItemQty")
                dt1.Columns.Add("BulkRetFact")
                InitialisePostings.ds.Tables.Add(dt1)
                ' Each grid row adds one row to each table, so both tables keep the same count and
                ' the same SN values.
                For i = 0 To dgvSales.Rows.Count - 1
                    Dim dr As DataRow = InitialisePostings.ds.Tables("Sales").Rows.Add()
                    Dim dr1 As DataRow = InitialisePostings.ds.Tables("DeliveryNote").Rows.Add()
                    dr("SN") = dgvSales.Rows(i).Cells("clmSN").Value
                    dr("StockItem") = dgvSales.Rows(i).Cells("clmStockItemCode").Value
                    dr("ItemLocation") = SalesLocation
                    ' Quantity is counted in the smallest unit: bulk quantity times the bulk
                    ' factor, plus the loose quantity. For example, 2 at a factor of 12 plus 5
                    ' loose gives 29.
                    dr("ItemQty") = CDbl(dgvSales.Rows(i).Cells("clmQty").Value) * CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value) + CDbl(dgvSales.Rows(i).Cells("clmAltQty").Value)
                    dr("ItemAmount") = CDbl(dgvSales.Rows(i).Cells("clmTotal").Value)
                    ' clmGLAccount holds the account CheckData found for the item's group. When
                    ' PostSales is not "Yes", it keeps whatever the grid already had.
                    dr("GLAccount") = dgvSales.Rows(i).Cells("clmGLAccount").Value
                    dr("CostPrice") = CDbl(dgvSales.Rows(i).Cells("clmCostPrice").Value)
                    dr("BulkRetFact") = CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value)
                    ' The line discount is the rate percent of the line total; for example, a rate
                    ' of 10 on a total of 115.00 gives 11.50.
                    dr("ItemDiscount") = CDbl(dgvSales.Rows(i).Cells("clmDiscountRate").Value) / 100 * dgvSales.Rows(i).Cells("clmTotal").Value
                    dr1("SN") = dgvSales.Rows(i).Cells("clmSN").Value
                    dr1("StockItem") = dgvSales.Rows(i).Cells("clmStockItemCode").Value
                    dr1("ItemLocation") = SalesLocation
                    dr1("ItemQty") = CDbl(dgvSales.Rows(i).Cells("clmQty").Value) * CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value) + CDbl(dgvSales.Rows(i).Cells("clmAltQty").Value)
                    dr1("BulkRetFact") = CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value)
                Next
            End If
            ' ReceiptPrint follows the reward points box and goes to the postings together with
            ' the customer type and value chosen above.
            Dim CustomerType As Object = cmbCustomerType.SelectedItem
            Dim ReceiptPrint As String = "No"
            If chkRewardPoints.Checked = True Then ReceiptPrint = "Yes"
            ' Postings are made in the base currency at an exchange rate of 1. The text boxes are
            ' converted with CDbl here, so a non-numeric discount, VAT, commission or points box
            ' throws and lands in the Catch below.
            InitialisePostings.Sales(VarAction, msg, ErrorInd, "", txtSalesNumber.Text, SalesInvTransSource, NetSalesValue, dtpDate.Text, txtDescription.Text, frmParent.BaseCurrencyCode, 1, cmbPaymentMode.SelectedValue, "", frmParent.PostSales, CustomerType, CustomerValue, frmParent.UID, cmbServiceMan.SelectedValue, CDbl(txtDiscount.Text), CDbl(txtVAT.Text), CDbl(txtCommission.Text), TotalItems, frmParent.POSSalesGLAccount, OpDate, "", frmParent.ReceivablesAccount, frmParent.CostOfSalesAccount, CDbl(txtTotalPoints.Text), ReceiptPrint, CDbl(txtTotalRewardPoints.Text), PaymentModeSplitStr, BankOrCashGLAcct1, BankOrCashGLAcct2, BankOrCashAmount1, BankOrCashAmount2, BankOrCashCheque1, BankOrCashCheque2)
            If ErrorInd = "Y" Then
                MsgBox(msg, MsgBoxStyle.Information, SalesTitle)
                DBCONN.RollbackOpen() : Exit Sub
            End If
            If VarAction = "ADD" Then
                If SalesInvTransSource = "Invoice" Then
                    ' A receipt is posted only for a new invoice with a paid amount other than
                    ' zero. Windows that pass no paid box get the "0" placeholder and skip this
                    ' block.
                    If Not txtPaid.Text = 0 Then
                        '====Start Receipt Postings
                        InitialisePostings.ds = New DataSet
                        ' The receipt replaces the sales postings set with a one-row "Receipts"
                        ' table. That row carries the whole paid amount, with the invoice number
                        ' and GL account left blank.
                        InitialisePostings.ds.Tables.Clear()
                        Dim dt As DataTable = New DataTable("Receipts")
                        dt.Columns.Add("SN")
                        dt.Columns.Add("ItemDesc")
                        dt.Columns.Add("InvoiceNumber")
                        dt.Columns.Add("GLAccount")
                        dt.Columns.Add("ItemAmount")
                        InitialisePostings.ds.Tables.Add(dt)
                        Dim dr As DataRow = InitialisePostings.ds.Tables("Receipts").Rows.Add()
                        dr("SN") = 1
                        ' Single quotes are doubled, as in the other text this class puts into
                        ' SQL.
                        dr("ItemDesc") = txtDescription.Text.Replace("'", "''")
                        dr("InvoiceNumber") = ""
                        dr("GLAccount") = ""
                        dr("ItemAmount") = CDbl(txtPaid.Text)
                        ' The receipt carries the invoice's own voucher number, the "Receipt"
                        ' source and the customer selected in cmbCustomer, in the base currency at
                        ' an exchange rate of 1.
                        InitialisePostings.Receipts(VarAction, msg, ErrorInd, "", txtSalesNumber.Text, "Receipt", "POS", CDbl(txtPaid.Text), dtpDate.Text, txtDescription.Text.Replace("'", "''"), frmParent.BaseCurrencyCode, 1, "", "", "No", cmbCustomer.SelectedValue, "", "", "", "")
                        If ErrorInd = "Y" Then
                            MsgBox(msg, MsgBoxStyle.Information, SalesTitle)
                            DBCONN.RollbackOpen() : Exit Sub
                        End If
                    End If
                End If
            End If
' Every action that gets this far writes one audit record. That includes DELETE and the jump made
' for proforma invoices and sales orders.
OverPostings:
            Dim POSSalesValue As String = ""
            Dim OperationDone As String = ""
            ' A sales order keeps the "POS SALES" label in the audit, because only Invoice and
            ' Proforma Invoice replace it.
            Dim TransTypeStr As String = "POS SALES"
            If SalesInvTransSource = "Invoice" Then TransTypeStr = "Invoice"
            If SalesInvTransSource = "Proforma Invoice" Then TransTypeStr = "Proforma Invoice"
            If VarAction = "ADD" Then OperationDone = "Created New " & TransTypeStr
            If VarAction = "MODIFY" Then OperationDone = "Modified Existing " & TransTypeStr
            If VarAction = "DELETE" Then OperationDone = "Deleted Existing " & TransTypeStr
            ' The audit text is a chain of Name=Value pairs joined by "/", such as "Sales
            ' No=S001/CustomerType=Regular/...". The extra charge is labelled with the name the
            ' company set for it.
            POSSalesValue = "Sales No=" & txtSalesNumber.Text & "/CustomerType=" & cmbCustomerType.SelectedItem & "/Cust Code or Name=" & CustomerValue & "/Trans Date=" & dtpDate.Text & "/Description=" & txtDescription.Text & "/Loc Code=" & SalesLocation & "/Discount=" & txtDiscount.Text & "/VAT=" & txtVAT.Text & "/" & frmParent.POSExtraChargeLabel & "=" & txtExtraCharge.Text & "/Commission=" & txtCommission.Text & "/NetSalesValue=" & NetSalesValue & "/Tender=" & txtTender.Text & "/Change=" & txtChange.Text & "/DeliveredItems=" & frmParent.POSDeliverItemsOnSales
            If cmbServiceMan.Visible Then POSSalesValue = POSSalesValue & "/ServiceManCode=" & cmbServiceMan.SelectedValue
            If SalesInvTransSource = "Invoice" Then POSSalesValue = POSSalesValue & "/Due Date=" & dtpDueDate.Text
            ' Each line adds its code, screen quantity, screen price and total. The loop ends at
            ' the second-to-last grid row.
            For i = 0 To dgvSales.Rows.Count - 2
                POSSalesValue = POSSalesValue & "/---Items Created--- StockItemCode=" & dgvSales.Rows(i).Cells("clmStockItem").Value & "/Qty=" & dgvSales.Rows(i).Cells("clmScreenQty").Value & "/Price=" & dgvSales.Rows(i).Cells("clmScreenPrice").Value & "/TotalAmount=" & dgvSales.Rows(i).Cells("clmTotal").Value
            Next
            ' The audit row is written inside AudTx, so it is committed together with the voucher
            ' rows just below.
            AutoVoucherNo.AuditTransaction(TransTypeStr, OperationDone, POSSalesValue)
            ' Commits run in this order: stock, ledger, class, then audit. The connections are
            ' closed only after all of them.
            frmParent.StockTx.Commit()
            If frmParent.PostSales = "Yes" Then frmParent.GLTx.Commit()
            frmParent.ClassTx.Commit()
            frmParent.AudTx.Commit()
            frmParent.StockPostConn.Close()
            frmParent.ClassConn.Close()
            frmParent.AudConn.Close()
            ' The success message names the transaction type twice, for example "Invoice with
            ' Invoice Number-> INV12 Added Successfully".
            If VarAction = "ADD" Then MsgBox(SalesInvTransSource & " with " & SalesInvTransSource & " Number-> " & txtSalesNumber.Text & " Added Successfully", MsgBoxStyle.Information, SalesTitle)
            If VarAction = "MODIFY" Then MsgBox(SalesInvTransSource & " with " & SalesInvTransSource & " Number-> " & txtSalesNumber.Text & " Modified Successfully", MsgBoxStyle.Information, SalesTitle)
            If VarAction = "DELETE" Then MsgBox(SalesInvTransSource & " with " & SalesInvTransSource & " Number-> " & txtSalesNumber.Text & " Deleted Successfully", MsgBoxStyle.Information, SalesTitle)
            ' Only sales and invoices go on to the SMS step, and only for a Registered customer.
            If SalesInvTransSource = "Proforma Invoice" Or SalesInvTransSource = "Sales Order" Then Exit Sub
            If cmbCustomerType.SelectedItem = "Registered" Then
                frmParent.DBIndex = 1
                DBCONN.Cx()
                frmParent.Conn.Open()
                ' The company's SMSSettings row supplies the gateway client ID, password, sender
                ' and default sales message. Without that row nothing is sent.
                DBCONN.DBSelect("select * from SMSSettings where CompanyCode='" & frmParent.CoyCode & "'")
                If frmParent.display.Read = True Then
                    Dim MobilePhoneNo As Object = ""
                    ' The phone number comes from the cached customer table. A customer missing
                    ' from it, or with an empty ContactPhone, gets no SMS.
                    Dim customerFilter() As DataRow = frmParent.CustomerDs.Tables(0).Select("CustomerNo='" & cmbCustomer.SelectedValue & "'")
                    If customerFilter.GetUpperBound(0) >= 0 Then MobilePhoneNo = customerFilter(0)("ContactPhone")
                    If MobilePhoneNo <> "" Then
                        ' The gateway's answer is kept apart from msg, which tells the window whether the sale was saved;
                        ' a gateway that cannot be reached has the message scheduled like one that refuses it.
                        Dim SMSReply As String = ""
                        Try
                            AutoVoucherNo.SendSMS(SMSReply, frmParent.display("ClientID"), MobilePhoneNo, frmParent.display("Password"), frmParent.display("Sender"), frmParent.display("DefaultSalesMessage"))
                        Catch ex As Exception
                            SMSReply = ex.Message
                        End Try
                        ' Only a reply of exactly "Text100" counts as sent. Any other reply, or
                        ' the exception text, is shown to the user, and the message is written to
                        ' SMSLog.
                        If SMSReply = "Text100" Then
                            MsgBox("SMS also Sent Successfully", MsgBoxStyle.Information, SalesTitle)
                        Else
                            Dim SystemConn As New OleDbConnection(frmParent.SystemQueryString)
                            SystemConn.Open()
                            Dim SystemComm As OleDbCommand, SystemQuery As String
                            ' SMSLog is filled without a column list, so the five values must
                            ' follow the table's own column order. OleDb binds ? markers by
                            ' position, and the parameter names given here play no part in the
                            ' matching.
                            SystemQuery = "insert into SMSLog values (?, ?, ?, ?, ?)"
                            SystemComm = New OleDbCommand(SystemQuery, SystemConn)
                            SystemComm.Parameters.AddWithValue("@Message", CStr(frmParent.display("DefaultSalesMessage")))
                            SystemComm.Parameters.AddWithValue("@PhoneNo", CStr(MobilePhoneNo))
                            SystemComm.Parameters.AddWithValue("@ClientID", CStr(frmParent.display("ClientID")))
                            SystemComm.Parameters.AddWithValue("@Password", CStr(frmParent.display("Password")))
                            SystemComm.Parameters.AddWithValue("@Sender", CStr(frmParent.display("Sender")))
                            SystemComm.ExecuteNonQuery()
                            ' The voucher transactions were committed before the SMS step. An
                            ' error from here on therefore leaves the saved voucher in place and
                            ' only shows a message.
                            SystemConn.Close()
                            MsgBox(SMSReply & ". Error with SMS sending and has been scheduled for future processing", MsgBoxStyle.Information, SalesTitle)
                        End If
                    End If
                End If
                frmParent.Conn.Close()
            End If
        Catch ex As Exception
            ' Any exception shows its text and becomes msg. The rollbacks use the same PostSales
            ' test as the commits. If a rollback itself fails, msg takes that error instead, so
            ' the caller still gets a non-empty msg.
            MsgBox(ex.Message, MsgBoxStyle.Information, SalesTitle)
            msg = ex.Message
            Try
                If frmParent.PostSales = "Yes" Then frmParent.GLTx.Rollback()
                frmParent.StockTx.Rollback()
                frmParent.ClassTx.Rollback()
                frmParent.AudTx.Rollback()
            Catch ex2 As Exception
                MsgBox(ex2.Message, MsgBoxStyle.Information, SalesTitle)
                msg = ex2.Message
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Writes the voucher rows of the chosen type through DBStockPostTransQuery: one header row
    ''' with SerialNo 0 holding the totals, customer and payment data, then one row per line through
    ''' AddItems. For every type, the OpDate argument is replaced by the current time. Numbers come
    ''' from CDbl on text boxes, so non-numeric text throws to the Catch in ManageData.
    ''' </summary>
    Public Shared Sub AddData(ByVal CustomerValue As String, ByVal SalesInvTransSource As String, ByVal AttachTo As String, ByVal txtSalesNumber As TextBox, ByVal dtpDate As DateTimePicker, ByVal txtDescription As TextBox, ByVal cmbPaymentMode As ComboBox, ByVal cmbServiceMan As ComboBox, ByVal txtTotalRewardPoints As TextBox, ByVal chkRewardPoints As CheckBox, ByVal txtTotalPoints As TextBox, ByVal PaymentModeSplitStr As String, ByVal txtVAT As TextBox, ByVal txtCommission As TextBox, ByVal TotalItems As Double, ByVal txtDiscount As TextBox, ByVal txtExtraCharge As TextBox, ByVal txtTender As TextBox, ByVal txtChange As TextBox, ByVal OpDate As String, ByVal cmbCustomerType As ComboBox, ByVal cmbSalesOrder As ComboBox, ByVal dgvSales As DataGridView, ByVal SalesLocation As String, ByVal OrderNo As String, ByVal dtpDueDate As DateTimePicker, ByVal txtPaid As TextBox)
        Dim RewardPrint As Object
        Dim AuthInvoice As Object
        Dim AuthProformaInvoice As Object
        If SalesInvTransSource = "Sales" Then
            ' OPDateTime records when the voucher was saved, as dd/MMM/yyyy HH:mm:ss, whatever
            ' transaction date dtpDate shows.
            OpDate = Format(Now, "dd/MMM/yyyy HH:mm:ss")
            RewardPrint = "No"
            If chkRewardPoints.Checked = True Then RewardPrint = "Yes"
            ' SerialNo '0' marks the header row. TotalAmountReceived takes TotalItems, ItemDesc is
            ' fixed to 'POS SALES', and the current user is stored as both SalesMan and Authorise.
            ' CustomerCode holds a code for Registered customers and the typed name for Regular
            ' ones.
            DBCONN.DBStockPostTransQuery("insert into Sales(CompanyCode,AcctYear,VoucherNumber,SerialNo,CurrencyCode,ExchangeRate, TotalAmountReceived,ReceivingMode,ReceivingCode,ChequeNumber,TransDate,CustomerType,CustomerCode, CustAddress,ItemDesc,SalesMan,Authorise,Discount,VAT,Commission,Tender,Change,SalesServiceMan,CreditNote, OPDateTime,ExtraCharge,RewardPoints,TotalPoints,PaymentModeStr,DeliverItems,OrderNo) values('" & frmParent.CoyCode & "', " & "'" & frmParent.AcctYear & "','" & SqlText(txtSalesNumber.Text) & "','0','" & frmParent.BaseCurrencyCode & "','1', " & "'" & TotalItems & "','" & cmbPaymentMode.SelectedValue & "','','','" & dtpDate.Text & "','" & cmbCustomerType.SelectedItem & "', " & "'" & SqlText(CustomerValue) & "','','POS SALES', " & "'" & frmParent.UID & "','" & frmParent.UID & "','" & CDbl(txtDiscount.Text) & "', " & "'" & CDbl(txtVAT.Text) & "','" & CDbl(txtCommission.Text) & "','" & CDbl(txtTender.Text) & "', " & "'" & CDbl(txtChange.Text) & "','" & cmbServiceMan.SelectedValue & "','','" & OpDate & "', " & "'" & CDbl(txtExtraCharge.Text) & "','" & RewardPrint & "','" & CDbl(txtTotalPoints.Text) & "', " & "'" & PaymentModeSplitStr & "','" & frmParent.POSDeliverItemsOnSales & "','" & OrderNo & "')")
        End If
        If SalesInvTransSource = "Invoice" Then
            OpDate = Format(Now, "dd/MMM/yyyy HH:mm:ss")
            AuthInvoice = ""
            ' When AuthInvoices is not 1, the invoice is saved already authorised by the current
            ' user. When it is 1, Authorise stays empty.
            If frmParent.AuthInvoices <> 1 Then AuthInvoice = frmParent.UID
            ' The invoice starts with FinishedPayment 'N'. The payment block below changes it only
            ' when an amount is paid at once.
            DBCONN.DBStockPostTransQuery("insert into Invoices(CompanyCode,AcctYear,VoucherNumber,SerialNo,CurrencyCode,ExchangeRate, TotalInvoiceAmount,TransDate,CustomerCode,ItemDesc,SalesMan,Authorise,Discount,VAT, Commission,FinishedPayment,DeliverItems,OrderNo,DueDate) values('" & frmParent.CoyCode & "', " & "'" & frmParent.AcctYear & "','" & SqlText(txtSalesNumber.Text) & "','0','" & frmParent.BaseCurrencyCode & "','1', " & "'" & TotalItems & "','" & dtpDate.Text & "','" & SqlText(CustomerValue) & "', " & "'" & txtDescription.Text.Replace("'", "''") & "','" & cmbServiceMan.SelectedValue & "','" & AuthInvoice & "', " & "'" & CDbl(txtDiscount.Text) & "','" & CDbl(txtVAT.Text) & "','" & CDbl(txtCommission.Text) & "','N', " & "'" & frmParent.POSDeliverItemsOnSales & "','" & OrderNo & "','" & dtpDueDate.Text & "')")
            ' A payment made when the invoice is created is stored as a receipt under the
            ' invoice's own number: a header row plus a single item row for the paid amount.
            If IsNumeric(txtPaid.Text) Then
                If CDbl(txtPaid.Text) > 0 Then
                    ReceiptInsertion(txtSalesNumber.Text, frmParent.BaseCurrencyCode, 1, CDbl(txtPaid.Text), "", "", "", dtpDate.Text, CustomerValue, txtDescription.Text)
                    Dim ItemGLAccount As String = ""
                    ReceiptItemsInsertion(txtSalesNumber.Text, 1, txtDescription.Text, "", CDbl(txtPaid.Text), "", 0, 1)
                    Dim FinishedPayment As String = "Y"
                    ' Payment counts as finished only when the paid amount equals TotalItems
                    ' exactly. For example, 215.00 paid on 215.00 gives 'Y', while 200.00 gives
                    ' 'N'.
                    If TotalItems <> CDbl(txtPaid.Text) Then FinishedPayment = "N"
                    ' SerialNo=0 limits the update to this invoice's header row.
                    Dim SolidQuery As String = "update Invoices set FinishedPayment='" & FinishedPayment & "' " & "where CompanyCode='" & frmParent.CoyCode & "' and SerialNo=0 " & "and VoucherNumber='" & SqlText(txtSalesNumber.Text) & "'"
                    DBCONN.DBStockPostTransQuery(SolidQuery)
                End If
            End If
        End If
        If SalesInvTransSource = "Proforma Invoice" Then
            OpDate = Format(Now, "dd/MMM/yyyy HH:mm:ss")
            ' Proforma invoices are always saved as authorised by the user who creates them.
            AuthProformaInvoice = frmParent.UID
            DBCONN.DBStockPostTransQuery("insert into ProformaInvoice(CompanyCode,AcctYear,VoucherNumber,SerialNo,CurrencyCode,ExchangeRate, TotalInvoiceAmount,TransDate,CustomerType,CustomerCode,ItemDesc,SalesMan,Authorise,Discount,VAT, Commission) values('" & frmParent.CoyCode & "', " & "'" & frmParent.AcctYear & "','" & SqlText(txtSalesNumber.Text) & "','0','" & frmParent.BaseCurrencyCode & "','1', " & "'" & TotalItems & "','" & dtpDate.Text & "','" & cmbCustomerType.SelectedItem & "','" & SqlText(CustomerValue) & "', " & "'" & txtDescription.Text.Replace("'", "''") & "','" & frmParent.UID & "','" & AuthProformaInvoice & "', " & "'" & CDbl(txtDiscount.Text) & "','" & CDbl(txtVAT.Text) & "','" & CDbl(txtCommission.Text) & "')")
        End If
        If SalesInvTransSource = "Sales Order" Then
            OpDate = Format(Now, "dd/MMM/yyyy HH:mm:ss")
            RewardPrint = "No"
            If chkRewardPoints.Checked = True Then RewardPrint = "Yes"
            ' AttachTo is stored empty, which is what puts the order in the LoadSalesOrder list
            ' until a sale or invoice claims it.
            DBCONN.DBStockPostTransQuery("insert into SalesOrder(CompanyCode,AcctYear,VoucherNumber,SerialNo,CurrencyCode,ExchangeRate, TotalAmountReceived,ReceivingMode,ReceivingCode,ChequeNumber,TransDate,CustomerType,CustomerCode, CustAddress,ItemDesc,SalesMan,Authorise,Discount,VAT,Commission,Tender,Change,SalesServiceMan, OPDateTime,ExtraCharge,RewardPoints,TotalPoints,PaymentModeStr,AttachTo) values('" & frmParent.CoyCode & "', " & "'" & frmParent.AcctYear & "','" & SqlText(txtSalesNumber.Text) & "','0','" & frmParent.BaseCurrencyCode & "','1', " & "'" & TotalItems & "','" & cmbPaymentMode.SelectedValue & "','','','" & dtpDate.Text & "','" & cmbCustomerType.SelectedItem & "', " & "'" & SqlText(CustomerValue) & "','','POS SALES', " & "'" & frmParent.UID & "','" & frmParent.UID & "','" & CDbl(txtDiscount.Text) & "', " & "'" & CDbl(txtVAT.Text) & "','" & CDbl(txtCommission.Text) & "','" & CDbl(txtTender.Text) & "', " & "'" & CDbl(txtChange.Text) & "','" & cmbServiceMan.SelectedValue & "','" & OpDate & "', " & "'" & CDbl(txtExtraCharge.Text) & "','" & RewardPrint & "','" & CDbl(txtTotalPoints.Text) & "', " & "'" & PaymentModeSplitStr & "','')")
        End If
        AddItems(SalesInvTransSource, txtSalesNumber, dgvSales, SalesLocation)
        ' Only sales and invoices claim an order. Setting the order's AttachTo to this voucher
        ' number removes it from the open-order list and locks it in ManageData.
        If SalesInvTransSource = "Sales" Or SalesInvTransSource = "Invoice" Then
            If cmbSalesOrder.SelectedValue <> "" Then DBCONN.DBStockPostTransQuery("update SalesOrder set AttachTo='" & SqlText(txtSalesNumber.Text) & "' " & "where CompanyCode='" & frmParent.CoyCode & "' and AcctYear='" & frmParent.AcctYear & "' " & "and VoucherNumber='" & SqlText(cmbSalesOrder.SelectedValue) & "'")
        End If
    End Sub
    ''' <summary>
    ''' Writes one row per grid row into the table of the voucher type, with SerialNo taken from
    ''' clmSN, which CalculateItemTotal numbers 1, 2, 3 and so on. Proforma rows leave out location,
    ''' cost and loyalty points. Sales and order rows keep loyalty points; invoice rows do not. In
    ''' the Container Count window, every row also adds a ContainerItems row with the bottle count
    ''' and description, whatever the type.
    ''' </summary>
    Public Shared Sub AddItems(ByVal SalesInvTransSource As String, ByVal txtSalesNumber As TextBox, ByVal dgvSales As DataGridView, ByVal SalesLocation As String)
        For i = 0 To dgvSales.Rows.Count - 1
            Dim ItemQty, Discount As Object
            ' This uses the same smallest-unit quantity and rate-of-total discount as the postings
            ' table in ManageData, so the stored rows and the postings agree. For example, 1 at a
            ' factor of 6 plus 0 loose gives 6, and a rate of 5 on 60.00 gives 3.00.
            ItemQty = CDbl(dgvSales.Rows(i).Cells("clmQty").Value) * CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value) + CDbl(dgvSales.Rows(i).Cells("clmAltQty").Value)
            Discount = CDbl(dgvSales.Rows(i).Cells("clmDiscountRate").Value) / 100 * CDbl(dgvSales.Rows(i).Cells("clmTotal").Value)
            Dim DescStr As String = ""
            ' A free-text line description is stored only from the Custom 1 window. Other windows
            ' store an empty ItemDesc.
            If frmParent.POSSalesWindow = "Custom 1" Then DescStr = dgvSales.Rows(i).Cells("clmDesc").Value
            If SalesInvTransSource = "Sales" Then
                DBCONN.DBStockPostTransQuery("insert into Sales(CompanyCode,AcctYear,VoucherNumber,SerialNo,StockItem,SalesLocations, ItemQty,UnitPrice,AltUnitPrice,ItemAmount,BulkRetFact,CostPrice,LoyaltyPoint,Discount,ItemDesc) values('" & frmParent.CoyCode & "','" & frmParent.AcctYear & "', " & "'" & SqlText(txtSalesNumber.Text) & "','" & dgvSales.Rows(i).Cells("clmSN").Value & "','" & SqlText(dgvSales.Rows(i).Cells("clmStockItemCode").Value) & "', " & "'" & SalesLocation & "', " & "'" & ItemQty & "','" & CDbl(dgvSales.Rows(i).Cells("clmPrice").Value) & "', " & "'" & CDbl(dgvSales.Rows(i).Cells("clmAltPrice").Value) & "','" & CDbl(dgvSales.Rows(i).Cells("clmTotal").Value) & "', " & "'" & CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value) & "','" & CDbl(dgvSales.Rows(i).Cells("clmCostPrice").Value) & "', " & "'" & CDbl(dgvSales.Rows(i).Cells("clmLoyaltyPoint").Value) & "','" & Discount & "','" & DescStr.Replace("'", "''") & "')")
            End If
            If SalesInvTransSource = "Invoice" Then
                DBCONN.DBStockPostTransQuery("insert into Invoices(CompanyCode,AcctYear,VoucherNumber,SerialNo,StockItem,SalesLocations, ItemQty,UnitPrice,AltUnitPrice,ItemAmount,BulkRetFact,CostPrice,Discount,ItemDesc) values('" & frmParent.CoyCode & "','" & frmParent.AcctYear & "', " & "'" & SqlText(txtSalesNumber.Text) & "','" & dgvSales.Rows(i).Cells("clmSN").Value & "', " & "'" & SqlText(dgvSales.Rows(i).Cells("clmStockItemCode").Value) & "','" & SalesLocation & "', " & "'" & ItemQty & "','" & CDbl(dgvSales.Rows(i).Cells("clmPrice").Value) & "', " & "'" & CDbl(dgvSales.Rows(i).Cells("clmAltPrice").Value) & "','" & CDbl(dgvSales.Rows(i).Cells("clmTotal").Value) & "', " & "'" & CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value) & "', " & "'" & CDbl(dgvSales.Rows(i).Cells("clmCostPrice").Value) & "','" & Discount & "','" & DescStr.Replace("'", "''") & "')")
            End If
            If SalesInvTransSource = "Proforma Invoice" Then
                DBCONN.DBStockPostTransQuery("insert into ProformaInvoice(CompanyCode,AcctYear,VoucherNumber,SerialNo,StockItem, ItemQty,UnitPrice,AltUnitPrice,ItemAmount,BulkRetFact,Discount,ItemDesc) values('" & frmParent.CoyCode & "','" & frmParent.AcctYear & "', " & "'" & SqlText(txtSalesNumber.Text) & "','" & dgvSales.Rows(i).Cells("clmSN").Value & "', " & "'" & SqlText(dgvSales.Rows(i).Cells("clmStockItemCode").Value) & "', " & "'" & ItemQty & "','" & CDbl(dgvSales.Rows(i).Cells("clmPrice").Value) & "', " & "'" & CDbl(dgvSales.Rows(i).Cells("clmAltPrice").Value) & "','" & CDbl(dgvSales.Rows(i).Cells("clmTotal").Value) & "', " & "'" & CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value) & "','" & Discount & "','" & DescStr.Replace("'", "''") & "')")
            End If
            If SalesInvTransSource = "Sales Order" Then
                DBCONN.DBStockPostTransQuery("insert into SalesOrder(CompanyCode,AcctYear,VoucherNumber,SerialNo,StockItem,SalesLocations, ItemQty,UnitPrice,AltUnitPrice,ItemAmount,BulkRetFact,CostPrice,LoyaltyPoint,Discount,ItemDesc) values('" & frmParent.CoyCode & "','" & frmParent.AcctYear & "', " & "'" & SqlText(txtSalesNumber.Text) & "','" & dgvSales.Rows(i).Cells("clmSN").Value & "','" & SqlText(dgvSales.Rows(i).Cells("clmStockItemCode").Value) & "', " & "'" & SalesLocation & "','" & ItemQty & "','" & CDbl(dgvSales.Rows(i).Cells("clmPrice").Value) & "', " & "'" & CDbl(dgvSales.Rows(i).Cells("clmAltPrice").Value) & "','" & CDbl(dgvSales.Rows(i).Cells("clmTotal").Value) & "', " & "'" & CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value) & "','" & CDbl(dgvSales.Rows(i).Cells("clmCostPrice").Value) & "', " & "'" & CDbl(dgvSales.Rows(i).Cells("clmLoyaltyPoint").Value) & "','" & Discount & "','" & DescStr.Replace("'", "''") & "')")
            End If
            If frmParent.POSSalesWindow = "Container Count" Then
                DBCONN.DBStockPostTransQuery("insert into ContainerItems values('" & frmParent.CoyCode & "','" & frmParent.AcctYear & "', " & "'" & SqlText(txtSalesNumber.Text) & "','" & CInt(dgvSales.Rows(i).Cells("clmBottleQty").Value) & "', " & "'" & SqlText(dgvSales.Rows(i).Cells("clmBottleDesc").Value) & "')")
            End If
        Next
    End Sub
    ''' <summary>
    ''' Checks the window before any row is written and stops at the first problem, showing it and
    ''' setting ErrorInd to "Y". For a Sales voucher it also fills the bank or cash GL accounts and
    ''' amounts. It writes each row's GL account into clmGLAccount. ManageData uses both of these
    ''' later. For the GL period check, GetPeriodNo sets ErrorInd itself.
    ''' </summary>
    Public Shared Sub CheckData(ByVal SalesDs As DataSet, ByVal VarAction As String, ByRef ErrorInd As String, ByVal SalesTitle As String, ByVal SalesInvTransSource As String, ByVal txtSalesNumber As TextBox, ByVal dtpDate As DateTimePicker, ByVal cmbPaymentMode As ComboBox, ByVal cmbCustomerType As ComboBox, ByVal txtCustomer As TextBox, ByVal cmbCustomer As ComboBox, ByVal chkRewardPoints As CheckBox, ByVal txtTotalRewardPoints As TextBox, ByVal PaymentModeSplitStr As String, ByVal NetSalesValue As Double, ByVal txtDescription As TextBox, ByVal cmbServiceMan As ComboBox, ByVal dgvSales As DataGridView, ByVal SalesLocation As String, ByRef BankOrCashAmount1 As Double, ByRef BankOrCashAmount2 As Double, ByRef BankOrCashCheque1 As String, ByRef BankOrCashCheque2 As String, ByRef BankOrCashGLAcct1 As String, ByRef BankOrCashGLAcct2 As String, ByVal dtpDueDate As DateTimePicker, ByVal txtPaid As TextBox)
        Dim CtrlStr As String
        Dim CustomerBalances As Object = Nothing
        Dim ErrorMsg
        If txtSalesNumber.Text = "" Then
            MsgBox(SalesInvTransSource & " Number cannot be blank", MsgBoxStyle.Information, SalesTitle)
            ErrorInd = "Y"
            Exit Sub
        End If
        ' A future date is reset to now, so the user can save again straight away.
        If dtpDate.Value > Now Then
            MsgBox("Transaction Date cannot be greater than Today")
            dtpDate.Value = Now
            ErrorInd = "Y"
            Exit Sub
        End If
        Dim PeriodError2 As String = ""
        ' With the GL module on, the date must fall in a period of the current account year.
        ' GetPeriodNo fills PeriodError2 with the reason when it does not.
        If frmParent.ModuleGL = 1 Then
            Dim PeriodNo1 As String = "0"
            PostVouchers.GetPeriodNo(frmParent.AcctYear, dtpDate.Text, PeriodNo1, PeriodError2, ErrorInd)
            If ErrorInd = "Y" Then
                MsgBox(PeriodError2, MsgBoxStyle.Information, SalesTitle)
                Exit Sub
            End If
        End If
        ' Sales need a payment mode and a customer type. A Regular customer needs a name, and a
        ' Registered one needs a selected customer.
        If SalesInvTransSource = "Sales" Then
            If cmbPaymentMode.SelectedValue = "" Then
                MsgBox("Payment mode must be selected", MsgBoxStyle.Information, SalesTitle)
                ErrorInd = "Y"
                Exit Sub
            End If
            If cmbCustomerType.SelectedItem = "" Then
                MsgBox("Customer Type must be selected", MsgBoxStyle.Information, SalesTitle)
                ErrorInd = "Y"
                Exit Sub
            End If
            If cmbCustomerType.SelectedItem = "Regular" Then
                If txtCustomer.Text = "" Then
                    MsgBox("Please Provide Customer Name since Customer Type selected is Regular", MsgBoxStyle.Information, SalesTitle)
                    ErrorInd = "Y"
                    Exit Sub
                End If
            End If
            Dim CustomerBalance As Object
            If cmbCustomerType.SelectedItem = "Registered" Then
                If cmbCustomer.SelectedValue = "" Then
                    MsgBox("Customer must be selected", MsgBoxStyle.Information, SalesTitle)
                    ErrorInd = "Y"
                    Exit Sub
                End If
                ' Rewarding points needs enough accumulated points. The points to be used are
                ' compared with the balance from GetCustLoyaltyBalance; for example, 250 against a
                ' balance of 90 fails.
                If chkRewardPoints.Checked = True Then
                    CustomerBalance = 0.0
                    GetCustLoyaltyBalance(cmbCustomer.SelectedValue, cmbCustomerType.SelectedItem, CustomerBalance)
                    If CDbl(txtTotalRewardPoints.Text) > CustomerBalance Then
                        MsgBox("Accumulated Loyalty points is not enough to reward customer for this transaction", MsgBoxStyle.Information, SalesTitle)
                        ErrorInd = "Y"
                        Exit Sub
                    End If
                End If
            End If
            ' A payment mode code containing "/" is split between two means of payment.
            ' PaymentModeSplitStr holds "first=second", such as "150=65", and the two must add up
            ' exactly to the net value, here 215. On a mismatch the mode is cleared, so the split
            ' has to be entered again.
            If cmbPaymentMode.SelectedValue.Contains("/") Then
                Dim PaymentModeSplitArr() As String = PaymentModeSplitStr.Split("=")
                Dim CashAmount As Double = Trim(PaymentModeSplitArr(0).ToString)
                Dim BankAmount As Double = Trim(PaymentModeSplitArr(1).ToString)
                If NetSalesValue <> CashAmount + BankAmount Then
                    MsgBox("Payment Mode analysis not equal to Total Sales Value, please select payment mode again", MsgBoxStyle.Information, SalesTitle)
                    ErrorInd = "Y"
                    cmbPaymentMode.SelectedValue = ""
                    Exit Sub
                End If
            End If
        End If
        ' Invoices need a customer chosen in cmbCustomer and a description. The due date may not
        ' come before the transaction date.
        If SalesInvTransSource = "Invoice" Then
            If cmbCustomer.SelectedValue = "" Then
                MsgBox("Customer must be selected", MsgBoxStyle.Information, SalesTitle)
                ErrorInd = "Y"
                Exit Sub
            End If
            If txtDescription.Text = "" Then
                MsgBox("Description cannot be blank", MsgBoxStyle.Information, SalesTitle)
                ErrorInd = "Y"
                Exit Sub
            End If
            If dtpDate.Value > dtpDueDate.Value Then
                MsgBox("Todays Date cannot be greater than Due Date")
                ErrorInd = "Y"
                Exit Sub
            End If
            ' A paid amount is accepted only on a new invoice, which matches ManageData posting
            ' the receipt on ADD only.
            If VarAction <> "ADD" Then
                If CDbl(txtPaid.Text) > 0 Then
                    MsgBox("Paid cannot be greater than zero since it is an existing Invoice")
                    ErrorInd = "Y"
                    Exit Sub
                End If
            End If
        End If
        ' Proforma invoices need a customer in the same way as sales, plus a description, but no
        ' payment mode.
        If SalesInvTransSource = "Proforma Invoice" Then
            If cmbCustomerType.SelectedItem = "" Then
                MsgBox("Customer Type must be selected", MsgBoxStyle.Information, SalesTitle)
                ErrorInd = "Y"
                Exit Sub
            End If
            If cmbCustomerType.SelectedItem = "Regular" Then
                If txtCustomer.Text = "" Then
                    MsgBox("Please Provide Customer Name since Customer Type selected is Regular", MsgBoxStyle.Information, SalesTitle)
                    ErrorInd = "Y"
                    Exit Sub
                End If
            End If
            If cmbCustomerType.SelectedItem = "Registered" Then
                If cmbCustomer.SelectedValue = "" Then
                    MsgBox("Customer must be selected", MsgBoxStyle.Information, SalesTitle)
                    ErrorInd = "Y"
                    Exit Sub
                End If
            End If
            If txtDescription.Text = "" Then
                MsgBox("Description cannot be blank", MsgBoxStyle.Information, SalesTitle)
                ErrorInd = "Y"
                Exit Sub
            End If
        End If
        ' Count - 1 below zero means the grid has no rows at all.
        If dgvSales.Rows.Count - 1 < 0 Then
            MsgBox("There must be at least one item for Sales", MsgBoxStyle.Information, SalesTitle)
            ErrorInd = "Y"
            Exit Sub
        End If
        ' These ledger checks apply only when sales are posted to the GL. Invoices need a
        ' receivables account.
        If frmParent.PostSales = "Yes" Then
            If SalesInvTransSource = "Invoice" Then
                If frmParent.ReceivablesAccount = "" Then
                    MsgBox("Receivables Account not available, please goto Parameters and provide Receivables Account", MsgBoxStyle.Information, SalesTitle)
                    ErrorInd = "Y"
                    Exit Sub
                End If
            End If
            If SalesInvTransSource = "Sales" Then
                ' The six outputs are cleared first, so a run that stops inside this block hands
                ' back empty accounts and zero amounts.
                BankOrCashGLAcct1 = "" : BankOrCashGLAcct2 = "" : BankOrCashAmount1 = 0 : BankOrCashAmount2 = 0 : BankOrCashCheque1 = "" : BankOrCashCheque2 = ""
                ' The payment mode's definition row is looked up by EntryCode. ExtraInfo1 and
                ' ExtraInfo2 must both be filled, and ExtraInfo2 is taken as the GL account for
                ' the whole net value.
                CustomerBalances = frmParent.POSPaymentModeDS.Tables(0).Select("EntryCode='" & cmbPaymentMode.SelectedValue & "'")
                If CustomerBalances.GetUpperBound(0) < 0 Then
                    MsgBox("Payment Mode with Code-> " & cmbPaymentMode.SelectedValue & " not in the system", MsgBoxStyle.Information, SalesTitle)
                    ErrorInd = "Y"
                    Exit Sub
                Else
                    If frmParent.ModuleGL = 1 Then
                        ErrorMsg = "Payment Mode with Code -> " & cmbPaymentMode.SelectedValue & " has incomplete info, " & "please go to Entries Definitions to correct it before making this transaction"
                        If CustomerBalances(0)("ExtraInfo1") = "" Or CustomerBalances(0)("ExtraInfo2") = "" Then
                            MsgBox(ErrorMsg, MsgBoxStyle.Information, SalesTitle)
                            ErrorInd = "Y"
                            Exit Sub
                        End If
                        BankOrCashGLAcct1 = CustomerBalances(0)("ExtraInfo2")
                        BankOrCashAmount1 = NetSalesValue
                        ' For a split mode, the second account comes from ExtraInfo3 and the two
                        ' amounts from PaymentModeSplitStr. For example, "150=65" puts 150 on the
                        ' first account and 65 on the second, instead of the whole 215 on one.
                        If cmbPaymentMode.SelectedValue.Contains("/") Then
                            If CustomerBalances(0)("ExtraInfo3") = "" Then
                                MsgBox(ErrorMsg, MsgBoxStyle.Information, SalesTitle)
                                ErrorInd = "Y"
                                Exit Sub
                            End If
                            Dim PaymentModeSplitArr() As String = PaymentModeSplitStr.Split("=")
                            BankOrCashGLAcct2 = CustomerBalances(0)("ExtraInfo3")
                            BankOrCashAmount1 = Trim(PaymentModeSplitArr(0).ToString)
                            BankOrCashAmount2 = Trim(PaymentModeSplitArr(1).ToString)
                        End If
                        ' The postings cannot be made without a sales account and a cost-of-sales
                        ' account, so both are required before any row is checked.
                        If frmParent.POSSalesGLAccount = "" Then
                            MsgBox("POS Sales GL Account cannot be empty", MsgBoxStyle.Information, SalesTitle)
                            ErrorInd = "Y"
                            Exit Sub
                        End If
                        If frmParent.CostOfSalesAccount = "" Then
                            MsgBox("Cost Of Sales Account cannot be empty", MsgBoxStyle.Information, SalesTitle)
                            ErrorInd = "Y"
                            Exit Sub
                        End If
                    End If
                End If
            End If
        End If
        ' Every stock transaction of the company and year is loaded once, in date and stock-take
        ' order, and reused for the balance check of each row.
        CtrlStr = " 03Select * from StockTransactions where CompanyCode='" & frmParent.CoyCode & "' " & "and AcctYear='" & frmParent.AcctYear & "' order by TransDate,StockTakeIndex"
        Dim StockItemDs As DataSet = Nothing
        DBCONN.LoadDataset(CtrlStr, StockItemDs, "", "M")
        LoadDataSets.StockItemGroup("Load")
        ' Rows are checked in grid order, and the first bad row is reported by its one-based
        ' position; the third row shows as "Row-> 3".
        For i = 0 To dgvSales.Rows.Count - 1
            If dgvSales.Rows(i).Cells("clmStockItemCode").Value = "" Then
                MsgBox("Stock Item on Row-> " & i + 1 & " must not be blank", MsgBoxStyle.Information, SalesTitle)
                ErrorInd = "Y"
                Exit Sub
            End If
            ' A proforma invoice needs only item codes. It skips the location, container, stock
            ' and GL checks.
            If SalesInvTransSource = "Proforma Invoice" Then GoTo OverStockChecks
            If SalesLocation = "" Then
                MsgBox("Stock Location must not be blank", MsgBoxStyle.Information, SalesTitle)
                ErrorInd = "Y"
                Exit Sub
            End If
            ' The Container Count window needs a bottle description and a numeric bottle count on
            ' every row, which AddItems later writes to ContainerItems.
            If frmParent.POSSalesWindow = "Container Count" Then
                If dgvSales.Rows(i).Cells("clmBottleDesc").Value = "" Then
                    MsgBox("Desc Of Bottle on Row-> " & i + 1 & " must not be blank", MsgBoxStyle.Information, SalesTitle)
                    ErrorInd = "Y"
                    Exit Sub
                End If
                If Not IsNumeric(dgvSales.Rows(i).Cells("clmBottleQty").Value) Then
                    MsgBox("Qty in Bottles on Row-> " & i + 1 & " must be numeric", MsgBoxStyle.Information, SalesTitle)
                    ErrorInd = "Y"
                    Exit Sub
                End If
            End If
            If SalesInvTransSource = "Sales" Or SalesInvTransSource = "Invoice" Then
                ' Stock may not go below zero unless POSAllowNegativeStockOnSales allows it. On
                ' MODIFY, the stored rows in SalesDs are passed along so the quantities this
                ' voucher already holds are added back before comparing.
                If frmParent.POSAllowNegativeStockOnSales = "No" Then
                    Dim msg As String = ""
                    Dim OldRecordDS As DataTable = Nothing
                    If VarAction = "MODIFY" Then OldRecordDS = SalesDs.Tables(0)
                    Dim ItemSearchQty As Double = CDbl(dgvSales.Rows(i).Cells("clmQty").Value) * CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value) + CDbl(dgvSales.Rows(i).Cells("clmAltQty").Value)
                    ' The date is passed as yyyy/MM/dd. msg comes back non-empty only when the
                    ' balance is short.
                    CheckNegativeBalance(Format(CDate(dtpDate.Text), "yyyy/MM/dd"), VarAction, msg, StockItemDs.Tables(0), SalesLocation, dgvSales.Rows(i).Cells("clmStockItemCode").Value, ItemSearchQty, OldRecordDS, "StockItem", "ItemQty")
                    If msg <> "" Then
                        MsgBox(msg, MsgBoxStyle.Information, SalesTitle)
                        ErrorInd = "Y"
                        Exit Sub
                    End If
                End If
            End If
            ' A line's GL account is found in two steps. The item code leads to the item group in
            ' StockItemDs, and the group leads to the account in ExtraInfo1 of the group
            ' definitions. The result goes into the grid's clmGLAccount, where ManageData picks it
            ' up.
            If frmParent.PostSales = "Yes" Then
                Dim StockGroupCode As Object = ""
                ' Quotes in the item code are doubled because Select takes a filter expression
                ' with quoted literals.
                CustomerBalances = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & dgvSales.Rows(i).Cells("clmStockItemCode").Value.replace("'", "''") & "'")
                If CustomerBalances.GetUpperBound(0) < 0 Then
                    MsgBox("Stock Item not found in the system on Row-> " & i + 1, MsgBoxStyle.Information, SalesTitle)
                    ErrorInd = "Y"
                    Exit Sub
                Else
                    StockGroupCode = CustomerBalances(0)("ItemGroup")
                End If
                CustomerBalances = frmParent.StocItemGroupDS.Tables(0).Select("EntryCode='" & StockGroupCode & "'")
                If CustomerBalances.GetUpperBound(0) < 0 Then
                    MsgBox("GL Code not registered for Item Group Code-> " & StockGroupCode & " on Row-> " & i + 1, MsgBoxStyle.Information, SalesTitle)
                    ErrorInd = "Y"
                    Exit Sub
                Else
                    If CustomerBalances(0)("ExtraInfo1") = "" Then
                        MsgBox("Item Group Code -> " & StockGroupCode & " has general ledger account that is empty on Row-> " & i + 1 & ", please go to Entries Definitions to correct it before making this transaction", MsgBoxStyle.Information, SalesTitle)
                        ErrorInd = "Y"
                        Exit Sub
                    Else
                        dgvSales.Rows(i).Cells("clmGLAccount").Value = CustomerBalances(0)("ExtraInfo1")
                    End If
                End If
            End If
OverStockChecks:
        Next
    End Sub
    ''' <summary>
    ''' Removes every row of the voucher number, header and items alike, from the table of its type.
    ''' On DELETE of a sale or invoice, any order attached to it is freed by clearing AttachTo; on
    ''' MODIFY the link is left alone. ContainerItems rows with that number are removed for every
    ''' type.
    ''' </summary>
    Public Shared Sub DeleteData(ByVal SalesInvTransSource As String, ByVal txtSalesNumber As TextBox, ByVal VarAction As String)
        If SalesInvTransSource = "Sales" Then
            DBCONN.DBStockPostTransQuery("delete from Sales where CompanyCode='" & frmParent.CoyCode & "' " & "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & SqlText(txtSalesNumber.Text) & "'")
        End If
        If SalesInvTransSource = "Invoice" Then
            DBCONN.DBStockPostTransQuery("delete from Invoices where CompanyCode='" & frmParent.CoyCode & "' " & "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & SqlText(txtSalesNumber.Text) & "'")
        End If
        If SalesInvTransSource = "Proforma Invoice" Then
            DBCONN.DBStockPostTransQuery("delete from ProformaInvoice where CompanyCode='" & frmParent.CoyCode & "' " & "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & SqlText(txtSalesNumber.Text) & "'")
        End If
        If SalesInvTransSource = "Sales Order" Then
            DBCONN.DBStockPostTransQuery("delete from SalesOrder where CompanyCode='" & frmParent.CoyCode & "' " & "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & SqlText(txtSalesNumber.Text) & "'")
        End If
        If SalesInvTransSource = "Sales" Or SalesInvTransSource = "Invoice" Then
            If VarAction = "DELETE" Then
                DBCONN.DBStockPostTransQuery("update SalesOrder set AttachTo='' where CompanyCode='" & frmParent.CoyCode & "' " & "and AcctYear='" & frmParent.AcctYear & "' and AttachTo='" & SqlText(txtSalesNumber.Text) & "'")
            End If
        End If
        DBCONN.DBStockPostTransQuery("delete from ContainerItems where CompanyCode='" & frmParent.CoyCode & "' " & "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & SqlText(txtSalesNumber.Text) & "'")
    End Sub
    ''' <summary>
    ''' Returns in CustLoyaltyBalance the points a Registered customer has left. It computes credits
    ''' minus debits up to today as (debits − credits) × −1; for example, 120 credited and 30
    ''' debited gives 90. An empty sum counts as zero. For other customer types the argument is left
    ''' as it came in.
    ''' </summary>
    Public Shared Sub GetCustLoyaltyBalance(ByVal CustomerCode As String, ByVal CustomerType As String, ByRef CustLoyaltyBalance As String)
        If CustomerType = "Registered" Then
            Dim DRTotal As Object = Nothing, CRTotal As Object = Nothing, DueBalance As Object = 0.0, PaidBalance As Object = 0.0
            ' All loyalty transactions of the company are loaded, then filtered in memory by
            ' customer and date through Compute.
            Dim LoyaltyTransCtrlStr As Object = " 03select * from LoyaltyCustomerTrans where CompanyCode='" & frmParent.CoyCode & "'"
            Dim bsh11 As DataSet = Nothing
            DBCONN.LoadDataset(LoyaltyTransCtrlStr, bsh11, "", "M")
            DRTotal = bsh11.Tables(0).Compute("SUM(LoyaltyPoint)", "DebitCredit='D' and CustomerNo='" & CustomerCode & "' and TransDate<= " & AutoVoucherNo.ConvertDate(Format(Now, "yyyy/MM/dd")) & "")
            CRTotal = bsh11.Tables(0).Compute("SUM(LoyaltyPoint)", "DebitCredit='C' and CustomerNo='" & CustomerCode & "' and TransDate<= " & AutoVoucherNo.ConvertDate(Format(Now, "yyyy/MM/dd")) & "")
            If Not IsDBNull(DRTotal) Then
                DueBalance = CDbl(DRTotal)
            End If
            If Not IsDBNull(CRTotal) Then
                PaidBalance = CDbl(CRTotal)
            End If
            CustLoyaltyBalance = (DueBalance - PaidBalance) * -1
        End If
    End Sub
    ''' <summary>
    ''' Fills ds with a fresh GLDataset for printing a receipt or invoice from the stored rows in
    ''' SalesDs. The SerialNo 0 row becomes the single SalesHead row, with totals, customer, payment
    ''' and footer data. Every other row becomes a Sales line with its description, quantity in bulk
    ''' and loose units, and price. For some formats, VAT, extra charge and discount are added as
    ''' extra Sales lines. An error only shows a message and can leave ds partly filled.
    ''' </summary>
    Public Shared Sub ProcessPrint(ByVal SalesDs As DataSet, ByRef ds As DataSet, ByVal SalesInvTransSource As String, ByVal SalesTitle As String, ByVal Image As Byte(), ByVal InvHeaderImage As Byte(), ByVal InvFooterImage As Byte(), ByVal InvoiceFooter As String, ByVal PhoneNo As String, ByVal PrintCustomerName As String, ByVal ProformaInvoiceFooter As String, ByVal TopAddr As String, ByVal Branch1 As String, ByVal Branch2 As String, ByVal Branch3 As String, ByVal OrderNo As String, ByVal OrderDate As String, ByVal CurrencyName As String)
        Dim DiscountForPrint As Object
        Dim TotalAmountForPrint As Object
        Dim TotalDiscountForPrint As Object
        Dim FullPaymentBool As Object
        Dim GrossAmtForPrint As Double
        Dim NetAmountCtrlStr As Object
        Dim AmountPaid As Object
        Dim CtrlStr As String
        Dim CreditInvAmount As Object
        Dim PrevCustTransBalance As Object
        Dim PrevCustBalance As Object
        Dim PrevCustPaidTotal As Object
        Dim EmptyDrbool As Object
        Dim CustomerType As Object
        Dim AccumLoyaltyPoints As Object
        Dim PrintCustomerDt As DataSet
        Dim OrderDS As DataSet
        Dim FilterArr() As DataRow
        Dim drCtrl1 As DataRow
        Dim drCtrl2 As DataRow
        Dim drCtrl3 As Object
        Dim drCustomer1 As DataRow
        Dim drReceipt As DataRow
        Try
            PrintCustomerDt = Nothing
            FilterArr = Nothing
            drCtrl1 = Nothing
            drReceipt = Nothing
            drCtrl2 = Nothing
            frmParent.DBIndex = 3
            CtrlStr = "select ItemCode,StockDesc,UnitOfMeasure,AltUnitOfMeasure from StockItems where CompanyCode='" & frmParent.CoyCode & "'"
            DBCONN.LoadDataset(CtrlStr, PrintCustomerDt, "StockItems", "S")
            ' PrintCustomerDt holds the stock item descriptions and units that the item lines use.
            ds = New GLDataset
            GrossAmtForPrint = 0
            TotalAmountForPrint = Nothing
            NetAmountCtrlStr = 0.0
            DiscountForPrint = Nothing
            EmptyDrbool = 0.0
            TotalDiscountForPrint = 0.0
            FullPaymentBool = 0.0
            drCustomer1 = Nothing
            For i = 0 To SalesDs.Tables(0).Rows.Count - 1
                drCtrl1 = SalesDs.Tables(0).Rows(i)
                ' In the header branch, TotalDiscountForPrint holds the VAT and FullPaymentBool
                ' the extra charge (sales and orders only). NetAmountCtrlStr holds the sum of line
                ' amounts, and EmptyDrbool the sum of line discounts rounded to two places.
                If drCtrl1("SerialNo") = 0 Then
                    TotalDiscountForPrint = drCtrl1("VAT")
                    CustomerType = "Registered"
                    If SalesInvTransSource = "Proforma Invoice" Then CustomerType = drCtrl1("CustomerType")
                    If SalesInvTransSource = "Sales" Or SalesInvTransSource = "Sales Order" Then
                        CustomerType = drCtrl1("CustomerType")
                        FullPaymentBool = drCtrl1("ExtraCharge")
                    End If
                    TotalAmountForPrint = SalesDs.Tables(0).Compute("SUM(ItemAmount)", "SerialNo<>0")
                    If Not IsDBNull(TotalAmountForPrint) Then NetAmountCtrlStr = CDbl(TotalAmountForPrint)
                    DiscountForPrint = SalesDs.Tables(0).Compute("SUM(Discount)", "SerialNo<>0")
                    If Not IsDBNull(DiscountForPrint) Then
                        EmptyDrbool = System.Math.Round(DiscountForPrint, 2)
                    End If
                    ' When prices exclude VAT, gross is lines + VAT + extra charge − discount, for
                    ' example 215.00 + 15.26 + 0 − 11.50 = 218.76. When prices include VAT, gross
                    ' is lines − discount, here 203.50.
                    If frmParent.IncludeVATOnPrices = "No" Then
                        GrossAmtForPrint = NetAmountCtrlStr + drCtrl1("VAT") + FullPaymentBool - EmptyDrbool
                    Else
                        GrossAmtForPrint = NetAmountCtrlStr - EmptyDrbool
                    End If
                    AmountPaid = ""
                    ' AmountPaid receives the gross written out in words, in the base currency.
                    NumberToWords.Convert(GrossAmtForPrint, AmountPaid, frmParent.BaseCurrencyCode)
                    CreditInvAmount = 0.0 : PrevCustTransBalance = 0.0
                    drReceipt = ds.Tables("SalesHead").Rows.Add()
                    drReceipt("CoyName") = frmParent.CoyName
                    drReceipt("CoyName2") = "For " & frmParent.CoyName
                    drReceipt("VoucherNumber") = drCtrl1("VoucherNumber")
                    drReceipt("AmountInWords") = AmountPaid
                    drReceipt("CustomerType") = CustomerType
                    ' Invoices are always printed as Registered, while sales, orders and proforma
                    ' invoices use the stored type. The customer name shown is always the
                    ' PrintCustomerName passed in.
                    If CustomerType = "Registered" Then
                        drReceipt("CustomerName") = PrintCustomerName
                        FilterArr = frmParent.CustomerDs.Tables(0).Select("CustomerNo='" & drCtrl1("CustomerCode") & "'")
                        If FilterArr.GetUpperBound(0) >= 0 Then
                            drReceipt("CustomerAddress") = FilterArr(0)("HomeAddress")
                            drReceipt("CustomerPhoneNo") = FilterArr(0)("ContactPhone")
                            drReceipt("Email") = FilterArr(0)("Email")
                        End If
                        If SalesInvTransSource = "Invoice" Then
                            PrevCustBalance = 0.0 : PrevCustPaidTotal = 0.0
                            ' For an invoice, the customer's ledger for the year gives the current
                            ' balance as debits minus credits. A Receipt carrying the invoice's
                            ' own number gives the amount paid with it.
                            CtrlStr = " 03select * from CustomerTransactions where CompanyCode='" & frmParent.CoyCode & "' " & "and AcctYear='" & frmParent.AcctYear & "' and CustomerNo='" & drCtrl1("CustomerCode") & "'"
                            Dim FSTDs As DataSet = Nothing
                            DBCONN.LoadDataset(CtrlStr, FSTDs, "", "M")
                            Dim PrevCustCreditTotal As Object = FSTDs.Tables(0).Compute("SUM(TransAmount)", "DebitCredit='D' and CustomerNo='" & drCtrl1("CustomerCode") & "'")
                            Dim PrevCustDebitTotal As Object = FSTDs.Tables(0).Compute("SUM(TransAmount)", "DebitCredit='C' and CustomerNo='" & drCtrl1("CustomerCode") & "'")
                            If Not IsDBNull(PrevCustCreditTotal) Then PrevCustBalance = CDbl(PrevCustCreditTotal)
                            If Not IsDBNull(PrevCustDebitTotal) Then PrevCustPaidTotal = CDbl(PrevCustDebitTotal)
                            CreditInvAmount = PrevCustBalance - PrevCustPaidTotal
                            FilterArr = FSTDs.Tables(0).Select("VoucherNumber='" & drCtrl1("VoucherNumber") & "' and TransSource='Receipt'")
                            If FilterArr.GetUpperBound(0) >= 0 Then
                                PrevCustTransBalance = CDbl(FilterArr(0)("TransAmount"))
                            End If
                        End If
                    Else
                        drReceipt("CustomerName") = PrintCustomerName
                    End If
                    ' The balance before this invoice is worked back as current − gross + paid;
                    ' for example, 500.00 − 218.76 + 100.00 = 381.24. Outside invoices both
                    ' figures are zero, so this comes out as minus the gross.
                    drReceipt("PreviousCustomerBalance") = (CreditInvAmount - GrossAmtForPrint) + PrevCustTransBalance
                    drReceipt("AmountPaid") = PrevCustTransBalance
                    drReceipt("CurrentCustomerBalance") = CreditInvAmount
                    ' The Custom 1 window prints with its own address lines, invoice captions,
                    ' order number, order date and currency name.
                    If frmParent.POSSalesWindow = "Custom 1" Then
                        drReceipt("TopAddr") = TopAddr
                        drReceipt("Branch1") = Branch1
                        drReceipt("Branch2") = Branch2
                        drReceipt("Branch3") = Branch3
                        drReceipt("ReceiptCaption") = "INVOICE"
                        drReceipt("ReceiptCaption2") = "INVOICE NO"
                        drReceipt("OrderNoStr") = OrderNo
                        drReceipt("OrderDateStr") = OrderDate
                        drReceipt("CurrencyName") = CurrencyName
                    End If
                    ' The service man's name and phone are found from the definitions by code. An
                    ' unknown or empty code prints blank.
                    If frmParent.SalesServiceManValue = "Yes" Then
                        If drCtrl1("SalesMan") <> "" Then
                            FilterArr = frmParent.SalesServiceManDS.Tables(0).Select("EntryCode='" & drCtrl1("SalesMan") & "'")
                            If FilterArr.GetUpperBound(0) >= 0 Then
                                drReceipt("SalesServiceMan") = FilterArr(0)("Description")
                                drReceipt("SalesServicePhoneNo") = FilterArr(0)("ExtraInfo1")
                            Else
                                drReceipt("SalesServiceMan") = ""
                                drReceipt("SalesServicePhoneNo") = ""
                            End If
                        Else
                            drReceipt("SalesServiceMan") = ""
                            drReceipt("SalesServicePhoneNo") = ""
                        End If
                    End If
                    drReceipt("SalesDescription") = drCtrl1("ItemDesc").Replace("'", "''")
                    drReceipt("TransDate") = Format(drCtrl1("TransDate"), "dd/MMM/yyyy")
                    ' Sales and orders show the save time and the general receipt footer. Invoices
                    ' and proforma invoices show the transaction date instead.
                    If SalesInvTransSource = "Sales" Or SalesInvTransSource = "Sales Order" Then
                        drReceipt("OpDate") = Format(drCtrl1("OPDateTime"), "dd/MMM/yyyy HH:mm:ss")
                        drReceipt("ReceiptFooter") = frmParent.ReceiptFooter
                    Else
                        drReceipt("OpDate") = Format(drCtrl1("TransDate"), "dd/MMM/yyyy")
                    End If
                    OrderDS = Nothing
                    frmParent.DBIndex = 3
                    ' A sales order claimed by this voucher is printed with it; if there are
                    ' several, only the first is used.
                    CtrlStr = "select VoucherNumber from SalesOrder where CompanyCode='" & frmParent.CoyCode & "' and AttachTo='" & drCtrl1("VoucherNumber") & "'"
                    DBCONN.LoadDataset(CtrlStr, OrderDS, "StockItems", "S")
                    If OrderDS.Tables(0).Rows.Count > 0 Then
                        drCtrl2 = OrderDS.Tables(0).Rows(0)
                        drReceipt("SalesOrderNo") = drCtrl2("VoucherNumber")
                    End If
                    drReceipt("TotalReceived") = GrossAmtForPrint
                    drReceipt("ReceivingMode") = "Direct Sales"
                    drReceipt("UserID") = drCtrl1("Authorise")
                    Dim CoyAddressStr As String = frmParent.CoyAddress & Environment.NewLine & PhoneNo
                    drReceipt("Address") = CoyAddressStr
                    drReceipt("PhoneNo") = PhoneNo
                    drReceipt("CoyLogo") = Image
                    ' ChequeNumber carries the time of printing, as H:mm:ss.
                    drReceipt("ChequeNumber") = Format(Now, "H:mm:ss")
                    ' Invoices use the invoice header image in place of the company logo, plus a
                    ' footer image and the invoice footer. Proforma invoices keep the logo with
                    ' their own footer.
                    If SalesInvTransSource = "Invoice" Then
                        drReceipt("CoyLogo") = Image
                        drReceipt("CoyLogo") = InvHeaderImage
                        drReceipt("FooterImage") = InvFooterImage
                        drReceipt("ReceiptFooter") = InvoiceFooter
                    End If
                    If SalesInvTransSource = "Proforma Invoice" Then
                        drReceipt("CoyLogo") = Image
                        drReceipt("ReceiptFooter") = ProformaInvoiceFooter
                    End If
                    drReceipt("Discount") = EmptyDrbool
                    drReceipt("VAT") = drCtrl1("VAT")
                    If SalesInvTransSource = "Sales" Or SalesInvTransSource = "Sales Order" Then
                        drReceipt("ExtraCharge") = FullPaymentBool
                        drReceipt("PaymentMode") = drCtrl1("ReceivingMode")
                        ' For a split mode, ReceivingMode "A/B" and PaymentModeStr "150=65" are
                        ' paired part by part, printing "A -> 150.00" and "B -> 65.00" on two
                        ' lines. A single mode prints the gross, for example "A -> 218.76".
                        If drCtrl1("ReceivingMode").Contains("/") Then
                            Dim PaymentArr As Object = drCtrl1("ReceivingMode").Split("/")
                            Dim PaymentModeSplitArr() As Object = drCtrl1("PaymentModeStr").Split("=")
                            Dim CashAmount = Trim(PaymentArr(0).ToString)
                            Dim BankAmount = Trim(PaymentArr(1).ToString)
                            Dim CashAmountForPrint = Format(CDbl(Trim(PaymentModeSplitArr(0).ToString)), "Standard")
                            Dim BankAmountForPrint = Format(CDbl(Trim(PaymentModeSplitArr(1).ToString)), "Standard")
                            drReceipt("PaymentMode") = CashAmount & " -> " & CashAmountForPrint & Environment.NewLine & BankAmount & " -> " & BankAmountForPrint
                        Else
                            drReceipt("PaymentMode") = drCtrl1("ReceivingMode") & " -> " & Format(GrossAmtForPrint, "Standard")
                        End If
                        drReceipt("Tender") = drCtrl1("Tender")
                        drReceipt("Change") = drCtrl1("Change")
                        ' Sales and orders print the customer's current loyalty balance from
                        ' GetCustLoyaltyBalance. Other types print "Credit Sale" as the payment
                        ' mode.
                        AccumLoyaltyPoints = 0.0
                        GetCustLoyaltyBalance(drCtrl1("CustomerCode"), drCtrl1("CustomerType"), AccumLoyaltyPoints)
                        drReceipt("AccumLoyaltyPoints") = AccumLoyaltyPoints
                    Else
                        drReceipt("PaymentMode") = "Credit Sale"
                    End If
                    drCtrl3 = Nothing
                    drReceipt("TotalQty") = "Total Qty = 0"
                    ' Total quantity sums the ItemQty of the line rows, in smallest units.
                    drCtrl3 = SalesDs.Tables(0).Compute("SUM(ItemQty)", "SerialNo<>0")
                    If Not IsDBNull(drCtrl3) Then
                        drReceipt("TotalQty") = "Total Qty = " & CDbl(drCtrl3)
                    End If
                    If frmParent.POSSalesWindow = "Container Count" Then
                        Dim drCtrl4 As Object = Nothing
                        drReceipt("TotalBottles") = "Total Bottles = 0"
                        ' In the Container Count window, the bottle total comes from the second
                        ' table of SalesDs.
                        drCtrl4 = SalesDs.Tables(1).Compute("SUM(ItemQty)", "")
                        If Not IsDBNull(drCtrl4) Then
                            drReceipt("TotalBottles") = "Total Bottles = " & CDbl(drCtrl4)
                        End If
                    End If
                Else
                    ' An item missing from the stock list prints its code as the description and
                    ' shows no units.
                    drReceipt = ds.Tables("Sales").Rows.Add()
                    Dim UnitOfMeasure As Object = ""
                    Dim AltMeasure As Object = ""
                    FilterArr = PrintCustomerDt.Tables("StockItems").Select("ItemCode='" & drCtrl1("StockItem").replace("'", "''") & "'")
                    If FilterArr.GetUpperBound(0) < 0 Then
                        drReceipt("Description") = drCtrl1("StockItem")
                    Else
                        drReceipt("Description") = FilterArr(0)("StockDesc").replace("'", "''")
                        UnitOfMeasure = FilterArr(0)("UnitOfMeasure")
                        AltMeasure = FilterArr(0)("AltUnitOfMeasure")
                    End If
                    If frmParent.POSSalesWindow = "Custom 1" Then
                        drReceipt("Description") = drReceipt("Description") & Environment.NewLine & Environment.NewLine & drCtrl1("ItemDesc")
                    End If
                    If frmParent.POSSalesWindow = "Container Count" Then
                        ' Line i is paired with container row i − 1. The two line up when the
                        ' header is the first row of the sales table.
                        drCustomer1 = SalesDs.Tables(1).Rows(i - 1)
                        drReceipt("Description") = drReceipt("Description") & Environment.NewLine & Environment.NewLine & "====" & Environment.NewLine & CInt(drCustomer1("ItemQty")) & " " & drCustomer1("ContainerName")
                    End If
                    drReceipt("SerialNumber") = drCtrl1("SerialNo")
                    drReceipt("Amount") = drCtrl1("ItemAmount")
                    ' The stored smallest-unit quantity is split back into bulk and loose units
                    ' with integer division and Mod. For example, 29 at a factor of 12 gives 2
                    ' bulk and 5 loose, printed as both units, with unit cost UnitPrice +
                    ' AltUnitPrice. When there are only loose units, the alternative price is
                    ' printed alone.
                    Dim IQuotientValue As Object = drCtrl1("ItemQty") \ drCtrl1("BulkRetFact")
                    Dim IRemainderValue As Object = drCtrl1("ItemQty") Mod drCtrl1("BulkRetFact")
                    Dim ScreenQtyString As Object = ""
                    Dim Seperator As Object = " "
                    If IQuotientValue > 0 Then
                        ScreenQtyString = IQuotientValue & " " & UnitOfMeasure
                        drReceipt("UnitCost") = drCtrl1("UnitPrice")
                    End If
                    If ScreenQtyString <> "" Then Seperator = ", "
                    If ((IQuotientValue > 0) And (IRemainderValue > 0)) Then
                        ScreenQtyString = ScreenQtyString & Seperator & IRemainderValue & " " & AltMeasure
                        drReceipt("UnitCost") = drCtrl1("UnitPrice") + drCtrl1("AltUnitPrice")
                    Else
                        If IRemainderValue > 0 Then
                            ScreenQtyString = IRemainderValue & " " & AltMeasure
                            drReceipt("UnitCost") = drCtrl1("AltUnitPrice")
                        End If
                    End If
                    drReceipt("ScreenQty") = ScreenQtyString
                    ' EateryDesc puts "bulk count X unit cost", such as "2 X 12.50", above the
                    ' description.
                    drReceipt("EateryDesc") = IQuotientValue & " X " & drReceipt("UnitCost") & Environment.NewLine & drReceipt("Description")
                End If
            Next
            ' These four formats print the totals themselves, so the extra VAT, charge and
            ' discount lines are skipped.
            If (frmParent.SalesReceiptFormat = "Style 1 A4 Paper" Or frmParent.SalesReceiptFormat = "Style 2 A4 Paper" Or frmParent.SalesReceiptFormat = "Style 2 80mm" Or frmParent.SalesReceiptFormat = "Custom 1 A4 Paper") Then GoTo AnotherOne
            ' A blank spacer line goes in before the extra lines when VAT, extra charge or
            ' discount is above zero.
            If (TotalDiscountForPrint > 0 Or EmptyDrbool > 0 Or FullPaymentBool > 0) Then
                drReceipt = ds.Tables("Sales").Rows.Add()
                drReceipt("Description") = ""
            End If
            ' VAT and extra charge appear as lines only when prices exclude VAT, matching how the
            ' gross was worked out. The discount line appears either way.
            If frmParent.IncludeVATOnPrices = "No" Then
                If TotalDiscountForPrint > 0 Then
                    drReceipt = ds.Tables("Sales").Rows.Add()
                    drReceipt("Description") = "VAT"
                    drReceipt("UnitCost") = TotalDiscountForPrint
                    drReceipt("Amount") = TotalDiscountForPrint
                    drReceipt("ScreenQty") = ""
                End If
                If FullPaymentBool > 0 Then
                    drReceipt = ds.Tables("Sales").Rows.Add()
                    drReceipt("Description") = frmParent.POSExtraChargeLabel
                    drReceipt("UnitCost") = FullPaymentBool
                    drReceipt("Amount") = FullPaymentBool
                    drReceipt("ScreenQty") = ""
                End If
            End If
            If EmptyDrbool > 0 Then
                drReceipt = ds.Tables("Sales").Rows.Add()
                drReceipt("Description") = "Discount"
                drReceipt("UnitCost") = EmptyDrbool
                drReceipt("Amount") = EmptyDrbool
                drReceipt("ScreenQty") = ""
            End If
AnotherOne:
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, SalesTitle)
        End Try
    End Sub
    ''' <summary>
    ''' Sets msg when the stock of ItemCode at SendingLocation on TransDate is below ItemQty, and
    ''' leaves it untouched otherwise, so callers start with msg empty and test it afterwards. On
    ''' MODIFY, the quantity the old record holds for the item is added back first. For example, a
    ''' balance of 10 plus an old 4 gives 14, which covers 12 but not 15.
    ''' </summary>
    Public Shared Sub CheckNegativeBalance(ByVal TransDate As String, ByVal RecordMode As String, ByRef msg As String, ByVal StockTransDT As DataTable, ByVal SendingLocation As String, ByVal ItemCode As String, ByVal ItemQty As Double, ByVal OldRecordDT As DataTable, ByVal OldRecordCodeFieldStr As String, ByVal OldRecordQtyFieldStr As String)
        Dim StockBalance As Object = 0.0
        AutoVoucherNo.GetStockBalance(StockTransDT, TransDate, SendingLocation, ItemCode, StockBalance)
        Dim OldRecordCtrlDR As DataRow
        Dim OriginalQty As Object
        If RecordMode = "MODIFY" Then
            OriginalQty = 0.0
            OldRecordCtrlDR = Nothing
            For i = 0 To OldRecordDT.Rows.Count - 1
                OldRecordCtrlDR = OldRecordDT.Rows(i)
                If Not IsDBNull(OldRecordCtrlDR(OldRecordCodeFieldStr)) Then
                    ' If the item occurs on several old rows, only the last row's quantity is
                    ' added back. Rows with no code are skipped.
                    If OldRecordCtrlDR(OldRecordCodeFieldStr) = ItemCode Then OriginalQty = OldRecordCtrlDR(OldRecordQtyFieldStr)
                End If
            Next
            StockBalance = StockBalance + OriginalQty
        End If
        If StockBalance < ItemQty Then
            msg = "There is no enough Stock Balance to carry out Stock Item Transaction for Item Code " & ItemCode & ". " & "You currently have " & StockBalance & " in stock and Quantity supplied is " & ItemQty
        End If
    End Sub
    ''' <summary>
    ''' Runs the same stock check for a single line while it is being entered, before the whole
    ''' voucher is saved. Only that item's stock transactions are loaded, through a parameterised
    ''' query. DELETE is treated like MODIFY, so the stored quantities count back in. The typed
    ''' quantity is converted to smallest units; for example, 3 at a factor of 6 plus 2 loose gives
    ''' 20.
    ''' </summary>
    Public Shared Sub AddLineQtyCheck(ByRef msg As String, ByVal SalesInvTransSource As String, ByVal SalesLocation As String, ByVal ItemCode As String, ByVal SalesDs As DataSet, ByVal VarAction As String, ByVal ItemSearchQty As Double, ByVal ItemSearchAltQty As Double, ByVal BulkRetFactor As Integer, ByVal TransDate As String)
        If SalesInvTransSource = "Sales" Or SalesInvTransSource = "Invoice" Then
            If frmParent.POSAllowNegativeStockOnSales = "No" Then
                If SalesLocation = "" Then
                    msg = "Please Select Location"
                    Exit Sub
                End If
                Dim StockItemDT As DataTable = PostVouchers.PostQuery(3, "select * from StockTransactions where CompanyCode=? and AcctYear=? and ItemCode=? order by TransDate,StockTakeIndex", frmParent.CoyCode & "", frmParent.AcctYear & "", ItemCode)
                Dim OldRecordDS As DataTable = Nothing
                If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                    VarAction = "MODIFY"
                    OldRecordDS = SalesDs.Tables(0)
                End If
                Dim SearchQty As Object = ItemSearchQty * BulkRetFactor + ItemSearchAltQty
                CheckNegativeBalance(TransDate, VarAction, msg, StockItemDT, SalesLocation, ItemCode, CDbl(SearchQty), OldRecordDS, "StockItem", "ItemQty")
                If msg <> "" Then
                    Exit Sub
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes a receipt's header row (SerialNo 0), with the full received amount in ItemAmount.
    ''' When AuthReceipts is not 1, the receipt is saved as authorised by the current user.
    ''' </summary>
    Public Shared Sub ReceiptInsertion(ByVal ReceiptNumber As String, ByVal CurrencyCode As String, ByVal txtExchangeRate As Double, ByVal TotalReceiptValue As Double, ByVal ReceivingMode As String, ByVal BankCashCode As String, ByVal ChequeNumber As String, ByVal TransDate As String, ByVal CustomerCode As String, ByVal TransDesc As String)
        Dim AuthorisedBy As Object = ""
        If frmParent.AuthReceipts <> 1 Then AuthorisedBy = frmParent.UID
        DBCONN.DBStockPostTransQuery("insert into Receipts(CompanyCode,AcctYear,VoucherNumber,SerialNo,CurrencyCode,ExchangeRate, ItemAmount,ReceivingMode,ReceivingCode,ChequeNumber,TransDate,CustomerCode, ItemDesc,Authorise) values('" & frmParent.CoyCode & "', " & "'" & frmParent.AcctYear & "','" & SqlText(ReceiptNumber) & "','0','" & CurrencyCode & "', " & "'" & txtExchangeRate & "','" & TotalReceiptValue & "','" & SqlText(ReceivingMode) & "', " & "'" & SqlText(BankCashCode) & "','" & SqlText(ChequeNumber) & "','" & TransDate & "','" & SqlText(CustomerCode) & "', " & "'" & TransDesc.Replace("'", "''") & "','" & AuthorisedBy & "')")
    End Sub
    ''' <summary>
    ''' Writes one item row of a receipt under the given SerialNo. AddData uses 1 for the single row
    ''' of a payment made at invoicing.
    ''' </summary>
    Public Shared Sub ReceiptItemsInsertion(ByVal ReceiptNumber As String, ByVal SN As Integer, ByVal Desc As String, ByVal GLAccount As String, ByVal TotalAmount As Double, ByVal InvoiceNumber As String, ByVal InvoiceAmount As Double, ByVal ExchangeRate As Double)
        DBCONN.DBStockPostTransQuery("insert into Receipts(CompanyCode,AcctYear,VoucherNumber,SerialNo,ItemDesc, ItemGlAccount,ItemAmount,InvoiceNo,InvoiceAmount,ExchangeRate) values('" & frmParent.CoyCode & "', " & "'" & frmParent.AcctYear & "','" & SqlText(ReceiptNumber) & "','" & SN & "', " & "'" & Desc.Replace("'", "''") & "','" & SqlText(GLAccount) & "','" & TotalAmount & "', " & "'" & SqlText(InvoiceNumber) & "','" & InvoiceAmount & "','" & ExchangeRate & "')")
    End Sub
    ''' <summary>
    ''' Makes any value fit inside a quoted SQL literal: Nothing becomes an empty string and each
    ''' single quote is doubled, so it's becomes it''s.
    ''' </summary>
    Private Shared Function SqlText(ByVal Value As Object) As String
        Return ("" & Value).Replace("'", "''")
    End Function
    ''' <summary>
    ''' Runs a select on the database of DBIndex with its values as positional ? parameters
    ''' (named @p0, @p1... for SQL Server) and returns the rows.
    ''' </summary>
    Public Shared Function SelectTable(ByVal DBIndex As Integer, ByVal Sql As String, ByVal ParamArray Values() As Object) As DataTable
        ' Each call opens its own connection through OpenConnection and closes it in Finally, so
        ' the connection is released even when the query throws.
        Dim Conn As System.Data.Common.DbConnection = OpenConnection(DBIndex)
        Try
            Dim Cmd As System.Data.Common.DbCommand = MakeCommand(Conn, Sql, Values)
            Dim dt As New DataTable
            Using Reader As System.Data.Common.DbDataReader = Cmd.ExecuteReader()
                dt.Load(Reader)
            End Using
            Return dt
        Finally
            Conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Runs an insert, update or delete on the database of DBIndex with positional parameters.
    ''' </summary>
    Public Shared Sub ExecuteSql(ByVal DBIndex As Integer, ByVal Sql As String, ByVal ParamArray Values() As Object)
        ' Follows the same open-run-close pattern as SelectTable, for statements that return no
        ' rows.
        Dim Conn As System.Data.Common.DbConnection = OpenConnection(DBIndex)
        Try
            MakeCommand(Conn, Sql, Values).ExecuteNonQuery()
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reuses the shared frmParent.Conn that DBCONN.Cx builds for the database in DBIndex, and
    ''' leaves frmParent.DBIndex changed. Opening a connection that is already open throws, so these
    ''' calls must not overlap another use of frmParent.Conn.
    ''' </summary>
    Private Shared Function OpenConnection(ByVal DBIndex As Integer) As System.Data.Common.DbConnection
        frmParent.DBIndex = DBIndex
        DBCONN.Cx()
        Dim Conn As System.Data.Common.DbConnection = frmParent.Conn
        Conn.Open()
        Return Conn
    End Function

    Private Shared Function MakeCommand(ByVal Conn As System.Data.Common.DbConnection, ByVal Sql As String, ByVal Values() As Object) As System.Data.Common.DbCommand
        Dim Cmd As System.Data.Common.DbCommand = Conn.CreateCommand()
        If TypeOf Conn Is System.Data.SqlClient.SqlConnection Then
            Dim Parts() As String = Sql.Split("?"c)
            Sql = Parts(0)
            For n As Integer = 1 To Parts.Length - 1
                Sql = Sql & "@p" & (n - 1) & Parts(n)
            Next
        End If
        Cmd.CommandText = Sql
        For n As Integer = 0 To Values.Length - 1
            Dim Param As System.Data.Common.DbParameter = Cmd.CreateParameter()
            Param.ParameterName = "@p" & n
            Param.Value = If(Values(n), DBNull.Value)
            Cmd.Parameters.Add(Param)
        Next
        Return Cmd
    End Function

    ''' <summary>
    ''' Reads what the sales windows print with: company phone and logo (CoyDetails) and the
    ''' invoice formats, footers, header and footer images and branch lines (InvoiceSettings).
    ''' </summary>
    Public Shared Sub LoadPrintSettings(ByRef PhoneNo As Object, ByRef Image As Byte(), ByRef InvHeaderImage As Byte(), ByRef InvFooterImage As Byte(), ByRef InvoiceFormat As Object, ByRef InvoiceFooter As Object, ByRef ProformaInvoiceFormat As Object, ByRef ProformaInvoiceFooter As Object, ByRef TopAddr As Object, ByRef Branch1 As Object, ByRef Branch2 As Object, ByRef Branch3 As Object)
        ' Every text output starts empty, so a company without a CoyDetails or InvoiceSettings row
        ' gets blanks. The three images are left as passed in unless a value is found.
        PhoneNo = "" : InvoiceFormat = "" : InvoiceFooter = "" : ProformaInvoiceFormat = "" : ProformaInvoiceFooter = ""
        TopAddr = "" : Branch1 = "" : Branch2 = "" : Branch3 = ""
        Dim Coy As DataTable = SelectTable(1, "select * from CoyDetails where CompanyCode=?", frmParent.CoyCode & "")
        If Coy.Rows.Count > 0 Then
            PhoneNo = Coy.Rows(0)("CoyPhone") & ""
            ' The logo is taken only when the column holds bytes, so a null logo leaves Image
            ' unchanged.
            If TypeOf Coy.Rows(0)("CoyLogo") Is Byte() Then Image = Coy.Rows(0)("CoyLogo")
        End If
        Dim Inv As DataTable = SelectTable(1, "select * from InvoiceSettings where CompanyCode=?", frmParent.CoyCode & "")
        If Inv.Rows.Count > 0 Then
            Dim r As DataRow = Inv.Rows(0)
            InvoiceFormat = r("InvoiceFormat") & "" : InvoiceFooter = r("InvoiceFooter") & ""
            ProformaInvoiceFormat = r("ProformaInvoiceFormat") & "" : ProformaInvoiceFooter = r("ProformaInvoiceFooter") & ""
            TopAddr = r("TopAddr") & "" : Branch1 = r("Branch1") & "" : Branch2 = r("Branch2") & "" : Branch3 = r("Branch3") & ""
            ' Header and footer images are stored as Base64 text and decoded to bytes here. Empty
            ' text leaves the byte array unchanged.
            If r("HeaderImage") & "" <> "" Then InvHeaderImage = Convert.FromBase64String(r("HeaderImage") & "")
            If r("FooterImage") & "" <> "" Then InvFooterImage = Convert.FromBase64String(r("FooterImage") & "")
        End If
    End Sub

    ''' <summary>
    ''' Reads this machine's display pole settings (DisplayPoleSettings in the system database that
    ''' frmDisplayPoleSet writes). Without a row the pole stays off.
    ''' </summary>
    Public Shared Sub LoadDisplayPole(ByRef EnableDisplayPole As Object, ByRef PortName As Object, ByRef BaudRate As Object, ByRef PortParity As Object, ByRef DataBit As Object, ByRef StopBit As Object, ByRef showError As Object, ByRef EnableCharacterRestriction As Object, ByRef NoOfCharacter As Object, ByRef EnableNumericOnly As Object, ByRef AmountPrefix As Object, ByRef NoofLines As Object)
        ' EnableDisplayPole is "No" until a row says otherwise. If the table is empty, the other
        ' outputs keep their incoming values.
        EnableDisplayPole = "No"
        Dim SystemConn As New OleDbConnection(frmParent.SystemQueryString)
        SystemConn.Open()
        Try
            Dim Reader As OleDbDataReader = New OleDbCommand("select * from DisplayPoleSettings", SystemConn).ExecuteReader()
            ' Only the first row is read. Each value is turned into text with & "", so a null
            ' field becomes empty.
            If Reader.Read() Then
                EnableDisplayPole = Reader("EnablePole") & "" : PortName = Reader("PortName") & "" : BaudRate = Reader("BaudRate") & ""
                PortParity = Reader("Parity") & "" : DataBit = Reader("DataBits") & "" : StopBit = Reader("StopBits") & ""
                showError = Reader("ShowError") & "" : EnableCharacterRestriction = Reader("CharRestriction") & ""
                NoOfCharacter = Reader("NoOfChars") & "" : EnableNumericOnly = Reader("NumericOnly") & ""
                AmountPrefix = Reader("AmountPrefix") & "" : NoofLines = Reader("NoOfLines") & ""
            End If
            Reader.Close()
        Finally
            SystemConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' A control of a sales window by name. The designer's controls are Friend, which late binding
    ''' does not reach, so they are read through reflection.
    ''' </summary>
    Private Shared Function Member(ByVal F As Object, ByVal Name As String) As Object
        ' Instance properties of any access level are searched, so both Public and Friend designer
        ' controls are found.
        Dim Flags As System.Reflection.BindingFlags = System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic
        Return F.GetType().GetProperty(Name, Flags).GetValue(F, Nothing)
    End Function

    ''' <summary>
    ''' Next voucher number of the window's transaction type into txtSalesNumber (frmSalesContainer, frmPOSQuickEntry).
    ''' </summary>
    Public Shared Sub NewNumber(ByVal F As Object)
        ' F is late bound: SalesInvTransSource, Prefix and VoucherNo are read and written by name
        ' on the form.
        Dim txtSalesNumber As TextBox = Member(F, "txtSalesNumber"), SalesInvTransSource As Object = F.SalesInvTransSource, Prefix As Object = F.Prefix
        ' Each type passes its own counter and prefix names. txtSalesNumber.Text and Prefix are
        ' handed to NextNumber and then copied onto the form's VoucherNo and Prefix.
        If SalesInvTransSource = "Sales" Then AutoVoucherNo.NextNumber("POSLastSalesNumber", "POSSalesPrefix", txtSalesNumber.Text, Prefix)
        If SalesInvTransSource = "Invoice" Then AutoVoucherNo.NextNumber("POSLastInvoiceNumber", "POSInvoicePrefix", txtSalesNumber.Text, Prefix)
        If SalesInvTransSource = "Proforma Invoice" Then AutoVoucherNo.NextNumber("POSLastProformaInvoiceNumber", "POSProformaInvoicePrefix", txtSalesNumber.Text, Prefix)
        If SalesInvTransSource = "Sales Order" Then AutoVoucherNo.NextNumber("POSLastSalesOrderNumber", "POSSalesOrderPrefix", txtSalesNumber.Text, Prefix)
        F.Prefix = Prefix
        F.VoucherNo = txtSalesNumber.Text
    End Sub

    ''' <summary>
    ''' Totals the lines: line discount is rate% of the line total, e.g. 115.00 at 10% and 100.00
    ''' at 0% give 215.00 with a discount of 11.50.
    ''' </summary>
    Public Shared Sub CalculateItemTotal(ByVal F As Object)
        Dim txtTotalItems As TextBox = Member(F, "txtTotalItems"), txtDiscount As TextBox = Member(F, "txtDiscount"), txtDiscountPer As TextBox = Member(F, "txtDiscountPer")
        Dim txtNetSalesValue As TextBox = Member(F, "txtNetSalesValue"), dgvSales As DataGridView = Member(F, "dgvSales")
        ' Both totals are rebuilt from zero on every call, so rows removed from the grid drop out.
        txtTotalItems.Text = 0
        txtDiscount.Text = 0
        For i As Integer = 0 To dgvSales.Rows.Count - 1
            ' Rows are renumbered 1, 2, 3 and so on here, and AddItems stores these numbers as
            ' SerialNo.
            dgvSales.Rows(i).Cells("clmSN").Value = i + 1
            ' Each line total is reformatted with "Standard", so 1150 becomes "1,150.00" in a
            ' culture that groups thousands with commas.
            dgvSales.Rows(i).Cells("clmTotal").Value = Format(CDbl(dgvSales.Rows(i).Cells("clmTotal").Value), "Standard")
            txtTotalItems.Text = CDbl(txtTotalItems.Text) + CDbl(dgvSales.Rows(i).Cells("clmTotal").Value)
            ' Val reads an empty or non-numeric rate as 0, so such a line adds no discount.
            txtDiscount.Text = CDbl(txtDiscount.Text) + (Val(dgvSales.Rows(i).Cells("clmDiscountRate").Value & "") / 100) * CDbl(dgvSales.Rows(i).Cells("clmTotal").Value)
        Next
        txtDiscount.Text = Math.Round(CDbl(txtDiscount.Text), 2)
        txtTotalItems.Text = Format(CDbl(txtTotalItems.Text), "Standard")
        ' The overall discount percent is derived back from the amounts; for example, 11.50 on
        ' 215.00 gives 5.35. With a zero total, the percent is left as it was.
        If CDbl(txtTotalItems.Text) <> 0 Then txtDiscountPer.Text = Math.Round(CDbl(txtDiscount.Text) * 100 / CDbl(txtTotalItems.Text), 2)
        CalculateNetValue(F)
        ' Once the net value has been recomputed, the pole shows it, using the pole settings held
        ' on the form.
        AutoVoucherNo.ShowDisplayPoleText(txtNetSalesValue.Text, F.EnableDisplayPole, F.PortName, F.BaudRate, F.EnableCharacterRestriction, F.NoOfCharacter, F.PortParity, F.DataBit, F.StopBit, F.showError, F.EnableNumericOnly, F.AmountPrefix, F.NoofLines, txtNetSalesValue.Text)
    End Sub

    ''' <summary>
    ''' Net = total less discount, plus VAT and extra charge (each a rate of the discounted amount)
    ''' unless prices include VAT. Tender starts at the net value.
    ''' </summary>
    Public Shared Sub CalculateNetValue(ByVal F As Object)
        Dim txtTotalItems As TextBox = Member(F, "txtTotalItems"), txtDiscount As TextBox = Member(F, "txtDiscount"), txtLessDiscount As TextBox = Member(F, "txtLessDiscount")
        Dim txtVAT As TextBox = Member(F, "txtVAT"), txtVATPer As TextBox = Member(F, "txtVATPer"), txtExtraCharge As TextBox = Member(F, "txtExtraCharge"), txtExtraChargePer As TextBox = Member(F, "txtExtraChargePer")
        Dim txtNetSalesValue As TextBox = Member(F, "txtNetSalesValue"), txtTender As TextBox = Member(F, "txtTender"), txtChange As TextBox = Member(F, "txtChange")
        Dim txtTotalPoints As TextBox = Member(F, "txtTotalPoints"), txtTotalRewardPoints As TextBox = Member(F, "txtTotalRewardPoints"), dgvSales As DataGridView = Member(F, "dgvSales")
        ' With a zero or negative item total, every derived figure is reset to 0.
        If CDbl(txtTotalItems.Text) > 0 Then
            txtLessDiscount.Text = Format(CDbl(txtTotalItems.Text) - CDbl(txtDiscount.Text), "Standard")
            ' VAT and extra charge are both percentages of the total after discount; for example,
            ' 7.5 of 203.50 gives 15.26.
            txtVAT.Text = Format(Val(txtVATPer.Text) * CDbl(txtLessDiscount.Text) / 100, "Standard")
            txtExtraCharge.Text = Format(Val(txtExtraChargePer.Text) * CDbl(txtLessDiscount.Text) / 100, "Standard")
            ' When prices exclude VAT, net is 203.50 + 15.26 + 0 = 218.76. When prices include
            ' VAT, net stays 203.50 and the VAT figure is only shown.
            If frmParent.IncludeVATOnPrices = "No" Then
                txtNetSalesValue.Text = Format(CDbl(txtLessDiscount.Text) + CDbl(txtVAT.Text) + CDbl(txtExtraCharge.Text), "Standard")
            Else
                txtNetSalesValue.Text = Format(CDbl(txtLessDiscount.Text), "Standard")
            End If
        Else
            txtLessDiscount.Text = 0 : txtVAT.Text = 0 : txtExtraCharge.Text = 0 : txtNetSalesValue.Text = 0
        End If
        ' A proforma invoice takes no payment and earns no points, so tender, change and points
        ' are left untouched.
        If F.SalesInvTransSource = "Proforma Invoice" Then Exit Sub
        ' Tender starts at the full net value, so change starts at 0 until the cashier types a
        ' different tender.
        txtTender.Text = txtNetSalesValue.Text
        txtChange.Text = 0
        txtTotalPoints.Text = 0
        txtTotalRewardPoints.Text = 0
        For i As Integer = 0 To dgvSales.Rows.Count - 1
            dgvSales.Rows(i).Cells("clmLoyaltyPoint").Value = 0.0
            ' Under the global percentage rule, the points are that percentage of the net; for
            ' example, 1 of 218.76 gives 2.19 after formatting. The points are shared equally over
            ' the rows, so two rows hold 1.0938 each, and the reward points figure is set to the
            ' net value. Without the rule, everything stays 0.
            If frmParent.LoyaltyGlobalRule = "Yes" And frmParent.LoyaltyGlobalRuleMethod = "Percentage of Net Sales Value" Then
                txtTotalPoints.Text = CDbl(frmParent.LoyaltyGlobalRuleValue) / 100 * CDbl(txtNetSalesValue.Text)
                txtTotalRewardPoints.Text = CDbl(txtNetSalesValue.Text)
                dgvSales.Rows(i).Cells("clmLoyaltyPoint").Value = CDbl(frmParent.LoyaltyGlobalRuleValue) / 100 * CDbl(txtNetSalesValue.Text) / dgvSales.Rows.Count
            End If
        Next
        txtTotalPoints.Text = Format(CDbl(txtTotalPoints.Text), "Standard")
        txtTotalRewardPoints.Text = Format(CDbl(txtTotalRewardPoints.Text), "Standard")
    End Sub

    Public Shared Sub DiscountPerLostFocus(ByVal F As Object, ByVal ShareEqualDiscountOnItems As Action)
        Dim txtDiscountPer As TextBox = Member(F, "txtDiscountPer"), txtDiscount As TextBox = Member(F, "txtDiscount"), txtTotalItems As TextBox = Member(F, "txtTotalItems")
        ' Nothing happens when the percent matches the last accepted value in
        ' ChangedDiscountPerValue.
        If F.ChangedDiscountPerValue & "" = txtDiscountPer.Text Then Exit Sub
        ' An invalid percent shows a message and restores the last accepted value without
        ' recalculating.
        If Not IsNumeric(txtDiscountPer.Text) OrElse CDbl(txtDiscountPer.Text) < 0 OrElse CDbl(txtDiscountPer.Text) > 100 Then
            MsgBox("Discount Percentage must be a number from 0 to 100", MsgBoxStyle.Information, F.Text)
            txtDiscountPer.Text = F.ChangedDiscountPerValue
            Exit Sub
        End If
        ' The discount amount follows the percent; for example, 5 on 215.00 gives 10.75.
        ' ChangedDiscountValue is updated so that DiscountLostFocus sees no change and does not
        ' work the amount back again.
        txtDiscount.Text = Math.Round(CDbl(txtDiscountPer.Text) * CDbl(txtTotalItems.Text) / 100, 2)
        F.ChangedDiscountValue = txtDiscount.Text
        ' The caller's ShareEqualDiscountOnItems spreads the new discount over the lines before
        ' the net value is recalculated.
        ShareEqualDiscountOnItems()
        CalculateNetValue(F)
    End Sub

    Public Shared Sub DiscountLostFocus(ByVal F As Object, ByVal ShareEqualDiscountOnItems As Action)
        Dim txtDiscountPer As TextBox = Member(F, "txtDiscountPer"), txtDiscount As TextBox = Member(F, "txtDiscount"), txtTotalItems As TextBox = Member(F, "txtTotalItems")
        ' This is the same guard as in DiscountPerLostFocus, checked against the last accepted
        ' amount.
        If F.ChangedDiscountValue & "" = txtDiscount.Text Then Exit Sub
        ' The amount must lie between 0 and the item total, so the discounted total never goes
        ' below zero.
        If Not IsNumeric(txtDiscount.Text) OrElse CDbl(txtDiscount.Text) < 0 OrElse CDbl(txtDiscount.Text) > CDbl(txtTotalItems.Text) Then
            MsgBox("Discount must be a number from 0 to the Total Sales Items Value", MsgBoxStyle.Information, F.Text)
            txtDiscount.Text = F.ChangedDiscountValue
            Exit Sub
        End If
        ' The percent is worked back from the amount; for example, 21.50 on 215.00 gives 10.
        If CDbl(txtTotalItems.Text) <> 0 Then txtDiscountPer.Text = Math.Round(CDbl(txtDiscount.Text) * 100 / CDbl(txtTotalItems.Text), 2)
        ShareEqualDiscountOnItems()
        CalculateNetValue(F)
    End Sub

    Public Shared Sub VATPerLostFocus(ByVal F As Object)
        Dim txtVATPer As TextBox = Member(F, "txtVATPer")
        ' A non-numeric or negative percent falls back to the company's default VAT percent.
        If Not IsNumeric(txtVATPer.Text) OrElse CDbl(txtVATPer.Text) < 0 Then
            MsgBox("VAT Percentage must be a number not less than zero", MsgBoxStyle.Information, F.Text)
            txtVATPer.Text = Val(frmParent.POSDefaultVATPer & "")
        End If
        CalculateNetValue(F)
    End Sub

    Public Shared Sub VATLostFocus(ByVal F As Object)
        Dim txtVATPer As TextBox = Member(F, "txtVATPer"), txtVAT As TextBox = Member(F, "txtVAT"), txtLessDiscount As TextBox = Member(F, "txtLessDiscount")
        If Not IsNumeric(txtVAT.Text) OrElse CDbl(txtVAT.Text) < 0 Then
            MsgBox("VAT must be a number not less than zero", MsgBoxStyle.Information, F.Text)
            ' A non-numeric or negative VAT amount falls back to 0.
            txtVAT.Text = 0
        End If
        ' The percent is derived from the amount and the discounted total without rounding. For
        ' example, 15.26 on 203.50 gives about 7.4988, from which CalculateNetValue computes 15.26
        ' again.
        If CDbl(txtLessDiscount.Text) <> 0 Then txtVATPer.Text = CDbl(txtVAT.Text) * 100 / CDbl(txtLessDiscount.Text)
        CalculateNetValue(F)
    End Sub
    ''' <summary>
    ''' Fills the location, service man, payment mode, customer and sales order lists.
    ''' </summary>
    Public Shared Sub LoadList(ByVal F As Object)
        ' Each combo is bound to a shared dataset on frmParent after the loads below, so the lists
        ' show what those loads left there.
        Dim cmbLocation As ComboBox = Member(F, "cmbLocation"), cmbServiceMan As ComboBox = Member(F, "cmbServiceMan"), cmbPaymentMode As ComboBox = Member(F, "cmbPaymentMode"), cmbCustomer As ComboBox = Member(F, "cmbCustomer")
        ' The shared datasets are loaded first and then bound. Each list shows the description or
        ' name and returns the code.
        LoadDataSets.StockItem("Load", "Y", "", "No")
        LoadDataSets.StockLocation("Load", "Y")
        LoadDataSets.SalesServiceMan("Load", "POS", frmParent.POSStEntDefDAT)
        LoadDataSets.POSPaymentMode()
        LoadDataSets.Customers(frmParent.BaseCurrencyCode, "Load")
        cmbLocation.DataSource = frmParent.StockLocationDs.Tables(0)
        cmbLocation.DisplayMember = "Description"
        cmbLocation.ValueMember = "EntryCode"
        cmbServiceMan.DataSource = frmParent.SalesServiceManDS.Tables(0)
        cmbServiceMan.DisplayMember = "Description"
        cmbServiceMan.ValueMember = "EntryCode"
        cmbPaymentMode.DataSource = frmParent.POSPaymentModeDS.Tables(0)
        cmbPaymentMode.DisplayMember = "Description"
        cmbPaymentMode.ValueMember = "EntryCode"
        cmbCustomer.DataSource = frmParent.CustomerDs.Tables(0)
        cmbCustomer.DisplayMember = "CustName"
        cmbCustomer.ValueMember = "CustomerNo"
        LoadSalesOrder(F)
    End Sub

    ''' <summary>
    ''' Sales orders not yet used up by a sale or invoice, with a blank row for none.
    ''' </summary>
    Public Shared Sub LoadSalesOrder(ByVal F As Object)
        Dim cmbSalesOrder As ComboBox = Member(F, "cmbSalesOrder")
        ' Only header rows (SerialNo 0) of the year whose AttachTo is empty or null are listed, in
        ' voucher order.
        Dim Orders As DataTable = POSSales.SelectTable(3, "select VoucherNumber from SalesOrder where CompanyCode=? and AcctYear=? and SerialNo=0 and (AttachTo='' or AttachTo is null) order by VoucherNumber", frmParent.CoyCode & "", frmParent.AcctYear & "")
        Dim Blank As DataRow = Orders.NewRow()
        Blank("VoucherNumber") = ""
        ' The blank row at the top, selected at the end, means no order is attached. AddData links
        ' an order only when SelectedValue is not empty.
        Orders.Rows.InsertAt(Blank, 0)
        cmbSalesOrder.DataSource = Orders
        cmbSalesOrder.DisplayMember = "VoucherNumber"
        cmbSalesOrder.ValueMember = "VoucherNumber"
        cmbSalesOrder.SelectedValue = ""
    End Sub

    ''' <summary>
    ''' Quick-sale defaults (QuickPOS: walk-in customer name, location, description, payment mode),
    ''' with this machine's default location from logs/dloc.txt first.
    ''' </summary>
    Public Shared Sub QuickPOS(ByVal F As Object)
        Dim cmbCustomerType As ComboBox = Member(F, "cmbCustomerType"), txtCustomer As TextBox = Member(F, "txtCustomer"), cmbLocation As ComboBox = Member(F, "cmbLocation"), txtDescription As TextBox = Member(F, "txtDescription"), cmbPaymentMode As ComboBox = Member(F, "cmbPaymentMode")
        Dim Defaults As DataTable = POSSales.SelectTable(3, "select * from QuickPOS where CompanyCode=?", frmParent.CoyCode & "")
        ' Each QuickPOS row names a setting in its second column and holds its value in the third.
        ' Unknown names are ignored.
        For Each r As DataRow In Defaults.Rows
            Dim Value As String = r(2) & ""
            Select Case r(1) & ""
                Case "Customer"
                    ' A default customer is always a walk-in identified by name, so the type is
                    ' forced to Regular.
                    cmbCustomerType.SelectedItem = "Regular"
                    txtCustomer.Text = Value
                Case "Locations" : cmbLocation.SelectedValue = Value
                Case "Description" : txtDescription.Text = Value
                Case "PaymentMode" : cmbPaymentMode.SelectedValue = Value
            End Select
        Next
        ' The machine file is read after the company defaults, so a non-empty location in it
        ' overrides the Locations default.
        Dim LocFile As String = Application.StartupPath & "/logs/dloc.txt"
        If System.IO.File.Exists(LocFile) Then
            Dim Loc As String = System.IO.File.ReadAllText(LocFile).Trim()
            If Loc <> "" Then cmbLocation.SelectedValue = Loc
        End If
    End Sub

    ''' <summary>
    ''' The POS right of this window's transaction type for ENQ, DAT or MOD.
    ''' </summary>
    Public Shared Function PermissionFor(ByVal F As Object, ByVal Kind As String) As Integer
        ' The property name is built from the type and the kind. For example, an Invoice window
        ' asking for MOD reads frmParent.POSTrInvoiceMOD, while Sales and any unrecognised type
        ' use the POSTrSales names.
        Dim Name As String = "POSTrSales"
        If F.SalesInvTransSource = "Invoice" Then Name = "POSTrInvoice"
        If F.SalesInvTransSource = "Proforma Invoice" Then Name = "POSTrProformaInvoice"
        If F.SalesInvTransSource = "Sales Order" Then Name = "POSTrSalesOrder"
        ' Val turns an empty or non-numeric right into 0.
        Return CInt(Val(CallByName(frmParent, Name & Kind, CallType.Get) & ""))
    End Function

    ''' <summary>
    ''' ADD when the number is not on file yet, MODIFY when it is and was called up.
    ''' </summary>
    Public Shared Sub DetermineSaveOperation(ByVal F As Object)
        ' A number not on file for the company and year always becomes ADD. A number that is on
        ' file becomes MODIFY, unless the window is already in ADD, in which case ADD is kept.
        Dim txtSalesNumber As TextBox = Member(F, "txtSalesNumber")
        Dim TableName As String = "Sales"
        If F.SalesInvTransSource = "Invoice" Then TableName = "Invoices"
        If F.SalesInvTransSource = "Proforma Invoice" Then TableName = "ProformaInvoice"
        If F.SalesInvTransSource = "Sales Order" Then TableName = "SalesOrder"
        Dim Found As DataTable = POSSales.SelectTable(3, "select VoucherNumber from " & TableName & " where CompanyCode=? and AcctYear=? and VoucherNumber=?", frmParent.CoyCode & "", frmParent.AcctYear & "", txtSalesNumber.Text)
        If Found.Rows.Count = 0 Then
            F.VarAction = "ADD"
        ElseIf F.VarAction <> "ADD" Then
            F.VarAction = "MODIFY"
        End If
    End Sub
End Class
