' Lets the user look up a stock transfer voucher and hand its number back to frmStockTransfer. On
' load it fills both location combo boxes from the Entries table and shows the default list of
' vouchers for the current company and accounting year. Each filter (voucher number, item
' description, date, sending or receiving location) is switched on by its radio button; its change
' handler builds a query and passes it to SearchStockTransfer, which opens frmParent.Conn, refills
' the grid and closes the connection. Clearing a filter restores the default list held in
' PublicStrquery, and double-clicking a row returns its voucher number.
Imports System.Data.OleDb
Public Class frmStockTransferLK
    ''' <summary>
    ''' Default query built once at load: all vouchers with SerialNo 0 for the company and year,
    ''' oldest TransDate first. Handlers re-run it whenever a filter is cleared.
    ''' </summary>
    Public PublicStrquery
    ''' <summary>
    ''' Set to "Y" while code itself changes dtpDate, so dtpDate_ValueChanged exits without running
    ''' a date search; otherwise "".
    ''' </summary>
    Public PageLoad

    Private Sub frmStockTransferLK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Call formProperties(Me)
            Me.DoubleBuffered = True
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            ' Set before the date is assigned, so no date search runs before the combos and
            ' PublicStrquery exist.
            PageLoad = "Y"
            dtpDate.Value = frmParent.lblSysDate.Text
            PageLoad = ""

            'Disabled all
            radVoucherNumber.Checked = False
            ' Unchecking a radio that was checked runs its CheckedChanged handler, which disables
            ' and empties the paired input.
            radDescription.Checked = False
            radDate.Checked = False
            radSendingLoc.Checked = False
            RadReceivingLoc.Checked = False

            ' Clearing first keeps the combos from collecting duplicate locations if the form
            ' loads again.
            cmbSendingLoc.Items.Clear()
            cmbReceivingLoc.Items.Clear()


            'Load Sending Combobox
            frmParent.DBIndex = 1
            Call Cx() 'Set Connection
            frmParent.Conn.Open()

            ' Each location is added as "Description = EntryCode". The combo handlers split on "="
            ' to get the code back, so this layout must stay in step with them.
            DBSelect("select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
                                    "and EntryType='Stock Locations'")
            While frmParent.display.Read = True
                cmbSendingLoc.Items.Add(frmParent.display("Description") & " = " & frmParent.display("EntryCode"))
                cmbReceivingLoc.Items.Add(frmParent.display("Description") & " = " & frmParent.display("EntryCode"))
            End While
            ' Closed here because SearchStockTransfer opens the connection itself and would fail
            ' on one already open.
            frmParent.Conn.Close()


            'Retrieve Default Information
            frmParent.DBIndex = 3 'set to third Connection
            ' DBIndex 3 is set before this call, so every later grid search goes through the third
            ' connection.
            Call Cx() 'Set Connection
            PublicStrquery = "select VoucherNumber,TransDate,SendingLoc, ReceivingLoc from StockTransfer where CompanyCode='" & frmParent.CoyCode & "' " & _
                                "and AcctYear='" & frmParent.AcctYear & "' " & _
                                "and SerialNo=0" & _
                                " order by TransDate ASC"
            ' Loads the default list. The grid is filled only from here and the filter handlers.
            Call SearchStockTransfer(PublicStrquery)
        Catch ex As Exception
            ' A failure anywhere in the load is shown with the form's caption as the title, and
            ' the rest of the load is skipped.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Callers must leave frmParent.Conn closed, because it is opened here. DBSelect runs the
    ''' query, and the rows are read from frmParent.display.
    ''' </summary>
    Private Sub SearchStockTransfer(ByVal Strquery)
        frmParent.Conn.Open()
        Try
        DBSelect(Strquery)
        ' The grid is cleared only after the query succeeds, so a failed query leaves the previous
        ' rows in place.
        dgvStockTransfer.Rows.Clear()
        While frmParent.display.Read
            dgvStockTransfer.Rows.Add(frmParent.display("VoucherNumber"), _
                                        Format(frmParent.display("TransDate"), "dd/MMM/yyyy"), _
                                        frmParent.display("SendingLoc"), _
                                        frmParent.display("ReceivingLoc"))
        End While
        Finally
        ' Runs even when the query or a read throws, so the next search can open the connection
        ' again.
        frmParent.Conn.Close()
        End Try
    End Sub

    Private Sub radVoucherNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radVoucherNumber.CheckedChanged
        If radVoucherNumber.Checked = True Then
            txtVoucherNumber.Enabled = True
        Else
            txtVoucherNumber.Enabled = False
            ' If the box held text, emptying it fires txtVoucherNumber_TextChanged, whose
            ' empty-text branch restores the default list.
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
            ' The guard stops the blank date from starting a search. The default list is then
            ' reloaded here, because no date filter applies any more.
            PageLoad = "Y"
            dtpDate.Text = ""
            PageLoad = ""
            Call SearchStockTransfer(PublicStrquery)
        End If
    End Sub

    Private Sub radSendingLoc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSendingLoc.CheckedChanged
        If radSendingLoc.Checked = True Then
            cmbSendingLoc.Enabled = True
        Else
            cmbSendingLoc.Enabled = False
            cmbSendingLoc.Text = ""
        End If
    End Sub
    Private Sub RadReceivingLoc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadReceivingLoc.CheckedChanged
        If RadReceivingLoc.Checked = True Then
            cmbReceivingLoc.Enabled = True
        Else
            cmbReceivingLoc.Enabled = False
            cmbReceivingLoc.Text = ""
        End If
    End Sub
    Private Sub txtVoucherNumber_TextChanged(ByVal sender As System.Object, _
                                                                 ByVal e As System.EventArgs) Handles txtVoucherNumber.TextChanged
        Try
            Dim Strquery
            Strquery = "select VoucherNumber,TransDate,SendingLoc, ReceivingLoc from StockTransfer where CompanyCode='" & frmParent.CoyCode & "' " & _
                                "and AcctYear='" & frmParent.AcctYear & "' " & _
                                "and SerialNo=0" & _
                                " and VoucherNumber like '" & Replace(txtVoucherNumber.Text, "'", "''") & "%" & "'"
            Call SearchStockTransfer(Strquery)
            ' With empty text, the pattern "%" has just matched every row, unordered. The default
            ' list replaces it so the TransDate ordering comes back.
            If txtVoucherNumber.Text = "" Then
                Call SearchStockTransfer(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, _
                                                        ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        Try
            Dim Strquery
            Strquery = "select VoucherNumber,TransDate,SendingLoc, ReceivingLoc from StockTransfer where CompanyCode='" & frmParent.CoyCode & "' " & _
                                "and AcctYear='" & frmParent.AcctYear & "' " & _
                                "and SerialNo=0" & _
                                " and ItemDesc like '" & Replace(txtDescription.Text, "'", "''") & "%" & "'"
            Call SearchStockTransfer(Strquery)
            If txtDescription.Text = "" Then
                Call SearchStockTransfer(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        Try
            ' Skips searches while the load code or radDate_CheckedChanged is setting the date.
            If PageLoad = "Y" Then Exit Sub

            Dim Strquery
            Strquery = "select VoucherNumber,TransDate,SendingLoc, ReceivingLoc from StockTransfer where CompanyCode='" & frmParent.CoyCode & "' " & _
                                "and AcctYear='" & frmParent.AcctYear & "' " & _
                                "and SerialNo=0" & _
                                " and TransDate= " & ConvertDate(Format(dtpDate.Value, "yyyy/MM/dd")) & ""
            Call SearchStockTransfer(Strquery)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmbSendingLoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSendingLoc.SelectedIndexChanged
        Try
            ' In Visual Basic a SelectedItem of Nothing equals "", so a cleared selection also
            ' brings back the default list.
            If cmbSendingLoc.SelectedItem = "" Then
                Call SearchStockTransfer(PublicStrquery)
                Exit Sub
            End If
            Dim Arr() As Object
            ' The element after the last "=" is the EntryCode. Trim removes the space the load loop puts
            ' around "=".
            Arr = cmbSendingLoc.SelectedItem.Split("=")
            Dim Str
            Str = Trim(Arr(UBound(Arr)).ToString)

            Dim STRq
            STRq = "select VoucherNumber,TransDate,SendingLoc, ReceivingLoc from StockTransfer where CompanyCode='" & frmParent.CoyCode & "' " & _
                                "and AcctYear='" & frmParent.AcctYear & "' " & _
                                "and SerialNo=0" & _
                                " and SendingLoc='" & Replace(Str, "'", "''") & "'"
            Call SearchStockTransfer(STRq)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmbReceivingLoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbReceivingLoc.SelectedIndexChanged
        Try
            If cmbReceivingLoc.SelectedItem = "" Then
                Call SearchStockTransfer(PublicStrquery)
                Exit Sub
            End If
            Dim Arr() As Object
            ' The same parsing as the sending combo: the text after the last "=", trimmed, is the
            ' EntryCode.
            Arr = cmbReceivingLoc.SelectedItem.Split("=")
            Dim Str
            Str = Trim(Arr(UBound(Arr)).ToString)

            Dim STRq
            STRq = "select VoucherNumber,TransDate,SendingLoc, ReceivingLoc from StockTransfer where CompanyCode='" & frmParent.CoyCode & "' " & _
                                "and AcctYear='" & frmParent.AcctYear & "' " & _
                                "and SerialNo=0" & _
                                " and ReceivingLoc='" & Replace(Str, "'", "''") & "'"
            Call SearchStockTransfer(STRq)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgvStockTransfer_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStockTransfer.CellContentClick

    End Sub

    Private Sub dgvStockTransfer_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvStockTransfer.MouseDoubleClick
        ' Nothing is returned when the grid has no current row, for example when the last search
        ' found nothing.
        If dgvStockTransfer.CurrentRow Is Nothing Then Exit Sub
        ' Cells(0) holds VoucherNumber, because SearchStockTransfer adds it first in each row.
        frmStockTransfer.txtTransferNo.Text = dgvStockTransfer.CurrentRow.Cells(0).Value
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing without a double-click leaves frmStockTransfer's transfer number as it was.
        Me.Close()
    End Sub
End Class
