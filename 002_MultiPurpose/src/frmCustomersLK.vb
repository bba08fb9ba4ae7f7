''' <summary>
''' Lookup listing the company's customers; typing narrows the list by code or name, and a
''' double-click passes the chosen customer number back to frmCustomers.
''' </summary>
Public Class frmCustomersLK
    ''' <summary>
    ''' Filled once on load and kept for the form's life, so each search filters this in-memory copy
    ''' and runs no further query.
    ''' </summary>
    Dim CustomerDt As DataTable

    Private Sub frmCustomersLK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
            Dim Conn As Object = NewConnection(3)
            Conn.Open()
            ' Only the current company's customers are read, ordered by surname; appending ""
            ' passes a Nothing company code as an empty string.
            CustomerDt = ParamTable(Conn, "select CustomerNo,Surname,FirstName,OtherName,CurrencyCode,ContactPhone from Customers " & _
                                    "where CompanyCode=? order by Surname", frmParent.CoyCode & "")
            Conn.Close()
            SearchCustomers()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the customers whose code or full name contains the search text, ignoring case.
    ''' </summary>
    Private Sub SearchCustomers()
        ' Upper-casing the search text and the compared values makes matching ignore case; e.g.
        ' typing "ab" matches a code or name containing "AB", "Ab" or "ab".
        Dim Search As String = txtSearch.Text.Trim().ToUpper()
        ' The grid is rebuilt on every call, so no row from an earlier search remains.
        dgvCustomers.Rows.Clear()
        For Each Row As DataRow In CustomerDt.Rows
            ' Name parts are joined with spaces and trimmed at both ends, so a customer without an
            ' other name shows no trailing space.
            Dim CustName As String = (Row("Surname") & " " & Row("FirstName") & " " & Row("OtherName")).Trim()
            If Search = "" OrElse (Row("CustomerNo") & "").ToUpper().Contains(Search) OrElse CustName.ToUpper().Contains(Search) Then
                dgvCustomers.Rows.Add(Row("CustomerNo") & "", CustName, Row("CurrencyCode") & "", Row("ContactPhone") & "")
            End If
        Next
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        Try
            ' The search is skipped while CustomerDt is still Nothing, that is before Load has
            ' filled it or after its query failed.
            If CustomerDt IsNot Nothing Then SearchCustomers()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub dgvCustomers_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvCustomers.MouseDoubleClick
        If dgvCustomers.CurrentRow Is Nothing Then Exit Sub
        ' Cell 0 holds the customer number, the first value SearchCustomers adds to each row.
        frmCustomers.txtCustomerNo.Text = dgvCustomers.CurrentRow.Cells(0).Value
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
