''' <summary>
''' Shows and edits the sync settings kept in FlexSyncTblSettings. Loading reads that table's first
''' row into the fields through the shared frmParent connection and reader. Saving replaces the row
''' inside a transaction on the separate audit connection. Both handlers set frmParent.DBIndex to 1
''' before building their connection.
''' </summary>
Public Class frmSetupSync
    Private Sub frmSetupSync_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            chkShowBackground.Checked = False
            frmParent.DBIndex = 1
            Call DBCONN.Cx()
            frmParent.Conn.Open()
            DBCONN.DBSelect("select * from FlexSyncTblSettings")
            ' Only the first row is read. With no row the fields keep their defaults and the box
            ' stays unchecked.
            If frmParent.display.Read = True Then
                txtClientID.Text = frmParent.display.Item("ClientID")
                cmbServer.SelectedItem = frmParent.display.Item("ServerName")
                txtDbPass.Text = frmParent.display.Item("ClientPassword")
                ' Any stored value other than "Yes" leaves the box unchecked, matching the "Yes"
                ' or "No" that the save writes.
                If frmParent.display.Item("ShowBackground") = "Yes" Then
                    chkShowBackground.Checked = True
                Else
                    chkShowBackground.Checked = False
                End If

            End If

            frmParent.Conn.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' The checks run in order, and the first blank field stops the save before any
            ' connection is opened.
            If txtClientID.Text = "" Then
                MsgBox("Client ID cannot be blank")
                Exit Sub
            ElseIf txtDbPass.Text = "" Then
                MsgBox("Password cannot be blank")
                Exit Sub
            ElseIf cmbServer.SelectedItem = "" Then
                MsgBox("Server must be selected")
                Exit Sub
            End If
            frmParent.DBIndex = 1
            Call DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            Call DBCONN.DBAudTransactions()
            ' The delete and the insert share one transaction, so the table ends with a single
            ' row. A failed insert rolls back the delete and keeps the old settings.
            Call DBCONN.DBAudTransQuery("delete from FlexSyncTblSettings")
            Dim blah As String = "No"
            If chkShowBackground.Checked Then
                blah = "Yes"
            End If
            ' Single quotes in the client ID and password are doubled so each SQL string literal
            ' stays closed.
            DBCONN.DBAudTransQuery("insert into FlexSyncTblSettings values ('" & Replace(txtClientID.Text, "'", "''") & "','" & Replace(txtDbPass.Text, "'", "''") & "', " & "'" & cmbServer.SelectedItem & "','" & blah & "')")
            frmParent.AudTx.Commit()
            frmParent.AudConn.Close()
            MsgBox("Remote DB Parameters updated successfully", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' Failures during rollback or close are swallowed, so the user sees only the original
            ' error.
            Try
                frmParent.AudTx.Rollback()
                frmParent.AudConn.Close()
            Catch ex1 As Exception
            End Try
        End Try
    End Sub
End Class
