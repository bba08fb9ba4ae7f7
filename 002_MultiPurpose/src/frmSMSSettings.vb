''' <summary>
''' Loads and saves one company's SMS gateway settings (client ID, password, sender and default
''' sales message), stored in the SMSSettings table and keyed by frmParent.CoyCode. On load the form
''' is styled, and the first matching row fills the four text boxes. If no row is found, the boxes
''' keep their current text. Saving deletes the company's row and inserts a new one inside one
''' transaction on frmParent.AudConn, so a failure in either statement rolls both back.
''' </summary>
Public Class frmSMSSettings

    Private Sub frmSMSSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    Private Sub RetrieveData()
        frmParent.DBIndex = 1
        Cx()
        frmParent.Conn.Open()
        Try
        ' Results are read afterwards from frmParent.display, and only its first row is used.
        DBSelect("select * from SMSSettings where CompanyCode='" & frmParent.CoyCode & "'")
        If frmParent.display.Read = True Then
            txtClientID.Text = frmParent.display("ClientID")
            txtPassword.Text = frmParent.display("Password")
            txtSender.Text = frmParent.display("Sender")
            txtMessage.Text = frmParent.display("DefaultSalesMessage")
        End If
        Finally
        ' Finally closes the shared connection even when the query or a field read throws. A
        ' failed Open happens before this Try, so the Load handler reports it instead.
        frmParent.Conn.Close()
        End Try

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            frmParent.DBIndex = 1
            AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBAudTransactions()
            ' Deleting and then inserting replaces any existing row for the company. The insert
            ' fills columns by table order, with no column list.
            DBAudTransQuery("delete from SMSSettings where CompanyCode='" & frmParent.CoyCode & "'")
            ' Doubling single quotes keeps a typed apostrophe from ending the SQL literal, so
            ' O'Neil is sent as O''Neil.
            DBAudTransQuery("insert into SMSSettings values('" & frmParent.CoyCode & "','" & txtClientID.Text.Replace("'", "''") & "', " & "'" & txtPassword.Text.Replace("'", "''") & "','" & txtSender.Text.Replace("'", "''") & "','" & txtMessage.Text.Replace("'", "''") & "')")
            frmParent.AudTx.Commit()
            frmParent.AudConn.Close()
            MsgBox("Record Saved Successfully", MsgBoxStyle.Information, Me.Text)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Try
                ' AudTx may be unset or already finished when the failure came from Open,
                ' BeginTransaction or Commit. Rollback therefore gets its own Try, and Finally
                ' closes the connection either way.
                frmParent.AudTx.Rollback()
            Catch ex1 As Exception
                MsgBox(ex1.Message, MsgBoxStyle.Information, Me.Text)
            Finally
                frmParent.AudConn.Close()
            End Try
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged

    End Sub
End Class
