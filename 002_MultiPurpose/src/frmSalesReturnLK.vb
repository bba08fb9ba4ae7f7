''' <summary>
''' Lists this year's sales returns; a double-click puts the return number into frmSalesReturn.
''' </summary>
Public Class frmSalesReturnLK
    ''' <summary>
    ''' Returns is filled on load and bound to the grid, and txtFind filters its DefaultView. If the
    ''' load query fails it stays Nothing, and the filter handler then does nothing.
    ''' </summary>
    Dim Returns As DataTable

    Private Sub frmSalesReturnLK_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            ' Lists only rows with SerialNo=0 for the current company and accounting year, oldest
            ' first. Appending "" turns a missing value into an empty string.
            Returns = POSSales.SelectTable(3, "select VoucherNumber,SalesNumber,TransDate,TotalAmountReturned from SalesReturns where CompanyCode=? and AcctYear=? and SerialNo=0 order by TransDate", frmParent.CoyCode & "", frmParent.AcctYear & "")
            dgvReturns.DataSource = Returns
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFind.TextChanged
        If Returns Is Nothing Then Exit Sub
        ' Quotes are doubled and [, % and * are bracketed, so they match literally. For example,
        ' A%1 gives VoucherNumber LIKE '%A[%]1%'.
        Returns.DefaultView.RowFilter = "VoucherNumber LIKE '%" & txtFind.Text.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]") & "%'"
    End Sub

    Private Sub dgvReturns_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvReturns.CellDoubleClick
        ' Double-clicking the header row gives RowIndex -1.
        If e.RowIndex < 0 Then Exit Sub
        frmSalesReturn.txtReturnNumber.Text = dgvReturns.Rows(e.RowIndex).Cells("VoucherNumber").Value & ""
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
