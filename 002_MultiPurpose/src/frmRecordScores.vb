Imports MultiPurpose.DBCONN
Imports MultiPurpose.AutoVoucherNo
Imports MultiPurpose.AutoAddCodes
'Recording Students Scores CA and Exam
Public Class frmRecordScores
    ''' <summary>
    ''' Form-level loop counters shared by CheckData, GradesCalculation and the save handler.
    ''' GradesCalculation uses j for its own loop, so it must not be called from inside a loop that
    ''' also counts with j.
    ''' </summary>
    Dim i, j As Integer
    ''' <summary>
    ''' GradeDS is loaded from ScoreGrade on each save and read by GradesCalculation. ScoresDS holds
    ''' the scores DisplayScores loaded; after a save it holds the whole term's scores for the class
    ''' instead. LinkUIDDs lists the class codes linked to the current user.
    ''' </summary>
    Public GradeDS, ScoresDS, LinkUIDDs As DataSet

    Private Sub frmRecordScores_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
            tbrButtons.ImageList = frmParent.ImageList1
            ' Every later query filters on AcademicSession, so the form closes straight away when
            ' it is blank. Exit Sub stops the rest of Load from running after Close.
            If frmParent.AcademicSession = "" Then
                MsgBox("Academic Session is not present in the system, please goto parameters and do appropriate settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
                Exit Sub
            End If

            Dim SQLstr, DefaultMSG As Object
            Dim mydataset As DataSet
            mydataset = Nothing

            SQLstr = " 01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
                    "and EntryType='Student Class' order by Description asc"

            DBCONN.LoadDataset(SQLstr, mydataset, "", "M")

            ' This is called before cmbSubject is bound to frmParent.SubjectDS below.
            Call LoadDataSets.StudentSubject("Load")
            cmbClass.DataSource = mydataset.Tables(0)
            cmbClass.DisplayMember = "Description"
            cmbClass.ValueMember = "EntryCode"

            cmbSubject.DataSource = frmParent.SubjectDS.Tables(0)
            cmbSubject.DisplayMember = "Description"
            cmbSubject.ValueMember = "EntryCode"

            ' An empty SelectedValue matches no item, so both combos start with nothing chosen.
            ' CheckDisplayData treats "" as not selected.
            cmbClass.SelectedValue = ""
            cmbSubject.SelectedValue = ""

            frmParent.DBIndex = 1
            DBCONN.Cx()
            frmParent.Conn.Open()
            ' Only the CAObtain and ExamObtain parameters are read. If either row is missing, its
            ' text box keeps whatever text it already had, and the CDbl below throws when that
            ' text is not numeric.
            DBCONN.DBSelect("select * from SystemParameters where CompanyCode='" & frmParent.CoyCode & "' " & _
                                         "and ModuleName='SCHOOL' and (FieldName='CAObtain' or FieldName='ExamObtain')")

            While frmParent.display.Read = True
                If frmParent.display.Item("FieldName") = "CAObtain" Then
                    txtCaObtain.Text = frmParent.display.Item("ParamValue")
                End If
                If frmParent.display.Item("FieldName") = "ExamObtain" Then
                    txtExamObtain.Text = frmParent.display.Item("ParamValue")
                End If
            End While
            frmParent.Conn.Close()

            ' For example, CA 40 plus exam 60 gives 100. CheckData caps each student's combined
            ' score at this value, and the average step rescales by it whenever it is not 100.
            txtTotalObtain.Text = CDbl(txtCaObtain.Text) + CDbl(txtExamObtain.Text)
            'Loading Dataset
            SQLstr = " 06select * from LinkUIDToClass where CompanyCode='" & frmParent.CoyCode & "' and UserID='" & frmParent.UID & "'"
            ' Each row holds a class code this user may work with.
            ' cmbClass_SelectionChangeCommitted rejects any class that is not found here.
            Call DBCONN.LoadDataset(SQLstr, LinkUIDDs, "", "M")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    'METHOD: DISPLAY STUDENT SCORES FOR THE SELECTED CLASS, SUBJECT TERM AND SESSION
    Private Sub DisplayScores()
        ' DisplayScores loads two result sets into ScoresDS in one call. It then walks the present
        ' students of the chosen class and adds exactly one row per student to each grid.
        Dim SQLstr As Object

        SQLstr = " 06select StudentNo,CAScore,ExamScore from Scores where CompanyCode='" & frmParent.CoyCode & "' and AcademicSession='" & frmParent.AcademicSession & "' " & _
                                       "and StudentClass='" & cmbClass.SelectedValue & "' and Term='" & cmbTerm.SelectedItem & "' and subjects='" & cmbSubject.SelectedValue & "'; " & _
                      "06select * from AverageScore where CompanyCode='" & frmParent.CoyCode & "' and AcademicSession='" & frmParent.AcademicSession & "' and StudentClass='" & cmbClass.SelectedValue & "' " & _
                                      "and Term='" & cmbTerm.SelectedItem & "'"
        ' Table 0 is filtered by subject, but Table 1 is not, because AverageScore rows are kept
        ' per student and term rather than per subject.
        DBCONN.LoadDataset(SQLstr, ScoresDS, "", "M")

        Dim CAScore, ExamScore, TeacherComment, HouseMaster, HeadMaster, SportCmt, HandlingTool, Musical, Punctuality, Presnt, Absent, NextTermBegins, NextTermEnds As Object
        Dim wricode As DataRow()
        wricode = Nothing

        ' The grids are cleared so that picking again replaces the rows instead of adding to them.
        dgvScores.Rows.Clear()
        dgvComment.Rows.Clear()

        frmParent.DBIndex = 6
        DBCONN.Cx()
        frmParent.Conn.Open()

        DBCONN.DBSelect("select * from Students where CompanyCode='" & frmParent.CoyCode & "' " & _
                                     "and StudentClass='" & cmbClass.SelectedValue & "' and StudentStatus='Present'")

        ' Both grids receive their rows in this same reader order. The save handler pairs row i of
        ' dgvScores with row i of dgvComment, so this order is what keeps each student's scores
        ' and comments together.
        While frmParent.display.Read = True

            CAScore = 0 : ExamScore = 0
            ' A student with no Scores row for the subject shows CA 0 and exam 0. If left at 0 and
            ' 0, the save skips that student.
            wricode = ScoresDS.Tables(0).Select("StudentNo='" & frmParent.display.Item("StudentNo") & "'")
            If wricode.GetUpperBound(0) >= 0 Then
                CAScore = wricode(0).Item("CAScore")
                ExamScore = wricode(0).Item("ExamScore")
            End If
            ' The name joins Surname, FirstName and OtherName with single spaces; the "" pieces
            ' add nothing. StudentSubClass goes in the last column, which the save writes into
            ' AverageScore.
            dgvScores.Rows.Add(frmParent.display.Item("StudentNo"), frmParent.display.Item("Surname") & " " & "" & frmParent.display.Item("FirstName") & " " & "" & frmParent.display.Item("OtherName"), CDbl(CAScore), CDbl(ExamScore), frmParent.display.Item("StudentSubClass"))


            ' These are the defaults for a student with no AverageScore row this term: blank
            ' comments and attendance of zero.
            TeacherComment = "" : HouseMaster = "" : HeadMaster = "" : SportCmt = "" : HandlingTool = "" : Musical = "" : Punctuality = "" : Presnt = "0" : Absent = "0" : NextTermBegins = "" : NextTermEnds = ""
            ' Only the first matching row is used when a student has more than one.
            wricode = ScoresDS.Tables(1).Select("StudentNo='" & frmParent.display.Item("StudentNo") & "'")

            If wricode.GetUpperBound(0) >= 0 Then
                TeacherComment = wricode(0).Item("TeachersComment")
                HouseMaster = wricode(0).Item("HousemasterComment")
                HeadMaster = wricode(0).Item("HeadComment")
                SportCmt = wricode(0).Item("SportCmt")
                HandlingTool = wricode(0).Item("HandlingTool")
                Musical = wricode(0).Item("Musical")
                Punctuality = wricode(0).Item("Punctuality")
                Presnt = wricode(0).Item("AttPresent")
                Absent = wricode(0).Item("AttAbsent")
                NextTermBegins = wricode(0).Item("NextTermBegins")
                NextTermEnds = wricode(0).Item("NextTermEnds")
            End If
            dgvComment.Rows.Add(frmParent.display.Item("StudentNo"), frmParent.display.Item("Surname") & " " & "" & frmParent.display.Item("FirstName") & " " & "" & frmParent.display.Item("OtherName"), TeacherComment, HouseMaster, HeadMaster, SportCmt, HandlingTool, Musical, Punctuality, Presnt, Absent, NextTermBegins, NextTermEnds)

        End While

        frmParent.Conn.Close()

        ' The spreadsheet-load link is only offered once the grid holds students.
        If dgvScores.Rows.Count > 0 Then
            LinkLoad.Visible = True
        Else
            LinkLoad.Visible = False
        End If

    End Sub
    Private Sub cmbSubject_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSubject.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Picking the "New" entry asks AutoAddCodes.StudentSubject to add a subject; any error message
    ''' it returns stops the handler. After that, all three selections must be present before scores
    ''' are shown.
    ''' </summary>
    Private Sub cmbSubject_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSubject.SelectionChangeCommitted
        Dim ErrorInd, ErrorMSG As Object
        Try
            If cmbSubject.SelectedValue = "New" Then
                ErrorMSG = ""
                Call AutoAddCodes.StudentSubject(cmbSubject, ErrorMSG)
                If ErrorMSG <> "" Then
                    MsgBox(ErrorMSG, MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            End If
            ErrorInd = ""
            CheckDisplayData(ErrorInd)
            If ErrorInd = "Y" Then Exit Sub

            'This method load and display the Students CA and Exam Scores
            Call DisplayScores()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    'METHOD: CHECK IF CLASS, SUBJCT AND SESSION HAS BEEN SELECTED
    Private Sub CheckDisplayData(ByRef ErrorInd As Object)
        ' ErrorInd is passed ByRef and is left unchanged when every selection is made, so callers
        ' set it to "" first. Checks run in the order subject, class, term, and only the first
        ' missing one is reported.
        If cmbSubject.SelectedValue = "" Then
            MsgBox("Please Select Subject", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If cmbClass.SelectedValue = "" Then
            MsgBox("Please Select Class", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        ' Term is read as SelectedItem, the same value every query writes to or filters on in the
        ' Term column.
        If cmbTerm.SelectedItem = "" Then
            MsgBox("Please Select Term", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        Else
        End If

    End Sub
    'METHOD:  CALCULATING GRADE
    Private Sub GradesCalculation(ByVal StudentScore As Object, ByRef ScoreGrade As Object)
        ' GradesCalculation scans the grade rows in table order and takes the first whose
        ' ScoreFrom to ScoreTo range contains the score, with both ends inclusive. For example,
        ' with a band 70 to 100 = A, a score of 70 gets A. If no band matches, ScoreGrade keeps
        ' the value the caller passed in, which is "" from the save. It needs GradeDS to be loaded
        ' first.
        Dim wricode As DataRow
        For j = 0 To GradeDS.Tables("ScoreGrade").Rows.Count - 1
            wricode = GradeDS.Tables("ScoreGrade").Rows(j)
            If wricode.Item("ScoreFrom") <= StudentScore And wricode.Item("ScoreTo") >= StudentScore Then
                ScoreGrade = wricode.Item("GradePrefix") : Exit For
            End If
        Next
    End Sub
    'METHOD: DATA VERIFICATION ON THE STUDENT SCORES PRIOR TO SAVING
    Private Sub CheckData(ByRef ErrorInd As Object)
        ' CheckData stops at the first bad row and names the student. The checks, in order, are:
        ' exam numeric, CA numeric, CA within CA obtainable, exam within exam obtainable, and sum
        ' within total. For example, with maxima 40 and 60, CA 30 and exam 65 fails the exam
        ' check. An empty cell is not numeric, so it is reported.
        If dgvScores.Rows.Count = 0 Then
            MsgBox("No Student in the list", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        For i = 0 To dgvScores.Rows.Count - 1
            If Not IsNumeric(dgvScores.Rows(i).Cells("clmExamScore").Value) Then
                MsgBox("Exam Score must be numeric for Student-> " & dgvScores.Rows(i).Cells("clmName").Value & " with " & "Student No-> " & dgvScores.Rows(i).Cells("clmStudentNo").Value, MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If Not IsNumeric(dgvScores.Rows(i).Cells("clmCAScore").Value) Then
                MsgBox("CA Score must be numeric for Student-> " & dgvScores.Rows(i).Cells("clmName").Value & " with " & "Student No-> " & dgvScores.Rows(i).Cells("clmStudentNo").Value, MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If CDbl(dgvScores.Rows(i).Cells("clmCAScore").Value) > CDbl(txtCaObtain.Text) Then
                MsgBox("CA Score cannot be more than CA Obtainable for Student-> " & dgvScores.Rows(i).Cells("clmName").Value & " with " & "Student No-> " & dgvScores.Rows(i).Cells("clmStudentNo").Value, MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If CDbl(dgvScores.Rows(i).Cells("clmExamScore").Value) > CDbl(txtExamObtain.Text) Then
                MsgBox("EXAM Score cannot be more than EXAM Obtainable for Student-> " & dgvScores.Rows(i).Cells("clmName").Value & " with " & "Student No-> " & dgvScores.Rows(i).Cells("clmStudentNo").Value, MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If CDbl(dgvScores.Rows(i).Cells("clmCAScore").Value) + CDbl(dgvScores.Rows(i).Cells("clmExamScore").Value) > CDbl(txtTotalObtain.Text) Then
                MsgBox("Addition of Exam Score + CA Score cannot be more than Total Mark Obtainable for Student-> " & dgvScores.Rows(i).Cells("clmName").Value & " with " & "Student No-> " & dgvScores.Rows(i).Cells("clmStudentNo").Value, MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
        Next
    End Sub
    Private Sub cmbTerm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTerm.SelectedIndexChanged
    End Sub
    Private Sub cmbClass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbClass.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Changing class clears the subject, so the user must pick a subject again, and that pick
    ''' reloads the grids. A class the user is not linked to is reset to nothing.
    ''' </summary>
    Private Sub cmbClass_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbClass.SelectionChangeCommitted
        cmbSubject.SelectedValue = ""
        Dim wricode As DataRow()
        wricode = Nothing

        'This segment generate Add Students Class Code
        If cmbClass.SelectedValue = "New" Then
            Dim ErrorMSG As Object
            ErrorMSG = ""
            Call AutoAddCodes.StudentClass(cmbClass, ErrorMSG)
            If ErrorMSG <> "" Then
                MsgBox(ErrorMSG, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        End If

        'CHECKING IF USER HAS PERMISSION TO WORK WITH THE SELECTED CLASS

        wricode = LinkUIDDs.Tables(0).Select("ClassCode='" & cmbClass.SelectedValue & "'")
        ' Select returns an empty array when nothing matches, and GetUpperBound(0) of that is -1.
        If wricode.GetUpperBound(0) < 0 Then
            cmbClass.SelectedValue = ""
            MsgBox("You do not have permission to View / Record scores for students in the selected class, please contact your administrator", MsgBoxStyle.Information, Me.Text)
        Else

        End If
    End Sub
    'SAVE TRANSACTION STARTS HERE
    Private Sub tbrButtons_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        ' The save runs validation, then rewrites the Scores rows for the subject, then rebuilds
        ' the class's AverageScore rows, then writes the audit entry, all across two connections.
        Dim ErrorInd, SQLstr, GradeCount, TableName As Object
        Dim mydataset As DataSet

        If e.Button.Equals(tbrSave) Then
            Try
                ' This commits any cell still being edited, so CheckData sees the value the user
                ' just typed.
                CommitGridEdit(Me)
                ErrorInd = ""
                CheckDisplayData(ErrorInd)
                If ErrorInd = "Y" Then Exit Sub

                'This segment performs all validation/confirmation tests
                Call CheckData(ErrorInd)
                If ErrorInd = "Y" Then Exit Sub

                ' The audit transaction is opened first and committed only at the end. The Catch
                ' rolls back both the audit transaction and the current main transaction.
                frmParent.DBIndex = 1
                DBCONN.AudCx()
                frmParent.AudConn.Open()
                frmParent.AudTx = frmParent.AudConn.BeginTransaction
                DBCONN.DBAudTransactions()
                'Normal DBTransactions
                frmParent.DBIndex = 6
                DBCONN.Cx()
                frmParent.Conn.Open()
                frmParent.Tx = frmParent.Conn.BeginTransaction
                DBCONN.DBTransactions()

                ' Grade bands are read fresh on every save into GradeDS, the table
                ' GradesCalculation reads.
                SQLstr = "select * from ScoreGrade where CompanyCode='" & frmParent.CoyCode & "'"
                TableName = "ScoreGrade"
                mydataset = Nothing
                Call DBCONN.LoadDataset(SQLstr, mydataset, TableName, "S")
                GradeDS = mydataset
                GradeCount = GradeDS.Tables("ScoreGrade").Rows.Count

                ' This is delete-then-insert: all scores for this company, session, class, term
                ' and subject are removed, then rewritten from the grid, so the stored set matches
                ' the grid.
                DBCONN.DBTransQuery("delete from Scores where CompanyCode='" & frmParent.CoyCode & "' " & _
                                    "and AcademicSession='" & frmParent.AcademicSession & "' " & _
                                    "and StudentClass='" & cmbClass.SelectedValue & "' and Term='" & cmbTerm.SelectedItem & "' " & _
                                    "and subjects='" & cmbSubject.SelectedValue & "'")


                Dim CAExam, Grades As Object : Dim wricode As DataRow()
                wricode = Nothing
                For i = 0 To dgvScores.Rows.Count - 1
                    ' A student with both scores at 0 gets no Scores row after the delete.
                    ' DisplayScores shows such a student as 0 and 0 again.
                    If CDbl(dgvScores.Rows(i).Cells("clmCAScore").Value) = 0 And CDbl(dgvScores.Rows(i).Cells("clmExamScore").Value) = 0 Then
                        'Do nothing if the total score is Zero
                    Else
                        Grades = ""
                        ' For example, CA 25 plus exam 48 gives 73, which is graded against the
                        ' bands. The insert below stores its values in this order: company,
                        ' student, session, class, term, subject, CA, exam, CA maximum, exam
                        ' maximum, grade.
                        CAExam = CDbl(dgvScores.Rows(i).Cells("clmCAScore").Value) + CDbl(dgvScores.Rows(i).Cells("clmExamScore").Value)
                        Call GradesCalculation(CAExam, Grades)

                        'Inserting Students CA and Exam
                        DBCONN.DBTransQuery("insert into Scores values('" & frmParent.CoyCode & "', " & "'" & dgvScores.Rows(i).Cells("clmStudentNo").Value & "', " & "'" & frmParent.AcademicSession & "','" & cmbClass.SelectedValue & "','" & cmbTerm.SelectedItem & "', " & "'" & cmbSubject.SelectedValue & "','" & dgvScores.Rows(i).Cells("clmCAScore").Value & "', " & "'" & dgvScores.Rows(i).Cells("clmExamScore").Value & "', " & "'" & CDbl(txtCaObtain.Text) & "','" & CDbl(txtExamObtain.Text) & "','" & Grades & "')")
                    End If
                Next
                ' The Scores transaction is committed here, before the averages are computed, so
                ' the reload below sees the new scores. A later failure rolls back only the audit
                ' transaction and the next transaction on Tx; these score rows stay saved.
                frmParent.Tx.Commit()
                frmParent.Conn.Close()

                'Refresh the display so that the next term Average score can be calculated
                SQLstr = " 06select * from Scores where CompanyCode='" & frmParent.CoyCode & "' " & _
                                                          "and AcademicSession='" & frmParent.AcademicSession & "' " & _
                                                          "and StudentClass='" & cmbClass.SelectedValue & "' and Term='" & cmbTerm.SelectedItem & "'"
                ' This reload has no subject filter, so each student's average covers every
                ' subject recorded for the class this term. It replaces both tables DisplayScores
                ' had loaded.
                DBCONN.LoadDataset(SQLstr, ScoresDS, "", "M")

                'RE-OPEN CONNECTION TO CALCULATE TOTAL CA AND EXAM SCORE FOR THE SELECTED CLASS IN THE SELECTED SUBJECT AND TERM
                '********************************************************************************
                DBCONN.Cx()
                ' A new transaction on the main connection covers rebuilding the averages. It is
                ' committed together with the audit transaction.
                frmParent.Conn.Open()
                frmParent.Tx = frmParent.Conn.BeginTransaction
                DBCONN.DBTransactions()
                ' All AverageScore rows for the class and term are removed and rebuilt from the
                ' grids, including the comments and attendance typed in dgvComment.
                DBCONN.DBTransQuery("delete from AverageScore where CompanyCode='" & frmParent.CoyCode & "' and AcademicSession='" & frmParent.AcademicSession & "' " & _
                                      "and StudentClass='" & cmbClass.SelectedValue & "' and Term='" & cmbTerm.SelectedItem & "'")
                'it is used in calculating the average
                Dim TotalObtain, TotalStuScore, AverageScore, Rows As Object

                ' Within this loop, TotalObtain counts a student's subject rows and TotalStuScore
                ' sums CA plus exam over them.
                For i = 0 To dgvScores.Rows.Count - 1
                    TotalObtain = 0 : TotalStuScore = 0
                    wricode = ScoresDS.Tables(0).Select("StudentNo='" & dgvScores.Rows(i).Cells("clmStudentNo").Value & "'")
                    For j = 0 To wricode.GetUpperBound(0)
                        TotalStuScore = TotalStuScore + (wricode(j).Item("ExamScore") + wricode(j).Item("CAScore")) : TotalObtain = TotalObtain + 1
                    Next j
                    ' For example, three subjects totalling 70, 80 and 60 give 210 / 3 = 70.
                    AverageScore = TotalStuScore / TotalObtain
                    ' Averages are rescaled to a percentage. With a total obtainable of 50 and an
                    ' average of 35, the result is (100 / 50) × 35 = 70.
                    If CDbl(txtTotalObtain.Text) <> 100 Then AverageScore = (100 / CDbl(txtTotalObtain.Text)) * AverageScore
                    ' Students whose summed score is zero, including those with no score rows, get
                    ' no AverageScore row. Comment row i is taken as the same student as score row
                    ' i, and single quotes in the comment text are doubled so the text stays
                    ' inside its SQL literal.
                    If TotalStuScore <= 0 Then
                        'Do nothing if the total score is Zero
                    Else
                        'Inserting Students Average Score
                        DBCONN.DBTransQuery("insert into AverageScore values('" & frmParent.CoyCode & "', " & "'" & dgvScores.Rows(i).Cells("clmStudentNo").Value & "', " & "'" & frmParent.AcademicSession & "','" & cmbClass.SelectedValue & "','" & cmbTerm.SelectedItem & "', " & "'" & dgvScores.Rows(i).Cells("clmSubClass").Value & "','" & AverageScore & "','0','0', " & "'" & Replace(dgvComment.Rows(i).Cells("clmTeachComent").Value & "", "'", "''") & "', " & "'" & Replace(dgvComment.Rows(i).Cells("clmHeadMistress").Value & "", "'", "''") & "', " & "'" & Replace(dgvComment.Rows(i).Cells("clmHouseMaster").Value & "", "'", "''") & "', " & "'" & Replace(dgvComment.Rows(i).Cells("clmSport").Value & "", "'", "''") & "', " & "'" & Replace(dgvComment.Rows(i).Cells("clmHandlingTools").Value & "", "'", "''") & "', " & "'" & Replace(dgvComment.Rows(i).Cells("clmMusicalSkill").Value & "", "'", "''") & "', " & "'" & Replace(dgvComment.Rows(i).Cells("clmPuntuality").Value & "", "'", "''") & "', " & "'" & Replace(dgvComment.Rows(i).Cells("clmPresnt").Value & "", "'", "''") & "', " & "'" & Replace(dgvComment.Rows(i).Cells("clmAbsent").Value & "", "'", "''") & "', " & "'" & Replace(dgvComment.Rows(i).Cells("clmTermBegins").Value & "", "'", "''") & "', " & "'" & Replace(dgvComment.Rows(i).Cells("clmTermEnds").Value & "", "'", "''") & "')")
                    End If
                Next i
                ' Rows and TotalObtain are reused here only to pass fixed text to
                ' AuditTransaction.
                Rows = "Updated Student Scores" : TotalObtain = "Updated Student Scores"
                Call AuditTransaction("Student Scores", Rows, TotalObtain)

                ' The audit transaction is committed before the main one.
                frmParent.AudTx.Commit()
                frmParent.Tx.Commit()

                frmParent.AudConn.Close()
                frmParent.Conn.Close()
                MsgBox("Students Scores Recorded Successfully", MsgBoxStyle.Information, Me.Text)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
                ' If a rollback itself fails, its own message is shown rather than letting the
                ' exception escape the handler.
                Try
                    frmParent.AudTx.Rollback()
                    frmParent.Tx.Rollback()
                Catch ex1 As Exception
                    MsgBox(ex1.Message, MsgBoxStyle.Information, Me.Text)
                End Try
            End Try
        End If

        If e.Button.Equals(tbrClose) Then
            Me.Close()
        End If
    End Sub

    Private Sub dgvScores_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvScores.CellContentClick

    End Sub
    ''' <summary>
    ''' EndEdit commits the cell being edited when the user leaves a row.
    ''' </summary>
    Private Sub dgvScores_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvScores.RowValidating
        Try
            dgvScores.EndEdit()
            Dim Student As Object
            Student = dgvScores.CurrentRow.Cells("clmExamScore").Value

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Changing term clears the subject, so the user must pick a subject again, and that pick
    ''' reloads the scores for the new term.
    ''' </summary>
    Private Sub cmbTerm_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTerm.SelectionChangeCommitted
        cmbSubject.SelectedValue = ""
    End Sub

    ''' <summary>
    ''' The default form instance is closed first, then ProgramSource is set to "Students Score"
    ''' before it is shown modally.
    ''' </summary>
    Private Sub LinkLoad_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLoad.LinkClicked
        frmLoadExcel.Close()
        frmLoadExcel.ProgramSource = "Students Score"
        frmLoadExcel.ShowDialog()
    End Sub

    ''' <summary>
    ''' The comment tab has many columns, so the form, the tab control and dgvComment are widened;
    ''' any other tab returns the form to the narrower size. Sizes are in pixels.
    ''' </summary>
    Private Sub tabScores_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabScores.SelectedIndexChanged
        If tabScores.SelectedTab.Name = "tbpComment" Then
            Me.Size = New Size(966, 574)
            tabScores.Size = New Size(938, 404)
            dgvComment.Size = New Size(918, 376)
        Else
            Me.Size = New Size(602, 574)
            tabScores.Size = New Size(574, 404)
        End If
    End Sub
End Class
