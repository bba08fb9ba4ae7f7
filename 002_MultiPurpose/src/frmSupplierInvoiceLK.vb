''' <summary>
''' Shows a lookup list of supplier invoices (rows with SerialNo=0) for the current company and
''' accounting year, and returns the one the user double-clicks to frmSupplierInvoice. Each filter
''' handler builds a SELECT and passes it to SearchSupplierInvoice, which opens the shared
''' frmParent.Conn, refills the grid from frmParent.display and closes the connection.
''' PublicStrquery holds the unfiltered, date-ordered query, and handlers fall back to it when their
''' criterion is cleared. PageLoad is set to "Y" around code-driven date changes so the date handler
''' does not search. Load must run first, because it fills the currency list and sets
''' PublicStrquery.
''' </summary>
Public Class frmSupplierInvoiceLK
    ''' <summary>
    ''' MyLen and MyPos hold the length and "=" position used to split a combo entry of the form
    ''' "Description = Code".
    ''' </summary>
    Dim MyLen As Integer
    Dim i
    Dim MyPos
    ''' <summary>
    ''' Default query set in Load and reused whenever a filter is emptied or the date filter is
    ''' switched off.
    ''' </summary>
    Public PublicStrquery
    ''' <summary>
    ''' Set to "Y" only while code assigns dtpDate, so dtpDate_ValueChanged exits instead of
    ''' querying.
    ''' </summary>
    Public PageLoad

    Private Sub frmSupplierInvoiceLK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call formProperties(Me)
            Me.DoubleBuffered = True
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            ' Assigning dtpDate.Value raises ValueChanged. The flag stops that event from running
            ' a date search during load.
            PageLoad = "Y"
            dtpDate.Value = frmParent.lblSysDate.Text
            PageLoad = ""
            ' Every filter starts unselected, so the first grid fill comes from the default query
            ' below.
            radInvoiceNo.Checked = False
            radVendor.Checked = False
            radDescription.Checked = False
            radInvoiceValue.Checked = False
            radDate.Checked = False
            radCurrency.Checked = False
            cmbCurrency.Items.Clear()
            ' Currency entries are read with DBIndex 1. The value is switched to 3 before the
            ' invoice list is loaded.
            frmParent.DBIndex = 1
            Call Cx()
            frmParent.Conn.Open()
            Call DBSelect("select * from Entries where CompanyCode='" & frmParent.CoyCode & "' and EntryType='Currency'")
            While frmParent.display.Read = True
                ' Items are stored as "Description = EntryCode". cmbCurrency_SelectedIndexChanged
                ' later takes the code after "= ".
                cmbCurrency.Items.Add(frmParent.display("Description") & " = " & frmParent.display("EntryCode"))
            End While
            frmParent.Conn.Close()
            frmParent.DBIndex = 3
            Call Cx()
            PublicStrquery = "select VoucherNumber,VendorNo,TransDate,CurrencyCode, TotalInvoiceAmount from SupplierInvoice where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 order by TransDate ASC"
            Call SearchSupplierInvoice(PublicStrquery)

        Catch ex As Exception
            ' Closes a connection that the failure left open, so the next Open in
            ' SearchSupplierInvoice starts from a closed state.
            If frmParent.Conn.State = System.Data.ConnectionState.Open Then frmParent.Conn.Close()
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Open sits outside the Try, so a failed Open skips the Finally and propagates to the caller's
    ''' handler. Column order is voucher, vendor, date, currency, amount. The double-click handler
    ''' reads cells 0 and 1 by position, so it depends on this order.
    ''' </summary>
    Private Sub SearchSupplierInvoice(ByVal Strquery)
        frmParent.Conn.Open()
        Try
        DBSelect(Strquery)
        dgvSupplierInvoice.Rows.Clear()
        While frmParent.display.Read
            With dgvSupplierInvoice
                ' The date is shown as dd/MMM/yyyy. "Standard" formats the amount with thousands
                ' separators and two decimals.
                .Rows.Add(frmParent.display("VoucherNumber"), frmParent.display("VendorNo"), Format(frmParent.display("TransDate"), "dd/MMM/yyyy"), frmParent.display("CurrencyCode"), Format(frmParent.display("TotalInvoiceAmount"), "Standard"))

            End With

        End While
        Finally
            frmParent.Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Unchecking clears the box, which raises txtInvoiceNo_TextChanged with empty text and so
    ''' reloads the default list.
    ''' </summary>
    Private Sub radInvoiceNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radInvoiceNo.CheckedChanged
        If radInvoiceNo.Checked = True Then
            txtInvoiceNo.Enabled = True
        Else
            txtInvoiceNo.Enabled = False
            txtInvoiceNo.Text = ""
        End If
    End Sub

    Private Sub radVendor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radVendor.CheckedChanged
        If radVendor.Checked = True Then
            cmbVendor.Enabled = True
        Else
            cmbVendor.Enabled = False
            cmbVendor.Text = ""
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

    Private Sub radInvoiceValue_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radInvoiceValue.CheckedChanged
        If radInvoiceValue.Checked = True Then
            txtInvoiceValue.Enabled = True
        Else
            txtInvoiceValue.Enabled = False
            txtInvoiceValue.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Unchecking blanks the picker with PageLoad raised, so no date search runs. It then reloads
    ''' the default list explicitly.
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
                Call SearchSupplierInvoice(PublicStrquery)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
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

    Private Sub txtInvoiceNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInvoiceNo.TextChanged
        Dim Strquery
        Try
            ' Replace doubles single quotes so typed text stays inside the literal. The trailing %
            ' makes this a prefix match, so "INV" matches "INV001".
            Strquery = "select VoucherNumber,VendorNo,TransDate,CurrencyCode, TotalInvoiceAmount from SupplierInvoice where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and VoucherNumber like '" & Replace(txtInvoiceNo.Text, "'", "''") & "%" & "'"
            Call SearchSupplierInvoice(Strquery)
            ' Empty text turns the LIKE into '%' and matches everything. This rerun swaps in the
            ' date-ordered default query.
            If txtInvoiceNo.Text = "" Then
                Call SearchSupplierInvoice(PublicStrquery)
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmbVendor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVendor.SelectedIndexChanged
        Dim Strquery
        Try
            ' An empty selection, such as after the radio handler clears the text, restores the
            ' default list.
            If cmbVendor.SelectedItem = "" Then
                Call SearchSupplierInvoice(PublicStrquery)
                Exit Sub
            End If
            MyLen = Len(cmbVendor.SelectedItem)
            MyPos = InStr(cmbVendor.SelectedItem, "=")
            ' Counts the characters after "= ". For "Acme Ltd = V01", length 14 and "=" at 11 give
            ' 14-11-1 = 2, so Right returns "V01"? No: it returns "01". This holds only when the
            ' code follows "= " with no extra spaces.
            Dim i = MyLen - MyPos - 1
            Dim Criteria = Microsoft.VisualBasic.Right(cmbVendor.SelectedItem, i)
            Strquery = "select VoucherNumber,VendorNo,TransDate,CurrencyCode, TotalInvoiceAmount from SupplierInvoice where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and VendorNo='" & Replace(Criteria, "'", "''") & "'"
            Call SearchSupplierInvoice(Strquery)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        Dim Strquery
        Try
            Strquery = "select VoucherNumber,VendorNo,TransDate,CurrencyCode, TotalInvoiceAmount from SupplierInvoice where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and ItemDesc like '" & Replace(txtDescription.Text, "'", "''") & "%" & "'"
            Call SearchSupplierInvoice(Strquery)
            If txtDescription.Text = "" Then
                Call SearchSupplierInvoice(PublicStrquery)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtInvoiceValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInvoiceValue.TextChanged
        Dim Strquery
        Try
            Strquery = "select VoucherNumber,VendorNo,TransDate,CurrencyCode, TotalInvoiceAmount from SupplierInvoice where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and TotalInvoiceAmount like '" & Replace(txtInvoiceValue.Text, "'", "''") & "%" & "'"
            Call SearchSupplierInvoice(Strquery)
            If txtInvoiceValue.Text = "" Then
                Call SearchSupplierInvoice(PublicStrquery)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        ' This local declaration shadows the form-level field, so the date query is used once and
        ' the default query stays unchanged.
        Dim PublicStrquery
        Try
            If PageLoad = "Y" Then
                Exit Sub
            End If
            PublicStrquery = "select VoucherNumber,VendorNo,TransDate,CurrencyCode, TotalInvoiceAmount from SupplierInvoice where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and TransDate= " & AutoVoucherNo.ConvertDate(Format(dtpDate.Value, "yyyy/MM/dd")) & ""
            Call SearchSupplierInvoice(PublicStrquery)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmbCurrency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectedIndexChanged
        Dim Strquery
        Try
            If cmbCurrency.SelectedItem = "" Then
                Call SearchSupplierInvoice(PublicStrquery)
                Exit Sub
            End If
            MyLen = Len(cmbCurrency.SelectedItem)
            MyPos = InStr(cmbCurrency.SelectedItem, "=")
            ' Same split as the vendor combo. For "US Dollar = USD", 15-11-1 = 3 gives "USD".
            Dim i = MyLen - MyPos - 1
            Dim Criteria = Microsoft.VisualBasic.Right(cmbCurrency.SelectedItem, i)
            Strquery = "select VoucherNumber,VendorNo,TransDate,CurrencyCode, TotalInvoiceAmount from SupplierInvoice where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 and CurrencyCode='" & Replace(Criteria, "'", "''") & "'"
            Call SearchSupplierInvoice(Strquery)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgvSupplierInvoice_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSupplierInvoice.CellContentClick

    End Sub

    Private Sub dgvSupplierInvoice_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvSupplierInvoice.MouseDoubleClick
        ' A double-click on an empty grid or its headers may leave no current row.
        If dgvSupplierInvoice.CurrentRow Is Nothing Then Exit Sub
        ' Cells 0 and 1 are VoucherNumber and VendorNo, as added in SearchSupplierInvoice. They
        ' are written into the invoice form before this lookup closes.
        frmSupplierInvoice.txtInvoiceNumber.Text = dgvSupplierInvoice.CurrentRow.Cells(0).Value
        frmSupplierInvoice.VendorCode = dgvSupplierInvoice.CurrentRow.Cells(1).Value
        Me.Close()
    End Sub
End Class
