Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Web.HttpUtility

Partial Public Class frmStudentMgt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles photo selection, the activity list, statement drill-down and the toolbar for the
    ''' student screen, all driven by the mode string in VarAction. Empty means the user may not
    ''' save or delete, "ADD" means the student is not yet stored, and "DELETE" means a record has
    ''' been called up. "Past" blocks every save and delete. Photos chosen through fdimage must be
    ''' at most 51200 bytes and are then redrawn to a fixed 242x190 bitmap. The activity list reads
    ''' activities and lookup entries in one batch, then swaps class and session codes for their
    ''' descriptions in memory.
    ''' </summary>
    Public VarAction As Object
    Public prefix As Object

    ''' <summary>
    ''' Sums the student's debit and credit transactions dated strictly before dtpFinStartDate for
    ''' the current company and returns debit minus credit through OpeningBalance; for example,
    ''' debits of 500 and credits of 200 give 300.
    ''' </summary>
    Private Sub GetOpeningBalance(ByVal ds As DataSet, ByRef OpeningBalance As Double)
        Dim TotDebit, TotCredit, StartYear, DayBeforeStart As Object
        '----------------Get opening balance
        StartYear = Format(CDate(frmParent.StartYearDate), "yyyy/MM/dd")
        DayBeforeStart = Format(DateAdd("d", -1, CDate(dtpFinStartDate.Text)), "yyyy/MM/dd")
        frmParent.DBIndex = 6
        TotDebit = 0
        ' Quotes in the student number are doubled so the value stays inside the SQL string
        ' literal; the "<" comparison leaves out transactions on the start date itself.
        Call DBCONN.GetDbScalar("Select SUM(TransAmount) from StudentTransactions where CompanyCode='" & _
                    frmParent.CoyCode & "' " & _
                    "and StudentNo='" & Replace(txtStudentNo.Text, "'", "''") & "' and DebitCredit='D' " & _
                    "and TransDate< " & _
                     ConvertDate(Format(dtpFinStartDate.Value, "yyyy/MM/dd")) & "", TotDebit)
        TotCredit = 0
        Call DBCONN.GetDbScalar("Select SUM(TransAmount) from StudentTransactions where CompanyCode='" & _
                    frmParent.CoyCode & "' " & _
                    "and StudentNo='" & Replace(txtStudentNo.Text, "'", "''") & "' and DebitCredit='C' " & _
                    "and TransDate< " & _
                    ConvertDate(Format(dtpFinStartDate.Value, "yyyy/MM/dd")) & "", TotCredit)
        OpeningBalance = CDbl(TotDebit - TotCredit)

    End Sub


    Private Sub PicStudent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicStudent.Click
        Dim MyFileName As Object = ""
        Dim ret_value As Integer
        Dim pictureSize As Integer
        fdimage.Title = "Select Student's Image"
        fdimage.Filter = "jpegs|*.jpg|gifs|*.gif|Bitmaps|*.bmp"

        ret_value = fdimage.ShowDialog()
        MyFileName = fdimage.FileName
        ' Any dialog result other than Cancel goes on to read the chosen file.
        If ret_value <> DialogResult.Cancel Then

            MyFileName = fdimage.FileName
            pictureSize = GetFileSize(MyFileName)
            ' 51200 is 50 × 1024, which matches the 50kb message: a 51200-byte file is accepted
            ' and a 51201-byte file is rejected before it is loaded.
            If pictureSize > 51200 Then
                MsgBox("Picture Size must not be greater than 50kb", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            PicStudent.Image = Image.FromFile(MyFileName)

            ' Replaces the loaded image with the fixed-size copy, so the picture box ends up
            ' holding a 242x190 bitmap whatever the source size.
            ImageResize(PicStudent)

        End If

    End Sub

    Private Function GetFileSize(ByVal MyFilePath As String) As Long
        Dim fi As New System.IO.FileInfo(MyFilePath)
        Return fi.Length

    End Function
    ''' <summary>
    ''' Stretches the picture box's current image onto a new 242x190 bitmap without keeping the
    ''' aspect ratio, then makes that bitmap the box's image.
    ''' </summary>
    Private Sub ImageResize(ByVal PicPictureBox As PictureBox)
        Dim Scale As Single = Single.Parse("1")

        ' Load image into bitmap
        Dim OrigBmp As New Bitmap(PicPictureBox.Image)
        ' Create a new bitmap to draw the resized image to
        Dim NewBmp As New Bitmap(242, 190) '!-------smallest
        ' G is our new Graphics object.  Do all drawing to
        ' the g object.
        Dim g As Graphics = Graphics.FromImage(NewBmp)
        ' Draw the original bitmap resized
        ' to the new bitmap
        g.DrawImage(OrigBmp, 0, 0, NewBmp.Width + 1, NewBmp.Height + 1)
        g.Dispose()
        OrigBmp.Dispose()
        ' Set the Image property of your picturebox to newBmp
        Dim OldImage As Image = PicPictureBox.Image
        ' The new bitmap is assigned before the old image is disposed, so the picture box never
        ' shows a disposed image.
        PicPictureBox.Image = NewBmp
        If OldImage IsNot Nothing Then OldImage.Dispose()
    End Sub

    Private Sub PicParent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicParent.Click

        Dim MyFileName As Object = ""
        Dim ret_value As Integer
        Dim pictureSize As Integer
        fdimage.Title = "Select Parent's Image"
        fdimage.Filter = "jpegs|*.jpg|gifs|*.gif|Bitmaps|*.bmp"
        ret_value = fdimage.ShowDialog()

        MyFileName = fdimage.FileName
        If ret_value <> DialogResult.Cancel Then

            MyFileName = fdimage.FileName
            pictureSize = GetFileSize(MyFileName)
            ' Same 51200-byte limit and resize as the student photo.
            If pictureSize > 51200 Then
                MsgBox("Picture Size must not be greater than 50kb", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            PicParent.Image = Image.FromFile(MyFileName)
            ImageResize(PicParent)

        End If

    End Sub

    ''' <summary>
    ''' Lists the current student's activities between the two activity dates, optionally narrowed
    ''' by session, class and term, in date order.
    ''' </summary>
    Private Sub btnActivityDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivityDisplay.Click
        Dim ds As DataSet
        Dim drv() As DataRow
        Dim StrSql, ClassDesc, SessionDesc As Object

        If txtStudentNo.Text = "" Then
            MsgBox("Student Number cannot be empty")
            Exit Sub
        End If
        ' In "ADD" mode the student has not been stored yet, so there are no activities to find.
        If VarAction = "ADD" Then
            MsgBox("Student Number not found")
            Exit Sub
        End If

        If dtpActEndDate.Value < dtpActStartDate.Value Then
            MsgBox("End Activity Date must not be lower than Start Activity Date")
            Exit Sub
        End If

        StrSql = " 06select * from StudentActivities where CompanyCode='" & _
                    frmParent.CoyCode & "' " & _
                    "and StudentNo='" & Replace(txtStudentNo.Text, "'", "''") & "' and ActivityDate>= " & _
                    ConvertDate(Format(dtpActStartDate.Value, "yyyy/MM/dd")) & " " & _
                    "and ActivityDate<= " & _
                    ConvertDate(Format(dtpActEndDate.Value, "yyyy/MM/dd")) & ""
        ' "ALL" leaves the filter out of the query; any other value adds an equality condition
        ' with quotes doubled.
        If cmbAcademicSession.SelectedValue <> "ALL" Then
            StrSql = StrSql & " and AcademicSession='" & Replace(CStr(cmbAcademicSession.SelectedValue & ""), "'", "''") & "'"
        End If
        If cmbActClass.SelectedValue <> "ALL" Then
            StrSql = StrSql & " and StudentClass='" & Replace(CStr(cmbActClass.SelectedValue & ""), "'", "''") & "'"
        End If
        If cmbTerm.SelectedItem <> "ALL" Then
            StrSql = StrSql & " and Term='" & Replace(CStr(cmbTerm.SelectedItem & ""), "'", "''") & "'"
        End If
        StrSql = StrSql & " order by ActivityDate"

        ' A second statement in the same batch loads the class and session lookups, which become
        ' ds.Tables(1), while the activities become ds.Tables(0).
        StrSql = StrSql & "; " & "01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
                  "and (EntryType='Student Class' or EntryType='Academic Session')"

        ds = Nothing
        Call DBCONN.LoadDataset(StrSql, ds, "", "M")

        dgvActivities.Rows.Clear()
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("There are no activities for the selected range")
            Exit Sub
        End If
        ProgressBar2.Visible = True
        ' The bar runs from 0 to Count - 1, so with 10 rows the last value set is 9.
        ProgressBar2.Maximum = ds.Tables(0).Rows.Count
        drv = Nothing
        For i = 0 To ds.Tables(0).Rows.Count - 1
            dr = ds.Tables(0).Rows(i)
            '-------determine class
            ClassDesc = dr("StudentClass")
            ' Only the first matching Entries row is used; if none matches, the raw class code set
            ' just above is shown.
            drv = ds.Tables(1).Select("EntryType='Student Class' and EntryCode='" & dr("StudentClass") & "'")
            For j = 0 To drv.GetUpperBound(0)
                ClassDesc = drv(j)("Description")
                Exit For
            Next
            '---------determine session
            SessionDesc = dr("AcademicSession")
            ' Same lookup for the session: with no matching row, the session code itself is shown.
            drv = ds.Tables(1).Select("EntryType='Academic Session' and EntryCode='" & dr("AcademicSession") & "'")
            For j = 0 To drv.GetUpperBound(0)
                SessionDesc = drv(j)("Description")
                Exit For
            Next

            dgvActivities.Rows.Add(Format(dr("ActivityDate"), "dd/MMM/yyyy"), SessionDesc, ClassDesc, dr("Term"), dr("ActivityType"), dr("ActivityDescription"))
            ProgressBar2.Value = i
        Next
        ProgressBar2.Visible = False

    End Sub

    Private Sub dgvFinStatement_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFinStatement.CellContentClick

    End Sub

    ''' <summary>
    ''' A double-click opens the document behind the selected statement line by passing its source
    ''' and voucher number to TransTypeCheck; any exception, such as no current row, is shown as a
    ''' message.
    ''' </summary>
    Private Sub dgvFinStatement_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvFinStatement.MouseDoubleClick
        Try
            TransTypeCheck(dgvFinStatement.CurrentRow.Cells("clmTransSource").Value, dgvFinStatement.CurrentRow.Cells("clmVoucherNo").Value)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        With e.Button
            Dim response As Object
            response = "N"
            ' An empty VarAction means the user lacks permission, so Save and Delete stop here
            ' before the mode checks.
            If .Equals(tbrSave) Or .Equals(tbrDelete) Then
                If VarAction = "" Then
                    MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            End If
            If .Equals(tbrSave) Then
                If VarAction = "Past" Then
                    MsgBox("No operation can be performed on a past student", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                ' A record that has been called up is only saved when ModifyCheck reports a change
                ' through response "Y"; the mode then becomes "MODIFY" before ManageData runs.
                If VarAction = "DELETE" Then
                    Call ModifyCheck(response)
                    If response = "Y" Then 'one or more changes have been made
                        VarAction = "MODIFY"
                    Else
                        MsgBox("There are no changes made to the record, Save operation cancelled", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    End If
                End If
                Call ManageData()
            End If

            If .Equals(tbrDelete) Then
                If VarAction = "Past" Then
                    MsgBox("No operation can be performed on a past student", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                ' Delete needs a record that has been called up, which is shown by the "DELETE"
                ' mode.
                If VarAction <> "DELETE" Then
                    MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                Call ManageData()
            End If

            If .Equals(tbrClose) Then
                Me.Close()
            End If

            ' New clears the form, writes the next student number with its prefix into
            ' txtStudentNo, then calls RetrieveData with that number.
            If .Equals(tbrNew) Then
                Try
                    Call ClearControls()
                    Call AutoVoucherNo.NextNumber("LastStudentNo", "StudentPrefix", txtStudentNo.Text, prefix)
                    Call RetrieveData()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If


        End With

    End Sub
End Class
