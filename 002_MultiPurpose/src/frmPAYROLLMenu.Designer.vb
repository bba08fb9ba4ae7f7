<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPAYROLLMenu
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.msMenu = New System.Windows.Forms.MenuStrip
        Me.mnSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnEntriesDef = New System.Windows.Forms.ToolStripMenuItem
        Me.mnParameters = New System.Windows.Forms.ToolStripMenuItem
        Me.mnClosePOS = New System.Windows.Forms.ToolStripMenuItem
        Me.mnStaff = New System.Windows.Forms.ToolStripMenuItem
        Me.mmPayrollItems = New System.Windows.Forms.ToolStripMenuItem
        Me.mnSalaryLevel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnStaffMgt = New System.Windows.Forms.ToolStripMenuItem
        Me.mnMonthPayDeduct = New System.Windows.Forms.ToolStripMenuItem
        Me.ProcessingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnProcMonthSalary = New System.Windows.Forms.ToolStripMenuItem
        Me.mnRepostGL = New System.Windows.Forms.ToolStripMenuItem
        Me.mnEndOfYear = New System.Windows.Forms.ToolStripMenuItem
        Me.HRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnPaySheet = New System.Windows.Forms.ToolStripMenuItem
        Me.mnPaySlips = New System.Windows.Forms.ToolStripMenuItem
        Me.msMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'msMenu
        '
        Me.msMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSettings, Me.mnStaff, Me.ProcessingToolStripMenuItem, Me.HRToolStripMenuItem, Me.ReportToolStripMenuItem})
        Me.msMenu.Location = New System.Drawing.Point(0, 0)
        Me.msMenu.Name = "msMenu"
        Me.msMenu.Size = New System.Drawing.Size(695, 24)
        Me.msMenu.TabIndex = 15
        Me.msMenu.Text = "MenuStrip2"
        '
        'mnSettings
        '
        Me.mnSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnEntriesDef, Me.mnParameters, Me.mnClosePOS})
        Me.mnSettings.Name = "mnSettings"
        Me.mnSettings.Size = New System.Drawing.Size(61, 20)
        Me.mnSettings.Text = "Settings"
        '
        'mnEntriesDef
        '
        Me.mnEntriesDef.Name = "mnEntriesDef"
        Me.mnEntriesDef.Size = New System.Drawing.Size(164, 22)
        Me.mnEntriesDef.Text = "Entries Definition"
        '
        'mnParameters
        '
        Me.mnParameters.Name = "mnParameters"
        Me.mnParameters.Size = New System.Drawing.Size(164, 22)
        Me.mnParameters.Text = "Parameters"
        '
        'mnClosePOS
        '
        Me.mnClosePOS.Name = "mnClosePOS"
        Me.mnClosePOS.Size = New System.Drawing.Size(164, 22)
        Me.mnClosePOS.Text = "Close"
        '
        'mnStaff
        '
        Me.mnStaff.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mmPayrollItems, Me.mnSalaryLevel, Me.mnStaffMgt, Me.mnMonthPayDeduct})
        Me.mnStaff.Name = "mnStaff"
        Me.mnStaff.Size = New System.Drawing.Size(55, 20)
        Me.mnStaff.Text = "Payroll"
        '
        'mmPayrollItems
        '
        Me.mmPayrollItems.Name = "mmPayrollItems"
        Me.mmPayrollItems.Size = New System.Drawing.Size(245, 22)
        Me.mmPayrollItems.Text = "Payroll Items"
        '
        'mnSalaryLevel
        '
        Me.mnSalaryLevel.Name = "mnSalaryLevel"
        Me.mnSalaryLevel.Size = New System.Drawing.Size(245, 22)
        Me.mnSalaryLevel.Text = "Salary Level"
        '
        'mnStaffMgt
        '
        Me.mnStaffMgt.Name = "mnStaffMgt"
        Me.mnStaffMgt.Size = New System.Drawing.Size(245, 22)
        Me.mnStaffMgt.Text = "Staff Management"
        '
        'mnMonthPayDeduct
        '
        Me.mnMonthPayDeduct.Name = "mnMonthPayDeduct"
        Me.mnMonthPayDeduct.Size = New System.Drawing.Size(245, 22)
        Me.mnMonthPayDeduct.Text = "Monthly Payments / Deductions"
        '
        'ProcessingToolStripMenuItem
        '
        Me.ProcessingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnProcMonthSalary, Me.mnRepostGL, Me.mnEndOfYear})
        Me.ProcessingToolStripMenuItem.Name = "ProcessingToolStripMenuItem"
        Me.ProcessingToolStripMenuItem.Size = New System.Drawing.Size(76, 20)
        Me.ProcessingToolStripMenuItem.Text = "Processing"
        '
        'mnProcMonthSalary
        '
        Me.mnProcMonthSalary.Name = "mnProcMonthSalary"
        Me.mnProcMonthSalary.Size = New System.Drawing.Size(208, 22)
        Me.mnProcMonthSalary.Text = "Process Monthly Salary"
        '
        'mnRepostGL
        '
        Me.mnRepostGL.Name = "mnRepostGL"
        Me.mnRepostGL.Size = New System.Drawing.Size(208, 22)
        Me.mnRepostGL.Text = "Repost To General Ledger"
        '
        'mnEndOfYear
        '
        Me.mnEndOfYear.Name = "mnEndOfYear"
        Me.mnEndOfYear.Size = New System.Drawing.Size(208, 22)
        Me.mnEndOfYear.Text = "Run End Of Year Wizard"
        '
        'HRToolStripMenuItem
        '
        Me.HRToolStripMenuItem.Name = "HRToolStripMenuItem"
        Me.HRToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.HRToolStripMenuItem.Text = "HR"
        '
        'ReportToolStripMenuItem
        '
        Me.ReportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnPaySheet, Me.mnPaySlips})
        Me.ReportToolStripMenuItem.Name = "ReportToolStripMenuItem"
        Me.ReportToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ReportToolStripMenuItem.Text = "Reports"
        '
        'mnPaySheet
        '
        Me.mnPaySheet.Name = "mnPaySheet"
        Me.mnPaySheet.Size = New System.Drawing.Size(152, 22)
        Me.mnPaySheet.Text = "Pay Sheets"
        '
        'mnPaySlips
        '
        Me.mnPaySlips.Name = "mnPaySlips"
        Me.mnPaySlips.Size = New System.Drawing.Size(152, 22)
        Me.mnPaySlips.Text = "Pay Slips"
        '
        'frmPAYROLLMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(695, 304)
        Me.Controls.Add(Me.msMenu)
        Me.Name = "frmPAYROLLMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PAYROLL / HR Menu"
        Me.msMenu.ResumeLayout(False)
        Me.msMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents msMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnEntriesDef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnParameters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnClosePOS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnStaff As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnStaffMgt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mmPayrollItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSalaryLevel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProcessingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnMonthPayDeduct As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnProcMonthSalary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnRepostGL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnEndOfYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnPaySheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnPaySlips As System.Windows.Forms.ToolStripMenuItem
End Class
