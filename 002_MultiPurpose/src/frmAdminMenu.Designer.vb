<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdminMenu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.msMenu = New System.Windows.Forms.MenuStrip()
        Me.mnSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnUsers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnEntriesDef = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnBaseCurrency = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnAuthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnAuthSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnAuthTrans = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnUtility = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnAuditing = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnManageDatasource = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSetupSync = New System.Windows.Forms.ToolStripMenuItem()
        Me.msMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'msMenu
        '
        Me.msMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSettings, Me.mnAuthorisation, Me.mnUtility})
        Me.msMenu.Location = New System.Drawing.Point(0, 0)
        Me.msMenu.Name = "msMenu"
        Me.msMenu.Size = New System.Drawing.Size(778, 24)
        Me.msMenu.TabIndex = 0
        '
        'mnSettings
        '
        Me.mnSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnUsers, Me.mnEntriesDef, Me.mnBaseCurrency, Me.mnClose})
        Me.mnSettings.Name = "mnSettings"
        Me.mnSettings.Text = "Settings"
        Me.mnUsers.Name = "mnUsers"
        Me.mnUsers.Text = "Users and Permissions"
        Me.mnEntriesDef.Name = "mnEntriesDef"
        Me.mnEntriesDef.Text = "Entries Definition"
        Me.mnBaseCurrency.Name = "mnBaseCurrency"
        Me.mnBaseCurrency.Text = "Base Currency"
        Me.mnClose.Name = "mnClose"
        Me.mnClose.Text = "Close System Admin"
        '
        'mnAuthorisation
        '
        Me.mnAuthorisation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnAuthSetup, Me.mnAuthTrans})
        Me.mnAuthorisation.Name = "mnAuthorisation"
        Me.mnAuthorisation.Text = "Authorisation"
        Me.mnAuthSetup.Name = "mnAuthSetup"
        Me.mnAuthSetup.Text = "Authorisation Setup"
        Me.mnAuthTrans.Name = "mnAuthTrans"
        Me.mnAuthTrans.Text = "Authorise Transactions"
        '
        'mnUtility
        '
        Me.mnUtility.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnAuditing, Me.mnManageDatasource, Me.mnSetupSync})
        Me.mnUtility.Name = "mnUtility"
        Me.mnUtility.Text = "Utility"
        Me.mnAuditing.Name = "mnAuditing"
        Me.mnAuditing.Text = "Audit Trail"
        Me.mnManageDatasource.Name = "mnManageDatasource"
        Me.mnManageDatasource.Text = "Manage Data Source"
        Me.mnSetupSync.Name = "mnSetupSync"
        Me.mnSetupSync.Text = "Remote Sync Settings"
        '
        'frmAdminMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 281)
        Me.Controls.Add(Me.msMenu)
        Me.MainMenuStrip = Me.msMenu
        Me.Name = "frmAdminMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "System Administration Menu"
        Me.msMenu.ResumeLayout(False)
        Me.msMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents msMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnUsers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnEntriesDef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnBaseCurrency As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnAuthorisation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnAuthSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnAuthTrans As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnUtility As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnAuditing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnManageDatasource As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSetupSync As System.Windows.Forms.ToolStripMenuItem
End Class
