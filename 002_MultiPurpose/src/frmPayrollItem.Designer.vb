<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPayrollItem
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
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        Me.btnLookup = New System.Windows.Forms.Button
        Me.txtPayItemCode = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPayItemDesc = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbPayItemType = New System.Windows.Forms.ComboBox
        Me.frmst_reg = New System.Windows.Forms.Label
        Me.cmbGLAccount = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'tbrButtons
        '
        Me.tbrButtons.AutoSize = False
        Me.tbrButtons.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrSave, Me.tbrDelete, Me.tbrClose})
        Me.tbrButtons.ButtonSize = New System.Drawing.Size(5, 12)
        Me.tbrButtons.DropDownArrows = True
        Me.tbrButtons.Location = New System.Drawing.Point(0, 0)
        Me.tbrButtons.Name = "tbrButtons"
        Me.tbrButtons.ShowToolTips = True
        Me.tbrButtons.Size = New System.Drawing.Size(396, 26)
        Me.tbrButtons.TabIndex = 273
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
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(276, 39)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 275
        Me.btnLookup.Text = "---"
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'txtPayItemCode
        '
        Me.txtPayItemCode.Location = New System.Drawing.Point(114, 42)
        Me.txtPayItemCode.Name = "txtPayItemCode"
        Me.txtPayItemCode.Size = New System.Drawing.Size(154, 20)
        Me.txtPayItemCode.TabIndex = 274
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 276
        Me.Label1.Text = "Pay Item Code"
        '
        'txtPayItemDesc
        '
        Me.txtPayItemDesc.Location = New System.Drawing.Point(114, 66)
        Me.txtPayItemDesc.MaxLength = 50
        Me.txtPayItemDesc.Name = "txtPayItemDesc"
        Me.txtPayItemDesc.Size = New System.Drawing.Size(264, 20)
        Me.txtPayItemDesc.TabIndex = 277
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 13)
        Me.Label4.TabIndex = 278
        Me.Label4.Text = "Pay Item Description"
        '
        'cmbPayItemType
        '
        Me.cmbPayItemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPayItemType.FormattingEnabled = True
        Me.cmbPayItemType.Items.AddRange(New Object() {"Payment", "Deduction"})
        Me.cmbPayItemType.Location = New System.Drawing.Point(114, 90)
        Me.cmbPayItemType.Name = "cmbPayItemType"
        Me.cmbPayItemType.Size = New System.Drawing.Size(119, 21)
        Me.cmbPayItemType.TabIndex = 279
        '
        'frmst_reg
        '
        Me.frmst_reg.AutoSize = True
        Me.frmst_reg.Location = New System.Drawing.Point(4, 94)
        Me.frmst_reg.Name = "frmst_reg"
        Me.frmst_reg.Size = New System.Drawing.Size(75, 13)
        Me.frmst_reg.TabIndex = 280
        Me.frmst_reg.Text = "Pay Item Type"
        '
        'cmbGLAccount
        '
        Me.cmbGLAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGLAccount.FormattingEnabled = True
        Me.cmbGLAccount.Location = New System.Drawing.Point(114, 114)
        Me.cmbGLAccount.Name = "cmbGLAccount"
        Me.cmbGLAccount.Size = New System.Drawing.Size(264, 21)
        Me.cmbGLAccount.Sorted = True
        Me.cmbGLAccount.TabIndex = 283
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 117)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 284
        Me.Label11.Text = "GL Account"
        '
        'frmPayrollItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(396, 142)
        Me.Controls.Add(Me.cmbGLAccount)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cmbPayItemType)
        Me.Controls.Add(Me.frmst_reg)
        Me.Controls.Add(Me.txtPayItemDesc)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.txtPayItemCode)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbrButtons)
        Me.Name = "frmPayrollItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Payroll Items"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents txtPayItemCode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPayItemDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbPayItemType As System.Windows.Forms.ComboBox
    Friend WithEvents frmst_reg As System.Windows.Forms.Label
    Friend WithEvents cmbGLAccount As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
