<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGraduateStopStudents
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbclass = New System.Windows.Forms.ComboBox
        Me.txtSurname = New System.Windows.Forms.TextBox
        Me.txtStudentNo = New System.Windows.Forms.TextBox
        Me.radclass = New System.Windows.Forms.RadioButton
        Me.radSurname = New System.Windows.Forms.RadioButton
        Me.radStudentNo = New System.Windows.Forms.RadioButton
        Me.Label18 = New System.Windows.Forms.Label
        Me.lvwstudent = New System.Windows.Forms.ListView
        Me.clmStudentNo = New System.Windows.Forms.ColumnHeader
        Me.clmStudentName = New System.Windows.Forms.ColumnHeader
        Me.clmRegDate = New System.Windows.Forms.ColumnHeader
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbComment = New System.Windows.Forms.ComboBox
        Me.txtComment = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkselect = New System.Windows.Forms.CheckBox
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrProcess = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.cmbclass)
        Me.GroupBox1.Controls.Add(Me.txtSurname)
        Me.GroupBox1.Controls.Add(Me.txtStudentNo)
        Me.GroupBox1.Controls.Add(Me.radclass)
        Me.GroupBox1.Controls.Add(Me.radSurname)
        Me.GroupBox1.Controls.Add(Me.radStudentNo)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(615, 109)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Students Search"
        '
        'cmbclass
        '
        Me.cmbclass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbclass.Enabled = False
        Me.cmbclass.FormattingEnabled = True
        Me.cmbclass.Location = New System.Drawing.Point(197, 76)
        Me.cmbclass.Name = "cmbclass"
        Me.cmbclass.Size = New System.Drawing.Size(268, 21)
        Me.cmbclass.TabIndex = 6
        '
        'txtSurname
        '
        Me.txtSurname.Enabled = False
        Me.txtSurname.Location = New System.Drawing.Point(197, 54)
        Me.txtSurname.Name = "txtSurname"
        Me.txtSurname.Size = New System.Drawing.Size(268, 20)
        Me.txtSurname.TabIndex = 5
        '
        'txtStudentNo
        '
        Me.txtStudentNo.Enabled = False
        Me.txtStudentNo.Location = New System.Drawing.Point(197, 29)
        Me.txtStudentNo.Name = "txtStudentNo"
        Me.txtStudentNo.Size = New System.Drawing.Size(268, 20)
        Me.txtStudentNo.TabIndex = 4
        '
        'radclass
        '
        Me.radclass.AutoSize = True
        Me.radclass.Location = New System.Drawing.Point(90, 80)
        Me.radclass.Name = "radclass"
        Me.radclass.Size = New System.Drawing.Size(97, 17)
        Me.radclass.TabIndex = 3
        Me.radclass.TabStop = True
        Me.radclass.Text = "Student's Class"
        Me.radclass.UseVisualStyleBackColor = True
        '
        'radSurname
        '
        Me.radSurname.AutoSize = True
        Me.radSurname.Location = New System.Drawing.Point(90, 55)
        Me.radSurname.Name = "radSurname"
        Me.radSurname.Size = New System.Drawing.Size(100, 17)
        Me.radSurname.TabIndex = 2
        Me.radSurname.TabStop = True
        Me.radSurname.Text = "Student's Name"
        Me.radSurname.UseVisualStyleBackColor = True
        '
        'radStudentNo
        '
        Me.radStudentNo.AutoSize = True
        Me.radStudentNo.Location = New System.Drawing.Point(90, 30)
        Me.radStudentNo.Name = "radStudentNo"
        Me.radStudentNo.Size = New System.Drawing.Size(86, 17)
        Me.radStudentNo.TabIndex = 1
        Me.radStudentNo.TabStop = True
        Me.radStudentNo.Text = "Student's No"
        Me.radStudentNo.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 29)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(71, 15)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Search By"
        '
        'lvwstudent
        '
        Me.lvwstudent.CheckBoxes = True
        Me.lvwstudent.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmStudentNo, Me.clmStudentName, Me.clmRegDate})
        Me.lvwstudent.FullRowSelect = True
        Me.lvwstudent.GridLines = True
        Me.lvwstudent.HoverSelection = True
        Me.lvwstudent.Location = New System.Drawing.Point(12, 231)
        Me.lvwstudent.Name = "lvwstudent"
        Me.lvwstudent.Size = New System.Drawing.Size(629, 347)
        Me.lvwstudent.TabIndex = 25
        Me.lvwstudent.UseCompatibleStateImageBehavior = False
        Me.lvwstudent.View = System.Windows.Forms.View.Details
        '
        'clmStudentNo
        '
        Me.clmStudentNo.Text = "Student No"
        Me.clmStudentNo.Width = 143
        '
        'clmStudentName
        '
        Me.clmStudentName.Text = "Student's Name"
        Me.clmStudentName.Width = 370
        '
        'clmRegDate
        '
        Me.clmRegDate.Text = "Registration Date"
        Me.clmRegDate.Width = 100
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(9, 153)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 26)
        Me.Label1.TabIndex = 176
        Me.Label1.Text = "Reason For Stoping " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Student's Ad" & _
            "mission"
        '
        'cmbComment
        '
        Me.cmbComment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComment.FormattingEnabled = True
        Me.cmbComment.Items.AddRange(New Object() {"Graduated Successfully", "Others"})
        Me.cmbComment.Location = New System.Drawing.Point(119, 156)
        Me.cmbComment.Name = "cmbComment"
        Me.cmbComment.Size = New System.Drawing.Size(185, 21)
        Me.cmbComment.TabIndex = 7
        '
        'txtComment
        '
        Me.txtComment.Enabled = False
        Me.txtComment.Location = New System.Drawing.Point(423, 150)
        Me.txtComment.MaxLength = 50
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(204, 59)
        Me.txtComment.TabIndex = 177
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(310, 162)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 26)
        Me.Label2.TabIndex = 178
        Me.Label2.Text = "If Others, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please Explain Here"
        '
        'chkselect
        '
        Me.chkselect.AutoSize = True
        Me.chkselect.BackColor = System.Drawing.Color.Transparent
        Me.chkselect.Location = New System.Drawing.Point(12, 207)
        Me.chkselect.Name = "chkselect"
        Me.chkselect.Size = New System.Drawing.Size(70, 17)
        Me.chkselect.TabIndex = 179
        Me.chkselect.Text = "Select All"
        Me.chkselect.UseVisualStyleBackColor = False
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
        Me.tbrButtons.Size = New System.Drawing.Size(646, 26)
        Me.tbrButtons.TabIndex = 273
        Me.tbrButtons.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'tbrProcess
        '
        Me.tbrProcess.ImageIndex = 5
        Me.tbrProcess.Name = "tbrProcess"
        Me.tbrProcess.Text = "Process"
        '
        'tbrClose
        '
        Me.tbrClose.ImageIndex = 2
        Me.tbrClose.Name = "tbrClose"
        Me.tbrClose.Text = "Close"
        '
        'frmGraduateStopStudents
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(646, 590)
        Me.Controls.Add(Me.tbrButtons)
        Me.Controls.Add(Me.chkselect)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.cmbComment)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lvwstudent)
        Me.Name = "frmGraduateStopStudents"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Graduate / Stop Students  Admission"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbclass As System.Windows.Forms.ComboBox
    Friend WithEvents txtSurname As System.Windows.Forms.TextBox
    Friend WithEvents txtStudentNo As System.Windows.Forms.TextBox
    Friend WithEvents radclass As System.Windows.Forms.RadioButton
    Friend WithEvents radSurname As System.Windows.Forms.RadioButton
    Friend WithEvents radStudentNo As System.Windows.Forms.RadioButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lvwstudent As System.Windows.Forms.ListView
    Friend WithEvents clmStudentNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmStudentName As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmRegDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbComment As System.Windows.Forms.ComboBox
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkselect As System.Windows.Forms.CheckBox
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrProcess As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
End Class
