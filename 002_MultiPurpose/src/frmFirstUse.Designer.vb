<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirstUse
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFirstUse))
        Me.lblTemplate = New System.Windows.Forms.Label
        Me.PicHeader = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtAccountYear = New System.Windows.Forms.TextBox
        Me.lblAccountYear = New System.Windows.Forms.Label
        Me.txtSystemDate = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbTemplate = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtCurrencyCode = New System.Windows.Forms.TextBox
        Me.txtCurrencyName = New System.Windows.Forms.TextBox
        Me.txtFloatDesc = New System.Windows.Forms.TextBox
        Me.lblFloatDesc = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cmbDbSource = New System.Windows.Forms.ComboBox
        Me.lblDbSource = New System.Windows.Forms.Label
        Me.cmbDBType = New System.Windows.Forms.ComboBox
        Me.lblDBType = New System.Windows.Forms.Label
        Me.txtServerName = New System.Windows.Forms.TextBox
        Me.lblServerName = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtUserID = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtPassword2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.dgvGLAccounts = New System.Windows.Forms.DataGridView
        Me.clmAccountCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmAccountName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmAccountGroup = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmSummarise = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmHead = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.PicHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dgvGLAccounts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTemplate
        '
        Me.lblTemplate.AutoSize = True
        Me.lblTemplate.Location = New System.Drawing.Point(6, 24)
        Me.lblTemplate.Name = "lblTemplate"
        Me.lblTemplate.Size = New System.Drawing.Size(88, 13)
        Me.lblTemplate.TabIndex = 0
        Me.lblTemplate.Text = "System Template"
        '
        'PicHeader
        '
        Me.PicHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicHeader.Image = CType(resources.GetObject("PicHeader.Image"), System.Drawing.Image)
        Me.PicHeader.Location = New System.Drawing.Point(0, 0)
        Me.PicHeader.Name = "PicHeader"
        Me.PicHeader.Size = New System.Drawing.Size(677, 81)
        Me.PicHeader.TabIndex = 1
        Me.PicHeader.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtAccountYear)
        Me.GroupBox1.Controls.Add(Me.lblAccountYear)
        Me.GroupBox1.Controls.Add(Me.txtSystemDate)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmbTemplate)
        Me.GroupBox1.Controls.Add(Me.lblTemplate)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 98)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(315, 104)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Personalisation"
        '
        'txtAccountYear
        '
        Me.txtAccountYear.Location = New System.Drawing.Point(122, 64)
        Me.txtAccountYear.MaxLength = 50
        Me.txtAccountYear.Name = "txtAccountYear"
        Me.txtAccountYear.Size = New System.Drawing.Size(159, 20)
        Me.txtAccountYear.TabIndex = 180
        '
        'lblAccountYear
        '
        Me.lblAccountYear.AutoSize = True
        Me.lblAccountYear.Location = New System.Drawing.Point(6, 67)
        Me.lblAccountYear.Name = "lblAccountYear"
        Me.lblAccountYear.Size = New System.Drawing.Size(86, 13)
        Me.lblAccountYear.TabIndex = 179
        Me.lblAccountYear.Text = "Accounting Year"
        '
        'txtSystemDate
        '
        Me.txtSystemDate.Location = New System.Drawing.Point(122, 43)
        Me.txtSystemDate.MaxLength = 50
        Me.txtSystemDate.Name = "txtSystemDate"
        Me.txtSystemDate.ReadOnly = True
        Me.txtSystemDate.Size = New System.Drawing.Size(159, 20)
        Me.txtSystemDate.TabIndex = 178
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 13)
        Me.Label2.TabIndex = 172
        Me.Label2.Text = "Current System Date"
        '
        'cmbTemplate
        '
        Me.cmbTemplate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTemplate.FormattingEnabled = True
        Me.cmbTemplate.Items.AddRange(New Object() {"Blue", "Gray", "Green", "Red", "Yellow"})
        Me.cmbTemplate.Location = New System.Drawing.Point(122, 21)
        Me.cmbTemplate.Name = "cmbTemplate"
        Me.cmbTemplate.Size = New System.Drawing.Size(159, 21)
        Me.cmbTemplate.Sorted = True
        Me.cmbTemplate.TabIndex = 171
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtCurrencyCode)
        Me.GroupBox2.Controls.Add(Me.txtCurrencyName)
        Me.GroupBox2.Controls.Add(Me.txtFloatDesc)
        Me.GroupBox2.Controls.Add(Me.lblFloatDesc)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 211)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(315, 83)
        Me.GroupBox2.TabIndex = 174
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Currency Setup"
        '
        'txtCurrencyCode
        '
        Me.txtCurrencyCode.Location = New System.Drawing.Point(133, 15)
        Me.txtCurrencyCode.MaxLength = 50
        Me.txtCurrencyCode.Name = "txtCurrencyCode"
        Me.txtCurrencyCode.Size = New System.Drawing.Size(148, 20)
        Me.txtCurrencyCode.TabIndex = 177
        '
        'txtCurrencyName
        '
        Me.txtCurrencyName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCurrencyName.Location = New System.Drawing.Point(133, 35)
        Me.txtCurrencyName.MaxLength = 50
        Me.txtCurrencyName.Name = "txtCurrencyName"
        Me.txtCurrencyName.Size = New System.Drawing.Size(148, 20)
        Me.txtCurrencyName.TabIndex = 176
        '
        'txtFloatDesc
        '
        Me.txtFloatDesc.Location = New System.Drawing.Point(133, 55)
        Me.txtFloatDesc.MaxLength = 50
        Me.txtFloatDesc.Name = "txtFloatDesc"
        Me.txtFloatDesc.Size = New System.Drawing.Size(148, 20)
        Me.txtFloatDesc.TabIndex = 175
        '
        'lblFloatDesc
        '
        Me.lblFloatDesc.AutoSize = True
        Me.lblFloatDesc.Location = New System.Drawing.Point(6, 58)
        Me.lblFloatDesc.Name = "lblFloatDesc"
        Me.lblFloatDesc.Size = New System.Drawing.Size(116, 13)
        Me.lblFloatDesc.TabIndex = 174
        Me.lblFloatDesc.Text = "Float Value Description"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 13)
        Me.Label4.TabIndex = 172
        Me.Label4.Text = "Default Currency Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(114, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Default Currency Code"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmbDbSource)
        Me.GroupBox3.Controls.Add(Me.lblDbSource)
        Me.GroupBox3.Controls.Add(Me.cmbDBType)
        Me.GroupBox3.Controls.Add(Me.lblDBType)
        Me.GroupBox3.Controls.Add(Me.txtServerName)
        Me.GroupBox3.Controls.Add(Me.lblServerName)
        Me.GroupBox3.Location = New System.Drawing.Point(332, 98)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(335, 104)
        Me.GroupBox3.TabIndex = 179
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Database Setup"
        '
        'cmbDbSource
        '
        Me.cmbDbSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDbSource.FormattingEnabled = True
        Me.cmbDbSource.Items.AddRange(New Object() {"Local", "Network", "Remote"})
        Me.cmbDbSource.Location = New System.Drawing.Point(81, 46)
        Me.cmbDbSource.Name = "cmbDbSource"
        Me.cmbDbSource.Size = New System.Drawing.Size(117, 21)
        Me.cmbDbSource.Sorted = True
        Me.cmbDbSource.TabIndex = 175
        '
        'lblDbSource
        '
        Me.lblDbSource.AutoSize = True
        Me.lblDbSource.Location = New System.Drawing.Point(7, 49)
        Me.lblDbSource.Name = "lblDbSource"
        Me.lblDbSource.Size = New System.Drawing.Size(59, 13)
        Me.lblDbSource.TabIndex = 176
        Me.lblDbSource.Text = "DB Source"
        '
        'cmbDBType
        '
        Me.cmbDBType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDBType.FormattingEnabled = True
        Me.cmbDBType.Items.AddRange(New Object() {"Access", "MSSQL"})
        Me.cmbDBType.Location = New System.Drawing.Point(81, 21)
        Me.cmbDBType.Name = "cmbDBType"
        Me.cmbDBType.Size = New System.Drawing.Size(117, 21)
        Me.cmbDBType.Sorted = True
        Me.cmbDBType.TabIndex = 173
        '
        'lblDBType
        '
        Me.lblDBType.AutoSize = True
        Me.lblDBType.Location = New System.Drawing.Point(7, 24)
        Me.lblDBType.Name = "lblDBType"
        Me.lblDBType.Size = New System.Drawing.Size(49, 13)
        Me.lblDBType.TabIndex = 174
        Me.lblDBType.Text = "DB Type"
        '
        'txtServerName
        '
        Me.txtServerName.Location = New System.Drawing.Point(81, 71)
        Me.txtServerName.MaxLength = 50
        Me.txtServerName.Name = "txtServerName"
        Me.txtServerName.Size = New System.Drawing.Size(246, 20)
        Me.txtServerName.TabIndex = 179
        Me.txtServerName.Visible = False
        '
        'lblServerName
        '
        Me.lblServerName.AutoSize = True
        Me.lblServerName.Location = New System.Drawing.Point(6, 74)
        Me.lblServerName.Name = "lblServerName"
        Me.lblServerName.Size = New System.Drawing.Size(69, 13)
        Me.lblServerName.TabIndex = 178
        Me.lblServerName.Text = "Server Name"
        Me.lblServerName.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtUserID)
        Me.GroupBox4.Controls.Add(Me.txtPassword)
        Me.GroupBox4.Controls.Add(Me.txtPassword2)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Location = New System.Drawing.Point(332, 211)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(335, 83)
        Me.GroupBox4.TabIndex = 178
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "User Access"
        '
        'txtUserID
        '
        Me.txtUserID.Location = New System.Drawing.Point(133, 13)
        Me.txtUserID.MaxLength = 50
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(155, 20)
        Me.txtUserID.TabIndex = 177
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(133, 33)
        Me.txtPassword.MaxLength = 50
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(155, 20)
        Me.txtPassword.TabIndex = 175
        '
        'txtPassword2
        '
        Me.txtPassword2.Location = New System.Drawing.Point(133, 53)
        Me.txtPassword2.MaxLength = 50
        Me.txtPassword2.Name = "txtPassword2"
        Me.txtPassword2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword2.Size = New System.Drawing.Size(155, 20)
        Me.txtPassword2.TabIndex = 176
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 13)
        Me.Label3.TabIndex = 174
        Me.Label3.Text = "Confirm Password"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 172
        Me.Label7.Text = "Password"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "User ID"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(218, 315)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 23)
        Me.btnSave.TabIndex = 180
        Me.btnSave.Text = "Save Settings"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(333, 315)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 23)
        Me.btnClose.TabIndex = 181
        Me.btnClose.Text = "Close Program"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvGLAccounts
        '
        Me.dgvGLAccounts.AllowUserToAddRows = False
        Me.dgvGLAccounts.AllowUserToDeleteRows = False
        Me.dgvGLAccounts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvGLAccounts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGLAccounts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmAccountCode, Me.clmAccountName, Me.clmAccountGroup, Me.clmSummarise, Me.clmHead})
        Me.dgvGLAccounts.Location = New System.Drawing.Point(562, 12)
        Me.dgvGLAccounts.Name = "dgvGLAccounts"
        Me.dgvGLAccounts.ReadOnly = True
        Me.dgvGLAccounts.Size = New System.Drawing.Size(99, 53)
        Me.dgvGLAccounts.TabIndex = 248
        Me.dgvGLAccounts.Visible = False
        '
        'clmAccountCode
        '
        Me.clmAccountCode.HeaderText = "Account Code"
        Me.clmAccountCode.Name = "clmAccountCode"
        Me.clmAccountCode.ReadOnly = True
        Me.clmAccountCode.Width = 150
        '
        'clmAccountName
        '
        Me.clmAccountName.HeaderText = "Account Name"
        Me.clmAccountName.Name = "clmAccountName"
        Me.clmAccountName.ReadOnly = True
        Me.clmAccountName.Width = 300
        '
        'clmAccountGroup
        '
        Me.clmAccountGroup.HeaderText = "Account Group"
        Me.clmAccountGroup.Name = "clmAccountGroup"
        Me.clmAccountGroup.ReadOnly = True
        Me.clmAccountGroup.Width = 180
        '
        'clmSummarise
        '
        Me.clmSummarise.HeaderText = "Summarise To"
        Me.clmSummarise.Name = "clmSummarise"
        Me.clmSummarise.ReadOnly = True
        Me.clmSummarise.Visible = False
        '
        'clmHead
        '
        Me.clmHead.HeaderText = "Account Head"
        Me.clmHead.Name = "clmHead"
        Me.clmHead.ReadOnly = True
        Me.clmHead.Visible = False
        '
        'frmFirstUse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.ClientSize = New System.Drawing.Size(677, 338)
        Me.ControlBox = False
        Me.Controls.Add(Me.dgvGLAccounts)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.PicHeader)
        Me.Controls.Add(Me.GroupBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFirstUse"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setup Wizard"
        CType(Me.PicHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.dgvGLAccounts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTemplate As System.Windows.Forms.Label
    Friend WithEvents PicHeader As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbTemplate As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCurrencyCode As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrencyName As System.Windows.Forms.TextBox
    Friend WithEvents txtFloatDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblFloatDesc As System.Windows.Forms.Label
    Friend WithEvents txtSystemDate As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbDbSource As System.Windows.Forms.ComboBox
    Friend WithEvents lblDbSource As System.Windows.Forms.Label
    Friend WithEvents cmbDBType As System.Windows.Forms.ComboBox
    Friend WithEvents lblDBType As System.Windows.Forms.Label
    Friend WithEvents txtServerName As System.Windows.Forms.TextBox
    Friend WithEvents lblServerName As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtAccountYear As System.Windows.Forms.TextBox
    Friend WithEvents lblAccountYear As System.Windows.Forms.Label
    Friend WithEvents dgvGLAccounts As System.Windows.Forms.DataGridView
    Friend WithEvents clmAccountCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAccountName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAccountGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSummarise As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmHead As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
