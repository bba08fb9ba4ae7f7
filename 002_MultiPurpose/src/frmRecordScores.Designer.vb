<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecordScores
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbSubject = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbTerm = New System.Windows.Forms.ComboBox
        Me.txtTotalObtain = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.dgvScores = New System.Windows.Forms.DataGridView
        Me.clmStudentNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmCAScore = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmExamScore = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmSubClass = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtExamObtain = New System.Windows.Forms.TextBox
        Me.txtCaObtain = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbClass = New System.Windows.Forms.ComboBox
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        Me.LinkLoad = New System.Windows.Forms.LinkLabel
        Me.tabScores = New System.Windows.Forms.TabControl
        Me.tbpScores = New System.Windows.Forms.TabPage
        Me.tbpComment = New System.Windows.Forms.TabPage
        Me.dgvComment = New System.Windows.Forms.DataGridView
        Me.clmStudentNo2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmStudName2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmTeachComent = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmHouseMaster = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmHeadMistress = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmSport = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmHandlingTools = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmMusicalSkill = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmPuntuality = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmPresnt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmAbsent = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmTermBegins = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmTermEnds = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgvScores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabScores.SuspendLayout()
        Me.tbpScores.SuspendLayout()
        Me.tbpComment.SuspendLayout()
        CType(Me.dgvComment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(5, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 88
        Me.Label2.Text = "Subject"
        '
        'cmbSubject
        '
        Me.cmbSubject.FormattingEnabled = True
        Me.cmbSubject.Location = New System.Drawing.Point(54, 69)
        Me.cmbSubject.Name = "cmbSubject"
        Me.cmbSubject.Size = New System.Drawing.Size(310, 21)
        Me.cmbSubject.Sorted = True
        Me.cmbSubject.TabIndex = 87
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(5, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 86
        Me.Label1.Text = "Term"
        '
        'cmbTerm
        '
        Me.cmbTerm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTerm.FormattingEnabled = True
        Me.cmbTerm.Items.AddRange(New Object() {"1ST", "2ND", "3RD"})
        Me.cmbTerm.Location = New System.Drawing.Point(54, 92)
        Me.cmbTerm.Name = "cmbTerm"
        Me.cmbTerm.Size = New System.Drawing.Size(176, 21)
        Me.cmbTerm.TabIndex = 85
        '
        'txtTotalObtain
        '
        Me.txtTotalObtain.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTotalObtain.Enabled = False
        Me.txtTotalObtain.Location = New System.Drawing.Point(522, 71)
        Me.txtTotalObtain.Name = "txtTotalObtain"
        Me.txtTotalObtain.Size = New System.Drawing.Size(36, 20)
        Me.txtTotalObtain.TabIndex = 84
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(404, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 13)
        Me.Label12.TabIndex = 83
        Me.Label12.Text = "Total Mark Obtainable"
        '
        'dgvScores
        '
        Me.dgvScores.AllowUserToAddRows = False
        Me.dgvScores.AllowUserToDeleteRows = False
        Me.dgvScores.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvScores.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmStudentNo, Me.clmName, Me.clmCAScore, Me.clmExamScore, Me.clmSubClass})
        Me.dgvScores.Location = New System.Drawing.Point(6, 6)
        Me.dgvScores.Name = "dgvScores"
        Me.dgvScores.Size = New System.Drawing.Size(552, 376)
        Me.dgvScores.TabIndex = 76
        '
        'clmStudentNo
        '
        Me.clmStudentNo.HeaderText = "Admin No"
        Me.clmStudentNo.Name = "clmStudentNo"
        Me.clmStudentNo.ReadOnly = True
        '
        'clmName
        '
        Me.clmName.HeaderText = "Student Name"
        Me.clmName.Name = "clmName"
        Me.clmName.ReadOnly = True
        Me.clmName.Width = 200
        '
        'clmCAScore
        '
        Me.clmCAScore.HeaderText = "CA Score"
        Me.clmCAScore.Name = "clmCAScore"
        '
        'clmExamScore
        '
        Me.clmExamScore.HeaderText = "Exam Score"
        Me.clmExamScore.Name = "clmExamScore"
        '
        'clmSubClass
        '
        Me.clmSubClass.HeaderText = "SubClass"
        Me.clmSubClass.Name = "clmSubClass"
        Me.clmSubClass.ReadOnly = True
        Me.clmSubClass.Visible = False
        '
        'txtExamObtain
        '
        Me.txtExamObtain.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtExamObtain.Enabled = False
        Me.txtExamObtain.Location = New System.Drawing.Point(522, 48)
        Me.txtExamObtain.Name = "txtExamObtain"
        Me.txtExamObtain.Size = New System.Drawing.Size(36, 20)
        Me.txtExamObtain.TabIndex = 82
        '
        'txtCaObtain
        '
        Me.txtCaObtain.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCaObtain.Enabled = False
        Me.txtCaObtain.Location = New System.Drawing.Point(522, 30)
        Me.txtCaObtain.Name = "txtCaObtain"
        Me.txtCaObtain.Size = New System.Drawing.Size(36, 20)
        Me.txtCaObtain.TabIndex = 81
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(408, 34)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 13)
        Me.Label11.TabIndex = 80
        Me.Label11.Text = "Mark Obtainable (CA)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(396, 54)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 13)
        Me.Label10.TabIndex = 79
        Me.Label10.Text = "Mark Obtainable (Exam)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(5, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 78
        Me.Label6.Text = "Class"
        '
        'cmbClass
        '
        Me.cmbClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClass.FormattingEnabled = True
        Me.cmbClass.Location = New System.Drawing.Point(54, 46)
        Me.cmbClass.Name = "cmbClass"
        Me.cmbClass.Size = New System.Drawing.Size(176, 21)
        Me.cmbClass.TabIndex = 77
        '
        'tbrButtons
        '
        Me.tbrButtons.AutoSize = False
        Me.tbrButtons.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrSave, Me.tbrClose})
        Me.tbrButtons.ButtonSize = New System.Drawing.Size(5, 12)
        Me.tbrButtons.DropDownArrows = True
        Me.tbrButtons.Location = New System.Drawing.Point(0, 0)
        Me.tbrButtons.Name = "tbrButtons"
        Me.tbrButtons.ShowToolTips = True
        Me.tbrButtons.Size = New System.Drawing.Size(586, 26)
        Me.tbrButtons.TabIndex = 272
        Me.tbrButtons.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'tbrSave
        '
        Me.tbrSave.ImageIndex = 0
        Me.tbrSave.Name = "tbrSave"
        Me.tbrSave.Text = "Save"
        '
        'tbrClose
        '
        Me.tbrClose.ImageIndex = 2
        Me.tbrClose.Name = "tbrClose"
        Me.tbrClose.Text = "Close"
        '
        'LinkLoad
        '
        Me.LinkLoad.AutoSize = True
        Me.LinkLoad.Location = New System.Drawing.Point(399, 111)
        Me.LinkLoad.Name = "LinkLoad"
        Me.LinkLoad.Size = New System.Drawing.Size(150, 13)
        Me.LinkLoad.TabIndex = 276
        Me.LinkLoad.TabStop = True
        Me.LinkLoad.Text = "Load Scores from Excel Sheet"
        Me.LinkLoad.Visible = False
        '
        'tabScores
        '
        Me.tabScores.Controls.Add(Me.tbpScores)
        Me.tabScores.Controls.Add(Me.tbpComment)
        Me.tabScores.Location = New System.Drawing.Point(12, 127)
        Me.tabScores.Name = "tabScores"
        Me.tabScores.SelectedIndex = 0
        Me.tabScores.Size = New System.Drawing.Size(574, 404)
        Me.tabScores.TabIndex = 277
        '
        'tbpScores
        '
        Me.tbpScores.Controls.Add(Me.dgvScores)
        Me.tbpScores.Location = New System.Drawing.Point(4, 22)
        Me.tbpScores.Name = "tbpScores"
        Me.tbpScores.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpScores.Size = New System.Drawing.Size(566, 378)
        Me.tbpScores.TabIndex = 0
        Me.tbpScores.Text = "CA / Exam Score"
        Me.tbpScores.UseVisualStyleBackColor = True
        '
        'tbpComment
        '
        Me.tbpComment.Controls.Add(Me.dgvComment)
        Me.tbpComment.Location = New System.Drawing.Point(4, 22)
        Me.tbpComment.Name = "tbpComment"
        Me.tbpComment.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpComment.Size = New System.Drawing.Size(566, 378)
        Me.tbpComment.TabIndex = 1
        Me.tbpComment.Text = "Teachers Comment"
        Me.tbpComment.UseVisualStyleBackColor = True
        '
        'dgvComment
        '
        Me.dgvComment.AllowUserToAddRows = False
        Me.dgvComment.AllowUserToDeleteRows = False
        Me.dgvComment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvComment.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmStudentNo2, Me.clmStudName2, Me.clmTeachComent, Me.clmHouseMaster, Me.clmHeadMistress, Me.clmSport, Me.clmHandlingTools, Me.clmMusicalSkill, Me.clmPuntuality, Me.clmPresnt, Me.clmAbsent, Me.clmTermBegins, Me.clmTermEnds})
        Me.dgvComment.Location = New System.Drawing.Point(7, 1)
        Me.dgvComment.Name = "dgvComment"
        Me.dgvComment.Size = New System.Drawing.Size(552, 376)
        Me.dgvComment.TabIndex = 77
        '
        'clmStudentNo2
        '
        Me.clmStudentNo2.HeaderText = "Admin No"
        Me.clmStudentNo2.Name = "clmStudentNo2"
        Me.clmStudentNo2.ReadOnly = True
        Me.clmStudentNo2.Visible = False
        '
        'clmStudName2
        '
        Me.clmStudName2.HeaderText = "Student Name"
        Me.clmStudName2.Name = "clmStudName2"
        Me.clmStudName2.ReadOnly = True
        Me.clmStudName2.Width = 200
        '
        'clmTeachComent
        '
        Me.clmTeachComent.HeaderText = "Teachers Comment"
        Me.clmTeachComent.Name = "clmTeachComent"
        Me.clmTeachComent.Width = 180
        '
        'clmHouseMaster
        '
        Me.clmHouseMaster.HeaderText = "House Master"
        Me.clmHouseMaster.Name = "clmHouseMaster"
        Me.clmHouseMaster.Width = 180
        '
        'clmHeadMistress
        '
        Me.clmHeadMistress.HeaderText = "HM / Principal's Comment"
        Me.clmHeadMistress.Name = "clmHeadMistress"
        Me.clmHeadMistress.Width = 180
        '
        'clmSport
        '
        Me.clmSport.HeaderText = "Sports"
        Me.clmSport.Name = "clmSport"
        '
        'clmHandlingTools
        '
        Me.clmHandlingTools.HeaderText = "Handling Tools"
        Me.clmHandlingTools.Name = "clmHandlingTools"
        '
        'clmMusicalSkill
        '
        Me.clmMusicalSkill.HeaderText = "Musical Skill"
        Me.clmMusicalSkill.Name = "clmMusicalSkill"
        '
        'clmPuntuality
        '
        Me.clmPuntuality.HeaderText = "Puntuality"
        Me.clmPuntuality.Name = "clmPuntuality"
        '
        'clmPresnt
        '
        Me.clmPresnt.HeaderText = "Presnt"
        Me.clmPresnt.Name = "clmPresnt"
        '
        'clmAbsent
        '
        Me.clmAbsent.HeaderText = "Absent"
        Me.clmAbsent.Name = "clmAbsent"
        '
        'clmTermBegins
        '
        Me.clmTermBegins.HeaderText = "TermBegins"
        Me.clmTermBegins.Name = "clmTermBegins"
        '
        'clmTermEnds
        '
        Me.clmTermEnds.HeaderText = "TermEnds"
        Me.clmTermEnds.Name = "clmTermEnds"
        '
        'frmRecordScores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(586, 536)
        Me.Controls.Add(Me.tabScores)
        Me.Controls.Add(Me.LinkLoad)
        Me.Controls.Add(Me.tbrButtons)
        Me.Controls.Add(Me.txtCaObtain)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtTotalObtain)
        Me.Controls.Add(Me.cmbSubject)
        Me.Controls.Add(Me.txtExamObtain)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmbTerm)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbClass)
        Me.Name = "frmRecordScores"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Student Scores Record Management"
        CType(Me.dgvScores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabScores.ResumeLayout(False)
        Me.tbpScores.ResumeLayout(False)
        Me.tbpComment.ResumeLayout(False)
        CType(Me.dgvComment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbSubject As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbTerm As System.Windows.Forms.ComboBox
    Friend WithEvents txtTotalObtain As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dgvScores As System.Windows.Forms.DataGridView
    Friend WithEvents txtExamObtain As System.Windows.Forms.TextBox
    Friend WithEvents txtCaObtain As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbClass As System.Windows.Forms.ComboBox
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents clmStudentNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCAScore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmExamScore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSubClass As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LinkLoad As System.Windows.Forms.LinkLabel
    Friend WithEvents tabScores As System.Windows.Forms.TabControl
    Friend WithEvents tbpScores As System.Windows.Forms.TabPage
    Friend WithEvents tbpComment As System.Windows.Forms.TabPage
    Friend WithEvents dgvComment As System.Windows.Forms.DataGridView
    Friend WithEvents clmStudentNo2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStudName2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTeachComent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmHouseMaster As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmHeadMistress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSport As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmHandlingTools As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmMusicalSkill As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPuntuality As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPresnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAbsent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTermBegins As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTermEnds As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
