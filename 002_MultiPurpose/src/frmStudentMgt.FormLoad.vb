Imports System.Data
Imports Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.io
Imports System.Drawing.Imaging
Imports System.Web.mail
Imports System.Data.Odbc
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmStudentMgt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets up the form in a fixed order: shared formats and date ranges, then the lookup lists,
    ''' then the next student number, and finally an optional student handed in through
    ''' VarStudentNo. A failure at any step stops the rest and is shown in one message box.
    ''' </summary>
    Private Sub frmStudentMgt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ds As DataSet
        Dim StartYearDateVal As Object
        Dim EndYearDateVal As Object
        Try
            FormDesign.formProperties(Me)
            DoubleBuffered = True
            FormDesign.ButtonImages("Search", btnActivityDisplay)
            FormDesign.ButtonImages("Search", btnFinDisplay)
            FormDesign.ButtonImages("LookUp", btnLookup)

            tbrButtons.ImageList = frmParent.ImageList1

            VarAction = ""
            ' When SchoolSchoolStudMgtDAT is 1 the form opens ready to add a new student;
            ' otherwise VarAction stays empty until a student is retrieved.
            If frmParent.SchoolSchoolStudMgtDAT = 1 Then VarAction = "ADD"

            ' Without an academic session the form closes itself. The Exit Sub keeps the rest of
            ' the setup from running on a closing form.
            If frmParent.AcademicSession = "" Then
                MsgBox("Academic Session is not present in the system, please goto parameters and do appropriate settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
                Exit Sub
            End If

            ' Every picker shares frmParent.Dateformat. Their Text values go into SQL, the audit
            ' string and the "Old" comparisons, so all of these follow that one format.
            dtpFinStartDate.Format = DateTimePickerFormat.Custom
            dtpFinStartDate.CustomFormat = frmParent.Dateformat
            dtpFinEndDate.Format = DateTimePickerFormat.Custom
            dtpFinEndDate.CustomFormat = frmParent.Dateformat

            dtpActStartDate.Format = DateTimePickerFormat.Custom
            dtpActStartDate.CustomFormat = frmParent.Dateformat
            dtpActEndDate.Format = DateTimePickerFormat.Custom
            dtpActEndDate.CustomFormat = frmParent.Dateformat

            dtpdob.Format = DateTimePickerFormat.Custom
            dtpdob.CustomFormat = frmParent.Dateformat
            dtpRegDate.Format = DateTimePickerFormat.Custom
            dtpRegDate.CustomFormat = frmParent.Dateformat

            StartYearDateVal = ""
            EndYearDateVal = ""
            ' Appending "" turns a Nothing start date into an empty string. With no start year,
            ' both ends of each range fall back to today, formatted as day, short month name and
            ' year, and EndYearDate is not read at all.
            If frmParent.StartYearDate & "" <> "" Then
                StartYearDateVal = frmParent.StartYearDate
                EndYearDateVal = frmParent.EndYearDate
            Else
                StartYearDateVal = Format(Now, "dd/MMM/yyyy")
                EndYearDateVal = Format(Now, "dd/MMM/yyyy")
            End If

            dtpdob.Value = "01/01/1900"
            ' These strings are converted to dates on assignment, so StartYearDate and EndYearDate
            ' must parse in the current culture.
            dtpFinStartDate.Value = StartYearDateVal
            dtpFinEndDate.Value = EndYearDateVal

            dtpActStartDate.Value = StartYearDateVal
            dtpActEndDate.Value = EndYearDateVal
            dtpRegDate.Value = frmParent.lblSysDate.Text

            cmbTerm.Items.Add("ALL")
            cmbTerm.Items.Add("1ST")
            cmbTerm.Items.Add("2ND")
            cmbTerm.Items.Add("3RD")
            ' The term list is fixed, and "ALL" is selected by default.
            cmbTerm.SelectedItem = "ALL"

            ' The first set of lists binds to datasets held on frmParent, and these Load calls run
            ' before that binding. The second set binds to the local ds filled by
            ' LoadOtherComboBoxes.
            LoadDataSets.StudentClass("Load")
            LoadDataSets.StudentSubClass("Load")
            LoadDataSets.Nationality("Load", "SCHOOL", frmParent.SchoolSettingsEntDefDAT)
            LoadDataSets.State("Load", "SCHOOL", frmParent.SchoolSettingsEntDefDAT)
            LoadDataSets.LG("Load", "SCHOOL", frmParent.SchoolSettingsEntDefDAT)
            LoadDataSets.Religion("Load", "SCHOOL", frmParent.SchoolSettingsEntDefDAT)
            ds = Nothing
            ' ds is passed ByRef and replaced inside. With "ALL" its tables come back in query
            ' order: class 0, countries 1, state 2, local government 3, session 4. The Tables
            ' indexes below depend on that order.
            LoadOtherComboBoxes(ds, "ALL")

            cmbclass.DataSource = frmParent.StudentClassDs.Tables(0)
            cmbclass.DisplayMember = "Description"
            cmbclass.ValueMember = "EntryCode"

            cmbActClass.DataSource = ds.Tables(0)
            cmbActClass.DisplayMember = "Description"
            cmbActClass.ValueMember = "EntryCode"

            cmbSubClass.DataSource = frmParent.StudentSubClassDs.Tables(0)
            cmbSubClass.DisplayMember = "Description"
            cmbSubClass.ValueMember = "EntryCode"

            cmbAcademicSession.DataSource = ds.Tables(4)
            cmbAcademicSession.DisplayMember = "Description"
            cmbAcademicSession.ValueMember = "EntryCode"

            cmbNationality.DataSource = frmParent.NationalityDs.Tables(0)
            cmbNationality.DisplayMember = "Description"
            cmbNationality.ValueMember = "EntryCode"

            cmbNationality2.DataSource = ds.Tables(1)
            cmbNationality2.DisplayMember = "Description"
            cmbNationality2.ValueMember = "EntryCode"

            cmbState.DataSource = frmParent.StateDS.Tables(0)
            cmbState.DisplayMember = "Description"
            cmbState.ValueMember = "EntryCode"

            cmbState2.DataSource = ds.Tables(2)
            cmbState2.DisplayMember = "Description"
            cmbState2.ValueMember = "EntryCode"

            cmbLg.DataSource = frmParent.LGDS.Tables(0)
            cmbLg.DisplayMember = "Description"
            cmbLg.ValueMember = "EntryCode"

            cmbLg2.DataSource = ds.Tables(3)
            cmbLg2.DisplayMember = "Description"
            cmbLg2.ValueMember = "EntryCode"


            cmbReligion.DataSource = frmParent.ReligionDS.Tables(0)
            cmbReligion.DisplayMember = "Description"
            cmbReligion.ValueMember = "EntryCode"

            ' Setting an EntryCode that no row has leaves each list with no selection, so the
            ' student fields start blank.
            cmbclass.SelectedValue = ""
            cmbActClass.SelectedValue = "ALL"
            cmbSubClass.SelectedValue = ""

            cmbAcademicSession.SelectedValue = "ALL"

            cmbNationality.SelectedValue = ""
            cmbNationality2.SelectedValue = ""
            cmbState.SelectedValue = ""
            cmbState2.SelectedValue = ""
            cmbLg.SelectedValue = ""
            cmbLg2.SelectedValue = ""
            cmbReligion.SelectedValue = ""

            ' The counter and prefix names here match those that ManageData later passes to
            ' ValidateVoucherNumber when a new student is saved.
            AutoVoucherNo.NextNumber("LastStudentNo", "StudentPrefix", txtStudentNo.Text, prefix)
            ' Sub class is enabled only when there is more than one entry, the same condition
            ' under which CheckData requires a sub class.
            If cmbSubClass.Items.Count > 1 Then
                cmbSubClass.Enabled = True
            End If

            ' A caller can open the form on a given student by setting VarStudentNo. It is cleared
            ' once used, and RetrieveData is called directly because no focus change has loaded
            ' the student yet.
            If VarStudentNo <> "" Then
                txtStudentNo.Text = VarStudentNo
                VarStudentNo = ""
                RetrieveData()
                ' FinancialDisplay is also a one-shot request. It is reset after the statement is
                ' shown.
                If FinancialDisplay = "Y" Then
                    DisplayFinancialStatement()
                    FinancialDisplay = ""
                End If
            End If
        Catch ex As Exception
            ' The form stays open after an error, even if it is only partly set up.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Builds one batch of selects on Entries for the current company, either all five entry types
    ''' or just the one named by DBTable. It returns them as tables in ds and adds a sorted extra
    ''' row to each table that was loaded.
    ''' </summary>
    Private Sub LoadOtherComboBoxes(ByRef ds As DataSet, ByVal DBTable As String)
        Dim sqlstmt As Object = ""
        Dim ClassIndex As Object = 0
        Dim NationalityIndex As Object = 0
        Dim StateIndex As Object = 0
        Dim LGIndex As Object = 0
        Dim SessionIndex As Object = 0
        Dim ClassCB As Object = "N"
        Dim NationalityCB As Object = "N"
        Dim StateCB As Object = "N"
        Dim LGCB As Object = "N"
        Dim SessionCB As Object = "N"
        ' Any DataSet passed in is discarded. With a DBTable value not listed below, sqlstmt stays
        ' empty and no extra row is added.
        ds = New DataSet
        If DBTable = "ALL" Then
            sqlstmt = _
            " 01" & _
            "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and EntryType='Student Class' order by Description asc; " & _
            "01" & _
            "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and EntryType='Countries' order by Description asc; " & _
            "01" & _
            "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and EntryType='State Of Origin' order by Description asc; " & _
            "01" & _
            "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and EntryType='Local Government' order by Description asc; " & _
            "01" & _
            "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and EntryType='Academic Session' order by Description asc"
            ClassCB = "Y"
            NationalityCB = "Y"
            StateCB = "Y"
            LGCB = "Y"
            SessionCB = "Y"
            ' For a single type only one table comes back, so every index stays 0.
            ClassIndex = 0
            NationalityIndex = 1
            StateIndex = 2
            LGIndex = 3
            SessionIndex = 4
        End If
        If DBTable = "Class" Then
            sqlstmt = _
           " 01" & _
           "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
           "and EntryType='Student Class' order by Description asc"
            ClassCB = "Y"
        End If

        If DBTable = "Country" Then
            sqlstmt = _
           " 01" & _
           "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
           "and EntryType='Countries' order by Description asc"
            NationalityCB = "Y"
        End If

        If DBTable = "State" Then
            sqlstmt = _
           " 01" & _
           "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
           "and EntryType='State Of Origin' order by Description asc"
            StateCB = "Y"
        End If

        If DBTable = "LG" Then
            sqlstmt = _
          " 01" & _
          "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
          "and EntryType='Local Government' order by Description asc"
            LGCB = "Y"
        End If

        If DBTable = "Session" Then
            sqlstmt = _
          " 01" & _
          "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
          "and EntryType='Academic Session' order by Description asc"
            SessionCB = "Y"
        End If

        DBCONN.LoadDataset(sqlstmt, ds, "", "M")
        Dim dr As DataRow
        ' The Flag variables make sure an extra row is added only to a table that this call
        ' actually loaded.
        If ClassCB = "Y" Then
            'Insert a Selection for all
            dr = ds.Tables(ClassIndex).Rows.Add()
            dr("EntryCode") = "ALL"
            ' Bound lists show the table's DefaultView, and the leading space makes " ALL" sort
            ' ahead of ordinary descriptions, for example before "JSS1".
            dr("Description") = " ALL"
            ds.Tables(ClassIndex).DefaultView.Sort = "Description"
        End If

        If NationalityCB = "Y" Then
            dr = ds.Tables(NationalityIndex).Rows.Add()
            ' The EntryCode "New" marks an entry for adding a new code rather than choosing a real
            ' one. The leading space in its description again sorts it to the top.
            dr("EntryCode") = "New"
            dr("Description") = " --New Nationality--"
            ds.Tables(NationalityIndex).DefaultView.Sort = "Description"
        End If

        If StateCB = "Y" Then
            dr = ds.Tables(StateIndex).Rows.Add()
            dr("EntryCode") = "New"
            dr("Description") = " --New State--"
            ds.Tables(StateIndex).DefaultView.Sort = "Description"
        End If

        If LGCB = "Y" Then
            dr = ds.Tables(LGIndex).Rows.Add()
            dr("EntryCode") = "New"
            dr("Description") = " --New Local Govt--"
            ds.Tables(LGIndex).DefaultView.Sort = "Description"
        End If

        If SessionCB = "Y" Then
            dr = ds.Tables(SessionIndex).Rows.Add()
            dr("EntryCode") = "ALL"
            dr("Description") = " ALL"
            ds.Tables(SessionIndex).DefaultView.Sort = "Description"
        End If
    End Sub


    ''' <summary>
    ''' Runs inside the transactions ManageData opens, and it also serves MODIFY, after DeleteData
    ''' has removed the old row.
    ''' </summary>
    Private Sub AddData()
        Dim inStream1 As New MemoryStream()
        Dim instream2 As New MemoryStream()
        ' With no picture, the stream stays empty and ToArray gives a zero-length byte array.
        If Not PicStudent.Image Is Nothing Then
            PicStudent.Image.Save(inStream1, System.Drawing.Imaging.ImageFormat.Jpeg)
        End If
        If Not PicParent.Image Is Nothing Then
            PicParent.Image.Save(instream2, System.Drawing.Imaging.ImageFormat.Jpeg)
        End If

        Dim imageData1() As Byte = inStream1.ToArray()
        Dim imageData2() As Byte = instream2.ToArray()

        ' The student's picture goes in as the @Student parameter of the insert.
        frmParent.StockTabledata.Parameters.Clear()
        ' The picture is sent as a parameter while every other value is put into the SQL text.
        ' Parameters are cleared before and after, so @Student never carries over into another
        ' query on StockTabledata.
        frmParent.StockTabledata.Parameters.AddWithValue("@Student", imageData1)
        ' The insert has no column list, so the values must stay in the table's column order.
        ' Typed text has its quotes doubled, list values are used as selected, and dates go in as
        ' the picker text in frmParent.Dateformat.
        DBCONN.DBStockPostTransQuery("insert into Students values('" & frmParent.CoyCode & "','" & txtStudentNo.Text.Replace("'", "''") & "', " & _
  "'" & txtsurname.Text.Replace("'", "''") & "','" & txtfirst.Text.Replace("'", "''") & "', " & "'" & txtotherName.Text.Replace("'", "''") & "','" & cmbclass.SelectedValue & "','" & cmbSubClass.SelectedValue & "', " & _
  "'0','" & dtpdob.Text & "','" & dtpRegDate.Text & "','" & cmbsex.SelectedItem & "','" & cmbNationality.SelectedValue & "', " & _
  "'" & cmbState.SelectedValue & "','" & cmbLg.SelectedValue & "','" & cmbdisability.SelectedItem & "', " & _
  "'" & txtPreviousSchool1.Text.Replace("'", "''") & "','" & txtPreviousSchool2.Text.Replace("'", "''") & "', " & _
  "@Student,'Present','','','" & txtParentID.Text.Replace("'", "''") & "')")
        frmParent.StockTabledata.Parameters.Clear()
    End Sub
    ''' <summary>
    ''' Deletes by company code and student number. ManageData calls it for both DELETE and MODIFY,
    ''' and any transaction or activity checks happen in ManageData before this point.
    ''' </summary>
    Private Sub DeleteData()
        DBCONN.DBStockPostTransQuery("delete from Students where CompanyCode='" & frmParent.CoyCode & "' " & _
                                     "and StudentNo='" & txtStudentNo.Text.Replace("'", "''") & "'")
    End Sub
End Class
