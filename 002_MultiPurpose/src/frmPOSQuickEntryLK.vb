''' <summary>
''' Shows a pick list of vouchers (number, date and total) for the current company and accounting
''' year, read from a table chosen by SalesInvTransSource, which must be set before the form loads.
''' Radio buttons enable one filter control at a time. Each filter edit builds a query and refills
''' the grid through SearchSales, and clearing a filter reloads the full list kept in
''' PublicStrquery. PageLoad stops date-picker changes made by code from running a query.
''' Double-clicking a row copies its voucher number into txtSalesNumber on three other forms and
''' closes this one.
''' </summary>
Public Class frmPOSQuickEntryLK
    ''' <summary>
    ''' Unfiltered query built in Load, reused whenever a filter is cleared.
    ''' </summary>
    Public PublicStrquery
    ''' <summary>
    ''' "Y" while code itself changes dtpDate, so dtpDate_ValueChanged returns without querying.
    ''' </summary>
    Public PageLoad
    Public TableNameField
    Public TotalAmtRecField
    ''' <summary>
    ''' Only "Sales", "Invoice", "Proforma Invoice" and "Sales Order" set TableNameField and
    ''' TotalAmtRecField in Load.
    ''' </summary>
    Public SalesInvTransSource

    Private Sub frmPOSQuickEntryLK_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            ' Setting the picker's value raises ValueChanged, so PageLoad wraps the assignment to
            ' skip a date-filtered query.
            PageLoad = "Y"
            dtpDate.Value = frmParent.lblSysDate.Text()
            PageLoad = ""
            radVoucherNumber.Checked = False
            radDescription.Checked = False
            radDate.Checked = False
            radTotalAmount.Checked = False
            frmParent.DBIndex = 3 ' Choose DB Connection for DBConnection.Dbselect
            Call DBCONN.Cx()

            If SalesInvTransSource = "Sales" Then
                TableNameField = "Sales"
                TotalAmtRecField = "TotalAmountReceived"
            End If
            ' Both invoice sources read the TotalInvoiceAmount column, and the amount radio button
            ' is relabelled to match.
            If SalesInvTransSource = "Invoice" Or SalesInvTransSource = "Proforma Invoice" Then
                If SalesInvTransSource = "Invoice" Then
                    TableNameField = "Invoices"
                End If
                If SalesInvTransSource = "Proforma Invoice" Then
                    TableNameField = "ProformaInvoice"
                End If

                TotalAmtRecField = "TotalInvoiceAmount"
                radTotalAmount.Text = "Total Invoice Amount"
            End If
            If SalesInvTransSource = "Sales Order" Then
                TableNameField = "SalesOrder"
                TotalAmtRecField = "TotalAmountReceived"
            End If

            ' Only rows with SerialNo=0 are listed, sorted by date ascending; the filter queries
            ' below reuse this WHERE clause but add no ORDER BY.
            PublicStrquery = "select VoucherNumber,TransDate, " & TotalAmtRecField & " from " & TableNameField & " where CompanyCode='" & frmParent.CoyCode & "' " & _
                        "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 order by TransDate ASC"
            SearchSales(PublicStrquery)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the shared connection and runs the query through DBCONN.DBSelect, whose reader
    ''' frmParent.display is then read. It clears the grid and adds one row per record, and the
    ''' Finally block closes the connection even when the query fails. Exceptions reach the caller,
    ''' which shows them in a message box.
    ''' </summary>
    Private Sub SearchSales(ByVal Strquery)
        frmParent.Conn.Open()
        Try
        Call DBCONN.DBSelect(Strquery)
        dgvSales.Rows.Clear()
        Do While frmParent.display.Read
            With dgvSales.Rows()
                ' The amount column is read by the name in TotalAmtRecField, and "Standard" gives
                ' grouped digits and two decimals, e.g. 1234.5 shows as 1,234.50.
                .Add(New Object() {frmParent.display("VoucherNumber"), _
                   (Format(frmParent.display("TransDate"), "dd/MMM/yyyy")), _
                   Format(frmParent.display(TotalAmtRecField), "Standard")})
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

    ''' <summary>
    ''' The date filter has no text to empty, so unchecking it clears the picker under the PageLoad
    ''' guard and reloads the full list directly.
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
                SearchSales(PublicStrquery)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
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

    ''' <summary>
    ''' Runs on each keystroke as a prefix match, doubling single quotes so O'B is sent as O''B.
    ''' With empty text the LIKE '%' query runs first, then the grid is replaced by the ordered full
    ''' list.
    ''' </summary>
    Private Sub txtVoucherNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVoucherNumber.TextChanged
        Dim Strquery
        Try
            Strquery = "select VoucherNumber,TransDate, " & TotalAmtRecField & " from " & TableNameField & " where CompanyCode='" & frmParent.CoyCode & "' " & _
                         "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and VoucherNumber like '" & Replace(txtVoucherNumber.Text, "'", "''") & "%" & "'"

            SearchSales(Strquery)
            If txtVoucherNumber.Text = "" Then
                SearchSales(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        Dim Strquery
        Try
            ' Filters on the ItemDesc column by prefix, with the same quote doubling and
            ' empty-text reload as the voucher filter.
            Strquery = "select VoucherNumber,TransDate, " & TotalAmtRecField & " from " & TableNameField & " where CompanyCode='" & frmParent.CoyCode & "' " & _
                                  "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and ItemDesc like '" & Replace(txtDescription.Text, "'", "''") & "%" & "'"
            SearchSales(Strquery)
            If txtDescription.Text = "" Then
                SearchSales(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        Dim Strquery
        Try
            If PageLoad = "Y" Then Exit Sub
            ' Matches one exact date. The picker value is formatted yyyy/MM/dd and passed through
            ' AutoVoucherNo.ConvertDate, whose result is appended without quotes.
            Strquery = "select VoucherNumber,TransDate, " & TotalAmtRecField & " from " & TableNameField & " where CompanyCode='" & frmParent.CoyCode & "' " & _
                                  "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and TransDate= " & AutoVoucherNo.ConvertDate(Format(dtpDate.Value, "yyyy/MM/dd")) & ""
            SearchSales(Strquery)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtTotalAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalAmount.TextChanged
        Dim Strquery
        Try
            ' Compares the amount column with LIKE, so typing 12 lists totals whose stored text
            ' begins with 12, such as 120 or 12.5.
            Strquery = "select VoucherNumber,TransDate, " & TotalAmtRecField & " from " & TableNameField & " where CompanyCode='" & frmParent.CoyCode & "' " & _
                         "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and " & TotalAmtRecField & " like '" & Replace(txtTotalAmount.Text, "'", "''") & "%" & "'"
            SearchSales(Strquery)
            If txtTotalAmount.Text = "" Then
                SearchSales(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgvSales_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSales.CellContentClick

    End Sub

    ''' <summary>
    ''' Cells(0) holds VoucherNumber. It is written to all three forms whichever one opened this
    ''' list.
    ''' </summary>
    Private Sub dgvSales_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvSales.MouseDoubleClick
        If dgvSales.CurrentRow Is Nothing Then Exit Sub
        frmPOSQuickEntry.txtSalesNumber.Text = dgvSales.CurrentRow.Cells(0).Value
        frmSalesCustom1.txtSalesNumber.Text = dgvSales.CurrentRow.Cells(0).Value
        frmSalesContainer.txtSalesNumber.Text = dgvSales.CurrentRow.Cells(0).Value

        Me.Close()

    End Sub
End Class
