<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRemittanceSetup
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
        Me.cmbOfferingType = New System.Windows.Forms.ComboBox
        Me.lblMember = New System.Windows.Forms.Label
        Me.cmbBranchType = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPercentage = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmbOfferingType
        '
        Me.cmbOfferingType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOfferingType.DropDownWidth = 500
        Me.cmbOfferingType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOfferingType.FormattingEnabled = True
        Me.cmbOfferingType.Location = New System.Drawing.Point(128, 25)
        Me.cmbOfferingType.Name = "cmbOfferingType"
        Me.cmbOfferingType.Size = New System.Drawing.Size(207, 24)
        Me.cmbOfferingType.TabIndex = 277
        '
        'lblMember
        '
        Me.lblMember.AutoSize = True
        Me.lblMember.Location = New System.Drawing.Point(12, 30)
        Me.lblMember.Name = "lblMember"
        Me.lblMember.Size = New System.Drawing.Size(71, 13)
        Me.lblMember.TabIndex = 276
        Me.lblMember.Text = "Offering Type"
        '
        'cmbBranchType
        '
        Me.cmbBranchType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBranchType.DropDownWidth = 500
        Me.cmbBranchType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBranchType.FormattingEnabled = True
        Me.cmbBranchType.Location = New System.Drawing.Point(128, 52)
        Me.cmbBranchType.Name = "cmbBranchType"
        Me.cmbBranchType.Size = New System.Drawing.Size(207, 24)
        Me.cmbBranchType.TabIndex = 279
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 13)
        Me.Label1.TabIndex = 278
        Me.Label1.Text = "Church Branch Type"
        '
        'txtPercentage
        '
        Me.txtPercentage.BackColor = System.Drawing.SystemColors.Window
        Me.txtPercentage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPercentage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercentage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPercentage.Location = New System.Drawing.Point(128, 80)
        Me.txtPercentage.Name = "txtPercentage"
        Me.txtPercentage.Size = New System.Drawing.Size(140, 20)
        Me.txtPercentage.TabIndex = 281
        Me.txtPercentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 13)
        Me.Label5.TabIndex = 280
        Me.Label5.Text = "Percentage"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(234, 117)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 23)
        Me.btnClose.TabIndex = 283
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(158, 117)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(68, 23)
        Me.btnUpdate.TabIndex = 282
        Me.btnUpdate.Text = "UPDATE"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'frmRemittanceSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(346, 165)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.txtPercentage)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbBranchType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbOfferingType)
        Me.Controls.Add(Me.lblMember)
        Me.Name = "frmRemittanceSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Remittance Setup Management"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbOfferingType As System.Windows.Forms.ComboBox
    Friend WithEvents lblMember As System.Windows.Forms.Label
    Friend WithEvents cmbBranchType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPercentage As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
End Class
