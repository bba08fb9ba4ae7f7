''' <summary>
''' Lookup listing this year's sales or invoices (frmSales.TransType); typing narrows the list,
''' and a double-click passes the chosen number back to frmSales.
''' </summary>
Public Class frmSalesLK
    ''' <summary>
    ''' SalesDt holds one row per voucher with an added CustomerName column. It stays Nothing until
    ''' Load fills it, and the TextChanged handler checks for that before it filters.
    ''' </summary>
    Dim SalesDt As DataTable

    Private Sub frmSalesLK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
            ' Only rows with SerialNo 0 are read, so each voucher gives one row. The two question
            ' marks are filled in order by the values passed to ParamTable below: the company
            ' code, then the accounting year.
            Dim Sql As String = "select VoucherNumber,TransDate,CustomerType,CustomerCode,ItemDesc,TotalAmountReceived as TotalAmount from Sales " & _
                                "where CompanyCode=? and AcctYear=? and SerialNo=0 order by TransDate"
            If frmSales.TransType = "Invoice" Then
                Me.Text = "Invoices Look Up"
                ' Invoices have no customer type column, so every invoice row is labelled
                ' Registered and looks its customer up by number. Both queries alias the amount as
                ' TotalAmount, so SearchSales reads the same column name either way.
                Sql = "select VoucherNumber,TransDate,'Registered' as CustomerType,CustomerCode,ItemDesc,TotalInvoiceAmount as TotalAmount from Invoices " & _
                      "where CompanyCode=? and AcctYear=? and SerialNo=0 order by TransDate"
            End If
            ' Both tables are read over this one connection, which is closed once they are loaded.
            ' The name building below works only on the tables in memory.
            Dim Conn As Object = NewConnection(3)
            Conn.Open()
            SalesDt = ParamTable(Conn, Sql, frmParent.CoyCode & "", frmParent.AcctYear & "")
            Dim Customers As DataTable = ParamTable(Conn, "select CustomerNo,Surname,FirstName,OtherName from Customers where CompanyCode=?", frmParent.CoyCode & "")
            Conn.Close()
            ' A registered customer is shown by name, a walk-in customer by the name typed on the sale.
            SalesDt.Columns.Add("CustomerName")
            For Each Row As DataRow In SalesDt.Rows
                ' The code is the fallback name. It is kept when the type is not Registered or no
                ' customer row matches. If several rows match, the last one wins.
                Row("CustomerName") = Row("CustomerCode") & ""
                If Row("CustomerType") & "" = "Registered" Then
                    For Each Cust As DataRow In Customers.Select("CustomerNo='" & Replace(Row("CustomerCode") & "", "'", "''") & "'")
                        Row("CustomerName") = (Cust("Surname") & " " & Cust("FirstName") & " " & Cust("OtherName")).Trim()
                    Next
                End If
            Next
            SearchSales()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub SearchSales()
        ' Matching ignores case and surrounding spaces, and an empty search lists every row. For
        ' example, "inv" matches voucher INV0012, or any customer name or item description that
        ' contains it.
        Dim Search As String = txtSearch.Text.Trim().ToUpper()
        dgvSales.Rows.Clear()
        For Each Row As DataRow In SalesDt.Rows
            If Search = "" OrElse (Row("VoucherNumber") & "").ToUpper().Contains(Search) OrElse (Row("CustomerName") & "").ToUpper().Contains(Search) _
               OrElse (Row("ItemDesc") & "").ToUpper().Contains(Search) Then
                Dim TransDate As Object = Row("TransDate")
                ' A date that cannot be parsed is shown as stored. The amount goes through Val, so
                ' a blank or non-numeric total shows as 0.00.
                If IsDate(TransDate) Then TransDate = Format(CDate(TransDate), "dd/MMM/yyyy")
                dgvSales.Rows.Add(Row("VoucherNumber") & "", TransDate & "", Row("CustomerName") & "", Row("ItemDesc") & "", Format(Val(Row("TotalAmount") & ""), "Standard"))
            End If
        Next
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        Try
            If SalesDt IsNot Nothing Then SearchSales()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub dgvSales_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvSales.MouseDoubleClick
        If dgvSales.CurrentRow Is Nothing Then Exit Sub
        ' The first cell is the voucher number, and setting frmSales's number box is how the
        ' choice is passed back.
        frmSales.txtSalesNumber.Text = dgvSales.CurrentRow.Cells(0).Value
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
