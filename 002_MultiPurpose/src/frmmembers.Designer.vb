Partial Class frmmembers
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmembers))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.txtCurBalance = New System.Windows.Forms.TextBox
        Me.lblCurBalance = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.PicMembers = New System.Windows.Forms.PictureBox
        Me.cmbLg = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbMaritalStatus = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.dtpdob = New System.Windows.Forms.DateTimePicker
        Me.cmbState = New System.Windows.Forms.ComboBox
        Me.cmbNationality = New System.Windows.Forms.ComboBox
        Me.cmbsex = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.frmst_reg = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtotherName = New System.Windows.Forms.TextBox
        Me.txtfirst = New System.Windows.Forms.TextBox
        Me.txtsurname = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmbBornAgain = New System.Windows.Forms.ComboBox
        Me.dtpMembershipDate = New System.Windows.Forms.DateTimePicker
        Me.txtEmail2 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtphone2 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtphone = New System.Windows.Forms.TextBox
        Me.txtaddress = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbGroup = New System.Windows.Forms.ComboBox
        Me.lvwGroup = New System.Windows.Forms.ListView
        Me.clmGroupCode = New System.Windows.Forms.ColumnHeader
        Me.clmGroupDesc = New System.Windows.Forms.ColumnHeader
        Me.btnGroup = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.cmbDept = New System.Windows.Forms.ComboBox
        Me.lblsub = New System.Windows.Forms.Label
        Me.lvwDept = New System.Windows.Forms.ListView
        Me.clmDeptCode = New System.Windows.Forms.ColumnHeader
        Me.clmDeptDesc = New System.Windows.Forms.ColumnHeader
        Me.btnDept = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.btnActivityDisplay = New System.Windows.Forms.Button
        Me.Label38 = New System.Windows.Forms.Label
        Me.dtpActEndDate = New System.Windows.Forms.DateTimePicker
        Me.Label39 = New System.Windows.Forms.Label
        Me.dtpActStartDate = New System.Windows.Forms.DateTimePicker
        Me.dgvActivities = New System.Windows.Forms.DataGridView
        Me.clmActDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmActType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.btnFinDisplay = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.dtpFinEndDate = New System.Windows.Forms.DateTimePicker
        Me.Label23 = New System.Windows.Forms.Label
        Me.dtpFinStartDate = New System.Windows.Forms.DateTimePicker
        Me.dgvFinStatement = New System.Windows.Forms.DataGridView
        Me.clmDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmVoucherNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmTransSource = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDebit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmCredit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmBalance = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnLookup = New System.Windows.Forms.Button
        Me.txtMemberNo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.fdimage = New System.Windows.Forms.OpenFileDialog
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        Me.tbrNew = New System.Windows.Forms.ToolBarButton
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PicMembers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgvActivities, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.dgvFinStatement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(12, 81)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(764, 368)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtCurBalance)
        Me.TabPage1.Controls.Add(Me.lblCurBalance)
        Me.TabPage1.Controls.Add(Me.txtTitle)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.PicMembers)
        Me.TabPage1.Controls.Add(Me.cmbLg)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.cmbMaritalStatus)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.dtpdob)
        Me.TabPage1.Controls.Add(Me.cmbState)
        Me.TabPage1.Controls.Add(Me.cmbNationality)
        Me.TabPage1.Controls.Add(Me.cmbsex)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.frmst_reg)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtotherName)
        Me.TabPage1.Controls.Add(Me.txtfirst)
        Me.TabPage1.Controls.Add(Me.txtsurname)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(756, 342)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Personal Info"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtCurBalance
        '
        Me.txtCurBalance.Location = New System.Drawing.Point(205, 228)
        Me.txtCurBalance.MaxLength = 50
        Me.txtCurBalance.Name = "txtCurBalance"
        Me.txtCurBalance.ReadOnly = True
        Me.txtCurBalance.Size = New System.Drawing.Size(171, 20)
        Me.txtCurBalance.TabIndex = 175
        Me.txtCurBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCurBalance
        '
        Me.lblCurBalance.AutoSize = True
        Me.lblCurBalance.Location = New System.Drawing.Point(8, 231)
        Me.lblCurBalance.Name = "lblCurBalance"
        Me.lblCurBalance.Size = New System.Drawing.Size(83, 13)
        Me.lblCurBalance.TabIndex = 176
        Me.lblCurBalance.Text = "Current Balance"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(112, 12)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(79, 20)
        Me.txtTitle.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(27, 13)
        Me.Label18.TabIndex = 133
        Me.Label18.Text = "Title"
        '
        'PicMembers
        '
        Me.PicMembers.BackColor = System.Drawing.Color.Gray
        Me.PicMembers.Image = CType(resources.GetObject("PicMembers.Image"), System.Drawing.Image)
        Me.PicMembers.Location = New System.Drawing.Point(456, 15)
        Me.PicMembers.Name = "PicMembers"
        Me.PicMembers.Size = New System.Drawing.Size(242, 190)
        Me.PicMembers.TabIndex = 131
        Me.PicMembers.TabStop = False
        '
        'cmbLg
        '
        Me.cmbLg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLg.FormattingEnabled = True
        Me.cmbLg.Location = New System.Drawing.Point(112, 203)
        Me.cmbLg.Name = "cmbLg"
        Me.cmbLg.Size = New System.Drawing.Size(264, 21)
        Me.cmbLg.Sorted = True
        Me.cmbLg.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 207)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 13)
        Me.Label9.TabIndex = 129
        Me.Label9.Text = "Local Govt Area"
        '
        'cmbMaritalStatus
        '
        Me.cmbMaritalStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaritalStatus.FormattingEnabled = True
        Me.cmbMaritalStatus.Items.AddRange(New Object() {"Single", "Married", "Divorce"})
        Me.cmbMaritalStatus.Location = New System.Drawing.Point(112, 139)
        Me.cmbMaritalStatus.Name = "cmbMaritalStatus"
        Me.cmbMaritalStatus.Size = New System.Drawing.Size(119, 21)
        Me.cmbMaritalStatus.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(9, 142)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 13)
        Me.Label17.TabIndex = 127
        Me.Label17.Text = "Marital Status"
        '
        'dtpdob
        '
        Me.dtpdob.Location = New System.Drawing.Point(112, 98)
        Me.dtpdob.Name = "dtpdob"
        Me.dtpdob.Size = New System.Drawing.Size(119, 20)
        Me.dtpdob.TabIndex = 5
        Me.dtpdob.Value = New Date(1980, 1, 1, 0, 0, 0, 0)
        '
        'cmbState
        '
        Me.cmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbState.FormattingEnabled = True
        Me.cmbState.Location = New System.Drawing.Point(112, 180)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Size = New System.Drawing.Size(264, 21)
        Me.cmbState.Sorted = True
        Me.cmbState.TabIndex = 9
        '
        'cmbNationality
        '
        Me.cmbNationality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNationality.FormattingEnabled = True
        Me.cmbNationality.Location = New System.Drawing.Point(112, 160)
        Me.cmbNationality.Name = "cmbNationality"
        Me.cmbNationality.Size = New System.Drawing.Size(264, 21)
        Me.cmbNationality.Sorted = True
        Me.cmbNationality.TabIndex = 8
        '
        'cmbsex
        '
        Me.cmbsex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsex.FormattingEnabled = True
        Me.cmbsex.Items.AddRange(New Object() {"Male", "Female"})
        Me.cmbsex.Location = New System.Drawing.Point(112, 118)
        Me.cmbsex.Name = "cmbsex"
        Me.cmbsex.Size = New System.Drawing.Size(119, 21)
        Me.cmbsex.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 163)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 13)
        Me.Label11.TabIndex = 125
        Me.Label11.Text = "Nationality"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 183)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 13)
        Me.Label10.TabIndex = 126
        Me.Label10.Text = "State Of Origin"
        '
        'frmst_reg
        '
        Me.frmst_reg.AutoSize = True
        Me.frmst_reg.Location = New System.Drawing.Point(8, 121)
        Me.frmst_reg.Name = "frmst_reg"
        Me.frmst_reg.Size = New System.Drawing.Size(25, 13)
        Me.frmst_reg.TabIndex = 124
        Me.frmst_reg.Text = "Sex"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 100)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 13)
        Me.Label8.TabIndex = 123
        Me.Label8.Text = "Date Of Birth"
        '
        'txtotherName
        '
        Me.txtotherName.Location = New System.Drawing.Point(112, 72)
        Me.txtotherName.MaxLength = 50
        Me.txtotherName.Name = "txtotherName"
        Me.txtotherName.Size = New System.Drawing.Size(264, 20)
        Me.txtotherName.TabIndex = 4
        '
        'txtfirst
        '
        Me.txtfirst.Location = New System.Drawing.Point(112, 54)
        Me.txtfirst.MaxLength = 50
        Me.txtfirst.Name = "txtfirst"
        Me.txtfirst.Size = New System.Drawing.Size(264, 20)
        Me.txtfirst.TabIndex = 3
        '
        'txtsurname
        '
        Me.txtsurname.Location = New System.Drawing.Point(112, 35)
        Me.txtsurname.MaxLength = 50
        Me.txtsurname.Name = "txtsurname"
        Me.txtsurname.Size = New System.Drawing.Size(264, 20)
        Me.txtsurname.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Other Names"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "First Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Surname"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.cmbBornAgain)
        Me.TabPage2.Controls.Add(Me.dtpMembershipDate)
        Me.TabPage2.Controls.Add(Me.txtEmail2)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.txtphone2)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.txtFax)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.txtEmail)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.txtphone)
        Me.TabPage2.Controls.Add(Me.txtaddress)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(756, 342)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Contact Info / Other Info"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(12, 216)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 13)
        Me.Label21.TabIndex = 156
        Me.Label21.Text = "Born Again"
        '
        'cmbBornAgain
        '
        Me.cmbBornAgain.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBornAgain.FormattingEnabled = True
        Me.cmbBornAgain.Items.AddRange(New Object() {"Yes", "No"})
        Me.cmbBornAgain.Location = New System.Drawing.Point(149, 212)
        Me.cmbBornAgain.Name = "cmbBornAgain"
        Me.cmbBornAgain.Size = New System.Drawing.Size(115, 21)
        Me.cmbBornAgain.TabIndex = 18
        '
        'dtpMembershipDate
        '
        Me.dtpMembershipDate.Location = New System.Drawing.Point(149, 186)
        Me.dtpMembershipDate.Name = "dtpMembershipDate"
        Me.dtpMembershipDate.Size = New System.Drawing.Size(119, 20)
        Me.dtpMembershipDate.TabIndex = 17
        Me.dtpMembershipDate.Value = New Date(1980, 1, 1, 0, 0, 0, 0)
        '
        'txtEmail2
        '
        Me.txtEmail2.Location = New System.Drawing.Point(149, 139)
        Me.txtEmail2.MaxLength = 50
        Me.txtEmail2.Name = "txtEmail2"
        Me.txtEmail2.Size = New System.Drawing.Size(288, 20)
        Me.txtEmail2.TabIndex = 15
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(11, 142)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(89, 13)
        Me.Label20.TabIndex = 130
        Me.Label20.Text = "Email(Secondary)"
        '
        'txtphone2
        '
        Me.txtphone2.Location = New System.Drawing.Point(149, 94)
        Me.txtphone2.MaxLength = 50
        Me.txtphone2.Name = "txtphone2"
        Me.txtphone2.Size = New System.Drawing.Size(288, 20)
        Me.txtphone2.TabIndex = 13
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(11, 97)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(135, 13)
        Me.Label19.TabIndex = 128
        Me.Label19.Text = "Contact Phone(Secondary)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(12, 188)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, 13)
        Me.Label16.TabIndex = 125
        Me.Label16.Text = "Membership Date"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(149, 162)
        Me.txtFax.MaxLength = 50
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(288, 20)
        Me.txtFax.TabIndex = 16
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(11, 165)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 13)
        Me.Label15.TabIndex = 120
        Me.Label15.Text = "Fax"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(149, 118)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(288, 20)
        Me.txtEmail.TabIndex = 14
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 121)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 13)
        Me.Label14.TabIndex = 118
        Me.Label14.Text = "Email(Primary)"
        '
        'txtphone
        '
        Me.txtphone.Location = New System.Drawing.Point(149, 72)
        Me.txtphone.MaxLength = 50
        Me.txtphone.Name = "txtphone"
        Me.txtphone.Size = New System.Drawing.Size(288, 20)
        Me.txtphone.TabIndex = 12
        '
        'txtaddress
        '
        Me.txtaddress.Location = New System.Drawing.Point(149, 11)
        Me.txtaddress.MaxLength = 250
        Me.txtaddress.Multiline = True
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.Size = New System.Drawing.Size(288, 55)
        Me.txtaddress.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 75)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(118, 13)
        Me.Label12.TabIndex = 115
        Me.Label12.Text = "Contact Phone(Primary)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 36)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 13)
        Me.Label13.TabIndex = 112
        Me.Label13.Text = "Contact Address"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox1)
        Me.TabPage4.Controls.Add(Me.GroupBox5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(756, 342)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Church Commitments"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmbGroup)
        Me.GroupBox1.Controls.Add(Me.lvwGroup)
        Me.GroupBox1.Controls.Add(Me.btnGroup)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(357, 233)
        Me.GroupBox1.TabIndex = 120
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Manage Groups"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(9, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(220, 13)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "To Delete Group,  Double Click on the Group"
        Me.Label6.Visible = False
        '
        'cmbGroup
        '
        Me.cmbGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroup.FormattingEnabled = True
        Me.cmbGroup.Location = New System.Drawing.Point(49, 34)
        Me.cmbGroup.Name = "cmbGroup"
        Me.cmbGroup.Size = New System.Drawing.Size(141, 21)
        Me.cmbGroup.Sorted = True
        Me.cmbGroup.TabIndex = 19
        '
        'lvwGroup
        '
        Me.lvwGroup.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmGroupCode, Me.clmGroupDesc})
        Me.lvwGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwGroup.FullRowSelect = True
        Me.lvwGroup.GridLines = True
        Me.lvwGroup.HoverSelection = True
        Me.lvwGroup.Location = New System.Drawing.Point(12, 91)
        Me.lvwGroup.Name = "lvwGroup"
        Me.lvwGroup.Size = New System.Drawing.Size(339, 136)
        Me.lvwGroup.TabIndex = 21
        Me.lvwGroup.UseCompatibleStateImageBehavior = False
        Me.lvwGroup.View = System.Windows.Forms.View.Details
        '
        'clmGroupCode
        '
        Me.clmGroupCode.Text = "Group Code"
        Me.clmGroupCode.Width = 110
        '
        'clmGroupDesc
        '
        Me.clmGroupDesc.Text = "Group Description"
        Me.clmGroupDesc.Width = 220
        '
        'btnGroup
        '
        Me.btnGroup.Location = New System.Drawing.Point(196, 32)
        Me.btnGroup.Name = "btnGroup"
        Me.btnGroup.Size = New System.Drawing.Size(43, 23)
        Me.btnGroup.TabIndex = 20
        Me.btnGroup.Text = "ADD"
        Me.btnGroup.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 13)
        Me.Label5.TabIndex = 116
        Me.Label5.Text = "Group"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.cmbDept)
        Me.GroupBox5.Controls.Add(Me.lblsub)
        Me.GroupBox5.Controls.Add(Me.lvwDept)
        Me.GroupBox5.Controls.Add(Me.btnDept)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Location = New System.Drawing.Point(370, 45)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(357, 233)
        Me.GroupBox5.TabIndex = 119
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Manage Departments"
        '
        'cmbDept
        '
        Me.cmbDept.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDept.FormattingEnabled = True
        Me.cmbDept.Location = New System.Drawing.Point(74, 31)
        Me.cmbDept.Name = "cmbDept"
        Me.cmbDept.Size = New System.Drawing.Size(142, 21)
        Me.cmbDept.Sorted = True
        Me.cmbDept.TabIndex = 22
        '
        'lblsub
        '
        Me.lblsub.AutoSize = True
        Me.lblsub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsub.ForeColor = System.Drawing.Color.Red
        Me.lblsub.Location = New System.Drawing.Point(9, 74)
        Me.lblsub.Name = "lblsub"
        Me.lblsub.Size = New System.Drawing.Size(272, 13)
        Me.lblsub.TabIndex = 51
        Me.lblsub.Text = "To Delete Department,  Double Click on the Department"
        Me.lblsub.Visible = False
        '
        'lvwDept
        '
        Me.lvwDept.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmDeptCode, Me.clmDeptDesc})
        Me.lvwDept.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwDept.FullRowSelect = True
        Me.lvwDept.GridLines = True
        Me.lvwDept.HoverSelection = True
        Me.lvwDept.Location = New System.Drawing.Point(12, 91)
        Me.lvwDept.Name = "lvwDept"
        Me.lvwDept.Size = New System.Drawing.Size(339, 136)
        Me.lvwDept.TabIndex = 24
        Me.lvwDept.UseCompatibleStateImageBehavior = False
        Me.lvwDept.View = System.Windows.Forms.View.Details
        '
        'clmDeptCode
        '
        Me.clmDeptCode.Text = "Dept Code"
        Me.clmDeptCode.Width = 110
        '
        'clmDeptDesc
        '
        Me.clmDeptDesc.Text = "Dept Description"
        Me.clmDeptDesc.Width = 220
        '
        'btnDept
        '
        Me.btnDept.Location = New System.Drawing.Point(222, 29)
        Me.btnDept.Name = "btnDept"
        Me.btnDept.Size = New System.Drawing.Size(43, 23)
        Me.btnDept.TabIndex = 23
        Me.btnDept.Text = "ADD"
        Me.btnDept.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 13)
        Me.Label7.TabIndex = 114
        Me.Label7.Text = "Department"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ProgressBar2)
        Me.TabPage3.Controls.Add(Me.btnActivityDisplay)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.dtpActEndDate)
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.TabPage3.Controls.Add(Me.dtpActStartDate)
        Me.TabPage3.Controls.Add(Me.dgvActivities)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(756, 342)
        Me.TabPage3.TabIndex = 4
        Me.TabPage3.Text = "Member Activities"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(604, 42)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(149, 23)
        Me.ProgressBar2.TabIndex = 224
        Me.ProgressBar2.Visible = False
        '
        'btnActivityDisplay
        '
        Me.btnActivityDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActivityDisplay.Location = New System.Drawing.Point(316, 26)
        Me.btnActivityDisplay.Name = "btnActivityDisplay"
        Me.btnActivityDisplay.Size = New System.Drawing.Size(95, 36)
        Me.btnActivityDisplay.TabIndex = 223
        Me.btnActivityDisplay.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(168, 39)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(22, 13)
        Me.Label38.TabIndex = 222
        Me.Label38.Text = "TO"
        '
        'dtpActEndDate
        '
        Me.dtpActEndDate.Location = New System.Drawing.Point(194, 34)
        Me.dtpActEndDate.Name = "dtpActEndDate"
        Me.dtpActEndDate.Size = New System.Drawing.Size(113, 20)
        Me.dtpActEndDate.TabIndex = 221
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(6, 39)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(38, 13)
        Me.Label39.TabIndex = 220
        Me.Label39.Text = "FROM"
        '
        'dtpActStartDate
        '
        Me.dtpActStartDate.Location = New System.Drawing.Point(47, 34)
        Me.dtpActStartDate.Name = "dtpActStartDate"
        Me.dtpActStartDate.Size = New System.Drawing.Size(116, 20)
        Me.dtpActStartDate.TabIndex = 219
        '
        'dgvActivities
        '
        Me.dgvActivities.AllowUserToAddRows = False
        Me.dgvActivities.AllowUserToDeleteRows = False
        Me.dgvActivities.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvActivities.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvActivities.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmActDate, Me.clmActType, Me.clmDesc})
        Me.dgvActivities.Location = New System.Drawing.Point(9, 68)
        Me.dgvActivities.Name = "dgvActivities"
        Me.dgvActivities.ReadOnly = True
        Me.dgvActivities.Size = New System.Drawing.Size(744, 260)
        Me.dgvActivities.TabIndex = 218
        '
        'clmActDate
        '
        Me.clmActDate.HeaderText = "Date Of Activity"
        Me.clmActDate.Name = "clmActDate"
        Me.clmActDate.ReadOnly = True
        Me.clmActDate.Width = 140
        '
        'clmActType
        '
        Me.clmActType.HeaderText = "Activity Type"
        Me.clmActType.Name = "clmActType"
        Me.clmActType.ReadOnly = True
        Me.clmActType.Width = 150
        '
        'clmDesc
        '
        Me.clmDesc.HeaderText = "Activity Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.ReadOnly = True
        Me.clmDesc.Width = 390
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.ProgressBar1)
        Me.TabPage5.Controls.Add(Me.btnFinDisplay)
        Me.TabPage5.Controls.Add(Me.Label22)
        Me.TabPage5.Controls.Add(Me.dtpFinEndDate)
        Me.TabPage5.Controls.Add(Me.Label23)
        Me.TabPage5.Controls.Add(Me.dtpFinStartDate)
        Me.TabPage5.Controls.Add(Me.dgvFinStatement)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(756, 342)
        Me.TabPage5.TabIndex = 5
        Me.TabPage5.Text = "Financial Statement"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(480, 36)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(273, 23)
        Me.ProgressBar1.TabIndex = 215
        Me.ProgressBar1.Visible = False
        '
        'btnFinDisplay
        '
        Me.btnFinDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinDisplay.Location = New System.Drawing.Point(335, 26)
        Me.btnFinDisplay.Name = "btnFinDisplay"
        Me.btnFinDisplay.Size = New System.Drawing.Size(95, 36)
        Me.btnFinDisplay.TabIndex = 214
        Me.btnFinDisplay.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(170, 36)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(22, 13)
        Me.Label22.TabIndex = 213
        Me.Label22.Text = "TO"
        '
        'dtpFinEndDate
        '
        Me.dtpFinEndDate.Location = New System.Drawing.Point(193, 31)
        Me.dtpFinEndDate.Name = "dtpFinEndDate"
        Me.dtpFinEndDate.Size = New System.Drawing.Size(136, 20)
        Me.dtpFinEndDate.TabIndex = 212
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(3, 38)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(38, 13)
        Me.Label23.TabIndex = 211
        Me.Label23.Text = "FROM"
        '
        'dtpFinStartDate
        '
        Me.dtpFinStartDate.Location = New System.Drawing.Point(43, 33)
        Me.dtpFinStartDate.Name = "dtpFinStartDate"
        Me.dtpFinStartDate.Size = New System.Drawing.Size(122, 20)
        Me.dtpFinStartDate.TabIndex = 210
        '
        'dgvFinStatement
        '
        Me.dgvFinStatement.AllowUserToAddRows = False
        Me.dgvFinStatement.AllowUserToDeleteRows = False
        Me.dgvFinStatement.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvFinStatement.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFinStatement.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmDate, Me.clmVoucherNo, Me.clmTransSource, Me.clmDebit, Me.clmCredit, Me.clmBalance})
        Me.dgvFinStatement.Location = New System.Drawing.Point(6, 68)
        Me.dgvFinStatement.Name = "dgvFinStatement"
        Me.dgvFinStatement.ReadOnly = True
        Me.dgvFinStatement.Size = New System.Drawing.Size(747, 261)
        Me.dgvFinStatement.TabIndex = 209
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
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(238, 34)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 30
        Me.btnLookup.Text = "---"
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'txtMemberNo
        '
        Me.txtMemberNo.Location = New System.Drawing.Point(76, 37)
        Me.txtMemberNo.Name = "txtMemberNo"
        Me.txtMemberNo.Size = New System.Drawing.Size(154, 20)
        Me.txtMemberNo.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 163
        Me.Label1.Text = "Member No"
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
        Me.tbrButtons.Size = New System.Drawing.Size(788, 26)
        Me.tbrButtons.TabIndex = 272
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
        'frmmembers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(788, 458)
        Me.Controls.Add(Me.tbrButtons)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.txtMemberNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmmembers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Members Management"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PicMembers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.dgvActivities, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.dgvFinStatement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
