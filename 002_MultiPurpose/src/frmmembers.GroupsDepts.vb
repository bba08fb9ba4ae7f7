' Resets the member entry screen and manages the member's group and department lists.
' ClearControls empties the ...Old fields, the input controls and the ArrGroup/ArrDept
' collections, and sets both date pickers to the system date shown on frmParent. The group and
' department buttons each add the chosen combo entry as a row unless its code is already listed,
' and double-clicking a row removes it. Choosing "New" in the nationality, state or LG combo hands
' the combo to AutoAddCodes. Leaving a non-empty member number runs ClearControls and then
' RetrieveData, so retrieval starts from a blank screen.
Partial Public Class frmmembers
    Inherits System.Windows.Forms.Form


    Private Sub ClearControls()
        ' The action flag and every ...Old field are emptied so nothing from the previously shown
        ' member carries over into the next record.
        VarAction = ""
        TitleOld = ""
        surnameOld = ""
        firstOld = ""
        otherNameOld = ""
        dobOld = ""
        SexOld = ""
        MaritalStatusOld = ""
        NationalityOld = ""
        StateOld = ""
        LgOld = ""
        addressOld = ""
        phoneOld = ""
        phone2Old = ""
        EmailOld = ""
        Email2Old = ""
        FaxOld = ""
        MembershipDateOld = ""
        BornAgainOld = ""

        ' The balance caption takes its date from the parent form's system date label, and the
        ' amount starts at 0 in Standard number format.
        lblCurBalance.Text = "Current Balance As At " & frmParent.lblSysDate.Text
        txtCurBalance.Text = Format(0, "Standard")

        PicMembers.Image = frmParent.PicNoImage.Image

        txtTitle.Text = ""
        txtsurname.Text = ""
        txtfirst.Text = ""
        txtotherName.Text = ""
        ' CDate throws if the parent's date label does not hold a parseable date. When called from
        ' txtMemberNo_LostFocus, that error is caught and shown.
        dtpdob.Value = CDate(frmParent.lblSysDate.Text)
        cmbsex.SelectedItem = Nothing
        cmbMaritalStatus.SelectedItem = Nothing
        ' Setting an empty SelectedValue clears the choice in these value-bound combos, where
        ' SelectedItem = Nothing is used for the others.
        cmbNationality.SelectedValue = ""
        cmbState.SelectedValue = ""
        cmbLg.SelectedValue = ""
        cmbGroup.SelectedValue = ""
        cmbDept.SelectedValue = ""
        cmbBornAgain.SelectedItem = Nothing

        txtaddress.Text = ""
        txtphone.Text = ""
        txtphone2.Text = ""
        txtEmail.Text = ""
        txtEmail2.Text = ""
        txtFax.Text = ""
        dtpMembershipDate.Value = CDate(frmParent.lblSysDate.Text)

        ' The backing collections are cleared together with the list views.
        ArrGroup.Clear()
        ArrDept.Clear()

        lvwGroup.Items.Clear()
        lvwDept.Items.Clear()
    End Sub
    Private Sub lvwGroup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwGroup.DoubleClick
        ' Double-clicking removes the focused row, which is the row that was double-clicked.
        lvwGroup.Items.Remove(lvwGroup.FocusedItem)
    End Sub
    Private Sub lvwGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwGroup.SelectedIndexChanged
    End Sub
    Private Sub lvwDept_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwDept.DoubleClick
        lvwDept.Items.Remove(lvwDept.FocusedItem)

    End Sub
    Private Sub lvwDept_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwDept.SelectedIndexChanged
    End Sub
    Private Sub btnGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGroup.Click
        ' An empty selected value means no group is chosen, so nothing is added.
        If cmbGroup.SelectedValue = "" Then Exit Sub

        For Each item In lvwGroup.Items
            ' Column 0 holds the group code. For example, if a row with code G1 is already listed
            ' and G1 is chosen again, the message is shown and no second row is added.
            If String.Format(item.SubItems(0).Text) = cmbGroup.SelectedValue Then
                MsgBox("Item Already in the list, please chose another item", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        Next

        ' Each row stores the code as its text and the combo's display text as the second column.
        li = lvwGroup.Items.Add(cmbGroup.SelectedValue)
        li.SubItems.Add(cmbGroup.Text)
    End Sub
    Private Sub btnDept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDept.Click
        If cmbDept.SelectedValue = "" Then Exit Sub

        For Each item In lvwDept.Items
            ' This is the same duplicate check as for groups, keyed on the department code in
            ' column 0.
            If String.Format(item.SubItems(0).Text) = cmbDept.SelectedValue Then
                MsgBox("Item Already in the list, please chose another item", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        Next

        li = lvwDept.Items.Add(cmbDept.SelectedValue)
        li.SubItems.Add(cmbDept.Text)
    End Sub

    Private Sub cmbNationality_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNationality.SelectedIndexChanged
    End Sub
    Private Sub cmbNationality_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNationality.SelectionChangeCommitted
        Dim strMsg
        ' The value "New" is handled as a request to add a nationality code through AutoAddCodes.
        ' Any non-empty strMsg afterwards is shown to the user.
        If cmbNationality.SelectedValue = "New" Then
            strMsg = ""
            AutoAddCodes.Nationality(cmbNationality, strMsg, "CHURCH", frmParent.ChurchSettingsEntDefDAT)
            If strMsg <> "" Then MsgBox(strMsg, MsgBoxStyle.Information, Me.Text)
        Else
        End If
    End Sub

    Private Sub cmbState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbState.SelectedIndexChanged
    End Sub
    Private Sub cmbState_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbState.SelectionChangeCommitted
        Dim strMsg
        ' The state combo follows the same "New" handling as nationality.
        If cmbState.SelectedValue = "New" Then
            strMsg = ""
            AutoAddCodes.State(cmbState, strMsg, "CHURCH", frmParent.ChurchSettingsEntDefDAT)
            If strMsg <> "" Then MsgBox(strMsg, MsgBoxStyle.Information, Me.Text)
        Else
        End If
    End Sub

    Private Sub cmbLg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLg.SelectedIndexChanged
    End Sub
    Private Sub cmbLg_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLg.SelectionChangeCommitted
        Dim strMsg
        ' The LG combo follows the same "New" handling as nationality.
        If cmbLg.SelectedValue = "New" Then
            strMsg = ""
            AutoAddCodes.LG(cmbLg, strMsg, "CHURCH", frmParent.ChurchSettingsEntDefDAT)
            If strMsg <> "" Then MsgBox(strMsg, MsgBoxStyle.Information, Me.Text)
        Else
        End If
    End Sub

    Private Sub txtMemberNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMemberNo.LostFocus
        Try
            ' A blank member number leaves the current screen untouched.
            If txtMemberNo.Text = "" Then Exit Sub
            ClearControls()
            RetrieveData()

        Catch ex As Exception
            ' Any exception from ClearControls or RetrieveData is shown as a plain message box
            ' instead of propagating.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtMemberNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMemberNo.TextChanged
    End Sub


End Class
