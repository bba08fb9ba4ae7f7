<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalaryLevel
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tbrButtons = New System.Windows.Forms.ToolBar()
        Me.tbrSave = New System.Windows.Forms.ToolBarButton()
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton()
        Me.tbrClose = New System.Windows.Forms.ToolBarButton()
        Me.txtSalaryLevelDesc = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnLookup = New System.Windows.Forms.Button()
        Me.txtSalaryLevelCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvSalaryLevel = New System.Windows.Forms.DataGridView()
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPayItem = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmAnualAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvSalaryLevel, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.tbrButtons.Size = New System.Drawing.Size(754, 26)
        Me.tbrButtons.TabIndex = 274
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
        'txtSalaryLevelDesc
        '
        Me.txtSalaryLevelDesc.Location = New System.Drawing.Point(132, 62)
        Me.txtSalaryLevelDesc.MaxLength = 50
        Me.txtSalaryLevelDesc.Name = "txtSalaryLevelDesc"
        Me.txtSalaryLevelDesc.Size = New System.Drawing.Size(264, 20)
        Me.txtSalaryLevelDesc.TabIndex = 282
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 13)
        Me.Label4.TabIndex = 283
        Me.Label4.Text = "Salary Level Description"
        '
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(294, 35)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 280
        Me.btnLookup.Text = "---"
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'txtSalaryLevelCode
        '
        Me.txtSalaryLevelCode.Location = New System.Drawing.Point(132, 38)
        Me.txtSalaryLevelCode.Name = "txtSalaryLevelCode"
        Me.txtSalaryLevelCode.Size = New System.Drawing.Size(154, 20)
        Me.txtSalaryLevelCode.TabIndex = 279
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 281
        Me.Label1.Text = "Salary Level Code"
        '
        'dgvSalaryLevel
        '
        Me.dgvSalaryLevel.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSalaryLevel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSalaryLevel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSalaryLevel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSN, Me.clmPayItem, Me.clmAnualAmount})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSalaryLevel.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvSalaryLevel.Location = New System.Drawing.Point(8, 98)
        Me.dgvSalaryLevel.Name = "dgvSalaryLevel"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSalaryLevel.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvSalaryLevel.Size = New System.Drawing.Size(744, 297)
        Me.dgvSalaryLevel.TabIndex = 284
        '
        'clmSN
        '
        Me.clmSN.HeaderText = "SN"
        Me.clmSN.Name = "clmSN"
        Me.clmSN.ReadOnly = True
        '
        'clmPayItem
        '
        Me.clmPayItem.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.clmPayItem.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmPayItem.HeaderText = "Pay Item"
        Me.clmPayItem.Name = "clmPayItem"
        Me.clmPayItem.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmPayItem.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.clmPayItem.Width = 350
        '
        'clmAnualAmount
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmAnualAmount.DefaultCellStyle = DataGridViewCellStyle4
        Me.clmAnualAmount.HeaderText = "Anual Amount"
        Me.clmAnualAmount.Name = "clmAnualAmount"
        Me.clmAnualAmount.Width = 250
        '
        'frmSalaryLevel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(754, 399)
        Me.Controls.Add(Me.dgvSalaryLevel)
        Me.Controls.Add(Me.txtSalaryLevelDesc)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.txtSalaryLevelCode)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbrButtons)
        Me.MaximizeBox = False
        Me.Name = "frmSalaryLevel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Salary Level"
        CType(Me.dgvSalaryLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtSalaryLevelDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents txtSalaryLevelCode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvSalaryLevel As System.Windows.Forms.DataGridView
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPayItem As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmAnualAmount As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
