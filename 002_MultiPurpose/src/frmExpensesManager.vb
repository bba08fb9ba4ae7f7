''' <summary>
''' Records the shop's day-to-day expenses (ExpensesManager: one row per voucher). The sales report
''' takes them off the money collected; a voucher prints through frmPaymentPrint from ds.
''' </summary>
Public Class frmExpensesManager
    ''' <summary>
    ''' Public so the print window can read it. btnPrint replaces it with a new GLDataset on every
    ''' print.
    ''' </summary>
    Public ds As DataSet
    ''' <summary>
    ''' Holds this company's expenses for the current year. ClearControls reloads it, and it serves
    ''' both the next voucher number and Delete's check.
    ''' </summary>
    Dim Expenses As DataTable

    Private Sub frmExpensesManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            ' The combo shows each mode's Description but its value is the EntryCode, which is
            ' what Save stores in PaymentMode.
            LoadDataSets.POSPaymentMode()
            cmbPaymentMode.DataSource = frmParent.POSPaymentModeDS.Tables(0)
            cmbPaymentMode.DisplayMember = "Description"
            cmbPaymentMode.ValueMember = "EntryCode"
            ClearControls()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub ClearControls()
        ' The date is reset from the system date label's text, not the clock.
        dtpDate.Value = frmParent.lblSysDate.Text
        txtPayee.Text = "" : txtDescription.Text = "" : txtAmount.Text = 0
        ' An empty SelectedValue leaves no payment mode chosen.
        cmbPaymentMode.SelectedValue = ""
        LoadExpenses()
        ' Voucher numbers run EXP1, EXP2... within the year.
        Dim LastNo As Integer = 0
        ' Mid from position 4 skips "EXP", and Val reads the digits. For EXP1, EXP9 and EXP12 this
        ' gives 1, 9 and 12, so the next voucher is EXP13; comparing numbers avoids text order
        ' putting EXP9 last. With no rows the result is EXP1.
        For Each r As DataRow In Expenses.Rows
            Dim n As Integer = CInt(Val(Mid(r("VoucherNumber") & "", 4)))
            If n > LastNo Then LastNo = n
        Next
        txtVoucherNumber.Text = "EXP" & (LastNo + 1)
    End Sub

    Private Sub LoadExpenses()
        ' Reads database 3. The two placeholders take company code then accounting year, in that
        ' order.
        Expenses = POSSales.SelectTable(3, "select VoucherNumber,TransDate,PayeesName,ItemDesc,PaymentMode,TotalAmountPaid from ExpensesManager where CompanyCode=? and AcctYear=? order by TransDate", frmParent.CoyCode & "", frmParent.AcctYear & "")
        dgvExpenses.DataSource = Expenses
        ' SUM over no rows gives DBNull, which is shown as 0. "Standard" adds digit grouping and
        ' two decimals, so 1234.5 shows as "1,234.50".
        Dim Total As Object = Expenses.Compute("SUM(TotalAmountPaid)", "")
        lblTotal.Text = "Total: " & Format(IIf(IsDBNull(Total), 0, Total), "Standard")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' The permission is enforced only when the flag holds a value, so an empty flag lets
            ' the save through.
            If frmParent.POSTrExpensesManagerDAT & "" <> "" AndAlso Val(frmParent.POSTrExpensesManagerDAT & "") <> 1 Then MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
            If txtPayee.Text = "" Then MsgBox("Paid To cannot be blank", MsgBoxStyle.Information, Me.Text) : Exit Sub
            If txtDescription.Text = "" Then MsgBox("Description cannot be blank", MsgBoxStyle.Information, Me.Text) : Exit Sub
            ' OrElse keeps CDbl from running on text that is not numeric.
            If Not IsNumeric(txtAmount.Text) OrElse CDbl(txtAmount.Text) <= 0 Then MsgBox("Amount must be a number greater than zero", MsgBoxStyle.Information, Me.Text) : Exit Sub
            If dtpDate.Value > Now Then MsgBox("Transaction Date cannot be greater than Today", MsgBoxStyle.Information, Me.Text) : Exit Sub
            ' Saving deletes and then inserts by voucher number, so saving a voucher that was
            ' called up replaces it, while a new number simply inserts.
            POSSales.ExecuteSql(3, "delete from ExpensesManager where CompanyCode=? and AcctYear=? and VoucherNumber=?", frmParent.CoyCode & "", frmParent.AcctYear & "", txtVoucherNumber.Text)
            ' The date is stored as dd/MMM/yyyy text, and Authorise records the user ID of whoever
            ' saved it.
            POSSales.ExecuteSql(3, "insert into ExpensesManager(CompanyCode,AcctYear,VoucherNumber,TransDate,PayeesName,ItemDesc,PaymentMode,TotalAmountPaid,Authorise) values(?,?,?,?,?,?,?,?,?)",
                                frmParent.CoyCode & "", frmParent.AcctYear & "", txtVoucherNumber.Text, Format(dtpDate.Value, "dd/MMM/yyyy"), txtPayee.Text, txtDescription.Text, cmbPaymentMode.SelectedValue & "", CDbl(txtAmount.Text), frmParent.UID & "")
            MsgBox("Expense " & txtVoucherNumber.Text & " saved", MsgBoxStyle.Information, Me.Text)
            ' Reloading moves the form to the next free voucher number.
            ClearControls()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Delete requires the on-screen number to match a loaded row. Quotes are doubled
            ' because Select parses the filter as an expression.
            If Expenses.Select("VoucherNumber='" & txtVoucherNumber.Text.Replace("'", "''") & "'").Length = 0 Then MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Me.Text) : Exit Sub
            If MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Cancel Then Exit Sub
            POSSales.ExecuteSql(3, "delete from ExpensesManager where CompanyCode=? and AcctYear=? and VoucherNumber=?", frmParent.CoyCode & "", frmParent.AcctYear & "", txtVoucherNumber.Text)
            ClearControls()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub dgvExpenses_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvExpenses.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        ' The grid is bound to a DataTable, so each row's DataBoundItem is a DataRowView.
        Dim r As DataRowView = dgvExpenses.Rows(e.RowIndex).DataBoundItem
        txtVoucherNumber.Text = r("VoucherNumber") & ""
        dtpDate.Value = r("TransDate")
        txtPayee.Text = r("PayeesName") & ""
        txtDescription.Text = r("ItemDesc") & ""
        cmbPaymentMode.SelectedValue = r("PaymentMode") & ""
        txtAmount.Text = Format(Val(r("TotalAmountPaid") & ""), "Standard")
    End Sub

    ''' <summary>
    ''' Prints the voucher on screen as a payment voucher (PaymentHead and Payments of GLDataset).
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            ' A non-numeric amount skips printing without a message.
            If Not IsNumeric(txtAmount.Text) Then Exit Sub
            Dim Words As Object = ""
            ' NumberToWords.Convert fills Words with the amount spelled out.
            NumberToWords.Convert(CDbl(txtAmount.Text), Words, frmParent.BaseCurrencyCode)
            ds = New GLDataset
            Dim Head As DataRow = ds.Tables("PaymentHead").Rows.Add()
            Head("CoyName") = frmParent.CoyName
            Head("ReportTitle") = "EXPENSE VOUCHER"
            Head("VoucherNumber") = txtVoucherNumber.Text
            Head("TransDate") = Format(dtpDate.Value, "dd/MMM/yyyy")
            Head("PayeesName") = txtPayee.Text
            Head("PaymentMode") = cmbPaymentMode.Text
            Head("TotalAmountPaid") = CDbl(txtAmount.Text)
            Head("AmountInWords") = Words
            Head("PaymentsDescription") = txtDescription.Text
            Head("PreparedBy") = frmParent.UID
            Dim Line As DataRow = ds.Tables("Payments").Rows.Add()
            Line("SerialNumber") = 1
            Line("Description") = txtDescription.Text
            Line("Amount") = CDbl(txtAmount.Text)
            ' Closing any open print window first means Show opens a fresh one for this voucher.
            frmPaymentPrint.Close()
            ' ProgramSource is set before Show so it is in place when the print window loads.
            frmPaymentPrint.ProgramSource = "EXPenses Manager"
            frmPaymentPrint.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ClearControls()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
