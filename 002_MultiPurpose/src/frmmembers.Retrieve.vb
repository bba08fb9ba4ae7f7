' Loads one member of the current company into the form, fills the group and department lists and
' shows the member's balance. RetrieveData sets DBIndex before calling Cx, Cx2 and GetDbScalar,
' then runs each query on frmParent.Conn through the shared reader frmParent.display, closing the
' connection after each one. Descriptions for groups and departments are looked up on Conn2 with
' display2 while the Conn reader is still open. Values as first loaded are kept in the ...Old
' fields, and VarAction is set from whether the record exists and from the user's rights.
Imports System.Data.OleDb
Imports System.IO
Imports System.Web.HttpUtility
Partial Public Class frmmembers
    Inherits System.Windows.Forms.Form

    Private Sub RetrieveData()
        ' Single quotes are doubled so the value can sit inside the quoted SQL literals below; for
        ' example O'Neil becomes O''Neil.
        Dim memberNo As String = Replace(txtMemberNo.Text, "'", "''")
        Dim companyCode As String = Replace(frmParent.CoyCode.ToString(), "'", "''")

        ' DBIndex is given a new value before each of Cx and Cx2, so keep each assignment directly
        ' ahead of the call it goes with.
        frmParent.DBIndex = 5
        Cx()
        frmParent.DBIndex = 1
        Cx2()

        frmParent.Conn.Open()
        DBSelect("select * from Members where CompanyCode='" & companyCode & "' and MemberNo='" & memberNo & "'")

        ' When no row matches, the connection is closed and VarAction becomes ADD only if the DAT
        ' right is 1; otherwise VarAction keeps its earlier value.
        If frmParent.display.Read = False Then
            frmParent.Conn.Close()
            If frmParent.ChurchRecordsMembMgtDAT = 1 Then
                VarAction = "ADD"
            End If
        Else
            ' When a row exists but the ENQ right is not 1, a message is shown and none of the
            ' fields are filled.
            If frmParent.ChurchRecordsMembMgtENQ <> 1 Then
                frmParent.Conn.Close()
                MsgBox("User not authorised to do Members Enquiry", MsgBoxStyle.Information, Me.Text)
            Else
                ' Without the MOD right the fields still load, but VarAction keeps its earlier
                ' value.
                If frmParent.ChurchRecordsMembMgtMOD = 1 Then
                    VarAction = "DELETE"
                End If
                txtTitle.Text = frmParent.display("Title")
                txtsurname.Text = frmParent.display("Surname")
                txtfirst.Text = frmParent.display("FirstName")
                txtotherName.Text = frmParent.display("OtherName")
                dtpdob.Value = frmParent.display("DateOfBirth")
                cmbsex.SelectedItem = frmParent.display("Sex")
                cmbMaritalStatus.SelectedItem = frmParent.display("MaritalStatus")

                ' These combos are matched by SelectedValue, the stored code, while sex, marital
                ' status and born-again are matched by SelectedItem, the displayed text.
                cmbNationality.SelectedValue = frmParent.display("Nationality")
                cmbState.SelectedValue = frmParent.display("StateOfOrigin")
                cmbLg.SelectedValue = frmParent.display("LocalGovt")

                txtaddress.Text = frmParent.display("ContactAddress")
                txtphone.Text = frmParent.display("ContactPhone")
                txtphone2.Text = frmParent.display("ContactPhone2")
                txtEmail.Text = frmParent.display("Email")
                txtEmail2.Text = frmParent.display("Email2")
                txtFax.Text = frmParent.display("Fax")
                dtpMembershipDate.Value = frmParent.display("MembershipDate")
                cmbBornAgain.SelectedItem = frmParent.display("BornAgain")
                ' A non-empty picture column is read as a byte array and decoded through a
                ' MemoryStream; an empty value, or any error while decoding, shows the PicNoImage
                ' image instead.
                Try
                    If frmParent.display("MemberPicture").ToString <> "" Then
                        Dim Img As Byte() = frmParent.display("MemberPicture") '//allocating the database bytes to the array
                        Dim ms As New MemoryStream(Img) '//copying memory to memory stream(ms)
                        With PicMembers
                            .Image = Image.FromStream(ms)
                            ' CenterImage shows the picture at its own size in the middle of the
                            ' box, without scaling it.
                            .SizeMode = PictureBoxSizeMode.CenterImage
                            .BorderStyle = BorderStyle.Fixed3D
                        End With
                    Else
                        PicMembers.Image = frmParent.PicNoImage.Image
                    End If
                Catch ex As Exception
                    PicMembers.Image = frmParent.PicNoImage.Image
                End Try

                ' The Old fields hold the values as loaded, with both dates turned into
                ' dd/MMM/yyyy text.
                TitleOld = frmParent.display("Title")
                surnameOld = frmParent.display("Surname")
                firstOld = frmParent.display("FirstName")
                otherNameOld = frmParent.display("OtherName")
                dobOld = Format(frmParent.display("DateOfBirth"), "dd/MMM/yyyy")
                SexOld = frmParent.display("Sex")
                MaritalStatusOld = frmParent.display("MaritalStatus")
                NationalityOld = frmParent.display("Nationality")
                StateOld = frmParent.display("StateOfOrigin")
                LgOld = frmParent.display("LocalGovt")
                addressOld = frmParent.display("ContactAddress")
                phoneOld = frmParent.display("ContactPhone")
                phone2Old = frmParent.display("ContactPhone2")
                EmailOld = frmParent.display("Email")
                Email2Old = frmParent.display("Email2")
                FaxOld = frmParent.display("Fax")
                MembershipDateOld = Format(frmParent.display("MembershipDate"), "dd/MMM/yyyy")
                BornAgainOld = frmParent.display("BornAgain")

                ' Closing and reopening releases the finished reader so the next query can run on
                ' the same connection.
                frmParent.Conn.Close()
                frmParent.Conn.Open()
                DBSelect("select * from MembersMultipleEntry where CompanyCode='" & companyCode & "' and MemberNo='" & memberNo & "'")
                Dim grp, dept As Object
                ' MultipleType sends each row to one list: Groups go to lvwGroup and ArrGroup,
                ' Dept goes to lvwDept and ArrDept, and any other type is skipped. When Entries
                ' has no matching code, the description stays an empty string.
                While frmParent.display.Read = True
                    If frmParent.display("MultipleType") = "Groups" Then
                        grp = ""
                        frmParent.Conn2.Open()
                        DBSelect2("select * from Entries where CompanyCode='" & companyCode & "' " & _
                                  "and EntryType='Church Groups' and EntryCode='" & Replace(frmParent.display("MultipleCode").ToString(), "'", "''") & "'")
                        If frmParent.display2.Read = True Then
                            grp = frmParent.display2("Description")
                        End If
                        frmParent.Conn2.Close()

                        ' The code fills the first column of the list item and the description
                        ' fills its sub-item.
                        li = Me.lvwGroup.Items.Add(frmParent.display("MultipleCode"))
                        li.SubItems.Add(grp)
                        ArrGroup.Add(frmParent.display("MultipleCode"))
                    End If

                    If frmParent.display("MultipleType") = "Dept" Then
                        dept = ""
                        frmParent.Conn2.Open()
                        DBSelect2("select * from Entries where CompanyCode='" & companyCode & "' " & _
                                  "and EntryType='Church Departments' and EntryCode='" & Replace(frmParent.display("MultipleCode").ToString(), "'", "''") & "'")
                        If frmParent.display2.Read = True Then
                            dept = frmParent.display2("Description")
                        End If
                        frmParent.Conn2.Close()
                        li = Me.lvwDept.Items.Add(frmParent.display("MultipleCode"))
                        li.SubItems.Add(dept)
                        ArrDept.Add(frmParent.display("MultipleCode"))
                    End If
                End While
                frmParent.Conn.Close()

                frmParent.DBIndex = 5
                Dim temp_save_entry, temp_save_entry2, strSQL As Object
                Dim temp_date As Object
                ' Each total starts at 0.0 and is passed to GetDbScalar as the variable for the
                ' SUM result.
                temp_save_entry = 0.0
                strSQL = "Select SUM(TransAmount) from MemberTransactions where CompanyCode='" & companyCode & "' " & _
                "and MemberNo='" & memberNo & "' and DebitCredit='D'"
                GetDbScalar(strSQL, temp_save_entry)

                temp_save_entry2 = 0.0
                strSQL = "Select SUM(TransAmount) from MemberTransactions where CompanyCode='" & companyCode & "' " & _
                "and MemberNo='" & memberNo & "' and DebitCredit='C'"
                GetDbScalar(strSQL, temp_save_entry2)

                ' The balance is debits minus credits. For example, D rows summing to 5000 and C
                ' rows summing to 1200 give 3800, which Standard shows with two decimals and group
                ' separators, such as 3,800.00.
                txtCurBalance.Text = Format(temp_save_entry - temp_save_entry2, "Standard")

                ' With no transactions the date stays StartYearDate. Otherwise only the first row
                ' is read, which is the latest TransDate because of the descending order.
                temp_date = frmParent.StartYearDate
                frmParent.Conn.Open()
                DBSelect("select TransDate from MemberTransactions where CompanyCode='" & companyCode & "' " & _
                "and MemberNo='" & memberNo & "' order by TransDate desc")
                If frmParent.display.Read = True Then
                    temp_date = Format(frmParent.display("TransDate"), "dd/MMM/yyyy")
                End If
                frmParent.Conn.Close()

                lblCurBalance.Text = "Current Balance As At " & temp_date

            End If
        End If
    End Sub

End Class
