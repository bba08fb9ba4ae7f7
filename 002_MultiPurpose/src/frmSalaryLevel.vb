''' <summary>
''' Maintains salary levels, each a code and description plus a grid of pay items with annual
''' amounts, stored as one SalaryLevel row per grid line. Leaving the code box or choosing from the
''' lookup loads the level. The VarAction field then records what Save or Delete will do: ADD for an
''' unused code and DELETE once a record is loaded, switched to MODIFY on Save when edits are found.
''' ManageData validates, opens three transactions, replaces the stored rows by delete-then-insert,
''' writes an audit entry and commits. When AddItem is "Y" the form acts as a quick-add dialog that
''' hands the saved code back through frmParent.ComboBoxReturnedValue and closes.
''' </summary>
Public Class frmSalaryLevel
    ''' <summary>
    ''' An empty VarAction blocks both Save and Delete in the toolbar handler. AddItem "Y" selects
    ''' quick-add mode. SalaryLevelDescOld keeps the description as loaded so ModifyCheck can spot
    ''' edits.
    ''' </summary>
    Public VarAction, AddItem, SalaryLevelDescOld
    ''' <summary>
    ''' Loop counter shared by every For loop in the form.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Pay item codes and annual amounts as RetrieveData read them in SerialNo order, so
    ''' ModifyCheck can compare them with the grid position by position.
    ''' </summary>
    Public ArrPayItem As New ArrayList()
    Public ArrItemAmount As New ArrayList()
    Private Sub frmSalaryLevel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Call formProperties(Me)
            Me.DoubleBuffered = True
            Call ButtonImages("LookUp", btnLookup)
            tbrButtons.ImageList = frmParent.ImageList1
            VarAction = "ADD"
            Call LoadList()
            ' In quick-add mode the lookup is hidden and ClearControls empties VarAction, so
            ' nothing can be saved until a code is entered and RetrieveData finds it unused.
            If AddItem = "Y" Then
                btnLookup.Visible = False
                Call ClearControls()
            Else
                btnLookup.Visible = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    Private Sub LoadList()
        ' The source is cleared first so the column rebinds to the freshly loaded pay item table,
        ' showing descriptions while cells hold codes.
        clmPayItem.DataSource = Nothing
        LoadDataSets.PayItem("Load", "Y")
        clmPayItem.DataSource = frmParent.PayItemDs.Tables(0)
        clmPayItem.DisplayMember = "PayItemDesc"
        clmPayItem.ValueMember = "PayItemCode"
    End Sub
    ''' <summary>
    ''' Shows one message and sets ErrorInd to "Y" at the first problem found; ErrorInd is left as
    ''' passed when every check succeeds.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        If txtSalaryLevelCode.Text = "" Then
            MsgBox("Salary Level Code cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf txtSalaryLevelDesc.Text = "" Then
            MsgBox("Salary Level Description cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf dgvSalaryLevel.Rows.Count - 2 < 0 Then
            MsgBox("There must be at least one item for Pay Item", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        Else
            For i = 0 To dgvSalaryLevel.Rows.Count - 2
                If IsNumeric(dgvSalaryLevel.Rows(i).Cells("clmAnualAmount").Value) = False Then
                    MsgBox("Anual Amount on Row-> " & i + 1 & " must be numeric", MsgBoxStyle.Information, Me.Text)
                    ErrorInd = "Y"
                    Exit Sub
                End If
            Next i
        End If
    End Sub
    Private Sub AddData()
        ' Inserts one row per grid line in the column order company, code, description, pay item
        ' code, serial number, annual amount, inside the StockPost transaction opened by
        ' ManageData.
        For i = 0 To dgvSalaryLevel.Rows.Count - 2
            DBStockPostTransQuery("insert into SalaryLevel values('" & frmParent.CoyCode & "','" & txtSalaryLevelCode.Text.Replace("'", "''") & "', " & "'" & txtSalaryLevelDesc.Text.Replace("'", "''") & "','" & EscapeQuotes(dgvSalaryLevel.Rows(i).Cells("clmPayItem").Value) & "', " & "'" & EscapeQuotes(dgvSalaryLevel.Rows(i).Cells("clmSN").Value) & "','" & EscapeQuotes(dgvSalaryLevel.Rows(i).Cells("clmAnualAmount").Value) & "')")
        Next i
    End Sub
    Private Function EscapeQuotes(ByVal value As Object) As String
        ' Concatenating with "" turns a Nothing cell value into an empty string before single
        ' quotes are doubled for the SQL literal.
        Return ("" & value).Replace("'", "''")
    End Function
    Private Sub DeleteData()
        ' Removes every stored line of the level for the current company; for MODIFY, AddData then
        ' writes the grid lines back.
        DBStockPostTransQuery("delete from SalaryLevel where CompanyCode='" & frmParent.CoyCode & "' " & "and SalaryLevelCode='" & txtSalaryLevelCode.Text.Replace("'", "''") & "'")
    End Sub
    Private Sub ClearControls()
        ' The code text is kept so a following RetrieveData can query it; VarAction stays empty
        ' until RetrieveData sets it again.
        VarAction = ""
        SalaryLevelDescOld = ""
        ArrPayItem.Clear()
        ArrItemAmount.Clear()
        txtSalaryLevelDesc.Text = ""
        dgvSalaryLevel.Rows.Clear()
    End Sub
    Private Sub txtSalaryLevelCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalaryLevelCode.LostFocus
        Try
            ' Every exit from a non-empty code box discards unsaved grid edits and reloads from
            ' the database.
            If txtSalaryLevelCode.Text = "" Then Exit Sub
            Call ClearControls()
            Call RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub txtSalaryLevelCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalaryLevelCode.TextChanged

    End Sub
    ''' <summary>
    ''' Without stored rows the code is new and users with privilege 1 get ADD. With rows, quick-add
    ''' mode leaves VarAction empty so an existing code cannot be added again, users without
    ''' privilege 1 are refused, and others get DELETE and a filled form.
    ''' </summary>
    Private Sub RetrieveData()
        frmParent.DBIndex = 4
        Call Cx()
        frmParent.Conn.Open()
        Call DBSelect("select * from SalaryLevel where CompanyCode='" & frmParent.CoyCode & "' " & _
                      "and SalaryLevelCode='" & txtSalaryLevelCode.Text.Replace("'", "''") & "' order by SerialNo asc")
        If frmParent.display.HasRows = False Then
            frmParent.Conn.Close()
            If frmParent.PAYPayrollSpriviRix = 1 Then VarAction = "ADD"
        Else
            If AddItem = "Y" Then
                frmParent.Conn.Close()
            ElseIf frmParent.PAYPayrollSpriviRix <> 1 Then
                frmParent.Conn.Close()
                MsgBox("User not authorised to do Salary Level Enquiry", MsgBoxStyle.Information, Me.Text)
            Else
                If frmParent.PAYPayrollSpriviRix = 1 Then VarAction = "DELETE"
                While frmParent.display.Read
                    ' All rows carry the same description, so the value from the last row read
                    ' remains. Rows.Add fills the first three grid columns with serial number, pay
                    ' item and amount.
                    txtSalaryLevelDesc.Text = frmParent.display("SalaryLevelDesc")
                    dgvSalaryLevel.Rows.Add(frmParent.display("SerialNo"), frmParent.display("PayItemCode"), frmParent.display("AnualAmount"))
                    ArrPayItem.Add(frmParent.display("PayItemCode"))
                    ArrItemAmount.Add(frmParent.display("AnualAmount"))
                End While
                frmParent.Conn.Close()
                SalaryLevelDescOld = txtSalaryLevelDesc.Text
            End If
        End If
    End Sub

    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            ' Only privilege 1 may browse. The code box is cleared before the dialog, and
            ' RetrieveData then queries whatever code is in the box once the dialog closes.
            If frmParent.PAYPayrollSpriviRix <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If

            Call ClearControls()
            txtSalaryLevelCode.Text = ""
            frmSalaryLevelLK.Location = New Point(400, 600)
            frmSalaryLevelLK.ShowDialog()
            Call RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Select Case True
            Case e.Button Is tbrSave, e.Button Is tbrDelete
                ' An empty VarAction covers a missing privilege, a code already in use in
                ' quick-add mode and a form cleared after a save.
                If VarAction = "" Then
                    MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
        End Select

        Dim ModInd = "N"
        Select Case True
            Case e.Button Is tbrSave
                ' A loaded record reaches Save as DELETE. It becomes MODIFY only if ModifyCheck
                ' finds a difference; otherwise nothing is written.
                If VarAction = "DELETE" Then
                    Call ModifyCheck(ModInd)
                    If ModInd = "Y" Then
                        VarAction = "MODIFY"
                    Else
                        MsgBox("There are no changes made to the record, Save operation cancelled", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    End If
                End If
                Call ManageData()
            Case e.Button Is tbrDelete
                ' Delete needs a loaded record, since in ADD mode there is nothing stored to
                ' remove.
                If VarAction <> "DELETE" Then
                    MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                Call ManageData()
            Case e.Button Is tbrClose
                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' Sets ModInd to "Y" on any change to the description, the number of lines, or a line's pay
    ''' item or amount. Values are compared as text against the loaded lists in position order, so
    ''' reordering lines counts as a change.
    ''' </summary>
    Private Sub ModifyCheck(ByRef ModInd)
        If (txtSalaryLevelDesc.Text <> SalaryLevelDescOld) Then ModInd = "Y"

        ' Rows.Count - 1 leaves out the placeholder row, so 3 loaded items match 4 grid rows. Only
        ' when the counts match can the loop below index the lists by grid position.
        If dgvSalaryLevel.Rows.Count - 1 <> ArrPayItem.Count Then
            ModInd = "Y"
            Exit Sub
        End If

        For i = 0 To dgvSalaryLevel.Rows.Count - 2
            If dgvSalaryLevel.Rows(i).Cells("clmPayItem").Value <> ArrPayItem(i).ToString Then ModInd = "Y"
            If dgvSalaryLevel.Rows(i).Cells("clmAnualAmount").Value <> ArrItemAmount(i).ToString Then ModInd = "Y"
        Next i
    End Sub
    Private Sub ManageData()
        Dim ErrorInd, ActionCode
        Try
            ErrorInd = ""
            ' DELETE skips CheckData, so a loaded record can be removed even if its grid has since
            ' been left incomplete.
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                Call CheckData(ErrorInd)
                If ErrorInd = "Y" Then Exit Sub
            End If

            ' Deleting asks for confirmation, then checks the Staff on this level before any
            ' transaction is opened.
            If VarAction = "DELETE" Then
                ActionCode = MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text)
                If ActionCode = MsgBoxResult.Cancel Then Exit Sub
                frmParent.DBIndex = 4
                StockSelectCx()
                frmParent.StockSelectConn.Open()
                Call DBStockPostSelect("select StaffNo from Staff where CompanyCode='" & frmParent.CoyCode & "' " & "and SalaryLevel='" & txtSalaryLevelCode.Text.Replace("'", "''") & "'")
                ' Any staff row on this level stops the delete before a transaction is opened;
                ' VarAction in the message is always DELETE at this point.
                If frmParent.StockPostdisplay.HasRows Then
                    MsgBox("You can not " & VarAction & " a Salary Level Code that is attached to staff in the system. To Achieve this, you will need to first move " & "all the staff on this Salary Level Code to another Salary Level Code", MsgBoxStyle.Information, Me.Text)
                    frmParent.StockSelectConn.Close()
                    Exit Sub
                End If
                frmParent.StockSelectConn.Close()
            End If

            ' Three connections are opened, each with its own transaction: StockPost for the
            ' SalaryLevel rows, then Class, then audit. DBIndex is set to 4 or 1 before the
            ' matching connection helper runs.
            frmParent.DBIndex = 4
            Call StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            Call DBStockPostTransactions()

            Call ClassSelectCx()

            frmParent.DBIndex = 1
            Call ClassCx()
            frmParent.ClassConn.Open()
            frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
            Call DBClassTransactions()

            Call AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            Call DBAudTransactions()

            ' MODIFY replaces the whole level: every stored line is deleted, then the grid lines
            ' are inserted again with their current serial numbers.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then Call DeleteData()
            If VarAction = "ADD" Or VarAction = "MODIFY" Then Call AddData()

            Dim AuditType, AuditDetails
            AuditType = "" : AuditDetails = ""
            If VarAction = "ADD" Then AuditType = "Created New Salary Level"
            If VarAction = "MODIFY" Then AuditType = "Modified Existing Salary Level"
            If VarAction = "DELETE" Then AuditType = "Deleted Existing Salary Level"
            AuditDetails = "SalaryLevelCode=" & txtSalaryLevelCode.Text & "/" & "SalaryLevelDesc=" & txtSalaryLevelDesc.Text
            ' The audit text lists every grid line. For DELETE these are the lines loaded before
            ' the delete.
            For i = 0 To dgvSalaryLevel.Rows.Count - 2
                AuditDetails = AuditDetails & "/---Items Created--- PayItemCode=" & dgvSalaryLevel.Rows(i).Cells("clmPayItem").Value & "/AnualAmount=" & dgvSalaryLevel.Rows(i).Cells("clmAnualAmount").Value
            Next i
            Call AuditTransaction("Salary Level", AuditType, AuditDetails)

            ' Commits run only after all statements and the audit entry have executed, and the
            ' connections are closed only after all three commits.
            frmParent.StockTx.Commit()
            frmParent.ClassTx.Commit()
            frmParent.AudTx.Commit()
            frmParent.StockPostConn.Close()
            frmParent.ClassConn.Close()
            frmParent.AudConn.Close()

            ' Quick-add mode returns the saved code to the caller through ComboBoxReturnedValue
            ' and closes without a success message.
            If AddItem = "Y" Then
                frmParent.ComboBoxReturnedValue = txtSalaryLevelCode.Text
                Me.Close()
                Exit Sub
            End If
            If VarAction = "ADD" Then MsgBox("Salary Level Code-> " & txtSalaryLevelCode.Text & " Added Successfully", MsgBoxStyle.Information, Me.Text)
            If VarAction = "MODIFY" Then MsgBox("Salary Level Code-> " & txtSalaryLevelCode.Text & " Modified Successfully", MsgBoxStyle.Information, Me.Text)
            If VarAction = "DELETE" Then MsgBox("Salary Level Code-> " & txtSalaryLevelCode.Text & " Deleted Successfully", MsgBoxStyle.Information, Me.Text)
            Call ClearControls()
        Catch ex As Exception
            ' Any failure shows its message and rolls back the three transactions in opening
            ' order. A rollback that throws is reported by the inner handler, and the rollbacks
            ' after it are skipped.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Try
                frmParent.StockTx.Rollback()
                frmParent.ClassTx.Rollback()
                frmParent.AudTx.Rollback()
            Catch ex1 As Exception
                MsgBox(ex1.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try
    End Sub
    Private Sub dgvSalaryLevel_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSalaryLevel.CellContentClick

    End Sub
    Private Sub dgvSalaryLevel_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvSalaryLevel.DataError
        ' A stored pay item code that is missing from the loaded list is added to an unbound
        ' column's items, so the row still displays instead of raising; for a bound column the
        ' error is only passed over.
        If e.Exception.Message = "DataGridViewComboBoxCell value is not valid." Then
            Dim value As Object = dgvSalaryLevel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If Not DirectCast(dgvSalaryLevel.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Contains(value) Then
                If DirectCast(dgvSalaryLevel.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).DataSource Is Nothing Then DirectCast(dgvSalaryLevel.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Add(value)
                e.ThrowException = False
            End If
        Else
            ' Any other grid data error is only shown, and ThrowException is left as the grid set
            ' it.
            MsgBox(e.Exception.Message, MsgBoxStyle.Information, "Data Input Error")
        End If
    End Sub

    Private Sub dgvSalaryLevel_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvSalaryLevel.EditingControlShowing
        ' Column 1 is clmPayItem. Each edit wires the commit handler to the editing combo shown
        ' (Mono shows a new one per cell); removing it first keeps a reused combo from stacking a
        ' second handler.
        If dgvSalaryLevel.CurrentCell.ColumnIndex = 1 Then
            Dim comboBox As ComboBox = TryCast(e.Control, ComboBox)
            If comboBox IsNot Nothing Then
                RemoveHandler comboBox.SelectionChangeCommitted, AddressOf Me.dgvSalaryLevel_SelectionChangeCommitted
                AddHandler comboBox.SelectionChangeCommitted, AddressOf Me.dgvSalaryLevel_SelectionChangeCommitted
            End If
        End If
    End Sub
    ''' <summary>
    ''' Choosing the value "New" runs AutoAddCodes.PayItem to create a pay item. The column and the
    ''' editing combo are then rebound to the refreshed table, and the code returned in
    ''' ComboBoxReturnedValue is selected. The handler removes itself at the end so it fires once
    ''' per edit, though the early exits leave it attached.
    ''' </summary>
    Private Sub dgvSalaryLevel_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)
        If dgvSalaryLevel.CurrentCell.ColumnIndex = 1 Then
            Dim currentcomboBox As ComboBox = TryCast(sender, ComboBox)
            If currentcomboBox Is Nothing Then Return
            If Not currentcomboBox.SelectedValue = "" Then
                If currentcomboBox.SelectedValue = "New" Then
                    Dim ErrorMsg = ""
                    Call AutoAddCodes.PayItem(currentcomboBox, ErrorMsg, "Grid")
                    If Not ErrorMsg = "" Then
                        MsgBox(ErrorMsg, MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    Else
                        clmPayItem.DataSource = frmParent.PayItemDs.Tables(0)
                        clmPayItem.DisplayMember = "PayItemDesc"
                        clmPayItem.ValueMember = "PayItemCode"
                        currentcomboBox.DataSource = frmParent.PayItemDs.Tables(0)
                        currentcomboBox.SelectedValue = frmParent.ComboBoxReturnedValue
                        If currentcomboBox.SelectedValue = "" Then Exit Sub
                    End If
                End If
            End If
            RemoveHandler currentcomboBox.SelectionChangeCommitted, AddressOf Me.dgvSalaryLevel_SelectionChangeCommitted
        End If
    End Sub
    Private Sub dgvSalaryLevel_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvSalaryLevel.RowValidating
        Try
            ' EndEdit commits the cell being typed in before it is read. An empty amount becomes
            ' 0, and a non-numeric one keeps the row current with an error text until it is
            ' corrected.
            dgvSalaryLevel.EndEdit()
            If dgvSalaryLevel.CurrentRow.Cells("clmAnualAmount").Value = Nothing Then
                dgvSalaryLevel.CurrentRow.Cells("clmAnualAmount").Value = 0
            End If

            If Not IsNumeric(dgvSalaryLevel.CurrentRow.Cells("clmAnualAmount").Value) Then
                MsgBox("Anual Amount must be Numeric", MsgBoxStyle.Information, Me.Text)
                dgvSalaryLevel.CurrentRow.Cells("clmAnualAmount").ErrorText = "Anual Amount must be Numeric"
                e.Cancel = True
                Exit Sub
            Else
                dgvSalaryLevel.CurrentRow.Cells("clmAnualAmount").ErrorText = ""
            End If
            ' Renumbering runs only after the amount has passed the check.
            Call CalculateItemTotal()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub CalculateItemTotal()
        ' Despite its name this only renumbers serial numbers 1, 2, 3 in grid order, skipping the
        ' placeholder row; these numbers are saved as SerialNo.
        For i = 0 To dgvSalaryLevel.Rows.Count - 2
            dgvSalaryLevel.Rows(i).Cells("clmSN").Value = i + 1
        Next i
    End Sub

    Private Sub dgvSalaryLevel_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvSalaryLevel.UserDeletedRow
        ' Renumbers after a removal so serial numbers stay continuous.
        Call CalculateItemTotal()
    End Sub

    Private Sub dgvSalaryLevel_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvSalaryLevel.UserDeletingRow
        ' Asks before removing a filled line, with No as the default button; the placeholder row
        ' needs no confirmation.
        If Not e.Row.IsNewRow Then
            Dim Msg, Style, Response
            Msg = "Are you sure you want to Remove Pay Item from List?"
            Style = vbYesNo + vbQuestion + vbDefaultButton2
            Response = MsgBox(Msg, Style)
            If Response = vbNo Then
                e.Cancel = True
            End If
        End If
    End Sub
End Class
