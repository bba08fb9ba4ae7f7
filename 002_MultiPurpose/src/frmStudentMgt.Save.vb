' Saves a student and parent record for the form's current action, held in VarAction as ADD,
' MODIFY or DELETE. ManageData validates the input, blocks deletion of students who have history,
' and then opens four connections, each with its own transaction. Through these it applies the
' change, records a registration activity and an audit entry, and commits all four only after
' every write has run. ModifyCheck flags whether any field differs from the values kept when the
' record was loaded. The class combo handler adds a class when "New" is picked and refreshes the
' activity-class list.
Imports MultiPurpose.DBCONN
Partial Public Class frmStudentMgt
    Private Sub ManageData()
        Try
            Dim j As Object
            Dim i As Object
            Dim CheckInd As Object
            Dim RrnIndex As Object
            Dim Answer As Object

            ' CheckInd is read back after CheckData, so a "Y" left in it stops the save before any
            ' connection is opened.
            CheckInd = ""
            RrnIndex = ""
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                CheckInd = ""
                CheckData(CheckInd)
                If CheckInd = "Y" Then Exit Sub
            End If

            ' On delete, Cancel in the confirmation leaves before anything touches the database.
            If VarAction = "DELETE" Then
                If VarAction = "DELETE" Then
                    Answer = MsgBox("Are you sure you want to delete the Record", vbOKCancel, Me.Text)
                    If Answer = vbCancel Then Exit Sub
                End If

                '-------------- Check if student has transactions in the system------------------------
                frmParent.DBIndex = 6
                Cx()
                frmParent.Conn.Open()

                ' Single quotes in the student number are doubled so the value stays inside the
                ' SQL literal, e.g. AB'1 becomes AB''1. Any matching row in StudentTransactions
                ' blocks the delete.
                DBSelect("select StudentNo from StudentTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                    "and StudentNo='" & Replace(txtStudentNo.Text, "'", "''") & "'")
                If frmParent.display.HasRows Then
                    MsgBox("You can not " & VarAction & " a Student with transactions in the system. To Achieve this, you will need to first delete " & _
                        "all the transactions relating to this student in the system", vbInformation, Me.Text)
                    Exit Sub
                End If
                ' The connection is closed here and reopened for the second lookup, so each select
                ' starts on a freshly opened connection.
                frmParent.Conn.Close()

                frmParent.Conn.Open()
                ' The student's own registration activity, whose type is spelled exactly as
                ' written at the StudentActivities call below, is excluded. A student with only
                ' that row can therefore still be deleted.
                DBSelect("select StudentNo from StudentActivities where CompanyCode='" & frmParent.CoyCode & "' " & _
                    "and StudentNo='" & Replace(txtStudentNo.Text, "'", "''") & "' and ActivityType<>'Sudent Registration'")
                If frmParent.display.HasRows Then
                    MsgBox("You can not " & VarAction & " a Student with transactions in the system. To Achieve this, you will need to first delete " & _
                        "all the transactions relating to this student in the system", vbInformation, Me.Text)
                    Exit Sub
                End If
                frmParent.Conn.Close()
            End If

            ' Four connections are opened in the order stock posting, main, class and audit, each
            ' with its own transaction begun before any write. DBIndex is 6 for the first two and
            ' is switched to 1 after ClassSelectCx and before ClassCx.
            frmParent.DBIndex = 6
            StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBStockPostTransactions()

            Cx()
            frmParent.Conn.Open()
            frmParent.Tx = frmParent.Conn.BeginTransaction
            DBTransactions()

            ClassSelectCx()
            frmParent.DBIndex = 1
            ClassCx()
            frmParent.ClassConn.Open()
            frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
            DBClassTransactions()

            AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBAudTransactions()

            ' A modify removes the existing rows and AddData writes them again, all inside the
            ' same open transactions.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then DeleteData()
            If VarAction = "ADD" Then
                CheckInd = ""
                ' For a new student the number is checked against the Students table only after
                ' all transactions are open. A "Y" result rolls back and closes all four
                ' connections, so nothing is written.
                ValidateVoucherNumber("Students", "StudentNo", txtStudentNo.Text, "LastStudentNo", CheckInd, prefix, "N", Text, "Students", 0, 6, "No")
                If CheckInd = "Y" Then
                    frmParent.StockTx.Rollback() : frmParent.Tx.Rollback() : frmParent.ClassTx.Rollback() : frmParent.AudTx.Rollback()
                    frmParent.StockPostConn.Close() : frmParent.Conn.Close() : frmParent.ClassConn.Close() : frmParent.AudConn.Close()
                    Exit Sub
                End If
            End If

            If VarAction = "ADD" Or VarAction = "MODIFY" Then AddData()


            ' An activity row of type registration, term "1ST", is recorded for every action,
            ' including delete, using the form's registration date, session and selected class.
            StudentActivities(VarAction, txtStudentNo.Text, dtpRegDate.Text, frmParent.AcademicSession, cmbclass.SelectedValue, "1ST", "Sudent Registration", "Newly admitted student into the school", 1)

            j = ""
            i = ""

            ' j holds the audit action text and i the detail line passed to AuditTransaction.
            If VarAction = "ADD" Then j = "Created New Student"
            If VarAction = "MODIFY" Then j = "Modified Existing Student"
            If VarAction = "DELETE" Then j = "Deleted Existing Student"

            ' The detail is a slash-separated list of name=value pairs. Surname and first name are
            ' joined with no space between them, e.g. "Doe" and "John" give "DoeJohn".
            i = "StudentNo=" & txtStudentNo.Text & _
                "/Student Full Name=" & txtsurname.Text & "" & txtfirst.Text & " " & txtotherName.Text & _
                "/ClassCode" & cmbclass.SelectedValue & _
                "/SubClassCode=" & cmbSubClass.SelectedValue & _
                "/dob=" & dtpdob.Text & _
                "/RegDate=" & dtpRegDate.Text & _
                "/sex=" & cmbsex.SelectedItem & _
                "/disability=" & cmbdisability.SelectedItem & _
                "/Religion=" & cmbReligion.SelectedValue & _
                "/Nationality=" & cmbNationality.SelectedValue & _
                "/State=" & cmbState.SelectedValue & _
                "/Lg=" & cmbLg.SelectedValue & _
                "/PrevSchool1=" & txtPreviousSchool1.Text & _
                "/PrevSchool2=" & txtPreviousSchool2.Text

            i = i & "/---Parent Info--- ParentID=" & txtParentID.Text & _
                "/Parent Full Name=" & txtTitle.Text & " " & txtsurname2.Text & "" & txtfirst2.Text & " " & txtotherName2.Text & _
                "/MaritalStat=" & cmbMaritalStatus.SelectedItem & _
                "/Religion=" & cmbReligion.SelectedValue & _
                "/Nationality=" & cmbNationality2.SelectedValue & _
                "/State=" & cmbState2.SelectedValue & _
                "/Lg=" & cmbLg2.SelectedValue & _
                "/HomeAddr=" & txtHomeAddress.Text & _
                "/OfficeAddr=" & txtOfficeAddress.Text & _
                "/phone1=" & txtphone.Text & _
                "/phone2=" & txtphone2.Text & _
                "/Email1=" & txtEmail.Text & _
                "/Email2=" & txtEmail2.Text & _
                "/Fax=" & txtFax.Text & _
                "/BB=" & txtBB.Text & _
                "/Facebook=" & txtFacebook.Text & _
                "/Twitter=" & txtTwitter.Text

            ' The audit entry is written before the commits, so it falls inside the audit
            ' transaction with the rest of the change.
            AuditTransaction("Student", j, i)

            ' Commits happen in the same order the transactions were begun, and only after every
            ' write above returned without an exception.
            frmParent.StockTx.Commit()
            frmParent.Tx.Commit()
            frmParent.ClassTx.Commit()
            frmParent.AudTx.Commit()
            frmParent.StockPostConn.Close()
            frmParent.Conn.Close()
            frmParent.ClassConn.Close()
            frmParent.AudConn.Close()

            ' The message box takes the focus, and txtStudentNo's LostFocus reloads the student and
            ' resets VarAction, so the action done is kept first.
            Dim Done As Object = VarAction
            If Done = "ADD" Then MsgBox("Student No-> " & txtStudentNo.Text & " Added Successfully", vbInformation, Me.Text)
            If Done = "MODIFY" Then MsgBox("Student No-> " & txtStudentNo.Text & " Modified Successfully", vbInformation, Me.Text)
            If Done = "DELETE" Then MsgBox("Student No-> " & txtStudentNo.Text & " Deleted Successfully", vbInformation, Me.Text)
            ' The form is cleared and RetrieveData is called once the success message has been
            ' shown.
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            ' The error message is shown first, and then each transaction is rolled back in
            ' opening order. The inner Try catches a rollback that throws, for example on a
            ' transaction not begun in this call; that ends the sequence and its message is shown
            ' instead of escaping.
            MsgBox(ex.Message, vbInformation, Me.Text)
            Try
                frmParent.StockTx.Rollback()
                frmParent.Tx.Rollback()
                frmParent.ClassTx.Rollback()
                frmParent.AudTx.Rollback()
            Catch ex5 As Exception
                MsgBox(ex5.Message, vbInformation, Me.Text)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' ModInd is only ever set to "Y" and never cleared, so the caller must reset it before the
    ''' call. When nothing differs it keeps whatever value it was given. Combo values are compared
    ''' as Objects against the stored old values.
    ''' </summary>
    Private Sub ModifyCheck(ByRef ModInd As Object)

        If txtParentID.Text <> ParentIDOld Then ModInd = "Y"
        If txtTitle.Text <> TitleOld Then ModInd = "Y"
        If txtsurname.Text <> surnameOld Then ModInd = "Y"
        If txtsurname2.Text <> surnameOld2 Then ModInd = "Y"
        If txtfirst.Text <> firstOld Then ModInd = "Y"
        If txtfirst2.Text <> firstOld2 Then ModInd = "Y"
        If txtotherName.Text <> otherNameOld Then ModInd = "Y"
        If txtotherName2.Text <> otherNameOld2 Then ModInd = "Y"
        If dtpdob.Text <> dobOld Then ModInd = "Y"
        If dtpRegDate.Text <> RegDateOld Then ModInd = "Y"
        If txtHomeAddress.Text <> HomeaddressOld Then ModInd = "Y"
        If txtOfficeAddress.Text <> OfficeaddressOld Then ModInd = "Y"
        If txtphone.Text <> phoneOld Then ModInd = "Y"
        If txtphone2.Text <> phone2Old Then ModInd = "Y"
        If txtEmail.Text <> EmailOld Then ModInd = "Y"
        If txtEmail2.Text <> Email2Old Then ModInd = "Y"
        If txtFax.Text <> FaxOld Then ModInd = "Y"
        If txtBB.Text <> BBOld Then ModInd = "Y"
        If txtFacebook.Text <> FacebookOld Then ModInd = "Y"
        If txtTwitter.Text <> TwitterOld Then ModInd = "Y"

        If cmbsex.SelectedItem <> SexOld Then ModInd = "Y"
        If cmbdisability.SelectedItem <> DisabilityOld Then ModInd = "Y"
        If cmbMaritalStatus.SelectedItem <> MaritalStatusOld Then ModInd = "Y"
        If cmbSubClass.SelectedValue <> SubClassOld Then ModInd = "Y"
        If cmbReligion.SelectedValue <> ReligionOld Then ModInd = "Y"
        If cmbNationality.SelectedValue <> NationalityOld Then ModInd = "Y"
        If cmbNationality2.SelectedValue <> Nationality2Old Then ModInd = "Y"
        If cmbState.SelectedValue <> StateOld Then ModInd = "Y"
        If cmbState2.SelectedValue <> State2Old Then ModInd = "Y"
        If cmbLg.SelectedValue <> LgOld Then ModInd = "Y"
        If cmbLg2.SelectedValue <> Lg2Old Then ModInd = "Y"

    End Sub
    Private Sub cmbclass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbclass.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Choosing the "New" entry hands the combo and a message string to AutoAddCodes.StudentClass.
    ''' A non-empty message afterwards is shown and ends the handler.
    ''' </summary>
    Private Sub cmbclass_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbclass.SelectionChangeCommitted
        Dim x As Object
        Dim s As String
        Dim MyDs As DataSet

        If cmbclass.SelectedValue = "New" Then

            x = ""
            s = x
            AutoAddCodes.StudentClass(cmbclass, s)
            x = s
            If x <> "" Then MsgBox(x, vbInformation, Me.Text) : Exit Sub

            ' MyDs starts as Nothing and is used straight after LoadOtherComboBoxes, so that call
            ' must fill it. The refreshed class list is then bound to cmbActClass with "ALL"
            ' selected.
            MyDs = Nothing
            LoadOtherComboBoxes(MyDs, "Class")

            cmbActClass.DataSource = MyDs.Tables(0)
            cmbActClass.DisplayMember = "Description"         'Be currently displayed
            cmbActClass.ValueMember = "EntryCode"
            cmbActClass.SelectedValue = "ALL"

        End If

    End Sub

    Private Sub cmbSubClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSubClass.SelectedIndexChanged

    End Sub
End Class
