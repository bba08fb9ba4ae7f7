''' <summary>
''' Simple POS receipt: money a registered customer pays against his balance. It is written to
''' Receipts (POSSales.ReceiptInsertion) and posted through InitialisePostings.Receipts, in one
''' set of transactions as the sales windows do.
''' </summary>
Public Class frmPOSReceipt
    ''' <summary>
    ''' Prefix holds the receipt prefix shared between numbering in ClearControls and validation in
    ''' btnSave_Click.
    ''' </summary>
    Dim Prefix As Object = ""

    Private Sub frmPOSReceipt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            ' The customer and payment-mode data sets are reloaded before the combos bind to them.
            LoadDataSets.Customers(frmParent.BaseCurrencyCode, "Load")
            LoadDataSets.POSPaymentMode()
            ' The placeholder customer "New" is excluded, and customers are listed by name.
            cmbCustomer.DataSource = New DataView(frmParent.CustomerDs.Tables(0), "CustomerNo<>'New'", "CustName", DataViewRowState.CurrentRows)
            cmbCustomer.DisplayMember = "CustName"
            cmbCustomer.ValueMember = "CustomerNo"
            ' Payment modes whose code contains "/" are left out of the list.
            cmbPaymentMode.DataSource = New DataView(frmParent.POSPaymentModeDS.Tables(0), "EntryCode NOT LIKE '%/%'", "Description", DataViewRowState.CurrentRows)
            cmbPaymentMode.DisplayMember = "Description"
            cmbPaymentMode.ValueMember = "EntryCode"
            ClearControls()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub ClearControls()
        ' The date resets to the system date shown on the main window. The save separately rejects
        ' dates later than the computer clock.
        dtpDate.Value = frmParent.lblSysDate.Text
        cmbCustomer.SelectedIndex = -1
        cmbPaymentMode.SelectedValue = ""
        txtAmount.Text = 0
        txtDescription.Text = "POS RECEIPT"
        lblBalance.Text = ""
        ' The next receipt number and prefix are requested each time the form clears: on load,
        ' after a successful save and on New.
        AutoVoucherNo.NextNumber("POSLastReceiptNumber", "POSReceiptPrefix", txtReceiptNumber.Text, Prefix)
    End Sub

    ''' <summary>
    ''' Shows what the customer owes (CustomerTransactions: debits less credits).
    ''' </summary>
    Private Sub cmbCustomer_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCustomer.SelectionChangeCommitted
        Try
            ' The company and customer are passed as parameters for the ? placeholders, not joined
            ' into the SQL text.
            Dim Trans As DataTable = POSSales.SelectTable(3, "select DebitCredit,TransAmount from CustomerTransactions where CompanyCode=? and CustomerNo=?", frmParent.CoyCode & "", cmbCustomer.SelectedValue & "")
            Dim Debit As Object = Trans.Compute("SUM(TransAmount)", "DebitCredit='D'")
            Dim Credit As Object = Trans.Compute("SUM(TransAmount)", "DebitCredit='C'")
            ' Compute returns DBNull when no rows match, so a side with no transactions counts as
            ' 0. For example, debits of 500 and no credits give 500.00. Any failure blanks the
            ' label instead of showing a message.
            lblBalance.Text = "Balance owed: " & Format(IIf(IsDBNull(Debit), 0, Debit) - IIf(IsDBNull(Credit), 0, Credit), "Standard")
        Catch ex As Exception
            lblBalance.Text = ""
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' A blank permission value lets the user through; any set value other than 1 is refused.
        If frmParent.POSTrReceiptDAT & "" <> "" AndAlso Val(frmParent.POSTrReceiptDAT & "") <> 1 Then MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
        If cmbCustomer.SelectedValue & "" = "" Then MsgBox("Customer must be selected", MsgBoxStyle.Information, Me.Text) : Exit Sub
        If cmbPaymentMode.SelectedValue & "" = "" Then MsgBox("Payment mode must be selected", MsgBoxStyle.Information, Me.Text) : Exit Sub
        If Not IsNumeric(txtAmount.Text) OrElse CDbl(txtAmount.Text) <= 0 Then MsgBox("Amount must be a number greater than zero", MsgBoxStyle.Information, Me.Text) : Exit Sub
        If dtpDate.Value > Now Then MsgBox("Transaction Date cannot be greater than Today", MsgBoxStyle.Information, Me.Text) : Exit Sub
        ' The payment mode's GL account (ExtraInfo2) receives the money when sales post to the GL.
        Dim ModeAccount As String = ""
        ' Single quotes in the code are doubled so the Select filter stays valid.
        Dim Mode() As DataRow = frmParent.POSPaymentModeDS.Tables(0).Select("EntryCode='" & (cmbPaymentMode.SelectedValue & "").Replace("'", "''") & "'")
        If Mode.Length > 0 Then ModeAccount = Mode(0)("ExtraInfo2") & ""
        ' The payment mode's GL account is required only when PostSales is "Yes".
        If frmParent.PostSales = "Yes" And ModeAccount = "" Then MsgBox("Payment Mode with Code -> " & cmbPaymentMode.SelectedValue & " has no GL account, please go to Entries Definitions to correct it", MsgBoxStyle.Information, Me.Text) : Exit Sub
        Try
            ' The GL connection and transaction open only when posting is on. DBIndex is changed
            ' before each connection group, so keep each value with its group if the order
            ' changes.
            If frmParent.PostSales = "Yes" Then
                frmParent.DBIndex = 2
                DBCONN.GLPostCx()
                frmParent.GLPostConn.Open()
                frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
                DBCONN.DBGLPostTransactions()
                DBCONN.GLSelectCx()
            End If
            frmParent.DBIndex = 3
            DBCONN.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBCONN.DBStockPostTransactions()
            frmParent.DBIndex = 1
            DBCONN.ClassCx()
            frmParent.ClassConn.Open()
            frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
            DBCONN.DBClassTransactions()
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()
            Dim ErrorInd As Object = "", msg As Object = ""
            ' The number is validated inside the open transactions. If ErrorInd is "Y", the throw
            ' sends control to the catch, which rolls everything back.
            AutoVoucherNo.ValidateVoucherNumber("Receipts", "VoucherNumber", txtReceiptNumber.Text, "POSLastReceiptNumber", ErrorInd, Prefix, "Y", Me.Text, "POS Receipt", frmParent.MaxVoucherNo, 3, "No")
            If ErrorInd = "Y" Then Throw New Exception("Receipt Number " & txtReceiptNumber.Text & " cannot be used")
            Dim TransDate As String = Format(dtpDate.Value, "dd/MMM/yyyy")
            POSSales.ReceiptInsertion(txtReceiptNumber.Text, frmParent.BaseCurrencyCode, 1, CDbl(txtAmount.Text), cmbPaymentMode.SelectedValue & "", ModeAccount, "", TransDate, cmbCustomer.SelectedValue & "", txtDescription.Text)
            POSSales.ReceiptItemsInsertion(txtReceiptNumber.Text, 1, txtDescription.Text, "", CDbl(txtAmount.Text), "", 0, 1)
            ' InitialisePostings.ds is replaced with a one-row Receipts table that carries the
            ' whole amount as item 1. This matches the single item written by
            ' ReceiptItemsInsertion.
            InitialisePostings.ds = New DataSet
            Dim dt As DataTable = InitialisePostings.ds.Tables.Add("Receipts")
            dt.Columns.Add("SN") : dt.Columns.Add("ItemDesc") : dt.Columns.Add("InvoiceNumber") : dt.Columns.Add("GLAccount") : dt.Columns.Add("ItemAmount")
            dt.Rows.Add(1, txtDescription.Text, "", "", CDbl(txtAmount.Text))
            InitialisePostings.Receipts("ADD", msg, ErrorInd, "", txtReceiptNumber.Text, "Receipt", "POS", CDbl(txtAmount.Text), TransDate, txtDescription.Text, frmParent.BaseCurrencyCode, 1, cmbPaymentMode.SelectedValue & "", ModeAccount, frmParent.PostSales, cmbCustomer.SelectedValue & "", "", "", "", "")
            ' A posting failure reported through ErrorInd is turned into an exception so the same
            ' rollback path handles it.
            If ErrorInd = "Y" Then Throw New Exception(msg & "")
            AutoVoucherNo.AuditTransaction("POS Receipt", "Created New POS Receipt", "Receipt No=" & txtReceiptNumber.Text & "/Customer=" & cmbCustomer.SelectedValue & "/Amount=" & txtAmount.Text & "/Payment Mode=" & cmbPaymentMode.SelectedValue)
            ' The commits run only after the inserts, the posting and the audit entry have all
            ' succeeded.
            frmParent.StockTx.Commit()
            If frmParent.PostSales = "Yes" Then frmParent.GLTx.Commit() : frmParent.GLPostConn.Close()
            frmParent.ClassTx.Commit()
            frmParent.AudTx.Commit()
            frmParent.StockPostConn.Close()
            frmParent.ClassConn.Close()
            frmParent.AudConn.Close()
            MsgBox("Receipt with Receipt Number-> " & txtReceiptNumber.Text & " Added Successfully", MsgBoxStyle.Information, Me.Text)
            ClearControls()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' Each rollback and close sits in its own Try. A transaction or connection that was
            ' never opened, or is already finished, does not stop the rest from being cleaned up.
            For Each Tx As Object In New Object() {frmParent.GLTx, frmParent.StockTx, frmParent.ClassTx, frmParent.AudTx}
                Try
                    If Tx IsNot Nothing Then Tx.Rollback()
                Catch
                End Try
            Next
            For Each Conn As Object In New Object() {frmParent.GLPostConn, frmParent.StockPostConn, frmParent.ClassConn, frmParent.AudConn}
                Try
                    If Conn IsNot Nothing Then Conn.Close()
                Catch
                End Try
            Next
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ClearControls()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
