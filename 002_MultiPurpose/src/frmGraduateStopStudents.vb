''' <summary>
''' Lets a user pick students whose status is Present and mark them Past, recording either a
''' graduation or a stated reason along with the current academic session. Students are found by
''' class, by student number prefix or by surname prefix; each search builds a query that
''' SearchStudents runs and loads into lvwstudent. The Process button updates every checked row in a
''' transaction on frmParent.Conn, alongside one on frmParent.AudConn that records an audit entry,
''' and commits or rolls back both. Every path shares frmParent's connections, reader and DBIndex,
''' so DBIndex is always set before the connection setup call that follows it.
''' </summary>
Public Class frmGraduateStopStudents
    Dim i As Integer
    Dim li As ListViewItem
    Dim item As ListViewItem
    Private Sub frmGraduateStopStudents_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            FormProperties(Me)
            DoubleBuffered = True
            ' The toolbar takes its icons from the parent form's image list rather than holding
            ' its own.
            tbrButtons.ImageList = frmParent.ImageList1
            ' Processing writes AcademicSession into GraduatingSession, so the form closes at once
            ' when no session is configured.
            If frmParent.AcademicSession = "" Then
                MsgBox("Academic Session is not present in the system, please goto parameters and do appropriate settings", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                Me.Close()
                Exit Sub
            End If
            Dim Strquery = " 01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
                           "and EntryType='Student Class' order by Description"
            Dim ds As DataSet = Nothing
            LoadDataset(Strquery, ds, "", "M")
            cmbclass.DataSource = ds.Tables(0)
            cmbclass.DisplayMember = "Description"
            cmbclass.ValueMember = "EntryCode"
            ' Setting an empty value leaves no class shown as chosen, so nothing is listed until
            ' the user commits a class selection.
            cmbclass.SelectedValue = ""
            cmbComment.SelectedItem = "Graduated Successfully"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
        End Try
    End Sub
    Private Sub cmbclass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbclass.SelectedIndexChanged
    End Sub
    Private Sub cmbclass_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbclass.SelectionChangeCommitted
        Try
            ' DBIndex must be 6 before Cx runs here and before SearchStudents opens
            ' frmParent.Conn.
            frmParent.DBIndex = 6
            Cx()
            Dim StrQuery = "select StudentNo,Surname,FirstName,OtherName, RegDate from Students where CompanyCode='" & frmParent.CoyCode & "' " & _
                           "and StudentClass='" & Convert.ToString(cmbclass.SelectedValue).Replace("'", "''") & "' and StudentStatus='Present'"
            SearchStudents(StrQuery)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub radStudentNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radStudentNo.CheckedChanged
        If radStudentNo.Checked Then
            txtStudentNo.Enabled = True
        Else
            txtStudentNo.Enabled = False
            ' Clearing a non-empty box raises txtStudentNo_TextChanged, which searches with an
            ' empty prefix; LIKE '%' then lists every Present student of the company.
            txtStudentNo.Text = ""
        End If
    End Sub

    Private Sub radStudentName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSurname.CheckedChanged
        If radSurname.Checked Then
            txtSurname.Enabled = True
        Else
            txtSurname.Enabled = False
            txtSurname.Text = ""
        End If
    End Sub
    Private Sub radclass_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radclass.CheckedChanged
        If radclass.Checked Then
            cmbclass.Enabled = True
        Else
            cmbclass.Enabled = False
        End If
    End Sub
    Private Sub txtStudentNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStudentNo.TextChanged
        Try
            frmParent.DBIndex = 6
            Cx()
            ' Runs on every keystroke as a prefix match, so typing "S1" lists both "S10" and
            ' "S123".
            Dim StrQuery = "select StudentNo,Surname,FirstName,OtherName, RegDate from Students where CompanyCode='" & frmParent.CoyCode & "' " & _
                           "and StudentNo like '" & txtStudentNo.Text.Replace("'", "''") & "%" & "' and StudentStatus='Present'"
            SearchStudents(StrQuery)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub txtStudentName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSurname.TextChanged
        Try
            frmParent.DBIndex = 6
            Cx()
            Dim StrQuery = "select StudentNo,Surname,FirstName,OtherName, RegDate from Students where CompanyCode='" & frmParent.CoyCode & "' " & _
                           "and Surname like '" & txtSurname.Text.Replace("'", "''") & "%" & "' and StudentStatus='Present'"
            SearchStudents(StrQuery)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The caller must have prepared frmParent.Conn first; the list is emptied only after DBSelect
    ''' succeeds, and each row is shown as number, full name and registration date.
    ''' </summary>
    Private Sub SearchStudents(ByVal Strquery)
        'Search For Student
        frmParent.Conn.Open()
        Try
        DBSelect(Strquery)
        lvwstudent.Items.Clear()
        ' frmParent.display is read forward one row at a time, so all rows must be consumed before
        ' the connection closes.
        While frmParent.display.Read
            li = lvwstudent.Items.Add(frmParent.display("StudentNo"))
            li.SubItems.Add(frmParent.display("Surname") & " " & frmParent.display("FirstName") & " " & frmParent.display("OtherName"))
            li.SubItems.Add(Format(frmParent.display("RegDate"), "dd/MMM/yyyy"))
        End While
        Finally
            ' Closing in Finally releases the shared connection even when the query or a row
            ' conversion throws.
            frmParent.Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Applies the box's state to every row currently in the list, so a later search that reloads
    ''' the list starts with nothing checked.
    ''' </summary>
    Private Sub chkselect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkselect.CheckedChanged
        If chkselect.Checked = False Then
            For i As Integer = 0 To lvwstudent.Items.Count - 1
                lvwstudent.Items(i).Checked = False
            Next
        End If
        If chkselect.Checked = True Then
            For i As Integer = 0 To lvwstudent.Items.Count - 1
                lvwstudent.Items(i).Checked = True
            Next
        End If
    End Sub
    Private Sub cmbComment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbComment.SelectedIndexChanged
        ' Only "Others" lets the user type a reason; any other choice except "Graduated
        ' Successfully" still needs text already in txtComment.
        If cmbComment.SelectedItem = "Others" Then
            txtComment.Enabled = True
        Else
            txtComment.Enabled = False
        End If
    End Sub
    Private Sub tbrButtons_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        If e.Button.Equals(tbrProcess) Then
            Try
                Dim fullComment = ""
                ' Only "Graduated Successfully" stores the combo text itself; every other choice
                ' stores txtComment, with quotes doubled for the SQL literal.
                If cmbComment.SelectedItem = "Graduated Successfully" Then
                    fullComment = cmbComment.SelectedItem
                Else
                    If txtComment.Text = "" Then
                        MsgBox("You Must state Reason(s) for stopping student", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                        Exit Sub
                    Else
                        fullComment = txtComment.Text.Replace("'", "''")
                    End If
                End If
                ' The audit transaction is begun before the main one, and each needs its own
                ' DBIndex and setup call first.
                frmParent.DBIndex = 1
                AudCx()
                frmParent.AudConn.Open()
                frmParent.AudTx = frmParent.AudConn.BeginTransaction
                DBAudTransactions()
                frmParent.DBIndex = 6
                Cx()
                frmParent.Conn.Open()
                frmParent.Tx = frmParent.Conn.BeginTransaction
                'Start Transaction
                DBTransactions()
                Dim x As ListView.CheckedListViewItemCollection = lvwstudent.CheckedItems
                ' sum counts the updates issued, for example three checked students give three
                ' UPDATE statements and sum = 3.
                Dim sum = 0
                For Each item In x
                    If item.Checked = True Then
                        DBTransQuery("update students set StudentStatus='Past',GraduatingComment='" & fullComment & "', " & _
                        "GraduatingSession='" & Convert.ToString(frmParent.AcademicSession).Replace("'", "''") & "' where CompanyCode='" & frmParent.CoyCode & "' " & _
                            "and StudentNo ='" & item.SubItems(0).Text.Replace("'", "''") & "'")
                        sum += 1
                    End If
                Next
                ' With nothing checked both transactions are rolled back and both connections
                ' closed, so no audit entry is written for an empty run.
                If sum = 0 Then
                    frmParent.AudTx.Rollback()
                    frmParent.Tx.Rollback()
                    frmParent.AudConn.Close()
                    frmParent.Conn.Close()
                    MsgBox("You must select at least one student before you can Perform task", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                    Exit Sub
                End If
                Dim AudMsg = "Updated Student Graduation or Exit"
                Dim audMsg2 = "Updated Student Graduation or Exit"
                ' The audit entry is written inside AudTx before either commit, so a failure here
                ' rolls back the student updates too.
                AuditTransaction("Student Graduation", AudMsg, audMsg2)
                ' The audit commit comes first; if the main commit then throws, the catch tries to
                ' roll back both.
                frmParent.AudTx.Commit()
                frmParent.Tx.Commit()
                frmParent.AudConn.Close()
                frmParent.Conn.Close()
                If sum = 0 Then
                    MsgBox("You must select at least one student before you can Perform task", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                    Exit Sub
                Else
                    MsgBox("Student's Admission Terminated Successfully", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                    ' After success the list and reason are cleared, so the same rows cannot be
                    ' processed again without a new search.
                    lvwstudent.Items.Clear()
                    txtComment.Text = ""
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                ' Rollback errors are caught separately so that both connections are still closed
                ' afterwards.
                Try
                    frmParent.AudTx.Rollback()
                    frmParent.Tx.Rollback()
                Catch exp As Exception
                    MsgBox(exp.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                End Try
                frmParent.AudConn.Close()
                frmParent.Conn.Close()
            End Try
        End If
        If e.Button.Equals(tbrClose) Then
            Me.Close()
        End If
    End Sub


End Class
