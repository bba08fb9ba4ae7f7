<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStaffMgtLK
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
        Me.radFirstName = New System.Windows.Forms.RadioButton
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.dgvStaff = New System.Windows.Forms.DataGridView
        Me.clmStaffNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmStaffName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDeptCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.radDept = New System.Windows.Forms.RadioButton
        Me.cmbDept = New System.Windows.Forms.ComboBox
        Me.radSurname = New System.Windows.Forms.RadioButton
        Me.txtSurname = New System.Windows.Forms.TextBox
        Me.txtStaffNo = New System.Windows.Forms.TextBox
        Me.radStaffNo = New System.Windows.Forms.RadioButton
        CType(Me.dgvStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'radFirstName
        '
        Me.radFirstName.AutoSize = True
        Me.radFirstName.Location = New System.Drawing.Point(4, 57)
        Me.radFirstName.Name = "radFirstName"
        Me.radFirstName.Size = New System.Drawing.Size(75, 17)
        Me.radFirstName.TabIndex = 216
        Me.radFirstName.TabStop = True
        Me.radFirstName.Text = "First Name"
        Me.radFirstName.UseVisualStyleBackColor = True
        '
        'txtFirstName
        '
        Me.txtFirstName.Enabled = False
        Me.txtFirstName.Location = New System.Drawing.Point(107, 57)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(258, 20)
        Me.txtFirstName.TabIndex = 215
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(599, 84)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 214
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvStaff
        '
        Me.dgvStaff.AllowUserToAddRows = False
        Me.dgvStaff.AllowUserToDeleteRows = False
        Me.dgvStaff.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvStaff.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStaff.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmStaffNo, Me.clmStaffName, Me.clmDeptCode})
        Me.dgvStaff.Location = New System.Drawing.Point(4, 127)
        Me.dgvStaff.Name = "dgvStaff"
        Me.dgvStaff.ReadOnly = True
        Me.dgvStaff.Size = New System.Drawing.Size(663, 359)
        Me.dgvStaff.TabIndex = 213
        '
        'clmStaffNo
        '
        Me.clmStaffNo.HeaderText = "Staff No"
        Me.clmStaffNo.Name = "clmStaffNo"
        Me.clmStaffNo.ReadOnly = True
        Me.clmStaffNo.Width = 170
        '
        'clmStaffName
        '
        Me.clmStaffName.HeaderText = "Staff Full Name"
        Me.clmStaffName.Name = "clmStaffName"
        Me.clmStaffName.ReadOnly = True
        Me.clmStaffName.Width = 300
        '
        'clmDeptCode
        '
        Me.clmDeptCode.HeaderText = "Department Code"
        Me.clmDeptCode.Name = "clmDeptCode"
        Me.clmDeptCode.ReadOnly = True
        Me.clmDeptCode.Width = 150
        '
        'radDept
        '
        Me.radDept.AutoSize = True
        Me.radDept.Location = New System.Drawing.Point(4, 84)
        Me.radDept.Name = "radDept"
        Me.radDept.Size = New System.Drawing.Size(80, 17)
        Me.radDept.TabIndex = 212
        Me.radDept.TabStop = True
        Me.radDept.Text = "Department"
        Me.radDept.UseVisualStyleBackColor = True
        '
        'cmbDept
        '
        Me.cmbDept.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDept.Enabled = False
        Me.cmbDept.FormattingEnabled = True
        Me.cmbDept.Location = New System.Drawing.Point(107, 83)
        Me.cmbDept.Name = "cmbDept"
        Me.cmbDept.Size = New System.Drawing.Size(258, 21)
        Me.cmbDept.TabIndex = 211
        '
        'radSurname
        '
        Me.radSurname.AutoSize = True
        Me.radSurname.Location = New System.Drawing.Point(4, 36)
        Me.radSurname.Name = "radSurname"
        Me.radSurname.Size = New System.Drawing.Size(67, 17)
        Me.radSurname.TabIndex = 210
        Me.radSurname.TabStop = True
        Me.radSurname.Text = "Surname"
        Me.radSurname.UseVisualStyleBackColor = True
        '
        'txtSurname
        '
        Me.txtSurname.Enabled = False
        Me.txtSurname.Location = New System.Drawing.Point(107, 36)
        Me.txtSurname.Name = "txtSurname"
        Me.txtSurname.Size = New System.Drawing.Size(258, 20)
        Me.txtSurname.TabIndex = 209
        '
        'txtStaffNo
        '
        Me.txtStaffNo.Enabled = False
        Me.txtStaffNo.Location = New System.Drawing.Point(107, 12)
        Me.txtStaffNo.Name = "txtStaffNo"
        Me.txtStaffNo.Size = New System.Drawing.Size(258, 20)
        Me.txtStaffNo.TabIndex = 207
        '
        'radStaffNo
        '
        Me.radStaffNo.AutoSize = True
        Me.radStaffNo.Location = New System.Drawing.Point(4, 13)
        Me.radStaffNo.Name = "radStaffNo"
        Me.radStaffNo.Size = New System.Drawing.Size(64, 17)
        Me.radStaffNo.TabIndex = 208
        Me.radStaffNo.TabStop = True
        Me.radStaffNo.Text = "Staff No"
        Me.radStaffNo.UseVisualStyleBackColor = True
        '
        'frmStaffMgtLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(670, 491)
        Me.Controls.Add(Me.radFirstName)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgvStaff)
        Me.Controls.Add(Me.radDept)
        Me.Controls.Add(Me.cmbDept)
        Me.Controls.Add(Me.radSurname)
        Me.Controls.Add(Me.txtSurname)
        Me.Controls.Add(Me.txtStaffNo)
        Me.Controls.Add(Me.radStaffNo)
        Me.MaximizeBox = False
        Me.Name = "frmStaffMgtLK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retrieve Information for Staff"
        CType(Me.dgvStaff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents radFirstName As System.Windows.Forms.RadioButton
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvStaff As System.Windows.Forms.DataGridView
    Friend WithEvents radDept As System.Windows.Forms.RadioButton
    Friend WithEvents cmbDept As System.Windows.Forms.ComboBox
    Friend WithEvents radSurname As System.Windows.Forms.RadioButton
    Friend WithEvents txtSurname As System.Windows.Forms.TextBox
    Friend WithEvents txtStaffNo As System.Windows.Forms.TextBox
    Friend WithEvents radStaffNo As System.Windows.Forms.RadioButton
    Friend WithEvents clmStaffNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStaffName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDeptCode As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
