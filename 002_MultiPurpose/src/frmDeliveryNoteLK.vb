''' <summary>
''' Lookup form that lists delivery notes for the current company and accounting year (only rows
''' with SerialNo=0) in a grid, lets the user narrow the list by one criterion at a time, and sends
''' the chosen voucher number back to frmDeliveryNote. Load fills the customer and sales-source
''' combos, then builds the default query and keeps it in PublicStrquery so each filter handler can
''' fall back to it when its input is cleared. Every filter builds a SELECT with the same five
''' columns and passes it to SearchDeliveryNote, which opens and closes the shared frmParent.Conn
''' around the read. PageLoad is set to "Y" while code changes a date picker, so the date handlers
''' skip querying.
''' </summary>
Public Class frmDeliveryNoteLK

    ''' <summary>
    ''' Holds the unfiltered, date-ordered query built in Load; handlers rerun it to restore the
    ''' full list. It is untyped, so it is an Object.
    ''' </summary>
    Public PublicStrquery
    ''' <summary>
    ''' "Y" makes the two date ValueChanged handlers exit at once; "" lets them query.
    ''' </summary>
    Public PageLoad
    Private Sub frmDeliveryNoteLK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            dtpSalesDate.Format = DateTimePickerFormat.Custom
            dtpSalesDate.CustomFormat = frmParent.Dateformat
            ' Assigning Value raises ValueChanged, so the flag stops the initial system-date
            ' assignment from filtering the grid to that single day.
            PageLoad = "Y"
            ' CDate throws if lblSysDate does not hold a parseable date; the Catch below shows the
            ' message, and the combos and grid then stay unfilled.
            dtpDate.Value = CDate(frmParent.lblSysDate.Text)
            dtpSalesDate.Value = CDate(frmParent.lblSysDate.Text)
            PageLoad = ""

            ' The CheckedChanged handlers fire only when a value actually changes, so these lines
            ' have an effect only if a button was already checked.
            radVoucherNumber.Checked = False
            radDescription.Checked = False
            radDate.Checked = False
            radCustomer.Checked = False
            radSalesVoucherNo.Checked = False
            radSalesDate.Checked = False
            radSalesSource.Checked = False

            ' Both combos are cleared before the reads below so their items are not added twice.
            cmbCustomer.Items.Clear()
            cmbSalesSource.Items.Clear()

            ' The shared frmParent.Conn and the frmParent.display reader filled by DBSelect serve
            ' every query in this form, so each read must finish and close before the next one
            ' opens.
            frmParent.DBIndex = 3
            Call DBCONN.Cx()
            frmParent.Conn.Open()
            DBSelect("select CustomerNo,Surname,FirstName, OtherName from Customers where CompanyCode='" & frmParent.CoyCode & "' order by Surname")
            Do While frmParent.display.Read = True
                ' Each item reads "Surname FirstName OtherName = CustomerNo";
                ' cmbCustomer_SelectedIndexChanged recovers the number from after the "=", e.g. "X
                ' Y Z = C012" gives "C012".
                cmbCustomer.Items.Add(frmParent.display("Surname") & " " & frmParent.display("FirstName") & " " & frmParent.display("OtherName") & " = " & frmParent.display("CustomerNo"))
            Loop
            ' Closing between the two reads releases the first result set before the second
            ' DBSelect runs on the same connection.
            frmParent.Conn.Close()
            frmParent.Conn.Open()
            Dim str = "SELECT distinct(TransSource) from SalesTransactions where CompanyCode='" & frmParent.CoyCode & "'"
            DBSelect(str)
            Do While frmParent.display.Read = True
                cmbSalesSource.Items.Add(frmParent.display("TransSource"))
            Loop
            frmParent.Conn.Close()

            ' Default list: only SerialNo=0 rows, oldest TransDate first.
            PublicStrquery = "select VoucherNumber,TransDate,CustomerCode,SalesVoucherNumber, SalesSource from DeliveryNote where CompanyCode='" & frmParent.CoyCode & "' " & _
                                                           "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 order by TransDate ASC"
            ' SearchDeliveryNote opens the connection itself, so it is called only after the Close
            ' above.
            Call SearchDeliveryNote(PublicStrquery)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        Finally
            ' Closes the connection whichever step failed, so later calls to SearchDeliveryNote
            ' can open it again.
            frmParent.Conn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Expects frmParent.Conn to be closed on entry, and a query that returns the five named
    ''' columns. The grid is cleared only after DBSelect returns, so a failing query leaves the
    ''' previous rows in place and the error goes to the caller's Catch.
    ''' </summary>
    Private Sub SearchDeliveryNote(ByVal Strquery)
        frmParent.Conn.Open()
        Try
            DBSelect(Strquery)
            dgvDeliveryNote.Rows.Clear()
            Do While frmParent.display.Read = True
                ' Columns go in grid order: voucher, date, customer code, sales voucher, sales
                ' source. TransDate shows as dd/MMM/yyyy, e.g. day 5 of March becomes 05/Mar/
                ' followed by the year.
                dgvDeliveryNote.Rows.Add(frmParent.display("VoucherNumber"), Format(frmParent.display("TransDate"), "dd/MMM/yyyy"), frmParent.display("CustomerCode"), frmParent.display("SalesVoucherNumber"), frmParent.display("SalesSource"))
            Loop
        Finally
            frmParent.Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the text raises TextChanged, and that handler restores the full list when the text
    ''' is empty.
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

    ''' <summary>
    ''' Unchecking disables the picker and reloads the default list directly. PageLoad keeps the
    ''' reset from first running a date query.
    ''' </summary>
    Private Sub radDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDate.CheckedChanged
        If radDate.Checked = True Then
            dtpDate.Enabled = True
        Else
            dtpDate.Enabled = False
            PageLoad = "Y"
            dtpDate.Text = ""
            PageLoad = ""
            Try
                SearchDeliveryNote(PublicStrquery)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' This handler does not query. Any refresh comes from the combo's own events.
    ''' </summary>
    Private Sub radCustomer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCustomer.CheckedChanged
        If radCustomer.Checked = True Then
            cmbCustomer.Enabled = True
        Else
            cmbCustomer.Enabled = False
            cmbCustomer.Text = ""
        End If
    End Sub

    Private Sub radSalesVoucherNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSalesVoucherNo.CheckedChanged
        If radSalesVoucherNo.Checked = True Then
            txtSalesVoucherNo.Enabled = True
        Else
            txtSalesVoucherNo.Enabled = False
            txtSalesVoucherNo.Text = ""
        End If
    End Sub

    Private Sub radSalesDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSalesDate.CheckedChanged
        If radSalesDate.Checked = True Then
            dtpSalesDate.Enabled = True
        Else
            dtpSalesDate.Enabled = False
            PageLoad = "Y"
            dtpSalesDate.Text = ""
            PageLoad = ""
            Try
                SearchDeliveryNote(PublicStrquery)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub radSalesSource_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSalesSource.CheckedChanged
        If radSalesSource.Checked = True Then
            cmbSalesSource.Enabled = True
        Else
            cmbSalesSource.Enabled = False
            cmbSalesSource.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Prefix match: single quotes are doubled so the typed text stays inside the SQL literal, and
    ''' the trailing % lets "DN0" match "DN001". With empty text the like '%' query runs first and
    ''' is then replaced by the ordered default list.
    ''' </summary>
    Private Sub txtVoucherNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVoucherNumber.TextChanged
        Try
            Dim str As Object
            str = "select VoucherNumber,TransDate,CustomerCode,SalesVoucherNumber, SalesSource from DeliveryNote where CompanyCode='" & frmParent.CoyCode & "' " & _
                  "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and VoucherNumber like '" & Replace(txtVoucherNumber.Text, "'", "''") & "%" & "'"
            SearchDeliveryNote(str)
            If txtVoucherNumber.Text = "" Then
                SearchDeliveryNote(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Matches on the ItemDesc column, which the grid does not show. Each matching row is listed as
    ''' returned, one grid row per record.
    ''' </summary>
    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        Try
            Dim str As Object
            str = "select VoucherNumber,TransDate,CustomerCode,SalesVoucherNumber, SalesSource from DeliveryNote where CompanyCode='" & frmParent.CoyCode & "' " & _
                  "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and ItemDesc like '" & Replace(txtDescription.Text, "'", "''") & "%" & "'"
            SearchDeliveryNote(str)
            If txtDescription.Text = "" Then
                SearchDeliveryNote(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmbCustomer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomer.SelectedIndexChanged
        Try
            ' With nothing selected, SelectedItem is Nothing; the late-bound comparison treats it
            ' as "", so the full list is restored.
            If cmbCustomer.SelectedItem = "" Then
                SearchDeliveryNote(PublicStrquery)
            Else
                Dim arr, cCode, StrQuery
                ' Splitting on "=" and taking the last part via UBound still gives the number when
                ' the name itself contains "=".
                arr = cmbCustomer.SelectedItem.Split("=")
                cCode = Trim(arr(UBound(arr)).ToString)
                StrQuery = "select VoucherNumber,TransDate,CustomerCode,SalesVoucherNumber, SalesSource from DeliveryNote where CompanyCode='" & frmParent.CoyCode & "' " & _
                    "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and CustomerCode='" & Replace(cCode, "'", "''") & "'"
                SearchDeliveryNote(StrQuery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Exact-day match on TransDate. The result of ConvertDate is joined in without quotes, so it
    ''' has to be a complete SQL date literal on its own.
    ''' </summary>
    Private Sub dtpDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        Try
            If PageLoad = "Y" Then Exit Sub
            Dim str As Object
            str = "select VoucherNumber,TransDate,CustomerCode,SalesVoucherNumber, SalesSource from DeliveryNote where CompanyCode='" & frmParent.CoyCode & "' " & _
                  "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and TransDate= " & AutoVoucherNo.ConvertDate(Format(dtpDate.Value, "yyyy/MM/dd")) & ""
            SearchDeliveryNote(str)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same prefix search as the voucher box, applied to SalesVoucherNumber.
    ''' </summary>
    Private Sub txtSalesVoucherNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalesVoucherNo.TextChanged
        Try
            Dim str As Object
            str = "select VoucherNumber,TransDate,CustomerCode,SalesVoucherNumber, SalesSource from DeliveryNote where CompanyCode='" & frmParent.CoyCode & "' " & _
                  "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and SalesVoucherNumber like '" & Replace(txtSalesVoucherNo.Text, "'", "''") & "%" & "'"
            SearchDeliveryNote(str)
            If txtSalesVoucherNo.Text = "" Then
                SearchDeliveryNote(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Filters on SalesDate, which the grid does not show. It uses the same unquoted ConvertDate
    ''' literal as the TransDate filter.
    ''' </summary>
    Private Sub dtpSalesDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpSalesDate.ValueChanged
        Try
            If PageLoad = "Y" Then Exit Sub
            Dim str As Object
            str = "select VoucherNumber,TransDate,CustomerCode,SalesVoucherNumber, SalesSource from DeliveryNote where CompanyCode='" & frmParent.CoyCode & "' " & _
                  "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and SalesDate= " & AutoVoucherNo.ConvertDate(Format(dtpSalesDate.Value, "yyyy/MM/dd")) & ""
            SearchDeliveryNote(str)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Items come from distinct TransSource values in SalesTransactions but are matched here
    ''' against DeliveryNote.SalesSource.
    ''' </summary>
    Private Sub cmbSalesSource_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSalesSource.SelectedIndexChanged
        Try
            If cmbSalesSource.SelectedItem = "" Then
                SearchDeliveryNote(PublicStrquery)
            Else
                Dim str As Object
                str = "select VoucherNumber,TransDate,CustomerCode,SalesVoucherNumber, SalesSource from DeliveryNote where CompanyCode='" & frmParent.CoyCode & "' " & _
                      "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and SalesSource='" & Replace(Convert.ToString(cmbSalesSource.SelectedItem), "'", "''") & "'"
                SearchDeliveryNote(str)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgvDeliveryNote_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDeliveryNote.CellContentClick

    End Sub

    ''' <summary>
    ''' Takes the grid's current row, not the cell under the pointer. Cell 0 holds VoucherNumber,
    ''' which goes into frmDeliveryNote's default instance before this form closes.
    ''' </summary>
    Private Sub dgvDeliveryNote_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvDeliveryNote.MouseDoubleClick
        If dgvDeliveryNote.CurrentRow Is Nothing Then Exit Sub
        frmDeliveryNote.txtDeliveryNoteNumber.Text = dgvDeliveryNote.CurrentRow.Cells(0).Value
        Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
