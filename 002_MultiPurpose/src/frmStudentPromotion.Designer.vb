<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStudentPromotion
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
        Me.chkselect = New System.Windows.Forms.CheckBox
        Me.lvwstudent = New System.Windows.Forms.ListView
        Me.coladmin_no = New System.Windows.Forms.ColumnHeader
        Me.colname = New System.Windows.Forms.ColumnHeader
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbClass = New System.Windows.Forms.ComboBox
        Me.PromotionDate = New System.Windows.Forms.DateTimePicker
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbNextClass = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbPromotionType = New System.Windows.Forms.ComboBox
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrProcess = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        Me.SuspendLayout()
        '
        'chkselect
        '
        Me.chkselect.AutoSize = True
        Me.chkselect.BackColor = System.Drawing.Color.Transparent
        Me.chkselect.Location = New System.Drawing.Point(14, 143)
        Me.chkselect.Name = "chkselect"
        Me.chkselect.Size = New System.Drawing.Size(70, 17)
        Me.chkselect.TabIndex = 65
        Me.chkselect.Text = "Select All"
        Me.chkselect.UseVisualStyleBackColor = False
        '
        'lvwstudent
        '
        Me.lvwstudent.CheckBoxes = True
        Me.lvwstudent.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.coladmin_no, Me.colname})
        Me.lvwstudent.FullRowSelect = True
        Me.lvwstudent.GridLines = True
        Me.lvwstudent.Location = New System.Drawing.Point(12, 174)
        Me.lvwstudent.Name = "lvwstudent"
        Me.lvwstudent.Size = New System.Drawing.Size(497, 392)
        Me.lvwstudent.TabIndex = 63
        Me.lvwstudent.UseCompatibleStateImageBehavior = False
        Me.lvwstudent.View = System.Windows.Forms.View.Details
        '
        'coladmin_no
        '
        Me.coladmin_no.Text = "Admission No"
        Me.coladmin_no.Width = 108
        '
        'colname
        '
        Me.colname.Text = "Students Name"
        Me.colname.Width = 383
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(153, 15)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "Current Students Class"
        '
        'cmbClass
        '
        Me.cmbClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClass.FormattingEnabled = True
        Me.cmbClass.Location = New System.Drawing.Point(185, 37)
        Me.cmbClass.Name = "cmbClass"
        Me.cmbClass.Size = New System.Drawing.Size(240, 21)
        Me.cmbClass.TabIndex = 61
        '
        'PromotionDate
        '
        Me.PromotionDate.Location = New System.Drawing.Point(185, 112)
        Me.PromotionDate.Name = "PromotionDate"
        Me.PromotionDate.Size = New System.Drawing.Size(134, 20)
        Me.PromotionDate.TabIndex = 183
        Me.PromotionDate.Value = New Date(1980, 1, 1, 0, 0, 0, 0)
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(19, 114)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(150, 13)
        Me.Label43.TabIndex = 184
        Me.Label43.Text = "Date Of Promotion / Demotion"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(19, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(135, 15)
        Me.Label2.TabIndex = 186
        Me.Label2.Text = "Next Students Class"
        '
        'cmbNextClass
        '
        Me.cmbNextClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNextClass.FormattingEnabled = True
        Me.cmbNextClass.Location = New System.Drawing.Point(185, 61)
        Me.cmbNextClass.Name = "cmbNextClass"
        Me.cmbNextClass.Size = New System.Drawing.Size(240, 21)
        Me.cmbNextClass.TabIndex = 185
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(19, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 15)
        Me.Label3.TabIndex = 189
        Me.Label3.Text = "Promotion Type"
        '
        'cmbPromotionType
        '
        Me.cmbPromotionType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPromotionType.FormattingEnabled = True
        Me.cmbPromotionType.Items.AddRange(New Object() {"Promote", "Demote"})
        Me.cmbPromotionType.Location = New System.Drawing.Point(185, 84)
        Me.cmbPromotionType.Name = "cmbPromotionType"
        Me.cmbPromotionType.Size = New System.Drawing.Size(240, 21)
        Me.cmbPromotionType.TabIndex = 188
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
        Me.tbrButtons.Size = New System.Drawing.Size(512, 26)
        Me.tbrButtons.TabIndex = 274
        Me.tbrButtons.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'tbrProcess
        '
        Me.tbrProcess.ImageIndex = 5
        Me.tbrProcess.Name = "tbrProcess"
        Me.tbrProcess.Text = "Process Promotion / Demotion"
        '
        'tbrClose
        '
        Me.tbrClose.ImageIndex = 2
        Me.tbrClose.Name = "tbrClose"
        Me.tbrClose.Text = "Close"
        '
        'frmStudentPromotion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(512, 572)
        Me.Controls.Add(Me.tbrButtons)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbPromotionType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbNextClass)
        Me.Controls.Add(Me.PromotionDate)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.chkselect)
        Me.Controls.Add(Me.lvwstudent)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbClass)
        Me.Name = "frmStudentPromotion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Student Promotion / Demotion"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkselect As System.Windows.Forms.CheckBox
    Friend WithEvents lvwstudent As System.Windows.Forms.ListView
    Friend WithEvents coladmin_no As System.Windows.Forms.ColumnHeader
    Friend WithEvents colname As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbClass As System.Windows.Forms.ComboBox
    Friend WithEvents PromotionDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbNextClass As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbPromotionType As System.Windows.Forms.ComboBox
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrProcess As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
End Class
