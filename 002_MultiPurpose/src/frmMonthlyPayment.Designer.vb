<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMonthlyPayment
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        Me.tbrNew = New System.Windows.Forms.ToolBarButton
        Me.dgvMonthlyPayment = New System.Windows.Forms.DataGridView
        Me.clmStaff = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.clmPayItem = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.clmAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnLookup = New System.Windows.Forms.Button
        Me.txtTransNo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.dtpTransDate = New System.Windows.Forms.DateTimePicker
        CType(Me.dgvMonthlyPayment, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.tbrButtons.Size = New System.Drawing.Size(624, 26)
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
        'tbrNew
        '
        Me.tbrNew.ImageIndex = 4
        Me.tbrNew.Name = "tbrNew"
        Me.tbrNew.Text = "New"
        '
        'dgvMonthlyPayment
        '
        Me.dgvMonthlyPayment.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMonthlyPayment.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvMonthlyPayment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMonthlyPayment.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmStaff, Me.clmPayItem, Me.clmAmount})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMonthlyPayment.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvMonthlyPayment.Location = New System.Drawing.Point(8, 95)
        Me.dgvMonthlyPayment.Name = "dgvMonthlyPayment"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMonthlyPayment.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvMonthlyPayment.Size = New System.Drawing.Size(615, 370)
        Me.dgvMonthlyPayment.TabIndex = 290
        '
        'clmStaff
        '
        Me.clmStaff.HeaderText = "Staff"
        Me.clmStaff.Name = "clmStaff"
        Me.clmStaff.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmStaff.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.clmStaff.Width = 220
        '
        'clmPayItem
        '
        Me.clmPayItem.HeaderText = "Payroll Item"
        Me.clmPayItem.Name = "clmPayItem"
        Me.clmPayItem.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmPayItem.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.clmPayItem.Width = 200
        '
        'clmAmount
        '
        Me.clmAmount.HeaderText = "Amount"
        Me.clmAmount.Name = "clmAmount"
        Me.clmAmount.Width = 150
        '
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(228, 33)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 286
        Me.btnLookup.Text = "---"
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'txtTransNo
        '
        Me.txtTransNo.Location = New System.Drawing.Point(72, 35)
        Me.txtTransNo.Name = "txtTransNo"
        Me.txtTransNo.Size = New System.Drawing.Size(154, 20)
        Me.txtTransNo.TabIndex = 285
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 287
        Me.Label1.Text = "Trans No"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(6, 62)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(60, 13)
        Me.lblDate.TabIndex = 300
        Me.lblDate.Text = "Trans Date"
        '
        'dtpTransDate
        '
        Me.dtpTransDate.Location = New System.Drawing.Point(72, 58)
        Me.dtpTransDate.Name = "dtpTransDate"
        Me.dtpTransDate.Size = New System.Drawing.Size(154, 20)
        Me.dtpTransDate.TabIndex = 299
        '
        'frmMonthlyPayment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 468)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.dtpTransDate)
        Me.Controls.Add(Me.dgvMonthlyPayment)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.txtTransNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbrButtons)
        Me.Name = "frmMonthlyPayment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Monthly Payments / Deductions"
        CType(Me.dgvMonthlyPayment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents dgvMonthlyPayment As System.Windows.Forms.DataGridView
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents txtTransNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpTransDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents clmStaff As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmPayItem As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmAmount As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
