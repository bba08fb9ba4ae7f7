Imports System.Math

Public Class frmGoodsReceivedLK
    ''' <summary>
    ''' PublicStrquery is built once on load; PageLoad is "Y" only around code-driven changes to
    ''' dtpDate.
    ''' </summary>
    Public PublicStrquery, PageLoad

    Private Sub frmGoodsReceivedLK_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)

            Me.DoubleBuffered = True
            With dtpDate
                .Format = DateTimePickerFormat.Custom
                .CustomFormat = frmParent.Dateformat

            End With
            ' Without the PageLoad guard, setting the system date would run a date-filtered search
            ' before the full list is loaded.
            PageLoad = "Y"
            dtpDate.Value = CDate(frmParent.lblSysDate.Text)
            PageLoad = ""
            radVoucherNumber.Checked = False
            radDescription.Checked = False
            radDate.Checked = False


            frmParent.DBIndex = 3
            DBCONN.Cx()
            ' Lists only rows with SerialNo 0, oldest transaction date first.
            PublicStrquery = "select VoucherNumber,TransDate,ItemDesc, StockLocations from GoodsReceived where CompanyCode='" & frmParent.CoyCode & "' " & _
                    "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 order by TransDate ASC"
            SearchGRN(PublicStrquery)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub SearchGRN(ByVal Strquery)
        ' The connection is closed in Finally, so a failing query still releases it; the exception
        ' itself reaches the caller's Catch.
        frmParent.Conn.Open()
        Try
        DBCONN.DBSelect(Strquery)
        ' The grid is cleared only after DBSelect returns, so a failing query leaves the previous
        ' rows showing.
        dgvGRN.Rows.Clear()
        Do While frmParent.display.Read = True
            With dgvGRN
                ' Only three columns are filled; StockLocations is selected but not shown. Dates
                ' display as day/abbreviated month/four-digit year.
                .Rows.Add(New Object() {frmParent.display.Item("VoucherNumber"), Format(frmParent.display.Item("TransDate"), "dd/MMM/yyyy"), frmParent.display.Item("ItemDesc")})
            End With
        Loop
        Finally
        frmParent.Conn.Close()
        End Try

    End Sub

    Private Sub radVoucherNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radVoucherNumber.CheckedChanged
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
            ' The guard keeps the picker reset from triggering a date search, and the full list is
            ' then restored.
            PageLoad = "Y"
            dtpDate.Text = ""
            PageLoad = ""
            Try
                SearchGRN(PublicStrquery)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub txtVoucherNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVoucherNumber.TextChanged
        Try
            Dim strSearchQuery
            ' Apostrophes are doubled so O'Neil becomes O''Neil inside the literal; the trailing %
            ' makes a prefix match, so typing GR1 finds GR105.
            strSearchQuery = "select VoucherNumber,TransDate,ItemDesc, StockLocations from GoodsReceived where CompanyCode='" & frmParent.CoyCode & "' " & _
                    "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and VoucherNumber like '" & Replace(txtVoucherNumber.Text, "'", "''") & "%" & "'"
            SearchGRN(strSearchQuery)
            ' An empty box gives LIKE '%', which returns unordered rows; the second call reloads
            ' the date-ordered full list.
            If txtVoucherNumber.Text = "" Then
                SearchGRN(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        Try
            Dim strQuery
            ' Same prefix matching as the voucher filter, applied to ItemDesc.
            strQuery = "select VoucherNumber,TransDate,ItemDesc, StockLocations from GoodsReceived where CompanyCode='" & frmParent.CoyCode & "' " & _
                    "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and ItemDesc like '" & Replace(txtDescription.Text, "'", "''") & "%" & "'"
            SearchGRN(strQuery)
            If txtDescription.Text = "" Then
                SearchGRN(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        Try
            If PageLoad = "Y" Then
                Exit Sub
            End If
            Dim strQuery
            ' Matches one exact TransDate; ConvertDate's result is inserted without quotes, so it
            ' must already be a usable SQL date literal.
            strQuery = "select VoucherNumber,TransDate,ItemDesc, StockLocations from GoodsReceived where CompanyCode='" & frmParent.CoyCode & "' " & _
                    "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and TransDate= " & ConvertDate(Format(dtpDate.Value, "yyyy/MM/dd")) & ""

            SearchGRN(strQuery)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgvGRN_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvGRN.CellContentClick

    End Sub

    Private Sub dgvGRN_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvGRN.MouseDoubleClick
        ' A double-click with no selected row does nothing.
        If dgvGRN.CurrentRow Is Nothing Then
            Exit Sub
        End If
        ' Cell 0 holds the voucher number, which is written into frmGoodsReceived before this
        ' lookup closes.
        frmGoodsReceived.txtVoucherNumber.Text = dgvGRN.CurrentRow.Cells(0).Value
        Me.Close()
    End Sub
End Class
