''' <summary>
''' A lookup window for cash lodgement vouchers. It lists the company's lodgements for the current
''' accounting year in a grid and lets the user narrow the list by one criterion, chosen with a
''' radio button. Each filter handler builds a SELECT over the same four columns, with the shared
''' company, year and SerialNo=0 conditions plus its own clause, and passes it to SearchCS to refill
''' the grid. PublicStrquery holds the unfiltered query built at load and is reused whenever a
''' filter is cleared. Double-clicking a row copies its voucher number into frmCashLodgement and
''' closes the lookup.
''' </summary>
Public Class frmCashLodgementLK
    ''' <summary>
    ''' Unfiltered listing query, assigned in Load before the first search; the handlers that reset
    ''' the grid depend on it already being set.
    ''' </summary>
    Public PublicStrquery
    ''' <summary>
    ''' Set to "Y" while code changes dtpDate, so dtpDate_ValueChanged returns without searching;
    ''' any other value lets a user's date change run a search.
    ''' </summary>
    Public PageLoad

    Private Sub frmCashLodgementLK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'Load the form properties
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True

            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat

            ' The flag wraps the assignment of the system date because that assignment raises
            ' ValueChanged, which would otherwise run a date search before the base query exists;
            ' it is cleared at once so later user changes do search.
            PageLoad = "Y"
            dtpDate.Value = frmParent.lblSysDate.Text
            PageLoad = ""

            radVoucherNumber.Checked = False
            radDescription.Checked = False
            radDate.Checked = False
            radTotalAmountLodged.Checked = False
            radCashAccount.Checked = False
            radCurrency.Checked = False
            radLodgersName.Checked = False


            CmbCashAccount.DataSource = Nothing
            cmbCurrency.DataSource = Nothing

            Dim DS As DataSet
            Dim strsql As Object
            Dim Strquery As Object
            ' Two statements are sent in one batch, and their result tables come back in statement
            ' order: table 0 holds currencies and table 1 holds cash accounts, as the bindings
            ' below assume.
            strsql = " 01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
                     "and EntryType='Currency' order by Description; " & _
                     "01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
                     "and EntryType='Cash Account' order by Description"
            DS = Nothing
            Strquery = strsql
            ' DS is Nothing here and is read right after this call, so LoadDataset must fill it
            ' through its parameter or the Tables lookups below throw.
            DBCONN.LoadDataset(Strquery, DS, "", "M")

            ' Table 1 is the second statement, the cash accounts; swapping the indexes would bind
            ' each combo to the other list.
            CmbCashAccount.DataSource = DS.Tables(1)
            CmbCashAccount.DisplayMember = "Description"
            CmbCashAccount.ValueMember = "EntryCode"

            cmbCurrency.DataSource = DS.Tables(0)
            cmbCurrency.DisplayMember = "Description"
            cmbCurrency.ValueMember = "EntryCode"

            cmbCurrency.SelectedValue = ""
            CmbCashAccount.SelectedValue = ""

            frmParent.DBIndex = 2
            DBCONN.Cx()

            ' The base query keeps only SerialNo=0 rows and orders them oldest first; the filtered
            ' queries below have no ORDER BY.
            PublicStrquery = "select VoucherNumber,TransDate,LodgersName, TotalAmountLodged from CashLodgement " & _
                             "where CompanyCode='" & frmParent.CoyCode & "' " & _
                             "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 order by TransDate ASC"

            SearchCS(PublicStrquery)


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens frmParent.Conn itself, so a caller must not already hold it open. DBSelect runs before
    ''' the grid is cleared, so a failing query leaves the old rows visible. Exceptions are not
    ''' caught here; they reach the caller's handler.
    ''' </summary>
    Private Sub SearchCS(ByVal Strquery)
        frmParent.Conn.Open()
        Try
            DBCONN.DBSelect(Strquery)
            dgvCS.Rows.Clear()
            While frmParent.display.Read
                ' Dates use the "dd/MMM/yyyy" pattern (day, abbreviated month name, four-digit
                ' year). "Standard" adds thousands separators and two decimals, so 1234.5 shows as
                ' 1,234.50 under the current culture.
                dgvCS.Rows.Add(frmParent.display("VoucherNumber"), _
                Format(frmParent.display("TransDate"), "dd/MMM/yyyy"), _
                frmParent.display("LodgersName"), _
                Format(frmParent.display("TotalAmountLodged"), "Standard"))
            End While
        Finally
            ' The reader is checked for Nothing because DBSelect may have thrown before creating
            ' it; closing both here frees the shared reader and connection for the next search.
            If frmParent.display IsNot Nothing AndAlso Not frmParent.display.IsClosed Then frmParent.display.Close()
            frmParent.Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The radio handlers follow one pattern. Checking a button enables its input. Unchecking it
    ''' disables the input and clears the text, which raises that input's TextChanged handler with
    ''' empty text, and that handler reloads the full list.
    ''' </summary>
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
            ' The picker's text is cleared under the PageLoad guard so ValueChanged does not
            ' search, and the full list is then reloaded explicitly.
            PageLoad = "Y"
            dtpDate.Text = ""
            PageLoad = ""
            Try
                SearchCS(PublicStrquery)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub radTotalAmountLodged_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radTotalAmountLodged.CheckedChanged
        If radTotalAmountLodged.Checked = True Then
            txtTotalAmountLodged.Enabled = True
        Else
            txtTotalAmountLodged.Enabled = False
            txtTotalAmountLodged.Text = ""
        End If
    End Sub

    Private Sub radCashAccount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCashAccount.CheckedChanged
        If radCashAccount.Checked = True Then
            CmbCashAccount.Enabled = True
        Else
            CmbCashAccount.Enabled = False
            ' Clearing a combo's text does not raise SelectionChangeCommitted, so this line alone
            ' runs no search.
            CmbCashAccount.Text = ""
        End If
    End Sub

    Private Sub radCurrency_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCurrency.CheckedChanged
        If radCurrency.Checked = True Then
            cmbCurrency.Enabled = True
        Else
            cmbCurrency.Enabled = False
            cmbCurrency.Text = ""
        End If
    End Sub

    Private Sub radLodgersName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radLodgersName.CheckedChanged
        If radLodgersName.Checked = True Then
            txtLodgersName.Enabled = True
        Else
            txtLodgersName.Enabled = False
            txtLodgersName.Text = ""
        End If
    End Sub

    Private Sub txtVoucherNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVoucherNumber.TextChanged
        Try
            Dim Strquery As Object
            ' A prefix match: typing "12" finds vouchers starting with 12. Single quotes are
            ' doubled so that O'Neil becomes O''Neil inside the SQL literal.
            Strquery = "select VoucherNumber,TransDate,LodgersName, TotalAmountLodged from CashLodgement " & _
                       "where CompanyCode='" & frmParent.CoyCode & "' " & _
                       "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and VoucherNumber like '" & _
                       Replace(txtVoucherNumber.Text, "'", "''") & "%" & "'"
            SearchCS(Strquery)

            ' With empty text the LIKE '%' query above matches every row; this second search
            ' replaces that result with the date-ordered base list.
            If txtVoucherNumber.Text = "" Then SearchCS(PublicStrquery)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        Try
            Dim Strquery As Object
            ' Filters on ItemDesc, a column that is not shown in the grid, so matching rows may
            ' not display the text that was typed.
            Strquery = "select VoucherNumber,TransDate,LodgersName, TotalAmountLodged from CashLodgement " & _
                       "where CompanyCode='" & frmParent.CoyCode & "' " & _
                       "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and ItemDesc like '" & _
                       Replace(txtDescription.Text, "'", "''") & "%" & "'"
            SearchCS(Strquery)

            If txtDescription.Text = "" Then SearchCS(PublicStrquery)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        Try
            If PageLoad = "Y" Then Exit Sub

            Dim Strquery As Object
            ' Matches one exact date. The value is formatted as yyyy/MM/dd and passed through
            ' AutoVoucherNo.ConvertDate, and the result is joined unquoted, so ConvertDate must
            ' return a complete date literal for the database.
            Strquery = "select VoucherNumber,TransDate,LodgersName, TotalAmountLodged from CashLodgement " & _
                       "where CompanyCode='" & frmParent.CoyCode & "' " & _
                       "and AcctYear='" & frmParent.AcctYear & _
                       "' and SerialNo=0 and TransDate= " & AutoVoucherNo.ConvertDate(Format(dtpDate.Value, "yyyy/MM/dd")) & ""
            SearchCS(Strquery)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtTotalAmountLodged_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalAmountLodged.TextChanged
        Try
            Dim Strquery As Object
            ' LIKE applies a text prefix to the database's string form of the amount, so typing
            ' "15" can match both 150 and 1500.50.
            Strquery = "select VoucherNumber,TransDate,LodgersName, TotalAmountLodged from CashLodgement " & _
                       "where CompanyCode='" & frmParent.CoyCode & "' " & _
                       "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and TotalAmountLodged like '" & _
                       Replace(txtTotalAmountLodged.Text, "'", "''") & "%" & "'"
            SearchCS(Strquery)

            If txtTotalAmountLodged.Text = "" Then SearchCS(PublicStrquery)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CmbCashAccount_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCashAccount.SelectedIndexChanged

    End Sub

    Private Sub cmbCurrency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectedIndexChanged

    End Sub

    Private Sub txtLodgersName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLodgersName.TextChanged
        Try
            Dim Strquery As Object
            Strquery = "select VoucherNumber,TransDate,LodgersName, TotalAmountLodged from CashLodgement " & _
                    "where CompanyCode='" & frmParent.CoyCode & "' " & _
                    "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and LodgersName like '" & _
                    Replace(txtLodgersName.Text, "'", "''") & "%" & "'"
            SearchCS(Strquery)

            If txtLodgersName.Text = "" Then SearchCS(PublicStrquery)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgvSales_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCS.CellContentClick

    End Sub
    Private Sub dgvSales_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvCS.MouseDoubleClick
        ' The guard covers an empty grid. Cells(0) is VoucherNumber because SearchCS adds that
        ' column first.
        If dgvCS.CurrentRow Is Nothing Then Exit Sub
        frmCashLodgement.txtVoucherNumber.Text = dgvCS.CurrentRow.Cells(0).Value
        Me.Close()
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user's pick, not on the SelectedValue assignments
    ''' in Load, so binding the combos does not start a search.
    ''' </summary>
    Private Sub cmbCurrency_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectionChangeCommitted
        Try

            If cmbCurrency.SelectedValue = "" Then
                SearchCS(PublicStrquery)
                Exit Sub
            End If

            Dim Strquery As Object
            Strquery = "select VoucherNumber,TransDate,LodgersName, TotalAmountLodged from CashLodgement " & _
                "where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and CurrencyCode='" & _
                Replace(cmbCurrency.SelectedValue & "", "'", "''") & "'"
            SearchCS(Strquery)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CmbCashAccount_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCashAccount.SelectionChangeCommitted
        Try

            ' Same pattern as the currency combo, but the selected EntryCode is compared exactly
            ' with the CashAccount column.
            If CmbCashAccount.SelectedValue = "" Then
                SearchCS(PublicStrquery)
                Exit Sub
            End If

            Dim Strquery As Object
            Strquery = "select VoucherNumber,TransDate,LodgersName, TotalAmountLodged from CashLodgement " & _
                "where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and CashAccount='" & _
                Replace(CmbCashAccount.SelectedValue & "", "'", "''") & "'"
            SearchCS(Strquery)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
