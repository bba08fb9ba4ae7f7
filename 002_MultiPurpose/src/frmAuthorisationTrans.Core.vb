''' <summary>
''' Load, the list of pending transactions and the Authorise* routines not held in the other
''' parts. Pending records wait in a copy of their table named with a trailing 2 (StockTransfer2,
''' Vendors2 ...); journal vouchers and supplier invoices wait in their own table with Authorise
''' empty. Authorising copies the record to its live table with Authorise set to the approving
''' user, posts it where its entry screen posts, deletes the pending copy and writes an audit entry.
''' </summary>
Partial Public Class frmAuthorisationTrans
    Inherits System.Windows.Forms.Form

    Private Sub frmAuthorisationTrans_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            LoadTransactions()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub dgvAuthorise_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvAuthorise.CurrentCellDirtyStateChanged
        ' A tick counts at once, without leaving the cell first.
        If dgvAuthorise.IsCurrentCellDirty Then dgvAuthorise.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    ''' <summary>
    ''' Refills the grid with the pending records of every transaction type whose authorisation is
    ''' switched on (frmAuthorisation, read into frmParent by frmLogin.LoadAuthorisations).
    ''' </summary>
    Private Sub LoadTransactions()
        ' Each loader appends to the grid, so clearing first keeps a reload after an authorisation
        ' run from showing rows twice. Values are added by position in this order: tick, date,
        ' key, amount, source, details.
        dgvAuthorise.Rows.Clear()
        With frmParent
            ' A type is listed only when its flag is exactly 1, and the grid groups rows by type
            ' in the order of these calls.
            If .AuthPaymentVoucher = 1 Then LoadPayments222()
            If .AuthJournalVoucher = 1 Then LoadJV222()
            If .AuthGoodsReceived = 1 Then LoadGRN222()
            If .AuthStockTake = 1 Then LoadStockTake222()
            If .AuthStockItem = 1 Then LoadRecords(3, "StockItems2", "ItemCode", "Stock Item", "")
            If .AuthGoodsDispatch = 1 Then LoadGDN()
            If .AuthInvoices = 1 Then LoadInvoice()
            If .AuthReceipts = 1 Then LoadReceipt()
            If .AuthCustomer = 1 Then LoadCustomer()
            ' A Filter is appended straight after the CompanyCode marker, so it must start with "
            ' and ".
            If .AuthGLAccount = 1 Then LoadRecords(2, "GLAccounts2", "AcctCode", "GL Account", " and AccountHead='N'")
            If .AuthBank = 1 Then LoadRecords(2, "GLBanks2", "BankCode", "Banks", "")
            If .AuthCash = 1 Then LoadRecords(2, "GLCash2", "CashCode", "Cash", "")
            If .AuthStockIssue = 1 Then LoadVouchers(3, "StockIssue2", "Stock Issue", "", "")
            If .AuthStockTransfer = 1 Then LoadVouchers(3, "StockTransfer2", "Stock Transfer", "", "")
            If .AuthVendor = 1 Then LoadRecords(3, "Vendors2", "VendorNo", "Vendor", "")
            ' Supplier invoices have no pending copy table. The header filter on an empty
            ' Authorise picks out the unapproved ones, while their item lines are read without
            ' that filter and matched per header.
            If .AuthSupplierInvoice = 1 Then LoadVouchers(3, "SupplierInvoice", "Supplier Invoice", "TotalInvoiceAmount", " and Authorise=''")
            ' The grid shows each note's own TransType (CreditNote or DebitNote).
            If .AuthCreditDebitNote = 1 Then LoadVouchers(2, "DebitCreditNote2", "", "ItemAmount", "")
            If .AuthCashLodgement = 1 Then LoadVouchers(2, "CashLodgement2", "Cash Lodgement", "TotalAmountLodged", "")
            If .AuthPurchaseOrder = 1 Then LoadVouchers(3, "PurchaseOrder2", "Purchase Order", "ItemAmount", "")
            If .AuthStaff = 1 Then LoadStaff()
            If .AuthAssetMgt = 1 Then LoadFixedAsset()
            If .AuthAssetComponent = 1 Then LoadFAComponent()
        End With
    End Sub

    ''' <summary>
    ''' Reads the rows of a query on database DBIndex into a DataTable whose columns are named as
    ''' the query returns them.
    ''' </summary>
    Private Function ReadRows(ByVal DBIndex As Integer, ByVal Sql As String, ByVal ParamArray Values() As Object) As DataTable
        ' The index is stored on frmParent before DBCONN.Cx is called, the same order BeginPosting
        ' keeps before each of its connection calls.
        frmParent.DBIndex = DBIndex
        DBCONN.Cx()
        frmParent.Conn.Open()
        Try
            ' Values bind to the ? markers in the order given. The returned table is used after
            ' the Finally closes the connection, so it carries its rows with it.
            Return PostVouchers.PostRows(frmParent.Conn, Nothing, Sql, Values)
        Finally
            frmParent.Conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' "Column=Value" for every filled column of the row except the company, year and serial.
    ''' </summary>
    Private Function RowText(ByVal r As DataRow) As String
        ' For example, a row with CompanyCode, VoucherNumber PV01, ItemAmount 250 and an empty
        ' Remark gives "VoucherNumber=PV01/ItemAmount=250".
        Dim Parts As New List(Of String)
        For Each c As DataColumn In r.Table.Columns
            If c.ColumnName = "CompanyCode" Or c.ColumnName = "AcctYear" Or c.ColumnName = "SerialNo" Then Continue For
            ' Null and empty columns are skipped, so the details text lists only filled fields.
            If IsDBNull(r(c)) OrElse r(c) & "" = "" Then Continue For
            ' Dates get one fixed day/month-name/year form, and other values use their default
            ' string form.
            If TypeOf r(c) Is Date Then
                Parts.Add(c.ColumnName & "=" & Format(r(c), "dd/MMM/yyyy"))
            Else
                Parts.Add(c.ColumnName & "=" & r(c))
            End If
        Next
        ' Values are joined as they are, so a value that itself holds "/" cannot be told apart
        ' from the separator. The text is only shown in the grid.
        Return String.Join("/", Parts)
    End Function

    Private Function DateText(ByVal r As DataRow) As String
        ' Master-record tables without a TransDate column give an empty date cell.
        If Not r.Table.Columns.Contains("TransDate") OrElse IsDBNull(r("TransDate")) Then Return ""
        Return Format(r("TransDate"), "dd/MMM/yyyy")
    End Function

    ''' <summary>
    ''' One grid row per pending record (no date or amount) keyed by KeyColumn.
    ''' </summary>
    Private Sub LoadRecords(ByVal DBIndex As Integer, ByVal Table As String, ByVal KeyColumn As String, ByVal Source As String, ByVal Filter As String)
        ' Appending "" turns a Nothing company code into an empty string before it is bound.
        Dim Rows As DataTable = ReadRows(DBIndex, "select * from " & Table & " where CompanyCode=?" & Filter, frmParent.CoyCode & "")
        For Each r As DataRow In Rows.Rows
            ' Master records get no date and an amount of 0. Their key sits in the voucher number
            ' cell, which btnAuthorise passes to the matching Authorise routine as VoucherNumber.
            dgvAuthorise.Rows.Add(False, "", r(KeyColumn) & "", 0.0, Source, RowText(r))
        Next
    End Sub

    ''' <summary>
    ''' One grid row per pending voucher of the current year: the header row (SerialNo 0) followed
    ''' by its item lines. The amount is the header's AmountColumn, or when that is empty the sum
    ''' of the lines' ItemAmount without credit lines. An empty Source takes the header's
    ''' TransType.
    ''' </summary>
    Private Sub LoadVouchers(ByVal DBIndex As Integer, ByVal Table As String, ByVal Source As String, ByVal AmountColumn As String, ByVal HeaderFilter As String)
        ' Headers come oldest first within their type, and only those of the current accounting
        ' year are read.
        Dim Heads As DataTable = ReadRows(DBIndex, "select * from " & Table & " where CompanyCode=? and AcctYear=? and SerialNo=0" & HeaderFilter & " order by TransDate", _
                                          frmParent.CoyCode & "", frmParent.AcctYear & "")
        ' When no voucher is pending, the item query is skipped.
        If Heads.Rows.Count = 0 Then Exit Sub
        ' All item lines of the year are read in one query and matched to each header in memory,
        ' instead of one query per voucher.
        Dim Items As DataTable = ReadRows(DBIndex, "select * from " & Table & " where CompanyCode=? and AcctYear=? and SerialNo<>0 order by SerialNo", _
                                          frmParent.CoyCode & "", frmParent.AcctYear & "")
        For Each h As DataRow In Heads.Rows
            Dim Text As String = RowText(h)
            Dim Total As Double = 0
            For Each it As DataRow In Items.Rows
                ' Lines and headers are matched on the text form of VoucherNumber.
                If it("VoucherNumber") & "" <> h("VoucherNumber") & "" Then Continue For
                Text = Text & "/---Items Created--- " & RowText(it)
                ' Only numeric ItemAmount values count, and a line is left out when a DebitCredit
                ' column exists and holds "C". For example, lines D 100, C 100 and D 50 give 150.
                If Items.Columns.Contains("ItemAmount") AndAlso IsNumeric(it("ItemAmount") & "") Then
                    If Not (Items.Columns.Contains("DebitCredit") AndAlso it("DebitCredit") & "" = "C") Then Total = Total + CDbl(it("ItemAmount"))
                End If
            Next
            ' A numeric header amount replaces the line total. For example, a CashLodgement2
            ' header with TotalAmountLodged 500 shows 500 whatever its lines add up to, and an
            ' empty header amount keeps the line sum.
            If AmountColumn <> "" AndAlso IsNumeric(h(AmountColumn) & "") Then Total = CDbl(h(AmountColumn))
            Dim RowSource As String = Source
            ' For DebitCreditNote2 this must yield exactly "CreditNote" or "DebitNote", because
            ' btnAuthorise compares against those names.
            If RowSource = "" Then RowSource = h("TransType") & ""
            dgvAuthorise.Rows.Add(False, DateText(h), h("VoucherNumber") & "", Total, RowSource, Text)
        Next
    End Sub

    ''' <summary>
    ''' Inserts the rows into Table through Conn inside Tx, naming the columns the rows carry and
    ''' putting the approving user into a filled Authorise column.
    ''' </summary>
    Private Sub CopyRows(ByVal Rows As DataTable, ByVal Table As String, ByVal Conn As Object, ByVal Tx As Object)
        ' Each pending row becomes one insert. Columns holding DBNull are left out, so the live
        ' table's own defaults apply to them.
        For Each r As DataRow In Rows.Rows
            Dim Cols As New List(Of String), Vals As New List(Of Object)
            For Each c As DataColumn In Rows.Columns
                If IsDBNull(r(c)) Then Continue For
                Cols.Add(c.ColumnName)
                ' Only DBNull is skipped above, so an Authorise holding an empty string is also
                ' replaced with the approving user.
                If c.ColumnName = "Authorise" Then Vals.Add(frmParent.UID & "") Else Vals.Add(r(c))
            Next
            ' There is one ? marker per named column, with values in the same order. Column names
            ' come from the pending table, so the live table needs columns of the same names.
            ' Every insert runs inside Tx, so the caller's rollback undoes all of them together.
            PostVouchers.PostCommand(Conn, Tx, "insert into " & Table & "(" & String.Join(",", Cols) & ") values(" & _
                                    String.Join(",", Enumerable.Repeat("?", Cols.Count)) & ")", Vals.ToArray()).ExecuteNonQuery()
        Next
    End Sub

    ''' <summary>
    ''' Opens the posting transaction for database DBIndex: GLPostConn/GLTx for the ledger (2),
    ''' StockPostConn/StockTx for the others, and the audit transaction.
    ''' </summary>
    Private Sub BeginPosting(ByVal DBIndex As Integer, ByRef Conn As Object, ByRef Tx As Object)
        ' The audit transaction is opened first, with DBIndex 1, before DBIndex is switched to the
        ' posting database.
        frmParent.DBIndex = 1
        DBCONN.AudCx()
        frmParent.AudConn.Open()
        frmParent.AudTx = frmParent.AudConn.BeginTransaction
        DBCONN.DBAudTransactions()
        frmParent.DBIndex = DBIndex
        ' Only index 2 uses the ledger connection. Index 3, and index 4 used by AuthoriseStaff,
        ' both go through StockPostConn.
        If DBIndex = 2 Then
            DBCONN.GLPostCx()
            frmParent.GLPostConn.Open()
            frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
            DBCONN.DBGLPostTransactions()
            ' The same objects stay on frmParent, which is how ReleasePosting reaches them if the
            ' caller never gets to EndPosting.
            Conn = frmParent.GLPostConn : Tx = frmParent.GLTx
        Else
            DBCONN.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBCONN.DBStockPostTransactions()
            Conn = frmParent.StockPostConn : Tx = frmParent.StockTx
        End If
    End Sub

    Private Sub EndPosting(ByVal Conn As Object, ByVal Tx As Object, ByVal Commit As Boolean)
        ' The posting transaction is finished before the audit one. If either step throws, the
        ' closes below are skipped, and the Finally in btnAuthorise_Click rolls back and closes
        ' whatever is left.
        If Commit Then
            Tx.Commit()
            frmParent.AudTx.Commit()
        Else
            Tx.Rollback()
            frmParent.AudTx.Rollback()
        End If
        Conn.Close()
        frmParent.AudConn.Close()
    End Sub

    ''' <summary>
    ''' Rolls back and closes every posting transaction still open after an authorisation run; a
    ''' committed one refuses the rollback, which is ignored.
    ''' </summary>
    Private Sub ReleasePosting()
        ' This runs after every authorise click. It includes ClassTx, which only
        ' AuthoriseCashLodgement opens. Transactions still Nothing are skipped, and a rollback
        ' refused by a finished transaction is swallowed.
        For Each Tx As Object In New Object() {frmParent.GLTx, frmParent.StockTx, frmParent.ClassTx, frmParent.AudTx}
            Try
                If Tx IsNot Nothing Then Tx.Rollback()
            Catch ex As Exception
            End Try
        Next
        ' The select connections are closed too, so a run that stopped while a reader was open, as
        ' in AuthoriseCashLodgement, leaves nothing open.
        For Each Conn As Object In New Object() {frmParent.GLPostConn, frmParent.StockPostConn, frmParent.ClassConn, frmParent.AudConn, frmParent.GLSelectConn, frmParent.StockSelectConn}
            Try
                If Conn IsNot Nothing Then Conn.Close()
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Authorisation of a record that posts nothing: copy from PendingTable to LiveTable, delete
    ''' the pending copy, audit. KeyWhere follows "CompanyCode=? and ", with Keys in order.
    ''' </summary>
    Private Sub AuthoriseCopy(ByVal DBIndex As Integer, ByVal PendingTable As String, ByVal LiveTable As String, ByVal Source As String, _
                              ByVal KeyWhere As String, ByVal ParamArray Keys() As Object)
        ' The company comes first and then the keys, matching "CompanyCode=? and " followed by
        ' KeyWhere. For AuthoriseGDN that gives three values: company, year, voucher. The same
        ' array is reused for the delete, so it removes exactly the rows that were copied.
        Dim Values As New List(Of Object)
        Values.Add(frmParent.CoyCode & "")
        Values.AddRange(Keys)
        ' The pending rows are read on a short-lived connection of their own, before and outside
        ' the posting transaction.
        Dim Rows As DataTable = ReadRows(DBIndex, "select * from " & PendingTable & " where CompanyCode=? and " & KeyWhere, Values.ToArray())
        Dim Conn As Object = Nothing, Tx As Object = Nothing
        BeginPosting(DBIndex, Conn, Tx)
        Try
            ' If no pending row is found, nothing is copied or deleted, but the audit entry is
            ' still written and btnAuthorise still counts the row.
            CopyRows(Rows, LiveTable, Conn, Tx)
            PostVouchers.PostCommand(Conn, Tx, "delete from " & PendingTable & " where CompanyCode=? and " & KeyWhere, Values.ToArray()).ExecuteNonQuery()
            ' The detail joins the keys with "/". For example, AuthoriseBank with key B01 records
            ' "Bank=B01".
            AutoVoucherNo.AuditTransaction("Authorise Transactions", "Authorised " & Source, Source & "=" & String.Join("/", Keys))
            EndPosting(Conn, Tx, True)
        Catch ex As Exception
            ' Any error from the rollback is dropped so that the original exception reaches
            ' btnAuthorise_Click, which shows it and ends the run.
            Try
                EndPosting(Conn, Tx, False)
            Catch ex1 As Exception
            End Try
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Copies a pending stock take and posts the counted differences through
    ''' frmStockTake.PostStockTake, as frmStockTake posts an unrestricted one.
    ''' </summary>
    Private Sub AuthoriseStockTake(ByVal VoucherNumber As String, ByRef ErrorInd As String)
        Dim Rows As DataTable = ReadRows(3, "select * from StockTake2 where CompanyCode=? and AcctYear=? and VoucherNumber=? order by SerialNo", _
                                         frmParent.CoyCode & "", frmParent.AcctYear & "", VoucherNumber)
        ' These defaults are used when no header row exists.
        Dim TransDate As Date = Today, Location As String = ""
        Dim Lines As New DataTable
        ' The lines are handed to frmStockTake.PostStockTake as this two-column table.
        Lines.Columns.Add("StockItem") : Lines.Columns.Add("ItemQty")
        For Each r As DataRow In Rows.Rows
            ' Val turns a blank SerialNo into 0, so such a row is read as the header.
            If Val(r("SerialNo") & "") = 0 Then
                TransDate = CDate(r("TransDate")) : Location = r("StockLocations") & ""
            Else
                Lines.Rows.Add(r("StockItem"), r("ItemQty"))
            End If
        Next
        Dim Conn As Object = Nothing, Tx As Object = Nothing
        BeginPosting(3, Conn, Tx)
        Try
            ' The copy runs before posting and the delete after it, and all of it is committed
            ' only at the single EndPosting below.
            CopyRows(Rows, "StockTake", Conn, Tx)
            frmStockTake.PostStockTake(VoucherNumber, TransDate, Location, Lines)
            PostVouchers.PostCommand(Conn, Tx, "delete from StockTake2 where CompanyCode=? and AcctYear=? and VoucherNumber=?", _
                                    frmParent.CoyCode & "", frmParent.AcctYear & "", VoucherNumber).ExecuteNonQuery()
            AutoVoucherNo.AuditTransaction("Authorise Transactions", "Authorised Stock Take", "Voucher Number=" & VoucherNumber)
            EndPosting(Conn, Tx, True)
        Catch ex As Exception
            Try
                EndPosting(Conn, Tx, False)
            Catch ex1 As Exception
            End Try
            Throw
        End Try
    End Sub

    Private Sub AuthoriseGDN(ByVal VoucherNumber As String, ByRef ErrorInd As String)
        ' None of these wrappers sets ErrorInd. Their failures arrive as exceptions from
        ' AuthoriseCopy.
        AuthoriseCopy(3, "GoodsDispatch2", "GoodsDispatch", "Goods Dispatch", "AcctYear=? and VoucherNumber=?", frmParent.AcctYear & "", VoucherNumber)
    End Sub

    Private Sub AuthoriseBank(ByVal VoucherNumber As String, ByRef ErrorInd As String)
        ' Banks and cash accounts live on database 2, the same index LoadRecords reads them from.
        AuthoriseCopy(2, "GLBanks2", "GLBanks", "Bank", "BankCode=?", VoucherNumber)
    End Sub

    Private Sub AuthoriseCash(ByVal VoucherNumber As String, ByRef ErrorInd As String)
        AuthoriseCopy(2, "GLCash2", "GLCash", "Cash", "CashCode=?", VoucherNumber)
    End Sub

    Private Sub AuthoriseVendor(ByVal VoucherNumber As String, ByRef ErrorInd As String)
        AuthoriseCopy(3, "Vendors2", "Vendors", "Vendor", "VendorNo=?", VoucherNumber)
    End Sub

    Private Sub AuthoriseStaff(ByVal VoucherNumber As String, ByRef ErrorInd As String)
        ' Index 4 falls into the non-ledger branch of BeginPosting, so staff records post through
        ' StockPostConn.
        AuthoriseCopy(4, "Staff2", "Staff", "Staff", "StaffNo=?", VoucherNumber)
    End Sub

    Private Sub AuthoriseFixedAsset(ByVal VoucherNumber As String, ByRef ErrorInd As String)
        AuthoriseCopy(3, "FixedAsset2", "FixedAsset", "Fixed Asset", "AssetNumber=?", VoucherNumber)
    End Sub

    Private Sub AuthoriseFAComponent(ByVal VoucherNumber As String, ByRef ErrorInd As String)
        AuthoriseCopy(3, "FAComponent2", "FAComponent", "Asset Component", "ComponentNumber=?", VoucherNumber)
    End Sub

    ''' <summary>
    ''' Posts a pending stock transfer as frmStockTransfer posts an unrestricted one.
    ''' </summary>
    Private Sub AuthoriseStockTransfer(ByVal VoucherNumber As String, ByRef ErrorInd As String)
        Dim Rows As DataTable = ReadRows(3, "select * from StockTransfer2 where CompanyCode=? and AcctYear=? and VoucherNumber=? order by SerialNo", _
                                         frmParent.CoyCode & "", frmParent.AcctYear & "", VoucherNumber)
        Dim TransDate As Object = Format(Now, "dd/MMM/yyyy"), SendingLoc As Object = "", ReceivingLoc As Object = ""
        ' InitialisePostings.ds is set to a fresh DataSet holding only this table before the
        ' posting call, as AuthoriseCashLodgement does with its own table.
        InitialisePostings.ds = New DataSet
        Dim tbl As New DataTable("StockTransfer")
        tbl.Columns.Add("SN") : tbl.Columns.Add("StockItem") : tbl.Columns.Add("ItemQty") : tbl.Columns.Add("BulkRetFact")
        InitialisePostings.ds.Tables.Add(tbl)
        For Each r As DataRow In Rows.Rows
            If Val(r("SerialNo") & "") = 0 Then
                TransDate = Format(r("TransDate"), "dd/MMM/yyyy") : SendingLoc = r("SendingLoc") & "" : ReceivingLoc = r("ReceivingLoc") & ""
            Else
                ' Each line carries its BulkRetFact along with its item and quantity.
                tbl.Rows.Add(r("SerialNo"), r("StockItem"), r("ItemQty"), r("BulkRetFact"))
            End If
        Next
        Dim Conn As Object = Nothing, Tx As Object = Nothing
        BeginPosting(3, Conn, Tx)
        Try
            CopyRows(Rows, "StockTransfer", Conn, Tx)
            Dim Msg As Object = ""
            ' ErrorInd is passed on by reference. A "Y" from posting rolls back here, and
            ' btnAuthorise then stops the whole run.
            InitialisePostings.StockTransfer("ADD", Msg, ErrorInd, VoucherNumber, TransDate, SendingLoc, ReceivingLoc)
            If ErrorInd = "Y" Then
                MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
                EndPosting(Conn, Tx, False)
                Exit Sub
            End If
            PostVouchers.PostCommand(Conn, Tx, "delete from StockTransfer2 where CompanyCode=? and AcctYear=? and VoucherNumber=?", _
                                    frmParent.CoyCode & "", frmParent.AcctYear & "", VoucherNumber).ExecuteNonQuery()
            AutoVoucherNo.AuditTransaction("Authorise Transactions", "Authorised Stock Transfer", "TransferNo=" & VoucherNumber)
            EndPosting(Conn, Tx, True)
        Catch ex As Exception
            Try
                EndPosting(Conn, Tx, False)
            Catch ex1 As Exception
            End Try
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' A journal voucher saved while its authorisation was on has Authorise empty and was not
    ''' posted. Authorising sets Authorise and posts it as frmJournalVoucher does.
    ''' </summary>
    Private Sub AuthoriseJV(ByVal VoucherNumber As String, ByRef ErrorInd As String)
        ' Journal vouchers have no pending copy table. The unapproved voucher is read straight
        ' from JournalVoucher.
        Dim Rows As DataTable = ReadRows(2, "select * from JournalVoucher where CompanyCode=? and AcctYear=? and VoucherNumber=? order by SerialNo", _
                                         frmParent.CoyCode & "", frmParent.AcctYear & "", VoucherNumber)
        Dim TransDate As Object = Format(Now, "dd/MMM/yyyy"), Desc As Object = "", CurrencyCode As Object = "", ExchangeRate As Object = 1.0
        InitialisePostings.ds = New DataSet
        Dim tbl As New DataTable("JournalVoucher")
        tbl.Columns.Add("SN") : tbl.Columns.Add("GLAccount") : tbl.Columns.Add("ItemDebit") : tbl.Columns.Add("ItemCredit")
        InitialisePostings.ds.Tables.Add(tbl)
        For Each r As DataRow In Rows.Rows
            If Val(r("SerialNo") & "") = 0 Then
                TransDate = Format(r("TransDate"), "dd/MMM/yyyy") : Desc = r("Description") & ""
                ' Val gives 0 for a blank ExchangeRate, which replaces the default of 1.0.
                CurrencyCode = r("CurrencyCode") & "" : ExchangeRate = Val(r("ExchangeRate") & "")
            Else
                Dim Amount As Double = Val(r("ItemAmount") & "")
                ' Only "D" goes to the debit column, and any other value is treated as a credit.
                ' For example, D 200 gives (SN, account, 200, 0), and C 200 gives (SN, account, 0,
                ' 200).
                If r("DebitCredit") & "" = "D" Then
                    tbl.Rows.Add(r("SerialNo"), r("ItemGlAccount"), Amount, 0.0)
                Else
                    tbl.Rows.Add(r("SerialNo"), r("ItemGlAccount"), 0.0, Amount)
                End If
            End If
        Next
        Dim Conn As Object = Nothing, Tx As Object = Nothing
        BeginPosting(2, Conn, Tx)
        Try
            ' Only the header row (SerialNo 0) is stamped with the approving user. This happens
            ' before posting, so a failed posting rolls the stamp back with it.
            PostVouchers.PostCommand(Conn, Tx, "update JournalVoucher set Authorise=? where CompanyCode=? and AcctYear=? and VoucherNumber=? and SerialNo=0", _
                                    frmParent.UID & "", frmParent.CoyCode & "", frmParent.AcctYear & "", VoucherNumber).ExecuteNonQuery()
            Dim Msg As Object = ""
            ' Apostrophes in the description are doubled before posting, so O'Neil becomes
            ' O''Neil.
            InitialisePostings.JVs("ADD", Msg, ErrorInd, VoucherNumber, TransDate, Replace(Desc, "'", "''"), CurrencyCode, ExchangeRate)
            If ErrorInd = "Y" Then
                MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
                EndPosting(Conn, Tx, False)
                Exit Sub
            End If
            AutoVoucherNo.AuditTransaction("Authorise Transactions", "Authorised Journal Voucher", "Voucher Number=" & VoucherNumber)
            EndPosting(Conn, Tx, True)
        Catch ex As Exception
            Try
                EndPosting(Conn, Tx, False)
            Catch ex1 As Exception
            End Try
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' A supplier invoice saved while its authorisation was on has Authorise empty and was not
    ''' posted. Authorising sets Authorise and posts it as frmSupplierInvoice does.
    ''' </summary>
    Private Sub AuthoriseSupplierInvoice(ByVal VoucherNumber As String, ByRef ErrorInd As String)
        Dim Rows As DataTable = ReadRows(3, "select * from SupplierInvoice where CompanyCode=? and AcctYear=? and VoucherNumber=? order by SerialNo", _
                                         frmParent.CoyCode & "", frmParent.AcctYear & "", VoucherNumber)
        Dim VendorNo As Object = "", TransDate As Object = Format(Now, "dd/MMM/yyyy"), Desc As Object = "", CurrencyCode As Object = ""
        Dim ExchangeRate As Object = 1.0, Total As Object = 0.0, CreditAccount As Object = ""
        InitialisePostings.ds = New DataSet
        Dim tbl As New DataTable("SuppInvoice")
        tbl.Columns.Add("SN") : tbl.Columns.Add("DebitAccount") : tbl.Columns.Add("ItemDesc")
        tbl.Columns.Add("ItemQty") : tbl.Columns.Add("UnitPrice") : tbl.Columns.Add("ItemAmount")
        InitialisePostings.ds.Tables.Add(tbl)
        For Each r As DataRow In Rows.Rows
            If Val(r("SerialNo") & "") = 0 Then
                VendorNo = r("VendorNo") & "" : TransDate = Format(r("TransDate"), "dd/MMM/yyyy") : Desc = r("ItemDesc") & ""
                CurrencyCode = r("CurrencyCode") & "" : ExchangeRate = Val(r("ExchangeRate") & "")
                Total = Val(r("TotalInvoiceAmount") & "") : CreditAccount = r("CreditAccountCode") & ""
            Else
                ' Item descriptions are doubled the same way, and quantity, price and amount go
                ' through Val, so blanks become 0.
                tbl.Rows.Add(r("SerialNo"), r("DebitAccountCode"), Replace(r("ItemDesc") & "", "'", "''"), Val(r("ItemQty") & ""), Val(r("UnitPrice") & ""), Val(r("ItemAmount") & ""))
            End If
        Next
        Dim Conn As Object = Nothing, Tx As Object = Nothing
        BeginPosting(3, Conn, Tx)
        ' DBIndex is still 3 from BeginPosting when the stock select connection is made, and it is
        ' switched to 2 before each ledger connection call. These calls sit outside the Try, so a
        ' failure here leaves cleanup to ReleasePosting.
        DBCONN.StockSelectCx()
        frmParent.DBIndex = 2
        DBCONN.GLPostCx()
        frmParent.GLPostConn.Open()
        frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
        DBCONN.DBGLPostTransactions()
        DBCONN.GLSelectCx()
        Try
            ' The header's VendorNo is part of the key, so another vendor's invoice with the same
            ' VoucherNumber is not stamped.
            PostVouchers.PostCommand(Conn, Tx, "update SupplierInvoice set Authorise=? where CompanyCode=? and AcctYear=? and VendorNo=? and VoucherNumber=? and SerialNo=0", _
                                    frmParent.UID & "", frmParent.CoyCode & "", frmParent.AcctYear & "", VendorNo, VoucherNumber).ExecuteNonQuery()
            Dim Msg As Object = ""
            InitialisePostings.SupplierInvoice("ADD", Msg, ErrorInd, VendorNo, VoucherNumber, "", Total, TransDate, Replace(Desc, "'", "''"), CurrencyCode, ExchangeRate, CreditAccount)
            If ErrorInd = "Y" Then
                MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
                ' The ledger transaction is undone first, then the stock and audit ones through
                ' EndPosting.
                frmParent.GLTx.Rollback() : frmParent.GLPostConn.Close()
                EndPosting(Conn, Tx, False)
                Exit Sub
            End If
            AutoVoucherNo.AuditTransaction("Authorise Transactions", "Authorised Supplier Invoice", "Invoice Number=" & VoucherNumber & "/Vendor=" & VendorNo)
            ' The three transactions are committed one after another, ledger first, then stock,
            ' then audit.
            frmParent.GLTx.Commit() : frmParent.GLPostConn.Close()
            EndPosting(Conn, Tx, True)
        Catch ex As Exception
            Try
                frmParent.GLTx.Rollback() : frmParent.GLPostConn.Close()
                EndPosting(Conn, Tx, False)
            Catch ex1 As Exception
            End Try
            Throw
        End Try
    End Sub
End Class
