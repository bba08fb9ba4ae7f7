''' <summary>
''' Lets the user look up mobile money vouchers for the current company and accounting year and pick
''' one for another form. On load the grid is filled with every voucher in date order. A radio
''' button enables one filter box, and each change in that box runs a fresh query. All queries go
''' through SearchMobileMoney, which opens the shared parent connection, reads frmParent.display
''' into the grid and closes the connection. Double-clicking a row copies its voucher number to
''' frmMobileMoney and closes this lookup.
''' </summary>
Public Class frmMobileMoneyLK
    ''' <summary>
    ''' Holds the unfiltered query built on load; handlers fall back to it when their filter is
    ''' cleared or inactive.
    ''' </summary>
    Public PublicStrquery
    ''' <summary>
    ''' Set to "Y" while Load assigns the date picker, so dtpDate_ValueChanged exits instead of
    ''' querying before PublicStrquery exists.
    ''' </summary>
    Public PageLoad

    Private Sub frmMobileMoneyLK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            PageLoad = "Y"
            dtpDate.Value = frmParent.lblSysDate.Text
            ' Cleared straight away so later date changes made by the user do run their query.
            PageLoad = ""
            radVoucherNumber.Checked = False
            radSendName.Checked = False
            radDate.Checked = False
            radTotalAmount.Checked = False
            radPhone.Checked = False
            frmParent.DBIndex = 3
            Cx()

            ' Company and year come from the parent form, so every listing, filtered or not, is
            ' limited to the active company and accounting year.
            PublicStrquery = "select VoucherNumber,TransDate,SenderName,PhoneNo, TransAmount from MobileMoney where " _
                & "CompanyCode='" & frmParent.CoyCode & "' " _
                & "and AcctYear='" & frmParent.AcctYear & "' order by TransDate ASC"
            SearchMobileMoney(PublicStrquery)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub SearchMobileMoney(ByVal Strquery)
        ' The connection is opened here and closed in Finally, so it is released even if DBSelect
        ' or reading a row throws; callers must not leave it open beforehand.
        frmParent.Conn.Open()
        Try
            ' DBSelect is expected to leave its result reader on frmParent.display, which the loop
            ' below consumes.
            DBSelect(Strquery)
            ' Rows are cleared only after the query succeeds, so a failed query leaves the
            ' previous listing in place.
            dgvMobMoney.Rows.Clear()
            Do While frmParent.display.Read
                ' "Standard" adds thousands separators and two decimals, so 1234.5 shows as
                ' 1,234.50 (separators follow the current culture).
                dgvMobMoney.Rows.Add(frmParent.display("VoucherNumber"), Format(frmParent.display("TransDate"), "dd/MMM/yyyy"), frmParent.display("SenderName"), frmParent.display("PhoneNo"), Format(frmParent.display("TransAmount"), "Standard"))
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
            ' Clearing the text fires txtVoucherNumber_TextChanged, which reloads the full list
            ' when a filter is switched off.
            txtVoucherNumber.Text = ""

        End If
    End Sub

    Private Sub radSendName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSendName.CheckedChanged
        If radSendName.Checked = True Then
            txtSendName.Enabled = True
        Else
            txtSendName.Enabled = False
            txtSendName.Text = ""
        End If
    End Sub

    Private Sub radPhone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radPhone.CheckedChanged
        If radPhone.Checked = True Then
            txtPhone.Enabled = True
        Else
            txtPhone.Enabled = False
            txtPhone.Text = ""
        End If
    End Sub

    Private Sub radDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDate.CheckedChanged
        If radDate.Checked = True Then
            dtpDate.Enabled = True
        Else
            dtpDate.Enabled = False
            dtpDate.Text = ""
        End If
    End Sub

    Private Sub radTotalAmount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radTotalAmount.CheckedChanged
        If radTotalAmount.Checked = True Then
            txtTotalAmount.Enabled = True
        Else
            txtTotalAmount.Enabled = False
            txtTotalAmount.Text = ""

        End If
    End Sub

    Private Sub txtVoucherNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVoucherNumber.TextChanged
        Try
            ' A prefix match: typing "V1" finds V1, V10, V123. Single quotes are doubled so a name
            ' like O'Neil stays inside the SQL literal.
            Dim str = "select VoucherNumber,TransDate,SenderName,PhoneNo, TransAmount from MobileMoney where " _
                            & "CompanyCode='" & frmParent.CoyCode & "' " _
                            & "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber like '" & Replace(txtVoucherNumber.Text, "'", "''") & "%" & "'"


            Call SearchMobileMoney(str)

            ' An empty box reloads the default query, which unlike the filtered one is sorted by
            ' TransDate.
            If txtVoucherNumber.Text = "" Then

                Call SearchMobileMoney(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub txtSendName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSendName.TextChanged
        Try
            Dim str = "select VoucherNumber,TransDate,SenderName,PhoneNo, TransAmount from MobileMoney where " _
                            & "CompanyCode='" & frmParent.CoyCode & "' " _
                            & "and AcctYear='" & frmParent.AcctYear & "' and SenderName like '" & Replace(txtSendName.Text, "'", "''") & "%" & "'"


            Call SearchMobileMoney(str)

            If txtSendName.Text = "" Then

                Call SearchMobileMoney(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub txtPhone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPhone.TextChanged
        Try
            Dim str = "select VoucherNumber,TransDate,SenderName,PhoneNo, TransAmount from MobileMoney where " _
                            & "CompanyCode='" & frmParent.CoyCode & "' " _
                            & "and AcctYear='" & frmParent.AcctYear & "' and PhoneNo like '" & Replace(txtPhone.Text, "'", "''") & "%" & "'"


            Call SearchMobileMoney(str)

            If txtPhone.Text = "" Then

                Call SearchMobileMoney(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        Try
            ' Skips the query triggered by Load setting the initial date.
            If PageLoad = "Y" Then Exit Sub
            Dim str = "select VoucherNumber,TransDate,SenderName,PhoneNo, TransAmount from MobileMoney where " _
                           & "CompanyCode='" & frmParent.CoyCode & "' " _
                           & "and AcctYear='" & frmParent.AcctYear & "' and TransDate= " & ConvertDate(Format(dtpDate.Value, "yyyy/MM/dd")) & ""
            ' If the date filter is not selected, any value change just shows the full list
            ' instead of filtering by date.
            If radDate.Checked = False Then str = PublicStrquery

            Call SearchMobileMoney(str)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtTotalAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalAmount.TextChanged
        Try
            Dim str = "select VoucherNumber,TransDate,SenderName,PhoneNo, TransAmount from MobileMoney where " _
                           & "CompanyCode='" & frmParent.CoyCode & "' " _
                           & "and AcctYear='" & frmParent.AcctYear & "' and TransAmount like '" & Replace(txtTotalAmount.Text, "'", "''") & "%" & "'"

            Call SearchMobileMoney(str)
            If txtTotalAmount.Text = "" Then

                Call SearchMobileMoney(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub dgvMobMoney_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMobMoney.CellContentClick

    End Sub

    Private Sub dgvMobMoney_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvMobMoney.MouseDoubleClick
        ' Nothing is passed back when no row is current, such as when the grid is empty.
        If dgvMobMoney.CurrentRow Is Nothing Then Exit Sub
        ' Cells(0) is the VoucherNumber column, the first value added per row in
        ' SearchMobileMoney.
        frmMobileMoney.txtTransNumber.Text = dgvMobMoney.CurrentRow.Cells(0).Value
        Me.Close()
    End Sub

End Class
