''' <summary>
''' Lookup for stock issues: lists the header rows (SerialNo 0) of the year and filters them by
''' voucher number, description or date. A double-click hands the number to frmStockIssue.
''' </summary>
Public Class frmStockIssueLK
    ''' <summary>
    ''' PageLoad is "Y" only while Load sets the picker's starting date, so dtpDate_ValueChanged
    ''' ignores that change and does not run a date search before the table is read.
    ''' </summary>
    Public PageLoad
    Private IssueDT As DataTable

    Private Sub frmStockIssueLK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            PageLoad = "Y"
            dtpDate.Value = CDate(frmParent.lblSysDate.Text)
            PageLoad = ""
            radVoucherNumber.Checked = False
            radDescription.Checked = False
            radDate.Checked = False
            ' The year's issues are read once; the filters below work on this table.
            IssueDT = PostVouchers.PostQuery(3, "select VoucherNumber,TransDate,ItemDesc,IssueTo from StockIssue where CompanyCode=? and AcctYear=? and SerialNo=0 order by TransDate ASC", _
                                             frmParent.CoyCode & "", frmParent.AcctYear & "")
            ' An empty filter lists every header row just read, so the grid opens showing the
            ' whole year in date order.
            SearchStockIssue("")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the grid with the issues that match Filter (a DataTable filter; "" lists all), and
    ''' with OnDate only those dated on the picked day.
    ''' </summary>
    Private Sub SearchStockIssue(ByVal Filter As String, Optional ByVal OnDate As Boolean = False)
        dgvStockIssue.Rows.Clear()
        ' If Load failed before the query, IssueDT stays Nothing and the grid is left empty.
        If IssueDT Is Nothing Then Exit Sub
        For Each Rw As DataRow In IssueDT.Select(Filter)
            ' Only the calendar day is compared, so an issue at 14:30 on the picked day still
            ' matches, and rows with no TransDate are skipped in date mode.
            If OnDate AndAlso (IsDBNull(Rw("TransDate")) OrElse CDate(Rw("TransDate")).Date <> dtpDate.Value.Date) Then Continue For
            dgvStockIssue.Rows.Add(Rw("VoucherNumber"), Format(Rw("TransDate"), "dd/MMM/yyyy"), Rw("ItemDesc"), Rw("IssueTo"))
        Next
    End Sub

    Private Sub radVoucherNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radVoucherNumber.CheckedChanged
        txtVoucherNumber.Enabled = radVoucherNumber.Checked
        ' Clearing the box fires TextChanged, whose pattern becomes just "*", so every row with a
        ' voucher number shows again.
        If Not radVoucherNumber.Checked Then txtVoucherNumber.Text = ""
    End Sub

    Private Sub radDescription_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDescription.CheckedChanged
        txtDescription.Enabled = radDescription.Checked
        If Not radDescription.Checked Then txtDescription.Text = ""
    End Sub

    Private Sub radDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDate.CheckedChanged
        dtpDate.Enabled = radDate.Checked
        ' Unchecking the date option drops the day filter and lists all rows again.
        If Not radDate.Checked Then SearchStockIssue("")
    End Sub

    Private Sub txtVoucherNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVoucherNumber.TextChanged
        ' Quotes are doubled to close the filter literal safely, while [, % and * are bracketed so
        ' they match literally; the trailing * makes a starts-with match. Typing SI*1 gives
        ' VoucherNumber like 'SI[*]1*'.
        SearchStockIssue("VoucherNumber like '" & txtVoucherNumber.Text.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]") & "*'")
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        SearchStockIssue("ItemDesc like '" & txtDescription.Text.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]") & "*'")
    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        If PageLoad = "Y" Then Exit Sub
        If radDate.Checked Then SearchStockIssue("", True)
    End Sub

    Private Sub dgvStockIssue_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStockIssue.CellContentClick
    End Sub

    Private Sub dgvStockIssue_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvStockIssue.MouseDoubleClick
        ' A double-click on an empty grid has no current row and does nothing.
        If dgvStockIssue.CurrentRow Is Nothing Then Exit Sub
        ' The first cell holds the voucher number, the first value SearchStockIssue adds to each
        ' row.
        frmStockIssue.txtVoucherNumber.Text = CStr(dgvStockIssue.CurrentRow.Cells(0).Value)
        Me.Close()
    End Sub
End Class
