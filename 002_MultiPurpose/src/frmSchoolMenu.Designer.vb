<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSchoolMenu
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
        Me.mnLinkUID = New System.Windows.Forms.ToolStripMenuItem
        Me.mnClose = New System.Windows.Forms.ToolStripMenuItem
        Me.mnSchool = New System.Windows.Forms.ToolStripMenuItem
        Me.mnStudentMgt = New System.Windows.Forms.ToolStripMenuItem
        Me.mnParentMgt = New System.Windows.Forms.ToolStripMenuItem
        Me.mnScores = New System.Windows.Forms.ToolStripMenuItem
        Me.mnGenResult = New System.Windows.Forms.ToolStripMenuItem
        Me.mnPromotion = New System.Windows.Forms.ToolStripMenuItem
        Me.mnInvoice = New System.Windows.Forms.ToolStripMenuItem
        Me.mnReceipt = New System.Windows.Forms.ToolStripMenuItem
        Me.mnGradStopAdm = New System.Windows.Forms.ToolStripMenuItem
        Me.mnReports = New System.Windows.Forms.ToolStripMenuItem
        Me.mnListStudents = New System.Windows.Forms.ToolStripMenuItem
        Me.msMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'msMenu
        '
        Me.msMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSettings, Me.mnSchool, Me.mnReports})
        Me.msMenu.Location = New System.Drawing.Point(0, 0)
        Me.msMenu.Name = "msMenu"
        Me.msMenu.Size = New System.Drawing.Size(778, 24)
        Me.msMenu.TabIndex = 0
        Me.msMenu.Text = "MenuStrip1"
        '
        'mnSettings
        '
        Me.mnSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnEntriesDef, Me.mnParameters, Me.mnLinkUID, Me.mnClose})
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
        Me.mnParameters.Text = "School Parameters"
        '
        'mnLinkUID
        '
        Me.mnLinkUID.Name = "mnLinkUID"
        Me.mnLinkUID.Size = New System.Drawing.Size(260, 22)
        Me.mnLinkUID.Text = "Link Users to Classes"
        '
        'mnClose
        '
        Me.mnClose.Name = "mnClose"
        Me.mnClose.Size = New System.Drawing.Size(260, 22)
        Me.mnClose.Text = "Close School"
        '
        'mnSchool
        '
        Me.mnSchool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnStudentMgt, Me.mnParentMgt, Me.mnScores, Me.mnGenResult, Me.mnPromotion, Me.mnInvoice, Me.mnReceipt, Me.mnGradStopAdm})
        Me.mnSchool.Name = "mnSchool"
        Me.mnSchool.Text = "School"
        '
        'mnStudentMgt
        '
        Me.mnStudentMgt.Name = "mnStudentMgt"
        Me.mnStudentMgt.Size = New System.Drawing.Size(260, 22)
        Me.mnStudentMgt.Text = "Student Management"
        '
        'mnParentMgt
        '
        Me.mnParentMgt.Name = "mnParentMgt"
        Me.mnParentMgt.Size = New System.Drawing.Size(260, 22)
        Me.mnParentMgt.Text = "Parent Management"
        '
        'mnScores
        '
        Me.mnScores.Name = "mnScores"
        Me.mnScores.Size = New System.Drawing.Size(260, 22)
        Me.mnScores.Text = "Student Scores"
        '
        'mnGenResult
        '
        Me.mnGenResult.Name = "mnGenResult"
        Me.mnGenResult.Size = New System.Drawing.Size(260, 22)
        Me.mnGenResult.Text = "Generate Results"
        '
        'mnPromotion
        '
        Me.mnPromotion.Name = "mnPromotion"
        Me.mnPromotion.Size = New System.Drawing.Size(260, 22)
        Me.mnPromotion.Text = "Promotions"
        '
        'mnInvoice
        '
        Me.mnInvoice.Name = "mnInvoice"
        Me.mnInvoice.Size = New System.Drawing.Size(260, 22)
        Me.mnInvoice.Text = "Post Invoices"
        '
        'mnReceipt
        '
        Me.mnReceipt.Name = "mnReceipt"
        Me.mnReceipt.Size = New System.Drawing.Size(260, 22)
        Me.mnReceipt.Text = "Post Receipts"
        '
        'mnGradStopAdm
        '
        Me.mnGradStopAdm.Name = "mnGradStopAdm"
        Me.mnGradStopAdm.Size = New System.Drawing.Size(260, 22)
        Me.mnGradStopAdm.Text = "Graduate / Stop Admission"
        '
        'mnReports
        '
        Me.mnReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnListStudents})
        Me.mnReports.Name = "mnReports"
        Me.mnReports.Text = "Reports"
        '
        'mnListStudents
        '
        Me.mnListStudents.Name = "mnListStudents"
        Me.mnListStudents.Size = New System.Drawing.Size(260, 22)
        Me.mnListStudents.Text = "List of Students"
        '
        'frmSchoolMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 281)
        Me.Controls.Add(Me.msMenu)
        Me.MainMenuStrip = Me.msMenu
        Me.Name = "frmSchoolMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "School Management Menu"
        Me.msMenu.ResumeLayout(False)
        Me.msMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents msMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnEntriesDef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnParameters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnLinkUID As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSchool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnStudentMgt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnParentMgt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnScores As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnGenResult As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnPromotion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnReceipt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnGradStopAdm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnListStudents As System.Windows.Forms.ToolStripMenuItem
End Class
