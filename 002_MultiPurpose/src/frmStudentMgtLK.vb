''' <summary>
''' Student lookup form. On load it fills the class combo box and lists every student of the current
''' company in the grid. Each radio button enables one filter input, and typing or choosing in that
''' input builds a query that SearchStudents runs to refill the grid from frmParent.display;
''' clearing an input falls back to PublicStrquery. Double-clicking a row sends its student number
''' to frmStudentMgt and closes the form. Print copies the grid's students, in grid order, into a
''' SchoolDataset and reopens frmStudentList.
''' </summary>
Public Class frmStudentMgtLK
    ''' <summary>
    ''' Row counter for the print loop; it has no type, so it is an Object.
    ''' </summary>
    Dim i
    ''' <summary>
    ''' Replaced by a new SchoolDataset on each print, holding one StudentListHead row and the
    ''' StudentList rows.
    ''' </summary>
    Public ds As DataSet
    Dim dr As DataRow
    ''' <summary>
    ''' The unfiltered, surname-ordered query set on load; every filter handler reruns it when its
    ''' input is empty.
    ''' </summary>
    Public PublicStrquery
    Private Sub frmStudentMgtLK_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            DoubleBuffered = True

            'Resetting Controls
            radStudentNo.Checked = False
            radSurname.Checked = False
            radFirstName.Checked = False
            radClass.Checked = False
            RadSex.Checked = False
            RadStatus.Checked = False

            cmbclass.DataSource = Nothing

            ' Class entries come from Entries rows of type 'Student Class' for this company.
            ' EntryCode is the value that cmbclass_SelectionChangeCommitted compares with
            ' Students.StudentClass.
            Dim strClass As Object, DsClass As DataSet
            strClass = " 01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
                     "and EntryType='Student Class' order by Description asc"
            DsClass = New DataSet
            DBCONN.LoadDataset(strClass, DsClass, "", "M")
            cmbclass.DataSource = DsClass.Tables(0)
            cmbclass.DisplayMember = "Description"
            cmbclass.ValueMember = "EntryCode"
            cmbclass.SelectedValue = ""

            frmParent.DBIndex = 6
            DBCONN.Cx()

            PublicStrquery = "select StudentNo,Surname,FirstName,OtherName, StudentStatus from Students where CompanyCode='" & frmParent.CoyCode & "' order by Surname ASC"
            SearchStudents(PublicStrquery)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the shared frmParent.Conn, runs the query through DBCONN.DBSelect, then reads
    ''' frmParent.display row by row. The grid is cleared only after DBSelect returns, so a failing
    ''' query leaves the old rows. Any exception goes to the caller's Catch. Finally closes the
    ''' connection, but Open sits outside the Try, so a failed Open closes nothing.
    ''' </summary>
    Private Sub SearchStudents(ByVal Strquery)
        frmParent.Conn.Open()
        Try
        DBCONN.DBSelect(Strquery)
        dgvStudent.Rows.Clear()
        Do While frmParent.display.Read
            ' Three cells, index 0 to 2: number, full name, status. Surname "Ade", FirstName
            ' "Bola" and OtherName "" give "Ade Bola " with a trailing space.
            Dim kk(2)
            kk(0) = frmParent.display("StudentNo")
            kk(1) = frmParent.display("Surname") & " " & frmParent.display("FirstName") & " " & frmParent.display("OtherName")
            kk(2) = frmParent.display("StudentStatus")
            dgvStudent.Rows.Add(kk)
        Loop
        Finally
            frmParent.Conn.Close()
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Unchecking clears a non-empty text box, which raises txtStudentNo_TextChanged and so reloads
    ''' the full list.
    ''' </summary>
    Private Sub radStudentNo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radStudentNo.CheckedChanged
        If radStudentNo.Checked = True Then
            txtStudentNo.Enabled = True
        Else
            txtStudentNo.Enabled = False
            txtStudentNo.Text = ""
        End If
    End Sub

    Private Sub radSurname_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSurname.CheckedChanged
        If radSurname.Checked = True Then
            txtSurname.Enabled = True
        Else
            txtSurname.Enabled = False
            txtSurname.Text = ""
        End If
    End Sub

    Private Sub radFirstName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radFirstName.CheckedChanged
        If radFirstName.Checked = True Then
            txtFirstName.Enabled = True
        Else
            txtFirstName.Enabled = False
            txtFirstName.Text = ""
        End If
    End Sub

    Private Sub radClass_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radClass.CheckedChanged
        If radClass.Checked = True Then
            cmbclass.Enabled = True
        Else
            cmbclass.Enabled = False
            ' SelectionChangeCommitted fires only on user choices, so clearing the value here does
            ' not rerun the class search.
            cmbclass.SelectedValue = ""
        End If
    End Sub
    Private Sub RadSex_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadSex.CheckedChanged
        If RadSex.Checked = True Then
            cmbSex.Enabled = True
        Else
            cmbSex.Enabled = False
            ' If this changes the selection, cmbSex_SelectedIndexChanged runs. There, Nothing = ""
            ' is True in VB, so the full list is reloaded.
            cmbSex.SelectedItem = Nothing
        End If
    End Sub

    Private Sub RadStatus_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadStatus.CheckedChanged
        If RadStatus.Checked = True Then
            cmbStatus.Enabled = True
        Else
            cmbStatus.Enabled = False
            cmbStatus.SelectedItem = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Prefix search. Quotes are doubled, so "O'B" becomes LIKE 'O''B%'. When the box is emptied,
    ''' the LIKE '%' query runs first and then PublicStrquery. The grid ends up ordered by surname,
    ''' since the filtered query has no ORDER BY.
    ''' </summary>
    Private Sub txtStudentNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStudentNo.TextChanged
        Try

            Dim str
            str = "select StudentNo,Surname,FirstName,OtherName, StudentStatus from Students where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and StudentNo like '" & Replace(txtStudentNo.Text, "'", "''") & "%" & "'"
            SearchStudents(str)
            If txtStudentNo.Text = "" Then
                SearchStudents(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same prefix pattern as the student number search, applied to Surname.
    ''' </summary>
    Private Sub txtSurname_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSurname.TextChanged
        Try

            Dim str
            str = "select StudentNo,Surname,FirstName,OtherName, StudentStatus from Students where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and Surname like '" & Replace(txtSurname.Text, "'", "''") & "%" & "'"
            SearchStudents(str)
            If txtSurname.Text = "" Then
                SearchStudents(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same prefix pattern, applied to FirstName.
    ''' </summary>
    Private Sub txtFirstName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.TextChanged
        Try

            Dim str
            str = "select StudentNo,Surname,FirstName,OtherName, StudentStatus from Students where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and FirstName like '" & Replace(txtFirstName.Text, "'", "''") & "%" & "'"
            SearchStudents(str)
            If txtFirstName.Text = "" Then
                SearchStudents(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Exact match on Sex. An empty or cleared selection shows the full list.
    ''' </summary>
    Private Sub cmbSex_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSex.SelectedIndexChanged
        Try
            If cmbSex.SelectedItem = "" Then
                SearchStudents(PublicStrquery)
                Exit Sub
            End If

            Dim str
            str = "select StudentNo,Surname,FirstName,OtherName, StudentStatus from Students where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and Sex='" & cmbSex.SelectedItem & "'"
            SearchStudents(str)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Exact match on StudentStatus. It is cleared and reset the same way as the Sex filter.
    ''' </summary>
    Private Sub cmbStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStatus.SelectedIndexChanged
        Try
            If cmbStatus.SelectedItem = "" Then
                SearchStudents(PublicStrquery)
                Exit Sub
            End If

            Dim str
            str = "select StudentNo,Surname,FirstName,OtherName, StudentStatus from Students where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and StudentStatus='" & cmbStatus.SelectedItem & "'"
            SearchStudents(str)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgvStudent_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStudent.CellContentClick

    End Sub

    ''' <summary>
    ''' Column 0 holds the student number. It is written into the text box of the frmStudentMgt
    ''' default instance before this form closes.
    ''' </summary>
    Private Sub dgvStudent_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvStudent.MouseDoubleClick
        If dgvStudent.CurrentRow Is Nothing Then Exit Sub
        frmStudentMgt.txtStudentNo.Text = dgvStudent.CurrentRow.Cells(0).Value
        Me.Close()
    End Sub
    Private Sub cmbclass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbclass.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Handled on SelectionChangeCommitted rather than SelectedIndexChanged, so the data binding on
    ''' load and the clearing in radClass_CheckedChanged do not run a search.
    ''' </summary>
    Private Sub cmbclass_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbclass.SelectionChangeCommitted

        Try
            If cmbclass.SelectedValue = "" Then
                SearchStudents(PublicStrquery)
                Exit Sub
            End If

            Dim str
            str = "select StudentNo,Surname,FirstName,OtherName, StudentStatus from Students where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and StudentClass='" & cmbclass.SelectedValue & "'"
            SearchStudents(str)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub LinkViewStudents_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            ' An empty grid stops the print before any data is loaded.
            If dgvStudent.Rows.Count = 0 Then
                MsgBox("The List must contain at least one item", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            Dim str As Object, DsStudent As DataSet, StudentRow() As DataRow
            DsStudent = Nothing
            str = " 06select * from Students where CompanyCode='" & frmParent.CoyCode & "'"
            ' All of the company's students are loaded once, so each grid row is matched in memory
            ' instead of by one query per row.
            DBCONN.LoadDataset(str, DsStudent, "", "M")

            ds = New SchoolDataset
            ' Single header row carrying the company name.
            dr = ds.Tables("StudentListHead").Rows.Add
            dr("CompanyName") = frmParent.CoyName

            For i = 0 To dgvStudent.Rows.Count - 1
                ' The student number is taken from the clmStudentCode cell. An empty match array
                ' has an upper bound of -1, so grid rows with no matching student are skipped.
                ' Only the first match is copied.
                StudentRow = DsStudent.Tables(0).Select("StudentNo='" & dgvStudent.Rows(i).Cells("clmStudentCode").Value & "'")
                If StudentRow.GetUpperBound(0) >= 0 Then
                    dr = ds.Tables("StudentList").Rows.Add
                    dr("StudentNo") = StudentRow(0)("StudentNo")
                    ' The name is rebuilt from its three parts, the same way SearchStudents builds
                    ' the grid's name cell.
                    dr("StudentName") = StudentRow(0)("Surname") & " " & StudentRow(0)("FirstName") & " " & StudentRow(0)("OtherName")
                    dr("StudentClass") = StudentRow(0)("StudentClass")
                    dr("StudentSubClass") = StudentRow(0)("StudentSubClass")
                    dr("DateOfBirth") = StudentRow(0)("DateOfBirth")
                    dr("Sex") = StudentRow(0)("Sex")
                    dr("RegDate") = StudentRow(0)("RegDate")
                End If
            Next

            ' Closing the default instance first means Show opens a fresh frmStudentList instead
            ' of raising an already open one.
            frmStudentList.Close()
            frmStudentList.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

End Class
