<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSystemParameters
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
        Me.dgvParameters = New System.Windows.Forms.DataGridView
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmFieldName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmNumeric = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        CType(Me.dgvParameters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvParameters
        '
        Me.dgvParameters.AllowUserToAddRows = False
        Me.dgvParameters.AllowUserToDeleteRows = False
        Me.dgvParameters.AllowUserToOrderColumns = True
        Me.dgvParameters.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvParameters.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvParameters.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmDesc, Me.clmValue, Me.clmFieldName, Me.clmNumeric})
        Me.dgvParameters.Location = New System.Drawing.Point(12, 47)
        Me.dgvParameters.Name = "dgvParameters"
        Me.dgvParameters.Size = New System.Drawing.Size(706, 445)
        Me.dgvParameters.TabIndex = 222
        '
        'clmDesc
        '
        Me.clmDesc.HeaderText = "Parameter Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.ReadOnly = True
        Me.clmDesc.Width = 300
        '
        'clmValue
        '
        Me.clmValue.HeaderText = "Parameter Value"
        Me.clmValue.Name = "clmValue"
        Me.clmValue.Width = 300
        '
        'clmFieldName
        '
        Me.clmFieldName.HeaderText = "Field Name"
        Me.clmFieldName.Name = "clmFieldName"
        Me.clmFieldName.Visible = False
        Me.clmFieldName.Width = 50
        '
        'clmNumeric
        '
        Me.clmNumeric.HeaderText = "Numeric Check"
        Me.clmNumeric.Name = "clmNumeric"
        Me.clmNumeric.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmNumeric.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmNumeric.Visible = False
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
        Me.tbrButtons.Size = New System.Drawing.Size(730, 26)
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
        'frmSystemParameters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(730, 504)
        Me.Controls.Add(Me.tbrButtons)
        Me.Controls.Add(Me.dgvParameters)
        Me.Name = "frmSystemParameters"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inventory Parameters Settings"
        CType(Me.dgvParameters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvParameters As System.Windows.Forms.DataGridView
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFieldName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmNumeric As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
End Class
