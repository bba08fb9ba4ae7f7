' Validates and resets the student management form. CheckData tests the required fields in a fixed
' order and stops at the first one that fails: it shows a message and sets the caller's ByRef flag
' to "Y". It then looks up an optional parent ID in the database. ClearControls empties every
' input, and the stored "Old" values are emptied through ClearOldControls. When the student number
' field loses focus with text in it, the form is cleared first and RetrieveData is then called.
Partial Public Class frmStudentMgt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ErrorInd is only ever set to "Y" here and is never reset. The caller must clear it
    ''' beforehand and test it afterward. Only one message appears per call, so a form with a blank
    ''' surname and a blank first name reports only the surname.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        If txtStudentNo.Text = "" Then
            MsgBox("Student Number cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If


        If txtsurname.Text = "" Then
            MsgBox("Student Surname field cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If


        If txtfirst.Text = "" Then
            MsgBox("Student First name field cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If cmbclass.SelectedValue = "" Then
            MsgBox("Student Class field cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        ' A sub class is required only when the list holds more than one item. With a single item
        ' the blank check is skipped.
        If cmbSubClass.Items.Count > 1 AndAlso cmbSubClass.SelectedValue = "" Then
            MsgBox("Student Sub Class field cannot be blank since we have entries in the Sub Class Field", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        'If No Parent ID is supplied then skip this check, but if a parent ID was supplied, then Check if the parent is valid
        If txtParentID.Text <> "" Then
            frmParent.DBIndex = 6
            Call DBCONN.Cx()
            frmParent.Conn.Open()

            ' Single quotes in the company code and parent ID are doubled so each value stays
            ' inside its SQL string literal. For example, O'Neil becomes O''Neil.
            Call DBCONN.DBSelect("select UserId from Parents where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' " & _
                                 "and UserId='" & Replace(txtParentID.Text, "'", "''") & "'")

            ' The lookup result is read through frmParent.display. If Read returns False, no row
            ' matched this company and user ID. The connection is closed on both branches before
            ' leaving.
            If frmParent.display.Read = False Then   'Sends out a message if the parent ID supplied is not valid
                MsgBox("Parent ID supplied is not recognised in the system, please leave blank if you cannot supply a valid parent ID", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                frmParent.Conn.Close()
                Exit Sub
            Else
                frmParent.Conn.Close()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Used both before loading a student and to blank the form. Combo selections are set to "" or
    ''' Nothing so no stale choice stays selected.
    ''' </summary>
    Private Sub ClearControls()
        VarAction = ""
        txtStatus.Text = ""
        txtParentID.Text = ""
        ParentIDOld = ""
        TitleOld = ""
        surnameOld = ""
        surnameOld2 = ""
        firstOld = ""
        firstOld2 = ""
        otherNameOld = ""
        otherNameOld2 = ""

        cmbclass.SelectedValue = ""
        cmbSubClass.SelectedValue = ""
        cmbReligion.SelectedValue = ""

        cmbNationality.SelectedValue = ""
        cmbNationality2.SelectedValue = ""
        cmbState.SelectedValue = ""
        cmbState2.SelectedValue = ""
        cmbLg.SelectedValue = ""
        cmbLg2.SelectedValue = ""

        PreviousSchool1Old = ""
        PreviousSchool2Old = ""

        ' Both pictures fall back to the parent form's placeholder image.
        PicStudent.Image = frmParent.PicNoImage.Image
        PicParent.Image = frmParent.PicNoImage.Image
        cmbclass.Enabled = False

        txtTitle.Text = ""
        txtsurname.Text = ""
        txtfirst.Text = ""
        txtotherName.Text = ""
        txtsurname2.Text = ""
        txtfirst2.Text = ""
        txtotherName2.Text = ""
        dtpdob.Value = "01/01/1900"
        ' The registration date and the balance caption both take the system date shown on the
        ' parent form.
        dtpRegDate.Value = frmParent.lblSysDate.Text

        cmbdisability.SelectedItem = Nothing
        cmbsex.SelectedItem = Nothing

        cmbMaritalStatus.SelectedItem = Nothing

        lblCurBalance.Text = "Current Balance As At " & frmParent.lblSysDate.Text
        txtCurBalance.Text = Format(0, "Standard")


        txtPreviousSchool1.Text = ""
        txtPreviousSchool2.Text = ""

        txtHomeAddress.Text = ""
        txtOfficeAddress.Text = ""

        txtphone.Text = ""
        txtphone2.Text = ""
        txtEmail.Text = ""
        txtEmail2.Text = ""
        txtFax.Text = ""
        txtBB.Text = ""
        txtFacebook.Text = ""
        txtTwitter.Text = ""

        dgvCustomisedInfo.Rows.Clear()
        dgvActivities.Rows.Clear()
        dgvFinStatement.Rows.Clear()
        ' Resets every saved original value, including those not cleared above, such as the
        ' address, contact and combo originals.
        ClearOldControls()
    End Sub

    ''' <summary>
    ''' These fields hold the values as last loaded. Emptying them keeps values from a previous
    ''' student out of the next load.
    ''' </summary>
    Private Sub ClearOldControls()
        ParentIDOld = ""
        TitleOld = ""
        surnameOld = ""
        surnameOld2 = ""
        firstOld = ""
        firstOld2 = ""
        otherNameOld = ""
        otherNameOld2 = ""
        dobOld = ""
        RegDateOld = ""
        HomeaddressOld = ""
        OfficeaddressOld = ""
        phoneOld = ""
        phone2Old = ""
        EmailOld = ""
        Email2Old = ""
        FaxOld = ""
        BBOld = ""
        FacebookOld = ""
        TwitterOld = ""
        SexOld = ""
        DisabilityOld = ""
        MaritalStatusOld = ""
        ClassOld = ""
        SubClassOld = ""
        ReligionOld = ""
        NationalityOld = ""
        Nationality2Old = ""
        StateOld = ""
        State2Old = ""
        LgOld = ""
        Lg2Old = ""
    End Sub

    Private Sub txtStudentNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStudentNo.LostFocus
        Try
            If txtStudentNo.Text = "" Then
                Exit Sub
            Else
                ' The form is cleared before retrieval so fields the new lookup does not fill
                ' cannot keep the previous student's data. Any exception is shown in a message box
                ' instead of being raised.
                ClearControls()
                Call RetrieveData()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtStudentNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStudentNo.TextChanged
    End Sub

End Class
