Imports System.Drawing.Color
Public Class frmParentMgtLK
    ''' <summary>
    ''' Holds the unfiltered query built on load, which the search handlers run again whenever their
    ''' box is emptied.
    ''' </summary>
    Public PublicStrquery
    Private Sub frmParentMgtLK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            ' The lookup opens with no search mode selected.
            radParentID.Checked = False
            radSurname.Checked = False
            radFirstName.Checked = False
            ' Set before DBCONN.Cx() runs, ahead of any query on this form.
            frmParent.DBIndex = 6
            DBCONN.Cx()
            ' Lists every parent of the current frmParent.CoyCode, sorted by surname. It is kept
            ' in PublicStrquery for reuse.
            PublicStrquery = "select UserId,Surname,FirstName,OtherName, Email from Parents where CompanyCode='" & frmParent.CoyCode & "' order by Surname ASC"
            Call SearchParents(PublicStrquery)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Opens frmParent.Conn, runs the query through DBCONN.DBSelect, and reads the rows back from
    ''' frmParent.display. Each row becomes one grid line: ID, then surname, first name and other
    ''' name joined with spaces, then email. The Finally block closes the connection even when
    ''' reading fails, and the error then reaches the caller's Catch.
    ''' </summary>
    Private Sub SearchParents(ByVal Strquery)
        frmParent.Conn.Open()
        Try
        Call DBCONN.DBSelect(Strquery)
        ' Results replace the grid's contents rather than being added to them.
        dgvParent.Rows.Clear()
        Do While frmParent.display.Read
            dgvParent.Rows.Add(frmParent.display("UserId"), frmParent.display("Surname") & " " & frmParent.display("FirstName") & " " & frmParent.display("OtherName"), frmParent.display("Email"))
        Loop
        Finally
        frmParent.Conn.Close()
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub radParentID_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radParentID.CheckedChanged
        If radParentID.Checked = True Then
            txtParentID.Enabled = True
        Else
            txtParentID.Enabled = False
            ' Clearing the text raises TextChanged when the box held text, so leaving this mode
            ' reloads the full list.
            txtParentID.Text = ""
        End If
    End Sub

    Private Sub radSurname_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSurname.CheckedChanged
        If radSurname.Checked = True Then
            txtSurname.Enabled = True
        Else
            txtSurname.Enabled = False
            txtSurname.Text = ""
        End If
    End Sub

    Private Sub radFirstName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radFirstName.CheckedChanged
        If radFirstName.Checked = True Then
            txtFirstName.Enabled = True
        Else
            txtFirstName.Enabled = False
            txtFirstName.Text = ""
        End If
    End Sub

    Private Sub txtParentID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtParentID.TextChanged
        Try
            Dim Strquery
            ' This is a prefix match: typing "ab" gives UserId like 'ab%'. Doubling single quotes
            ' keeps a name containing an apostrophe a valid SQL literal.
            Strquery = "select UserId,Surname,FirstName,OtherName, Email from Parents where CompanyCode='" & frmParent.CoyCode & "' " & "and UserId like '" & txtParentID.Text.Replace("'", "''") & "%" & "'"
            Call SearchParents(Strquery)
            ' An empty box already matches everything through LIKE '%'. The filtered query has no
            ' ORDER BY, so this second call restores the surname ordering.
            If txtParentID.Text = "" Then
                Call SearchParents(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtSurname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSurname.TextChanged
        Try
            Dim Strquery
            ' This is the same prefix search as the ID box, applied to Surname.
            Strquery = "select UserId,Surname,FirstName,OtherName, Email from Parents where CompanyCode='" & frmParent.CoyCode & "' " & "and Surname like '" & txtSurname.Text.Replace("'", "''") & "%" & "'"
            Call SearchParents(Strquery)
            If txtSurname.Text = "" Then
                Call SearchParents(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtFirstName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirstName.TextChanged
        Try
            Dim Strquery
            ' This is the same prefix search as the ID box, applied to FirstName.
            Strquery = "select UserId,Surname,FirstName,OtherName, Email from Parents where CompanyCode='" & frmParent.CoyCode & "' " & "and FirstName like '" & txtFirstName.Text.Replace("'", "''") & "%" & "'"
            Call SearchParents(Strquery)
            If txtFirstName.Text = "" Then
                Call SearchParents(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgvParent_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvParent.CellContentClick

    End Sub

    Private Sub dgvParent_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvParent.MouseDoubleClick
        ' There is no current row when the grid is empty.
        If dgvParent.CurrentRow Is Nothing Then Exit Sub
        ' Cell 0 holds UserId. It is passed back to frmParentMgt before this lookup closes.
        frmParentMgt.txtParentID.Text = dgvParent.CurrentRow.Cells(0).Value
        Me.Close()
    End Sub
End Class
