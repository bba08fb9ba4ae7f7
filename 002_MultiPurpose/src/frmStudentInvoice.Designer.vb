<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStudentInvoice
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
        Me.lblterm = New System.Windows.Forms.Label
        Me.cmbTerm = New System.Windows.Forms.ComboBox
        Me.cmbClass = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkselect = New System.Windows.Forms.CheckBox
        Me.lvwStudent = New System.Windows.Forms.ListView
        Me.clmadmin_no = New System.Windows.Forms.ColumnHeader
        Me.clmst_name = New System.Windows.Forms.ColumnHeader
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrNew = New System.Windows.Forms.ToolBarButton
        Me.tbrPrint = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        Me.SuspendLayout()
        '
        'lblterm
        '
        Me.lblterm.AutoSize = True
        Me.lblterm.BackColor = System.Drawing.Color.Transparent
        Me.lblterm.Location = New System.Drawing.Point(11, 77)
        Me.lblterm.Name = "lblterm"
        Me.lblterm.Size = New System.Drawing.Size(31, 13)
        Me.lblterm.TabIndex = 96
        Me.lblterm.Text = "Term"
        '
        'cmbTerm
        '
        Me.cmbTerm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTerm.FormattingEnabled = True
        Me.cmbTerm.Items.AddRange(New Object() {"1ST", "2ND", "3RD"})
        Me.cmbTerm.Location = New System.Drawing.Point(81, 71)
        Me.cmbTerm.Name = "cmbTerm"
        Me.cmbTerm.Size = New System.Drawing.Size(121, 21)
        Me.cmbTerm.TabIndex = 95
        '
        'cmbClass
        '
        Me.cmbClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClass.FormattingEnabled = True
        Me.cmbClass.Location = New System.Drawing.Point(81, 44)
        Me.cmbClass.Name = "cmbClass"
        Me.cmbClass.Size = New System.Drawing.Size(121, 21)
        Me.cmbClass.TabIndex = 94
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(11, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 93
        Me.Label1.Text = "Select Class"
        '
        'chkselect
        '
        Me.chkselect.AutoSize = True
        Me.chkselect.BackColor = System.Drawing.Color.Transparent
        Me.chkselect.Location = New System.Drawing.Point(17, 115)
        Me.chkselect.Name = "chkselect"
        Me.chkselect.Size = New System.Drawing.Size(70, 17)
        Me.chkselect.TabIndex = 92
        Me.chkselect.Text = "Select All"
        Me.chkselect.UseVisualStyleBackColor = False
        '
        'lvwStudent
        '
        Me.lvwStudent.CheckBoxes = True
        Me.lvwStudent.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmadmin_no, Me.clmst_name})
        Me.lvwStudent.FullRowSelect = True
        Me.lvwStudent.GridLines = True
        Me.lvwStudent.HoverSelection = True
        Me.lvwStudent.Location = New System.Drawing.Point(12, 140)
        Me.lvwStudent.Name = "lvwStudent"
        Me.lvwStudent.Size = New System.Drawing.Size(554, 391)
        Me.lvwStudent.TabIndex = 91
        Me.lvwStudent.UseCompatibleStateImageBehavior = False
        Me.lvwStudent.View = System.Windows.Forms.View.Details
        '
        'clmadmin_no
        '
        Me.clmadmin_no.Text = "Admission No"
        Me.clmadmin_no.Width = 181
        '
        'clmst_name
        '
        Me.clmst_name.Text = "Student's Name"
        Me.clmst_name.Width = 366
        '
        'tbrButtons
        '
        Me.tbrButtons.AutoSize = False
        Me.tbrButtons.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrNew, Me.tbrPrint, Me.tbrClose})
        Me.tbrButtons.ButtonSize = New System.Drawing.Size(5, 12)
        Me.tbrButtons.DropDownArrows = True
        Me.tbrButtons.Location = New System.Drawing.Point(0, 0)
        Me.tbrButtons.Name = "tbrButtons"
        Me.tbrButtons.ShowToolTips = True
        Me.tbrButtons.Size = New System.Drawing.Size(567, 26)
        Me.tbrButtons.TabIndex = 272
        Me.tbrButtons.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'tbrNew
        '
        Me.tbrNew.ImageIndex = 4
        Me.tbrNew.Name = "tbrNew"
        Me.tbrNew.Text = "New Invoice"
        '
        'tbrPrint
        '
        Me.tbrPrint.ImageIndex = 3
        Me.tbrPrint.Name = "tbrPrint"
        Me.tbrPrint.Text = "Print Invoice"
        '
        'tbrClose
        '
        Me.tbrClose.ImageIndex = 2
        Me.tbrClose.Name = "tbrClose"
        Me.tbrClose.Text = "Close"
        '
        'frmStudentInvoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(567, 533)
        Me.Controls.Add(Me.tbrButtons)
        Me.Controls.Add(Me.lblterm)
        Me.Controls.Add(Me.cmbTerm)
        Me.Controls.Add(Me.cmbClass)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkselect)
        Me.Controls.Add(Me.lvwStudent)
        Me.Name = "frmStudentInvoice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Students Invoices"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblterm As System.Windows.Forms.Label
    Friend WithEvents cmbTerm As System.Windows.Forms.ComboBox
    Friend WithEvents cmbClass As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkselect As System.Windows.Forms.CheckBox
    Friend WithEvents lvwStudent As System.Windows.Forms.ListView
    Friend WithEvents clmadmin_no As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmst_name As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrNew As System.Windows.Forms.ToolBarButton
End Class
