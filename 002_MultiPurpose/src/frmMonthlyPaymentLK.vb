''' <summary>
''' Lookup form that lists the monthly pay and deduction transactions of the current company and
''' accounting year, and lets the user narrow the list by voucher number, date, amount, pay item or
''' staff member. Load fills the pay item and staff combos from one two-statement batch, stores the
''' unfiltered query in PublicStrquery and shows the full list. Each filter handler builds its own
''' query and hands it to SearchPayDeduct, which refills the grid over frmParent.Conn. PageLoad set
''' to "Y" makes the date and combo handlers return early while code is changing those controls.
''' Double-clicking a row sends its transaction number to frmMonthlyPayment and closes this form.
''' </summary>
Public Class frmMonthlyPaymentLK
    ''' <summary>
    ''' Unfiltered list query built in Load; handlers fall back to it when their filter is cleared
    ''' or blank.
    ''' </summary>
    Public PublicStrquery
    ''' <summary>
    ''' "Y" while code sets dtpDate or binds or resets the combos, so their change handlers skip
    ''' searching; "" otherwise.
    ''' </summary>
    Public PageLoad

    Private Sub frmMonthlyPaymentLK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            formProperties(Me)

            Me.DoubleBuffered = True
            dtpDate.Format = DateTimePickerFormat.Custom
            'This is the Format for using all the Date Time Pickers on the present form.
            dtpDate.CustomFormat = frmParent.Dateformat
            ' Set before the picker value and combo bindings change, because those raise change
            ' events that would otherwise run searches before PublicStrquery is built.
            PageLoad = "Y"
            ' The label text is converted implicitly to a date, so text that cannot be parsed
            ' throws and is reported by the Catch below.
            dtpDate.Value = frmParent.lblSysDate.Text
            radVoucherNumber.Checked = False
            radDate.Checked = False
            radTotalAmount.Checked = False
            radPayItem.Checked = False
            radStaff.Checked = False

            ' Two statements in one batch: the pay items come back as Tables(0) and the active
            ' staff as Tables(1), and the index-based code below relies on that order.
            Dim StrQuery = " 04select PayItemCode,PayItemDesc from PayrollItem where CompanyCode='" & frmParent.CoyCode & "' order by PayItemDesc ASC; " & _
                             "04select StaffNo,Surname +' '+ FirstName +' '+ OtherName as StaffName from Staff " & _
                             "where CompanyCode='" & frmParent.CoyCode & "' and StaffStatus='Active' order by Surname"

            Dim DBDS As DataSet = Nothing
            DBCONN.LoadDataset(StrQuery, DBDS, "", "M")
            Dim DBDR As DataRow

            ' A blank row in each table gives the combos an empty choice whose value "" the combo
            ' handlers read as "no filter" and the radio handlers select to clear a filter.
            DBDR = DBDS.Tables(0).Rows.Add()
            DBDR("PayItemCode") = ""
            DBDR("PayItemDesc") = " "

            DBDR = DBDS.Tables(1).Rows.Add()
            DBDR("StaffNo") = ""
            DBDR("StaffName") = " "

            ' The bound combos show the sorted DefaultView, where the one-space description puts
            ' the blank entry ahead of names that start with a letter.
            DBDS.Tables(0).DefaultView.Sort = "PayItemDesc"
            DBDS.Tables(1).DefaultView.Sort = "StaffName"

            cmbPayItem.DataSource = DBDS.Tables(0)
            cmbPayItem.DisplayMember = "PayItemDesc"
            cmbPayItem.ValueMember = "PayItemCode"

            CmbStaff.DataSource = DBDS.Tables(1)
            CmbStaff.DisplayMember = "StaffName"
            CmbStaff.ValueMember = "StaffNo"

            ' Binding is done, so from here on combo and date changes run searches.
            PageLoad = ""

            frmParent.DBIndex = 4
            Cx()

            ' DISTINCT applies to all four columns, so a TransNo whose rows differ in pay item,
            ' date or amount appears once per distinct combination.
            PublicStrquery = "select distinct(TransNo),TransDate,PayItemCode, TransAmount from MonthPayDeduct where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmParent.AcctYear & "' order by TransNo ASC"
            SearchPayDeduct(PublicStrquery)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the shared connection, lets DBSelect run the query, then reads the result through
    ''' frmParent.display. Each record becomes a grid row with the date as dd/MMM/yyyy and the
    ''' amount in "Standard" format, e.g. 1234.5 shows as 1,234.50 under an English culture. The
    ''' Finally block closes the connection even if the query or the reading throws, and the
    ''' exception then reaches the caller's Catch.
    ''' </summary>
    Private Sub SearchPayDeduct(ByVal Strquery)

        frmParent.Conn.Open()
        Try
            DBSelect(Strquery)

            ' Cleared only after DBSelect returns, so a failing query leaves the previous rows in
            ' place.
            dgvPayDeduct.Rows.Clear()
            While frmParent.display.Read
                dgvPayDeduct.Rows.Add(frmParent.display("TransNo"), Format(frmParent.display("TransDate"), "dd/MMM/yyyy"), frmParent.display("PayItemCode"), Format(frmParent.display("TransAmount"), "Standard"))
            End While
        Finally
            frmParent.Conn.Close()
        End Try
    End Sub

    Private Sub radVoucherNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radVoucherNumber.CheckedChanged
        If radVoucherNumber.Checked = True Then
            txtVoucherNumber.Enabled = True
        Else
            txtVoucherNumber.Enabled = False
            ' Clearing the text raises txtVoucherNumber_TextChanged, which reloads the unfiltered
            ' list.
            txtVoucherNumber.Text = ""
        End If
    End Sub

    Private Sub radDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDate.CheckedChanged
        If radDate.Checked = True Then
            dtpDate.Enabled = True
        Else
            dtpDate.Enabled = False
            Try
                ' Guards dtpDate_ValueChanged during the reset; the full list is then reloaded
                ' directly, because the picker has no empty value to trigger that.
                PageLoad = "Y"
                dtpDate.Text = ""
                PageLoad = ""
                SearchPayDeduct(PublicStrquery)
            Catch Exp As Exception
                PageLoad = ""
                MsgBox(Exp.Message)
            End Try
        End If
    End Sub

    Private Sub radTotalAmount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radTotalAmount.CheckedChanged
        If radTotalAmount.Checked = True Then
            txtTotalAmount.Enabled = True
        Else
            txtTotalAmount.Enabled = False
            ' Clearing the text raises txtTotalAmount_TextChanged, which reloads the unfiltered
            ' list.
            txtTotalAmount.Text = ""
        End If
    End Sub

    Private Sub radPayItem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radPayItem.CheckedChanged
        If radPayItem.Checked = True Then
            cmbPayItem.Enabled = True
        Else
            cmbPayItem.Enabled = False
            ' Selecting the blank row raises SelectedIndexChanged when the selection changes, and
            ' that handler reloads the unfiltered list.
            cmbPayItem.SelectedValue = ""
        End If
    End Sub

    Private Sub radStaff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radStaff.CheckedChanged
        If radStaff.Checked = True Then
            CmbStaff.Enabled = True
        Else
            CmbStaff.Enabled = False
            CmbStaff.SelectedValue = ""
        End If
    End Sub

    Private Sub txtVoucherNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVoucherNumber.TextChanged

        Try

            ' Prefix match with quotes doubled: typing 12 finds TransNo values such as 12, 120 and
            ' 1203.
            Dim StrQuery = "select distinct(TransNo),TransDate,PayItemCode, TransAmount from MonthPayDeduct where CompanyCode='" & frmParent.CoyCode & "' " & _
                            "and AcctYear='" & frmParent.AcctYear & "' and TransNo like '" & txtVoucherNumber.Text.Replace("'", "''") & "%" & "'"
            SearchPayDeduct(StrQuery)

            ' An empty box gives LIKE '%', which already matches everything; this second search
            ' replaces it with the list ordered by TransNo.
            If txtVoucherNumber.Text = "" Then
                SearchPayDeduct(PublicStrquery)
            End If

        Catch Exp As Exception
            MsgBox(Exp.Message)
        End Try

    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        Try
            If PageLoad = "Y" Then
                Exit Sub
            End If

            ' Matches one exact date. ConvertDate gets the date as yyyy/MM/dd, and its result is
            ' inserted without surrounding quotes, so it has to be a complete SQL literal.
            Dim StrQuery = "select distinct(TransNo),TransDate,PayItemCode, TransAmount from MonthPayDeduct where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmParent.AcctYear & "' and TransDate= " & ConvertDate(Format(dtpDate.Value, "yyyy/MM/dd")) & ""
            SearchPayDeduct(StrQuery)

        Catch Exp As Exception
            MsgBox(Exp.Message)
        End Try
    End Sub

    Private Sub txtTotalAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalAmount.TextChanged
        Try
            ' The amount is matched as text by prefix, so typing 12 finds amounts such as 12, 120
            ' and 1250.
            Dim StrQuery = "select distinct(TransNo),TransDate,PayItemCode, TransAmount from MonthPayDeduct where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmParent.AcctYear & "' and TransAmount like '" & txtTotalAmount.Text.Replace("'", "''") & "%" & "'"
            SearchPayDeduct(StrQuery)

            If txtTotalAmount.Text = "" Then
                SearchPayDeduct(PublicStrquery)
            End If

        Catch Exp As Exception
            MsgBox(Exp.Message)
        End Try
    End Sub

    Private Sub cmbPayItem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPayItem.SelectedIndexChanged
        Try
            If PageLoad = "Y" Then
                Exit Sub
            End If

            ' "" is the blank row added in Load and means no pay item filter.
            If cmbPayItem.SelectedValue = "" Then
                SearchPayDeduct(PublicStrquery)
                Exit Sub
            Else

                Dim StrQuery = "select distinct(TransNo),TransDate,PayItemCode, TransAmount from MonthPayDeduct where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and AcctYear='" & frmParent.AcctYear & "' and PayItemCode='" & CStr(cmbPayItem.SelectedValue).Replace("'", "''") & "'"
                SearchPayDeduct(StrQuery)

            End If

        Catch Exp As Exception
            MsgBox(Exp.Message)
        End Try
    End Sub

    Private Sub CmbStaff_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbStaff.SelectedIndexChanged
        Try
            If PageLoad = "Y" Then
                Exit Sub
            End If

            ' "" is the blank row added in Load and means no staff filter.
            If CmbStaff.SelectedValue = "" Then
                SearchPayDeduct(PublicStrquery)
                Exit Sub
            Else

                ' Filters on MonthPayDeduct.StaffNo, which the grid does not display.
                Dim StrQuery = "select distinct(TransNo),TransDate,PayItemCode, TransAmount from MonthPayDeduct where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and AcctYear='" & frmParent.AcctYear & "' and StaffNo='" & CStr(CmbStaff.SelectedValue).Replace("'", "''") & "'"
                SearchPayDeduct(StrQuery)

            End If

        Catch Exp As Exception
            MsgBox(Exp.Message)
        End Try
    End Sub

    Private Sub dgvPayDeduct_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPayDeduct.CellContentClick
    End Sub

    Private Sub dgvPayDeduct_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvPayDeduct.MouseDoubleClick
        ' CurrentRow is Nothing when the grid has no rows.
        If dgvPayDeduct.CurrentRow Is Nothing Then
            Exit Sub
        End If
        ' Column 0 holds TransNo. The value is written to the default instance of
        ' frmMonthlyPayment before this lookup closes.
        frmMonthlyPayment.txtTransNo.Text = dgvPayDeduct.CurrentRow.Cells(0).Value
        Me.Close()
    End Sub

End Class
