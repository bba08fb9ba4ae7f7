''' <summary>
''' The System Admin module menu opened by frmParent's PicAdmin. Each item opens its form only when
''' the permission flag that frmusers' tree grants for it equals 1.
''' </summary>
Public Class frmAdminMenu

    ''' <summary>
    ''' Only the shared form look is applied on load. Unlike the ARP menu, no base currency check
    ''' stops this menu from opening.
    ''' </summary>
    Private Sub frmAdminMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the denial message and returns False for any flag other than 1, and each handler exits
    ''' when it gets False. The flag is taken As Object, so an unset flag (Nothing) compares as 0
    ''' and is denied.
    ''' </summary>
    Private Function Allowed(ByVal Flag As Object) As Boolean
        If Flag <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Permission Denied")
            Return False
        End If
        Return True
    End Function

    Private Sub mnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnClose.Click
        Me.Close()
    End Sub

    Private Sub mnUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnUsers.Click
        If Not Allowed(frmParent.SAFlUsers) Then Exit Sub
        ' frmusers is shown without Close, so an already open copy is reused as it is.
        frmusers.Owner = Me
        frmusers.Show()
    End Sub

    Private Sub mnEntriesDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnEntriesDef.Click
        If Not Allowed(frmParent.SAFlEntDef) Then Exit Sub
        ' The form is closed first so the shared definition screen reloads with the System Admin
        ' TransSource and the SAFl sub-flags, rather than any values set by the ARP menu.
        frmEntriesDefinition.Close()
        frmEntriesDefinition.TransSource = "SYSTEM ADMIN"
        frmEntriesDefinition.EntriesENQ = frmParent.SAFlEntDefENQ
        frmEntriesDefinition.EntriesDAT = frmParent.SAFlEntDefDAT
        frmEntriesDefinition.EntriesMOD = frmParent.SAFlEntDefMOD
        frmEntriesDefinition.Owner = Me
        frmEntriesDefinition.Show()
    End Sub

    Private Sub mnBaseCurrency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnBaseCurrency.Click
        If Not Allowed(frmParent.SAFlBaseCur) Then Exit Sub
        ' The base currency, authorisation setup, auditing and datasource screens are shown
        ' without Close, reusing any open copy.
        frmBaseCurrency.Owner = Me
        frmBaseCurrency.Show()
    End Sub

    Private Sub mnAuthSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnAuthSetup.Click
        If Not Allowed(frmParent.SAFlAuthorisationSetup) Then Exit Sub
        frmAuthorisation.Owner = Me
        frmAuthorisation.Show()
    End Sub

    Private Sub mnAuthTrans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnAuthTrans.Click
        If Not Allowed(frmParent.SAFlAuthorisationTrans) Then Exit Sub
        ' Closed first so the pending list is read afresh each time.
        frmAuthorisationTrans.Close()
        frmAuthorisationTrans.Owner = Me
        frmAuthorisationTrans.Show()
    End Sub

    Private Sub mnAuditing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnAuditing.Click
        If Not Allowed(frmParent.SAFlAuditing) Then Exit Sub
        frmAuditing.Owner = Me
        frmAuditing.Show()
    End Sub

    Private Sub mnManageDatasource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnManageDatasource.Click
        If Not Allowed(frmParent.SAFlMangDatasource) Then Exit Sub
        frmManageDatasource.Owner = Me
        frmManageDatasource.Show()
    End Sub

    Private Sub mnSetupSync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSetupSync.Click
        ' Sync setup is guarded by the SAFlUt flag.
        If Not Allowed(frmParent.SAFlUt) Then Exit Sub
        frmSetupSync.Owner = Me
        frmSetupSync.Show()
    End Sub
End Class
