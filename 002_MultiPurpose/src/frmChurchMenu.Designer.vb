<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChurchMenu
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
        Me.msMenu = New System.Windows.Forms.MenuStrip
        Me.mnSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnEntriesDef = New System.Windows.Forms.ToolStripMenuItem
        Me.mnParameters = New System.Windows.Forms.ToolStripMenuItem
        Me.mnRemittanceSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.mnClose = New System.Windows.Forms.ToolStripMenuItem
        Me.mnRecords = New System.Windows.Forms.ToolStripMenuItem
        Me.mnMembers = New System.Windows.Forms.ToolStripMenuItem
        Me.mnProgrammes = New System.Windows.Forms.ToolStripMenuItem
        Me.mnIncome = New System.Windows.Forms.ToolStripMenuItem
        Me.mnFulfilVow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnRemittance = New System.Windows.Forms.ToolStripMenuItem
        Me.mnUtility = New System.Windows.Forms.ToolStripMenuItem
        Me.mnMedia = New System.Windows.Forms.ToolStripMenuItem
        Me.msMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'msMenu
        '
        Me.msMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSettings, Me.mnRecords, Me.mnIncome, Me.mnUtility})
        Me.msMenu.Location = New System.Drawing.Point(0, 0)
        Me.msMenu.Name = "msMenu"
        Me.msMenu.Size = New System.Drawing.Size(778, 24)
        Me.msMenu.TabIndex = 0
        Me.msMenu.Text = "MenuStrip1"
        '
        'mnSettings
        '
        Me.mnSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnEntriesDef, Me.mnParameters, Me.mnRemittanceSetup, Me.mnClose})
        Me.mnSettings.Name = "mnSettings"
        Me.mnSettings.Text = "Settings"
        '
        'mnEntriesDef
        '
        Me.mnEntriesDef.Name = "mnEntriesDef"
        Me.mnEntriesDef.Size = New System.Drawing.Size(260, 22)
        Me.mnEntriesDef.Text = "Entries Definition"
        '
        'mnParameters
        '
        Me.mnParameters.Name = "mnParameters"
        Me.mnParameters.Size = New System.Drawing.Size(260, 22)
        Me.mnParameters.Text = "Church Parameters"
        '
        'mnRemittanceSetup
        '
        Me.mnRemittanceSetup.Name = "mnRemittanceSetup"
        Me.mnRemittanceSetup.Size = New System.Drawing.Size(260, 22)
        Me.mnRemittanceSetup.Text = "Remittance Setup"
        '
        'mnClose
        '
        Me.mnClose.Name = "mnClose"
        Me.mnClose.Size = New System.Drawing.Size(260, 22)
        Me.mnClose.Text = "Close Church"
        '
        'mnRecords
        '
        Me.mnRecords.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnMembers, Me.mnProgrammes})
        Me.mnRecords.Name = "mnRecords"
        Me.mnRecords.Text = "Records"
        '
        'mnMembers
        '
        Me.mnMembers.Name = "mnMembers"
        Me.mnMembers.Size = New System.Drawing.Size(260, 22)
        Me.mnMembers.Text = "Member Management"
        '
        'mnProgrammes
        '
        Me.mnProgrammes.Name = "mnProgrammes"
        Me.mnProgrammes.Size = New System.Drawing.Size(260, 22)
        Me.mnProgrammes.Text = "Church Programmes"
        '
        'mnIncome
        '
        Me.mnIncome.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnFulfilVow, Me.mnRemittance})
        Me.mnIncome.Name = "mnIncome"
        Me.mnIncome.Text = "Income"
        '
        'mnFulfilVow
        '
        Me.mnFulfilVow.Name = "mnFulfilVow"
        Me.mnFulfilVow.Size = New System.Drawing.Size(260, 22)
        Me.mnFulfilVow.Text = "Fulfil Vow"
        '
        'mnRemittance
        '
        Me.mnRemittance.Name = "mnRemittance"
        Me.mnRemittance.Size = New System.Drawing.Size(260, 22)
        Me.mnRemittance.Text = "Monthly Remittance"
        '
        'mnUtility
        '
        Me.mnUtility.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnMedia})
        Me.mnUtility.Name = "mnUtility"
        Me.mnUtility.Text = "Utility"
        '
        'mnMedia
        '
        Me.mnMedia.Name = "mnMedia"
        Me.mnMedia.Size = New System.Drawing.Size(260, 22)
        Me.mnMedia.Text = "Media Library"
        '
        'frmChurchMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 281)
        Me.Controls.Add(Me.msMenu)
        Me.MainMenuStrip = Me.msMenu
        Me.Name = "frmChurchMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Church Management Menu"
        Me.msMenu.ResumeLayout(False)
        Me.msMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents msMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnEntriesDef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnParameters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnRemittanceSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnRecords As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnMembers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnProgrammes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnIncome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnFulfilVow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnRemittance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnUtility As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnMedia As System.Windows.Forms.ToolStripMenuItem
End Class
