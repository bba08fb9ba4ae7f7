Imports System.IO

''' <summary>
''' Staff maintenance: loading the lists, calling up a staff record (Staff and its StaffPayItems),
''' checking and saving it, and the toolbar and lookup handlers.
''' </summary>
Partial Public Class frmStaffMgt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prefix is filled alongside AutoVoucherNo.NextNumber and later passed to
    ''' ValidateVoucherNumber on an ADD save. FirstOld holds the first name as called up, for
    ''' ModifyCheck. Both are untyped, so they are Object.
    ''' </summary>
    Public Prefix, FirstOld
    ''' <summary>
    ''' The images shown when the record was called up; a picture box holding another image
    ''' object means the user picked a new file.
    ''' </summary>
    Private Picture1Old, Picture2Old, SignatureOld As Image

    ''' <summary>
    ''' The pay-item ArrayLists are created first because RetrieveData fills them and ModifyCheck
    ''' reads them. The lookup lists are loaded and bound before ClearControls and the first staff
    ''' number, so the combo boxes can take codes once a record is shown.
    ''' </summary>
    Private Sub frmStaffMgt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ArrPayItem = New System.Collections.ArrayList
            ArrItemAmount = New System.Collections.ArrayList
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            FormDesign.ButtonImages("LookUp", btnLookup)
            tbrButtons.ImageList = frmParent.ImageList1

            ' The three pickers share the system date format; their Text is what the snapshot
            ' fields and ModifyCheck compare.
            For Each Picker As DateTimePicker In New DateTimePicker() {dtpdob, dtpAppointDate, dtpConfDate}
                Picker.Format = DateTimePickerFormat.Custom
                Picker.CustomFormat = frmParent.Dateformat
            Next

            ' Each LoadDataSets call fills a data set on frmParent that BindList then binds; the
            ' entry lists are given the payroll entries DAT flag.
            LoadDataSets.Nationality("Load", "PAYROLL", frmParent.PAYStEntDefDAT)
            LoadDataSets.State("Load", "PAYROLL", frmParent.PAYStEntDefDAT)
            LoadDataSets.LG("Load", "PAYROLL", frmParent.PAYStEntDefDAT)
            LoadDataSets.Religion("Load", "PAYROLL", frmParent.PAYStEntDefDAT)
            LoadDataSets.Department("Load", frmParent.PAYStEntDefDAT)
            LoadDataSets.Designation("Load", frmParent.PAYStEntDefDAT)
            LoadDataSets.SalaryLevel("Load", "Y")
            LoadDataSets.PayItem("Load", "Y")
            BindList(cmbNationality, frmParent.NationalityDs, "Description", "EntryCode")
            BindList(cmbState, frmParent.StateDS, "Description", "EntryCode")
            BindList(cmbLg, frmParent.LGDS, "Description", "EntryCode")
            BindList(cmbReligion, frmParent.ReligionDS, "Description", "EntryCode")
            BindList(cmbDept, frmParent.DepartmentDs, "Description", "EntryCode")
            BindList(cmbDesignation, frmParent.DesignationDs, "Description", "EntryCode")
            BindList(cmbSalaryLevel, frmParent.SalaryLevelDs, "SalaryLevelDesc", "SalaryLevelCode")
            ' The pay item column stores PayItemCode and shows PayItemDesc, so grid values,
            ' ArrPayItem and the saved rows all hold codes.
            clmPayItem.DataSource = frmParent.PayItemDs.Tables(0)
            clmPayItem.DisplayMember = "PayItemDesc"
            clmPayItem.ValueMember = "PayItemCode"

            ClearControls()
            ' Add mode needs the staff DAT flag. Without it VarAction is not set here, and Save
            ' and Delete refuse an empty action.
            If frmParent.PAYPayrollStaffMgtDAT = 1 Then VarAction = "ADD"
            ' The next staff number is fetched for the blank form; Prefix goes along with it and
            ' is reused when an ADD is validated.
            AutoVoucherNo.NextNumber("LastStaffNumber", "StaffPrefix", txtStaffNo.Text, Prefix)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Each list binds the first table of its DataSet, showing DisplayMember and storing
    ''' ValueMember codes; those codes are what RetrieveData selects and what CheckData and
    ''' ModifyCheck read.
    ''' </summary>
    Private Sub BindList(ByVal cbo As ComboBox, ByVal ds As DataSet, ByVal DisplayMember As String, ByVal ValueMember As String)
        cbo.DataSource = ds.Tables(0)
        cbo.DisplayMember = DisplayMember
        cbo.ValueMember = ValueMember
        cbo.SelectedValue = ""
    End Sub

    ''' <summary>
    ''' Both tables are read on one connection, which Finally closes even if a query fails.
    ''' </summary>
    Private Sub RetrieveData()
        Dim Conn As Object = DBCONN.NewConnection(4)
        Dim Staff, PayItems As DataTable
        Conn.Open()
        Try
            Staff = PublicFunctions.ParamTable(Conn, "select * from Staff where CompanyCode=? and StaffNo=?", frmParent.CoyCode & "", txtStaffNo.Text)
            PayItems = PublicFunctions.ParamTable(Conn, "select * from StaffPayItems where CompanyCode=? and StaffNo=? order by SerialNo", frmParent.CoyCode & "", txtStaffNo.Text)
        Finally
            Conn.Close()
        End Try
        ' No Staff row means the number is new, so the form switches to add mode when the DAT flag
        ' allows it and the controls stay as they are.
        If Staff.Rows.Count = 0 Then
            If frmParent.PAYPayrollStaffMgtDAT = 1 Then VarAction = "ADD"
            Exit Sub
        End If
        ' Without ENQ the record is not shown and VarAction is left as it was.
        If frmParent.PAYPayrollStaffMgtENQ <> 1 Then
            MsgBox("User not authorised to do Staff Enquiry", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' "DELETE" marks a called-up record. Save turns it into MODIFY only after ModifyCheck
        ' finds a change, and Delete requires it.
        If frmParent.PAYPayrollStaffMgtMOD = 1 Then VarAction = "DELETE"

        Dim dr As DataRow = Staff.Rows(0)
        txtStatus.Text = dr("StaffStatus") & ""
        txtTitle.Text = dr("Title") & ""
        txtsurname.Text = dr("Surname") & ""
        txtfirst.Text = dr("FirstName") & ""
        txtotherName.Text = dr("OtherName") & ""
        ' IsDate skips null or invalid dates, leaving the picker at its previous value.
        If IsDate(dr("DateOfBirth")) Then dtpdob.Value = dr("DateOfBirth")
        cmbsex.SelectedItem = dr("Sex") & ""
        cmbMaritalStatus.SelectedItem = dr("MaritalStatus") & ""
        cmbReligion.SelectedValue = dr("Religion") & ""
        cmbNationality.SelectedValue = dr("Nationality") & ""
        cmbState.SelectedValue = dr("StateOfOrigin") & ""
        cmbLg.SelectedValue = dr("LocalGovt") & ""
        If IsDate(dr("AppointDate")) Then dtpAppointDate.Value = dr("AppointDate")
        cmbConfStatus.SelectedItem = dr("ConfStatus") & ""
        If IsDate(dr("ConfDate")) Then dtpConfDate.Value = dr("ConfDate")
        ' Val turns an empty or non-numeric period into 0.
        txtProbPeriod.Text = Val(dr("ProbPeriod") & "")
        cmbDept.SelectedValue = dr("Department") & ""
        cmbDesignation.SelectedValue = dr("Designation") & ""
        cmbAttachSpriviRix.SelectedItem = dr("AttachSpriviRix") & ""
        cmbSalaryLevel.SelectedValue = dr("SalaryLevel") & ""
        txtOtherInfo.Text = dr("OtherInfo") & ""
        txtHomeAddress.Text = dr("HomeAddress") & ""
        txtOfficeAddress.Text = dr("OfficeAddress") & ""
        txtphone.Text = dr("ContactPhone") & ""
        txtphone2.Text = dr("ContactPhone2") & ""
        txtEmail.Text = dr("Email") & ""
        txtEmail2.Text = dr("Email2") & ""
        txtFax.Text = dr("Fax") & ""
        txtBB.Text = dr("BB") & ""
        txtFacebook.Text = dr("Facebook") & ""
        txtTwitter.Text = dr("Twitter") & ""
        ShowImage(PicPicture1, dr("Picture1") & "")
        ShowImage(PicPicture2, dr("Picture2") & "")
        ShowImage(picSignature, dr("Signature") & "")

        For Each Item As DataRow In PayItems.Rows
            ' Each pay item goes into the grid and, as text and in the same order, into ArrPayItem
            ' and ArrItemAmount. ModifyCheck compares grid row n with index n of both lists.
            dgvPayItems.Rows.Add(Item("SerialNo"), Item("PayItemCode") & "", Item("AnualAmount"))
            ArrPayItem.Add(Item("PayItemCode") & "")
            ArrItemAmount.Add(Item("AnualAmount") & "")
        Next

        ' The snapshot is taken from the filled controls rather than from dr, so it holds exactly
        ' what ModifyCheck reads back: picker Text in the display format, and combo codes or item
        ' text. An untouched record therefore compares equal.
        TitleOld = txtTitle.Text
        surnameOld = txtsurname.Text
        FirstOld = txtfirst.Text
        otherNameOld = txtotherName.Text
        dobOld = dtpdob.Text
        OtherInfoOld = txtOtherInfo.Text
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
        SexOld = cmbsex.SelectedItem & ""
        MaritalStatusOld = cmbMaritalStatus.SelectedItem & ""
        ReligionOld = cmbReligion.SelectedValue & ""
        NationalityOld = cmbNationality.SelectedValue & ""
        StateOld = cmbState.SelectedValue & ""
        LgOld = cmbLg.SelectedValue & ""
        AppointDateOld = dtpAppointDate.Text
        ConfStatusOld = cmbConfStatus.SelectedItem & ""
        ConfDateOld = dtpConfDate.Text
        ProbPeriodOld = txtProbPeriod.Text
        DeptOld = cmbDept.SelectedValue & ""
        DesignationOld = cmbDesignation.SelectedValue & ""
        AttachSpriviRixOld = cmbAttachSpriviRix.SelectedItem & ""
        SalaryLevelOld = cmbSalaryLevel.SelectedValue & ""
        ' Image references are kept, because ModifyCheck tests object identity, not picture
        ' content.
        Picture1Old = PicPicture1.Image
        Picture2Old = PicPicture2.Image
        SignatureOld = picSignature.Image
    End Sub

    ''' <summary>
    ''' A stored image is the Base64 text of the picture's bytes; an empty or unreadable one shows
    ''' the no-image placeholder.
    ''' </summary>
    Private Sub ShowImage(ByVal Box As PictureBox, ByVal Stored As String)
        ' Setting the placeholder first covers the empty case. FromBase64String throws on text
        ' that is not Base64 and FromStream throws on bytes that are not an image; the Catch then
        ' restores the placeholder.
        Box.Image = frmParent.PicNoImage.Image
        If Stored = "" Then Exit Sub
        Try
            Box.Image = Image.FromStream(New MemoryStream(Convert.FromBase64String(Stored)))
        Catch ex As Exception
            Box.Image = frmParent.PicNoImage.Image
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in order and only the first failure is reported. ErrorInd is set to "Y" on
    ''' failure and never reset, so the caller must start it at another value.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        Dim Msg As String = ""
        If txtStaffNo.Text = "" Then
            Msg = "Staff Number cannot be blank"
        ElseIf txtsurname.Text = "" Then
            Msg = "Staff Surname cannot be blank"
        ElseIf txtfirst.Text = "" Then
            Msg = "Staff First Name cannot be blank"
        ElseIf cmbsex.SelectedItem & "" = "" Then
            Msg = "Sex must be selected"
        ElseIf cmbDept.SelectedValue & "" = "" Then
            Msg = "Department must be selected"
        ElseIf dtpAppointDate.Value > Now Then
            Msg = "Appointment Date cannot be greater than Today"
        ElseIf Not IsNumeric(txtProbPeriod.Text) Then
            Msg = "Probation Period must be numeric"
        ElseIf cmbAttachSpriviRix.SelectedItem & "" = "" Then
            Msg = "Attach To Salary Level must be selected"
        ElseIf cmbAttachSpriviRix.SelectedItem = "Yes" And cmbSalaryLevel.SelectedValue & "" = "" Then
            Msg = "Salary Level must be selected"
        Else
            ' The loop stops at Count - 2 because the last grid row is treated as the blank
            ' new-entry row. Row numbers shown are 1-based, so grid index 0 is reported as Row->
            ' 1.
            For n As Integer = 0 To dgvPayItems.Rows.Count - 2
                If dgvPayItems.Rows(n).Cells("clmPayItem").Value & "" = "" Then
                    Msg = "Pay Item must be selected on Row-> " & n + 1 : Exit For
                End If
                If Not IsNumeric(dgvPayItems.Rows(n).Cells("clmAnualAmount").Value) Then
                    Msg = "Anual Amount on Row-> " & n + 1 & " must be numeric" : Exit For
                End If
            Next
        End If
        If Msg <> "" Then
            MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        End If
    End Sub

    ''' <summary>
    ''' ModInd is set to "Y" on any difference and never back to "N", so the caller starts it at
    ''' "N". Each control is read through the same property its snapshot was taken from.
    ''' </summary>
    Private Sub ModifyCheck(ByRef ModInd)
        If txtTitle.Text <> TitleOld Then ModInd = "Y"
        If txtsurname.Text <> surnameOld Then ModInd = "Y"
        If txtfirst.Text <> FirstOld Then ModInd = "Y"
        If txtotherName.Text <> otherNameOld Then ModInd = "Y"
        If dtpdob.Text <> dobOld Then ModInd = "Y"
        If txtOtherInfo.Text <> OtherInfoOld Then ModInd = "Y"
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
        If cmbsex.SelectedItem & "" <> SexOld Then ModInd = "Y"
        If cmbMaritalStatus.SelectedItem & "" <> MaritalStatusOld Then ModInd = "Y"
        If cmbReligion.SelectedValue & "" <> ReligionOld Then ModInd = "Y"
        If cmbNationality.SelectedValue & "" <> NationalityOld Then ModInd = "Y"
        If cmbState.SelectedValue & "" <> StateOld Then ModInd = "Y"
        If cmbLg.SelectedValue & "" <> LgOld Then ModInd = "Y"
        If dtpAppointDate.Text <> AppointDateOld Then ModInd = "Y"
        If cmbConfStatus.SelectedItem & "" <> ConfStatusOld Then ModInd = "Y"
        If dtpConfDate.Text <> ConfDateOld Then ModInd = "Y"
        If txtProbPeriod.Text <> ProbPeriodOld & "" Then ModInd = "Y"
        If cmbDept.SelectedValue & "" <> DeptOld Then ModInd = "Y"
        If cmbDesignation.SelectedValue & "" <> DesignationOld Then ModInd = "Y"
        If cmbAttachSpriviRix.SelectedItem & "" <> AttachSpriviRixOld Then ModInd = "Y"
        If cmbSalaryLevel.SelectedValue & "" <> SalaryLevelOld Then ModInd = "Y"
        ' Images are compared by reference: picking a file gives a new Image object, which counts
        ' as a change even if the picture is identical.
        If PicPicture1.Image IsNot Picture1Old Or PicPicture2.Image IsNot Picture2Old Or picSignature.Image IsNot SignatureOld Then ModInd = "Y"
        ' Count - 1 leaves out the blank new-entry row. A different number of items is already a
        ' change, and leaving early keeps the index loop below within the lists. Example: three
        ' items loaded plus one added gives 5 grid rows, and 5 - 1 = 4 differs from 3.
        If dgvPayItems.Rows.Count - 1 <> ArrPayItem.Count Then
            ModInd = "Y"
            Exit Sub
        End If
        For n As Integer = 0 To dgvPayItems.Rows.Count - 2
            ' Values are compared as text, so an amount retyped as 1000.00 where 1000 was loaded
            ' counts as modified.
            If dgvPayItems.Rows(n).Cells("clmPayItem").Value & "" <> ArrPayItem(n).ToString Then ModInd = "Y"
            If dgvPayItems.Rows(n).Cells("clmAnualAmount").Value & "" <> ArrItemAmount(n).ToString Then ModInd = "Y"
        Next
    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim ClickedButton As ToolBarButton = e.Button
        Dim ModInd = "N"
        ' EndEdit commits any cell still being edited, so the checks and the save see its value.
        dgvPayItems.EndEdit()
        If ClickedButton.Equals(tbrSave) Or ClickedButton.Equals(tbrDelete) Then
            ' An empty VarAction means neither add mode nor a called-up record was granted.
            If VarAction = "" Then
                MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        End If
        If ClickedButton.Equals(tbrSave) Then
            ' A called-up record is saved as MODIFY only if something changed; an ADD goes
            ' straight to ManageData.
            If VarAction = "DELETE" Then
                ModifyCheck(ModInd)
                If ModInd = "Y" Then
                    VarAction = "MODIFY"
                Else
                    MsgBox("There are no changes made to the record, Save operation cancelled", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            End If
            ManageData()
        End If
        If ClickedButton.Equals(tbrDelete) Then
            ' Delete needs a called-up record, which RetrieveData marks only for users with the
            ' MOD flag.
            If VarAction <> "DELETE" Then
                MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ManageData()
        End If
        If ClickedButton.Equals(tbrClose) Then Me.Close()
        If ClickedButton.Equals(tbrNew) Then
            Try
                ' New clears the form and takes the next number. RetrieveData then finds no Staff
                ' row for that number and sets add mode.
                ClearControls()
                AutoVoucherNo.NextNumber("LastStaffNumber", "StaffPrefix", txtStaffNo.Text, Prefix)
                RetrieveData()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Saves the record in one transaction on the payroll database (a MODIFY deletes and writes
    ''' the Staff row and its pay items again), with the number counter and the audit line. A staff
    ''' member with processed pay (StaffTransactions) cannot be deleted.
    ''' </summary>
    Private Sub ManageData()
        Try
            Dim ErrorInd As Object = ""
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                CheckData(ErrorInd)
                If ErrorInd = "Y" Then Exit Sub
            End If
            ' The confirmation and the StaffTransactions check both happen before any transaction
            ' is opened, so a refused delete touches nothing.
            If VarAction = "DELETE" Then
                If MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Cancel Then Exit Sub
                Dim Conn As Object = DBCONN.NewConnection(4)
                Dim Trans As DataTable
                Conn.Open()
                Try
                    Trans = PublicFunctions.ParamTable(Conn, "select StaffNo from StaffTransactions where CompanyCode=? and StaffNo=?", frmParent.CoyCode & "", txtStaffNo.Text)
                Finally
                    Conn.Close()
                End Try
                If Trans.Rows.Count > 0 Then
                    MsgBox("You can not DELETE a Staff that has payroll transactions in the system. To Achieve this, you will need to first reverse " & _
                           "the processed payroll of this Staff", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            End If

            ' Three transactions are opened, with DBIndex set to 4 before the stock-post
            ' connection helpers and to 1 before the class ones, followed by the audit connection.
            ' They are committed together at the end, or rolled back on an invalid number or an
            ' exception.
            frmParent.DBIndex = 4
            DBCONN.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBCONN.DBStockPostTransactions()
            DBCONN.ClassSelectCx()

            frmParent.DBIndex = 1
            DBCONN.ClassCx()
            frmParent.ClassConn.Open()
            frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
            DBCONN.DBClassTransactions()

            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()

            ' For a DELETE only the removal runs; AddData is skipped below.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then DeleteData()
            If VarAction = "ADD" Then
                ErrorInd = ""
                ' An ADD re-checks the staff number inside the transactions. If it is flagged, all
                ' three transactions are rolled back and their connections closed, so nothing is
                ' written and the form keeps its entries.
                AutoVoucherNo.ValidateVoucherNumber("Staff", "StaffNo", txtStaffNo.Text, "LastStaffNumber", ErrorInd, Prefix, "N", Me.Text, "Staff", frmParent.MaxStaffNo, 4, "No")
                If ErrorInd = "Y" Then
                    frmParent.StockTx.Rollback() : frmParent.ClassTx.Rollback() : frmParent.AudTx.Rollback()
                    frmParent.StockPostConn.Close() : frmParent.ClassConn.Close() : frmParent.AudConn.Close()
                    Exit Sub
                End If
            End If
            If VarAction = "ADD" Or VarAction = "MODIFY" Then AddData()

            ' The audit text is built from the controls, which for a delete still show the
            ' called-up record. Its pay-item loop skips the blank last grid row, as elsewhere.
            Dim AudAction = ""
            If VarAction = "ADD" Then AudAction = "Created New Staff"
            If VarAction = "MODIFY" Then AudAction = "Modified Existing Staff"
            If VarAction = "DELETE" Then AudAction = "Deleted Existing Staff"
            Dim AuditNarration = "StaffNo=" & txtStaffNo.Text & "/Staff Full Name=" & txtTitle.Text & " " & txtsurname.Text & " " & txtfirst.Text & " " & _
                txtotherName.Text & "/Sex=" & cmbsex.SelectedItem & "/Dept=" & cmbDept.SelectedValue & "/Designation=" & cmbDesignation.SelectedValue & _
                "/AppointDate=" & dtpAppointDate.Text & "/AttachSalaryLevel=" & cmbAttachSpriviRix.SelectedItem & "/SalaryLevel=" & cmbSalaryLevel.SelectedValue
            For n As Integer = 0 To dgvPayItems.Rows.Count - 2
                AuditNarration = AuditNarration & "/PayItemCode=" & dgvPayItems.Rows(n).Cells("clmPayItem").Value & "/AnualAmount=" & dgvPayItems.Rows(n).Cells("clmAnualAmount").Value
            Next
            AutoVoucherNo.AuditTransaction("Staff", AudAction, AuditNarration)

            frmParent.StockTx.Commit()
            frmParent.ClassTx.Commit()
            frmParent.AudTx.Commit()
            frmParent.StockPostConn.Close()
            frmParent.ClassConn.Close()
            frmParent.AudConn.Close()
            ' The action is read once: a message box moving the focus may call the record up again.
            Select Case VarAction
                Case "ADD" : MsgBox("Staff Number-> " & txtStaffNo.Text & " Added Successfully", MsgBoxStyle.Information, Me.Text)
                Case "MODIFY" : MsgBox("Staff Number-> " & txtStaffNo.Text & " Modified Successfully", MsgBoxStyle.Information, Me.Text)
                Case "DELETE" : MsgBox("Staff Number-> " & txtStaffNo.Text & " Deleted Successfully", MsgBoxStyle.Information, Me.Text)
            End Select
            ' Clearing and then calling RetrieveData reloads the form and sets VarAction again
            ' from what is now stored for the number in txtStaffNo.
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            ' Any failure rolls back all three transactions. The inner Try reports an error from a
            ' rollback instead of letting it escape, for instance on a transaction that was never
            ' begun or has already ended.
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

    Private Sub btnLookup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            ' Lookup needs the ENQ flag.
            If frmParent.PAYPayrollStaffMgtENQ <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If
            ClearControls()
            ' The number is blanked first, so a non-empty box after the modal dialog closes shows
            ' that a staff number was chosen; otherwise nothing is retrieved.
            txtStaffNo.Text = ""
            frmStaffMgtLK.Location = New Point(400, 600)
            frmStaffMgtLK.ShowDialog()
            If txtStaffNo.Text <> "" Then RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

#Region "Lists"
    ''' <summary>
    ''' Picking "New" in a list opens the Entries screen to add one (payroll entries permission)
    ''' and selects the code it hands back.
    ''' </summary>
    Private Sub EntryList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbReligion.SelectionChangeCommitted, _
            cmbNationality.SelectionChangeCommitted, cmbState.SelectionChangeCommitted, cmbLg.SelectionChangeCommitted, cmbDept.SelectionChangeCommitted, cmbDesignation.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only for a choice made by the user, so binding a list or
        ' setting SelectedValue in code does not reopen the Entries screen.
        Try
            Dim cbo As ComboBox = sender
            If cbo.SelectedValue & "" <> "New" Then Exit Sub
            Dim AutoMessage As Object = ""
            ' The religion, nationality, state and LG lists are handled by AutoAddCodes with the
            ' payroll entries DAT flag, and any message comes back in AutoMessage.
            If cbo Is cmbReligion Then AutoAddCodes.Religion(cbo, AutoMessage, "PAYROLL", frmParent.PAYStEntDefDAT)
            If cbo Is cmbNationality Then AutoAddCodes.Nationality(cbo, AutoMessage, "PAYROLL", frmParent.PAYStEntDefDAT)
            If cbo Is cmbState Then AutoAddCodes.State(cbo, AutoMessage, "PAYROLL", frmParent.PAYStEntDefDAT)
            If cbo Is cmbLg Then AutoAddCodes.LG(cbo, AutoMessage, "PAYROLL", frmParent.PAYStEntDefDAT)
            If cbo Is cmbDept Or cbo Is cmbDesignation Then
                ' Department and designation are handled here; without the DAT flag the "New"
                ' choice is undone.
                If frmParent.PAYStEntDefDAT <> 1 Then
                    AutoMessage = "User not authorised to do Data Entry"
                    cbo.SelectedValue = ""
                Else
                    ' ComboBoxReturnedValue is cleared first so that a code from an earlier add
                    ' cannot be selected. The list is then reloaded in "Add" mode and rebound, and
                    ' the returned code, if there is one, is selected.
                    frmParent.ComboBoxReturnedValue = ""
                    If cbo Is cmbDept Then
                        LoadDataSets.Department("Add", frmParent.PAYStEntDefDAT)
                        BindList(cbo, frmParent.DepartmentDs, "Description", "EntryCode")
                    Else
                        LoadDataSets.Designation("Add", frmParent.PAYStEntDefDAT)
                        BindList(cbo, frmParent.DesignationDs, "Description", "EntryCode")
                    End If
                    cbo.SelectedValue = frmParent.ComboBoxReturnedValue & ""
                End If
            End If
            If AutoMessage <> "" Then MsgBox(AutoMessage, MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

#End Region

End Class
