''' <summary>
''' Customer opening balances for the current accounting year: one CustomerTransactions row per
''' customer with TransSource "Opening Balance", dated the start of the year, a debit for a
''' positive amount and a credit for a negative one. frmCustomers shows it as the opening balance.
''' </summary>
Public Class frmCustomerOpenBalances
    ''' <summary>
    ''' PageLoad is "Y" only while Load binds the currency combo, so the selection handler ignores
    ''' changes made then. Load then calls SearchCustomers once itself.
    ''' </summary>
    Dim PageLoad As String = ""

    Private Sub frmCustomerOpenBalances_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
            Dim Currencies As DataTable = PostVouchers.PostQuery(1, "select EntryCode,Description from Entries where CompanyCode=? and EntryType='Currency' order by Description", frmParent.CoyCode & "")
            PageLoad = "Y"
            cmbCurrency.DataSource = Currencies
            cmbCurrency.DisplayMember = "Description"
            cmbCurrency.ValueMember = "EntryCode"
            cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode
            PageLoad = ""
            SearchCustomers()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the customers of the selected currency with the opening balance already stored.
    ''' </summary>
    Private Sub SearchCustomers()
        dgvOpenBal.Rows.Clear()
        Dim Conn As Object = NewConnection(3)
        Conn.Open()
        ' Only customers whose own currency is the selected one are listed.
        Dim Customers As DataTable = ParamTable(Conn, "select CustomerNo,Surname,FirstName,OtherName from Customers where CompanyCode=? " & _
                                                "and CurrencyCode=? order by Surname", frmParent.CoyCode & "", cmbCurrency.SelectedValue & "")
        ' All of this year's opening-balance rows for the company are fetched in one query and
        ' then matched to each customer in memory, instead of one query per customer.
        Dim Balances As DataTable = ParamTable(Conn, "select CustomerNo,DebitCredit,TransAmount from CustomerTransactions where CompanyCode=? " & _
                                               "and AcctYear=? and TransSource=?", frmParent.CoyCode & "", frmParent.AcctYear & "", "Opening Balance")
        Conn.Close()
        For Each Row As DataRow In Customers.Rows
            Dim Amount As Double = 0
            ' Apostrophes are doubled so the Select filter stays valid; for example, a number O'B
            ' becomes 'O''B' inside the expression.
            For Each Bal As DataRow In Balances.Select("CustomerNo='" & Replace(Row("CustomerNo") & "", "'", "''") & "'")
                ' Credits subtract and anything else adds. A debit of 1000 and a credit of 250
                ' give 750, and a net credit shows as a negative number.
                If Bal("DebitCredit") & "" = "C" Then
                    Amount -= Val(Bal("TransAmount") & "")
                Else
                    Amount += Val(Bal("TransAmount") & "")
                End If
            Next
            ' Format "Standard" adds thousands separators and two decimals, so 1500 shows as
            ' 1,500.00.
            dgvOpenBal.Rows.Add(Row("CustomerNo") & "", (Row("Surname") & " " & Row("FirstName") & " " & Row("OtherName")).Trim(), Format(Amount, "Standard"))
        Next
    End Sub

    Private Sub cmbCurrency_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectionChangeCommitted
        Try
            If PageLoad = "Y" Then Exit Sub
            SearchCustomers()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub dgvOpenBal_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvOpenBal.CellValidating
        ' Only the balance column is checked, and an empty cell passes (it is treated as 0 on
        ' update).
        If e.ColumnIndex <> clmBalance.Index Then Exit Sub
        If e.FormattedValue & "" <> "" And Not IsNumeric(e.FormattedValue) Then
            MsgBox("Opening Balance must be numeric", MsgBoxStyle.Information, Me.Text)
            ' Cancelling keeps the cell in edit mode until the text is numeric or cleared.
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Replaces the listed customers' opening balances in one stock transaction, with an audit
    ''' entry; a failure rolls both back.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' The start date becomes the TransDate of every opening balance, so it is checked before
        ' any transaction is begun.
        If frmParent.StartYearDate & "" = "" Then
            MsgBox("The accounting year has no start date", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Try
            ' EndEdit commits the cell still being typed in, so the loop below reads its new
            ' value.
            dgvOpenBal.EndEdit()
            ' DBIndex is set right before each connection is built: 3 for the stock-post
            ' connection that holds CustomerTransactions, and 1 for the audit connection.
            frmParent.DBIndex = 3
            DBCONN.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBCONN.DBStockPostTransactions()
            frmParent.DBIndex = 1
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()

            Dim OpenDate As String = Format(CDate(frmParent.StartYearDate), "dd/MMM/yyyy")
            Dim Details As String = "Currency=" & cmbCurrency.SelectedValue
            ' Every listed row is rewritten. Its stored opening balance is deleted and then
            ' inserted again only when non-zero, so entering 0 or leaving the cell blank removes
            ' it.
            For i As Integer = 0 To dgvOpenBal.Rows.Count - 1
                Dim CustomerNo As String = dgvOpenBal.Rows(i).Cells("clmCode").Value & ""
                ' Commas are stripped first because Val stops at the first comma: Val("1,500.00")
                ' is 1, while Val("1500.00") is 1500. A negative entry such as -250.00 gives -250.
                Dim Amount As Double = Val(Replace(dgvOpenBal.Rows(i).Cells("clmBalance").Value & "", ",", ""))
                PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "delete from CustomerTransactions where CompanyCode=? and AcctYear=? " & _
                                      "and CustomerNo=? and TransSource=?", frmParent.CoyCode & "", frmParent.AcctYear & "", CustomerNo, "Opening Balance")
                If Amount <> 0 Then
                    ' The sign moves into DebitCredit and the amount is stored positive. For
                    ' example, -250 is stored as C 250 and 1500 as D 1500, under voucher number
                    ' "OB".
                    PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "insert into CustomerTransactions(CompanyCode,AcctYear,CustomerNo,VoucherNumber," & _
                                          "TransSource,TransDate,DebitCredit,TransAmount,ItemDesc,ScreenQty) values(?,?,?,?,?,?,?,?,?,?)", _
                                          frmParent.CoyCode & "", frmParent.AcctYear & "", CustomerNo, "OB", "Opening Balance", OpenDate, _
                                          IIf(Amount < 0, "C", "D"), Math.Abs(Amount), "Opening Balance", "")
                    ' Only customers with a non-zero amount are added to the audit details.
                    Details = Details & "/CustomerCode=" & CustomerNo & "/Amount=" & Amount
                End If
            Next
            AutoVoucherNo.AuditTransaction("Customers Opening Balances", "Updated Customers Opening Balances", Details)
            ' Stock postings commit before the audit entry.
            frmParent.StockTx.Commit()
            frmParent.AudTx.Commit()
            frmParent.StockPostConn.Close()
            frmParent.AudConn.Close()
            MsgBox("Customers Opening Balances Updated Successfully", MsgBoxStyle.Information, Me.Text)
            SearchCustomers()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' Rollback has its own Try, so an error while rolling back is shown instead of leaving
            ' the handler.
            Try
                frmParent.StockTx.Rollback()
                frmParent.AudTx.Rollback()
            Catch ex2 As Exception
                MsgBox(ex2.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
