Partial Class frmStudentMgt
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStudentMgt))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnLookup = New System.Windows.Forms.Button()
        Me.txtStudentNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabStudentDetails = New System.Windows.Forms.TabPage()
        Me.dtpRegDate = New System.Windows.Forms.DateTimePicker()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtCurBalance = New System.Windows.Forms.TextBox()
        Me.lblCurBalance = New System.Windows.Forms.Label()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbSubClass = New System.Windows.Forms.ComboBox()
        Me.cmbclass = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmbdisability = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtPreviousSchool2 = New System.Windows.Forms.TextBox()
        Me.txtPreviousSchool1 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmbLg = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpdob = New System.Windows.Forms.DateTimePicker()
        Me.cmbState = New System.Windows.Forms.ComboBox()
        Me.cmbNationality = New System.Windows.Forms.ComboBox()
        Me.cmbsex = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.frmst_reg = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtotherName = New System.Windows.Forms.TextBox()
        Me.txtfirst = New System.Windows.Forms.TextBox()
        Me.txtsurname = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PicStudent = New System.Windows.Forms.PictureBox()
        Me.tabParentDetails = New System.Windows.Forms.TabPage()
        Me.txtParentID = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.cmbReligion = New System.Windows.Forms.ComboBox()
        Me.PicParent = New System.Windows.Forms.PictureBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtOfficeAddress = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtTwitter = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtFacebook = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtBB = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtEmail2 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtphone2 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtphone = New System.Windows.Forms.TextBox()
        Me.txtHomeAddress = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cmbLg2 = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbState2 = New System.Windows.Forms.ComboBox()
        Me.cmbNationality2 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbMaritalStatus = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtotherName2 = New System.Windows.Forms.TextBox()
        Me.txtfirst2 = New System.Windows.Forms.TextBox()
        Me.txtsurname2 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tabCustomised = New System.Windows.Forms.TabPage()
        Me.dgvCustomisedInfo = New System.Windows.Forms.DataGridView()
        Me.clmInfoCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmInfoField = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmInfoDetails = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabActivities = New System.Windows.Forms.TabPage()
        Me.cmbActClass = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.cmbAcademicSession = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbTerm = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.btnActivityDisplay = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.dtpActEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.dtpActStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dgvActivities = New System.Windows.Forms.DataGridView()
        Me.clmActDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmSession = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmClass = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmTerm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmActType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabFinStatement = New System.Windows.Forms.TabPage()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnFinDisplay = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dtpFinEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtpFinStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dgvFinStatement = New System.Windows.Forms.DataGridView()
        Me.clmDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmVoucherNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmTransSource = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFinSession = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFinClass = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFinTerm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDebit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmCredit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmBalance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fdimage = New System.Windows.Forms.OpenFileDialog()
        Me.tbrButtons = New System.Windows.Forms.ToolBar()
        Me.tbrSave = New System.Windows.Forms.ToolBarButton()
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton()
        Me.tbrClose = New System.Windows.Forms.ToolBarButton()
        Me.tbrNew = New System.Windows.Forms.ToolBarButton()
        Me.LinkLoad = New System.Windows.Forms.LinkLabel()
        Me.TabControl1.SuspendLayout()
        Me.tabStudentDetails.SuspendLayout()
        CType(Me.PicStudent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabParentDetails.SuspendLayout()
        CType(Me.PicParent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCustomised.SuspendLayout()
        CType(Me.dgvCustomisedInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabActivities.SuspendLayout()
        CType(Me.dgvActivities, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFinStatement.SuspendLayout()
        CType(Me.dgvFinStatement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(237, 40)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 176
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'txtStudentNo
        '
        Me.txtStudentNo.Location = New System.Drawing.Point(75, 43)
        Me.txtStudentNo.Name = "txtStudentNo"
        Me.txtStudentNo.Size = New System.Drawing.Size(154, 20)
        Me.txtStudentNo.TabIndex = 171
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 177
        Me.Label1.Text = "Student No"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabStudentDetails)
        Me.TabControl1.Controls.Add(Me.tabParentDetails)
        Me.TabControl1.Controls.Add(Me.tabCustomised)
        Me.TabControl1.Controls.Add(Me.tabActivities)
        Me.TabControl1.Controls.Add(Me.tabFinStatement)
        Me.TabControl1.Location = New System.Drawing.Point(9, 83)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(929, 530)
        Me.TabControl1.TabIndex = 172
        '
        'tabStudentDetails
        '
        Me.tabStudentDetails.Controls.Add(Me.dtpRegDate)
        Me.tabStudentDetails.Controls.Add(Me.Label43)
        Me.tabStudentDetails.Controls.Add(Me.txtCurBalance)
        Me.tabStudentDetails.Controls.Add(Me.lblCurBalance)
        Me.tabStudentDetails.Controls.Add(Me.txtStatus)
        Me.tabStudentDetails.Controls.Add(Me.Label36)
        Me.tabStudentDetails.Controls.Add(Me.Label23)
        Me.tabStudentDetails.Controls.Add(Me.cmbSubClass)
        Me.tabStudentDetails.Controls.Add(Me.cmbclass)
        Me.tabStudentDetails.Controls.Add(Me.Label24)
        Me.tabStudentDetails.Controls.Add(Me.cmbdisability)
        Me.tabStudentDetails.Controls.Add(Me.Label20)
        Me.tabStudentDetails.Controls.Add(Me.Label21)
        Me.tabStudentDetails.Controls.Add(Me.txtPreviousSchool2)
        Me.tabStudentDetails.Controls.Add(Me.txtPreviousSchool1)
        Me.tabStudentDetails.Controls.Add(Me.Label22)
        Me.tabStudentDetails.Controls.Add(Me.cmbLg)
        Me.tabStudentDetails.Controls.Add(Me.Label2)
        Me.tabStudentDetails.Controls.Add(Me.dtpdob)
        Me.tabStudentDetails.Controls.Add(Me.cmbState)
        Me.tabStudentDetails.Controls.Add(Me.cmbNationality)
        Me.tabStudentDetails.Controls.Add(Me.cmbsex)
        Me.tabStudentDetails.Controls.Add(Me.Label11)
        Me.tabStudentDetails.Controls.Add(Me.Label10)
        Me.tabStudentDetails.Controls.Add(Me.frmst_reg)
        Me.tabStudentDetails.Controls.Add(Me.Label3)
        Me.tabStudentDetails.Controls.Add(Me.txtotherName)
        Me.tabStudentDetails.Controls.Add(Me.txtfirst)
        Me.tabStudentDetails.Controls.Add(Me.txtsurname)
        Me.tabStudentDetails.Controls.Add(Me.Label4)
        Me.tabStudentDetails.Controls.Add(Me.Label5)
        Me.tabStudentDetails.Controls.Add(Me.Label7)
        Me.tabStudentDetails.Controls.Add(Me.PicStudent)
        Me.tabStudentDetails.Location = New System.Drawing.Point(4, 22)
        Me.tabStudentDetails.Name = "tabStudentDetails"
        Me.tabStudentDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.tabStudentDetails.Size = New System.Drawing.Size(921, 504)
        Me.tabStudentDetails.TabIndex = 0
        Me.tabStudentDetails.Text = "Student Details"
        Me.tabStudentDetails.UseVisualStyleBackColor = True
        '
        'dtpRegDate
        '
        Me.dtpRegDate.Location = New System.Drawing.Point(317, 131)
        Me.dtpRegDate.Name = "dtpRegDate"
        Me.dtpRegDate.Size = New System.Drawing.Size(112, 20)
        Me.dtpRegDate.TabIndex = 181
        Me.dtpRegDate.Value = New Date(1980, 1, 1, 0, 0, 0, 0)
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(228, 134)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(89, 13)
        Me.Label43.TabIndex = 182
        Me.Label43.Text = "Registration Date"
        '
        'txtCurBalance
        '
        Me.txtCurBalance.Location = New System.Drawing.Point(209, 334)
        Me.txtCurBalance.MaxLength = 50
        Me.txtCurBalance.Name = "txtCurBalance"
        Me.txtCurBalance.ReadOnly = True
        Me.txtCurBalance.Size = New System.Drawing.Size(165, 20)
        Me.txtCurBalance.TabIndex = 173
        Me.txtCurBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCurBalance
        '
        Me.lblCurBalance.AutoSize = True
        Me.lblCurBalance.Location = New System.Drawing.Point(6, 337)
        Me.lblCurBalance.Name = "lblCurBalance"
        Me.lblCurBalance.Size = New System.Drawing.Size(83, 13)
        Me.lblCurBalance.TabIndex = 174
        Me.lblCurBalance.Text = "Current Balance"
        '
        'txtStatus
        '
        Me.txtStatus.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatus.Location = New System.Drawing.Point(441, 77)
        Me.txtStatus.MaxLength = 50
        Me.txtStatus.Multiline = True
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(148, 37)
        Me.txtStatus.TabIndex = 169
        Me.txtStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(443, 56)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(146, 16)
        Me.Label36.TabIndex = 170
        Me.Label36.Text = "STUDENT STATUS"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 108)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(54, 13)
        Me.Label23.TabIndex = 168
        Me.Label23.Text = "Sub Class"
        '
        'cmbSubClass
        '
        Me.cmbSubClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubClass.Enabled = False
        Me.cmbSubClass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSubClass.FormattingEnabled = True
        Me.cmbSubClass.Location = New System.Drawing.Point(110, 103)
        Me.cmbSubClass.Name = "cmbSubClass"
        Me.cmbSubClass.Size = New System.Drawing.Size(141, 21)
        Me.cmbSubClass.TabIndex = 167
        '
        'cmbclass
        '
        Me.cmbclass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbclass.Enabled = False
        Me.cmbclass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbclass.FormattingEnabled = True
        Me.cmbclass.Location = New System.Drawing.Point(110, 80)
        Me.cmbclass.Name = "cmbclass"
        Me.cmbclass.Size = New System.Drawing.Size(141, 21)
        Me.cmbclass.TabIndex = 165
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 83)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(32, 13)
        Me.Label24.TabIndex = 166
        Me.Label24.Text = "Class"
        '
        'cmbdisability
        '
        Me.cmbdisability.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbdisability.FormattingEnabled = True
        Me.cmbdisability.Items.AddRange(New Object() {"None", "Blind", "Deaf", "Others"})
        Me.cmbdisability.Location = New System.Drawing.Point(110, 243)
        Me.cmbdisability.Name = "cmbdisability"
        Me.cmbdisability.Size = New System.Drawing.Size(119, 21)
        Me.cmbdisability.TabIndex = 160
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(7, 294)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(93, 13)
        Me.Label20.TabIndex = 164
        Me.Label20.Text = "Previous School 2"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(7, 270)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(93, 13)
        Me.Label21.TabIndex = 163
        Me.Label21.Text = "Previous School 1"
        '
        'txtPreviousSchool2
        '
        Me.txtPreviousSchool2.Location = New System.Drawing.Point(110, 290)
        Me.txtPreviousSchool2.Name = "txtPreviousSchool2"
        Me.txtPreviousSchool2.Size = New System.Drawing.Size(264, 20)
        Me.txtPreviousSchool2.TabIndex = 162
        '
        'txtPreviousSchool1
        '
        Me.txtPreviousSchool1.Location = New System.Drawing.Point(110, 266)
        Me.txtPreviousSchool1.Name = "txtPreviousSchool1"
        Me.txtPreviousSchool1.Size = New System.Drawing.Size(264, 20)
        Me.txtPreviousSchool1.TabIndex = 161
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(7, 247)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(48, 13)
        Me.Label22.TabIndex = 159
        Me.Label22.Text = "Disability"
        '
        'cmbLg
        '
        Me.cmbLg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLg.FormattingEnabled = True
        Me.cmbLg.Location = New System.Drawing.Point(110, 219)
        Me.cmbLg.Name = "cmbLg"
        Me.cmbLg.Size = New System.Drawing.Size(264, 21)
        Me.cmbLg.Sorted = True
        Me.cmbLg.TabIndex = 152
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 223)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 158
        Me.Label2.Text = "Local Govt Area"
        '
        'dtpdob
        '
        Me.dtpdob.Location = New System.Drawing.Point(110, 130)
        Me.dtpdob.Name = "dtpdob"
        Me.dtpdob.Size = New System.Drawing.Size(119, 20)
        Me.dtpdob.TabIndex = 145
        Me.dtpdob.Value = New Date(1980, 1, 1, 0, 0, 0, 0)
        '
        'cmbState
        '
        Me.cmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbState.FormattingEnabled = True
        Me.cmbState.Location = New System.Drawing.Point(110, 196)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Size = New System.Drawing.Size(264, 21)
        Me.cmbState.Sorted = True
        Me.cmbState.TabIndex = 151
        '
        'cmbNationality
        '
        Me.cmbNationality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNationality.FormattingEnabled = True
        Me.cmbNationality.Location = New System.Drawing.Point(110, 176)
        Me.cmbNationality.Name = "cmbNationality"
        Me.cmbNationality.Size = New System.Drawing.Size(264, 21)
        Me.cmbNationality.Sorted = True
        Me.cmbNationality.TabIndex = 149
        '
        'cmbsex
        '
        Me.cmbsex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsex.FormattingEnabled = True
        Me.cmbsex.Items.AddRange(New Object() {"Male", "Female"})
        Me.cmbsex.Location = New System.Drawing.Point(110, 152)
        Me.cmbsex.Name = "cmbsex"
        Me.cmbsex.Size = New System.Drawing.Size(119, 21)
        Me.cmbsex.TabIndex = 147
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(7, 179)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 13)
        Me.Label11.TabIndex = 155
        Me.Label11.Text = "Nationality"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 199)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 13)
        Me.Label10.TabIndex = 156
        Me.Label10.Text = "State Of Origin"
        '
        'frmst_reg
        '
        Me.frmst_reg.AutoSize = True
        Me.frmst_reg.Location = New System.Drawing.Point(6, 155)
        Me.frmst_reg.Name = "frmst_reg"
        Me.frmst_reg.Size = New System.Drawing.Size(25, 13)
        Me.frmst_reg.TabIndex = 154
        Me.frmst_reg.Text = "Sex"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 153
        Me.Label3.Text = "Date Of Birth"
        '
        'txtotherName
        '
        Me.txtotherName.Location = New System.Drawing.Point(110, 56)
        Me.txtotherName.MaxLength = 50
        Me.txtotherName.Name = "txtotherName"
        Me.txtotherName.Size = New System.Drawing.Size(264, 20)
        Me.txtotherName.TabIndex = 144
        '
        'txtfirst
        '
        Me.txtfirst.Location = New System.Drawing.Point(110, 38)
        Me.txtfirst.MaxLength = 50
        Me.txtfirst.Name = "txtfirst"
        Me.txtfirst.Size = New System.Drawing.Size(264, 20)
        Me.txtfirst.TabIndex = 143
        '
        'txtsurname
        '
        Me.txtsurname.Location = New System.Drawing.Point(110, 19)
        Me.txtsurname.MaxLength = 50
        Me.txtsurname.Name = "txtsurname"
        Me.txtsurname.Size = New System.Drawing.Size(264, 20)
        Me.txtsurname.TabIndex = 141
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 150
        Me.Label4.Text = "Other Names"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 146
        Me.Label5.Text = "First Name"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 142
        Me.Label7.Text = "Surname"
        '
        'PicStudent
        '
        Me.PicStudent.BackColor = System.Drawing.Color.Gray
        Me.PicStudent.Image = CType(resources.GetObject("PicStudent.Image"), System.Drawing.Image)
        Me.PicStudent.Location = New System.Drawing.Point(633, 43)
        Me.PicStudent.Name = "PicStudent"
        Me.PicStudent.Size = New System.Drawing.Size(242, 190)
        Me.PicStudent.TabIndex = 131
        Me.PicStudent.TabStop = False
        '
        'tabParentDetails
        '
        Me.tabParentDetails.Controls.Add(Me.txtParentID)
        Me.tabParentDetails.Controls.Add(Me.Label40)
        Me.tabParentDetails.Controls.Add(Me.cmbReligion)
        Me.tabParentDetails.Controls.Add(Me.PicParent)
        Me.tabParentDetails.Controls.Add(Me.Label35)
        Me.tabParentDetails.Controls.Add(Me.txtOfficeAddress)
        Me.tabParentDetails.Controls.Add(Me.Label31)
        Me.tabParentDetails.Controls.Add(Me.txtTwitter)
        Me.tabParentDetails.Controls.Add(Me.Label25)
        Me.tabParentDetails.Controls.Add(Me.txtFacebook)
        Me.tabParentDetails.Controls.Add(Me.Label26)
        Me.tabParentDetails.Controls.Add(Me.txtBB)
        Me.tabParentDetails.Controls.Add(Me.Label27)
        Me.tabParentDetails.Controls.Add(Me.txtEmail2)
        Me.tabParentDetails.Controls.Add(Me.Label28)
        Me.tabParentDetails.Controls.Add(Me.txtphone2)
        Me.tabParentDetails.Controls.Add(Me.Label29)
        Me.tabParentDetails.Controls.Add(Me.txtFax)
        Me.tabParentDetails.Controls.Add(Me.Label30)
        Me.tabParentDetails.Controls.Add(Me.txtEmail)
        Me.tabParentDetails.Controls.Add(Me.Label32)
        Me.tabParentDetails.Controls.Add(Me.txtphone)
        Me.tabParentDetails.Controls.Add(Me.txtHomeAddress)
        Me.tabParentDetails.Controls.Add(Me.Label33)
        Me.tabParentDetails.Controls.Add(Me.Label34)
        Me.tabParentDetails.Controls.Add(Me.cmbLg2)
        Me.tabParentDetails.Controls.Add(Me.Label16)
        Me.tabParentDetails.Controls.Add(Me.cmbState2)
        Me.tabParentDetails.Controls.Add(Me.cmbNationality2)
        Me.tabParentDetails.Controls.Add(Me.Label18)
        Me.tabParentDetails.Controls.Add(Me.Label19)
        Me.tabParentDetails.Controls.Add(Me.cmbMaritalStatus)
        Me.tabParentDetails.Controls.Add(Me.Label17)
        Me.tabParentDetails.Controls.Add(Me.txtTitle)
        Me.tabParentDetails.Controls.Add(Me.Label6)
        Me.tabParentDetails.Controls.Add(Me.txtotherName2)
        Me.tabParentDetails.Controls.Add(Me.txtfirst2)
        Me.tabParentDetails.Controls.Add(Me.txtsurname2)
        Me.tabParentDetails.Controls.Add(Me.Label13)
        Me.tabParentDetails.Controls.Add(Me.Label14)
        Me.tabParentDetails.Controls.Add(Me.Label15)
        Me.tabParentDetails.Location = New System.Drawing.Point(4, 22)
        Me.tabParentDetails.Name = "tabParentDetails"
        Me.tabParentDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.tabParentDetails.Size = New System.Drawing.Size(921, 504)
        Me.tabParentDetails.TabIndex = 1
        Me.tabParentDetails.Text = "Parent / Guardian Details"
        Me.tabParentDetails.UseVisualStyleBackColor = True
        '
        'txtParentID
        '
        Me.txtParentID.Location = New System.Drawing.Point(111, 20)
        Me.txtParentID.Name = "txtParentID"
        Me.txtParentID.Size = New System.Drawing.Size(268, 20)
        Me.txtParentID.TabIndex = 201
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(7, 20)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(77, 13)
        Me.Label40.TabIndex = 202
        Me.Label40.Text = "Parent User ID"
        '
        'cmbReligion
        '
        Me.cmbReligion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReligion.Enabled = False
        Me.cmbReligion.FormattingEnabled = True
        Me.cmbReligion.Location = New System.Drawing.Point(111, 165)
        Me.cmbReligion.Name = "cmbReligion"
        Me.cmbReligion.Size = New System.Drawing.Size(264, 21)
        Me.cmbReligion.Sorted = True
        Me.cmbReligion.TabIndex = 200
        '
        'PicParent
        '
        Me.PicParent.BackColor = System.Drawing.Color.Gray
        Me.PicParent.Enabled = False
        Me.PicParent.Image = CType(resources.GetObject("PicParent.Image"), System.Drawing.Image)
        Me.PicParent.Location = New System.Drawing.Point(523, 97)
        Me.PicParent.Name = "PicParent"
        Me.PicParent.Size = New System.Drawing.Size(242, 190)
        Me.PicParent.TabIndex = 198
        Me.PicParent.TabStop = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(7, 165)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(45, 13)
        Me.Label35.TabIndex = 196
        Me.Label35.Text = "Religion"
        '
        'txtOfficeAddress
        '
        Me.txtOfficeAddress.Location = New System.Drawing.Point(111, 318)
        Me.txtOfficeAddress.MaxLength = 250
        Me.txtOfficeAddress.Multiline = True
        Me.txtOfficeAddress.Name = "txtOfficeAddress"
        Me.txtOfficeAddress.ReadOnly = True
        Me.txtOfficeAddress.Size = New System.Drawing.Size(210, 55)
        Me.txtOfficeAddress.TabIndex = 194
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(8, 335)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(76, 13)
        Me.Label31.TabIndex = 195
        Me.Label31.Text = "Office Address"
        '
        'txtTwitter
        '
        Me.txtTwitter.Location = New System.Drawing.Point(436, 452)
        Me.txtTwitter.MaxLength = 50
        Me.txtTwitter.Name = "txtTwitter"
        Me.txtTwitter.ReadOnly = True
        Me.txtTwitter.Size = New System.Drawing.Size(210, 20)
        Me.txtTwitter.TabIndex = 192
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(337, 455)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(39, 13)
        Me.Label25.TabIndex = 193
        Me.Label25.Text = "Twitter"
        '
        'txtFacebook
        '
        Me.txtFacebook.Location = New System.Drawing.Point(111, 456)
        Me.txtFacebook.MaxLength = 50
        Me.txtFacebook.Name = "txtFacebook"
        Me.txtFacebook.ReadOnly = True
        Me.txtFacebook.Size = New System.Drawing.Size(210, 20)
        Me.txtFacebook.TabIndex = 190
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 459)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 13)
        Me.Label26.TabIndex = 191
        Me.Label26.Text = "Facebook"
        '
        'txtBB
        '
        Me.txtBB.Location = New System.Drawing.Point(436, 427)
        Me.txtBB.MaxLength = 50
        Me.txtBB.Name = "txtBB"
        Me.txtBB.ReadOnly = True
        Me.txtBB.Size = New System.Drawing.Size(210, 20)
        Me.txtBB.TabIndex = 188
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(337, 430)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(42, 13)
        Me.Label27.TabIndex = 189
        Me.Label27.Text = "BB PIN"
        '
        'txtEmail2
        '
        Me.txtEmail2.Location = New System.Drawing.Point(436, 405)
        Me.txtEmail2.MaxLength = 50
        Me.txtEmail2.Name = "txtEmail2"
        Me.txtEmail2.ReadOnly = True
        Me.txtEmail2.Size = New System.Drawing.Size(210, 20)
        Me.txtEmail2.TabIndex = 180
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(337, 408)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(89, 13)
        Me.Label28.TabIndex = 187
        Me.Label28.Text = "Email(Secondary)"
        '
        'txtphone2
        '
        Me.txtphone2.Location = New System.Drawing.Point(436, 380)
        Me.txtphone2.MaxLength = 50
        Me.txtphone2.Name = "txtphone2"
        Me.txtphone2.ReadOnly = True
        Me.txtphone2.Size = New System.Drawing.Size(210, 20)
        Me.txtphone2.TabIndex = 178
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(337, 383)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(95, 13)
        Me.Label29.TabIndex = 186
        Me.Label29.Text = "Phone(Secondary)"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(111, 431)
        Me.txtFax.MaxLength = 50
        Me.txtFax.Name = "txtFax"
        Me.txtFax.ReadOnly = True
        Me.txtFax.Size = New System.Drawing.Size(210, 20)
        Me.txtFax.TabIndex = 181
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(6, 434)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(24, 13)
        Me.Label30.TabIndex = 185
        Me.Label30.Text = "Fax"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(111, 405)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.ReadOnly = True
        Me.txtEmail.Size = New System.Drawing.Size(210, 20)
        Me.txtEmail.TabIndex = 179
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(6, 408)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(72, 13)
        Me.Label32.TabIndex = 184
        Me.Label32.Text = "Email(Primary)"
        '
        'txtphone
        '
        Me.txtphone.Location = New System.Drawing.Point(111, 380)
        Me.txtphone.MaxLength = 50
        Me.txtphone.Name = "txtphone"
        Me.txtphone.ReadOnly = True
        Me.txtphone.Size = New System.Drawing.Size(210, 20)
        Me.txtphone.TabIndex = 177
        '
        'txtHomeAddress
        '
        Me.txtHomeAddress.Location = New System.Drawing.Point(111, 258)
        Me.txtHomeAddress.MaxLength = 250
        Me.txtHomeAddress.Multiline = True
        Me.txtHomeAddress.Name = "txtHomeAddress"
        Me.txtHomeAddress.ReadOnly = True
        Me.txtHomeAddress.Size = New System.Drawing.Size(210, 55)
        Me.txtHomeAddress.TabIndex = 176
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(6, 383)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(78, 13)
        Me.Label33.TabIndex = 183
        Me.Label33.Text = "Phone(Primary)"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(8, 274)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(76, 13)
        Me.Label34.TabIndex = 182
        Me.Label34.Text = "Home Address"
        '
        'cmbLg2
        '
        Me.cmbLg2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLg2.Enabled = False
        Me.cmbLg2.FormattingEnabled = True
        Me.cmbLg2.Location = New System.Drawing.Point(111, 232)
        Me.cmbLg2.Name = "cmbLg2"
        Me.cmbLg2.Size = New System.Drawing.Size(264, 21)
        Me.cmbLg2.Sorted = True
        Me.cmbLg2.TabIndex = 172
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 236)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 13)
        Me.Label16.TabIndex = 175
        Me.Label16.Text = "Local Govt Area"
        '
        'cmbState2
        '
        Me.cmbState2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbState2.Enabled = False
        Me.cmbState2.FormattingEnabled = True
        Me.cmbState2.Location = New System.Drawing.Point(111, 209)
        Me.cmbState2.Name = "cmbState2"
        Me.cmbState2.Size = New System.Drawing.Size(264, 21)
        Me.cmbState2.Sorted = True
        Me.cmbState2.TabIndex = 171
        '
        'cmbNationality2
        '
        Me.cmbNationality2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNationality2.Enabled = False
        Me.cmbNationality2.FormattingEnabled = True
        Me.cmbNationality2.Location = New System.Drawing.Point(111, 189)
        Me.cmbNationality2.Name = "cmbNationality2"
        Me.cmbNationality2.Size = New System.Drawing.Size(264, 21)
        Me.cmbNationality2.Sorted = True
        Me.cmbNationality2.TabIndex = 170
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 192)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 13)
        Me.Label18.TabIndex = 173
        Me.Label18.Text = "Nationality"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 212)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(76, 13)
        Me.Label19.TabIndex = 174
        Me.Label19.Text = "State Of Origin"
        '
        'cmbMaritalStatus
        '
        Me.cmbMaritalStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaritalStatus.Enabled = False
        Me.cmbMaritalStatus.FormattingEnabled = True
        Me.cmbMaritalStatus.Items.AddRange(New Object() {"Single", "Married", "Divorce"})
        Me.cmbMaritalStatus.Location = New System.Drawing.Point(111, 143)
        Me.cmbMaritalStatus.Name = "cmbMaritalStatus"
        Me.cmbMaritalStatus.Size = New System.Drawing.Size(119, 21)
        Me.cmbMaritalStatus.TabIndex = 168
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(8, 146)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 13)
        Me.Label17.TabIndex = 169
        Me.Label17.Text = "Marital Status"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(111, 61)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.ReadOnly = True
        Me.txtTitle.Size = New System.Drawing.Size(79, 20)
        Me.txtTitle.TabIndex = 160
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 13)
        Me.Label6.TabIndex = 167
        Me.Label6.Text = "Title"
        '
        'txtotherName2
        '
        Me.txtotherName2.Location = New System.Drawing.Point(111, 121)
        Me.txtotherName2.MaxLength = 50
        Me.txtotherName2.Name = "txtotherName2"
        Me.txtotherName2.ReadOnly = True
        Me.txtotherName2.Size = New System.Drawing.Size(264, 20)
        Me.txtotherName2.TabIndex = 164
        '
        'txtfirst2
        '
        Me.txtfirst2.Location = New System.Drawing.Point(111, 103)
        Me.txtfirst2.MaxLength = 50
        Me.txtfirst2.Name = "txtfirst2"
        Me.txtfirst2.ReadOnly = True
        Me.txtfirst2.Size = New System.Drawing.Size(264, 20)
        Me.txtfirst2.TabIndex = 163
        '
        'txtsurname2
        '
        Me.txtsurname2.Location = New System.Drawing.Point(111, 84)
        Me.txtsurname2.MaxLength = 50
        Me.txtsurname2.Name = "txtsurname2"
        Me.txtsurname2.ReadOnly = True
        Me.txtsurname2.Size = New System.Drawing.Size(264, 20)
        Me.txtsurname2.TabIndex = 161
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(7, 124)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(69, 13)
        Me.Label13.TabIndex = 166
        Me.Label13.Text = "Other Names"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 106)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 13)
        Me.Label14.TabIndex = 165
        Me.Label14.Text = "First Name"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(7, 84)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(49, 13)
        Me.Label15.TabIndex = 162
        Me.Label15.Text = "Surname"
        '
        'tabCustomised
        '
        Me.tabCustomised.Controls.Add(Me.dgvCustomisedInfo)
        Me.tabCustomised.Location = New System.Drawing.Point(4, 22)
        Me.tabCustomised.Name = "tabCustomised"
        Me.tabCustomised.Size = New System.Drawing.Size(921, 504)
        Me.tabCustomised.TabIndex = 2
        Me.tabCustomised.Text = "Other Customised Student Info"
        Me.tabCustomised.UseVisualStyleBackColor = True
        '
        'dgvCustomisedInfo
        '
        Me.dgvCustomisedInfo.AllowUserToAddRows = False
        Me.dgvCustomisedInfo.AllowUserToDeleteRows = False
        Me.dgvCustomisedInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvCustomisedInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCustomisedInfo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmInfoCode, Me.clmInfoField, Me.clmInfoDetails})
        Me.dgvCustomisedInfo.Location = New System.Drawing.Point(10, 15)
        Me.dgvCustomisedInfo.Name = "dgvCustomisedInfo"
        Me.dgvCustomisedInfo.ReadOnly = True
        Me.dgvCustomisedInfo.Size = New System.Drawing.Size(785, 475)
        Me.dgvCustomisedInfo.TabIndex = 203
        '
        'clmInfoCode
        '
        Me.clmInfoCode.HeaderText = "Info Code"
        Me.clmInfoCode.Name = "clmInfoCode"
        Me.clmInfoCode.ReadOnly = True
        Me.clmInfoCode.Width = 150
        '
        'clmInfoField
        '
        Me.clmInfoField.HeaderText = "Info Field Name"
        Me.clmInfoField.Name = "clmInfoField"
        Me.clmInfoField.ReadOnly = True
        Me.clmInfoField.Width = 200
        '
        'clmInfoDetails
        '
        Me.clmInfoDetails.HeaderText = "Info Details"
        Me.clmInfoDetails.Name = "clmInfoDetails"
        Me.clmInfoDetails.ReadOnly = True
        Me.clmInfoDetails.Width = 390
        '
        'tabActivities
        '
        Me.tabActivities.Controls.Add(Me.cmbActClass)
        Me.tabActivities.Controls.Add(Me.Label41)
        Me.tabActivities.Controls.Add(Me.cmbAcademicSession)
        Me.tabActivities.Controls.Add(Me.Label12)
        Me.tabActivities.Controls.Add(Me.cmbTerm)
        Me.tabActivities.Controls.Add(Me.Label37)
        Me.tabActivities.Controls.Add(Me.ProgressBar2)
        Me.tabActivities.Controls.Add(Me.btnActivityDisplay)
        Me.tabActivities.Controls.Add(Me.Label38)
        Me.tabActivities.Controls.Add(Me.dtpActEndDate)
        Me.tabActivities.Controls.Add(Me.Label39)
        Me.tabActivities.Controls.Add(Me.dtpActStartDate)
        Me.tabActivities.Controls.Add(Me.dgvActivities)
        Me.tabActivities.Location = New System.Drawing.Point(4, 22)
        Me.tabActivities.Name = "tabActivities"
        Me.tabActivities.Size = New System.Drawing.Size(921, 504)
        Me.tabActivities.TabIndex = 3
        Me.tabActivities.Text = "Student Activities"
        Me.tabActivities.UseVisualStyleBackColor = True
        '
        'cmbActClass
        '
        Me.cmbActClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbActClass.FormattingEnabled = True
        Me.cmbActClass.Location = New System.Drawing.Point(145, 49)
        Me.cmbActClass.Name = "cmbActClass"
        Me.cmbActClass.Size = New System.Drawing.Size(128, 21)
        Me.cmbActClass.TabIndex = 222
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(184, 33)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(32, 13)
        Me.Label41.TabIndex = 223
        Me.Label41.Text = "Class"
        '
        'cmbAcademicSession
        '
        Me.cmbAcademicSession.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAcademicSession.FormattingEnabled = True
        Me.cmbAcademicSession.Location = New System.Drawing.Point(11, 48)
        Me.cmbAcademicSession.Name = "cmbAcademicSession"
        Me.cmbAcademicSession.Size = New System.Drawing.Size(128, 21)
        Me.cmbAcademicSession.TabIndex = 220
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(32, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(94, 13)
        Me.Label12.TabIndex = 221
        Me.Label12.Text = "Academic Session"
        '
        'cmbTerm
        '
        Me.cmbTerm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTerm.FormattingEnabled = True
        Me.cmbTerm.Location = New System.Drawing.Point(278, 48)
        Me.cmbTerm.Name = "cmbTerm"
        Me.cmbTerm.Size = New System.Drawing.Size(128, 21)
        Me.cmbTerm.TabIndex = 218
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(322, 32)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(31, 13)
        Me.Label37.TabIndex = 219
        Me.Label37.Text = "Term"
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(769, 59)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(149, 23)
        Me.ProgressBar2.TabIndex = 217
        Me.ProgressBar2.Visible = False
        '
        'btnActivityDisplay
        '
        Me.btnActivityDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActivityDisplay.Location = New System.Drawing.Point(661, 31)
        Me.btnActivityDisplay.Name = "btnActivityDisplay"
        Me.btnActivityDisplay.Size = New System.Drawing.Size(95, 36)
        Me.btnActivityDisplay.TabIndex = 216
        Me.btnActivityDisplay.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(425, 57)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(22, 13)
        Me.Label38.TabIndex = 215
        Me.Label38.Text = "TO"
        '
        'dtpActEndDate
        '
        Me.dtpActEndDate.Location = New System.Drawing.Point(490, 52)
        Me.dtpActEndDate.Name = "dtpActEndDate"
        Me.dtpActEndDate.Size = New System.Drawing.Size(156, 20)
        Me.dtpActEndDate.TabIndex = 214
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(425, 31)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(38, 13)
        Me.Label39.TabIndex = 213
        Me.Label39.Text = "FROM"
        '
        'dtpActStartDate
        '
        Me.dtpActStartDate.Location = New System.Drawing.Point(490, 26)
        Me.dtpActStartDate.Name = "dtpActStartDate"
        Me.dtpActStartDate.Size = New System.Drawing.Size(156, 20)
        Me.dtpActStartDate.TabIndex = 212
        '
        'dgvActivities
        '
        Me.dgvActivities.AllowUserToAddRows = False
        Me.dgvActivities.AllowUserToDeleteRows = False
        Me.dgvActivities.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvActivities.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvActivities.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmActDate, Me.clmSession, Me.clmClass, Me.clmTerm, Me.clmActType, Me.clmDesc})
        Me.dgvActivities.Location = New System.Drawing.Point(5, 88)
        Me.dgvActivities.Name = "dgvActivities"
        Me.dgvActivities.ReadOnly = True
        Me.dgvActivities.Size = New System.Drawing.Size(913, 399)
        Me.dgvActivities.TabIndex = 202
        '
        'clmActDate
        '
        Me.clmActDate.HeaderText = "Date Of Activity"
        Me.clmActDate.Name = "clmActDate"
        Me.clmActDate.ReadOnly = True
        Me.clmActDate.Width = 120
        '
        'clmSession
        '
        Me.clmSession.HeaderText = "Academic Session"
        Me.clmSession.Name = "clmSession"
        Me.clmSession.ReadOnly = True
        Me.clmSession.Width = 120
        '
        'clmClass
        '
        Me.clmClass.HeaderText = "Class"
        Me.clmClass.Name = "clmClass"
        Me.clmClass.ReadOnly = True
        Me.clmClass.Width = 130
        '
        'clmTerm
        '
        Me.clmTerm.HeaderText = "Term"
        Me.clmTerm.Name = "clmTerm"
        Me.clmTerm.ReadOnly = True
        Me.clmTerm.Width = 120
        '
        'clmActType
        '
        Me.clmActType.HeaderText = "Activity Type"
        Me.clmActType.Name = "clmActType"
        Me.clmActType.ReadOnly = True
        '
        'clmDesc
        '
        Me.clmDesc.HeaderText = "Activity Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.ReadOnly = True
        Me.clmDesc.Width = 270
        '
        'tabFinStatement
        '
        Me.tabFinStatement.Controls.Add(Me.ProgressBar1)
        Me.tabFinStatement.Controls.Add(Me.btnFinDisplay)
        Me.tabFinStatement.Controls.Add(Me.Label8)
        Me.tabFinStatement.Controls.Add(Me.dtpFinEndDate)
        Me.tabFinStatement.Controls.Add(Me.Label9)
        Me.tabFinStatement.Controls.Add(Me.dtpFinStartDate)
        Me.tabFinStatement.Controls.Add(Me.dgvFinStatement)
        Me.tabFinStatement.Location = New System.Drawing.Point(4, 22)
        Me.tabFinStatement.Name = "tabFinStatement"
        Me.tabFinStatement.Size = New System.Drawing.Size(921, 504)
        Me.tabFinStatement.TabIndex = 4
        Me.tabFinStatement.Text = "Financial Statement"
        Me.tabFinStatement.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 60)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(336, 23)
        Me.ProgressBar1.TabIndex = 209
        Me.ProgressBar1.Visible = False
        '
        'btnFinDisplay
        '
        Me.btnFinDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinDisplay.Location = New System.Drawing.Point(634, 32)
        Me.btnFinDisplay.Name = "btnFinDisplay"
        Me.btnFinDisplay.Size = New System.Drawing.Size(95, 36)
        Me.btnFinDisplay.TabIndex = 208
        Me.btnFinDisplay.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(394, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(22, 13)
        Me.Label8.TabIndex = 207
        Me.Label8.Text = "TO"
        '
        'dtpFinEndDate
        '
        Me.dtpFinEndDate.Location = New System.Drawing.Point(459, 53)
        Me.dtpFinEndDate.Name = "dtpFinEndDate"
        Me.dtpFinEndDate.Size = New System.Drawing.Size(153, 20)
        Me.dtpFinEndDate.TabIndex = 206
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(394, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 205
        Me.Label9.Text = "FROM"
        '
        'dtpFinStartDate
        '
        Me.dtpFinStartDate.Location = New System.Drawing.Point(459, 27)
        Me.dtpFinStartDate.Name = "dtpFinStartDate"
        Me.dtpFinStartDate.Size = New System.Drawing.Size(153, 20)
        Me.dtpFinStartDate.TabIndex = 203
        '
        'dgvFinStatement
        '
        Me.dgvFinStatement.AllowUserToAddRows = False
        Me.dgvFinStatement.AllowUserToDeleteRows = False
        Me.dgvFinStatement.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvFinStatement.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFinStatement.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmDate, Me.clmVoucherNo, Me.clmTransSource, Me.clmFinSession, Me.clmFinClass, Me.clmFinTerm, Me.clmDebit, Me.clmCredit, Me.clmBalance})
        Me.dgvFinStatement.Location = New System.Drawing.Point(6, 88)
        Me.dgvFinStatement.Name = "dgvFinStatement"
        Me.dgvFinStatement.ReadOnly = True
        Me.dgvFinStatement.Size = New System.Drawing.Size(912, 404)
        Me.dgvFinStatement.TabIndex = 201
        '
        'clmDate
        '
        Me.clmDate.HeaderText = "Trans Date"
        Me.clmDate.Name = "clmDate"
        Me.clmDate.ReadOnly = True
        Me.clmDate.Width = 90
        '
        'clmVoucherNo
        '
        Me.clmVoucherNo.HeaderText = "Voucher Number"
        Me.clmVoucherNo.Name = "clmVoucherNo"
        Me.clmVoucherNo.ReadOnly = True
        Me.clmVoucherNo.Width = 110
        '
        'clmTransSource
        '
        Me.clmTransSource.HeaderText = "Trans Source"
        Me.clmTransSource.Name = "clmTransSource"
        Me.clmTransSource.ReadOnly = True
        '
        'clmFinSession
        '
        Me.clmFinSession.HeaderText = "Academic Session"
        Me.clmFinSession.Name = "clmFinSession"
        Me.clmFinSession.ReadOnly = True
        Me.clmFinSession.Width = 120
        '
        'clmFinClass
        '
        Me.clmFinClass.HeaderText = "Class"
        Me.clmFinClass.Name = "clmFinClass"
        Me.clmFinClass.ReadOnly = True
        Me.clmFinClass.Width = 70
        '
        'clmFinTerm
        '
        Me.clmFinTerm.HeaderText = "Term"
        Me.clmFinTerm.Name = "clmFinTerm"
        Me.clmFinTerm.ReadOnly = True
        Me.clmFinTerm.Width = 70
        '
        'clmDebit
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmDebit.DefaultCellStyle = DataGridViewCellStyle1
        Me.clmDebit.HeaderText = "Debit Amount"
        Me.clmDebit.Name = "clmDebit"
        Me.clmDebit.ReadOnly = True
        '
        'clmCredit
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmCredit.DefaultCellStyle = DataGridViewCellStyle2
        Me.clmCredit.HeaderText = "Credit Amount"
        Me.clmCredit.Name = "clmCredit"
        Me.clmCredit.ReadOnly = True
        '
        'clmBalance
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmBalance.DefaultCellStyle = DataGridViewCellStyle3
        Me.clmBalance.HeaderText = "Balance"
        Me.clmBalance.Name = "clmBalance"
        Me.clmBalance.ReadOnly = True
        '
        'fdimage
        '
        Me.fdimage.FileName = "OpenFileDialog1"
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
        Me.tbrButtons.Size = New System.Drawing.Size(950, 26)
        Me.tbrButtons.TabIndex = 271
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
        'LinkLoad
        '
        Me.LinkLoad.AutoSize = True
        Me.LinkLoad.Location = New System.Drawing.Point(619, 83)
        Me.LinkLoad.Name = "LinkLoad"
        Me.LinkLoad.Size = New System.Drawing.Size(159, 13)
        Me.LinkLoad.TabIndex = 275
        Me.LinkLoad.TabStop = True
        Me.LinkLoad.Text = "Load Students from Excel Sheet"
        '
        'frmStudentMgt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(950, 630)
        Me.Controls.Add(Me.LinkLoad)
        Me.Controls.Add(Me.tbrButtons)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.txtStudentNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmStudentMgt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Student Management"
        Me.TabControl1.ResumeLayout(False)
        Me.tabStudentDetails.ResumeLayout(False)
        Me.tabStudentDetails.PerformLayout()
        CType(Me.PicStudent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabParentDetails.ResumeLayout(False)
        Me.tabParentDetails.PerformLayout()
        CType(Me.PicParent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCustomised.ResumeLayout(False)
        CType(Me.dgvCustomisedInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabActivities.ResumeLayout(False)
        Me.tabActivities.PerformLayout()
        CType(Me.dgvActivities, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFinStatement.ResumeLayout(False)
        Me.tabFinStatement.PerformLayout()
        CType(Me.dgvFinStatement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
