''' <summary>
''' A lookup window that lists stock-take vouchers for the current company and accounting year and
''' lets the user narrow the list by voucher-number prefix, description prefix or exact date. Every
''' search builds a SQL string and passes it to SearchStockTake, which refills the grid from the
''' shared parent connection. PublicStrquery keeps the unfiltered query so the full list can be
''' restored, and PageLoad stops the date handler from searching while code itself changes the
''' picker. Double-clicking a row copies its voucher number into frmStockTake and closes the window.
''' </summary>
Public Class frmStockTakeLK
    ''' <summary>
    ''' Unfiltered query built on load, re-run whenever a filter is emptied or switched off.
    ''' </summary>
    Public PublicStrquery
    ''' <summary>
    ''' Holds "Y" only while code sets dtpDate, so dtpDate_ValueChanged returns without querying.
    ''' </summary>
    Public PageLoad

    Private Sub frmStockTakeLK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'Set the form properties
            formProperties(Me)
            Me.DoubleBuffered = True

            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            ' The flag stops the date assignment from firing a date-filtered search before the
            ' base list loads.
            PageLoad = "Y"
            dtpDate.Value = CDate(frmParent.lblSysDate.Text)
            PageLoad = ""

            radVoucherNumber.Checked = False
            radDescription.Checked = False
            radDate.Checked = False

            frmParent.DBIndex = 3
            Cx()
            ' Base list is ordered oldest first. StockLocations is selected but never shown in the
            ' grid.
            PublicStrquery = "select VoucherNumber,TransDate,ItemDesc, StockLocations from StockTake" & _
                             " where CompanyCode='" & frmParent.CoyCode & "' " & _
                             "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 " & _
                             "order by TransDate ASC"
            SearchStockTake(PublicStrquery)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the grid first, so each search replaces the previous rows. The Finally closes the
    ''' connection even when the query or a read throws, while the exception still reaches the
    ''' caller's Catch.
    ''' </summary>
    Private Sub SearchStockTake(ByVal Strquery)
        Try
            frmParent.Conn.Open()
            DBCONN.DBSelect(Strquery)
            dgvGRN.Rows.Clear()

            While (frmParent.display.Read())

                ' Grid column order (voucher, date, description) is relied on by the double-click
                ' handler, which reads Cells(0).
                dgvGRN.Rows.Add(frmParent.display("VoucherNumber"), _
                                Format(frmParent.display("TransDate"), "dd/MMM/yyyy"), _
                                frmParent.display("ItemDesc"))
            End While
        Finally
            frmParent.Conn.Close()
        End Try
    End Sub

    Private Sub radVoucherNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radVoucherNumber.CheckedChanged
        ' Unchecking clears the box, which fires TextChanged and restores the full list.
        If radVoucherNumber.Checked = True Then
            txtVoucherNumber.Enabled = True
        Else
            txtVoucherNumber.Enabled = False
            txtVoucherNumber.Text = ""
        End If
    End Sub

    Private Sub radDescription_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDescription.CheckedChanged
        If radDescription.Checked = True Then
            txtDescription.Enabled = True
        Else
            txtDescription.Enabled = False
            txtDescription.Text = ""
        End If
    End Sub

    Private Sub radDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDate.CheckedChanged
        If radDate.Checked = True Then
            dtpDate.Enabled = True
        Else
            dtpDate.Enabled = False
            ' Clearing the picker under the PageLoad guard avoids a date search, then the full
            ' list is reloaded.
            PageLoad = "Y"
            dtpDate.Text = ""
            PageLoad = ""
            Call SearchStockTake(PublicStrquery)
        End If
    End Sub

    Private Sub txtVoucherNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVoucherNumber.TextChanged
        Try
            Dim StrQuery
            ' Prefix match: quotes are doubled and "%" is appended, so typing "GR" lists every
            ' voucher beginning with "GR".
            StrQuery = "select VoucherNumber,TransDate,ItemDesc, StockLocations from StockTake" & _
                             " where CompanyCode='" & frmParent.CoyCode & "' " & _
                             "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 " & _
                             "and VoucherNumber like '" & txtVoucherNumber.Text.Replace("'", "''") & "%" & "'"

            SearchStockTake(StrQuery)
            ' An empty box matches everything anyway; re-running the base query brings back its
            ' date ordering, which the filtered query lacks.
            If txtVoucherNumber.Text = "" Then
                SearchStockTake(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        Try
            Dim StrQuery
            StrQuery = "select VoucherNumber,TransDate,ItemDesc, StockLocations from StockTake" & _
                             " where CompanyCode='" & frmParent.CoyCode & "' " & _
                             "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 " & _
                             "and ItemDesc like '" & txtDescription.Text.Replace("'", "''") & "%" & "'"

            SearchStockTake(StrQuery)
            If txtDescription.Text = "" Then
                SearchStockTake(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        Try
            ' Ignores changes made by code while PageLoad is "Y".
            If PageLoad = "Y" Then Exit Sub
            Dim StrQuery
            StrQuery = "select VoucherNumber,TransDate,ItemDesc, StockLocations from StockTake" & _
                             " where CompanyCode='" & frmParent.CoyCode & "' " & _
                             "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 " & _
                             "and TransDate= " & AutoVoucherNo.ConvertDate(Format(dtpDate.Value, "yyyy/MM/dd")) & ""
            SearchStockTake(StrQuery)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub dgvGRN_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvGRN.CellContentClick

    End Sub

    Private Sub dgvGRN_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvGRN.MouseDoubleClick
        ' Double-clicking with no current row does nothing.
        If dgvGRN.CurrentRow Is Nothing Then Exit Sub
        frmStockTake.txtVoucherNumber.Text = CStr(dgvGRN.CurrentRow.Cells(0).Value)
        Me.Close()
    End Sub
End Class
