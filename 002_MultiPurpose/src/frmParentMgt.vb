Imports System.IO
''' <summary>
''' Holds one parent record at a time. Every handler acts on the parent whose ID is in txtParentID.
''' VarAction records what a save or delete may do. The *Old fields keep the values last read from
''' the database, so a save can tell whether anything changed.
''' </summary>
Public Class frmParentMgt
    ''' <summary>
    ''' Loop counter shared at form level. GetStudentNoString and DisplayFinancialStatement both use
    ''' it, and DisplayFinancialStatement calls GetStudentNoString before starting its own loop, so
    ''' the two uses run one after the other.
    ''' </summary>
    Private i As Integer
    Private j As Integer
    ''' <summary>
    ''' Row variable at form level, filled inside the loops of GetStudentNoString and
    ''' DisplayFinancialStatement.
    ''' </summary>
    Private dr As DataRow
    ''' <summary>
    ''' Save and delete read this mode. It is "" when there is no permitted action. Load and
    ''' RetrieveData set it to "ADD" for an unknown ID when the user has the data-entry right.
    ''' RetrieveData sets it to "DELETE" for a loaded record when the user has the modify right.
    ''' tbrButtons_ButtonClick changes "DELETE" to "MODIFY" only when Save finds edits.
    ''' ClearControls resets it to "".
    ''' </summary>
    Public VarAction
    ''' <summary>
    ''' Passed to AutoVoucherNo.NextNumber together with the LastParentNo and ParentPrefix keys. It
    ''' is passed again to ValidateVoucherNumber when a new parent is saved.
    ''' </summary>
    Public prefix
    ''' <summary>
    ''' The fields from here down keep the database values that RetrieveData last loaded.
    ''' ClearOldControls blanks them, and ModifyCheck compares the screen against them to decide
    ''' whether Save has anything to write.
    ''' </summary>
    Public TitleOld
    Public surnameOld
    Public firstOld
    Public otherNameOld
    Public HomeaddressOld
    Public OfficeaddressOld
    Public phoneOld
    Public phone2Old
    Public EmailOld
    Public Email2Old
    Public FaxOld
    Public BBOld
    Public FacebookOld
    Public TwitterOld
    Public MaritalStatusOld
    Public ReligionOld
    Public NationalityOld
    Public Nationality2Old
    Public StateOld
    Public LgOld


    ''' <summary>
    ''' Setup runs in a fixed order. First the user's right sets the start mode. Then the form
    ''' closes if no academic session is set. Then the date pickers are formatted and set. Then the
    ''' lookup datasets are loaded before the combos bind to them. Finally the next parent number is
    ''' asked for.
    ''' </summary>
    Private Sub frmParentMgt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            FormDesign.ButtonImages("Search", btnFinDisplay)
            FormDesign.ButtonImages("LookUp", btnLookup)
            Me.tbrButtons.ImageList = frmParent.ImageList1
            VarAction = ""
            ' A user with the parent data-entry right starts in "ADD", so a brand new ID can be
            ' saved without loading anything first.
            If frmParent.SchoolSchoolParentMgtDAT = 1 Then
                VarAction = "ADD"
            End If
            If frmParent.AcademicSession = "" Then
                MsgBox("Academic Session is not present in the system, please goto parameters and do appropriate settings", MsgBoxStyle.Information, Me.Text)
                ' Exit Sub after Close stops the date and combo setup from running on a form that
                ' is closing.
                Me.Close()
                Exit Sub
            End If
            dtpFinStartDate.Format = DateTimePickerFormat.Custom
            dtpFinStartDate.CustomFormat = frmParent.Dateformat
            dtpFinEndDate.Format = DateTimePickerFormat.Custom
            dtpFinEndDate.CustomFormat = frmParent.Dateformat
            Dim StartYrDate As Object = ""
            Dim EndYrDate As Object = ""
            ' Appending "" turns an unset StartYearDate into an empty string. When it is empty,
            ' both pickers fall back to today's date, written in dd/MMM/yyyy so that CDate below
            ' can read it back.
            If frmParent.StartYearDate & "" <> "" Then
                StartYrDate = frmParent.StartYearDate
                EndYrDate = frmParent.EndYearDate
            Else
                StartYrDate = Format(Now, "dd/MMM/yyyy")
                EndYrDate = Format(Now, "dd/MMM/yyyy")
            End If

            dtpFinStartDate.Value = CDate(StartYrDate)
            dtpFinEndDate.Value = CDate(EndYrDate)

            ' These calls fill frmParent's Nationality, State, LG and Religion datasets. They must
            ' run before the combos below take those tables as DataSource.
            LoadDataSets.Nationality("Load", "SCHOOL", frmParent.SchoolSettingsEntDefDAT)
            LoadDataSets.State("Load", "SCHOOL", frmParent.SchoolSettingsEntDefDAT)
            LoadDataSets.LG("Load", "SCHOOL", frmParent.SchoolSettingsEntDefDAT)
            LoadDataSets.Religion("Load", "SCHOOL", frmParent.SchoolSettingsEntDefDAT)

            ' Each combo shows the Description column and returns the EntryCode column. The code
            ' is what gets stored in the Parents row and compared in ModifyCheck.
            cmbNationality.DataSource = frmParent.NationalityDs.Tables(0)
            cmbNationality.DisplayMember = "Description"
            cmbNationality.ValueMember = "EntryCode"
            cmbState.DataSource = frmParent.StateDS.Tables(0)
            cmbState.DisplayMember = "Description"
            cmbState.ValueMember = "EntryCode"
            cmbLg.DataSource = frmParent.LGDS.Tables(0)
            cmbLg.DisplayMember = "Description"
            cmbLg.ValueMember = "EntryCode"
            cmbReligion.DataSource = frmParent.ReligionDS.Tables(0)
            cmbReligion.DisplayMember = "Description"
            cmbReligion.ValueMember = "EntryCode"
            ' The selection is cleared after binding so that a fresh form does not show the first
            ' list entry as if it had been chosen.
            cmbNationality.SelectedValue = ""
            cmbState.SelectedValue = ""
            cmbState.SelectedValue = ""
            cmbLg.SelectedValue = ""
            cmbLg.SelectedValue = ""
            cmbReligion.SelectedValue = ""
            ' Asks for the next parent number, using the same key names and prefix that
            ' ValidateVoucherNumber checks again when an ADD is saved.
            AutoVoucherNo.NextNumber("LastParentNo", "ParentPrefix", txtParentID.Text, prefix)


        Catch ex As Exception
            ' Any setup failure is only shown. The form stays open with whatever was set before
            ' the error.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Writes one full Parents row. ManageData calls this for ADD and also for MODIFY; a modify is
    ''' done as DeleteData followed by this insert. The values are placed by column position, with
    ''' single quotes doubled in text fields. The password goes through frmParent.Crypt, and the
    ''' combos contribute their codes.
    ''' </summary>
    Private Sub AddData()
        Dim ms As New MemoryStream()
        Dim ImageBytes As Byte()
        ' With no picture, nothing is written to the stream. ms.ToArray then gives a zero-length
        ' array, and that empty value is what gets stored.
        If PicParent.Image Is Nothing = False Then
            PicParent.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
        End If
        ImageBytes = ms.ToArray()
        ' The parent's picture goes in as the @Parent parameter of the insert.
        frmParent.StockTabledata.Parameters.Clear()
        frmParent.StockTabledata.Parameters.AddWithValue("@Parent", ImageBytes)
        DBCONN.DBStockPostTransQuery("insert into Parents values('" & frmParent.CoyCode & "','" & txtParentID.Text.Replace("'", "''") & "', " & "'" & frmParent.Crypt(txtPassword.Text) & "','" & txtsurname.Text.Replace("'", "''") & "','" & txtfirst.Text.Replace("'", "''") & "', " & "'" & txtotherName.Text.Replace("'", "''") & "','" & txtTitle.Text.Replace("'", "''") & "','" & cmbNationality.SelectedValue & "', " & "'" & cmbState.SelectedValue & "','" & cmbLg.SelectedValue & "','" & cmbMaritalStatus.SelectedItem & "', " & "'" & cmbReligion.SelectedValue & "','" & txtHomeAddress.Text.Replace("'", "''") & "','" & txtOfficeAddress.Text.Replace("'", "''") & "', " & "'" & txtphone.Text.Replace("'", "''") & "','" & txtphone2.Text.Replace("'", "''") & "','" & txtEmail.Text.Replace("'", "''") & "','" & txtEmail2.Text.Replace("'", "''") & "', " & "'" & txtFax.Text.Replace("'", "''") & "','" & txtBB.Text.Replace("'", "''") & "','" & txtFacebook.Text.Replace("'", "''") & "','" & txtTwitter.Text.Replace("'", "''") & "',@Parent)")
        ' Clearing afterwards stops the image parameter from being carried into later commands run
        ' through StockTabledata.
        frmParent.StockTabledata.Parameters.Clear()
    End Sub
    ''' <summary>
    ''' Removes the row matching both the company code and the parent user ID. It runs for DELETE,
    ''' and for MODIFY just before AddData inserts the new version.
    ''' </summary>
    Private Sub DeleteData()
        DBCONN.DBStockPostTransQuery("delete from Parents where CompanyCode='" & frmParent.CoyCode & "' " & _
           "and UserId='" & txtParentID.Text.Replace("'", "''") & "'")
    End Sub
    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first failure, showing one message. It
    ''' only ever sets ErrorInd to "Y" and never back, so callers set it to "" before calling. The
    ''' order is ID, then password, then email format, then surname, then first name.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        If txtParentID.Text = "" Then
            MsgBox("Parent User ID cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        ' RetrieveData enables the password box only when the ID is not found and the user may
        ' add. So a password is required only for new parents.
        If txtPassword.Enabled = True Then
            If txtPassword.Text = "" Then
                MsgBox("Password field cannot be blank", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
        End If
        If AutoVoucherNo.IsValidEmailFormat(txtEmail.Text) = False Then
            MsgBox("Please provide a valid email address for the parent", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If txtsurname.Text = "" Then
            MsgBox("Parent Surname field cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If txtfirst.Text = "" Then
            MsgBox("Parent First name field cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Blanks the screen and sets VarAction back to "". Every caller follows this with
    ''' RetrieveData, or sets a new ID first, so that the mode is worked out again.
    ''' </summary>
    Private Sub ClearControls()
        VarAction = ""
        cmbNationality.SelectedValue = ""
        cmbState.SelectedValue = ""
        cmbLg.SelectedValue = ""
        PicParent.Image = frmParent.PicNoImage.Image
        txtPassword.Text = ""
        txtTitle.Text = ""
        txtsurname.Text = ""
        txtfirst.Text = ""
        txtotherName.Text = ""
        txtPassword.Enabled = False
        cmbMaritalStatus.SelectedItem = Nothing
        ' The balance caption falls back to the system date shown on frmParent until RetrieveData
        ' finds a later transaction date.
        lblCurBalance.Text = "Current Balance As At " + frmParent.lblSysDate.Text
        txtCurBalance.Text = Format(0, "Standard")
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
        ' The statement grid is filled unbound through Rows.Add, so Rows.Clear empties it.
        dgvFinStatement.Rows.Clear()
        ' Blanking the snapshot stops values from a previous parent leaking into the next
        ' ModifyCheck.
        ClearOldControls()
    End Sub
    Private Sub ClearOldControls()
        TitleOld = ""
        surnameOld = ""
        firstOld = ""
        otherNameOld = ""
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
        MaritalStatusOld = ""
        ReligionOld = ""
        NationalityOld = ""
        Nationality2Old = ""
        StateOld = ""
        LgOld = ""
    End Sub

    ''' <summary>
    ''' Leaving the ID box reloads that parent. The screen is cleared first so that fields from the
    ''' previous ID cannot remain. A message box that takes focus from this box also triggers a
    ''' reload.
    ''' </summary>
    Private Sub ParentID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtParentID.LostFocus
        Try
            ' An empty ID is ignored, so tabbing through a blank box keeps whatever is on screen.
            If txtParentID.Text = "" Then Exit Sub
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub ParentID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtParentID.TextChanged
    End Sub
    ''' <summary>
    ''' Looks the ID up and takes one of three paths. If it is not found, the mode becomes ADD for
    ''' users with the data-entry right. If it is found but the user lacks the enquiry right, a
    ''' message is shown. If it is found and the user has the enquiry right, the fields are filled,
    ''' the snapshot is taken, and the current balance and last transaction date are worked out.
    ''' </summary>
    Private Sub RetrieveData()
        frmParent.DBIndex = 6
        DBCONN.Cx()
        frmParent.Conn.Open()

        DBCONN.DBSelect("select * from Parents where CompanyCode='" & frmParent.CoyCode & "' and UserId='" & txtParentID.Text.Replace("'", "''") & "'")
        ' The connection is closed at once on this path. The found path keeps the reader open
        ' until every column has been read.
        If frmParent.display.Read = False Then
            frmParent.Conn.Close()
            If frmParent.SchoolSchoolParentMgtDAT = 1 Then
                VarAction = "ADD"
                txtPassword.Enabled = True
            End If
        Else
            ' Viewing an existing parent needs the enquiry right. Without it the connection is
            ' closed, the fields stay blank, and VarAction stays "".
            If frmParent.SchoolSchoolParentMgtENQ <> 1 Then
                frmParent.Conn.Close()
                MsgBox("User not authorised to do Parents Enquiry", MsgBoxStyle.Information, Me.Text)
            Else
                ' "DELETE" marks a record that has been loaded. Pressing Save later turns it into
                ' "MODIFY" if anything changed.
                If frmParent.SchoolSchoolParentMgtMOD = 1 Then
                    VarAction = "DELETE"
                End If
                txtPassword.Text = frmParent.Decrypt(frmParent.display("ParentPassword"))
                txtsurname.Text = frmParent.display("Surname")
                txtfirst.Text = frmParent.display("FirstName")
                txtotherName.Text = frmParent.display("OtherName")
                txtTitle.Text = frmParent.display("Title")
                ' Marital status is matched as an item string, not by a value member, because this
                ' combo has no data source.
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
                cmbNationality.SelectedValue = frmParent.display("Nationality")
                cmbState.SelectedValue = frmParent.display("StateOfOrigin")
                cmbLg.SelectedValue = frmParent.display("LocalGovt")
                ' If the stored code is not in the bound list, no item gets selected. In VB,
                ' Nothing compares equal to "", so this branch shows the raw stored code as text
                ' instead.
                If cmbReligion.SelectedValue = "" Then cmbReligion.Text = frmParent.display("Religion")
                If cmbNationality.SelectedValue = "" Then cmbNationality.Text = frmParent.display("Nationality")
                If cmbState.SelectedValue = "" Then cmbState.Text = frmParent.display("StateOfOrigin")
                If cmbLg.SelectedValue = "" Then cmbLg.Text = frmParent.display("LocalGovt")
                ' A NULL picture gives "" from ToString and shows the placeholder. The zero-length
                ' array that AddData stores when there is no picture makes Image.FromStream throw,
                ' and the Catch below shows the placeholder too.
                Try
                    If frmParent.display("ParentPicture").ToString <> "" Then
                        Dim picBytes As Byte() = CType(frmParent.display("ParentPicture"), Byte())
                        Dim ms As New MemoryStream(picBytes)
                        With PicParent
                            .Image = Image.FromStream(ms)
                            .SizeMode = PictureBoxSizeMode.CenterImage
                            .BorderStyle = BorderStyle.Fixed3D
                        End With
                    Else
                        PicParent.Image = frmParent.PicNoImage.Image
                    End If
                Catch ex As Exception
                    PicParent.Image = frmParent.PicNoImage.Image
                End Try

                ' Raw database values are snapshotted here, not the control values, so that
                ' ModifyCheck compares against what is stored. They must be read before
                ' Conn.Close, because the reader needs an open connection.
                surnameOld = frmParent.display("Surname")
                firstOld = frmParent.display("FirstName")
                otherNameOld = frmParent.display("OtherName")
                TitleOld = frmParent.display("Title")
                MaritalStatusOld = frmParent.display("MaritalStatus")
                HomeaddressOld = frmParent.display("HomeAddress")
                OfficeaddressOld = frmParent.display("OfficeAddress")
                phoneOld = frmParent.display("ContactPhone")
                phone2Old = frmParent.display("ContactPhone2")
                EmailOld = frmParent.display("Email")
                Email2Old = frmParent.display("Email2")
                FaxOld = frmParent.display("Fax")
                BBOld = frmParent.display("BB")
                FacebookOld = frmParent.display("Facebook")
                TwitterOld = frmParent.display("Twitter")
                ReligionOld = frmParent.display("Religion")
                NationalityOld = frmParent.display("Nationality")
                StateOld = frmParent.display("StateOfOrigin")
                LgOld = frmParent.display("LocalGovt")
                frmParent.Conn.Close()


                ' The balance covers every student whose ParentID is this parent. When none is
                ' linked, a message is shown and the method stops, leaving the caption and the
                ' 0.00 set by ClearControls. The mode stays "DELETE".
                Dim StudNoString = ""
                Dim ErrorInd = ""
                GetStudentNoString(StudNoString, ErrorInd)
                If ErrorInd = "Y" Then Exit Sub
                frmParent.DBIndex = 6
                'Open Debit Transactions
                Dim OpenDebit As Object = 0

                ' These sums run over all time, with no date limit. The balance is all debits
                ' minus all credits for the linked students.
                Dim DebitSql = "Select SUM(TransAmount) from StudentTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                    "and DebitCredit='D' and " & StudNoString & ""
                DBCONN.GetDbScalar(DebitSql, OpenDebit)

                'Open Credit Transactions
                Dim OpenCredit As Object = 0
                DebitSql = "Select SUM(TransAmount) from StudentTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                    "and DebitCredit='C' and " & StudNoString & ""
                DBCONN.GetDbScalar(DebitSql, OpenCredit)

                ' Example: debits summing to 50000 and credits summing to 20000 display as
                ' 30,000.00. The "Standard" format adds thousands separators and two decimals.
                txtCurBalance.Text = Format(OpenDebit - OpenCredit, "Standard")

                ' The caption defaults to the academic year start date. With the query sorted
                ' newest first, the single Read picks the latest transaction date, if there is
                ' one.
                Dim TransLastDate As Object = frmParent.StartYearDate
                frmParent.Conn.Open()
                DBCONN.DBSelect("select TransDate from StudentTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                    "and " & StudNoString & " order by TransDate desc")
                If frmParent.display.Read = True Then
                    TransLastDate = Format(frmParent.display("TransDate"), "dd/MMM/yyyy")
                End If
                frmParent.Conn.Close()
                lblCurBalance.Text = "Current Balance As At " & TransLastDate
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a WHERE fragment matching every student linked to this parent. Two students S1 and S2
    ''' give (StudentNo='S1' or StudentNo='S2'), and one student gives StudentNo='S1'. Callers join
    ''' the fragment with "and", so the parentheses stop AND from binding only to the first
    ''' alternative.
    ''' </summary>
    Private Sub GetStudentNoString(ByRef StudNoString, _
                                   ByRef ErrorInd)
        Dim Sql = " 06select StudentNo from Students where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and ParentID='" & txtParentID.Text.Replace("'", "''") & "'"
        Dim ds As DataSet = Nothing
        DBCONN.LoadDataset(Sql, ds, "", "M")
        ' With no linked student, StudNoString is left unchanged and ErrorInd is set. Both callers
        ' stop before using the fragment.
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("No student attached to this parent", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        Else
            For i = 0 To ds.Tables(0).Rows.Count - 1
                dr = ds.Tables(0).Rows(i)
                ' Only the first student gets no leading " or ".
                If i = 0 Then
                Else
                    StudNoString = StudNoString & " or "
                End If
                StudNoString = StudNoString & "StudentNo='" & dr.Item("StudentNo") & "'"
            Next
            If ds.Tables(0).Rows.Count > 1 Then
                StudNoString = "(" & StudNoString & ")"
            End If
        End If
    End Sub
    Private Sub cmbReligion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbReligion.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user picks an entry, not when code sets
    ''' SelectedValue. So loading a record never starts the add-code flow. Picking the entry whose
    ''' code is "New" hands the combo to AutoAddCodes.Religion, and any message it returns is shown.
    ''' </summary>
    Private Sub cmbReligion_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbReligion.SelectionChangeCommitted
        If cmbReligion.SelectedValue = "New" Then
            Dim AutoMessage = ""
            AutoAddCodes.Religion(cmbReligion, AutoMessage, "SCHOOL", frmParent.SchoolSettingsEntDefDAT)
            If AutoMessage <> "" Then
                MsgBox(AutoMessage, MsgBoxStyle.Information, Me.Text)
            Else
            End If
        Else
        End If
    End Sub

    Private Sub cmbNationality_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNationality.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Same flow as religion, for the nationality list through AutoAddCodes.Nationality.
    ''' </summary>
    Private Sub cmbNationality_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNationality.SelectionChangeCommitted
        If cmbNationality.SelectedValue = "New" Then
            Dim AutoMessage = ""
            AutoAddCodes.Nationality(cmbNationality, AutoMessage, "SCHOOL", frmParent.SchoolSettingsEntDefDAT)
            If AutoMessage <> "" Then
                MsgBox(AutoMessage, MsgBoxStyle.Information, Me.Text)
            Else
            End If
        Else
        End If
    End Sub

    Private Sub cmbState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbState.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Same flow as religion, for the state list through AutoAddCodes.State.
    ''' </summary>
    Private Sub cmbState_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbState.SelectionChangeCommitted
        If cmbState.SelectedValue = "New" Then
            Dim AutoMessage = ""
            AutoAddCodes.State(cmbState, AutoMessage, "SCHOOL", frmParent.SchoolSettingsEntDefDAT)
            If AutoMessage <> "" Then
                MsgBox(AutoMessage, MsgBoxStyle.Information, Me.Text)
            Else
            End If
        Else
        End If
    End Sub

    Private Sub cmbLg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLg.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Same flow as religion, for the local government list through AutoAddCodes.LG.
    ''' </summary>
    Private Sub cmbLg_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLg.SelectionChangeCommitted
        If cmbLg.SelectedValue = "New" Then
            Dim AutoMessage = ""
            AutoAddCodes.LG(cmbLg, AutoMessage, "SCHOOL", frmParent.SchoolSettingsEntDefDAT)
            If AutoMessage <> "" Then
                MsgBox(AutoMessage, MsgBoxStyle.Information, Me.Text)
            Else
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' Needs the enquiry right. The screen and the ID box are cleared before the modal lookup
    ''' opens. RetrieveData then runs on whatever ID is in the box after the dialog closes; a blank
    ''' ID finds no row and leads to the ADD path.
    ''' </summary>
    Private Sub btnLookup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            If frmParent.SchoolSchoolParentMgtENQ <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If
            ClearControls()
            txtParentID.Text = ""
            frmParentMgtLK.Location = New Point(400, 600)
            frmParentMgtLK.ShowDialog()
            RetrieveData()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnFinDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinDisplay.Click
        Try
            DisplayFinancialStatement()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the statement grid for all linked students within the picked date range. An opening
    ''' balance row comes first, followed by one row per transaction with a running balance.
    ''' </summary>
    Public Sub DisplayFinancialStatement()
        If txtParentID.Text = "" Then
            MsgBox("Parent User ID cannot be empty")
            Exit Sub
        End If
        ' "ADD" means the last lookup found no parent, so there is nothing to report.
        If VarAction = "ADD" Then
            MsgBox("Parent User ID not found")
            Exit Sub
        End If
        If dtpFinEndDate.Value < dtpFinStartDate.Value Then
            MsgBox("End Transaction Date must not be lower than Start Transaction Date")
            Exit Sub
        End If
        Dim StudNoString = ""
        Dim ErrorInd = ""
        GetStudentNoString(StudNoString, ErrorInd)
        If ErrorInd = "Y" Then Exit Sub
        Dim ds As DataSet = Nothing
        ' The query returns two tables. Table 0 holds the transactions in the range, sorted by
        ' date. Table 1 holds the class and session entries, used below to turn codes into
        ' descriptions.
        Dim Sql = " 06select * from StudentTransactions " & _
               "where CompanyCode='" & frmParent.CoyCode & "' " & _
               "and " & StudNoString & " " & _
               "and TransDate>= " & AutoVoucherNo.ConvertDate(Format(dtpFinStartDate.Value, "yyyy/MM/dd")) & " " & _
               "and TransDate<= " & AutoVoucherNo.ConvertDate(Format(dtpFinEndDate.Value, "yyyy/MM/dd")) & " " & _
               "order by TransDate; " & _
               "01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
               "and (EntryType='Student Class' or EntryType='Academic Session')"
        DBCONN.LoadDataset(Sql, ds, "", "M")
        ' The grid is left as it was when the range is empty, because it is only cleared after
        ' this check.
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("There are no transactions for the selected range")
            Exit Sub
        End If
        dgvFinStatement.Rows.Clear()
        Dim dr1() As DataRow

        Dim OpeningBalance As Object = 0
        Dim DocBalance As Object = 0
        Dim ClassDesc
        Dim SessionDesc
        Dim Debit
        Dim Credit
        Dim Netamt
        ' At or before the year start the opening balance stays 0. After it, everything posted
        ' before the start date is brought forward.
        If CDate(dtpFinStartDate.Text) > frmParent.StartYearDate Then
            GetOpeningBalance(ds, OpeningBalance, StudNoString)
        End If
        DocBalance = DocBalance + OpeningBalance
        ' The grid has ten columns: date, voucher, source, student, session, class, term, debit,
        ' credit and balance. The opening balance goes in the debit column between two blank
        ' spacer rows.
        dgvFinStatement.Rows.Add("", "", "", "", "", "", "", "", "", "")
        dgvFinStatement.Rows.Add(dtpFinStartDate.Text, "", "Opening Balance", "", "", "", "", Format(OpeningBalance, "Standard"), "", Format(DocBalance, "Standard"))
        dgvFinStatement.Rows.Add("", "", "", "", "", "", "", "", "", "")
        ProgressBar1.Visible = True
        ProgressBar1.Maximum = ds.Tables(0).Rows.Count
        dr1 = Nothing
        For i = 0 To ds.Tables(0).Rows.Count - 1
            dr = ds.Tables(0).Rows.Item(i)
            ' The raw code is kept when no Entries row matches. Otherwise the first match's
            ' description replaces it, and Exit For stops after that one row.
            ClassDesc = dr("StudentClass")
            dr1 = ds.Tables(1).Select("EntryType='Student Class' and EntryCode='" & dr("StudentClass") & "'")
            For j = 0 To dr1.GetUpperBound(0)
                ClassDesc = dr1(j).Item("Description")
                Exit For
            Next
            SessionDesc = dr("AcademicSession")
            dr1 = ds.Tables(1).Select("EntryType='Academic Session' and EntryCode='" & dr("AcademicSession") & "'")
            For j = 0 To dr1.GetUpperBound(0)
                SessionDesc = dr1(j).Item("Description")
                Exit For
            Next
            Debit = 0
            Credit = 0
            Netamt = 0
            ' "D" adds to the running balance and "C" takes from it. "S" shows the amount as both
            ' debit and credit, so the balance does not move. Example: from 1000, D 500 gives
            ' 1500, C 200 gives 1300, and S 300 leaves 1300.
            If dr("DebitCredit") = "D" Then
                Debit = dr("TransAmount")
            End If
            If dr("DebitCredit") = "C" Then
                Credit = dr("TransAmount")
            End If
            If dr("DebitCredit") = "S" Then
                Credit = dr("TransAmount")
                Debit = dr("TransAmount")
            End If
            DocBalance = DocBalance + Debit
            DocBalance = DocBalance - Credit
            dgvFinStatement.Rows.Add(Format(dr("TransDate"), "dd/MMM/yyyy"), dr("VoucherNumber"), dr("TransSource"), dr("StudentNo"), _
            SessionDesc, ClassDesc, dr("Term"), Format(Debit, "Standard"), Format(Credit, "Standard"), Format(DocBalance, "Standard"))
            ' Maximum is the row count and i runs from 0 to count-1, so the bar stays within
            ' range.
            ProgressBar1.Value = i
        Next
        ProgressBar1.Visible = False
    End Sub
    ''' <summary>
    ''' Sums every debit and every credit strictly before the picked start date, with no lower
    ''' bound. It returns their difference through the ByRef argument, which VB copies back into the
    ''' caller's Object variable.
    ''' </summary>
    Private Sub GetOpeningBalance(ByVal ds As DataSet, _
                                  ByRef OpeningBalance As Double, _
                                  ByVal StudNoString As String)
        Dim StartYearDate = Format(CDate(frmParent.StartYearDate), "yyyy/MM/dd")
        Dim PreviousDayDate = Format(DateAdd("d", -1, CDate(dtpFinStartDate.Text)), "yyyy/MM/dd")
        frmParent.DBIndex = 6
        'Open Debit Transactions
        Dim OpenDebit As Object = 0

        Dim DebitSql = "Select SUM(TransAmount) from StudentTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and " & StudNoString & " and DebitCredit='D' " & _
            "and TransDate< " & AutoVoucherNo.ConvertDate(Format(dtpFinStartDate.Value, "yyyy/MM/dd")) & ""
        DBCONN.GetDbScalar(DebitSql, OpenDebit)

        'Open Credit Transactions
        Dim OpenCredit As Object = 0
        DebitSql = "Select SUM(TransAmount) from StudentTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and " & StudNoString & " and DebitCredit='C' " & _
            "and TransDate< " & AutoVoucherNo.ConvertDate(Format(dtpFinStartDate.Value, "yyyy/MM/dd")) & ""
        DBCONN.GetDbScalar(DebitSql, OpenCredit)

        OpeningBalance = OpenDebit - OpenCredit
    End Sub

    ''' <summary>
    ''' Returns the file length in bytes. FileInfo.Length throws if the file does not exist.
    ''' </summary>
    Private Function GetFileSize(ByVal MyFilePath As String) As Long
        Dim myLength As Long
        Dim myFileInfo As New System.IO.FileInfo(MyFilePath)
        myLength = myFileInfo.Length

        Return myLength

    End Function
    ''' <summary>
    ''' Stretches the picture to a fixed 242 by 190 bitmap without keeping the aspect ratio. The
    ''' source is copied into a new Bitmap and disposed, and the old image is disposed after the
    ''' swap. This releases the file that Image.FromFile holds open.
    ''' </summary>
    Private Sub ImageResize(ByVal PicPictureBox As PictureBox)
        ' Compute resize ratio
        Dim resizeRatio As Single = Single.Parse("1")

        ' Get image in PictureBox
        Dim bitmapImage As New Bitmap(PicPictureBox.Image)


        ' Create a new bitmap object with the new dimensions
        Dim resizedBitmapImage As New Bitmap(242, 190)

        ' Create a graphics object with the resized image
        Dim GraphicsObject As Graphics = Graphics.FromImage(resizedBitmapImage)
        GraphicsObject.DrawImage(bitmapImage, 0, 0, resizedBitmapImage.Width + 1, resizedBitmapImage.Height + 1)
        GraphicsObject.Dispose()
        bitmapImage.Dispose()

        ' Display resized image in PictureBox
        Dim oldImage As Image = PicPictureBox.Image
        PicPictureBox.Image = resizedBitmapImage
        If oldImage IsNot Nothing Then oldImage.Dispose()

    End Sub
    ''' <summary>
    ''' Lets the user pick a JPEG, GIF or BMP file of at most 51200 bytes (50 times 1024). A
    ''' 51200-byte file is accepted and a 51201-byte file is rejected. The accepted file is loaded
    ''' and resized into the picture box; nothing is saved until Save is pressed.
    ''' </summary>
    Private Sub PicParent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicParent.Click
        Dim ImageSource As Object = ""
        fdimage.Title = "Select Parent's Image"
        fdimage.Filter = "jpegs|*.jpg|gifs|*.gif|Bitmaps|*.bmp"

        Dim result As Integer = fdimage.ShowDialog()
        ImageSource = fdimage.FileName

        ' Only Cancel is tested, so any other dialog result goes on to load the chosen file.
        If result <> DialogResult.Cancel Then
            ImageSource = fdimage.FileName
            Dim MyCheck As Integer = GetFileSize(ImageSource)
            If MyCheck > 51200 Then
                MsgBox("Picture Size must not be greater than 50kb", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            PicParent.Image = System.Drawing.Image.FromFile(ImageSource)
            ImageResize(PicParent)
        End If
    End Sub

    Private Sub dgvFinStatement_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFinStatement.CellContentClick

    End Sub

    ''' <summary>
    ''' Double-clicking a statement row passes that row's source and voucher number to
    ''' AutoVoucherNo.TransTypeCheck. The opening balance and spacer rows carry empty values there,
    ''' and any failure is shown as a message.
    ''' </summary>
    Private Sub dgvFinStatement_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvFinStatement.MouseDoubleClick
        Try
            AutoVoucherNo.TransTypeCheck(dgvFinStatement.CurrentRow.Cells("clmTransSource").Value, dgvFinStatement.CurrentRow.Cells("clmVoucherNo").Value)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Save and Delete both need a non-empty VarAction. Save on a loaded record goes ahead only
    ''' when ModifyCheck finds a change, and the mode becomes MODIFY. Save in ADD mode goes straight
    ''' to ManageData. Delete needs a loaded record. New clears the form, asks for the next number
    ''' and looks it up.
    ''' </summary>
    Private Sub tbrButtons_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim ClickedButton As ToolBarButton = e.Button
        ' Starts at "N" because ModifyCheck can only set "Y".
        Dim ModInd = "N"
        If ClickedButton.Equals(tbrSave) Or ClickedButton.Equals(tbrDelete) Then
            If VarAction = "" Then
                MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        End If
        If ClickedButton.Equals(tbrSave) Then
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
            If VarAction <> "DELETE" Then
                MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ManageData()
        End If
        If ClickedButton.Equals(tbrClose) Then Me.Close()
        If ClickedButton.Equals(tbrNew) Then
            Try
                ClearControls()
                AutoVoucherNo.NextNumber("LastParentNo", "ParentPrefix", txtParentID.Text, prefix)
                ' RetrieveData normally finds no row for a fresh number, which puts the form in
                ' ADD mode for users with the data-entry right.
                RetrieveData()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Carries out the current VarAction. It validates for ADD and MODIFY, confirms a delete, and
    ''' refuses MODIFY or DELETE while students still point at this ID. It then opens four
    ''' connections, each with its own transaction, does the delete and/or insert and the audit
    ''' entry, commits all four, and reloads the ID.
    ''' </summary>
    Private Sub ManageData()
        Try
            Dim ErrorInd As Object = ""
            Dim TransNo As Object = ""
            ' Validation runs before any connection is opened, so a failed check leaves nothing to
            ' roll back.
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                ErrorInd = ""
                CheckData(ErrorInd)
                If ErrorInd = "Y" Then
                    Exit Sub
                End If
            End If
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                If VarAction = "DELETE" Then
                    Dim ControlNo = MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text)
                    If ControlNo = MsgBoxResult.Cancel Then
                        Exit Sub
                    End If
                End If
                frmParent.DBIndex = 6
                DBCONN.Cx()
                frmParent.Conn.Open()
                DBCONN.DBSelect("select StudentNo from Students where CompanyCode='" & frmParent.CoyCode & "' " & _
                        "and ParentID='" & txtParentID.Text.Replace("'", "''") & "'")
                ' The check applies to MODIFY as well as DELETE, because a modify also removes the
                ' row before inserting it again.
                If frmParent.display.HasRows Then
                    MsgBox("You can not " & VarAction & " a Parent whose ID is attached to a student. To Achieve this, you will need to first delete " & _
                           "the ID from the attached students in the system", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                frmParent.Conn.Close()
            End If


            ' The stock-post and main connections are opened under DBIndex 6 and the class
            ' connection under DBIndex 1. Each BeginTransaction is followed by the matching DBCONN
            ' call for that connection.
            frmParent.DBIndex = 6
            DBCONN.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBCONN.DBStockPostTransactions()

            DBCONN.Cx()
            frmParent.Conn.Open()
            frmParent.Tx = frmParent.Conn.BeginTransaction
            DBCONN.DBTransactions()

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


            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                DeleteData()
            End If
            If VarAction = "ADD" Then
                ErrorInd = ""
                ' For a new parent, the typed ID is checked against the LastParentNo sequence. On
                ' failure all four transactions are rolled back and closed before leaving, so
                ' nothing is written.
                AutoVoucherNo.ValidateVoucherNumber("Parents", "UserId", txtParentID.Text, _
                "LastParentNo", ErrorInd, prefix, "N", Me.Text, "Parents", 0, 6, "No")
                If ErrorInd = "Y" Then
                    frmParent.StockTx.Rollback() : frmParent.Tx.Rollback() : frmParent.ClassTx.Rollback() : frmParent.AudTx.Rollback()
                    frmParent.StockPostConn.Close() : frmParent.Conn.Close() : frmParent.ClassConn.Close() : frmParent.AudConn.Close()
                    Exit Sub
                End If
            End If
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                AddData()
            End If
            Dim AuditNarration = ""
            Dim AudAction = ""
            If VarAction = "ADD" Then
                AudAction = "Created New Parent"
            End If
            If VarAction = "MODIFY" Then
                AudAction = "Modified Existing Parent"
            End If
            If VarAction = "DELETE" Then
                AudAction = "Deleted Existing Parent"
            End If
            ' The narration is built from the screen values. For a delete these are the values
            ' loaded from the database, because a delete can be chosen only after a load.
            AuditNarration = "ParentID=" + txtParentID.Text + "/Parent Full Name=" + txtTitle.Text + " " + _
            txtsurname.Text + " " + txtfirst.Text + " " + txtotherName.Text + _
            "/MaritalStatus=" & cmbMaritalStatus.SelectedItem & "/Country=" & cmbNationality.SelectedValue & _
            "/State=" & cmbState.SelectedValue & _
            "/LG=" & cmbLg.SelectedValue & "/HomeAddr=" & txtHomeAddress.Text & "/OfficeAddr=" & txtOfficeAddress.Text & _
            "/phone1=" & txtphone.Text & "/phone2=" & txtphone2.Text & "/Email1=" & txtEmail.Text & _
            "/Email2=" & txtEmail2.Text & "/Fax=" & txtFax.Text & "/BB=" & txtBB.Text & _
            "/FaceBook=" & txtFacebook.Text & "/Twitter=" & txtTwitter.Text
            AutoVoucherNo.AuditTransaction("Parent", AudAction, AuditNarration)

            ' Each connection commits separately, in the same order the transactions were started.
            frmParent.StockTx.Commit()
            frmParent.Tx.Commit()
            frmParent.ClassTx.Commit()
            frmParent.AudTx.Commit()

            frmParent.StockPostConn.Close()
            frmParent.Conn.Close()
            frmParent.ClassConn.Close()
            frmParent.AudConn.Close()
            ' The message box takes the focus, and txtParentID's LostFocus reloads the parent and
            ' resets VarAction, so the action done is kept first.
            Dim Done As Object = VarAction
            If Done = "ADD" Then
                MsgBox("Parent ID-> " + txtParentID.Text + " Added Successfully", MsgBoxStyle.Information, Me.Text)
            End If
            If Done = "MODIFY" Then
                MsgBox("Parent ID-> " + txtParentID.Text + " Modified Successfully", MsgBoxStyle.Information, Me.Text)
            End If
            If Done = "DELETE" Then
                MsgBox("Parent ID-> " + txtParentID.Text + " Deleted Successfully", MsgBoxStyle.Information, Me.Text)
            End If
            ' The same ID is reloaded. After ADD or MODIFY the row is found and the form returns
            ' to DELETE mode; after DELETE it is not found and ADD becomes possible again.
            ClearControls()
            RetrieveData()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' The rollbacks share one Try. If one of them throws, the ones after it are skipped
            ' and only that error is shown.
            Try
                frmParent.StockTx.Rollback()
                frmParent.Tx.Rollback()
                frmParent.ClassTx.Rollback()
                frmParent.AudTx.Rollback()
            Catch ex1 As Exception
                MsgBox(ex1.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try

    End Sub
    ''' <summary>
    ''' Compares each screen field with the snapshot from RetrieveData and sets ModInd to "Y" on any
    ''' difference. The password and the picture are not compared, so changing only those leaves
    ''' ModInd at "N" and Save is cancelled.
    ''' </summary>
    Private Sub ModifyCheck(ByRef ModInd)
        If txtTitle.Text <> TitleOld Then ModInd = "Y"
        If txtsurname.Text <> surnameOld Then ModInd = "Y"
        If txtfirst.Text <> firstOld Then ModInd = "Y"
        If txtotherName.Text <> otherNameOld Then ModInd = "Y"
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
        ' An unselected marital status is Nothing, which VB treats as equal to "". So an empty
        ' stored value does not count as a change.
        If cmbMaritalStatus.SelectedItem <> MaritalStatusOld Then ModInd = "Y"
        If cmbReligion.SelectedValue <> ReligionOld Then ModInd = "Y"
        If cmbNationality.SelectedValue <> NationalityOld Then ModInd = "Y"
        If cmbState.SelectedValue <> StateOld Then ModInd = "Y"
        If cmbLg.SelectedValue <> LgOld Then ModInd = "Y"
    End Sub
End Class
