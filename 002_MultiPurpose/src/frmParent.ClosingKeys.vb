' Asks the user to confirm before the parent form closes, and handles two Ctrl shortcuts. Ctrl+R
' restores a database from a chosen folder, and Ctrl+D shows the data source manager. A restore
' proceeds only when DBSource compares equal to "Local", and any error it raises is shown in a
' message box.
Imports System.ComponentModel

Partial Public Class frmParent
    Inherits System.Windows.Forms.Form

    Public DBSource As Object
   
    Private Sub frmParent_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim xAns As MsgBoxResult
        xAns = MsgBox("Are You Sure You Want To Close Flex+ ERP Business Solution", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "CLOSING FLEX+")
        ' Answering No cancels the close, so the form stays open.
        If xAns = MsgBoxResult.No Then e.Cancel = True
    End Sub
    Private Sub frmParent_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Modifiers must be exactly Control, so Ctrl+Shift+R does not trigger a restore.
        If e.KeyCode = Keys.R And e.Modifiers = Keys.Control Then
            Try

                If DBSource <> "Local" Then
                    MsgBox("You can only restore data from the server only", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If

                Dim xPath As Object = ""
                Using fd As New FolderBrowserDialog
                With fd
                    .RootFolder = Environment.SpecialFolder.Desktop
                    .Description = "Select directory"
                    If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                        xPath = .SelectedPath
                    Else
                        ' Cancelling the dialog exits before any restore, and the Using block
                        ' still disposes the dialog.
                        Exit Sub
                    End If
                End With
                End Using
                ' If this call throws, the success message is skipped and the Catch reports the
                ' error.
                TableCreation.DataBaseRestore(xPath)
                MsgBox("Database Restored Successfully")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End If

        If e.KeyCode = Keys.D And e.Modifiers = Keys.Control Then
            ' Setting Owner keeps the manager window in front of this form.
            frmManageDatasource.Owner = Me
            frmManageDatasource.Show()
        End If
    End Sub

End Class
