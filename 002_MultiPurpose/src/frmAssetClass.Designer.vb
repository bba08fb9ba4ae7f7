<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssetClass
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
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnAction = New System.Windows.Forms.Button
        Me.btnList = New System.Windows.Forms.Button
        Me.txtDesc = New System.Windows.Forms.TextBox
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtDepLife = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbDepreciate = New System.Windows.Forms.ComboBox
        Me.lblDepreciate = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(205, 134)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 23)
        Me.btnClose.TabIndex = 174
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnAction
        '
        Me.btnAction.Location = New System.Drawing.Point(129, 134)
        Me.btnAction.Name = "btnAction"
        Me.btnAction.Size = New System.Drawing.Size(68, 23)
        Me.btnAction.TabIndex = 173
        Me.btnAction.Text = "ADD"
        Me.btnAction.UseVisualStyleBackColor = True
        Me.btnAction.Visible = False
        '
        'btnList
        '
        Me.btnList.Location = New System.Drawing.Point(285, 134)
        Me.btnList.Name = "btnList"
        Me.btnList.Size = New System.Drawing.Size(110, 23)
        Me.btnList.TabIndex = 172
        Me.btnList.Text = "List Asset Classes"
        Me.btnList.UseVisualStyleBackColor = True
        '
        'txtDesc
        '
        Me.txtDesc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesc.Location = New System.Drawing.Point(157, 38)
        Me.txtDesc.MaxLength = 50
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(242, 20)
        Me.txtDesc.TabIndex = 171
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(157, 15)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(157, 20)
        Me.txtCode.TabIndex = 170
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 13)
        Me.Label3.TabIndex = 169
        Me.Label3.Text = "Asset Class Description"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 168
        Me.Label2.Text = "Asset Class Code"
        '
        'txtDepLife
        '
        Me.txtDepLife.Location = New System.Drawing.Point(157, 84)
        Me.txtDepLife.Name = "txtDepLife"
        Me.txtDepLife.ReadOnly = True
        Me.txtDepLife.Size = New System.Drawing.Size(97, 20)
        Me.txtDepLife.TabIndex = 176
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 13)
        Me.Label1.TabIndex = 175
        Me.Label1.Text = "Depreciation Life( in months)"
        '
        'cmbDepreciate
        '
        Me.cmbDepreciate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDepreciate.FormattingEnabled = True
        Me.cmbDepreciate.Items.AddRange(New Object() {"Yes", "No"})
        Me.cmbDepreciate.Location = New System.Drawing.Point(157, 61)
        Me.cmbDepreciate.Name = "cmbDepreciate"
        Me.cmbDepreciate.Size = New System.Drawing.Size(97, 21)
        Me.cmbDepreciate.TabIndex = 178
        '
        'lblDepreciate
        '
        Me.lblDepreciate.AutoSize = True
        Me.lblDepreciate.Location = New System.Drawing.Point(6, 66)
        Me.lblDepreciate.Name = "lblDepreciate"
        Me.lblDepreciate.Size = New System.Drawing.Size(113, 13)
        Me.lblDepreciate.TabIndex = 179
        Me.lblDepreciate.Text = "Is Asset Depreciatable"
        '
        'frmAssetClass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 174)
        Me.Controls.Add(Me.cmbDepreciate)
        Me.Controls.Add(Me.lblDepreciate)
        Me.Controls.Add(Me.txtDepLife)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnAction)
        Me.Controls.Add(Me.btnList)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.MaximizeBox = False
        Me.Name = "frmAssetClass"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Asset Class Management"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnAction As System.Windows.Forms.Button
    Friend WithEvents btnList As System.Windows.Forms.Button
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDepLife As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbDepreciate As System.Windows.Forms.ComboBox
    Friend WithEvents lblDepreciate As System.Windows.Forms.Label
End Class
