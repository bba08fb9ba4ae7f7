<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssetComponent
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
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        Me.tbrNew = New System.Windows.Forms.ToolBarButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCompNumber = New System.Windows.Forms.TextBox
        Me.btnLookup = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtAssetNumber = New System.Windows.Forms.TextBox
        Me.btnAssetLookup = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtAssetDesc = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtCompCost = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'tbrButtons
        '
        Me.tbrButtons.AutoSize = False
        Me.tbrButtons.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrSave, Me.tbrDelete, Me.tbrClose, Me.tbrNew})
        Me.tbrButtons.ButtonSize = New System.Drawing.Size(5, 12)
        Me.tbrButtons.DropDownArrows = True
        Me.tbrButtons.Location = New System.Drawing.Point(0, 0)
        Me.tbrButtons.Name = "tbrButtons"
        Me.tbrButtons.ShowToolTips = True
        Me.tbrButtons.Size = New System.Drawing.Size(370, 26)
        Me.tbrButtons.TabIndex = 0
        Me.tbrButtons.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'tbrSave
        '
        Me.tbrSave.ImageIndex = 0
        Me.tbrSave.Name = "tbrSave"
        Me.tbrSave.Text = "Save"
        '
        'tbrDelete
        '
        Me.tbrDelete.ImageIndex = 1
        Me.tbrDelete.Name = "tbrDelete"
        Me.tbrDelete.Text = "Delete"
        '
        'tbrClose
        '
        Me.tbrClose.ImageIndex = 2
        Me.tbrClose.Name = "tbrClose"
        Me.tbrClose.Text = "Close"
        '
        'tbrNew
        '
        Me.tbrNew.ImageIndex = 4
        Me.tbrNew.Name = "tbrNew"
        Me.tbrNew.Text = "New"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Component Number"
        '
        'txtCompNumber
        '
        Me.txtCompNumber.Location = New System.Drawing.Point(131, 33)
        Me.txtCompNumber.Name = "txtCompNumber"
        Me.txtCompNumber.Size = New System.Drawing.Size(188, 20)
        Me.txtCompNumber.TabIndex = 2
        '
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(326, 31)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 3
        Me.btnLookup.Text = "---"
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Asset Number"
        '
        'txtAssetNumber
        '
        Me.txtAssetNumber.Location = New System.Drawing.Point(131, 59)
        Me.txtAssetNumber.Name = "txtAssetNumber"
        Me.txtAssetNumber.Size = New System.Drawing.Size(188, 20)
        Me.txtAssetNumber.TabIndex = 5
        '
        'btnAssetLookup
        '
        Me.btnAssetLookup.Location = New System.Drawing.Point(326, 57)
        Me.btnAssetLookup.Name = "btnAssetLookup"
        Me.btnAssetLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnAssetLookup.TabIndex = 6
        Me.btnAssetLookup.Text = "---"
        Me.btnAssetLookup.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Asset Description"
        '
        'txtAssetDesc
        '
        Me.txtAssetDesc.Location = New System.Drawing.Point(131, 85)
        Me.txtAssetDesc.Name = "txtAssetDesc"
        Me.txtAssetDesc.Size = New System.Drawing.Size(217, 20)
        Me.txtAssetDesc.TabIndex = 8
        Me.txtAssetDesc.ReadOnly = True
        Me.txtAssetDesc.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Component Description"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(131, 111)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(217, 20)
        Me.txtDescription.TabIndex = 10
        Me.txtDescription.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescription.MaxLength = 50
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 140)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Component Date"
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(131, 137)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(150, 20)
        Me.dtpDate.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 166)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Component Cost"
        '
        'txtCompCost
        '
        Me.txtCompCost.Location = New System.Drawing.Point(131, 163)
        Me.txtCompCost.Name = "txtCompCost"
        Me.txtCompCost.Size = New System.Drawing.Size(150, 20)
        Me.txtCompCost.TabIndex = 14
        Me.txtCompCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmAssetComponent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(370, 200)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCompNumber)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtAssetNumber)
        Me.Controls.Add(Me.btnAssetLookup)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtAssetDesc)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtCompCost)
        Me.Controls.Add(Me.tbrButtons)
        Me.MaximizeBox = False
        Me.Name = "frmAssetComponent"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fixed Asset Components"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCompNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAssetNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnAssetLookup As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAssetDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCompCost As System.Windows.Forms.TextBox
End Class
