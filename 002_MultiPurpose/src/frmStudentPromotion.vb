''' <summary>
''' Moves the checked students of one class into another class and records each move as a promotion
''' or demotion. On load, two class pickers are filled from the Entries table. Committing a current
''' class lists the present students in that class. The toolbar's process button runs
''' PromoteDemoteStudents with the type chosen in cmbPromotionType. That routine updates each
''' checked student inside a main-database transaction while the audit record goes through a
''' separate audit transaction. It commits both, then reloads the list. Connections, transactions
''' and the reader all live on frmParent and are shared with the helper routines called here.
''' </summary>
Public Class frmStudentPromotion
    ''' <summary>
    ''' Loop variable for the For Each over checked items in PromoteDemoteStudents.
    ''' </summary>
    Dim item As ListViewItem
    ''' <summary>
    ''' Holds the row just added to lvwstudent while its name column is attached.
    ''' </summary>
    Dim li As ListViewItem
    Dim i As Integer

    Private Sub frmStudentPromotion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call formProperties(Me)
            DoubleBuffered = True

            ' Without a current academic session no activity rows can be recorded, so the form
            ' closes before any data loads.
            If frmParent.AcademicSession = "" Then
                MsgBox("Academic Session is not present in the system, please goto parameters and do appropriate settings", MsgBoxStyle.Information, Text)
                Me.Close()
                Exit Sub
            End If
            tbrButtons.ImageList = frmParent.ImageList1
            ' Two identical class queries are sent so the dataset returns two separate tables. If
            ' both combo boxes were bound to one table they would share a position, and choosing a
            ' current class would also move the next class.
            Dim SQL = " 01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
                      "and EntryType='Student Class' order by Description; " & _
                      "01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
                      "and EntryType='Student Class' order by Description"

            Dim ds As DataSet = Nothing
            ' Table order follows query order: Tables(0) feeds the current class and Tables(1)
            ' feeds the next class.
            LoadDataset(SQL, ds, "", "M")
            cmbClass.DataSource = ds.Tables(0)
            cmbClass.DisplayMember = "Description"
            cmbClass.ValueMember = "EntryCode"

            cmbNextClass.DataSource = ds.Tables(1)
            cmbNextClass.DisplayMember = "Description"
            cmbNextClass.ValueMember = "EntryCode"

            ' Clearing the selected values leaves both pickers blank, which the checks in
            ' PromoteDemoteStudents treat as nothing chosen.
            cmbClass.SelectedValue = ""
            cmbNextClass.SelectedValue = ""

            PromotionDate.Format = DateTimePickerFormat.Custom
            PromotionDate.CustomFormat = frmParent.Dateformat
            ' The system date label text is converted to a Date on assignment; text that cannot be
            ' parsed raises an error that the handler below reports.
            PromotionDate.Value = frmParent.lblSysDate.Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    Private Sub cmbClass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbClass.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user choice, so the list is not reloaded while the
    ''' data binding in Load sets the index.
    ''' </summary>
    Private Sub cmbClass_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbClass.SelectionChangeCommitted
        lvwstudent.Items.Clear()

        ' DBIndex is assigned before Cx and the open. DBSelect then fills frmParent.display, which
        ' the loop reads to the end.
        frmParent.DBIndex = 6
        Cx()
        frmParent.Conn.Open()
        DBSelect("select * from Students where CompanyCode='" & frmParent.CoyCode & "' " & _
                 "and StudentClass='" & cmbClass.SelectedValue & "' and StudentStatus='Present'")

        Do While frmParent.display.Read = True
            li = lvwstudent.Items.Add(frmParent.display.Item("StudentNo"))
            ' The second column joins surname, first name and other name with single spaces. The
            ' first column keeps the student number used as the update key.
            li.SubItems.Add(frmParent.display.Item("Surname") & " " & frmParent.display.Item("FirstName") & " " & frmParent.display.Item("OtherName"))
        Loop

        frmParent.Conn.Close()
    End Sub

    ''' <summary>
    ''' Copies the master checkbox state to every row; with an empty list both loops do nothing.
    ''' </summary>
    Private Sub chkselect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkselect.CheckedChanged
        Dim I As Integer

        If chkselect.Checked = False Then
            For I = 0 To lvwstudent.Items.Count - 1
                lvwstudent.Items.Item(I).Checked = False
            Next
        End If

        If chkselect.Checked = True Then
            For I = 0 To lvwstudent.Items.Count - 1
                lvwstudent.Items.Item(I).Checked = True
            Next
        End If
    End Sub

    ''' <summary>
    ''' ActionType is the promotion type text. Only "Promote" selects the promotion heading and
    ''' remark; any other value yields the demotion wording.
    ''' </summary>
    Private Sub PromoteDemoteStudents(ByVal ActionType)
        ' Under VB comparison rules Nothing equals an empty string, so a picker with no selection
        ' also fails these checks.
        If cmbClass.SelectedValue = "" Then
            MsgBox("Please select class", MsgBoxStyle.Information, Text)
            Exit Sub
        End If

        If cmbNextClass.SelectedValue = "" Then
            MsgBox("Please select Next Students Class", MsgBoxStyle.Information, Text)
            Exit Sub
        End If

        If cmbClass.SelectedValue = cmbNextClass.SelectedValue Then
            MsgBox("Current Student Class and Next Student Class cannot be the same", MsgBoxStyle.Information, Text)
            Exit Sub
        End If

        If cmbPromotionType.SelectedItem = "" Then
            MsgBox("Please select Promotion Type", MsgBoxStyle.Information, Text)
            Exit Sub
        End If

        Try
            ' The audit connection and transaction are opened first, then the main ones, so both
            ' can be committed or rolled back together further down.
            frmParent.DBIndex = 1
            AudCx()
            frmParent.AudConn.Open()

            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBAudTransactions()

            frmParent.DBIndex = 6
            Cx()
            frmParent.Conn.Open()

            frmParent.Tx = frmParent.Conn.BeginTransaction
            DBTransactions()

            Dim itmCounter As Integer = 0

            ' Each checked student gets its class changed and an activity row added inside the
            ' open transactions, using the promotion date text, the session and the next class.
            For Each item In lvwstudent.CheckedItems
                If item.Checked = True Then
                    Dim Remark, Heading As Object
                    Remark = "Demoted to the Previous class"
                    Heading = "Sudent Demotion"
                    If ActionType = "Promote" Then
                        Remark = "Promoted to the next class"
                        Heading = "Sudent Promotion"
                    End If

                    DBTransQuery("update Students set StudentClass='" & cmbNextClass.SelectedValue & "' " & _
                                 "where CompanyCode='" & frmParent.CoyCode & "' and StudentNo='" & String.Format(item.SubItems(0).Text) & "'")

                    StudentActivities("ADD", String.Format(item.SubItems(0).Text), PromotionDate.Text, frmParent.AcademicSession, cmbNextClass.SelectedValue, "3RD", Heading, Remark, 1)
                End If
                itmCounter += 1
            Next

            ' With nothing checked, both transactions are undone and no audit entry is written.
            If itmCounter = 0 Then
                frmParent.AudTx.Rollback()
                frmParent.Tx.Rollback()
                MsgBox("You must select at least one student before you can Perform Studnet Promotion task", MsgBoxStyle.Information, Text)
                Exit Sub
            End If

            Dim ObjectDesc As String = ""
            Dim AuditDesc As String = ""

            If ActionType = "Promote" Then
                ObjectDesc = "Promoted Student(s)"
            End If

            If ActionType = "Demote" Then
                ObjectDesc = "Demoted Student(s)"
            End If

            ' The audit detail packs both class codes and the date, e.g. classes C1 and C2 give
            ' CurrentClass=C1/NextClass=C2/PromotionDate= followed by the picker text.
            AuditDesc = "CurrentClass=" & cmbClass.SelectedValue & "/NextClass=" & cmbNextClass.SelectedValue & "/PromotionDate=" & PromotionDate.Text

            Call AutoVoucherNo.AuditTransaction("Student Promotion / Demotion", ObjectDesc, AuditDesc)

            ' The audit transaction commits before the main one. Both connections are released in
            ' Finally even if a commit throws.
            frmParent.AudTx.Commit()
            frmParent.Tx.Commit()
            frmParent.Conn.Close()

            '==========================Re-populate ListView ============================='
            frmParent.DBIndex = 6
            Cx()
            frmParent.Conn.Open()
            DBSelect("select * from Students where CompanyCode='" & frmParent.CoyCode & "' " & _
                     "and StudentClass='" & cmbClass.SelectedValue & "' and StudentStatus='Present'")

            ' Moved students no longer carry the current class, so the refreshed list shows only
            ' those left behind.
            lvwstudent.Items.Clear()
            Do While frmParent.display.Read
                li = lvwstudent.Items.Add(frmParent.display.Item("StudentNo"))
                li.SubItems.Add(frmParent.display.Item("Surname") & " " & frmParent.display.Item("FirstName") & " " & frmParent.display.Item("OtherName"))
            Loop

            frmParent.Conn.Close()
            '=========================End=================================================
        Catch ex As Exception
            MsgBox(ex.Message)
            ' Rollback failures, such as on a transaction already completed, are caught separately
            ' so the Finally block still closes the connections.
            Try
                frmParent.AudTx.Rollback()
                frmParent.Tx.Rollback()
            Catch ex1 As Exception
                MsgBox(ex1.Message, MsgBoxStyle.Information, Text)
            End Try
        Finally
            If frmParent.AudConn IsNot Nothing Then frmParent.AudConn.Close()
            If frmParent.Conn IsNot Nothing Then frmParent.Conn.Close()
        End Try
    End Sub

    Private Sub cmbNextClass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNextClass.SelectedIndexChanged

    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        With e.Button
            If .Equals(tbrProcess) Then
                ' The selected promotion type is passed unchanged and becomes ActionType.
                Call PromoteDemoteStudents(cmbPromotionType.SelectedItem)
            End If

            If .Equals(tbrClose) Then
                Close()
            End If
        End With
    End Sub
End Class
