<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStudentMgtLK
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
        Me.dgvStudent = New System.Windows.Forms.DataGridView
        Me.clmStudentCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmStudentName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.radClass = New System.Windows.Forms.RadioButton
        Me.radSurname = New System.Windows.Forms.RadioButton
        Me.txtSurname = New System.Windows.Forms.TextBox
        Me.txtStudentNo = New System.Windows.Forms.TextBox
        Me.radStudentNo = New System.Windows.Forms.RadioButton
        Me.RadSex = New System.Windows.Forms.RadioButton
        Me.cmbSex = New System.Windows.Forms.ComboBox
        Me.RadStatus = New System.Windows.Forms.RadioButton
        Me.cmbStatus = New System.Windows.Forms.ComboBox
        Me.cmbclass = New System.Windows.Forms.ComboBox
        Me.btnPrint = New System.Windows.Forms.Button
        CType(Me.dgvStudent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'radFirstName
        '
        Me.radFirstName.AutoSize = True
        Me.radFirstName.Location = New System.Drawing.Point(12, 55)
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
        Me.txtFirstName.Location = New System.Drawing.Point(158, 55)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(258, 20)
        Me.txtFirstName.TabIndex = 215
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(607, 82)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 214
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvStudent
        '
        Me.dgvStudent.AllowUserToAddRows = False
        Me.dgvStudent.AllowUserToDeleteRows = False
        Me.dgvStudent.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvStudent.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStudent.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmStudentCode, Me.clmStudentName, Me.clmStatus})
        Me.dgvStudent.Location = New System.Drawing.Point(12, 125)
        Me.dgvStudent.Name = "dgvStudent"
        Me.dgvStudent.ReadOnly = True
        Me.dgvStudent.Size = New System.Drawing.Size(663, 359)
        Me.dgvStudent.TabIndex = 213
        '
        'clmStudentCode
        '
        Me.clmStudentCode.HeaderText = "Student No"
        Me.clmStudentCode.Name = "clmStudentCode"
        Me.clmStudentCode.ReadOnly = True
        Me.clmStudentCode.Width = 170
        '
        'clmStudentName
        '
        Me.clmStudentName.HeaderText = "Student Full Name"
        Me.clmStudentName.Name = "clmStudentName"
        Me.clmStudentName.ReadOnly = True
        Me.clmStudentName.Width = 300
        '
        'clmStatus
        '
        Me.clmStatus.HeaderText = "Status"
        Me.clmStatus.Name = "clmStatus"
        Me.clmStatus.ReadOnly = True
        Me.clmStatus.Width = 150
        '
        'radClass
        '
        Me.radClass.AutoSize = True
        Me.radClass.Location = New System.Drawing.Point(425, 10)
        Me.radClass.Name = "radClass"
        Me.radClass.Size = New System.Drawing.Size(50, 17)
        Me.radClass.TabIndex = 212
        Me.radClass.TabStop = True
        Me.radClass.Text = "Class"
        Me.radClass.UseVisualStyleBackColor = True
        '
        'radSurname
        '
        Me.radSurname.AutoSize = True
        Me.radSurname.Location = New System.Drawing.Point(12, 34)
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
        Me.txtSurname.Location = New System.Drawing.Point(158, 34)
        Me.txtSurname.Name = "txtSurname"
        Me.txtSurname.Size = New System.Drawing.Size(258, 20)
        Me.txtSurname.TabIndex = 209
        '
        'txtStudentNo
        '
        Me.txtStudentNo.Enabled = False
        Me.txtStudentNo.Location = New System.Drawing.Point(158, 10)
        Me.txtStudentNo.Name = "txtStudentNo"
        Me.txtStudentNo.Size = New System.Drawing.Size(258, 20)
        Me.txtStudentNo.TabIndex = 207
        '
        'radStudentNo
        '
        Me.radStudentNo.AutoSize = True
        Me.radStudentNo.Location = New System.Drawing.Point(12, 11)
        Me.radStudentNo.Name = "radStudentNo"
        Me.radStudentNo.Size = New System.Drawing.Size(90, 17)
        Me.radStudentNo.TabIndex = 208
        Me.radStudentNo.TabStop = True
        Me.radStudentNo.Text = "Student Code"
        Me.radStudentNo.UseVisualStyleBackColor = True
        '
        'RadSex
        '
        Me.RadSex.AutoSize = True
        Me.RadSex.Location = New System.Drawing.Point(425, 32)
        Me.RadSex.Name = "RadSex"
        Me.RadSex.Size = New System.Drawing.Size(43, 17)
        Me.RadSex.TabIndex = 218
        Me.RadSex.TabStop = True
        Me.RadSex.Text = "Sex"
        Me.RadSex.UseVisualStyleBackColor = True
        '
        'cmbSex
        '
        Me.cmbSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSex.Enabled = False
        Me.cmbSex.FormattingEnabled = True
        Me.cmbSex.Items.AddRange(New Object() {"Male", "Female"})
        Me.cmbSex.Location = New System.Drawing.Point(498, 32)
        Me.cmbSex.Name = "cmbSex"
        Me.cmbSex.Size = New System.Drawing.Size(177, 21)
        Me.cmbSex.TabIndex = 217
        '
        'RadStatus
        '
        Me.RadStatus.AutoSize = True
        Me.RadStatus.Location = New System.Drawing.Point(425, 60)
        Me.RadStatus.Name = "RadStatus"
        Me.RadStatus.Size = New System.Drawing.Size(55, 17)
        Me.RadStatus.TabIndex = 220
        Me.RadStatus.TabStop = True
        Me.RadStatus.Text = "Status"
        Me.RadStatus.UseVisualStyleBackColor = True
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Enabled = False
        Me.cmbStatus.FormattingEnabled = True
        Me.cmbStatus.Items.AddRange(New Object() {"Present", "Past"})
        Me.cmbStatus.Location = New System.Drawing.Point(498, 58)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(177, 21)
        Me.cmbStatus.TabIndex = 219
        '
        'cmbclass
        '
        Me.cmbclass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbclass.Enabled = False
        Me.cmbclass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbclass.FormattingEnabled = True
        Me.cmbclass.Location = New System.Drawing.Point(498, 6)
        Me.cmbclass.Name = "cmbclass"
        Me.cmbclass.Size = New System.Drawing.Size(177, 21)
        Me.cmbclass.TabIndex = 221
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(253, 81)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(83, 38)
        Me.btnPrint.TabIndex = 277
        Me.btnPrint.Text = "Print List"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'frmStudentMgtLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(681, 502)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.cmbclass)
        Me.Controls.Add(Me.RadStatus)
        Me.Controls.Add(Me.cmbStatus)
        Me.Controls.Add(Me.RadSex)
        Me.Controls.Add(Me.cmbSex)
        Me.Controls.Add(Me.radFirstName)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgvStudent)
        Me.Controls.Add(Me.radClass)
        Me.Controls.Add(Me.radSurname)
        Me.Controls.Add(Me.txtSurname)
        Me.Controls.Add(Me.txtStudentNo)
        Me.Controls.Add(Me.radStudentNo)
        Me.Name = "frmStudentMgtLK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retrieve Information for Students"
        CType(Me.dgvStudent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents radFirstName As System.Windows.Forms.RadioButton
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvStudent As System.Windows.Forms.DataGridView
    Friend WithEvents radClass As System.Windows.Forms.RadioButton
    Friend WithEvents radSurname As System.Windows.Forms.RadioButton
    Friend WithEvents txtSurname As System.Windows.Forms.TextBox
    Friend WithEvents txtStudentNo As System.Windows.Forms.TextBox
    Friend WithEvents radStudentNo As System.Windows.Forms.RadioButton
    Friend WithEvents RadSex As System.Windows.Forms.RadioButton
    Friend WithEvents cmbSex As System.Windows.Forms.ComboBox
    Friend WithEvents RadStatus As System.Windows.Forms.RadioButton
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents clmStudentCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStudentName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbclass As System.Windows.Forms.ComboBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
End Class
