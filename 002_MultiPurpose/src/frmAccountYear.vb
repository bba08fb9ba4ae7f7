''' <summary>
''' Lets the user pick an accounting year for the current company and switch the session to it. Load
''' fills the combo with the distinct years in PeriodDefinition, newest first, and preselects the
''' year held on frmParent. Update writes the choice back to frmParent and reapplies the permissions
''' for the user type. It adds previous-year permission when the chosen year is not the latest
''' defined year, reloads account periods, then records the change in the audit trail inside its own
''' transaction.
''' </summary>
Public Class frmAccountYear
    Public LatestYear As Object
    Private Sub frmAccountYear_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            cmbYear.Items.Clear()
            cmbYear.DropDownWidth = 102
            ' Single quotes in the company code are doubled so the value stays inside the SQL
            ' string literal.
            Dim Sql As Object = " 01select distinct(AcctYear) from PeriodDefinition where CompanyCode='" & Replace(CStr(frmParent.CoyCode), "'", "''") & "' " & "order by AcctYear Desc"
            Dim DBds As DataSet = Nothing
            DBCONN.LoadDataset(Sql, DBds, "", "M")
            cmbYear.DataSource = DBds.Tables(0)
            cmbYear.DisplayMember = "AcctYear"
            cmbYear.ValueMember = "AcctYear"
            ' Selecting by value works because DisplayMember and ValueMember are both the AcctYear
            ' column.
            cmbYear.SelectedValue = CStr(frmParent.AcctYear)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Try
            ' This is set first so the latest-year comparison further down checks the newly chosen
            ' year.
            frmParent.AcctYear = CStr(cmbYear.SelectedValue)
            frmParent.lblyear.Text = cmbYear.SelectedValue

            If frmParent.Usertype = "Admin" Then
                'Call Admin Permision Here
                frmLogin.AdminPermission()
            End If
            If frmParent.Usertype = "Auditor" Then
                'Call Auditor Permision Here
                frmLogin.AuditorPermission()
            End If
            If frmParent.Usertype = "User" Then
                'Call User Permision Here
                frmLogin.UserPermission()
            End If

            'Calling Previous Year Start
            frmParent.DBIndex = 1
            ' This is the fallback kept when no PeriodDefinition row exists for the company.
            LatestYear = "2020"
            DBCONN.Cx()
            frmParent.Conn.Open()
            DBCONN.DBSelect("select AcctYear from PeriodDefinition where CompanyCode='" & Replace(CStr(frmParent.CoyCode), "'", "''") & "' order by AcctYear Desc")
            ' Only the first row is read, and with descending order that is the newest year.
            If frmParent.display.Read = True Then
                LatestYear = CStr(frmParent.display("AcctYear"))
            End If
            frmParent.Conn.Close()
            ' This is a string comparison, so if the latest year is "2021" and "2020" was chosen,
            ' PrevYearPermission is added on top of the user-type permissions.
            If frmParent.AcctYear <> LatestYear Then
                frmLogin.PrevYearPermission()
            End If
            'Calling Previous Year End

            DBCONN.Cx2()
            frmLogin.LoadAccountPeriods()

            'Starts Audit Account Conn
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            ' The audit insert runs in a separate transaction on AudConn and is committed only
            ' after AuditTransaction returns.
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            'Starts Audit Trail
            DBCONN.DBAudTransactions()
            Dim Action As Object = "Accounting Year Changed"
            Dim Changes As Object = "Changed Account Year to" & CStr(cmbYear.SelectedValue)
            AutoVoucherNo.AuditTransaction("Accounting Year", Action, Changes)
            'End Audit Trail
            frmParent.AudTx.Commit()
            frmParent.AudConn.Close()
            'Audit Conn Ends here

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' Rollback has its own handler because the transaction may not have begun if the
            ' failure came earlier.
            Try
                frmParent.AudTx.Rollback()
            Catch ex1 As Exception
                MsgBox(ex1.Message, MsgBoxStyle.Information, Me.Text)
            End Try
            ' Either connection may still be open depending on where the failure occurred, so each
            ' is closed only if it exists and is not already closed.
            If frmParent.Conn IsNot Nothing AndAlso frmParent.Conn.State <> ConnectionState.Closed Then
                frmParent.Conn.Close()
            End If
            If frmParent.AudConn IsNot Nothing AndAlso frmParent.AudConn.State <> ConnectionState.Closed Then
                frmParent.AudConn.Close()
            End If
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
