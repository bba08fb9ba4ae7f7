''' <summary>
''' Edits where the business data lives: the DBType, DbSource, ServerNameOrLocation and remote
''' login in DBSettings of logs\DBSystem.mdb, which frmParent reads at start. The change takes
''' effect when the program is started again. Needs SAFlMangDatasource.
''' </summary>
Public Class frmManageDatasource

    Private Sub frmManageDatasource_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            ' Permission is checked here and again in btnSave_Click.
            If frmParent.SAFlMangDatasource <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                ' BeginInvoke queues the Close to run after Load returns, instead of closing the
                ' form while Load is still running.
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                Exit Sub
            End If
            cmbDBType.SelectedItem = frmParent.DBType & ""
            cmbDbSource.SelectedItem = frmParent.DBSource & ""
            txtServerName.Text = frmParent.ServerNameOrLocation & ""
            ' The password box is left empty; on save, an empty box keeps the stored password.
            txtRemUserId.Text = frmParent.RemUserId & ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim fd As New FolderBrowserDialog
        fd.Description = "Select the shared folder that holds the database"
        If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtServerName.Text = fd.SelectedPath
            ' A trailing backslash is added; for example, \\srv\data becomes \\srv\data\.
            If Not txtServerName.Text.EndsWith("\") Then txtServerName.Text = txtServerName.Text & "\"
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If frmParent.SAFlMangDatasource <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
            End If
            ' Appending "" gives an empty string when a combo has no selection, and the next line
            ' rejects that.
            Dim DBType As String = cmbDBType.SelectedItem & "", Source As String = cmbDbSource.SelectedItem & ""
            If DBType = "" Or Source = "" Then MsgBox("Please select the database type and source", MsgBoxStyle.Information, Me.Text) : Exit Sub
            If DBType = "Access" And Source = "Remote" Then MsgBox("You cannot select Remote source for Access Database", MsgBoxStyle.Information, Me.Text) : Exit Sub
            ' A server or location is needed for MSSQL with any source, and for a Network source
            ' of any type; only the remaining combinations may leave it blank.
            If (DBType = "MSSQL" Or Source = "Network") And Trim(txtServerName.Text) = "" Then
                MsgBox("Server Name / Location cannot be blank", MsgBoxStyle.Information, Me.Text) : Exit Sub
            End If
            If MsgBox("The new data source is used the next time the program starts. Continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.No Then Exit Sub
            ' SystemQueryString opens the system database that holds DBSettings, not the business
            ' data.
            Dim data As New OleDb.OleDbConnection(frmParent.SystemQueryString)
            data.Open()
            Try
                ' There is no WHERE clause, so every DBSettings row receives the values. OleDb
                ' parameters are positional: their names are ignored, and the order of
                ' AddWithValue calls must match the ? marks.
                Dim cmd As New OleDb.OleDbCommand("update DBSettings set DBType=?, DbSource=?, ServerNameOrLocation=?, RemUserId=?", data)
                cmd.Parameters.AddWithValue("@DBType", DBType)
                cmd.Parameters.AddWithValue("@DbSource", Source)
                cmd.Parameters.AddWithValue("@ServerNameOrLocation", Trim(txtServerName.Text))
                cmd.Parameters.AddWithValue("@RemUserId", Trim(txtRemUserId.Text))
                cmd.ExecuteNonQuery()
                ' The remote password is stored encoded, as frmParent reads it; a blank entry
                ' keeps the stored one.
                If txtRemPass.Text <> "" Then
                    cmd = New OleDb.OleDbCommand("update DBSettings set RemPass=?", data)
                    cmd.Parameters.AddWithValue("@RemPass", frmParent.Crypt(txtRemPass.Text))
                    cmd.ExecuteNonQuery()
                End If
            Finally
                ' The Finally block closes the connection even when an update throws; the
                ' exception then reaches the outer Catch.
                data.Close()
            End Try
            MsgBox("Data source updated successfully. Please restart Flex+ ERP Business Solution", MsgBoxStyle.Information, Me.Text)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
End Class
