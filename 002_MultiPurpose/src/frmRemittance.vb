''' <summary>
''' Maintains one remittance per company and date: a header row with serial 0 holds the declared
''' total, and the rows numbered from 1 hold the amount for each offering type. Picking a date
''' clears the form and loads that day's rows through RetrieveData. Grid edits are validated per row
''' and rolled into txtTotalItemAmount by CalculateItemTotal. The toolbar opens an audit transaction
''' and a remittance transaction together, then saves (delete then reinsert) or deletes, writes an
''' audit line listing the items, and commits both or rolls both back.
''' </summary>
Public Class frmRemittance
    ''' <summary>
    ''' Shared loop counter used by CalculateItemTotal, the toolbar handler, AddData and CheckData,
    ''' so none of these may call another from inside its own loop.
    ''' </summary>
    Dim i As Integer
    Private Sub frmRemittance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("No Base Currency Selected, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                Me.Close()
            End If

            formProperties(Me)
            Me.DoubleBuffered = True
            tbrButtons.ImageList = frmParent.ImageList1

            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            ' Setting the picker's value raises dtpDate_ValueChanged when the value differs, which
            ' clears the form and loads any remittance already saved for the system date.
            dtpDate.Value = CDate(frmParent.lblSysDate.Text)

            LoadDataSets.OfferingType("Load", "CHURCH", frmParent.ChurchSettingsEntDefDAT, "Y")
            ' The offering type column is bound to the shared offering type table, so it shows
            ' Description but stores and saves EntryCode.
            clmOfferingType.DataSource = frmParent.OfferingTypeDS.Tables(0)
            clmOfferingType.DisplayMember = "Description"
            clmOfferingType.ValueMember = "EntryCode"


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub RetrieveData()
        ' DBIndex is set to 5 before DBCONN.Cx and the open, the same pair the toolbar handler
        ' uses for the remittance transaction.
        frmParent.DBIndex = 5
        DBCONN.Cx()
        frmParent.Conn.Open()

        DBCONN.DBSelect("select * from Remittance where CompanyCode='" & SqlLiteral(frmParent.CoyCode) & "' " & _
                        "and TransDate= " & ConvertDate(Format(dtpDate.Value, "yyyy/MM/dd")) & " order by SerialNo asc")

        ' A date with no saved rows returns before the enquiry permission check, leaving the form
        ' cleared for new entry.
        If frmParent.display.HasRows = False Then
            frmParent.Conn.Close()
            Exit Sub
        End If

        If frmParent.ChurchIncomeRemittanceENQ <> 1 Then
            frmParent.Conn.Close()
            MsgBox("User not authorised to do Remittance Enquiry", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If

        ' The item total is rebuilt from the loaded rows. For example, rows with serials 0, 1 and
        ' 2 and amounts 500, 300 and 200 give a total of 500.00 and two grid rows summing to
        ' 500.00.
        txtTotalItemAmount.Text = 0

        Do While frmParent.display.Read
            ' Serial 0 marks the header row, whose amount is the declared total and never appears
            ' in the grid.
            If frmParent.display("SerialNo") = 0 Then
                txtTotalAmount.Text = Format(frmParent.display("ItemAmount"), "Standard")
            Else
                dgvRemittance.Rows.Add(frmParent.display("SerialNo"), frmParent.display("OfferingType"), Format(frmParent.display("ItemAmount"), "Standard"))
                txtTotalItemAmount.Text = CDbl(txtTotalItemAmount.Text) + frmParent.display("ItemAmount")
            End If

        Loop
        frmParent.Conn.Close()
        ' The "standard" format adds grouping and two decimals, for example 1234.5 becomes
        ' 1,234.50. Later code reads it back with CDbl.
        txtTotalItemAmount.Text = Format(txtTotalItemAmount.Text, "standard")

    End Sub

    Private Sub dgvRemittance_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvRemittance.CellContentClick

    End Sub


    Private Sub dgvRemittance_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvRemittance.DataError
        ' Only the invalid-combo-value error is handled quietly, by adding the unknown value to
        ' an unbound column's items (a bound column's cannot change). Any other data error is shown
        ' to the user.
        If (e.Exception.Message = "DataGridViewComboBoxCell value is not valid.") Then
            Dim value As Object = dgvRemittance.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If Not CType(dgvRemittance.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Contains(value) Then
                If CType(dgvRemittance.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).DataSource Is Nothing Then CType(dgvRemittance.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Add(value)
                e.ThrowException = False
            End If
        Else
            MsgBox(e.Exception.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Data Input Error")
        End If

    End Sub

    Private Sub dgvRemittance_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvRemittance.EditingControlShowing
        If dgvRemittance.CurrentCell.ColumnIndex = 1 Then
            Dim cBox As ComboBox = TryCast(e.Control, ComboBox)

            If cBox IsNot Nothing Then
                ' Each edit wires the commit handler to the editing combo shown (Mono shows a new one
                ' per cell); removing it first keeps a reused combo from stacking a second handler.
                RemoveHandler cBox.SelectionChangeCommitted, AddressOf Me.clmOfferingType_SelectionChangeCommitted
                AddHandler cBox.SelectionChangeCommitted, AddressOf Me.clmOfferingType_SelectionChangeCommitted
            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs once per edit. If the user picks the "New" entry, AutoAddCodes.OfferingType creates a
    ''' code, then the column and the editing combo are rebound to the refreshed table and the
    ''' returned code is selected. The handler then removes itself, and
    ''' dgvRemittance_EditingControlShowing adds it again on the next edit.
    ''' </summary>
    Private Sub clmOfferingType_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ErrorInd As Object
        If dgvRemittance.CurrentCell.ColumnIndex = 1 Then
            Dim cBox As ComboBox = TryCast(sender, ComboBox)

            If cBox Is Nothing Then
                Return
            Else
                If Not cBox.SelectedValue = "" Then
                    If cBox.SelectedValue = "New" Then
                        ErrorInd = ""
                        ' ErrorInd comes back non-empty with a message when adding the code fails,
                        ' and the grid keeps its previous selection.
                        AutoAddCodes.OfferingType(cBox, ErrorInd, "CHURCH", frmParent.ChurchSettingsEntDefDAT, "Grid")
                        If Not ErrorInd = "" Then
                            MsgBox(ErrorInd, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                            Exit Sub
                        Else
                            ' Both the column and the live editing combo are rebound, since
                            ' rebinding only the column leaves the open combo on the old table and
                            ' the new code could not be selected.
                            clmOfferingType.DataSource = frmParent.OfferingTypeDS.Tables(0)
                            clmOfferingType.DisplayMember = "Description"
                            clmOfferingType.ValueMember = "EntryCode"
                            cBox.DataSource = frmParent.OfferingTypeDS.Tables(0)
                            cBox.SelectedValue = frmParent.ComboBoxReturnedValue
                            ' If no value comes back, the handler stays on the combo and the
                            ' cell keeps no selection.
                            If cBox.SelectedValue = "" Then
                                Exit Sub
                            End If
                        End If
                    End If
                End If

                RemoveHandler cBox.SelectionChangeCommitted, AddressOf Me.clmOfferingType_SelectionChangeCommitted

            End If

        End If
    End Sub

    Private Sub dgvRemittance_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvRemittance.RowValidating
        Try
            ' EndEdit commits the cell being typed, so the checks below see the user's latest
            ' value.
            dgvRemittance.EndEdit()
            ' An empty amount becomes 0 rather than failing the numeric test, so a row can be left
            ' with only an offering type.
            If dgvRemittance.CurrentRow.Cells("clmAmount").Value = Nothing Then
                dgvRemittance.CurrentRow.Cells("clmAmount").Value = 0
            End If

            If Not IsNumeric(dgvRemittance.CurrentRow.Cells("clmAmount").Value) Then
                MsgBox("Item Amount must be numeric", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                dgvRemittance.CurrentRow.Cells("clmAmount").ErrorText = "Item Amount must be numeric"
                ' Cancelling keeps focus on the row until the amount is numeric.
                e.Cancel = True
                Return
            End If
            dgvRemittance.CurrentRow.Cells("clmAmount").ErrorText = ""
            ' The amount is stored back as formatted text, for example 250 becomes "250.00", and
            ' the totals are recalculated.
            dgvRemittance.CurrentRow.Cells("clmAmount").Value = Format(dgvRemittance.CurrentRow.Cells("clmAmount").Value, "Standard")
            CalculateItemTotal()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgvRemittance_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvRemittance.UserDeletedRow
        CalculateItemTotal()
    End Sub

    Private Sub dgvRemittance_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvRemittance.UserDeletingRow
        Dim Msg, Style, Response
        If Not e.Row.IsNewRow Then
            Msg = "Are you sure you want to Remove Remittance Item from List?"
            ' vbDefaultButton2 makes No the default, so pressing Enter keeps the row.
            Style = vbYesNo + vbQuestion + vbDefaultButton2
            Response = MsgBox(Msg, Style)
            If Response = vbNo Then
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Renumbers clmSN from 1 and sums the amounts, leaving out the last row, which is the grid's
    ''' new-entry row. After a deletion the numbers close up; for example, rows 1, 2 and 3 with row
    ''' 2 removed become 1 and 2. Amounts of 100 and 250.5 give a total of 350.50.
    ''' </summary>
    Private Sub CalculateItemTotal()
        txtTotalItemAmount.Text = 0
        For i = 0 To dgvRemittance.Rows.Count - 2
            dgvRemittance.Rows(i).Cells("clmSN").Value = i + 1
            dgvRemittance.Rows(i).Cells("clmAmount").Value = Format(dgvRemittance.Rows(i).Cells("clmAmount").Value, "Standard")
            txtTotalItemAmount.Text = CDbl(txtTotalItemAmount.Text) + PostNum(dgvRemittance.Rows(i).Cells("clmAmount").Value)
        Next
        txtTotalItemAmount.Text = Format(txtTotalItemAmount.Text, "Standard")
    End Sub

    Private Sub ClearControls()
        txtTotalAmount.Text = 0
        txtTotalItemAmount.Text = 0
        dgvRemittance.Rows.Clear()

    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        Try
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rolls back and closes the audit and remittance transactions when a save or delete stops
    ''' before writing.
    ''' </summary>
    Private Sub CancelTransactions()
        Try
            ' The audit transaction is rolled back before the remittance one, and both connections
            ' are closed, because the toolbar handler has already opened both before any
            ' permission or data check.
            frmParent.AudTx.Rollback() : frmParent.Tx.Rollback()
            frmParent.AudConn.Close() : frmParent.Conn.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim AuditNarration, AuditDes, CkDataErrorInd, response
        Dim BtnClick = e.Button
        If BtnClick.Equals(tbrClose) Then
            Me.Close()
        Else
            ' Commits the cell being edited so the grid values used by the checks, the save and
            ' the audit are current.
            AutoVoucherNo.CommitGridEdit(Me)
            Try

                ' The audit connection (DBIndex 1) and the remittance connection (DBIndex 5) each
                ' get their own transaction. Every early exit below must go through
                ' CancelTransactions.
                frmParent.DBIndex = 1
                DBCONN.AudCx()
                frmParent.AudConn.Open()
                frmParent.AudTx = frmParent.AudConn.BeginTransaction
                DBCONN.DBAudTransactions()

                frmParent.DBIndex = 5
                DBCONN.Cx()
                frmParent.Conn.Open()
                frmParent.Tx = frmParent.Conn.BeginTransaction
                DBCONN.DBTransactions()

                If BtnClick.Equals(tbrSave) Then
                    If Not frmParent.ChurchIncomeRemittanceSAV = 1 Then
                        MsgBox("User not allowed do SAVE operation", vbOKOnly + vbInformation, Me.Text)
                        CancelTransactions() : Exit Sub
                    Else
                        CkDataErrorInd = ""
                        ' CheckData reports a failure by setting CkDataErrorInd to "Y". It shows
                        ' its own message, so this branch only cancels.
                        CheckData(CkDataErrorInd)
                        If CkDataErrorInd = "Y" Then
                            CancelTransactions() : Exit Sub
                        End If
                        AddData()
                    End If
                End If

                If BtnClick.Equals(tbrDelete) Then
                    If Not frmParent.ChurchIncomeRemittanceDEL = 1 Then
                        MsgBox("User not allowed do Delete operation", vbOKOnly + vbInformation, Me.Text)
                        CancelTransactions() : Exit Sub
                    End If

                    response = MsgBox("Are you sure you want to delete the Record", vbOKCancel, Me.Text)
                    If response = vbCancel Then
                        CancelTransactions() : Exit Sub
                    Else
                        DeleteData()

                    End If

                End If
                'auditing
                AuditNarration = ""
                AuditDes = ""

                If BtnClick.Equals(tbrSave) Then AuditNarration = "Created New Remittance"
                If BtnClick.Equals(tbrDelete) Then AuditNarration = "Deleted Existing Remittance"

                ' The audit description records the date and declared total, then one segment per
                ' item. For example: "Remit Date=.../Amount=500.00/---Items Created---
                ' OfferingType=X/Amount=300.00".
                AuditDes = "Remit Date=" & dtpDate.Text & "/Amount=" & txtTotalAmount.Text

                For i = 0 To dgvRemittance.Rows.Count - 2
                    AuditDes = AuditDes & "/---Items Created--- OfferingType=" & dgvRemittance.Rows(i).Cells("clmOfferingType").Value _
                    & "/Amount=" & dgvRemittance.Rows(i).Cells("clmAmount").Value
                Next

                AutoVoucherNo.AuditTransaction("Remittance", AuditNarration, AuditDes)


                ' The audit transaction is committed first and then the remittance one. Any
                ' exception before this point rolls both back in the Catch.
                frmParent.AudTx.Commit()
                frmParent.Tx.Commit()
                frmParent.AudConn.Close()
                frmParent.Conn.Close()
                If BtnClick.Equals(tbrSave) Then
                    MsgBox("Remittance Saved Successfully", vbOKOnly + vbInformation, Me.Text)
                End If
                If BtnClick.Equals(tbrDelete) Then
                    MsgBox("Remittance Deleted Successfully", vbOKOnly + vbInformation, Me.Text)
                End If
            Catch ex As Exception
                MsgBox(ex.Message, vbInformation, Me.Text)
                Try
                    frmParent.AudTx.Rollback()
                    frmParent.Tx.Rollback()
                Catch ex1 As Exception
                    MsgBox(ex1.Message, vbInformation, Me.Text)
                End Try
            End Try
        End If
    End Sub

    Private Function SqlLiteral(ByVal value As Object) As String
        ' Doubles each single quote so a value can sit inside a quoted SQL literal; for example,
        ' it's becomes it''s. Null converts to an empty string.
        Return Replace(Convert.ToString(value), "'", "''")
    End Function

    ''' <summary>
    ''' Inserts follow the table's column order: company, date, serial, offering type, amount. The
    ''' header row uses serial '0' and an empty offering type. The date is written from the picker's
    ''' display text in the custom format set at load.
    ''' </summary>
    Private Sub AddData()
        ' A day saved again (called up by its date and changed) replaces its earlier rows.
        DeleteData()
        DBCONN.DBTransQuery("insert into Remittance values('" & SqlLiteral(frmParent.CoyCode) & "', " & _
                                        "'" & SqlLiteral(dtpDate.Text) & "','0','','" & CDbl(txtTotalAmount.Text) & "')")

        ' Uses the serial numbers from clmSN as renumbered by CalculateItemTotal, so saved items
        ' run from 1 with no gaps.
        For i = 0 To dgvRemittance.Rows.Count - 2
            DBCONN.DBTransQuery("insert into Remittance values('" & SqlLiteral(frmParent.CoyCode) & "', " & _
                                             "'" & SqlLiteral(dtpDate.Text) & "','" & SqlLiteral(dgvRemittance.Rows(i).Cells("clmSN").Value) & "', " & _
                                             "'" & SqlLiteral(dgvRemittance.Rows(i).Cells("clmOfferingType").Value) & "','" & CDbl(dgvRemittance.Rows(i).Cells("clmAmount").Value) & "')")

        Next
    End Sub

    Private Sub DeleteData()
        ' Removes the header and every item row for the company on the picked date. It runs inside
        ' the remittance transaction through DBTransQuery, so a later failure undoes it.
        DBCONN.DBTransQuery("delete from Remittance where CompanyCode='" & SqlLiteral(frmParent.CoyCode) & "' " & _
                       "and TransDate= " & ConvertDate(Format(dtpDate.Value, "yyyy/MM/dd")) & "")
    End Sub

    ''' <summary>
    ''' Stops at the first failed rule, shows its message and sets ErrorInd to "Y". The order is:
    ''' the date is not in the future, the total is numeric and greater than 0, the total equals the
    ''' item total, and each item has an offering type and a numeric amount. When every check
    ''' passes, ErrorInd is left unchanged.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)

        If dtpDate.Value > Now Then
            MsgBox("Remittance Date cannot be greater than Today")
            ' The picker is reset to the current time.
            dtpDate.Value = Now
            ErrorInd = "Y"
            Exit Sub
        ElseIf Not IsNumeric(txtTotalAmount.Text) Then
            MsgBox("Total Amount must be numeric", vbOKOnly + vbInformation, Me.Text)
            ' A non-numeric or non-positive total is reset to 0 so the user re-enters it.
            txtTotalAmount.Text = 0
            ErrorInd = "Y"
            Exit Sub
        ElseIf Not CDbl(txtTotalAmount.Text) > 0 Then
            MsgBox("Total Amount must be an amount GREATER THAN 0", vbOKOnly + vbInformation, Me.Text)
            txtTotalAmount.Text = 0
            ErrorInd = "Y"
            Exit Sub
        ElseIf Not CDbl(txtTotalAmount.Text) = CDbl(txtTotalItemAmount.Text) Then
            MsgBox("Total Amount must be equal to Total Amount on all Items", vbOKOnly + vbInformation, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        Else
            For i = 0 To dgvRemittance.Rows.Count - 2
                ' The offering type is checked against an empty string. The row number in the
                ' message counts from 1, matching clmSN.
                If dgvRemittance.Rows(i).Cells("clmOfferingType").Value = "" Then
                    MsgBox("Offering Type on Row-> " & i + 1 & " must not be blank", vbOKOnly + vbInformation, Me.Text)
                    ErrorInd = "Y"
                    Exit Sub
                ElseIf Not IsNumeric(dgvRemittance.Rows(i).Cells("clmAmount").Value) Then
                    MsgBox("Item Amount on Row-> " & i + 1 & " must be numeric", vbOKOnly + vbInformation, Me.Text)
                    ErrorInd = "Y"
                    Exit Sub
                End If
            Next
        End If

    End Sub
End Class
