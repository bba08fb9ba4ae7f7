''' <summary>
''' Lookup form that lists one company's members in a grid and narrows the list as the user picks a
''' filter radio button and then types or selects a value. Each filter handler builds a SELECT on
''' Members limited to frmParent.CoyCode and passes it to SearchMembers, which opens frmParent.Conn,
''' runs the query through DBSelect, refills the grid from frmParent.display and closes the
''' connection. PublicStrquery holds the unfiltered query built in Load, and handlers rerun it
''' whenever their filter is cleared. Double-clicking a row copies its member number into
''' frmmembers.txtMemberNo and closes the form.
''' </summary>
Public Class frmMembersLK
    ''' <summary>
    ''' PublicStrquery keeps the full surname-ordered query for resets, and PageLoad is "Y" only
    ''' while Load assigns the picker's first date, so that dtpDob_ValueChanged ignores that
    ''' assignment.
    ''' </summary>
    Public PublicStrquery, PageLoad
    Private Sub frmMembersLK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            Me.Size = New Size(730, 615)
            dtpDob.Format = DateTimePickerFormat.Custom
            dtpDob.CustomFormat = frmParent.Dateformat
            ' The flag must be set before Value is assigned and cleared after it, or ValueChanged
            ' would run a query before the first full list is loaded.
            PageLoad = "Y"
            ' The label text is a string, so it is converted implicitly to a Date here and must
            ' parse as one.
            dtpDob.Value = frmParent.lblSysDate.Text
            PageLoad = ""
            ' With no radio checked, no filter control is meant to be active when the form opens.
            radMemberNumber.Checked = False
            radSurname.Checked = False
            radFirstName.Checked = False
            radDob.Checked = False
            radSex.Checked = False
            radMaritalStatus.Checked = False
            radNationality.Checked = False
            radState.Checked = False
            radLg.Checked = False
            ' DBIndex is assigned before Cx() runs, and both happen before the first SearchMembers
            ' call.
            frmParent.DBIndex = 5
            Cx()
            ' This is the same column list as every filter query, but it has no criterion beyond
            ' the company and is sorted by surname.
            PublicStrquery = "select MemberNo,Surname,FirstName,DateOfBirth, Sex from Members where CompanyCode='" & frmParent.CoyCode & "' order by Surname ASC"
            SearchMembers(PublicStrquery)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)

        End Try


    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Expects frmParent.Conn to be closed on entry, because it opens the connection itself. Close
    ''' runs whether or not every row has been read.
    ''' </summary>
    Private Sub SearchMembers(ByVal Strquery)
        frmParent.Conn.Open()
        Try
        Call DBSelect(Strquery)
        ' The grid is cleared only after DBSelect returns. If it throws, the old rows stay,
        ' Finally closes the connection and the caller's Catch shows the message.
        Me.dgvMembers.Rows.Clear()
        While frmParent.display.Read = True
            ' The cells are added in grid-column order: member number, surname, first name, birth
            ' date and sex. A birth date of 5 March 1990 is shown as 05/Mar/1990.
            dgvMembers.Rows.Add(frmParent.display("MemberNo"), _
            frmParent.display("Surname"), _
            frmParent.display("FirstName"), _
          Format(frmParent.display("DateOfBirth"), "dd/MMM/yyyy"), _
          frmParent.display("Sex"))

        End While
        Finally
            frmParent.Conn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The Else branch runs when this radio loses its check. Blanking the text raises TextChanged,
    ''' whose handler reloads the full list.
    ''' </summary>
    Private Sub radMemberNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMemberNumber.CheckedChanged
        If radMemberNumber.Checked = True Then
            txtMemberNumber.Enabled = True
        Else
            txtMemberNumber.Enabled = False
            txtMemberNumber.Text = ""
        End If
    End Sub

    Private Sub radSurname_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSurname.CheckedChanged
        If radSurname.Checked = True Then
            txtSurname.Enabled = True
        Else
            txtSurname.Enabled = False
            txtSurname.Text = ""
        End If
    End Sub

    Private Sub radFirstName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radFirstName.CheckedChanged
        If radFirstName.Checked = True Then
            txtFirstName.Enabled = True
        Else
            txtFirstName.Enabled = False
            txtFirstName.Text = ""
        End If
    End Sub

    Private Sub radDob_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDob.CheckedChanged
        If radDob.Checked = True Then
            dtpDob.Enabled = True
        Else
            dtpDob.Enabled = False
            ' This raises ValueChanged if the picker held another date, which reloads the full
            ' list.
            dtpDob.Value = frmParent.lblSysDate.Text
        End If
    End Sub

    ''' <summary>
    ''' Clearing the selection sets the index to -1, which raises SelectedIndexChanged. That handler
    ''' then treats Nothing as "" and reloads the full list.
    ''' </summary>
    Private Sub radSex_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSex.CheckedChanged
        If radSex.Checked = True Then
            cmbsex.Enabled = True
        Else
            cmbsex.Enabled = False
            cmbsex.SelectedItem = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Marital status, nationality, state and local government filter on columns that the grid does
    ''' not display.
    ''' </summary>
    Private Sub radMaritalStatus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMaritalStatus.CheckedChanged
        If radMaritalStatus.Checked = True Then
            cmbMaritalStatus.Enabled = True
        Else
            cmbMaritalStatus.Enabled = False
            cmbMaritalStatus.SelectedItem = Nothing
        End If
    End Sub

    Private Sub radNationality_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radNationality.CheckedChanged
        If radNationality.Checked = True Then
            cmbNationality.Enabled = True
        Else
            cmbNationality.Enabled = False
            cmbNationality.SelectedItem = Nothing
        End If
    End Sub

    Private Sub radState_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radState.CheckedChanged
        If radState.Checked = True Then
            cmbState.Enabled = True
        Else
            cmbState.Enabled = False
            cmbState.SelectedItem = Nothing
        End If
    End Sub

    Private Sub radLg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radLg.CheckedChanged
        If radLg.Checked = True Then
            cmbLg.Enabled = True
        Else
            cmbLg.Enabled = False
            cmbLg.SelectedItem = Nothing
        End If
    End Sub

    Private Sub txtMemberNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMemberNumber.TextChanged
        Dim Strquery
        Try
            ' This is a prefix match, so typing "12" finds member numbers starting with 12. Single
            ' quotes in the input are doubled so they stay inside the SQL literal.
            Strquery = "select MemberNo,Surname,FirstName,DateOfBirth, Sex from Members where CompanyCode='" & frmParent.CoyCode & "' " & "and MemberNo like '" & Replace(txtMemberNumber.Text, "'", "''") & "%" & "'"
            SearchMembers(Strquery)
            ' Empty text makes the query above LIKE '%', which matches every non-null number but
            ' has no ordering. Rerunning PublicStrquery restores the surname-sorted list, at the
            ' cost of a second query.
            If txtMemberNumber.Text = "" Then
                SearchMembers(PublicStrquery)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub txtSurname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSurname.TextChanged
        Dim Strquery
        Try
            ' Surname prefix search follows the same pattern as the member-number handler,
            ' including the reload of the full list when the box is emptied.
            Strquery = "select MemberNo,Surname,FirstName,DateOfBirth, Sex from Members where CompanyCode='" & frmParent.CoyCode & "' " & "and Surname like '" & Replace(txtSurname.Text, "'", "''") & "%" & "'"
            SearchMembers(Strquery)
            If txtSurname.Text = "" Then
                SearchMembers(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub txtFirstName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirstName.TextChanged
        Dim Strquery
        Try
            ' First-name prefix search follows the same pattern; when the box is emptied, two
            ' queries run.
            Strquery = "select MemberNo,Surname,FirstName,DateOfBirth, Sex from Members where CompanyCode='" & frmParent.CoyCode & "' " & "and FirstName like '" & Replace(txtFirstName.Text, "'", "''") & "%" & "'"
            SearchMembers(Strquery)
            If txtFirstName.Text = "" Then
                SearchMembers(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub dtpDob_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDob.ValueChanged
        Dim Strquery
        Try
            ' This skips the date assignment made during Load.
            If PageLoad = "Y" Then
                Exit Sub
            ElseIf radDob.Checked = False Then
                SearchMembers(PublicStrquery)
            Else
                ' This is an exact-date match. For 5 March 1990 the string "1990/03/05" goes to
                ' ConvertDate, and its result is inserted without quotes, so ConvertDate must
                ' return a literal the database accepts as a date.
                Strquery = "select MemberNo,Surname,FirstName,DateOfBirth, Sex from Members where CompanyCode='" & frmParent.CoyCode & "' " & "and DateOfBirth= " & ConvertDate(Format(dtpDob.Value, "yyyy/MM/dd")) & ""
                SearchMembers(Strquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub cmbsex_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbsex.SelectedIndexChanged
        Dim Strquery
        Try
            ' In VB, a SelectedItem of Nothing compares equal to "", so the clearing done by
            ' radSex_CheckedChanged lands here and reloads the full list.
            If cmbsex.SelectedItem = "" Then
                SearchMembers(PublicStrquery)
                Exit Sub
            Else
                ' Unlike the text boxes, the combo filters test for equality, not LIKE, so the
                ' item text must match the stored value exactly.
                Strquery = "select MemberNo,Surname,FirstName,DateOfBirth, Sex from Members where CompanyCode='" & frmParent.CoyCode & "' " & "and Sex= '" & Replace(CStr(cmbsex.SelectedItem), "'", "''") & "'"
                SearchMembers(Strquery)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub cmbMaritalStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMaritalStatus.SelectedIndexChanged
        Dim Strquery
        Try
            ' A cleared selection reloads the unfiltered, surname-ordered list instead of querying
            ' with an empty status.
            If cmbMaritalStatus.SelectedItem = "" Then
                SearchMembers(PublicStrquery)
                Exit Sub
            Else
                Strquery = "select MemberNo,Surname,FirstName,DateOfBirth, Sex from Members where CompanyCode='" & frmParent.CoyCode & "' " & "and MaritalStatus= '" & Replace(CStr(cmbMaritalStatus.SelectedItem), "'", "''") & "'"
                SearchMembers(Strquery)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmbNationality_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNationality.SelectedIndexChanged
        Dim Strquery
        Try
            ' The same reset-or-filter pattern applies, keyed on the Nationality column.
            If cmbNationality.SelectedItem = "" Then
                SearchMembers(PublicStrquery)
                Exit Sub
            Else
                Strquery = "select MemberNo,Surname,FirstName,DateOfBirth, Sex from Members where CompanyCode='" & frmParent.CoyCode & "' " & "and Nationality= '" & Replace(CStr(cmbNationality.SelectedItem), "'", "''") & "'"
                SearchMembers(Strquery)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub cmbState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbState.SelectedIndexChanged
        Dim Strquery
        Try
            ' The selected state is compared with the StateOfOrigin column.
            If cmbState.SelectedItem = "" Then
                SearchMembers(PublicStrquery)
                Exit Sub
            Else
                Strquery = "select MemberNo,Surname,FirstName,DateOfBirth, Sex from Members where CompanyCode='" & frmParent.CoyCode & "' " & "and StateOfOrigin= '" & Replace(CStr(cmbState.SelectedItem), "'", "''") & "'"
                SearchMembers(Strquery)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub cmbLg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLg.SelectedIndexChanged
        Dim Strquery
        Try
            ' The selected item is compared with the LocalGovt column.
            If cmbLg.SelectedItem = "" Then
                SearchMembers(PublicStrquery)
                Exit Sub
            Else
                Strquery = "select MemberNo,Surname,FirstName,DateOfBirth, Sex from Members where CompanyCode='" & frmParent.CoyCode & "' " & "and LocalGovt= '" & Replace(CStr(cmbLg.SelectedItem), "'", "''") & "'"
                SearchMembers(Strquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub dgvMembers_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMembers.CellContentClick

    End Sub

    Private Sub dgvMembers_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvMembers.MouseDoubleClick
        ' A double-click outside any row can leave CurrentRow empty, and this guard prevents the
        ' Cells access from failing.
        If dgvMembers.CurrentRow Is Nothing Then Exit Sub
        ' Cells(0) holds MemberNo because SearchMembers adds it first. The value is written to the
        ' frmmembers default instance before this form closes.
        frmmembers.txtMemberNo.Text = dgvMembers.CurrentRow.Cells(0).Value
        Me.Close()
    End Sub

    Private Sub btnShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowList.Click
        ' This toggles the width between the 730 set in Load and 1030. If the form has been
        ' resized to any other size, neither branch matches and the button does nothing.
        If Me.Size = New Size(730, 615) Then
            Me.Size = New Size(1030, 615)
        ElseIf Me.Size = New Size(1030, 615) Then
            Me.Size = New Size(730, 615)
        End If

    End Sub

End Class
