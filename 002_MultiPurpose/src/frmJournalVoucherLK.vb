''' <summary>
''' Journal voucher lookup: lists the year's vouchers (header rows, SerialNo 0), narrowed by the
''' number or description typed; a double-click puts the number into frmJournalVoucher.
''' </summary>
Public Class frmJournalVoucherLK
    Dim Vouchers As DataTable

    ''' <summary>
    ''' The grid is filled once, after Vouchers is loaded, and every later refilter works on that
    ''' same in-memory table.
    ''' </summary>
    Private Sub frmJournalVoucherLK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            Vouchers = PostQuery(2, "select VoucherNumber,TransDate,Description from JournalVoucher " & _
                                 "where CompanyCode=? and AcctYear=? and SerialNo=0 order by TransDate", frmParent.CoyCode & "", frmParent.AcctYear & "")
            ShowVouchers()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from Vouchers on every call. A row must pass both filters. The number
    ''' filter matches from the start and the description filter matches anywhere, both ignoring
    ''' case, and an empty box filters nothing. For example, "jv1" keeps "JV10" but not "AJV1".
    ''' </summary>
    Private Sub ShowVouchers()
        dgvJV.Rows.Clear()
        ' Vouchers stays Nothing if the load query failed, and the grid is then left empty.
        If Vouchers Is Nothing Then Exit Sub
        For Each r As DataRow In Vouchers.Rows
            Dim No As String = r("VoucherNumber") & ""
            Dim Desc As String = r("Description") & ""
            If txtVoucherNumber.Text <> "" AndAlso Not No.StartsWith(txtVoucherNumber.Text, StringComparison.OrdinalIgnoreCase) Then Continue For
            If txtDescription.Text <> "" AndAlso Desc.IndexOf(txtDescription.Text, StringComparison.OrdinalIgnoreCase) < 0 Then Continue For
            Dim TransDate As String = ""
            ' A TransDate that is not a date is shown blank rather than failing the row.
            If IsDate(r("TransDate")) Then TransDate = Format(CDate(r("TransDate")), "dd/MMM/yyyy")
            dgvJV.Rows.Add(No, TransDate, Desc)
        Next
    End Sub

    ''' <summary>
    ''' Both text boxes share this handler, so editing either one reapplies both filters.
    ''' </summary>
    Private Sub txtVoucherNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVoucherNumber.TextChanged, txtDescription.TextChanged
        ShowVouchers()
    End Sub

    Private Sub dgvJV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvJV.CellDoubleClick
        ' RowIndex is -1 when the header row is double-clicked.
        If e.RowIndex < 0 Then Exit Sub
        frmJournalVoucher.txtVoucherNumber.Text = dgvJV.Rows(e.RowIndex).Cells(0).Value
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
