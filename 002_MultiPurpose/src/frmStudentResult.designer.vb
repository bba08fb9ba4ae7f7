<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStudentResult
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbAcademicSession = New System.Windows.Forms.ComboBox
        Me.cmbClass = New System.Windows.Forms.ComboBox
        Me.cmbSubClass = New System.Windows.Forms.ComboBox
        Me.cmbTerm = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblMultipleSubClass = New System.Windows.Forms.Label
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrProcess = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        Me.cmbResultFormat = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Academic Session"
        '
        'cmbAcademicSession
        '
        Me.cmbAcademicSession.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAcademicSession.FormattingEnabled = True
        Me.cmbAcademicSession.Location = New System.Drawing.Point(107, 39)
        Me.cmbAcademicSession.Name = "cmbAcademicSession"
        Me.cmbAcademicSession.Size = New System.Drawing.Size(156, 21)
        Me.cmbAcademicSession.Sorted = True
        Me.cmbAcademicSession.TabIndex = 34
        '
        'cmbClass
        '
        Me.cmbClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClass.FormattingEnabled = True
        Me.cmbClass.Location = New System.Drawing.Point(107, 63)
        Me.cmbClass.Name = "cmbClass"
        Me.cmbClass.Size = New System.Drawing.Size(156, 21)
        Me.cmbClass.TabIndex = 31
        '
        'cmbSubClass
        '
        Me.cmbSubClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubClass.Enabled = False
        Me.cmbSubClass.FormattingEnabled = True
        Me.cmbSubClass.Location = New System.Drawing.Point(107, 111)
        Me.cmbSubClass.Name = "cmbSubClass"
        Me.cmbSubClass.Size = New System.Drawing.Size(156, 21)
        Me.cmbSubClass.Sorted = True
        Me.cmbSubClass.TabIndex = 33
        '
        'cmbTerm
        '
        Me.cmbTerm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTerm.FormattingEnabled = True
        Me.cmbTerm.Items.AddRange(New Object() {"1ST", "2ND", "3RD"})
        Me.cmbTerm.Location = New System.Drawing.Point(107, 87)
        Me.cmbTerm.Name = "cmbTerm"
        Me.cmbTerm.Size = New System.Drawing.Size(156, 21)
        Me.cmbTerm.TabIndex = 30
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Class"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Term"
        '
        'lblMultipleSubClass
        '
        Me.lblMultipleSubClass.AutoSize = True
        Me.lblMultipleSubClass.Location = New System.Drawing.Point(8, 119)
        Me.lblMultipleSubClass.Name = "lblMultipleSubClass"
        Me.lblMultipleSubClass.Size = New System.Drawing.Size(54, 13)
        Me.lblMultipleSubClass.TabIndex = 32
        Me.lblMultipleSubClass.Text = "Sub Class"
        '
        'tbrButtons
        '
        Me.tbrButtons.AutoSize = False
        Me.tbrButtons.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrProcess, Me.tbrClose})
        Me.tbrButtons.ButtonSize = New System.Drawing.Size(5, 12)
        Me.tbrButtons.DropDownArrows = True
        Me.tbrButtons.Location = New System.Drawing.Point(0, 0)
        Me.tbrButtons.Name = "tbrButtons"
        Me.tbrButtons.ShowToolTips = True
        Me.tbrButtons.Size = New System.Drawing.Size(266, 26)
        Me.tbrButtons.TabIndex = 273
        Me.tbrButtons.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'tbrProcess
        '
        Me.tbrProcess.ImageIndex = 5
        Me.tbrProcess.Name = "tbrProcess"
        Me.tbrProcess.Text = "Process Result"
        '
        'tbrClose
        '
        Me.tbrClose.ImageIndex = 2
        Me.tbrClose.Name = "tbrClose"
        Me.tbrClose.Text = "Close"
        '
        'cmbResultFormat
        '
        Me.cmbResultFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResultFormat.FormattingEnabled = True
        Me.cmbResultFormat.Items.AddRange(New Object() {"Standard", "Greenland", "Classic 1", "Classic 1 CA"})
        Me.cmbResultFormat.Location = New System.Drawing.Point(107, 136)
        Me.cmbResultFormat.Name = "cmbResultFormat"
        Me.cmbResultFormat.Size = New System.Drawing.Size(156, 21)
        Me.cmbResultFormat.TabIndex = 275
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 142)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 274
        Me.Label2.Text = "Result Format"
        '
        'frmStudentResult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(266, 186)
        Me.Controls.Add(Me.cmbResultFormat)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbrButtons)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbAcademicSession)
        Me.Controls.Add(Me.cmbClass)
        Me.Controls.Add(Me.cmbSubClass)
        Me.Controls.Add(Me.cmbTerm)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblMultipleSubClass)
        Me.Name = "frmStudentResult"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Student Results"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbAcademicSession As System.Windows.Forms.ComboBox
    Friend WithEvents cmbClass As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSubClass As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTerm As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblMultipleSubClass As System.Windows.Forms.Label
    Friend WithEvents tbrProcess As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents cmbResultFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
