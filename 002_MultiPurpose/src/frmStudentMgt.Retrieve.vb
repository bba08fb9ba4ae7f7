' Loads the student whose number is in txtStudentNo, for the current company, into the form, then
' the linked parent, the account balance and a snapshot of what was loaded. Permission flags on
' frmParent steer control. A missing student switches the form to ADD mode when allowed. An
' existing student requires enquiry permission. Modify permission sets DELETE mode unless the
' student is Past. Each query opens frmParent.Conn, reads its rows through frmParent.display and
' closes the connection in a Finally block.
Partial Public Class frmStudentMgt
    Inherits Form

    Private Sub RetrieveData()

        ' DBIndex is set before Cx is called and the connection is opened; it is set to 6 again
        ' before the balance queries.
        frmParent.DBIndex = 6

        Cx()
        frmParent.Conn.Open()
        Try
        ' Single quotes in the company code and student number are doubled so the values stay
        ' inside their SQL string literals.
        DBSelect("select * from Students where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' and StudentNo='" & Replace(txtStudentNo.Text, "'", "''") & "'")
        ' No matching row means a new student. The form enters ADD mode only if the DAT flag is 1;
        ' otherwise it is left as it was. A found row still needs the ENQ flag to be 1 before any
        ' field is shown.
        If frmParent.display.Read = False Then
            frmParent.Conn.Close()
            If frmParent.SchoolSchoolStudMgtDAT = 1 Then
                VarAction = "ADD"
                cmbclass.Enabled = True
            End If
            Exit Sub
        ElseIf frmParent.SchoolSchoolStudMgtENQ <> 1 Then
            frmParent.Conn.Close()
            MsgBox("User not authorised to do Students Enquiry", MsgBoxStyle.Information, Text)
            Exit Sub
        End If

        ' The order matters. A Past student ends with VarAction "Past" even when the modify flag
        ' would have set DELETE.
        If frmParent.SchoolSchoolStudMgtMOD = 1 Then VarAction = "DELETE"
        If frmParent.display("StudentStatus") = "Past" Then VarAction = "Past"

        txtStatus.Text = frmParent.display("StudentStatus")

        txtParentID.Text = frmParent.display("ParentID")
        txtsurname.Text = frmParent.display("Surname")
        txtfirst.Text = frmParent.display("FirstName")
        txtotherName.Text = frmParent.display("OtherName")
        dtpdob.Value = frmParent.display("DateOfBirth")
        dtpRegDate.Value = frmParent.display("RegDate")
        cmbsex.SelectedItem = frmParent.display("Sex")

        cmbdisability.SelectedItem = frmParent.display("Disability")

        PreviousSchool1Old = frmParent.display("PreviousSchool1")
        PreviousSchool2Old = frmParent.display("PreviousSchool2")

        txtPreviousSchool1.Text = frmParent.display("PreviousSchool1")
        txtPreviousSchool2.Text = frmParent.display("PreviousSchool2")
        cmbclass.SelectedValue = frmParent.display("StudentClass")
        cmbSubClass.SelectedValue = frmParent.display("StudentSubClass")
        cmbNationality.SelectedValue = frmParent.display("Nationality")
        cmbState.SelectedValue = frmParent.display("StateOfOrigin")
        cmbLg.SelectedValue = frmParent.display("LocalGovt")
        ' When SelectedValue finds no matching list item, the stored text is put into the combo
        ' instead, so the value is still shown. The class combo is checked against Nothing; the
        ' others are checked against "".
        If cmbclass.SelectedValue = Nothing Then cmbclass.Text = frmParent.display("StudentClass")
        If cmbSubClass.SelectedValue = "" Then cmbSubClass.Text = frmParent.display("StudentSubClass")
        If cmbNationality.SelectedValue = "" Then cmbNationality.Text = frmParent.display("Nationality")
        If cmbState.SelectedValue = "" Then cmbState.Text = frmParent.display("StateOfOrigin")
        If cmbLg.SelectedValue = "" Then cmbLg.Text = frmParent.display("LocalGovt")

        Try
            ' A null picture column gives "" from ToString, which selects the placeholder image.
            ' Bytes that cannot be decoded as an image also fall back to the placeholder, through
            ' the Catch.
            If frmParent.display("StudentPicture").ToString <> "" Then
                With PicStudent
                    Dim ArrImage As Byte() = frmParent.display("StudentPicture")
                    Dim ms As New IO.MemoryStream(ArrImage)
                    .Image = System.Drawing.Bitmap.FromStream(ms)
                    .SizeMode = PictureBoxSizeMode.CenterImage
                    .BorderStyle = BorderStyle.Fixed3D
                End With
            Else
                PicStudent.Image = frmParent.PicNoImage.Image
            End If
        Catch ex As Exception
            PicStudent.Image = frmParent.PicNoImage.Image
        End Try

        Finally
            frmParent.Conn.Close()
        End Try

        ' The parent lookup runs only when the student row carried a ParentID; otherwise the
        ' parent fields keep their current contents.
        If txtParentID.Text <> "" Then

            frmParent.Conn.Open()
            Try
            DBSelect("select * from Parents where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' and UserId='" & Replace(txtParentID.Text, "'", "''") & "'")
            If frmParent.display.Read = True Then

                ' Parent enquiry permission is checked only once a parent row exists. Leaving here
                ' skips the balance and the snapshot of old values.
                If frmParent.SchoolSchoolParentMgtENQ <> 1 Then
                    frmParent.Conn.Close()
                    MsgBox("User not authorised to do Parents Enquiry", MsgBoxStyle.Information, Text)
                    Exit Sub
                End If

                txtsurname2.Text = frmParent.display("Surname")
                txtfirst2.Text = frmParent.display("FirstName")
                txtotherName2.Text = frmParent.display("OtherName")
                txtTitle.Text = frmParent.display("Title")
                cmbMaritalStatus.SelectedItem = frmParent.display("MaritalStatus")
                txtHomeAddress.Text = frmParent.display("HomeAddress")
                txtOfficeAddress.Text = frmParent.display("OfficeAddress")
                txtphone.Text = frmParent.display("ContactPhone")
                txtphone2.Text = frmParent.display("ContactPhone2")
                txtEmail.Text = frmParent.display("Email")
                txtEmail2.Text = frmParent.display("Email2")
                txtFax.Text = frmParent.display("Fax")
                txtBB.Text = frmParent.display("BB")
                txtFacebook.Text = frmParent.display("Facebook")
                txtTwitter.Text = frmParent.display("Twitter")
                cmbReligion.SelectedValue = frmParent.display("Religion")
                cmbNationality2.SelectedValue = frmParent.display("Nationality")
                cmbState2.SelectedValue = frmParent.display("StateOfOrigin")
                cmbLg2.SelectedValue = frmParent.display("LocalGovt")

                Try
                    If frmParent.display("ParentPicture").ToString <> "" Then
                        With PicParent
                            Dim ArrImage As Byte() = frmParent.display("ParentPicture")
                            Dim ms As New IO.MemoryStream(ArrImage)
                            .Image = System.Drawing.Bitmap.FromStream(ms)
                            .SizeMode = PictureBoxSizeMode.CenterImage
                            .BorderStyle = BorderStyle.Fixed3D
                        End With
                    Else
                        PicParent.Image = frmParent.PicNoImage.Image
                    End If
                Catch ex As Exception
                    PicParent.Image = frmParent.PicNoImage.Image
                End Try

            End If
            Finally
                frmParent.Conn.Close()
            End Try
        End If

        frmParent.DBIndex = 6
        Dim TXFee As Object = 0
        ' The balance is the sum of debits ('D') minus the sum of credits ('C'). For example,
        ' 50000 charged and 35000 paid gives 15000, shown with the "Standard" format as 15,000.00.
        GetDbScalar("Select SUM(TransAmount) from StudentTransactions where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' " & "and StudentNo='" & Replace(txtStudentNo.Text, "'", "''") & "' and DebitCredit='D'", TXFee)
        Dim TXFeePayment As Object = 0
        GetDbScalar("Select SUM(TransAmount) from StudentTransactions where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' " & "and StudentNo='" & Replace(txtStudentNo.Text, "'", "''") & "' and DebitCredit='C'", TXFeePayment)
        txtCurBalance.Text = Format(TXFee - TXFeePayment, "Standard")
        ' The label date defaults to the start-of-year date and is replaced by the latest
        ' transaction date when one exists.
        Dim StartDate As Object = frmParent.StartYearDate
        frmParent.Conn.Open()
        Try
        ' Sorting descending and reading only the first row yields the most recent TransDate,
        ' formatted as day/abbreviated month/four-digit year.
        DBSelect("select TransDate from StudentTransactions where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' " & "and StudentNo='" & Replace(txtStudentNo.Text, "'", "''") & "' order by TransDate desc")
        If frmParent.display.Read = True Then StartDate = Format(frmParent.display("TransDate"), "dd/MMM/yyyy")
        Finally
            frmParent.Conn.Close()
        End Try
        lblCurBalance.Text = "Current Balance As At " & StartDate

        ' These values are recorded only after every field, the parent and the balance have been
        ' loaded. Combo fields record SelectedValue, so a combo that fell back to text records its
        ' unmatched SelectedValue, not the displayed text. PreviousSchool1Old and
        ' PreviousSchool2Old, set earlier from the row, are overwritten here from the text boxes.
        ParentIDOld = txtParentID.Text
        surnameOld = txtsurname.Text
        surnameOld2 = txtsurname2.Text
        firstOld = txtfirst.Text
        firstOld2 = txtfirst2.Text
        otherNameOld = txtotherName.Text
        otherNameOld2 = txtotherName2.Text
        dobOld = dtpdob.Text
        RegDateOld = dtpRegDate.Text
        SexOld = cmbsex.SelectedValue
        DisabilityOld = cmbdisability.SelectedValue
        PreviousSchool1Old = txtPreviousSchool1.Text
        PreviousSchool2Old = txtPreviousSchool2.Text
        TitleOld = txtTitle.Text
        MaritalStatusOld = cmbMaritalStatus.SelectedValue
        HomeaddressOld = txtHomeAddress.Text
        OfficeaddressOld = txtOfficeAddress.Text
        phoneOld = txtphone.Text
        phone2Old = txtphone2.Text
        EmailOld = txtEmail.Text
        Email2Old = txtEmail2.Text
        FaxOld = txtFax.Text
        BBOld = txtBB.Text
        FacebookOld = txtFacebook.Text
        TwitterOld = txtTwitter.Text
        ClassOld = cmbclass.SelectedValue
        SubClassOld = cmbSubClass.SelectedValue
        ReligionOld = cmbReligion.SelectedValue
        NationalityOld = cmbNationality.SelectedValue
        Nationality2Old = cmbNationality2.SelectedValue
        StateOld = cmbState.SelectedValue
        State2Old = cmbState2.SelectedValue
        LgOld = cmbLg.SelectedValue
        Lg2Old = cmbLg2.SelectedValue

    End Sub

End Class
