''' <summary>
''' Lets the logged-in user change his own password. The old password must match the encoded one
''' in users, as at login, and the new one is stored encoded the same way.
''' </summary>
Public Class frmPassword

    Private Sub frmPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            lblUser.Text = frmParent.UID & ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        Try
            ' Concatenating with "" turns a Nothing UID into an empty string, so the test is the
            ' same whether no login happened or the id is blank.
            If frmParent.UID & "" = "" Then MsgBox("Please login first", MsgBoxStyle.Information, Me.Text) : Exit Sub
            If txtNewPassword.Text = "" Then MsgBox("New Password cannot be blank", MsgBoxStyle.Information, Me.Text) : Exit Sub
            If txtNewPassword.Text <> txtConfirmPassword.Text Then MsgBox("New Password and Confirm Password do not match", MsgBoxStyle.Information, Me.Text) : Exit Sub
            frmParent.DBIndex = 1
            DBCONN.Cx()
            frmParent.Conn.Open()
            Dim Found As Object
            Try
                ' The typed old password is encoded with Crypt and compared in that form to the
                ' stored value, so the stored password is never decoded here.
                Found = PostVouchers.PostCommand(frmParent.Conn, Nothing, "select count(*) from users where CompanyCode=? and UserId=? and Passwords=?", _
                                                frmParent.CoyCode & "", frmParent.UID & "", frmParent.Crypt(txtOldPassword.Text)).ExecuteScalar()
            Finally
                ' The read connection is closed even when the query throws, before the outer Catch
                ' reports the error.
                frmParent.Conn.Close()
            End Try
            ' A Nothing scalar becomes "" and Val gives 0, so a missing result is treated as a
            ' wrong password.
            If Val(Found & "") = 0 Then MsgBox("Incorrect Old Password", MsgBoxStyle.Information, Me.Text) : Exit Sub

            DBCONN.AudCx()
            frmParent.AudConn.Open()
            ' The update runs inside AudTx, and Commit comes only after AuditTransaction returns,
            ' so a failure there reaches the Catch with the update still uncommitted.
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()
            PostVouchers.PostCommand(frmParent.AudConn, frmParent.AudTx, "update users set Passwords=? where CompanyCode=? and UserId=?", _
                                    frmParent.Crypt(txtNewPassword.Text), frmParent.CoyCode & "", frmParent.UID & "").ExecuteNonQuery()
            AutoVoucherNo.AuditTransaction("Change Password", "Changed Password", "UserId=" & frmParent.UID)
            frmParent.AudTx.Commit()
            frmParent.AudConn.Close()
            MsgBox("Password Changed Successfully", MsgBoxStyle.Information, Me.Text)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Try
                ' This is nested in its own Try because AudTx may not have been started on this
                ' call if the failure came earlier; errors from the rollback itself are ignored.
                frmParent.AudTx.Rollback()
                frmParent.AudConn.Close()
            Catch ex1 As Exception
            End Try
        End Try
    End Sub
End Class
