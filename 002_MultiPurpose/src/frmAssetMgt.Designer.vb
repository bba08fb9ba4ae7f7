<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssetMgt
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
        Me.btnLookup = New System.Windows.Forms.Button
        Me.txtAssetNumber = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CmbAssetClass = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtCostOfPurchase = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtComponents = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        Me.tbrNew = New System.Windows.Forms.ToolBarButton
        Me.txtRevaluation = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDepreciation = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtNBV = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDetails = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbFALedger = New System.Windows.Forms.ComboBox
        Me.lblFALedger = New System.Windows.Forms.Label
        Me.cmbAccumLedger = New System.Windows.Forms.ComboBox
        Me.lblAccumLedger = New System.Windows.Forms.Label
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(316, 31)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 164
        Me.btnLookup.Text = "---"
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'txtAssetNumber
        '
        Me.txtAssetNumber.Location = New System.Drawing.Point(121, 33)
        Me.txtAssetNumber.Name = "txtAssetNumber"
        Me.txtAssetNumber.Size = New System.Drawing.Size(188, 20)
        Me.txtAssetNumber.TabIndex = 162
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 163
        Me.Label1.Text = "Asset Number"
        '
        'CmbAssetClass
        '
        Me.CmbAssetClass.FormattingEnabled = True
        Me.CmbAssetClass.Location = New System.Drawing.Point(121, 80)
        Me.CmbAssetClass.Name = "CmbAssetClass"
        Me.CmbAssetClass.Size = New System.Drawing.Size(217, 21)
        Me.CmbAssetClass.TabIndex = 171
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 172
        Me.Label2.Text = "Asset Class"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 174
        Me.Label3.Text = "Date of Purchase"
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(121, 106)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(150, 20)
        Me.dtpDate.TabIndex = 173
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescription.Location = New System.Drawing.Point(121, 57)
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(217, 20)
        Me.txtDescription.TabIndex = 192
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 59)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(89, 13)
        Me.Label8.TabIndex = 191
        Me.Label8.Text = "Asset Description"
        '
        'txtCostOfPurchase
        '
        Me.txtCostOfPurchase.BackColor = System.Drawing.SystemColors.Window
        Me.txtCostOfPurchase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCostOfPurchase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCostOfPurchase.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCostOfPurchase.Location = New System.Drawing.Point(121, 129)
        Me.txtCostOfPurchase.Name = "txtCostOfPurchase"
        Me.txtCostOfPurchase.Size = New System.Drawing.Size(150, 20)
        Me.txtCostOfPurchase.TabIndex = 194
        Me.txtCostOfPurchase.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 134)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 193
        Me.Label5.Text = "Cost Of Purchase"
        '
        'txtComponents
        '
        Me.txtComponents.BackColor = System.Drawing.SystemColors.Window
        Me.txtComponents.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComponents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComponents.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComponents.Location = New System.Drawing.Point(121, 151)
        Me.txtComponents.Name = "txtComponents"
        Me.txtComponents.ReadOnly = True
        Me.txtComponents.Size = New System.Drawing.Size(150, 20)
        Me.txtComponents.TabIndex = 196
        Me.txtComponents.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 176)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 13)
        Me.Label4.TabIndex = 195
        Me.Label4.Text = "Depreciation to Date"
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
        Me.tbrButtons.Size = New System.Drawing.Size(602, 26)
        Me.tbrButtons.TabIndex = 232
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
        'txtRevaluation
        '
        Me.txtRevaluation.BackColor = System.Drawing.SystemColors.Window
        Me.txtRevaluation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRevaluation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevaluation.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRevaluation.Location = New System.Drawing.Point(121, 196)
        Me.txtRevaluation.Name = "txtRevaluation"
        Me.txtRevaluation.ReadOnly = True
        Me.txtRevaluation.Size = New System.Drawing.Size(150, 20)
        Me.txtRevaluation.TabIndex = 236
        Me.txtRevaluation.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 200)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 13)
        Me.Label6.TabIndex = 235
        Me.Label6.Text = "Current Revaluation"
        '
        'txtDepreciation
        '
        Me.txtDepreciation.BackColor = System.Drawing.SystemColors.Window
        Me.txtDepreciation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDepreciation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDepreciation.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDepreciation.Location = New System.Drawing.Point(121, 173)
        Me.txtDepreciation.Name = "txtDepreciation"
        Me.txtDepreciation.ReadOnly = True
        Me.txtDepreciation.Size = New System.Drawing.Size(150, 20)
        Me.txtDepreciation.TabIndex = 234
        Me.txtDepreciation.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 157)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 13)
        Me.Label7.TabIndex = 233
        Me.Label7.Text = "Components"
        '
        'txtNBV
        '
        Me.txtNBV.BackColor = System.Drawing.SystemColors.Window
        Me.txtNBV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNBV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNBV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNBV.Location = New System.Drawing.Point(121, 219)
        Me.txtNBV.Name = "txtNBV"
        Me.txtNBV.ReadOnly = True
        Me.txtNBV.Size = New System.Drawing.Size(150, 20)
        Me.txtNBV.TabIndex = 238
        Me.txtNBV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 223)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(82, 13)
        Me.Label9.TabIndex = 237
        Me.Label9.Text = "Net Book Value"
        '
        'txtDetails
        '
        Me.txtDetails.BackColor = System.Drawing.SystemColors.Window
        Me.txtDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDetails.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDetails.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDetails.Location = New System.Drawing.Point(316, 134)
        Me.txtDetails.Multiline = True
        Me.txtDetails.Name = "txtDetails"
        Me.txtDetails.Size = New System.Drawing.Size(274, 102)
        Me.txtDetails.TabIndex = 240
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(380, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(135, 13)
        Me.Label10.TabIndex = 239
        Me.Label10.Text = "Full Asset Details (Optional)"
        '
        'cmbFALedger
        '
        Me.cmbFALedger.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFALedger.FormattingEnabled = True
        Me.cmbFALedger.Location = New System.Drawing.Point(184, 254)
        Me.cmbFALedger.Name = "cmbFALedger"
        Me.cmbFALedger.Size = New System.Drawing.Size(406, 21)
        Me.cmbFALedger.Sorted = True
        Me.cmbFALedger.TabIndex = 242
        '
        'lblFALedger
        '
        Me.lblFALedger.AutoSize = True
        Me.lblFALedger.Location = New System.Drawing.Point(3, 257)
        Me.lblFALedger.Name = "lblFALedger"
        Me.lblFALedger.Size = New System.Drawing.Size(103, 13)
        Me.lblFALedger.TabIndex = 241
        Me.lblFALedger.Text = "Fixed Asset Leadger"
        '
        'cmbAccumLedger
        '
        Me.cmbAccumLedger.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAccumLedger.FormattingEnabled = True
        Me.cmbAccumLedger.Location = New System.Drawing.Point(184, 279)
        Me.cmbAccumLedger.Name = "cmbAccumLedger"
        Me.cmbAccumLedger.Size = New System.Drawing.Size(406, 21)
        Me.cmbAccumLedger.Sorted = True
        Me.cmbAccumLedger.TabIndex = 244
        '
        'lblAccumLedger
        '
        Me.lblAccumLedger.AutoSize = True
        Me.lblAccumLedger.Location = New System.Drawing.Point(3, 282)
        Me.lblAccumLedger.Name = "lblAccumLedger"
        Me.lblAccumLedger.Size = New System.Drawing.Size(168, 13)
        Me.lblAccumLedger.TabIndex = 243
        Me.lblAccumLedger.Text = "Accumulated Depreciation Ledger"
        '
        'txtStatus
        '
        Me.txtStatus.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatus.Location = New System.Drawing.Point(383, 51)
        Me.txtStatus.MaxLength = 50
        Me.txtStatus.Multiline = True
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(172, 37)
        Me.txtStatus.TabIndex = 245
        Me.txtStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(384, 30)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(170, 16)
        Me.Label36.TabIndex = 246
        Me.Label36.Text = "FIXED ASSET STATUS"
        '
        'frmAssetMgt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 305)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.cmbAccumLedger)
        Me.Controls.Add(Me.lblAccumLedger)
        Me.Controls.Add(Me.cmbFALedger)
        Me.Controls.Add(Me.lblFALedger)
        Me.Controls.Add(Me.txtDetails)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtNBV)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtRevaluation)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtDepreciation)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tbrButtons)
        Me.Controls.Add(Me.txtComponents)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtCostOfPurchase)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CmbAssetClass)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.txtAssetNumber)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.Name = "frmAssetMgt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fixed Asset Management"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents txtAssetNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbAssetClass As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCostOfPurchase As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtComponents As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtRevaluation As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDepreciation As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNBV As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDetails As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbFALedger As System.Windows.Forms.ComboBox
    Friend WithEvents lblFALedger As System.Windows.Forms.Label
    Friend WithEvents cmbAccumLedger As System.Windows.Forms.ComboBox
    Friend WithEvents lblAccumLedger As System.Windows.Forms.Label
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
End Class
