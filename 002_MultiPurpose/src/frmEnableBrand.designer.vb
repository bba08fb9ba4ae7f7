Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnableBrand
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
        Me.dgvBrand = New System.Windows.Forms.DataGridView
        Me.clmUsers = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmBrand = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        CType(Me.dgvBrand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvBrand
        '
        Me.dgvBrand.AllowUserToAddRows = False
        Me.dgvBrand.AllowUserToDeleteRows = False
        Me.dgvBrand.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvBrand.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBrand.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmUsers, Me.clmBrand})
        Me.dgvBrand.Location = New System.Drawing.Point(9, 32)
        Me.dgvBrand.Name = "dgvBrand"
        Me.dgvBrand.Size = New System.Drawing.Size(594, 312)
        Me.dgvBrand.TabIndex = 181
        '
        'clmUsers
        '
        Me.clmUsers.HeaderText = "Users"
        Me.clmUsers.Name = "clmUsers"
        Me.clmUsers.ReadOnly = True
        Me.clmUsers.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmUsers.Width = 300
        '
        'clmBrand
        '
        Me.clmBrand.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.clmBrand.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmBrand.HeaderText = "Brand"
        Me.clmBrand.Name = "clmBrand"
        Me.clmBrand.ToolTipText = "Select Brand"
        Me.clmBrand.Width = 250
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
        Me.tbrButtons.Size = New System.Drawing.Size(606, 26)
        Me.tbrButtons.TabIndex = 232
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
        'frmEnableBrand
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(606, 347)
        Me.Controls.Add(Me.tbrButtons)
        Me.Controls.Add(Me.dgvBrand)
        Me.Name = "frmEnableBrand"
        Me.Text = "Enable Brand Restriction"
        CType(Me.dgvBrand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvBrand As System.Windows.Forms.DataGridView
    Friend WithEvents clmUsers As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBrand As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
End Class
