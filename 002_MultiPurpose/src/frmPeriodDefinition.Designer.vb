<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPeriodDefinition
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
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbPeriodType = New System.Windows.Forms.ComboBox
        Me.txtYear = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblNoOfPeriods = New System.Windows.Forms.Label
        Me.txtNoOfPeriods = New System.Windows.Forms.TextBox
        Me.dgvPeriods = New System.Windows.Forms.DataGridView
        Me.clmPeriodNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmStartDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmEndDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblPeriodNo = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnGridUpdate = New System.Windows.Forms.Button
        CType(Me.dgvPeriods, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(245, 528)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(65, 41)
        Me.btnClose.TabIndex = 87
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Location = New System.Drawing.Point(143, 528)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(84, 41)
        Me.btnUpdate.TabIndex = 86
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 109
        Me.Label4.Text = "Period Type"
        '
        'cmbPeriodType
        '
        Me.cmbPeriodType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPeriodType.FormattingEnabled = True
        Me.cmbPeriodType.Items.AddRange(New Object() {"12 Months", "Others"})
        Me.cmbPeriodType.Location = New System.Drawing.Point(91, 22)
        Me.cmbPeriodType.Name = "cmbPeriodType"
        Me.cmbPeriodType.Size = New System.Drawing.Size(148, 21)
        Me.cmbPeriodType.TabIndex = 110
        '
        'txtYear
        '
        Me.txtYear.Location = New System.Drawing.Point(358, 22)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(54, 20)
        Me.txtYear.TabIndex = 112
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(253, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 13)
        Me.Label2.TabIndex = 111
        Me.Label2.Text = "Accounting Year"
        '
        'lblNoOfPeriods
        '
        Me.lblNoOfPeriods.AutoSize = True
        Me.lblNoOfPeriods.Location = New System.Drawing.Point(12, 51)
        Me.lblNoOfPeriods.Name = "lblNoOfPeriods"
        Me.lblNoOfPeriods.Size = New System.Drawing.Size(73, 13)
        Me.lblNoOfPeriods.TabIndex = 113
        Me.lblNoOfPeriods.Text = "No Of Periods"
        Me.lblNoOfPeriods.Visible = False
        '
        'txtNoOfPeriods
        '
        Me.txtNoOfPeriods.Location = New System.Drawing.Point(91, 48)
        Me.txtNoOfPeriods.Name = "txtNoOfPeriods"
        Me.txtNoOfPeriods.Size = New System.Drawing.Size(93, 20)
        Me.txtNoOfPeriods.TabIndex = 114
        Me.txtNoOfPeriods.Visible = False
        '
        'dgvPeriods
        '
        Me.dgvPeriods.AllowUserToAddRows = False
        Me.dgvPeriods.AllowUserToDeleteRows = False
        Me.dgvPeriods.AllowUserToOrderColumns = True
        Me.dgvPeriods.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvPeriods.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPeriods.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmPeriodNo, Me.clmDesc, Me.clmStartDate, Me.clmEndDate})
        Me.dgvPeriods.Location = New System.Drawing.Point(12, 179)
        Me.dgvPeriods.Name = "dgvPeriods"
        Me.dgvPeriods.Size = New System.Drawing.Size(514, 341)
        Me.dgvPeriods.TabIndex = 223
        '
        'clmPeriodNo
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clmPeriodNo.DefaultCellStyle = DataGridViewCellStyle1
        Me.clmPeriodNo.HeaderText = "Period No"
        Me.clmPeriodNo.Name = "clmPeriodNo"
        Me.clmPeriodNo.ReadOnly = True
        Me.clmPeriodNo.Width = 60
        '
        'clmDesc
        '
        Me.clmDesc.HeaderText = "Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.ReadOnly = True
        Me.clmDesc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmDesc.Width = 150
        '
        'clmStartDate
        '
        Me.clmStartDate.HeaderText = "Start Date"
        Me.clmStartDate.Name = "clmStartDate"
        Me.clmStartDate.ReadOnly = True
        Me.clmStartDate.Width = 130
        '
        'clmEndDate
        '
        Me.clmEndDate.HeaderText = "End Date"
        Me.clmEndDate.Name = "clmEndDate"
        Me.clmEndDate.ReadOnly = True
        Me.clmEndDate.Width = 130
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(297, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 225
        Me.Label3.Text = "Start Date"
        '
        'dtpStartDate
        '
        Me.dtpStartDate.Location = New System.Drawing.Point(269, 119)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Size = New System.Drawing.Size(119, 20)
        Me.dtpStartDate.TabIndex = 224
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(426, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 227
        Me.Label1.Text = "End Date"
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Location = New System.Drawing.Point(398, 119)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(119, 20)
        Me.dtpEndDate.TabIndex = 226
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(114, 119)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(149, 20)
        Me.txtDescription.TabIndex = 228
        '
        'lblPeriodNo
        '
        Me.lblPeriodNo.AutoSize = True
        Me.lblPeriodNo.Location = New System.Drawing.Point(71, 122)
        Me.lblPeriodNo.Name = "lblPeriodNo"
        Me.lblPeriodNo.Size = New System.Drawing.Size(13, 13)
        Me.lblPeriodNo.TabIndex = 229
        Me.lblPeriodNo.Text = "1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(161, 97)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 230
        Me.Label5.Text = "Description"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(58, 97)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 231
        Me.Label6.Text = "Period No"
        '
        'btnGridUpdate
        '
        Me.btnGridUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGridUpdate.Location = New System.Drawing.Point(217, 145)
        Me.btnGridUpdate.Name = "btnGridUpdate"
        Me.btnGridUpdate.Size = New System.Drawing.Size(82, 28)
        Me.btnGridUpdate.TabIndex = 232
        Me.btnGridUpdate.Text = "Update Grid"
        Me.btnGridUpdate.UseVisualStyleBackColor = True
        '
        'frmPeriodDefinition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(531, 571)
        Me.Controls.Add(Me.btnGridUpdate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblPeriodNo)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpEndDate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtpStartDate)
        Me.Controls.Add(Me.dgvPeriods)
        Me.Controls.Add(Me.txtNoOfPeriods)
        Me.Controls.Add(Me.lblNoOfPeriods)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbPeriodType)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnUpdate)
        Me.Name = "frmPeriodDefinition"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Period Definition"
        CType(Me.dgvPeriods, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbPeriodType As System.Windows.Forms.ComboBox
    Friend WithEvents txtYear As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblNoOfPeriods As System.Windows.Forms.Label
    Friend WithEvents txtNoOfPeriods As System.Windows.Forms.TextBox
    Friend WithEvents dgvPeriods As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents clmPeriodNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStartDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmEndDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblPeriodNo As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnGridUpdate As System.Windows.Forms.Button
End Class
