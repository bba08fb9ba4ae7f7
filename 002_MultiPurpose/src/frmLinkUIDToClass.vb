''' <summary>
''' Links a user to the student classes whose scores he may view and record (LinkUIDToClass, school
''' database 6, read by frmRecordScores). Opened from frmSchoolMenu behind SchoolSettingsLinkUID.
''' </summary>
Public Class frmLinkUIDToClass

    ''' <summary>
    ''' Users and classes both come from database 1 on one connection. The class list binds
    ''' EntryCode as the value, and the ticking and saving code below reads that value back.
    ''' </summary>
    Private Sub frmLinkUIDToClass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
            Dim Conn As Object = NewConnection(1)
            Conn.Open()
            cmbUser.DataSource = ParamTable(Conn, "select UserId from users where CompanyCode=? order by UserId", frmParent.CoyCode & "")
            clbClasses.DataSource = ParamTable(Conn, "select EntryCode,Description from Entries where CompanyCode=? and EntryType='Student Class' order by Description", frmParent.CoyCode & "")
            Conn.Close()
            cmbUser.DisplayMember = "UserId"
            cmbUser.ValueMember = "UserId"
            clbClasses.DisplayMember = "Description"
            clbClasses.ValueMember = "EntryCode"
            ' No user is chosen at first, so no class is ticked until a user is picked, and Save
            ' refuses until then.
            cmbUser.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>Ticks the classes the chosen user is linked to.</summary>
    Private Sub cmbUser_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUser.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only when the user picks from the list. Setting
        ' SelectedIndex in code does not reload the ticks.
        Try
            Dim Conn As Object = NewConnection(6)
            Conn.Open()
            Dim Links As DataTable = ParamTable(Conn, "select ClassCode from LinkUIDToClass where CompanyCode=? and UserID=?", frmParent.CoyCode & "", cmbUser.SelectedValue & "")
            Conn.Close()
            For i As Integer = 0 To clbClasses.Items.Count - 1
                ' Each item is a DataRowView of the bound table. Its EntryCode is matched against
                ' the links with the quotes doubled for the Select filter, so code O'B becomes
                ' 'O''B'. A class with a link is ticked, and every other class is unticked.
                clbClasses.SetItemChecked(i, Links.Select("ClassCode='" & Replace(clbClasses.Items(i)("EntryCode") & "", "'", "''") & "'").Length > 0)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>Replaces the user's links with the ticked classes, with its audit entry, in one pair of transactions.</summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If cmbUser.SelectedIndex < 0 Then MsgBox("Please Select User", MsgBoxStyle.Information, Me.Text) : Exit Sub
        Dim Conn As Object = Nothing, Tx As Object = Nothing
        Try
            ' DBIndex is set to 1 before AudCx, and frmParent.AudConn is then opened and given a
            ' transaction that AuditTransaction uses further down.
            frmParent.DBIndex = 1
            AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBAudTransactions()
            Conn = NewConnection(6)
            Conn.Open()
            Tx = Conn.BeginTransaction
            ' The save replaces the user's links: all old links are deleted and the ticked ones
            ' are inserted. With nothing ticked, the user ends up with no links. The delete and
            ' the inserts share Tx, so a failed insert rolls back to the old links.
            NewCommand("delete from LinkUIDToClass where CompanyCode=? and UserID=?", Conn, Tx, frmParent.CoyCode & "", cmbUser.SelectedValue & "").ExecuteNonQuery()
            Dim Classes As String = ""
            For Each Item In clbClasses.CheckedItems
                NewCommand("insert into LinkUIDToClass(CompanyCode,UserID,ClassCode) values(?,?,?)", Conn, Tx, frmParent.CoyCode & "", cmbUser.SelectedValue & "", Item("EntryCode") & "").ExecuteNonQuery()
                ' The codes are collected space-separated for the audit detail. For example, C1
                ' and C2 give "C1 C2 ", which is trimmed to "C1 C2".
                Classes &= Item("EntryCode") & " "
            Next
            AuditTransaction("Link User to Classes", "Linked User to Classes", "UserID=" & cmbUser.SelectedValue & "/Classes=" & Trim(Classes))
            Tx.Commit()
            frmParent.AudTx.Commit()
            Conn.Close()
            frmParent.AudConn.Close()
            MsgBox("Classes of User-> " & cmbUser.SelectedValue & " Saved Successfully", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' Rollback and close errors are swallowed, so the user sees only the message of the
            ' first failure.
            Try
                Tx.Rollback()
                frmParent.AudTx.Rollback()
                Conn.Close()
                frmParent.AudConn.Close()
            Catch ex2 As Exception
            End Try
        End Try
    End Sub
End Class
