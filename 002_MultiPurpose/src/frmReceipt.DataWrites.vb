' Writes, removes and settles the line items of a receipt, choosing table and database call by the
' form-level TransSource value ("ARP", "POS", "CustDeposit", "SCHOOL" or "CHURCH"). AddItems reads
' each committed row of dgvReceipt and inserts it under the voucher in txtReceiptNumber, while
' DeleteData removes every row stored under that voucher. UpdateFinishedPayment then marks the
' invoices the rows pay as settled or unsettled, reading the grid in ADD mode and the ArrInvoiceNo
' list in DELETE mode. All three share frmParent.CoyCode as the company key, and the stock-posting
' sources also key on frmParent.AcctYear.
Partial Public Class frmReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes a value safe to embed between single quotes by doubling each quote, so "it's" becomes
    ''' "it''s"; Nothing and DBNull both yield an empty string.
    ''' </summary>
    Private Function SqlText(ByVal Value As Object) As String
        If Value Is Nothing OrElse IsDBNull(Value) Then Return ""
        Return Value.ToString().Replace("'", "''")
    End Function

    Private Sub AddItems()

        ' Stops one short of the last row, which is taken to be the grid's uncommitted new row;
        ' with 4 rows, indices 0 to 2 are written.
        For i = 0 To dgvReceipt.Rows.Count - 2

            ' POS and ARP rows go through POSSales.ReceiptItemsInsertion with the raw cell values
            ' and the exchange-rate text, so no quoting is applied here.
            If TransSource = "ARP" Or TransSource = "POS" Then
                POSSales.ReceiptItemsInsertion(txtReceiptNumber.Text, dgvReceipt.Rows(i).Cells("clmSN").Value, _
                dgvReceipt.Rows(i).Cells("clmDesc").Value, dgvReceipt.Rows(i).Cells("clmGLAccount").Value, _
                dgvReceipt.Rows(i).Cells("clmTotal").Value, dgvReceipt.Rows(i).Cells("clmInvoiceNumber").Value, _
                dgvReceipt.Rows(i).Cells("clmInvoiceAmount").Value, txtExchangeRate.Text)
            End If

            ' Only this branch stores the accounting year with the line. CDbl throws if clmTotal
            ' holds non-numeric text, which stops the loop partway through the grid.
            If TransSource = "CustDeposit" Then

                Dim SQLStmt As Object
                SQLStmt = "insert into CustomerDeposit(CompanyCode,AcctYear,VoucherNumber,SerialNo,ItemDesc, " & _
                    "ItemGlAccount,ItemAmount) values('" & frmParent.CoyCode & "', " & "'" & frmParent.AcctYear & "','" & _
                    SqlText(txtReceiptNumber.Text) & "','" & SqlText(dgvReceipt.Rows(i).Cells("clmSN").Value) & "', " & "'" & _
                    SqlText(dgvReceipt.Rows(i).Cells("clmDesc").Value) & "', " & "'" & SqlText(dgvReceipt.Rows(i).Cells("clmGLAccount").Value) & "', " & "'" & _
                    CDbl(dgvReceipt.Rows(i).Cells("clmTotal").Value) & "')"

                DBCONN.DBStockPostTransQuery(SQLStmt)

            End If

            ' The school table has no year column but records the invoice number and amount each
            ' line pays.
            If TransSource = "SCHOOL" Then

                Dim SQLStmt As Object
                SQLStmt = "insert into StudentReceipt(CompanyCode,VoucherNumber,SerialNo,ItemDesc, " & _
                    "ItemGlAccount,ItemAmount,InvoiceNo,InvoiceAmount) values('" & frmParent.CoyCode & "', " & "'" & _
                    SqlText(txtReceiptNumber.Text) & "','" & SqlText(dgvReceipt.Rows(i).Cells("clmSN").Value) & "', " & "'" & _
                    SqlText(dgvReceipt.Rows(i).Cells("clmDesc").Value) & "', " & "'" & SqlText(dgvReceipt.Rows(i).Cells("clmGLAccount").Value) & "', " & "'" & _
                    CDbl(dgvReceipt.Rows(i).Cells("clmTotal").Value) & "', " & "'" & SqlText(dgvReceipt.Rows(i).Cells("clmInvoiceNumber").Value) & "', " & "'" & _
                    CDbl(dgvReceipt.Rows(i).Cells("clmInvoiceAmount").Value) & "')"

                DBCONN.DBTransQuery(SQLStmt)

            End If

            If TransSource = "CHURCH" Then

                Dim SQLStmt As Object
                SQLStmt = "insert into VowsFufilled(CompanyCode,VoucherNumber,SerialNo,ItemDesc, " & _
                    "ItemGlAccount,ItemAmount,InvoiceNo,InvoiceAmount) values('" & frmParent.CoyCode & "', " & "'" & _
                    SqlText(txtReceiptNumber.Text) & "','" & SqlText(dgvReceipt.Rows(i).Cells("clmSN").Value) & "', " & "'" & _
                    SqlText(dgvReceipt.Rows(i).Cells("clmDesc").Value) & "', " & "'" & SqlText(dgvReceipt.Rows(i).Cells("clmGLAccount").Value) & "', " & "'" & _
                    CDbl(dgvReceipt.Rows(i).Cells("clmTotal").Value) & "', " & "'" & SqlText(dgvReceipt.Rows(i).Cells("clmInvoiceNumber").Value) & "', " & "'" & _
                    CDbl(dgvReceipt.Rows(i).Cells("clmInvoiceAmount").Value) & "')"

                DBCONN.DBTransQuery(SQLStmt)

            End If

        Next

    End Sub

    ''' <summary>
    ''' Removes every line of the voucher in one statement; only the stock-posting sources also
    ''' filter by accounting year.
    ''' </summary>
    Private Sub DeleteData()

        If TransSource = "ARP" Or TransSource = "POS" Then

            DBCONN.DBStockPostTransQuery("delete from Receipts where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & SqlText(txtReceiptNumber.Text) & "'")

        End If

        If TransSource = "CustDeposit" Then

            DBCONN.DBStockPostTransQuery("delete from CustomerDeposit where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & SqlText(txtReceiptNumber.Text) & "'")

        End If

        If TransSource = "SCHOOL" Then

            DBCONN.DBTransQuery("delete from StudentReceipt where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and VoucherNumber='" & SqlText(txtReceiptNumber.Text) & "'")

        End If

        If TransSource = "CHURCH" Then

            DBCONN.DBTransQuery("delete from VowsFufilled where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and VoucherNumber='" & SqlText(txtReceiptNumber.Text) & "'")

        End If
    End Sub

    ''' <summary>
    ''' OperationMode must be "ADD" or "DELETE"; any other value changes nothing. Invoices and
    ''' VoucherNumber serve as the table and key for ARP, POS and CustDeposit.
    ''' </summary>
    Private Sub UpdateFinishedPayment(ByVal OperationMode)

        Dim VBalance, TblName, FldName, SQLstmt, SQLstmtt

        TblName = "Invoices"
        FldName = "VoucherNumber"

        If TransSource = "SCHOOL" Then

            TblName = "StudentInvoice"
            FldName = "InvoiceNo"

        End If

        If TransSource = "CHURCH" Then

            TblName = "ChurchIncome"
            FldName = "VoucherNumber"

        End If

        If OperationMode = "ADD" Then

            For i = 0 To dgvReceipt.Rows.Count - 2

                ' Lines without an invoice number pay no invoice and are skipped.
                If dgvReceipt.Rows(i).Cells("clmInvoiceNumber").Value <> "" Then

                    VBalance = "Y"

                    ' An invoice is marked fully paid only when this line's total equals its
                    ' outstanding balance; balance 500 with total 500 gives "Y", total 300 gives
                    ' "N".
                    If CDbl(dgvReceipt.Rows(i).Cells("clmInvoiceBalance").Value) <> CDbl(dgvReceipt.Rows(i).Cells("clmTotal").Value) Then

                        VBalance = "N"

                    End If

                    SQLstmt = "update " & TblName & " set FinishedPayment='" & VBalance & "' " & _
                                "where CompanyCode='" & frmParent.CoyCode & "' " & _
                                "and " & FldName & "='" & SqlText(dgvReceipt.Rows(i).Cells("clmInvoiceNumber").Value) & "'"

                    ' For these sources the update reaches only invoice rows with SerialNo 0, not
                    ' every row sharing the voucher number.
                    If TransSource = "ARP" Or TransSource = "CustDeposit" Or TransSource = "POS" Then

                        SQLstmt = SQLstmt & " and SerialNo=0"

                        DBCONN.DBStockPostTransQuery(SQLstmt)

                    End If

                    If TransSource = "SCHOOL" Then

                        SQLstmt = SQLstmt & " and SN=0"

                        DBCONN.DBTransQuery(SQLstmt)

                    End If

                    If TransSource = "CHURCH" Then

                        ' Church invoices are matched further by their 'Church Vows' source and
                        ' the member selected in cmbCustomer.
                        SQLstmt = SQLstmt & " and TransSource='Church Vows' and MemberNo='" & SqlText(cmbCustomer.SelectedValue) & "'"

                        DBCONN.DBTransQuery(SQLstmt)

                    End If

                End If

            Next

        End If

        If OperationMode = "DELETE" Then

            ' Iterates by the count of ArrDesc but reads ArrInvoiceNo at the same index, so
            ' ArrInvoiceNo must hold at least as many entries.
            For i = 0 To ArrDesc.Count - 1

                ' Deleting a receipt reopens each invoice it covered by setting FinishedPayment
                ' back to 'N', whatever its state was before.
                SQLstmtt = "update " & TblName & " set FinishedPayment='N' where CompanyCode='" & frmParent.CoyCode & "' " & _
                            "and " & FldName & "='" & SqlText(ArrInvoiceNo.Item(i).ToString) & "'"

                If TransSource = "ARP" Or TransSource = "CustDeposit" Or TransSource = "POS" Then

                    SQLstmtt = SQLstmtt & " and SerialNo=0"

                    DBCONN.DBStockPostTransQuery(SQLstmtt)

                End If

                If TransSource = "SCHOOL" Then

                    SQLstmtt = SQLstmtt & " and SN=0"

                    DBCONN.DBTransQuery(SQLstmtt)

                End If

                If TransSource = "CHURCH" Then

                    SQLstmtt = SQLstmtt & " and TransSource='Church Vows' and MemberNo='" & SqlText(cmbCustomer.SelectedValue) & "'"

                    DBCONN.DBTransQuery(SQLstmtt)

                End If

            Next

        End If

    End Sub

End Class
