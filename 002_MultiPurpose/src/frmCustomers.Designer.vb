Partial Class frmCustomers
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.btnLookup = New System.Windows.Forms.Button
        Me.txtCustomerNo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.cmbCategory = New System.Windows.Forms.ComboBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.cmbSubAcct2 = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.cmbSubAcct1 = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtOtherInfo = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtCurBalance = New System.Windows.Forms.TextBox
        Me.lblCurBalance = New System.Windows.Forms.Label
        Me.txtOpeningBalance = New System.Windows.Forms.TextBox
        Me.lblOpeningBalance = New System.Windows.Forms.Label
        Me.cmbCurrency = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.cmbRating = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.cmbSize = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.cmbColour = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.dtpWedAnniversary = New System.Windows.Forms.DateTimePicker
        Me.Label24 = New System.Windows.Forms.Label
        Me.cmbReligion = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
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
        Me.txtOfficeAddress = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtTwitter = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtFacebook = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtBB = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtEmail2 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtphone2 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtphone = New System.Windows.Forms.TextBox
        Me.txtHomeAddress = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.lblCustomerName = New System.Windows.Forms.Label
        Me.LinkPrint = New System.Windows.Forms.LinkLabel
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.btnDisplay = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.dgvCustomer = New System.Windows.Forms.DataGridView
        Me.clmDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmVoucherNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmTransSource = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDebit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmCredit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmBalance = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        Me.tbrNew = New System.Windows.Forms.ToolBarButton
        Me.LinkCustomerBalances = New System.Windows.Forms.LinkLabel
        Me.txtLoyaltyCode = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgvCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(254, 40)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 170
        Me.btnLookup.Text = "---"
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'txtCustomerNo
        '
        Me.txtCustomerNo.Location = New System.Drawing.Point(92, 43)
        Me.txtCustomerNo.Name = "txtCustomerNo"
        Me.txtCustomerNo.Size = New System.Drawing.Size(154, 20)
        Me.txtCustomerNo.TabIndex = 164
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 171
        Me.Label1.Text = "Customer Code"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(12, 76)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(860, 341)
        Me.TabControl1.TabIndex = 165
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtLoyaltyCode)
        Me.TabPage1.Controls.Add(Me.Label34)
        Me.TabPage1.Controls.Add(Me.cmbCategory)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.cmbSubAcct2)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.cmbSubAcct1)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.txtOtherInfo)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.txtCurBalance)
        Me.TabPage1.Controls.Add(Me.lblCurBalance)
        Me.TabPage1.Controls.Add(Me.txtOpeningBalance)
        Me.TabPage1.Controls.Add(Me.lblOpeningBalance)
        Me.TabPage1.Controls.Add(Me.cmbCurrency)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.cmbRating)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.cmbSize)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.cmbColour)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.dtpWedAnniversary)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.cmbReligion)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.txtTitle)
        Me.TabPage1.Controls.Add(Me.Label18)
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
        Me.TabPage1.Size = New System.Drawing.Size(852, 315)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Personal Info"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'cmbCategory
        '
        Me.cmbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.Location = New System.Drawing.Point(568, 35)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(264, 21)
        Me.cmbCategory.Sorted = True
        Me.cmbCategory.TabIndex = 156
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(464, 38)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(49, 13)
        Me.Label33.TabIndex = 157
        Me.Label33.Text = "Category"
        '
        'cmbSubAcct2
        '
        Me.cmbSubAcct2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubAcct2.FormattingEnabled = True
        Me.cmbSubAcct2.Location = New System.Drawing.Point(140, 284)
        Me.cmbSubAcct2.Name = "cmbSubAcct2"
        Me.cmbSubAcct2.Size = New System.Drawing.Size(296, 21)
        Me.cmbSubAcct2.Sorted = True
        Me.cmbSubAcct2.TabIndex = 154
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(9, 288)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(125, 13)
        Me.Label30.TabIndex = 155
        Me.Label30.Text = "Customer Sub Account 2"
        '
        'cmbSubAcct1
        '
        Me.cmbSubAcct1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubAcct1.FormattingEnabled = True
        Me.cmbSubAcct1.Location = New System.Drawing.Point(140, 262)
        Me.cmbSubAcct1.Name = "cmbSubAcct1"
        Me.cmbSubAcct1.Size = New System.Drawing.Size(296, 21)
        Me.cmbSubAcct1.Sorted = True
        Me.cmbSubAcct1.TabIndex = 152
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(9, 266)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(125, 13)
        Me.Label29.TabIndex = 153
        Me.Label29.Text = "Customer Sub Account 1"
        '
        'txtOtherInfo
        '
        Me.txtOtherInfo.Location = New System.Drawing.Point(568, 192)
        Me.txtOtherInfo.MaxLength = 250
        Me.txtOtherInfo.Multiline = True
        Me.txtOtherInfo.Name = "txtOtherInfo"
        Me.txtOtherInfo.Size = New System.Drawing.Size(239, 55)
        Me.txtOtherInfo.TabIndex = 150
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(460, 213)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(98, 13)
        Me.Label32.TabIndex = 151
        Me.Label32.Text = "ANY OTHER INFO"
        '
        'txtCurBalance
        '
        Me.txtCurBalance.Location = New System.Drawing.Point(643, 277)
        Me.txtCurBalance.MaxLength = 50
        Me.txtCurBalance.Name = "txtCurBalance"
        Me.txtCurBalance.ReadOnly = True
        Me.txtCurBalance.Size = New System.Drawing.Size(164, 20)
        Me.txtCurBalance.TabIndex = 148
        Me.txtCurBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCurBalance
        '
        Me.lblCurBalance.AutoSize = True
        Me.lblCurBalance.Location = New System.Drawing.Point(463, 280)
        Me.lblCurBalance.Name = "lblCurBalance"
        Me.lblCurBalance.Size = New System.Drawing.Size(83, 13)
        Me.lblCurBalance.TabIndex = 149
        Me.lblCurBalance.Text = "Current Balance"
        '
        'txtOpeningBalance
        '
        Me.txtOpeningBalance.Location = New System.Drawing.Point(616, 253)
        Me.txtOpeningBalance.MaxLength = 50
        Me.txtOpeningBalance.Name = "txtOpeningBalance"
        Me.txtOpeningBalance.ReadOnly = True
        Me.txtOpeningBalance.Size = New System.Drawing.Size(191, 20)
        Me.txtOpeningBalance.TabIndex = 146
        '
        'lblOpeningBalance
        '
        Me.lblOpeningBalance.AutoSize = True
        Me.lblOpeningBalance.Location = New System.Drawing.Point(463, 256)
        Me.lblOpeningBalance.Name = "lblOpeningBalance"
        Me.lblOpeningBalance.Size = New System.Drawing.Size(89, 13)
        Me.lblOpeningBalance.TabIndex = 147
        Me.lblOpeningBalance.Text = "Opening Balance"
        '
        'cmbCurrency
        '
        Me.cmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrency.FormattingEnabled = True
        Me.cmbCurrency.Location = New System.Drawing.Point(568, 167)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Size = New System.Drawing.Size(239, 21)
        Me.cmbCurrency.TabIndex = 144
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(459, 170)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(49, 13)
        Me.Label28.TabIndex = 145
        Me.Label28.Text = "Currency"
        '
        'cmbRating
        '
        Me.cmbRating.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRating.FormattingEnabled = True
        Me.cmbRating.Location = New System.Drawing.Point(568, 142)
        Me.cmbRating.Name = "cmbRating"
        Me.cmbRating.Size = New System.Drawing.Size(239, 21)
        Me.cmbRating.Sorted = True
        Me.cmbRating.TabIndex = 142
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(459, 145)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(85, 13)
        Me.Label27.TabIndex = 143
        Me.Label27.Text = "Customer Rating"
        '
        'cmbSize
        '
        Me.cmbSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSize.FormattingEnabled = True
        Me.cmbSize.Location = New System.Drawing.Point(568, 118)
        Me.cmbSize.Name = "cmbSize"
        Me.cmbSize.Size = New System.Drawing.Size(239, 21)
        Me.cmbSize.Sorted = True
        Me.cmbSize.TabIndex = 140
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(459, 121)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(75, 13)
        Me.Label26.TabIndex = 141
        Me.Label26.Text = "Prefered Sizes"
        '
        'cmbColour
        '
        Me.cmbColour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColour.FormattingEnabled = True
        Me.cmbColour.Location = New System.Drawing.Point(568, 93)
        Me.cmbColour.Name = "cmbColour"
        Me.cmbColour.Size = New System.Drawing.Size(239, 21)
        Me.cmbColour.Sorted = True
        Me.cmbColour.TabIndex = 138
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(459, 96)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(92, 13)
        Me.Label25.TabIndex = 139
        Me.Label25.Text = "Colour Preference"
        '
        'dtpWedAnniversary
        '
        Me.dtpWedAnniversary.Location = New System.Drawing.Point(568, 61)
        Me.dtpWedAnniversary.Name = "dtpWedAnniversary"
        Me.dtpWedAnniversary.Size = New System.Drawing.Size(130, 20)
        Me.dtpWedAnniversary.TabIndex = 136
        Me.dtpWedAnniversary.Value = New Date(1980, 1, 1, 0, 0, 0, 0)
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(460, 63)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(108, 13)
        Me.Label24.TabIndex = 137
        Me.Label24.Text = "Wedding Anniversary"
        '
        'cmbReligion
        '
        Me.cmbReligion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReligion.FormattingEnabled = True
        Me.cmbReligion.Location = New System.Drawing.Point(112, 164)
        Me.cmbReligion.Name = "cmbReligion"
        Me.cmbReligion.Size = New System.Drawing.Size(264, 21)
        Me.cmbReligion.Sorted = True
        Me.cmbReligion.TabIndex = 134
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 167)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(45, 13)
        Me.Label23.TabIndex = 135
        Me.Label23.Text = "Religion"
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
        'cmbLg
        '
        Me.cmbLg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLg.FormattingEnabled = True
        Me.cmbLg.Location = New System.Drawing.Point(112, 230)
        Me.cmbLg.Name = "cmbLg"
        Me.cmbLg.Size = New System.Drawing.Size(264, 21)
        Me.cmbLg.Sorted = True
        Me.cmbLg.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 234)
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
        Me.cmbMaritalStatus.Location = New System.Drawing.Point(112, 141)
        Me.cmbMaritalStatus.Name = "cmbMaritalStatus"
        Me.cmbMaritalStatus.Size = New System.Drawing.Size(119, 21)
        Me.cmbMaritalStatus.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(9, 144)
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
        Me.cmbState.Location = New System.Drawing.Point(112, 207)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Size = New System.Drawing.Size(264, 21)
        Me.cmbState.Sorted = True
        Me.cmbState.TabIndex = 9
        '
        'cmbNationality
        '
        Me.cmbNationality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNationality.FormattingEnabled = True
        Me.cmbNationality.Location = New System.Drawing.Point(112, 187)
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
        Me.Label11.Location = New System.Drawing.Point(9, 190)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 13)
        Me.Label11.TabIndex = 125
        Me.Label11.Text = "Nationality"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 210)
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
        Me.TabPage2.Controls.Add(Me.txtOfficeAddress)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.txtTwitter)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.txtFacebook)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.txtBB)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.txtEmail2)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.txtphone2)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.txtFax)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.txtEmail)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.txtphone)
        Me.TabPage2.Controls.Add(Me.txtHomeAddress)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(852, 315)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Contact Info / Other Info"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtOfficeAddress
        '
        Me.txtOfficeAddress.Location = New System.Drawing.Point(505, 11)
        Me.txtOfficeAddress.MaxLength = 250
        Me.txtOfficeAddress.Multiline = True
        Me.txtOfficeAddress.Name = "txtOfficeAddress"
        Me.txtOfficeAddress.Size = New System.Drawing.Size(210, 55)
        Me.txtOfficeAddress.TabIndex = 137
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(411, 36)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(76, 13)
        Me.Label31.TabIndex = 138
        Me.Label31.Text = "Office Address"
        '
        'txtTwitter
        '
        Me.txtTwitter.Location = New System.Drawing.Point(149, 236)
        Me.txtTwitter.MaxLength = 50
        Me.txtTwitter.Name = "txtTwitter"
        Me.txtTwitter.Size = New System.Drawing.Size(210, 20)
        Me.txtTwitter.TabIndex = 135
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(11, 239)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(39, 13)
        Me.Label22.TabIndex = 136
        Me.Label22.Text = "Twitter"
        '
        'txtFacebook
        '
        Me.txtFacebook.Location = New System.Drawing.Point(149, 211)
        Me.txtFacebook.MaxLength = 50
        Me.txtFacebook.Name = "txtFacebook"
        Me.txtFacebook.Size = New System.Drawing.Size(210, 20)
        Me.txtFacebook.TabIndex = 133
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(11, 214)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(55, 13)
        Me.Label21.TabIndex = 134
        Me.Label21.Text = "Facebook"
        '
        'txtBB
        '
        Me.txtBB.Location = New System.Drawing.Point(149, 187)
        Me.txtBB.MaxLength = 50
        Me.txtBB.Name = "txtBB"
        Me.txtBB.Size = New System.Drawing.Size(210, 20)
        Me.txtBB.TabIndex = 131
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 190)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 13)
        Me.Label16.TabIndex = 132
        Me.Label16.Text = "BB PIN"
        '
        'txtEmail2
        '
        Me.txtEmail2.Location = New System.Drawing.Point(149, 139)
        Me.txtEmail2.MaxLength = 50
        Me.txtEmail2.Name = "txtEmail2"
        Me.txtEmail2.Size = New System.Drawing.Size(210, 20)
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
        Me.txtphone2.Size = New System.Drawing.Size(210, 20)
        Me.txtphone2.TabIndex = 13
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(11, 97)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(95, 13)
        Me.Label19.TabIndex = 128
        Me.Label19.Text = "Phone(Secondary)"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(149, 162)
        Me.txtFax.MaxLength = 50
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(210, 20)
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
        Me.txtEmail.Size = New System.Drawing.Size(210, 20)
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
        Me.txtphone.Size = New System.Drawing.Size(210, 20)
        Me.txtphone.TabIndex = 12
        '
        'txtHomeAddress
        '
        Me.txtHomeAddress.Location = New System.Drawing.Point(149, 11)
        Me.txtHomeAddress.MaxLength = 250
        Me.txtHomeAddress.Multiline = True
        Me.txtHomeAddress.Name = "txtHomeAddress"
        Me.txtHomeAddress.Size = New System.Drawing.Size(210, 55)
        Me.txtHomeAddress.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 75)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 13)
        Me.Label12.TabIndex = 115
        Me.Label12.Text = "Phone(Primary)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 36)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(76, 13)
        Me.Label13.TabIndex = 112
        Me.Label13.Text = "Home Address"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.lblCustomerName)
        Me.TabPage4.Controls.Add(Me.LinkPrint)
        Me.TabPage4.Controls.Add(Me.ProgressBar1)
        Me.TabPage4.Controls.Add(Me.btnDisplay)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Controls.Add(Me.dtpEndDate)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.dtpStartDate)
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Controls.Add(Me.dgvCustomer)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(852, 315)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Customers Statement"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'lblCustomerName
        '
        Me.lblCustomerName.AutoSize = True
        Me.lblCustomerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerName.Location = New System.Drawing.Point(443, 34)
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Size = New System.Drawing.Size(83, 15)
        Me.lblCustomerName.TabIndex = 210
        Me.lblCustomerName.Text = "Date Range"
        Me.lblCustomerName.Visible = False
        '
        'LinkPrint
        '
        Me.LinkPrint.AutoSize = True
        Me.LinkPrint.Location = New System.Drawing.Point(326, 41)
        Me.LinkPrint.Name = "LinkPrint"
        Me.LinkPrint.Size = New System.Drawing.Size(79, 13)
        Me.LinkPrint.TabIndex = 209
        Me.LinkPrint.TabStop = True
        Me.LinkPrint.Text = "Print Statement"
        Me.LinkPrint.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(466, 52)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(285, 23)
        Me.ProgressBar1.TabIndex = 208
        Me.ProgressBar1.Visible = False
        '
        'btnDisplay
        '
        Me.btnDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDisplay.Location = New System.Drawing.Point(219, 29)
        Me.btnDisplay.Name = "btnDisplay"
        Me.btnDisplay.Size = New System.Drawing.Size(95, 36)
        Me.btnDisplay.TabIndex = 207
        Me.btnDisplay.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 13)
        Me.Label5.TabIndex = 206
        Me.Label5.Text = "TO"
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Location = New System.Drawing.Point(76, 50)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(137, 20)
        Me.dtpEndDate.TabIndex = 205
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 204
        Me.Label6.Text = "FROM"
        '
        'dtpStartDate
        '
        Me.dtpStartDate.Location = New System.Drawing.Point(76, 24)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Size = New System.Drawing.Size(137, 20)
        Me.dtpStartDate.TabIndex = 202
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(99, 1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 15)
        Me.Label7.TabIndex = 203
        Me.Label7.Text = "Date Range"
        '
        'dgvCustomer
        '
        Me.dgvCustomer.AllowUserToAddRows = False
        Me.dgvCustomer.AllowUserToDeleteRows = False
        Me.dgvCustomer.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCustomer.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvCustomer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCustomer.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmDate, Me.clmVoucherNo, Me.clmTransSource, Me.clmQty, Me.clmDebit, Me.clmCredit, Me.clmBalance})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCustomer.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvCustomer.Location = New System.Drawing.Point(6, 81)
        Me.dgvCustomer.Name = "dgvCustomer"
        Me.dgvCustomer.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCustomer.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvCustomer.Size = New System.Drawing.Size(844, 231)
        Me.dgvCustomer.TabIndex = 201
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
        Me.clmVoucherNo.Width = 130
        '
        'clmTransSource
        '
        Me.clmTransSource.HeaderText = "Trans Source"
        Me.clmTransSource.Name = "clmTransSource"
        Me.clmTransSource.ReadOnly = True
        '
        'clmQty
        '
        Me.clmQty.HeaderText = "Qty"
        Me.clmQty.Name = "clmQty"
        Me.clmQty.ReadOnly = True
        '
        'clmDebit
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmDebit.DefaultCellStyle = DataGridViewCellStyle3
        Me.clmDebit.HeaderText = "Debit Amount"
        Me.clmDebit.Name = "clmDebit"
        Me.clmDebit.ReadOnly = True
        Me.clmDebit.Width = 120
        '
        'clmCredit
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmCredit.DefaultCellStyle = DataGridViewCellStyle5
        Me.clmCredit.HeaderText = "Credit Amount"
        Me.clmCredit.Name = "clmCredit"
        Me.clmCredit.ReadOnly = True
        Me.clmCredit.Width = 120
        '
        'clmBalance
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmBalance.DefaultCellStyle = DataGridViewCellStyle6
        Me.clmBalance.HeaderText = "Balance"
        Me.clmBalance.Name = "clmBalance"
        Me.clmBalance.ReadOnly = True
        Me.clmBalance.Width = 140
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
        Me.tbrButtons.Size = New System.Drawing.Size(871, 26)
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
        'LinkCustomerBalances
        '
        Me.LinkCustomerBalances.AutoSize = True
        Me.LinkCustomerBalances.Location = New System.Drawing.Point(407, 60)
        Me.LinkCustomerBalances.Name = "LinkCustomerBalances"
        Me.LinkCustomerBalances.Size = New System.Drawing.Size(117, 13)
        Me.LinkCustomerBalances.TabIndex = 276
        Me.LinkCustomerBalances.TabStop = True
        Me.LinkCustomerBalances.Text = "List Customer Balances"
        '
        'txtLoyaltyCode
        '
        Me.txtLoyaltyCode.Location = New System.Drawing.Point(568, 9)
        Me.txtLoyaltyCode.MaxLength = 50
        Me.txtLoyaltyCode.Name = "txtLoyaltyCode"
        Me.txtLoyaltyCode.Size = New System.Drawing.Size(264, 20)
        Me.txtLoyaltyCode.TabIndex = 158
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(464, 9)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(82, 13)
        Me.Label34.TabIndex = 159
        Me.Label34.Text = "Loyalty Card No"
        '
        'frmCustomers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(871, 423)
        Me.Controls.Add(Me.LinkCustomerBalances)
        Me.Controls.Add(Me.tbrButtons)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.txtCustomerNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmCustomers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customers Management"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.dgvCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
