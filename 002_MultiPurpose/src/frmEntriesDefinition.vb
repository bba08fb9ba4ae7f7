''' <summary>
''' Maintains the Entries lookup table (DB 1): one row per CompanyCode, EntryType and EntryCode,
''' with a Description and three ExtraInfo columns. Callers set TransSource (which entry types are
''' offered) and the EntriesENQ/DAT/MOD flags before Show. With AddItem "Y" the form adds one
''' entry of type AddItemEntType, hands its code back in frmParent.ComboBoxReturnedValue and
''' closes.
''' </summary>
Public Class frmEntriesDefinition
    ''' <summary>
    ''' The permission flags pass only when equal to 1. ENQ controls the list, DAT controls adding,
    ''' and MOD controls both editing and deleting, so an empty flag denies.
    ''' </summary>
    Public TransSource, EntriesENQ, EntriesDAT, EntriesMOD, AddItem, AddItemEntType As Object
    ''' <summary>
    ''' VarAction is "ADD" until a grid row is clicked, then "MODIFY". Save and Delete branch on it,
    ''' and ClearControls sets it back.
    ''' </summary>
    Dim VarAction As String = "ADD"

    ''' <summary>
    ''' Picks the entry types for the calling module by TransSource, ignoring case. For example,
    ''' "pos" gives 4 stock, Sales Service Man, Payment Mode, 4 customer and 4 personal types, which
    ''' is 14 items. An empty or unmatched source falls through to the full list of 27.
    ''' </summary>
    Private Function EntryTypes() As String()
        Dim Personal() As String = {"Countries", "State Of Origin", "Local Government", "Religion"}
        Dim Stock() As String = {"Stock Locations", "Item Group", "Item SubGroup", "Item Brand"}
        Dim Customer() As String = {"Colour", "Size", "Rating", "Category"}
        ' Appending "" makes an unset TransSource an empty string, so it reaches the full list
        ' instead of failing.
        Select Case UCase(TransSource & "")
            Case "INVENTORY"
                Return Stock
            Case "POS"
                Return Stock.Concat({"Sales Service Man", "Payment Mode"}).Concat(Customer).Concat(Personal).ToArray()
            Case "ARP"
                Return (New String() {"Sales Man"}).Concat(Customer).Concat(Personal).ToArray()
            Case "PAYROLL"
                Return (New String() {"Department", "Designation"}).Concat(Personal).ToArray()
            Case "SCHOOL"
                Return (New String() {"Student Class", "Student Sub Class", "Subjects", "Academic Session"}).Concat(Personal).ToArray()
            Case "CHURCH"
                Return (New String() {"Church Groups", "Church Departments", "Church Branch Type", "Offering Type"}).Concat(Personal).ToArray()
            Case "WEIGHTBRIDGE"
                Return (New String() {"Vehicle"}).Concat(Personal).ToArray()
            Case "GL"
                ' GL gets only Currency, without the personal types the other modules add.
                Return New String() {"Currency"}
        End Select
        ' System administration sees every type.
        Return (New String() {"Currency", "Sales Man", "Sales Service Man", "Payment Mode", "Department", "Designation", "Vehicle", _
                              "Student Class", "Student Sub Class", "Subjects", "Academic Session", _
                              "Church Groups", "Church Departments", "Church Branch Type", "Offering Type"}).Concat(Stock).Concat(Customer).Concat(Personal).ToArray()
    End Function

    Private Sub frmEntriesDefinition_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The lists are set up each time the form is shown, since a dialog closed by one caller can be
    ''' shown again by the next with other fields.
    ''' </summary>
    Private Sub frmEntriesDefinition_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Hiding the form also raises VisibleChanged, and leaving here stops the lists from being
        ' rebuilt as the form closes.
        If Not Me.Visible Then Exit Sub
        Try
            cmbEntryType.Enabled = True
            btnDelete.Enabled = True
            ' The list is cleared before AddRange so types from an earlier caller do not pile up.
            cmbEntryType.Items.Clear()
            cmbEntryType.Items.AddRange(EntryTypes())
            If AddItem = "Y" Then
                ' The caller's type is added when TransSource does not offer it, so add mode works
                ' for any type. The combo and Delete are then locked, so only that one type can be
                ' added.
                If Not cmbEntryType.Items.Contains(AddItemEntType & "") Then cmbEntryType.Items.Add(AddItemEntType & "")
                cmbEntryType.SelectedItem = AddItemEntType & ""
                cmbEntryType.Enabled = False
                btnDelete.Enabled = False
            ElseIf cmbEntryType.Items.Count > 0 Then
                ' After Items.Clear the selected index is -1, so this selection raises
                ' SelectedIndexChanged, which loads the grid.
                cmbEntryType.SelectedIndex = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub frmEntriesDefinition_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The default instance keeps its fields, so the add mode is cleared for the next caller.
        AddItem = ""
        AddItemEntType = ""
    End Sub

    Private Sub cmbEntryType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEntryType.SelectedIndexChanged
        Try
            ' The captions are reset first so a renamed label from the previous type does not
            ' stay. Only Currency, Item Group and Payment Mode rename them.
            lblExtra1.Text = "Extra Info 1" : lblExtra2.Text = "Extra Info 2" : lblExtra3.Text = "Extra Info 3"
            Select Case cmbEntryType.SelectedItem & ""
                Case "Currency"
                    lblExtra1.Text = "Float Value Desc."
                Case "Item Group"
                    lblExtra1.Text = "Inventory GL Acct"
                Case "Payment Mode"
                    lblExtra2.Text = "Debit GL Account"
                    lblExtra3.Text = "Second GL Account"
            End Select
            ' Changing the type drops any entry being edited, so its code and VarAction cannot
            ' carry over into another type.
            ClearControls()
            LoadGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub LoadGrid()
        ' The grid is emptied before the permission test, so a user without enquiry rights sees an
        ' empty list rather than stale rows.
        dgvEntries.Rows.Clear()
        ' Enquiry permission shows the list. The add-item dialog shows it too, since the caller's
        ' list already holds the same entries.
        If EntriesENQ <> 1 And AddItem <> "Y" Then Exit Sub
        ' DBIndex is set to 1 before DBCONN.Cx, the same order used wherever this form reaches
        ' database 1.
        frmParent.DBIndex = 1
        DBCONN.Cx()
        frmParent.Conn.Open()
        Try
            ' The two placeholders bind by position: company code first, then entry type. Sorting
            ' by Description sets the grid order.
            Dim rd As Object = PostVouchers.PostCommand(frmParent.Conn, Nothing, "select * from Entries where CompanyCode=? and EntryType=? order by Description", _
                                                       frmParent.CoyCode & "", cmbEntryType.SelectedItem & "").ExecuteReader()
            While rd.Read()
                dgvEntries.Rows.Add(rd("EntryCode") & "", rd("Description") & "", rd("ExtraInfo1") & "", rd("ExtraInfo2") & "", rd("ExtraInfo3") & "")
            End While
            ' The reader is closed before the Finally block closes the connection, and on any
            ' error the Finally block still closes it.
            rd.Close()
        Finally
            frmParent.Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Puts the form back to adding a new entry. The code box becomes editable again because only a
    ''' new entry may set its code.
    ''' </summary>
    Private Sub ClearControls()
        VarAction = "ADD"
        txtCode.Text = "" : txtDescription.Text = "" : txtExtra1.Text = "" : txtExtra2.Text = "" : txtExtra3.Text = ""
        txtCode.ReadOnly = False
    End Sub

    Private Sub dgvEntries_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEntries.CellClick
        ' Header clicks give RowIndex -1. In add mode rows cannot be picked, so VarAction stays
        ' "ADD" and Save can only insert.
        If e.RowIndex < 0 Or AddItem = "Y" Then Exit Sub
        Dim r As DataGridViewRow = dgvEntries.Rows(e.RowIndex)
        txtCode.Text = r.Cells("clmCode").Value & ""
        txtDescription.Text = r.Cells("clmDesc").Value & ""
        txtExtra1.Text = r.Cells("clmExtra1").Value & ""
        txtExtra2.Text = r.Cells("clmExtra2").Value & ""
        txtExtra3.Text = r.Cells("clmExtra3").Value & ""
        ' The code is part of the key (with company and entry type) used in the update's WHERE
        ' clause, so it is locked while editing.
        txtCode.ReadOnly = True
        VarAction = "MODIFY"
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ClearControls()
        txtCode.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim EntryType As String = cmbEntryType.SelectedItem & ""
        Dim Code As String = Trim(txtCode.Text)
        Try
            ' Each action checks its own right: adding needs EntriesDAT = 1, and modifying needs
            ' EntriesMOD = 1.
            If VarAction = "ADD" And EntriesDAT <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
            End If
            If VarAction = "MODIFY" And EntriesMOD <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
            End If
            If EntryType = "" Then MsgBox("Please select the entry type", MsgBoxStyle.Information, Me.Text) : Exit Sub
            ' "New" is refused as a code as well as blank.
            If Code = "" Or Code = "New" Then MsgBox("Please enter a valid code", MsgBoxStyle.Information, Me.Text) : Exit Sub
            If Trim(txtDescription.Text) = "" Then MsgBox("Description cannot be blank", MsgBoxStyle.Information, Me.Text) : Exit Sub

            If VarAction = "ADD" Then
                Dim ErrorInd As Object = "", Msg As Object = ""
                ' The plan's limits on currencies and locations stay in force.
                If EntryType = "Currency" Then ValidateRestrictions.MultiCurrency(ErrorInd, Msg)
                If EntryType = "Stock Locations" Then ValidateRestrictions.SalesLocationTest(ErrorInd, Msg)
                If ErrorInd = "Y" Then MsgBox(Msg, MsgBoxStyle.Information, Me.Text) : Exit Sub
                frmParent.DBIndex = 1
                DBCONN.Cx()
                frmParent.Conn.Open()
                Dim Found As Object
                Try
                    ' The duplicate test runs on the plain connection before the audited
                    ' transaction opens. Adding an existing code to the same type, such as a
                    ' second "NG" under Countries, stops at the count check below.
                    Found = PostVouchers.PostCommand(frmParent.Conn, Nothing, "select count(*) from Entries where CompanyCode=? and EntryType=? and EntryCode=?", _
                                                    frmParent.CoyCode & "", EntryType, Code).ExecuteScalar()
                Finally
                    frmParent.Conn.Close()
                End Try
                ' Val turns the count, or an empty result, into a number.
                If Val(Found & "") > 0 Then MsgBox("Code-> " & Code & " already exists for " & EntryType, MsgBoxStyle.Information, Me.Text) : Exit Sub
            End If

            frmParent.DBIndex = 1
            ' Writes go through AudConn under AudTx, and DBCONN.DBAudTransactions is called only
            ' after the transaction has begun.
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()
            If VarAction = "ADD" Then
                ' The insert has no column list, so the seven values follow the table's column
                ' order: company, type, code, description and the three extra fields.
                PostVouchers.PostCommand(frmParent.AudConn, frmParent.AudTx, "insert into Entries values(?,?,?,?,?,?,?)", frmParent.CoyCode & "", EntryType, Code, _
                                        Trim(txtDescription.Text), txtExtra1.Text, txtExtra2.Text, txtExtra3.Text).ExecuteNonQuery()
            Else
                ' The four SET values bind first, then the three key values of the WHERE clause,
                ' matching the placeholder order.
                PostVouchers.PostCommand(frmParent.AudConn, frmParent.AudTx, "update Entries set Description=?, ExtraInfo1=?, ExtraInfo2=?, ExtraInfo3=? " & _
                                        "where CompanyCode=? and EntryType=? and EntryCode=?", Trim(txtDescription.Text), txtExtra1.Text, txtExtra2.Text, txtExtra3.Text, _
                                        frmParent.CoyCode & "", EntryType, Code).ExecuteNonQuery()
            End If
            ' The audit entry is written before Commit, so if it throws, the Catch rolls the
            ' change back.
            AutoVoucherNo.AuditTransaction("Entries Definition", IIf(VarAction = "ADD", "Created New ", "Modified Existing ") & EntryType, _
                                           "EntryType=" & EntryType & "/Code=" & Code & "/Desc=" & txtDescription.Text)
            frmParent.AudTx.Commit()
            frmParent.AudConn.Close()
            MsgBox(EntryType & " with Code-> " & Code & IIf(VarAction = "ADD", " Added", " Modified") & " Successfully", MsgBoxStyle.Information, Me.Text)
            ' In add mode the new code goes back to the caller through
            ' frmParent.ComboBoxReturnedValue, and closing raises FormClosed, which clears the add
            ' mode.
            If AddItem = "Y" Then
                frmParent.ComboBoxReturnedValue = Code
                Me.Close()
                Exit Sub
            End If
            ClearControls()
            LoadGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' Rollback and Close sit in their own Try because the failure may come before the
            ' transaction began or after it closed. Errors here are swallowed, so the user sees
            ' only the first message.
            Try
                frmParent.AudTx.Rollback()
                frmParent.AudConn.Close()
            Catch ex1 As Exception
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Deleting needs the modify right and an entry picked from the grid, which sets VarAction to
    ''' "MODIFY".
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim EntryType As String = cmbEntryType.SelectedItem & ""
        Dim Code As String = Trim(txtCode.Text)
        Try
            If EntriesMOD <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
            End If
            If VarAction <> "MODIFY" Then MsgBox("Please select the entry to delete from the list", MsgBoxStyle.Information, Me.Text) : Exit Sub
            ' The base currency, matched against frmParent.BaseCurrencyCode, cannot be deleted.
            If EntryType = "Currency" And Code = frmParent.BaseCurrencyCode & "" Then
                MsgBox("The base currency cannot be deleted", MsgBoxStyle.Information, Me.Text) : Exit Sub
            End If
            If EntryType = "Payment Mode" Then
                Dim Msg As Object = ""
                ' The Payment Mode check works against database 3, prepared through DBCONN.Cx3.
                ' Any non-empty Msg blocks the delete.
                frmParent.DBIndex = 3
                DBCONN.Cx3()
                ValidateRestrictions.PaymentModeDelete(Code, Msg)
                If Msg <> "" Then MsgBox(Msg, MsgBoxStyle.Information, Me.Text) : Exit Sub
            End If
            ' Only Cancel stops the delete; OK carries on.
            If MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Cancel Then Exit Sub
            frmParent.DBIndex = 1
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()
            ' The delete uses the same three-part key as the update: company, entry type and code.
            PostVouchers.PostCommand(frmParent.AudConn, frmParent.AudTx, "delete from Entries where CompanyCode=? and EntryType=? and EntryCode=?", _
                                    frmParent.CoyCode & "", EntryType, Code).ExecuteNonQuery()
            AutoVoucherNo.AuditTransaction("Entries Definition", "Deleted Existing " & EntryType, "EntryType=" & EntryType & "/Code=" & Code & "/Desc=" & txtDescription.Text)
            frmParent.AudTx.Commit()
            frmParent.AudConn.Close()
            MsgBox(EntryType & " with Code-> " & Code & " Deleted Successfully", MsgBoxStyle.Information, Me.Text)
            ClearControls()
            LoadGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Try
                frmParent.AudTx.Rollback()
                frmParent.AudConn.Close()
            Catch ex1 As Exception
            End Try
        End Try
    End Sub
End Class
