Imports System.IO

''' <summary>
''' Form that ranks the students of one class, session and term by average score, then gathers their
''' subject scores, grades and heading details into a SchoolDataset and opens frmStudentResultRpt.
''' </summary>
Public Class frmStudentResult
    ''' <summary>
    ''' Report dataset, replaced by a new SchoolDataset on each Process click; CompleteResult adds
    ''' its padding rows here too. dr2 is the working row for each row added to it.
    ''' </summary>
    Public ds2 As DataSet
    Public dr2 As DataRow

    ''' <summary>
    ''' Shared loop counters: UpdatePosition uses i, j and k, the Process handler uses i and j, and
    ''' GradesCalculation uses l, so these methods must not run inside one another's loops.
    ''' </summary>
    Dim i, j, k, l As Integer
    ''' <summary>
    ''' Company logo bytes loaded on form load and copied into every RptResultHeading row; stays
    ''' Nothing when the logo column is empty.
    ''' </summary>
    Public Image() As Byte
    ''' <summary>
    ''' Set to the chosen format name just before the report form is shown.
    ''' </summary>
    Public ResultSource
    ''' <summary>
    ''' CAColour and ExamColour come from SystemParameters as numbers; TotalColour is their sum, so
    ''' 40 and 60 give 100.
    ''' </summary>
    Public CAColour
    Public ExamColour
    Public TotalColour
    ''' <summary>
    ''' Becomes "Y" in UpdatePosition when the sub class combo is enabled; while "Y", the
    ''' AverageScore queries and updates also filter by StudentSubClass.
    ''' </summary>
    Public SubType
    Public CoyInfo

    Private Sub frmStudentResult_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            Dim ds As DataSet
            ' Without an academic session nothing can be ranked, so the form closes before any
            ' data is loaded.
            If frmParent.AcademicSession = "" Then
                MsgBox("Academic Session is not present in the system, please goto parameters and do appropriate settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
                Exit Sub
            End If
            tbrButtons.ImageList = frmParent.ImageList1
            ' LoadDataset in "M" mode fills ds with one table per statement, in order: table 0
            ' holds classes, table 1 sessions and table 2 sub classes, which the bindings below
            ' depend on.
            Dim SelectOptionr = " 01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & "and EntryType='Student Class' order by Description; " & "01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & "and EntryType='Academic Session' order by Description; " & "01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & "and EntryType='Student Sub Class' order by Description"
            ds = Nothing
            DBCONN.LoadDataset(SelectOptionr, ds, "", "M")
            cmbClass.DataSource = ds.Tables(0)
            cmbClass.DisplayMember = "Description"
            cmbClass.ValueMember = "EntryCode"

            cmbAcademicSession.DataSource = ds.Tables(1)
            cmbAcademicSession.DisplayMember = "Description"
            cmbAcademicSession.ValueMember = "EntryCode"

            cmbSubClass.DataSource = ds.Tables(2)
            cmbSubClass.DisplayMember = "Description"
            cmbSubClass.ValueMember = "EntryCode"

            ' Clearing the selections makes the user choose each value; UpdatePosition rejects any
            ' that are still "".
            cmbClass.SelectedValue = ""
            cmbAcademicSession.SelectedValue = ""
            cmbSubClass.SelectedValue = ""

            Dim ResultType = ""
            frmParent.DBIndex = 1
            DBCONN.Cx()
            frmParent.Conn.Open()

            ' Rows may come back in any order, so each one is tested by FieldName. A missing
            ' parameter leaves its variable unchanged.
            DBCONN.DBSelect("select * from SystemParameters where CompanyCode='" & frmParent.CoyCode & "' " & "and ModuleName='SCHOOL' and (FieldName='ResultFormat' or FieldName='CARedColour' or FieldName='ExamRedColour')")

            While frmParent.display.Read = True
                If frmParent.display("FieldName") = "ResultFormat" Then
                    ResultType = frmParent.display("ParamValue")
                End If

                If frmParent.display("FieldName") = "CARedColour" Then
                    CAColour = frmParent.display("ParamValue")
                End If
                If frmParent.display("FieldName") = "ExamRedColour" Then
                    ExamColour = frmParent.display("ParamValue")
                End If

            End While
            frmParent.Conn.Close()
            ' CDbl of an unset variable gives 0, so a missing parameter adds nothing to the total.
            TotalColour = CDbl(CAColour) + CDbl(ExamColour)

            DBCONN.Cx()
            frmParent.Conn.Open()

            DBCONN.DBSelect("select CoyInfo,CoyLogo from CoyDetails where CompanyCode='" & frmParent.CoyCode & "'")
            If frmParent.display.Read = True Then
                CoyInfo = frmParent.display("CoyInfo")
                ' ToString of a database null is "", so an empty logo column leaves Image unset.
                If frmParent.display("CoyLogo").ToString <> "" Then
                    Image = frmParent.display("CoyLogo")
                    ' Reading the stream back into the same array leaves the logo bytes unchanged.
                    Dim ms As New MemoryStream(Image)
                    ms.Read(Image, 0, Convert.ToInt32(ms.Length))
                    ms.Close()
                End If
            End If
            frmParent.Conn.Close()
            ' The sub class combo is enabled only when sub class entries exist. That makes
            ' UpdatePosition require a sub class and set SubType.
            If cmbSubClass.Items.Count > 0 Then
                cmbSubClass.Enabled = True
            End If

            ' Preselects the format stored in the ResultFormat parameter; if it matches no item,
            ' nothing is selected.
            cmbResultFormat.SelectedItem = ResultType
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the selections, then ranks every matching AverageScore row and writes StudentPosition
    ''' and TotalStudentNo. Both connections are committed or rolled back together; ErrorInd "Y"
    ''' tells the caller to stop.
    ''' </summary>
    Private Sub UpdatePosition(ByRef ErrorInd)

        If cmbAcademicSession.SelectedValue = "" Then
            MsgBox("Academic Session cannot be empty", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        ElseIf cmbClass.SelectedValue = "" Then
            MsgBox("Student Class cannot be empty", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        ElseIf cmbTerm.SelectedItem = "" Then
            MsgBox("Term cannot be empty", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        ' When sub classes are registered, one must be chosen, so students of different sub
        ' classes are never ranked together.
        If cmbSubClass.Items.Count > 0 Then
            If cmbSubClass.SelectedValue = "" Then
                MsgBox("You Must Select Sub Class because there are Rsegistered Sub Classes in The List...To Remove Sub Classes, GOTO Entries Definition >> ", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
        End If
        If cmbSubClass.Enabled = True Then
            SubType = "Y"
        End If
        Try
            Dim dr As DataRow
            Dim ds As DataSet
            ' The audit connection opens under DBIndex 1 and the main connection under DBIndex 6.
            ' Each gets its own transaction so all updates below succeed or fail as a unit.
            frmParent.DBIndex = 1
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()
            frmParent.DBIndex = 6
            DBCONN.Cx()
            frmParent.Conn.Open()
            frmParent.Tx = frmParent.Conn.BeginTransaction
            DBCONN.DBTransactions()
            Dim TableName, SelectOps

            SelectOps = "select * from AverageScore where CompanyCode='" & frmParent.CoyCode & "' " & "and AcademicSession='" & cmbAcademicSession.SelectedValue & "' and StudentClass='" & cmbClass.SelectedValue & "' " & "and Term='" & cmbTerm.SelectedItem & "'"
            If SubType = "Y" Then
                SelectOps &= " and StudentSubClass='" & cmbSubClass.SelectedValue & "'"
            End If
            ' The ranking loop relies on this descending order; equal scores then sit next to each
            ' other.
            SelectOps &= " order by StudentAverageScore DESC"
            TableName = "AverageScore"
            ds = Nothing
            DBCONN.LoadDataset(SelectOps, ds, TableName, "S")

            ' With nothing to rank, both transactions are rolled back and both connections closed
            ' before leaving.
            If ds.Tables("AverageScore").Rows.Count = 0 Then
                MsgBox("No Recorded Scores found for parameters selected", MsgBoxStyle.Information, Nothing)
                ErrorInd = "Y"
                frmParent.AudTx.Rollback() : frmParent.Tx.Rollback() : frmParent.AudConn.Close() : frmParent.Conn.Close()
                Exit Sub
            End If

            ' Competition ranking: i counts rows, and j takes i only when the score changes, so
            ' tied students share a position. Scores 80, 75, 75, 60 give 1st, 2nd, 2nd, 4th.
            Dim StudentScore, CurrentScore, Position
            Dim TotalStudentNo As Integer
            i = 1
            j = 1
            ' StudentScore starts at 0. If the top score is also 0, j keeps its starting value of
            ' 1, so the first student still gets 1st.
            StudentScore = 0
            TotalStudentNo = 0
            For k = 0 To ds.Tables("AverageScore").Rows.Count - 1
                dr = ds.Tables("AverageScore").Rows(k)
                CurrentScore = dr("StudentAverageScore")
                If CurrentScore = StudentScore Then
                Else
                    j = i
                End If
                Position = ""
                AddOrdinal(j, Position)
                ' Each update targets one student by StudentNo within the same session, class,
                ' term and, where set, sub class as the query above.
                SelectOps = "update AverageScore set StudentPosition='" & Position & "' where CompanyCode='" & frmParent.CoyCode & "' " & "and AcademicSession='" & cmbAcademicSession.SelectedValue & "' and StudentClass='" & cmbClass.SelectedValue & "' " & "and Term='" & cmbTerm.SelectedItem & "' and StudentNo='" & dr("StudentNo") & "'"
                If SubType = "Y" Then
                    SelectOps &= " and StudentSubClass='" & cmbSubClass.SelectedValue & "'"
                End If
                DBCONN.DBTransQuery(SelectOps)
                i += 1
                TotalStudentNo += 1
                StudentScore = dr("StudentAverageScore")
            Next
            ' TotalStudentNo is the number of rows ranked, written to every row of the group; 30
            ' ranked students store 30 on all 30 rows.
            SelectOps = "update AverageScore set TotalStudentNo='" & TotalStudentNo & "' where CompanyCode='" & frmParent.CoyCode & "' " & "and AcademicSession='" & cmbAcademicSession.SelectedValue & "' and StudentClass='" & cmbClass.SelectedValue & "' " & "and Term='" & cmbTerm.SelectedItem & "'"
            If SubType = "Y" Then
                SelectOps &= " and StudentSubClass='" & cmbSubClass.SelectedValue & "'"
            End If
            DBCONN.DBTransQuery(SelectOps)

            ' The audit transaction commits first, then the main one.
            frmParent.AudTx.Commit()
            frmParent.Tx.Commit()
            frmParent.AudConn.Close()
            frmParent.Conn.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorInd = "Y"
            Try
                frmParent.AudTx.Rollback()
                frmParent.Tx.Rollback()
            Catch err As Exception
                MsgBox(err.Message, MsgBoxStyle.Information, Me.Text)
            End Try
            frmParent.AudConn.Close()
            frmParent.Conn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The Mod 100 test comes first so that 11, 12 and 13 (and 111, 112 and so on) get "th".
    ''' Otherwise the last digit decides: 22 gives "22nd", 101 gives "101st", 104 gives "104th".
    ''' </summary>
    Private Sub AddOrdinal(ByVal j, ByRef num)
        Select Case j Mod 100
            Case 11, 12, 13
                num = j & "th"
            Case Else
                Select Case j Mod 10
                    Case 1
                        num = j & "st"
                    Case 2
                        num = j & "nd"
                    Case 3
                        num = j & "rd"
                    Case Else
                        num = j & "th"
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Pads a student's subject rows up to a fixed count of 17 for the listed formats. For any
    ''' other format RequiredRecords stays 0, so a student with one or more subjects gets the limit
    ''' message.
    ''' </summary>
    Private Sub CompleteResult(ByVal count, ByVal StudentNo, ByVal StudentName, ByRef ErrorInd)
        Dim RequiredRecords = 0
        If cmbResultFormat.SelectedItem = "Standard" Or cmbResultFormat.SelectedItem = "Customised" Or cmbResultFormat.SelectedItem = "Greenland" Or cmbResultFormat.SelectedItem = "Classic 1" Or cmbResultFormat.SelectedItem = "Classic 1 CA" Then
            RequiredRecords = 17
        End If
        ' More subjects than the limit sets ErrorInd, which stops the whole Process run before the
        ' report opens.
        If count > RequiredRecords Then
            MsgBox("The Subjects Offered by Student-> " & StudentName & " with Student No-> " & StudentNo & " is more than Result format Limit", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub

        ElseIf count < RequiredRecords Then
            ' Blank rows carry the student's admin_no so they stay with that student; 12 real
            ' subjects gain 5 empty rows to reach 17.
            While count < RequiredRecords
                dr2 = ds2.Tables("RptResult").Rows.Add()
                dr2("admin_no") = StudentNo
                dr2("subjects") = ""
                dr2("exam_score") = 0
                dr2("ca") = 0
                dr2("total") = 0
                dr2("grades") = ""
                dr2("caob") = ""
                dr2("examob") = ""
                dr2("tob") = ""
                count += 1
            End While

            Exit Sub
        End If
    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim button As ToolBarButton = CType(e.Button, ToolBarButton)

        Select Case True

            ' UpdatePosition runs first so that positions and class size are current before
            ' AverageScore is read back for the report.
            Case button.Equals(tbrProcess)

                Try
                    Dim ErrorCheck = ""
                    Call UpdatePosition(ErrorCheck)
                    If ErrorCheck = "Y" Then Exit Sub
                    Dim ds As DataSet
                    Dim DrRows(), DrSubject() As DataRow, dr As DataRow
                    ds2 = New SchoolDataset

                    Dim No = 0

                    Dim StudNo, Subs, TermMode, Age, sex
                    Dim SignatureImage() As Byte
                    ' TermMode chooses which ScoreGrade rows grade the scores: "CA" for Classic 1
                    ' CA and "Full" for every other format.
                    TermMode = "Full"
                    If cmbResultFormat.SelectedItem = "Classic 1 CA" Then
                        TermMode = "CA"
                    End If
                    ' Tables by index: 0 AverageScore (one row per ranked student), 1 Scores, 2
                    ' Students, 3 subject entries, 4 ScoreGrade. Scores has no sub class filter
                    ' and is matched to each student by StudentNo.
                    Dim ResultTables = " 06select * from AverageScore where CompanyCode='" & frmParent.CoyCode & "' " & "and AcademicSession='" & cmbAcademicSession.SelectedValue & "' and StudentClass='" & cmbClass.SelectedValue & "' " & "and Term='" & cmbTerm.SelectedItem & "'"
                    If SubType = "Y" Then
                        ResultTables &= " and StudentSubClass='" & cmbSubClass.SelectedValue & "' "
                    End If
                    ResultTables &= "; 06select * from Scores where CompanyCode='" & frmParent.CoyCode & "'" & "and AcademicSession='" & cmbAcademicSession.SelectedValue & "' " & "and StudentClass='" & cmbClass.SelectedValue & "' and Term='" & cmbTerm.SelectedItem & "'; " & "06select * from Students where CompanyCode='" & frmParent.CoyCode & "'; " & "01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' and EntryType='Subjects'; " & "06select * from ScoreGrade where CompanyCode='" & frmParent.CoyCode & "' and TermMode='" & TermMode & "'"
                    ds = Nothing
                    DBCONN.LoadDataset(ResultTables, ds, "", "M")

                    For i = 0 To ds.Tables(0).Rows.Count - 1
                        dr = ds.Tables(0).Rows(i)
                        StudNo = ""
                        Age = ""
                        sex = ""
                        SignatureImage = Nothing
                        ' If the student record is missing, the name, age, sex and picture stay
                        ' blank, but the result rows are still built.
                        DrRows = ds.Tables(2).Select("StudentNo='" & dr("StudentNo") & "'")
                        If DrRows.GetUpperBound(0) >= 0 Then
                            StudNo = DrRows(0)("Surname") & " " & DrRows(0)("FirstName") & " " & DrRows(0)("OtherName")
                            Dim BirthDate
                            If IsDate(DrRows(0)("DateOfBirth")) Then
                                BirthDate = Format(DrRows(0)("DateOfBirth"), "dd/MMM/yyyy")
                                ' DateDiff by year counts calendar-year boundaries crossed. A
                                ' birth in December of one year against a system date in January
                                ' of the next gives 1.
                                Age = DateDiff(DateInterval.Year, CDate(BirthDate), CDate(frmParent.lblSysDate.Text))
                            End If
                            sex = DrRows(0)("Sex")
                            If Not IsDBNull(DrRows(0)("StudentPicture")) Then
                                SignatureImage = DrRows(0)("StudentPicture")
                                Dim ms As New MemoryStream(SignatureImage)
                                ms.Read(SignatureImage, 0, Convert.ToInt32(ms.Length))
                                ms.Close()
                            End If
                        End If

                        No = 0
                        DrRows = ds.Tables(1).Select("StudentNo='" & dr("StudentNo") & "'")
                        For j = 0 To DrRows.GetUpperBound(0)
                            Subs = DrRows(j)("subjects")
                            ' The subject code is replaced by its description when the entry
                            ' exists; otherwise the code itself is shown.
                            DrSubject = ds.Tables(3).Select("EntryCode='" & Subs & "'")
                            If DrSubject.GetUpperBound(0) >= 0 Then
                                Subs = DrSubject(0)("Description")
                            End If
                            dr2 = ds2.Tables("RptResult").Rows.Add()
                            dr2("admin_no") = DrRows(j)("StudentNo")
                            dr2("subjects") = Subs
                            dr2("SubjectCode") = DrRows(j)("subjects")
                            dr2("exam_score") = DrRows(j)("ExamScore")
                            dr2("ca") = DrRows(j)("CAScore")
                            ' The grade below uses the same CA plus exam sum as total; a CA of 25
                            ' and an exam of 48 give 73.
                            dr2("total") = DrRows(j)("CAScore") + DrRows(j)("ExamScore")
                            dr2("caob") = DrRows(j)("CAObtain")
                            dr2("examob") = DrRows(j)("ExamObtain")
                            dr2("tob") = DrRows(j)("CAObtain") + DrRows(j)("ExamObtain")
                            Dim Grade = ""
                            GradesCalculation(DrRows(j)("CAScore") + DrRows(j)("ExamScore"), Grade, ds.Tables(4))
                            dr2("grades") = Grade
                            No += 1
                        Next
                        ' One heading row per student, added after that student's subject rows. It
                        ' combines the ranked AverageScore row with the school details loaded on
                        ' form load.
                        dr2 = ds2.Tables("RptResultHeading").Rows.Add()
                        dr2("admin_no") = dr("StudentNo")
                        dr2("term") = cmbTerm.SelectedItem
                        dr2("st_name") = StudNo
                        dr2("class") = cmbClass.Text
                        dr2("average") = dr("StudentAverageScore")
                        dr2("total_no") = dr("TotalStudentNo")
                        dr2("positions") = dr("StudentPosition")
                        dr2("schname") = frmParent.CoyName
                        dr2("schAddress") = frmParent.CoyAddress
                        dr2("SchInfo") = CoyInfo
                        dr2("SchLogo") = Image
                        dr2("SessionYear") = cmbAcademicSession.Text
                        dr2("TeachersComment") = dr("TeachersComment")
                        dr2("HeadComment") = dr("HeadComment")
                        dr2("HousemasterComment") = dr("HousemasterComment")
                        dr2("SportCmt") = dr("SportCmt")
                        dr2("HandlingTool") = dr("HandlingTool")
                        dr2("Musical") = dr("Musical")
                        dr2("Punctuality") = dr("Punctuality")
                        dr2("AttPresent") = dr("AttPresent")
                        dr2("AttAbsent") = dr("AttAbsent")
                        ' Attendance total is present plus absent, so 58 and 2 give 60.
                        dr2("AttTotal") = CInt(dr("AttPresent")) + CInt(dr("AttAbsent"))
                        dr2("NextTermBegins") = dr("NextTermBegins")
                        dr2("NextTermEnds") = dr("NextTermEnds")

                        ' No counts only real subject rows; CompleteResult's padding comes
                        ' afterwards and does not change it.
                        dr2("NoOfSubjects") = No
                        dr2("CaRed") = CAColour
                        dr2("ExamRed") = ExamColour
                        dr2("TotalRed") = TotalColour
                        dr2("Sex") = sex
                        dr2("Age") = Age
                        dr2("StudImage") = SignatureImage
                        ErrorCheck = ""
                        ' Any student over the limit ends the whole run; rows already added remain
                        ' in ds2, but the report form is not opened.
                        CompleteResult(No, dr("StudentNo"), StudNo, ErrorCheck)
                        If ErrorCheck = "Y" Then Exit Sub
                    Next

                    ' For "Customised", ResultSource is not reassigned and keeps whatever value it
                    ' had before.
                    If cmbResultFormat.SelectedItem = "Standard" Then
                        ResultSource = "Standard"
                    End If
                    If cmbResultFormat.SelectedItem = "Greenland" Then
                        ResultSource = "Greenland"
                    End If
                    If cmbResultFormat.SelectedItem = "Classic 1" Then
                        ResultSource = "Classic 1"
                    End If
                    If cmbResultFormat.SelectedItem = "Classic 1 CA" Then
                        ResultSource = "Classic 1 CA"
                    End If
                    ' With a default form instance, Close followed by Show opens a new instance
                    ' rather than reusing the open one.
                    frmStudentResultRpt.Close()
                    frmStudentResultRpt.Show()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try


            Case button.Equals(tbrClose)
                Me.Close()
                Exit Sub
        End Select

    End Sub

    ''' <summary>
    ''' Checks every grade row, and Case From To is inclusive at both ends. If ranges overlap, the
    ''' last matching row wins; a score in no range leaves ScoreGrade as passed in, here "". A score
    ''' of 72 with a 70 To 79 row prefixed "B" gives "B".
    ''' </summary>
    Private Sub GradesCalculation(ByVal StudentScore As Double, ByRef ScoreGrade As String, ByVal GradeTable As DataTable)
        For l = 0 To GradeTable.Rows.Count - 1
            Dim dr As DataRow
            dr = GradeTable.Rows(l)
            Select Case StudentScore
                Case dr("ScoreFrom") To dr("ScoreTo")
                    ScoreGrade = dr("GradePrefix")
            End Select
        Next
    End Sub
End Class
