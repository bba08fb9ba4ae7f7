<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParentMgtLK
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
        Me.radFirstName = New System.Windows.Forms.RadioButton()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.dgvParent = New System.Windows.Forms.DataGridView()
        Me.radSurname = New System.Windows.Forms.RadioButton()
        Me.txtSurname = New System.Windows.Forms.TextBox()
        Me.txtParentID = New System.Windows.Forms.TextBox()
        Me.radParentID = New System.Windows.Forms.RadioButton()
        Me.clmParentID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmStudentName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmEmail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvParent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'radFirstName
        '
        Me.radFirstName.AutoSize = True
        Me.radFirstName.Location = New System.Drawing.Point(3, 51)
        Me.radFirstName.Name = "radFirstName"
        Me.radFirstName.Size = New System.Drawing.Size(75, 17)
        Me.radFirstName.TabIndex = 230
        Me.radFirstName.TabStop = True
        Me.radFirstName.Text = "First Name"
        Me.radFirstName.UseVisualStyleBackColor = True
        '
        'txtFirstName
        '
        Me.txtFirstName.Enabled = False
        Me.txtFirstName.Location = New System.Drawing.Point(149, 51)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(258, 20)
        Me.txtFirstName.TabIndex = 229
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(422, 19)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 228
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvParent
        '
        Me.dgvParent.AllowUserToAddRows = False
        Me.dgvParent.AllowUserToDeleteRows = False
        Me.dgvParent.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvParent.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvParent.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmParentID, Me.clmStudentName, Me.clmEmail})
        Me.dgvParent.Location = New System.Drawing.Point(3, 94)
        Me.dgvParent.Name = "dgvParent"
        Me.dgvParent.ReadOnly = True
        Me.dgvParent.Size = New System.Drawing.Size(663, 386)
        Me.dgvParent.TabIndex = 227
        '
        'radSurname
        '
        Me.radSurname.AutoSize = True
        Me.radSurname.Location = New System.Drawing.Point(3, 30)
        Me.radSurname.Name = "radSurname"
        Me.radSurname.Size = New System.Drawing.Size(67, 17)
        Me.radSurname.TabIndex = 225
        Me.radSurname.TabStop = True
        Me.radSurname.Text = "Surname"
        Me.radSurname.UseVisualStyleBackColor = True
        '
        'txtSurname
        '
        Me.txtSurname.Enabled = False
        Me.txtSurname.Location = New System.Drawing.Point(149, 30)
        Me.txtSurname.Name = "txtSurname"
        Me.txtSurname.Size = New System.Drawing.Size(258, 20)
        Me.txtSurname.TabIndex = 224
        '
        'txtParentID
        '
        Me.txtParentID.Enabled = False
        Me.txtParentID.Location = New System.Drawing.Point(149, 6)
        Me.txtParentID.Name = "txtParentID"
        Me.txtParentID.Size = New System.Drawing.Size(258, 20)
        Me.txtParentID.TabIndex = 222
        '
        'radParentID
        '
        Me.radParentID.AutoSize = True
        Me.radParentID.Location = New System.Drawing.Point(3, 7)
        Me.radParentID.Name = "radParentID"
        Me.radParentID.Size = New System.Drawing.Size(70, 17)
        Me.radParentID.TabIndex = 223
        Me.radParentID.TabStop = True
        Me.radParentID.Text = "Parent ID"
        Me.radParentID.UseVisualStyleBackColor = True
        '
        'clmParentID
        '
        Me.clmParentID.HeaderText = "Parent User ID"
        Me.clmParentID.Name = "clmParentID"
        Me.clmParentID.ReadOnly = True
        Me.clmParentID.Width = 170
        '
        'clmStudentName
        '
        Me.clmStudentName.HeaderText = "Parent Full Name"
        Me.clmStudentName.Name = "clmStudentName"
        Me.clmStudentName.ReadOnly = True
        Me.clmStudentName.Width = 250
        '
        'clmEmail
        '
        Me.clmEmail.HeaderText = "Email"
        Me.clmEmail.Name = "clmEmail"
        Me.clmEmail.ReadOnly = True
        Me.clmEmail.Width = 200
        '
        'frmParentMgtLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(669, 486)
        Me.Controls.Add(Me.radFirstName)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgvParent)
        Me.Controls.Add(Me.radSurname)
        Me.Controls.Add(Me.txtSurname)
        Me.Controls.Add(Me.txtParentID)
        Me.Controls.Add(Me.radParentID)
        Me.Name = "frmParentMgtLK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retrieve Information for Parents"
        CType(Me.dgvParent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents radFirstName As System.Windows.Forms.RadioButton
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvParent As System.Windows.Forms.DataGridView
    Friend WithEvents radSurname As System.Windows.Forms.RadioButton
    Friend WithEvents txtSurname As System.Windows.Forms.TextBox
    Friend WithEvents txtParentID As System.Windows.Forms.TextBox
    Friend WithEvents radParentID As System.Windows.Forms.RadioButton
    Friend WithEvents clmParentID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStudentName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmEmail As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
