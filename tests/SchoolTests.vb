Imports Mono.Data.Sqlite
Imports MultiPurpose

' The school module, reached from frmParent's PicSchool through frmSchoolMenu (see ProgramFixture).
<Collection("Program")>
Public Class SchoolTests

    ''' <summary>Runs Sql with "?" values on the business database (seeds what no screen of the area maintains).</summary>
    Friend Shared Sub Exec(ByVal Sql As String, ByVal ParamArray Values As Object())
        Using c As New SqliteConnection("Data Source=" & IO.Path.Combine(Folder, "logs/DBAdmin.mdb") & ";FailIfMissing=True")
            c.Open()
            Using cmd As New SqliteCommand(Sql, c)
                For Each v In Values
                    cmd.Parameters.Add(New SqliteParameter With {.Value = v})
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Friend Shared Function Column(ByVal Sql As String, ByVal ParamArray Values As Object()) As Object()
        Return Rows("logs/DBAdmin.mdb", Sql, Values).Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray()
    End Function

    Friend Shared Sub Menu(ByVal Item As ToolStripMenuItem)
        Raise(Item, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Picks Value in a bound combo box as the user does.</summary>
    Friend Shared Sub Pick(ByVal Box As ComboBox, ByVal Value As Object)
        Box.SelectedValue = Value
        Raise(Box, "OnSelectionChangeCommitted", EventArgs.Empty)
    End Sub

    ''' <summary>Logged in, the school module configured by its first-use window (defaults saved, with ResultFormat), two classes and two subjects.</summary>
    Private Shared Sub School(Optional ByVal ResultFormat As String = "Standard")
        LoggedIn()
        Dialogs("frmSchoolFirstUse") = Sub(f)
                                           DirectCast(f, frmSchoolFirstUse).cmbResultFormat.SelectedItem = ResultFormat
                                           Click(DirectCast(f, frmSchoolFirstUse).btnSave)
                                       End Sub
        Click(Forms.frmParent.PicSchool)
        For Each e In {"Student Class|JSS1|JSS 1", "Student Class|JSS2|JSS 2", "Subjects|MTH|Mathematics", "Subjects|ENG|English"}
            Dim p = e.Split("|"c)
            Exec("insert into Entries values('01',?,?,?,'','','')", p(0), p(1), p(2))
        Next
    End Sub

    Private Shared Sub Student(ByVal No As String, ByVal Surname As String, ByVal StudentClass As String)
        Exec("insert into Students(CompanyCode,StudentNo,Surname,FirstName,OtherName,StudentClass,StudentSubClass,StudentBalance,DateOfBirth,RegDate,Sex,StudentStatus,ParentID) " &
             "values('01',?,?,'Ada','',?,'',0,'2012-05-01 00:00:00','2024-09-01 00:00:00','Female','Present','')", No, Surname, StudentClass)
    End Sub

    ''' <summary>The user may record JSS1's scores (as frmLinkUIDToClass links them); first use gave the grades A 70-100, B 60-69, C 50-59, D 45-49, E 40-44, F 0-39.</summary>
    Private Shared Sub ScoreRules()
        Exec("insert into LinkUIDToClass values('01','Admin','JSS1')")
    End Sub

    ''' <summary>Records the first term's marks of Subject for JSS1 in frmRecordScores: (StudentNo, CA, Exam) triples.</summary>
    Private Shared Sub RecordScores(ByVal Subject As String, ByVal ParamArray Marks As Object())
        If Not Application.OpenForms.Cast(Of Form).Any(Function(x) TypeOf x Is frmRecordScores) Then Menu(Forms.frmSchoolMenu.mnScores)
        Dim F = Forms.frmRecordScores
        Pick(F.cmbClass, "JSS1")
        F.cmbTerm.SelectedItem = "1ST"
        Pick(F.cmbSubject, Subject)
        For i = 0 To Marks.Length - 1 Step 3
            Dim No = Marks(i)
            Dim Row = F.dgvScores.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("clmStudentNo").Value = No)
            Row.Cells("clmCAScore").Value = Marks(i + 1) : Row.Cells("clmExamScore").Value = Marks(i + 2)
        Next
        Press(F.tbrSave)
    End Sub

    ''' <summary>
    ''' Acts once on the next window of type T shown modal (the fixture answers a window instance only once, and a modal
    ''' default instance is shown again).
    ''' </summary>
    Private Shared Sub WhenShown(Of T As Form)(ByVal Act As Action(Of T))
        Dim Watch As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler Watch.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso x.Modal)
                                   If f Is Nothing Then Return
                                   Watch.Stop()
                                   f.BeginInvoke(Sub() Act(f))
                               End Sub
        Watch.Start()
    End Sub

    ' The first opening of the school menu runs frmSchoolFirstUse; closing it unsaved closes the menu, saving it stores
    ' the session, the school parameters, the invoice settings and items and the 'School Module' mark, so it is not asked again.
    <Fact>
    Public Sub FirstUseConfiguresTheSchoolModuleOnce()
        Run(Sub()
                LoggedIn()
                Dim Asked As Integer = 0
                Dialogs("frmSchoolFirstUse") = Sub(f)
                                                   Asked += 1
                                                   Click(DirectCast(f, frmSchoolFirstUse).btnClose)
                                               End Sub
                Click(Forms.frmParent.PicSchool)
                Assert.Equal(1, Asked)
                Assert.False(Application.OpenForms.Cast(Of Form).Any(Function(f) TypeOf f Is frmSchoolMenu AndAlso f.Visible))
                Assert.Empty(Column("select ModuleName from AutoUpdate where ModuleName='School Module'"))
                Dialogs("frmSchoolFirstUse") = Sub(f)
                                                   Asked += 1
                                                   Dim d = DirectCast(f, frmSchoolFirstUse)
                                                   d.txtCAObtain.Text = "40" : d.txtExamObtain.Text = "60"
                                                   Click(d.btnSave)
                                               End Sub
                Click(Forms.frmParent.PicSchool)
                Assert.Equal(2, Asked)
                Assert.True(Forms.frmSchoolMenu.Visible)
                Dim Year = Now.Year.ToString()
                Assert.Equal({Year}, Column("select EntryCode from Entries where EntryType='Academic Session' and Description=?", (Now.Year - 1) & "/" & Year))
                Assert.Equal({Year, "Yes", "40", "60"}, {"AcademicSession", "PostStudentInvRec", "CAObtain", "ExamObtain"}.Select(
                             Function(n) Column("select ParamValue from SystemParameters where ModuleName='SCHOOL' and FieldName=?", n)(0)))
                Assert.Equal({Year, "Yes"}, {Forms.frmParent.AcademicSession, Forms.frmParent.PostStudentInvRec})
                Assert.Equal({"0", "INV", "0", "REC"}, Rows("logs/DBAdmin.mdb", "select LastInvNo, InvPrefix, LastRecNo, RecPrefix from InvoiceParameters").Rows(0).ItemArray)
                Assert.Equal({7L, 34150.0}, Rows("logs/DBAdmin.mdb", "select count(*), sum(Qty*UnitCost) from InvoiceListFormat").Rows(0).ItemArray)
                Assert.Single(Column("select ModuleName from AutoUpdate where ModuleName='School Module'"))
                Forms.frmSchoolMenu.Close()
                Messages.Clear()
                Click(Forms.frmParent.PicSchool)
                Assert.Equal(2, Asked)
                Assert.True(Forms.frmSchoolMenu.Visible)
                Assert.Empty(Messages)
            End Sub)
    End Sub

    ' A parent is saved with a coded password, then a student attached to that parent; the student's record
    ' shows the parent, the registration stands in the student's activities and the number counters move on.
    <Fact>
    Public Sub ParentThenStudentAreSavedAndJoined()
        Run(Sub()
                School()
                Menu(Forms.frmSchoolMenu.mnParentMgt)
                Dim P = Forms.frmParentMgt
                Assert.Equal("PAR1", P.txtParentID.Text)
                P.txtPassword.Text = "secret" : P.txtTitle.Text = "Mrs" : P.txtsurname.Text = "Okafor" : P.txtfirst.Text = "Ngozi" : P.txtEmail.Text = "ngozi@example.com"
                Press(P.tbrSave)
                Assert.Equal({"Parent ID-> PAR1 Added Successfully"}, Messages.Where(Function(m) m.StartsWith("Parent ID")))
                Assert.Equal({"Okafor", "Ngozi", Forms.frmParent.Crypt("secret")}, Rows("logs/DBAdmin.mdb", "select Surname, FirstName, ParentPassword from Parents where UserId='PAR1'").Rows(0).ItemArray)
                Messages.Clear()
                Menu(Forms.frmSchoolMenu.mnStudentMgt)
                Dim S = Forms.frmStudentMgt
                Assert.Equal("STU1", S.txtStudentNo.Text)
                S.txtsurname.Text = "Okafor" : S.txtfirst.Text = "Chidi" : S.cmbclass.SelectedValue = "JSS1" : S.cmbsex.SelectedItem = "Male" : S.txtParentID.Text = "PAR1"
                Press(S.tbrSave)
                Assert.Equal({"Student No-> STU1 Added Successfully"}, Messages)
                Assert.Equal({"Okafor", "Chidi", "JSS1", "Present", "PAR1"}, Rows("logs/DBAdmin.mdb", "select Surname, FirstName, StudentClass, StudentStatus, ParentID from Students where StudentNo='STU1'").Rows(0).ItemArray)
                Assert.Equal({"Sudent Registration|" & Now.Year & "|JSS1"}, Column("select ActivityType||'|'||AcademicSession||'|'||StudentClass from StudentActivities where StudentNo='STU1'"))
                Assert.Equal({"1", "1"}, Column("select ParamValue from SystemParameters where FieldName in ('LastParentNo','LastStudentNo') order by FieldName"))
                S.txtStudentNo.Text = "STU1"
                Raise(S.txtStudentNo, "OnLostFocus", EventArgs.Empty)
                Assert.Equal({"Chidi", "Okafor", "Mrs", "DELETE"}, {S.txtfirst.Text, S.txtsurname2.Text, S.txtTitle.Text, S.VarAction})
                Menu(Forms.frmSchoolMenu.mnListStudents)
                Pick(Forms.frmStudentMgtLK.cmbclass, "JSS1")
                Click(Forms.frmStudentMgtLK.btnPrint)
                Assert.Equal({"STU1 Okafor Chidi  JSS1 Male"}, Forms.frmStudentList.dgvStudents.Rows.Cast(Of DataGridViewRow).Select(
                             Function(r) r.Cells(0).Value & " " & r.Cells(1).Value & " " & r.Cells(2).Value & " " & r.Cells(5).Value))
            End Sub)
    End Sub

    ' The scores of each subject are saved with the grade of CA + exam; each student's average over the subjects of the
    ' term is kept in AverageScore. Only present students of the class are listed.
    <Fact>
    Public Sub ScoresAreGradedAndAveragedOverTheSubjects()
        Run(Sub()
                School()
                ScoreRules()
                Student("STU1", "Bello", "JSS1") : Student("STU2", "Ade", "JSS1") : Student("STU3", "Eze", "JSS2")
                RecordScores("MTH", "STU1", 25, 60, "STU2", 20, 35)
                Assert.Equal({"STU1", "STU2"}, Forms.frmRecordScores.dgvScores.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("clmStudentNo").Value))
                RecordScores("ENG", "STU1", 20, 45, "STU2", 10, 30)
                Assert.Equal({"Students Scores Recorded Successfully", "Students Scores Recorded Successfully"}, Messages)
                Assert.Equal({"STU1 MTH 85.0 A", "STU1 ENG 65.0 B", "STU2 MTH 55.0 C", "STU2 ENG 40.0 E"},
                             Column("select StudentNo||' '||subjects||' '||(CAScore+ExamScore)||' '||Grades from Scores where AcademicSession=? and StudentClass='JSS1' and Term='1ST' order by StudentNo, subjects desc", Now.Year.ToString()))
                Assert.Equal({"STU1 75.0", "STU2 47.5"}, Column("select StudentNo||' '||StudentAverageScore from AverageScore where StudentClass='JSS1' and Term='1ST' order by StudentNo"))
            End Sub)
    End Sub

    ' Rules: a class not linked to the user is refused; a CA above the obtainable mark stops the save; with marks
    ' obtainable other than 100 the average is scaled to 100.
    <Fact>
    Public Sub ScoresAreCheckedAndScaledToAHundred()
        Run(Sub()
                School()
                ScoreRules()
                Exec("update SystemParameters set ParamValue='20' where ModuleName='SCHOOL' and FieldName='CAObtain'")
                Exec("update SystemParameters set ParamValue='30' where ModuleName='SCHOOL' and FieldName='ExamObtain'")
                Student("STU1", "Bello", "JSS1")
                Menu(Forms.frmSchoolMenu.mnScores)
                Dim F = Forms.frmRecordScores
                Assert.Equal("50", F.txtTotalObtain.Text)
                Pick(F.cmbClass, "JSS2")
                Assert.Equal({"You do not have permission to View / Record scores for students in the selected class, please contact your administrator"}, Messages)
                Messages.Clear()
                RecordScores("MTH", "STU1", 21, 20)
                Assert.Equal({"CA Score cannot be more than CA Obtainable for Student-> Bello Ada  with Student No-> STU1"}, Messages)
                Assert.Empty(Column("select StudentNo from Scores"))
                Messages.Clear()
                RecordScores("MTH", "STU1", 15, 20)
                Assert.Equal({"STU1 70.0"}, Column("select StudentNo||' '||StudentAverageScore from AverageScore"))
            End Sub)
    End Sub

    ' Another term empties the subject: under Mono an emptied bound list fell back to its first item, "--New Subject--",
    ' whose code the scores were saved under.
    <Fact>
    Public Sub AnotherTermEmptiesTheSubject()
        Run(Sub()
                School()
                ScoreRules()
                Menu(Forms.frmSchoolMenu.mnScores)
                Dim F = Forms.frmRecordScores
                Pick(F.cmbClass, "JSS1")
                Pick(F.cmbSubject, "MTH")
                F.cmbTerm.SelectedItem = "2ND"
                Raise(F.cmbTerm, "OnSelectionChangeCommitted", EventArgs.Empty)
                Assert.Equal(-1, F.cmbSubject.SelectedIndex)
                Assert.Equal("", F.cmbSubject.Text)
            End Sub)
    End Sub

    ' From the school menu: Link Users to Classes ticks the classes of a user, who may then record their scores; they
    ' are graded by the grades that first use gives.
    <Fact>
    Public Sub LinkedClassIsScoredWithTheDefaultGrades()
        Run(Sub()
                School()
                Student("STU1", "Bello", "JSS1")
                Menu(Forms.frmSchoolMenu.mnLinkUID)
                Dim L = Forms.frmLinkUIDToClass
                Pick(L.cmbUser, "Admin")
                L.clbClasses.SetItemChecked(0, True)
                Click(L.btnSave)
                Assert.Equal({"Admin JSS1"}, Column("select UserID||' '||ClassCode from LinkUIDToClass"))
                Messages.Clear()
                RecordScores("MTH", "STU1", 25, 42)
                Assert.Equal({"Students Scores Recorded Successfully"}, Messages)
                Assert.Equal({"67.0 B"}, Column("select (CAScore+ExamScore)||' '||Grades from Scores"))
            End Sub)
    End Sub

    ' In the Greenland format chosen at first use, with a student who has no date of birth (as an Excel load leaves
    ' him): the screen offers that format and its report cards come out.
    <Fact>
    Public Sub GreenlandResultsTakeAStudentWithoutBirthDate()
        Run(Sub()
                School("Greenland")
                ScoreRules()
                Student("STU1", "Bello", "JSS1") : Student("STU2", "Ade", "JSS1")
                Exec("update Students set DateOfBirth=null where StudentNo='STU2'")
                RecordScores("MTH", "STU1", 25, 60, "STU2", 20, 35)
                Messages.Clear()
                Menu(Forms.frmSchoolMenu.mnGenResult)
                Dim F = Forms.frmStudentResult
                Assert.Equal("Greenland", F.cmbResultFormat.SelectedItem)
                F.cmbAcademicSession.SelectedValue = Now.Year.ToString() : F.cmbClass.SelectedValue = "JSS1" : F.cmbTerm.SelectedItem = "1ST"
                Press(F.tbrProcess)
                Assert.Empty(Messages)
                Assert.IsType(Of RSGreenLand)(Forms.frmStudentResultRpt.CrystalReportViewer1.ReportSource)
                Assert.Equal({"STU1 " & (Now.Year - 2012), "STU2 "}, F.ds2.Tables("RptResultHeading").Rows.Cast(Of DataRow).Select(Function(r) r("admin_no") & " " & r("Age")).OrderBy(Function(x) x))
            End Sub)
    End Sub

    ' Generating the results ranks the class by average (equal averages share a place), then shows the report
    ' cards: one heading per student and the subject lines with their grades, padded to the Standard format's 17 lines.
    <Fact>
    Public Sub ResultsRankTheClassAndFillTheReportCards()
        Run(Sub()
                School()
                ScoreRules()
                Student("STU1", "Bello", "JSS1") : Student("STU2", "Ade", "JSS1") : Student("STU3", "Eze", "JSS1")
                RecordScores("MTH", "STU1", 25, 60, "STU2", 20, 35, "STU3", 30, 55)
                Messages.Clear()
                Menu(Forms.frmSchoolMenu.mnGenResult)
                Dim F = Forms.frmStudentResult
                Assert.Equal("Standard", F.cmbResultFormat.SelectedItem)
                F.cmbAcademicSession.SelectedValue = Now.Year.ToString() : F.cmbClass.SelectedValue = "JSS1" : F.cmbTerm.SelectedItem = "1ST"
                Press(F.tbrProcess)
                Assert.Empty(Messages)
                Assert.Equal({"STU1 1st 3", "STU2 3rd 3", "STU3 1st 3"}, Column("select StudentNo||' '||StudentPosition||' '||TotalStudentNo from AverageScore order by StudentNo"))
                Assert.True(Forms.frmStudentResultRpt.Visible)
                Dim Cards = F.ds2.Tables("RptResultHeading").Rows.Cast(Of DataRow).OrderBy(Function(r) r("admin_no")).Select(Function(r) r("admin_no") & " " & r("st_name") & " " & r("average") & " " & r("positions"))
                Assert.Equal({"STU1 Bello Ada  85 1st", "STU2 Ade Ada  55 3rd", "STU3 Eze Ada  85 1st"}, Cards)
                Dim Lines = F.ds2.Tables("RptResult").Rows.Cast(Of DataRow)
                Assert.Equal(51, Lines.Count())
                Assert.Equal({"STU1 Mathematics 85 A", "STU2 Mathematics 55 C", "STU3 Mathematics 85 A"},
                             Lines.Where(Function(r) r("subjects") <> "").Select(Function(r) r("admin_no") & " " & r("subjects") & " " & r("total") & " " & r("grades")).OrderBy(Function(x) x))
            End Sub)
    End Sub

    ' Promotion moves the ticked students of the class to the next class and records it in their activities; the
    ' same class as next class is refused.
    <Fact>
    Public Sub PromotionMovesTheTickedStudentsToTheNextClass()
        Run(Sub()
                School()
                Student("STU1", "Bello", "JSS1") : Student("STU2", "Ade", "JSS1")
                Menu(Forms.frmSchoolMenu.mnPromotion)
                Dim F = Forms.frmStudentPromotion
                Pick(F.cmbClass, "JSS1")
                Assert.Equal({"STU1", "STU2"}, F.lvwstudent.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                F.lvwstudent.Items(0).Checked = True
                F.cmbNextClass.SelectedValue = "JSS1" : F.cmbPromotionType.SelectedItem = "Promote"
                Press(F.tbrProcess)
                Assert.Equal({"Current Student Class and Next Student Class cannot be the same"}, Messages)
                F.cmbNextClass.SelectedValue = "JSS2"
                F.lvwstudent.Items(0).Checked = False
                Messages.Clear()
                Press(F.tbrProcess)
                Assert.Equal({"You must select at least one student before you can Perform Studnet Promotion task"}, Messages)
                Assert.Empty(Column("select TransSource from GlStatement where TransSource='Student Promotion / Demotion'"))
                F.lvwstudent.Items(0).Checked = True
                Press(F.tbrProcess)
                Assert.Equal({"STU1 JSS2", "STU2 JSS1"}, Column("select StudentNo||' '||StudentClass from Students order by StudentNo"))
                Assert.Equal({"STU2"}, F.lvwstudent.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                Assert.Equal({"STU1 JSS2 Sudent Promotion Promoted to the next class"}, Column("select StudentNo||' '||StudentClass||' '||ActivityType||' '||ActivityDescription from StudentActivities"))
                Assert.Single(Messages)
            End Sub)
    End Sub

    ' Graduating or stopping ticked students makes them past students with the reason and the session; "Others"
    ' needs a reason. Past students leave the class lists.
    <Fact>
    Public Sub GraduationMakesTheTickedStudentsPast()
        Run(Sub()
                School()
                Student("STU1", "Bello", "JSS1") : Student("STU2", "Ade", "JSS1")
                Menu(Forms.frmSchoolMenu.mnGradStopAdm)
                Dim F = Forms.frmGraduateStopStudents
                Pick(F.cmbclass, "JSS1")
                Press(F.tbrProcess)
                Assert.Equal({"You must select at least one student before you can Perform task"}, Messages)
                Assert.Empty(Column("select TransSource from GlStatement where TransSource='Student Graduation'"))
                Messages.Clear()
                F.lvwstudent.Items(0).Checked = True
                Press(F.tbrProcess)
                Assert.Equal({"Student's Admission Terminated Successfully"}, Messages)
                Assert.Empty(F.lvwstudent.Items)
                Messages.Clear()
                Pick(F.cmbclass, "JSS1")
                Assert.Equal({"STU2"}, F.lvwstudent.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                F.lvwstudent.Items(0).Checked = True
                F.cmbComment.SelectedItem = "Others"
                Press(F.tbrProcess)
                Assert.Equal({"You Must state Reason(s) for stopping student"}, Messages)
                F.txtComment.Text = "Moved abroad"
                Press(F.tbrProcess)
                Dim Year = Now.Year.ToString()
                Assert.Equal({"STU1 Past Graduated Successfully " & Year, "STU2 Past Moved abroad " & Year},
                             Column("select StudentNo||' '||StudentStatus||' '||GraduatingComment||' '||GraduatingSession from Students order by StudentNo"))
            End Sub)
    End Sub

    ' Invoices for the ticked students of a class from the school's invoice list: a heading and the items under the next
    ' invoice number, the student's debit, the ledger posting (receivables debited, each item's sales account credited) and
    ' the activity; a second run bills the next student under his own name. Printing shows the ticked students' invoices.
    <Fact>
    Public Sub InvoicesBillTheTickedStudentsAndPost()
        Run(Sub()
                School()
                Student("STU1", "Bello", "JSS1") : Student("STU2", "Ade", "JSS1")
                Menu(Forms.frmSchoolMenu.mnInvoice)
                Dim F = Forms.frmStudentInvoice
                Pick(F.cmbClass, "JSS1")
                F.cmbTerm.SelectedItem = "1ST"
                For Each No In {"STU1", "STU2"}
                    For Each Item As ListViewItem In F.lvwStudent.Items
                        Item.Checked = (Item.Text = No)
                    Next
                    WhenShown(Of frmStudentInvoiceItems)(Sub(d)
                                                             Raise(d.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(d.LinkLabel1.Links(0)))
                                                             d.CmbReceivables.SelectedValue = "1201"
                                                             For i = 0 To d.dgvInvoice.Rows.Count - 2
                                                                 d.dgvInvoice.Rows(i).Cells("clmSalesAcct").Value = If(i = 0, "4001", "4002")
                                                             Next
                                                             Press(d.tbrSave)
                                                         End Sub)
                    Press(F.tbrNew)
                Next
                Assert.Equal({"Invoice generated Successfully for 1 Student(s) in Class -> JSS 1, Term -> 1ST", "Invoice generated Successfully for 1 Student(s) in Class -> JSS 1, Term -> 1ST"}, Messages)
                Assert.Equal({"INV00000001 STU1 JSS1 1ST 34150.0", "INV00000002 STU2 JSS1 1ST 34150.0"},
                             Column("select InvoiceNo||' '||StudentNo||' '||SudentClass||' '||Term||' '||TransAmount from StudentInvoice where SN=0 order by InvoiceNo"))
                Assert.Equal({7L, 34150.0}, Rows("logs/DBAdmin.mdb", "select count(*), sum(Qty*UnitCost) from StudentInvoice where SN<>0 and InvoiceNo='INV00000002'").Rows(0).ItemArray)
                Assert.Equal({"2"}, Column("select LastInvNo from InvoiceParameters"))
                Assert.Equal({"STU1 D 34150.0 Student Invoice for Bello Ada ", "STU2 D 34150.0 Student Invoice for Ade Ada "},
                             Column("select StudentNo||' '||DebitCredit||' '||TransAmount||' '||ItemDesc from StudentTransactions order by StudentNo"))
                Assert.Equal({"1201 D 34150.0", "4001 C 14000.0", "4002 C 20150.0"},
                             Column("select AccountNumber||' '||DebitCredit||' '||sum(TransAmount) from GLTransactions where VoucherNo='INV00000002' group by AccountNumber, DebitCredit order by AccountNumber"))
                Assert.Equal({"STU2 INV00000002"}, Column("select StudentNo||' '||ReferenceNo from StudentActivities where ActivityType='Sudent Invoice' and StudentNo='STU2'"))
                Messages.Clear()
                Press(F.tbrPrint)
                Assert.Empty(Messages)
                Assert.True(Forms.frmStudentInvoiceRpt.Visible)
                Assert.Equal({"INV00000002 Ade Ada  34150"}, F.ds.Tables("RptInvoiceHeading").Rows.Cast(Of DataRow).Select(Function(r) r("InvoiceNo") & " " & r("st_name") & " " & r("Total")))
                Assert.Equal(7, F.ds.Tables("RptInvoiceItems").Rows.Count)
            End Sub)
    End Sub

    ' A database error while a student is billed (here a refused activity row) rolls back and closes what the save
    ' opened, so saving again afterwards is kept.
    <Fact>
    Public Sub InvoiceSavedAgainAfterADatabaseErrorIsKept()
        Run(Sub()
                School()
                Student("STU1", "Bello", "JSS1")
                Exec("create trigger Refuse before insert on StudentActivities begin select raise(abort, 'disk full'); end")
                Menu(Forms.frmSchoolMenu.mnInvoice)
                Dim F = Forms.frmStudentInvoice
                Pick(F.cmbClass, "JSS1")
                F.cmbTerm.SelectedItem = "1ST"
                F.lvwStudent.Items(0).Checked = True
                WhenShown(Of frmStudentInvoiceItems)(Sub(d)
                                                         Raise(d.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(d.LinkLabel1.Links(0)))
                                                         d.CmbReceivables.SelectedValue = "1201"
                                                         For i = 0 To d.dgvInvoice.Rows.Count - 2
                                                             d.dgvInvoice.Rows(i).Cells("clmSalesAcct").Value = "4001"
                                                         Next
                                                         Press(d.tbrSave)
                                                         Exec("drop trigger Refuse")
                                                         Press(d.tbrSave)
                                                     End Sub)
                Press(F.tbrNew)
                Assert.Equal("Invoice generated Successfully for 1 Student(s) in Class -> JSS 1, Term -> 1ST", Messages.Last())
                Assert.Equal({"INV00000001 STU1 34150.0"}, Column("select InvoiceNo||' '||StudentNo||' '||TransAmount from StudentInvoice where SN=0"))
            End Sub)
    End Sub

End Class

' Church members, remittance and the media library, reached from frmParent's PicChurch through frmChurchMenu.
<Collection("Program")>
Public Class ChurchTests

    Private Shared Sub Church(ByVal ParamArray Entries As String())
        LoggedIn()
        For Each e In Entries
            Dim p = e.Split("|"c)
            SchoolTests.Exec("insert into Entries values('01',?,?,?,'','','')", p(0), p(1), p(2))
        Next
        Click(Forms.frmParent.PicChurch)
    End Sub

    ' A member is saved with a group and a department and the member counter moves on; called up again, the member
    ' shows the groups and a statement with a running balance, and cannot be deleted while he has transactions.
    <Fact>
    Public Sub MembersAreSavedWithGroupsAndShowTheirStatement()
        Run(Sub()
                Church("Church Groups|CHOIR|Choir", "Church Departments|USH|Ushering")
                SchoolTests.Menu(Forms.frmChurchMenu.mnMembers)
                Dim F = Forms.frmmembers
                Assert.Equal("MEM1", F.txtMemberNo.Text)
                F.txtTitle.Text = "Bro" : F.txtsurname.Text = "Musa" : F.txtfirst.Text = "Yakubu" : F.cmbsex.SelectedItem = "Male"
                F.cmbGroup.SelectedValue = "CHOIR" : Click(F.btnGroup)
                F.cmbDept.SelectedValue = "USH" : Click(F.btnDept)
                Press(F.tbrSave)
                Assert.Equal({"Member No-> MEM1 Added Successfully"}, Messages)
                Assert.Equal({"Bro Musa Yakubu Male"}, SchoolTests.Column("select Title||' '||Surname||' '||FirstName||' '||Sex from Members where MemberNo='MEM1'"))
                Assert.Equal({"Dept USH", "Groups CHOIR"}, SchoolTests.Column("select MultipleType||' '||MultipleCode from MembersMultipleEntry where MemberNo='MEM1' order by MultipleType"))
                Assert.Equal({"1"}, SchoolTests.Column("select ParamValue from SystemParameters where FieldName='LastMemberNo'"))
                Dim Day = New Date(Now.Year, 1, 10)
                SchoolTests.Exec("insert into MemberTransactions values('01',?,'MEM1','VW1','Vow',?,'D',1000,'Vow')", Now.Year.ToString(), Day.ToString("yyyy-MM-dd HH:mm:ss"))
                SchoolTests.Exec("insert into MemberTransactions values('01',?,'MEM1','RC1','Fulfil Vow',?,'C',400,'Paid')", Now.Year.ToString(), Day.AddDays(1).ToString("yyyy-MM-dd HH:mm:ss"))
                Messages.Clear()
                F.txtMemberNo.Text = "MEM1"
                Raise(F.txtMemberNo, "OnLostFocus", EventArgs.Empty)
                Assert.Equal({"CHOIR"}, F.lvwGroup.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                F.TabControl1.SelectedTab = F.btnFinDisplay.Parent
                Click(F.btnFinDisplay)
                Assert.Equal({"Opening Balance 0.00", "Vow 1,000.00", "Fulfil Vow 600.00"}, F.dgvFinStatement.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(
                             Function(r) r.Cells("clmTransSource").Value & " " & r.Cells("clmBalance").Value))
                Press(F.tbrDelete)
                Assert.Equal("You can not DELETE a Member with transactions in the system. To Achieve this, you will need to first delete all the transactions relating to this member in the system", Messages.Last())
                Assert.Single(SchoolTests.Column("select MemberNo from Members"))
            End Sub)
    End Sub

    ' One remittance rate per offering type and branch type: above 100 is refused, a new rate replaces the old one
    ' and is shown again when the pair is picked.
    <Fact>
    Public Sub RemittanceSetupKeepsOneRatePerOfferingAndBranchType()
        Run(Sub()
                Church("Offering Type|TITHE|Tithe", "Church Branch Type|ZONE|Zonal Headquarters")
                SchoolTests.Menu(Forms.frmChurchMenu.mnRemittanceSetup)
                Dim F = Forms.frmRemittanceSetup
                For Each Percent In {"120", "10", "12.5"}
                    SchoolTests.Pick(F.cmbOfferingType, "TITHE") : SchoolTests.Pick(F.cmbBranchType, "ZONE")
                    F.txtPercentage.Text = Percent
                    Click(F.btnUpdate)
                Next
                Assert.Equal({"Percentage cannot be greater than 100", "Are you sure you want to update Remittance Setup?", "Remittance Setup Updated Successfully",
                              "Are you sure you want to update Remittance Setup?", "Remittance Setup Updated Successfully"}, Messages)
                Assert.Equal({"TITHE ZONE 12.5"}, SchoolTests.Column("select OfferingType||' '||BranchType||' '||RemitPercentage from RemittanceSetup"))
                SchoolTests.Pick(F.cmbOfferingType, "TITHE") : SchoolTests.Pick(F.cmbBranchType, "ZONE")
                Assert.Equal("12.5", F.txtPercentage.Text)
            End Sub)
    End Sub

    ' A day's remittance is kept as a heading with the declared total and one line per offering type; the total must
    ' equal the lines, and saving the day again replaces its lines.
    <Fact>
    Public Sub RemittanceRecordsTheDaysOfferings()
        Run(Sub()
                Church("Offering Type|TITHE|Tithe", "Offering Type|OFFR|Offering")
                SchoolTests.Menu(Forms.frmChurchMenu.mnRemittance)
                Dim F = Forms.frmRemittance
                F.dgvRemittance.Rows.Add(1, "TITHE", "1000")
                F.dgvRemittance.Rows.Add(2, "OFFR", "500")
                F.dgvRemittance.CurrentCell = F.dgvRemittance.Rows(1).Cells(2)
                Raise(F.dgvRemittance, "OnRowValidating", New DataGridViewCellCancelEventArgs(2, 1))
                Assert.Equal("1,500.00", F.txtTotalItemAmount.Text)
                For Each Total In {"1400", "1500", "1500"}
                    F.txtTotalAmount.Text = Total
                    Press(F.tbrSave)
                Next
                Assert.Equal({"Total Amount must be equal to Total Amount on all Items", "Remittance Saved Successfully", "Remittance Saved Successfully"}, Messages)
                Assert.Equal({"0  1500.0", "1 TITHE 1000.0", "2 OFFR 500.0"}, SchoolTests.Column("select SerialNo||' '||OfferingType||' '||ItemAmount from Remittance where TransDate=? order by SerialNo", Now.ToString("yyyy-MM-dd 00:00:00")))
            End Sub)
    End Sub

    ' The media library pages the pictures of a chosen folder, 40 a page.
    <Fact>
    Public Sub MediaLibraryPagesThePicturesOfAFolder()
        Run(Sub()
                Church()
                Dim Dir = IO.Path.Combine(Folder, "album")
                IO.Directory.CreateDirectory(Dir)
                For i = 1 To 45
                    Using b As New Drawing.Bitmap(8, 8)
                        b.Save(IO.Path.Combine(Dir, "p" & i & ".png"), Drawing.Imaging.ImageFormat.Png)
                    End Using
                Next
                IO.File.WriteAllText(IO.Path.Combine(Dir, "notes.txt"), "not a picture")
                Dialogs("DialogForm") = Sub(f)
                                            Dim Owner = f.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).First(Function(x) GetType(CommonDialog).IsAssignableFrom(x.FieldType))
                                            DirectCast(Owner.GetValue(f), FolderBrowserDialog).SelectedPath = Dir
                                            f.DialogResult = DialogResult.OK
                                        End Sub
                SchoolTests.Menu(Forms.frmChurchMenu.mnMedia)
                Click(Forms.frmMediaMenu.btnPicture)
                Dim T = Forms.frmMediaThumbMail
                Assert.Equal({"Display Albums", "Add Album"}, {T.Text.Split(" "c).Take(2).Aggregate(Function(a, b) a & " " & b), T.lblAdd.Text})
                Raise(T.lblAdd, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(T.lblAdd.Links(0)))
                Dim M = Forms.frmMediaManage
                Assert.StartsWith("Album Management", M.Text)
                Assert.Equal("Add", M.btnAdd.Text)
                Raise(M.lblSelect, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(M.lblSelect.Links(0)))
                Assert.Equal(45, M.ArrFileName.Count)
                Assert.Equal({40, 40}, {M.UserControl1.Controls.OfType(Of PictureBox)().Count(Function(x) x.Image IsNot Nothing), M.UserControl1.Controls.OfType(Of TextBox)().Count()})
                Assert.Equal({"Page    1    of    2", "False", "True"}, {M.lblNavInfo.Text, M.lblPrev.Enabled.ToString(), M.lblNext.Enabled.ToString()})
                Raise(M.lblNext, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(M.lblNext.Links(0)))
                Assert.Equal(5, M.UserControl1.Controls.OfType(Of PictureBox)().Count())
                Assert.Equal({"Page    2    of    2", "True", "False"}, {M.lblNavInfo.Text, M.lblPrev.Enabled.ToString(), M.lblNext.Enabled.ToString()})
            End Sub)
    End Sub

End Class

' Weight bills, reached from frmParent's PicWeightBridge through frmWeightBridgeMenu.
<Collection("Program")>
Public Class WeightBridgeTests

    ''' <summary>
    ''' Logged in with the weight bridge set up: sales, receivables and cost of sales accounts, a material group and its
    ''' material priced 5,000 a tonne for GOLD customers, customer C001 (GOLD, 5% discount, 200,000 paid in) and C002
    ''' (GOLD, nothing paid in), truck TRK1 weighing 12,000 kg; the location and the material group chosen in
    ''' frmWeightBridgeSettings.
    ''' </summary>
    Private Shared Sub WeightBridge()
        LoggedIn()
        For Each p In {"WBSalesGLAccount|4001", "WBReceivablesAccount|1201", "WBCostOfSalesAccount|5001"}
            SchoolTests.Exec("update SystemParameters set ParamValue=? where ModuleName='WeightBridge' and FieldName=?", p.Split("|"c)(1), p.Split("|"c)(0))
        Next
        SchoolTests.Exec("insert into Entries values('01','Item Group','GRAN','Granite','1301','','')")
        SchoolTests.Exec("insert into Entries values('01','Vehicle','TRK1','Truck 1','12000','','')")
        SchoolTests.Exec("insert into StockItems(CompanyCode,ItemCode,StockDesc,ItemType,ItemGroup,ItemSubGroup,UnitOfMeasure,AltUnitOfMeasure,BulkRetFactor,RemoveFromReport) values('01','GR01','Granite 3/4','Stock','GRAN','','TON','',1,'No')")
        SchoolTests.Exec("insert into WeightBillPrice values('01','GR01','GOLD',5000,3000)")
        For Each c In {"C001|Dangote|5", "C002|Bua|"}
            Dim p = c.Split("|"c)
            SchoolTests.Exec("insert into Customers(CompanyCode,CustomerNo,Surname,FirstName,OtherName,CustomerRating,CurrencyCode,PrefSizes,HomeAddress,OfficeAddress) values('01',?,?,'Ltd','','GOLD','NGN',?,'','')", p(0), p(1), p(2))
        Next
        SchoolTests.Exec("insert into CustomerTransactions values('01',?,'C001','DEP1','CustDeposit',?,'C',200000,'Deposit','')", Now.Year.ToString(), New Date(Now.Year, 1, 2).ToString("yyyy-MM-dd HH:mm:ss"))
        Click(Forms.frmParent.PicWeightBridge)
        SchoolTests.Menu(Forms.frmWeightBridgeMenu.mnWBSettings)
        Forms.frmWeightBridgeSettings.cmbLocation.SelectedValue = "main"
        Forms.frmWeightBridgeSettings.cmbMaterialGroup.SelectedValue = "GRAN"
        Click(Forms.frmWeightBridgeSettings.btnSave)
        Messages.Clear()
        SchoolTests.Menu(Forms.frmWeightBridgeMenu.mnWeightBill)
    End Sub

    ''' <summary>Stage one: the loading permit for Customer, Vehicle and the material, moving from box to box as the user does.</summary>
    Private Shared Sub Permit(ByVal Customer As String, ByVal Vehicle As String)
        Dim F = Forms.frmGenerateWeightBill
        F.cmbCustomer.Focus()
        SchoolTests.Pick(F.cmbCustomer, Customer)
        F.txtVehicle.Focus()
        F.txtVehicle.Text = Vehicle
        F.cmbMaterial.Focus()
        SchoolTests.Pick(F.cmbMaterial, "GR01")
        Press(F.tbrSave)
    End Sub

    ''' <summary>Stage two: the permit called up and the loaded vehicle weighed.</summary>
    Private Shared Sub Weigh(ByVal PermitNo As String, ByVal LoadWeight As String)
        Dim F = Forms.frmGenerateWeightBill
        F.txtLoadingPermitNumber.Focus()
        F.txtLoadingPermitNumber.Text = PermitNo
        F.cmbCustomer.Focus()
        F.txtLoadWeight.Focus()
        F.txtLoadWeight.Text = LoadWeight
        F.dtpWBDate.Focus()
    End Sub

    ' A loading permit takes the vehicle's empty weight and the customer's price of the material; weighed, the bill's
    ' net weight is loaded minus empty, its amount the net tonnes times the price, and the customer's discount (his rate
    ' of the amount) is recorded; the sale and the delivery are posted and the bill is shown for printing.
    <Fact>
    Public Sub WeightBillChargesTheNetWeightAtTheCustomersPrice()
        Run(Sub()
                WeightBridge()
                Dim F = Forms.frmGenerateWeightBill
                Assert.Equal("LPM1", F.txtLoadingPermitNumber.Text)
                Permit("C001", "TRK1")
                Assert.Equal({"Loading Permit with Loading Permit Number-> LPM1 Generated Successfully"}, Messages)
                Assert.Equal({"C001 TRK1 GR01 12000 0"}, SchoolTests.Column("select CustomerCode||' '||VehicleCode||' '||MaterialCode||' '||InitialWeight||' '||LoadWeight from WeightBill"))
                Assert.Equal("LOADING PERMIT", Forms.frmWeightBillPrintForm.lblTitle.Text)
                Messages.Clear()
                Weigh("LPM1", "42500")
                Assert.Equal({"30500", "5,000.00", "152,500.00"}, {F.txtNetWeight.Text, F.txtUnitPrice.Text, F.txtNetWeightBill.Text})
                Press(F.tbrSave)
                Assert.Equal({"Weight Bill with Loading Permit Number-> LPM1 Generated Successfully"}, Messages)
                Assert.Equal({"12000 42500 30500 5000.0 152500.0"}, SchoolTests.Column("select InitialWeight||' '||LoadWeight||' '||NetWeight||' '||UnitPrice||' '||NetWeightBill from WeightBill where LoadingPermitNumber='LPM1'"))
                Dim Discount = Rows("logs/DBAdmin.mdb", "select * from CustomerDiscount").Rows.Cast(Of DataRow).Single().ItemArray
                Assert.Equal({"LPM1", "C001", Now.ToString("MMM"), 7625.0, "Not Paid", 152500.0, 5.0}, Discount.Skip(2).Take(7))
                Assert.Equal({"D 152500.0"}, SchoolTests.Column("select DebitCredit||' '||TransAmount from CustomerTransactions where VoucherNumber='LPM1'"))
                Assert.Equal("WEIGHT BILL", Forms.frmWeightBillPrintForm.lblTitle.Text)
                Assert.Contains("Net Weight        : 30,500 Kg", Forms.frmWeightBillPrintForm.lblDetails.Text)
            End Sub)
    End Sub

    ' Rules: an unknown vehicle is registered with its weight on the spot; a customer without enough paid in is
    ' refused unless the user authorises the debit.
    <Fact>
    Public Sub WeightBillNeedsCreditOrAuthorisation()
        Run(Sub()
                WeightBridge()
                Dialogs("frmVehicle") = Sub(v)
                                            DirectCast(v, frmVehicle).txtWeight.Text = "10000"
                                            Click(DirectCast(v, frmVehicle).btnSave)
                                        End Sub
                Permit("C002", "TRK2")
                Assert.Equal({"TRK2 10000"}, SchoolTests.Column("select EntryCode||' '||ExtraInfo1 from Entries where EntryType='Vehicle' and EntryCode='TRK2'"))
                Assert.Equal({"C002 TRK2 10000"}, SchoolTests.Column("select CustomerCode||' '||VehicleCode||' '||InitialWeight from WeightBill"))
                Messages.Clear()
                Weigh("LPM1", "20000")
                Replies.Enqueue(MsgBoxResult.No)
                Press(Forms.frmGenerateWeightBill.tbrSave)
                Assert.Equal({"This Customer has a zero balance in the account. Insufficient Fund. Transaction cannot be completed. Do you wish to authorise this transaction and allow the customer to enter a debit balance with you ?"}, Messages)
                Assert.Equal({0L}, SchoolTests.Column("select LoadWeight from WeightBill"))
                Messages.Clear()
                Press(Forms.frmGenerateWeightBill.tbrSave)
                Assert.Equal("Weight Bill with Loading Permit Number-> LPM1 Generated Successfully", Messages.Last())
                Assert.Equal({"10000 50000.0"}, SchoolTests.Column("select NetWeight||' '||NetWeightBill from WeightBill"))
                Assert.Empty(SchoolTests.Column("select * from CustomerDiscount"))
            End Sub)
    End Sub

    ' A saved loading permit leaves the GL posting connection closed, as the others.
    <Fact>
    Public Sub WeightBillSaveClosesTheGLPostingConnection()
        Run(Sub()
                WeightBridge()
                Permit("C001", "TRK1")
                Assert.Equal(ConnectionState.Closed, Forms.frmParent.GLPostConn.State)
            End Sub)
    End Sub

    ' A deleted weight bill of a customer with a discount leaves no discount behind.
    <Fact>
    Public Sub DeletedWeightBillLeavesNoDiscount()
        Run(Sub()
                WeightBridge()
                Permit("C001", "TRK1")
                Weigh("LPM1", "42500")
                Press(Forms.frmGenerateWeightBill.tbrSave)
                Weigh("LPM1", "42500")
                Press(Forms.frmGenerateWeightBill.tbrDelete)
                Assert.Empty(SchoolTests.Column("select * from WeightBill"))
                Assert.Empty(SchoolTests.Column("select * from CustomerDiscount"))
            End Sub)
    End Sub

    ' Non-numeric text left in the unit price is refused, as in the weights.
    <Fact>
    Public Sub WeightBillRefusesANonNumericUnitPrice()
        Run(Sub()
                WeightBridge()
                Permit("C001", "TRK1")
                Weigh("LPM1", "42500")
                Messages.Clear()
                Forms.frmGenerateWeightBill.txtUnitPrice.Text = "abc"
                Raise(Forms.frmGenerateWeightBill.txtUnitPrice, "OnLostFocus", EventArgs.Empty)
                Assert.Equal({"Unit Price must be numeric"}, Messages)
            End Sub)
    End Sub

End Class
