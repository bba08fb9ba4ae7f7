' Lets the user set a remittance percentage for each pairing of offering type and branch type
' under the current company, stored in the RemittanceSetup table. Loading fills both combo boxes
' from shared datasets on frmParent. Committing a choice in either combo reads any saved
' percentage back through RetrieveData. Saving opens an audit transaction and a main transaction,
' validates with CheckData, replaces the row in AddData, writes an audit entry, then commits both
' transactions.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.drawing.printing
Public Class frmRemittanceSetup

    Private Sub frmRemittanceSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Without a base currency the form shows a notice and closes.
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("No Base Currency Selected, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
            End If

            formProperties(Me)

            Me.DoubleBuffered = True 'Prevents flickering

            LoadDataSets.OfferingType("Load", "CHURCH", frmParent.ChurchSettingsEntDefDAT, "N")
            LoadDataSets.ChurchBranchType("Load", "CHURCH", frmParent.ChurchSettingsEntDefDAT)

            cmbOfferingType.DataSource = frmParent.OfferingTypeDS.Tables(0)
            cmbOfferingType.DisplayMember = "Description"
            cmbOfferingType.ValueMember = "EntryCode"

            cmbBranchType.DataSource = frmParent.ChurchBranchTypeDS.Tables(0)
            cmbBranchType.DisplayMember = "Description"
            cmbBranchType.ValueMember = "EntryCode"

            ' Clearing both selections means nothing is preselected, so CheckData makes the user
            ' choose each combo explicitly.
            cmbOfferingType.SelectedValue = ""
            cmbBranchType.SelectedValue = ""
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation + vbOKOnly, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, for example
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal Value As Object) As String
        Return Replace(Convert.ToString(Value), "'", "''")
    End Function

    ''' <summary>
    ''' Loads the saved percentage for the current company, offering type and branch type. It uses
    ''' its own open and close on frmParent.Conn, outside any transaction.
    ''' </summary>
    Private Sub RetrieveData()
        ' Resetting to 0 first means a pairing with no saved row shows 0. A pairing where one
        ' combo is still empty is also matched against an empty string and usually shows 0.
        txtPercentage.Text = 0

        frmParent.DBIndex = 5
        DBCONN.Cx()
        frmParent.Conn.Open()
        DBCONN.DBSelect("select * from RemittanceSetup where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & _
                        "and OfferingType='" & SqlText(cmbOfferingType.SelectedValue) & "' and BranchType='" & SqlText(cmbBranchType.SelectedValue) & "'")
        ' Only the first matching row is read.
        If frmParent.display.Read = True Then
            txtPercentage.Text = frmParent.display("RemitPercentage")
        End If
        frmParent.Conn.Close()
    End Sub

    ''' <summary>
    ''' Sets ErrorInd to "Y" on the first failed check and leaves it unchanged otherwise, so only
    ''' one message is shown per attempt. Any numeric value up to 100 passes, for example "100"
    ''' passes and "100.5" fails.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd As Object)
        If cmbOfferingType.SelectedValue = "" Then
            MsgBox("Offering Type must be selected", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf cmbBranchType.SelectedValue = "" Then
            MsgBox("Branch Type must be selected", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf Not IsNumeric(txtPercentage.Text) Then
            MsgBox("Percentage must be numeric", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf CDbl(txtPercentage.Text) > 100 Then
            MsgBox("Percentage cannot be greater than 100", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        Else
        End If
    End Sub

    ''' <summary>
    ''' Replaces the row by deleting and then inserting. It is called only from btnUpdate_Click
    ''' after both transactions have begun. The insert lists values by position: company, offering
    ''' type, branch type, percentage.
    ''' </summary>
    Private Sub AddData()
        DBCONN.DBTransQuery("delete from RemittanceSetup where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & _
                        "and OfferingType='" & SqlText(cmbOfferingType.SelectedValue) & "' and BranchType='" & SqlText(cmbBranchType.SelectedValue) & "'")

        DBCONN.DBTransQuery("insert into RemittanceSetup values('" & SqlText(frmParent.CoyCode) & "','" & SqlText(cmbOfferingType.SelectedValue) & "', " & _
                            "'" & SqlText(cmbBranchType.SelectedValue) & "','" & SqlText(txtPercentage.Text) & "')")
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Try
            ' The audit connection is opened and its transaction begun first. Every exit path
            ' rolls back or commits both transactions.
            frmParent.DBIndex = 1
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()

            frmParent.DBIndex = 5
            DBCONN.Cx()
            frmParent.Conn.Open()
            frmParent.Tx = frmParent.Conn.BeginTransaction
            DBCONN.DBTransactions()

            ' Validation runs after the transactions are opened, so a failure must roll back and
            ' close both connections before leaving.
            Dim ErrorInd As Object = ""
            CheckData(ErrorInd)
            If ErrorInd = "Y" Then
                frmParent.AudTx.Rollback() : frmParent.Tx.Rollback() : frmParent.AudConn.Close() : frmParent.Conn.Close()
                Exit Sub
            End If

            Dim YesNo As Object = MsgBox("Are you sure you want to update Remittance Setup?", vbOKCancel, Me.Text)
            If YesNo = vbCancel Then
                frmParent.AudTx.Rollback() : frmParent.Tx.Rollback() : frmParent.AudConn.Close() : frmParent.Conn.Close()
                Exit Sub
            End If

            AddData()

            Dim Description As Object = "Updated Remittance Setup"
            Dim Remarks As Object = ""
            ' Records the saved values, for example "OfferingType=A/BranchType=B/Percent=10".
            Remarks = "OfferingType=" & cmbOfferingType.SelectedValue & "/BranchType=" & cmbBranchType.SelectedValue & "/Percent=" & txtPercentage.Text
            AuditTransaction("Remittance Setup", Description, Remarks)

            ' The audit transaction commits before the main one.
            frmParent.AudTx.Commit()
            frmParent.Tx.Commit()
            frmParent.AudConn.Close()
            frmParent.Conn.Close()
            MsgBox("Remittance Setup Updated Successfully", MsgBoxStyle.Information, Me.Text)

            ' Clears the form after a save so the next entry starts fresh.
            cmbOfferingType.SelectedValue = ""
            cmbBranchType.SelectedValue = ""
            txtPercentage.Text = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' Rollback is wrapped in its own Try so a failing rollback still reports a message
            ' instead of escaping the handler.
            Try
                frmParent.AudTx.Rollback()
                frmParent.Tx.Rollback()
            Catch exb As Exception
                MsgBox(exb.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try
    End Sub

    Private Sub cmbOfferingType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOfferingType.SelectedIndexChanged
    End Sub

    Private Sub cmbOfferingType_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOfferingType.SelectionChangeCommitted
        ' Picking the "New" entry creates a code through AutoAddCodes. A non-empty MsgSt means it
        ' did not succeed, so the message is shown and no data is retrieved.
        If cmbOfferingType.SelectedValue = "New" Then
            Dim MsgSt As Object = ""
            AutoAddCodes.OfferingType(cmbOfferingType, MsgSt, "CHURCH", frmParent.ChurchSettingsEntDefDAT, "")
            If MsgSt <> "" Then
                MsgBox(MsgSt, vbInformation + vbOKOnly, Me.Text)
                Exit Sub
            End If
        End If
        RetrieveData()
    End Sub

    Private Sub cmbBranchType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBranchType.SelectedIndexChanged
    End Sub


    Private Sub cmbBranchType_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBranchType.SelectionChangeCommitted
        ' This mirrors the offering-type handler. After any committed choice, the saved percentage
        ' for the current pair is reloaded.
        If cmbBranchType.SelectedValue = "New" Then
            Dim MsgSt As Object = ""
            AutoAddCodes.ChurchBranchType(cmbBranchType, MsgSt, "CHURCH", frmParent.ChurchSettingsEntDefDAT)
            If MsgSt <> "" Then
                MsgBox(MsgSt, vbInformation + vbOKOnly, Me.Text)
                Exit Sub
            End If
        End If
        RetrieveData()
    End Sub
End Class
