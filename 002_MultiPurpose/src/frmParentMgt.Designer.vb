<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParentMgt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParentMgt))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tbrButtons = New System.Windows.Forms.ToolBar()
        Me.tbrSave = New System.Windows.Forms.ToolBarButton()
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton()
        Me.tbrClose = New System.Windows.Forms.ToolBarButton()
        Me.tbrNew = New System.Windows.Forms.ToolBarButton()
        Me.btnLookup = New System.Windows.Forms.Button()
        Me.txtParentID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabParentDetails = New System.Windows.Forms.TabPage()
        Me.txtCurBalance = New System.Windows.Forms.TextBox()
        Me.lblCurBalance = New System.Windows.Forms.Label()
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
        Me.cmbLg = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbState = New System.Windows.Forms.ComboBox()
        Me.cmbNationality = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbMaritalStatus = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtotherName = New System.Windows.Forms.TextBox()
        Me.txtfirst = New System.Windows.Forms.TextBox()
        Me.txtsurname = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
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
        Me.clmStudNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFinSession = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFinClass = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFinTerm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDebit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmCredit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmBalance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.fdimage = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl1.SuspendLayout()
        Me.tabParentDetails.SuspendLayout()
        CType(Me.PicParent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFinStatement.SuspendLayout()
        CType(Me.dgvFinStatement, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.tbrButtons.Size = New System.Drawing.Size(1031, 26)
        Me.tbrButtons.TabIndex = 276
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
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(254, 33)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 274
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'txtParentID
        '
        Me.txtParentID.Location = New System.Drawing.Point(92, 36)
        Me.txtParentID.Name = "txtParentID"
        Me.txtParentID.Size = New System.Drawing.Size(154, 20)
        Me.txtParentID.TabIndex = 272
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 275
        Me.Label1.Text = "Parent User ID"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabParentDetails)
        Me.TabControl1.Controls.Add(Me.tabFinStatement)
        Me.TabControl1.Location = New System.Drawing.Point(9, 84)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1022, 530)
        Me.TabControl1.TabIndex = 273
        '
        'tabParentDetails
        '
        Me.tabParentDetails.Controls.Add(Me.txtCurBalance)
        Me.tabParentDetails.Controls.Add(Me.lblCurBalance)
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
        Me.tabParentDetails.Controls.Add(Me.cmbLg)
        Me.tabParentDetails.Controls.Add(Me.Label16)
        Me.tabParentDetails.Controls.Add(Me.cmbState)
        Me.tabParentDetails.Controls.Add(Me.cmbNationality)
        Me.tabParentDetails.Controls.Add(Me.Label18)
        Me.tabParentDetails.Controls.Add(Me.Label19)
        Me.tabParentDetails.Controls.Add(Me.cmbMaritalStatus)
        Me.tabParentDetails.Controls.Add(Me.Label17)
        Me.tabParentDetails.Controls.Add(Me.txtTitle)
        Me.tabParentDetails.Controls.Add(Me.Label6)
        Me.tabParentDetails.Controls.Add(Me.txtotherName)
        Me.tabParentDetails.Controls.Add(Me.txtfirst)
        Me.tabParentDetails.Controls.Add(Me.txtsurname)
        Me.tabParentDetails.Controls.Add(Me.Label13)
        Me.tabParentDetails.Controls.Add(Me.Label14)
        Me.tabParentDetails.Controls.Add(Me.Label15)
        Me.tabParentDetails.Location = New System.Drawing.Point(4, 22)
        Me.tabParentDetails.Name = "tabParentDetails"
        Me.tabParentDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.tabParentDetails.Size = New System.Drawing.Size(1014, 504)
        Me.tabParentDetails.TabIndex = 1
        Me.tabParentDetails.Text = "Parent / Guardian Details"
        Me.tabParentDetails.UseVisualStyleBackColor = True
        '
        'txtCurBalance
        '
        Me.txtCurBalance.Location = New System.Drawing.Point(436, 305)
        Me.txtCurBalance.MaxLength = 50
        Me.txtCurBalance.Name = "txtCurBalance"
        Me.txtCurBalance.ReadOnly = True
        Me.txtCurBalance.Size = New System.Drawing.Size(210, 20)
        Me.txtCurBalance.TabIndex = 203
        Me.txtCurBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCurBalance
        '
        Me.lblCurBalance.AutoSize = True
        Me.lblCurBalance.Location = New System.Drawing.Point(341, 312)
        Me.lblCurBalance.Name = "lblCurBalance"
        Me.lblCurBalance.Size = New System.Drawing.Size(83, 13)
        Me.lblCurBalance.TabIndex = 204
        Me.lblCurBalance.Text = "Current Balance"
        '
        'cmbReligion
        '
        Me.cmbReligion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReligion.FormattingEnabled = True
        Me.cmbReligion.Location = New System.Drawing.Point(111, 146)
        Me.cmbReligion.Name = "cmbReligion"
        Me.cmbReligion.Size = New System.Drawing.Size(264, 21)
        Me.cmbReligion.Sorted = True
        Me.cmbReligion.TabIndex = 200
        '
        'PicParent
        '
        Me.PicParent.BackColor = System.Drawing.Color.Gray
        Me.PicParent.Image = CType(resources.GetObject("PicParent.Image"), System.Drawing.Image)
        Me.PicParent.Location = New System.Drawing.Point(523, 78)
        Me.PicParent.Name = "PicParent"
        Me.PicParent.Size = New System.Drawing.Size(242, 190)
        Me.PicParent.TabIndex = 198
        Me.PicParent.TabStop = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(7, 146)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(45, 13)
        Me.Label35.TabIndex = 196
        Me.Label35.Text = "Religion"
        '
        'txtOfficeAddress
        '
        Me.txtOfficeAddress.Location = New System.Drawing.Point(111, 299)
        Me.txtOfficeAddress.MaxLength = 250
        Me.txtOfficeAddress.Multiline = True
        Me.txtOfficeAddress.Name = "txtOfficeAddress"
        Me.txtOfficeAddress.Size = New System.Drawing.Size(210, 55)
        Me.txtOfficeAddress.TabIndex = 194
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(8, 316)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(76, 13)
        Me.Label31.TabIndex = 195
        Me.Label31.Text = "Office Address"
        '
        'txtTwitter
        '
        Me.txtTwitter.Location = New System.Drawing.Point(436, 433)
        Me.txtTwitter.MaxLength = 50
        Me.txtTwitter.Name = "txtTwitter"
        Me.txtTwitter.Size = New System.Drawing.Size(210, 20)
        Me.txtTwitter.TabIndex = 192
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(337, 436)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(39, 13)
        Me.Label25.TabIndex = 193
        Me.Label25.Text = "Twitter"
        '
        'txtFacebook
        '
        Me.txtFacebook.Location = New System.Drawing.Point(111, 437)
        Me.txtFacebook.MaxLength = 50
        Me.txtFacebook.Name = "txtFacebook"
        Me.txtFacebook.Size = New System.Drawing.Size(210, 20)
        Me.txtFacebook.TabIndex = 190
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 440)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 13)
        Me.Label26.TabIndex = 191
        Me.Label26.Text = "Facebook"
        '
        'txtBB
        '
        Me.txtBB.Location = New System.Drawing.Point(436, 408)
        Me.txtBB.MaxLength = 50
        Me.txtBB.Name = "txtBB"
        Me.txtBB.Size = New System.Drawing.Size(210, 20)
        Me.txtBB.TabIndex = 188
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(337, 411)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(42, 13)
        Me.Label27.TabIndex = 189
        Me.Label27.Text = "BB PIN"
        '
        'txtEmail2
        '
        Me.txtEmail2.Location = New System.Drawing.Point(436, 386)
        Me.txtEmail2.MaxLength = 50
        Me.txtEmail2.Name = "txtEmail2"
        Me.txtEmail2.Size = New System.Drawing.Size(210, 20)
        Me.txtEmail2.TabIndex = 180
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(337, 389)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(89, 13)
        Me.Label28.TabIndex = 187
        Me.Label28.Text = "Email(Secondary)"
        '
        'txtphone2
        '
        Me.txtphone2.Location = New System.Drawing.Point(436, 361)
        Me.txtphone2.MaxLength = 50
        Me.txtphone2.Name = "txtphone2"
        Me.txtphone2.Size = New System.Drawing.Size(210, 20)
        Me.txtphone2.TabIndex = 178
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(337, 364)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(95, 13)
        Me.Label29.TabIndex = 186
        Me.Label29.Text = "Phone(Secondary)"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(111, 412)
        Me.txtFax.MaxLength = 50
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(210, 20)
        Me.txtFax.TabIndex = 181
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(6, 415)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(24, 13)
        Me.Label30.TabIndex = 185
        Me.Label30.Text = "Fax"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(111, 386)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(210, 20)
        Me.txtEmail.TabIndex = 179
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(6, 389)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(72, 13)
        Me.Label32.TabIndex = 184
        Me.Label32.Text = "Email(Primary)"
        '
        'txtphone
        '
        Me.txtphone.Location = New System.Drawing.Point(111, 361)
        Me.txtphone.MaxLength = 50
        Me.txtphone.Name = "txtphone"
        Me.txtphone.Size = New System.Drawing.Size(210, 20)
        Me.txtphone.TabIndex = 177
        '
        'txtHomeAddress
        '
        Me.txtHomeAddress.Location = New System.Drawing.Point(111, 239)
        Me.txtHomeAddress.MaxLength = 250
        Me.txtHomeAddress.Multiline = True
        Me.txtHomeAddress.Name = "txtHomeAddress"
        Me.txtHomeAddress.Size = New System.Drawing.Size(210, 55)
        Me.txtHomeAddress.TabIndex = 176
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(6, 364)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(78, 13)
        Me.Label33.TabIndex = 183
        Me.Label33.Text = "Phone(Primary)"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(8, 255)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(76, 13)
        Me.Label34.TabIndex = 182
        Me.Label34.Text = "Home Address"
        '
        'cmbLg
        '
        Me.cmbLg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLg.FormattingEnabled = True
        Me.cmbLg.Location = New System.Drawing.Point(111, 213)
        Me.cmbLg.Name = "cmbLg"
        Me.cmbLg.Size = New System.Drawing.Size(264, 21)
        Me.cmbLg.Sorted = True
        Me.cmbLg.TabIndex = 172
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 217)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 13)
        Me.Label16.TabIndex = 175
        Me.Label16.Text = "Local Govt Area"
        '
        'cmbState
        '
        Me.cmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbState.FormattingEnabled = True
        Me.cmbState.Location = New System.Drawing.Point(111, 190)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Size = New System.Drawing.Size(264, 21)
        Me.cmbState.Sorted = True
        Me.cmbState.TabIndex = 171
        '
        'cmbNationality
        '
        Me.cmbNationality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNationality.FormattingEnabled = True
        Me.cmbNationality.Location = New System.Drawing.Point(111, 170)
        Me.cmbNationality.Name = "cmbNationality"
        Me.cmbNationality.Size = New System.Drawing.Size(264, 21)
        Me.cmbNationality.Sorted = True
        Me.cmbNationality.TabIndex = 170
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 173)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 13)
        Me.Label18.TabIndex = 173
        Me.Label18.Text = "Nationality"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 193)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(76, 13)
        Me.Label19.TabIndex = 174
        Me.Label19.Text = "State Of Origin"
        '
        'cmbMaritalStatus
        '
        Me.cmbMaritalStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaritalStatus.FormattingEnabled = True
        Me.cmbMaritalStatus.Items.AddRange(New Object() {"Single", "Married", "Divorce"})
        Me.cmbMaritalStatus.Location = New System.Drawing.Point(111, 124)
        Me.cmbMaritalStatus.Name = "cmbMaritalStatus"
        Me.cmbMaritalStatus.Size = New System.Drawing.Size(119, 21)
        Me.cmbMaritalStatus.TabIndex = 168
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(8, 127)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 13)
        Me.Label17.TabIndex = 169
        Me.Label17.Text = "Marital Status"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(111, 42)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(79, 20)
        Me.txtTitle.TabIndex = 160
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 13)
        Me.Label6.TabIndex = 167
        Me.Label6.Text = "Title"
        '
        'txtotherName
        '
        Me.txtotherName.Location = New System.Drawing.Point(111, 102)
        Me.txtotherName.MaxLength = 50
        Me.txtotherName.Name = "txtotherName"
        Me.txtotherName.Size = New System.Drawing.Size(264, 20)
        Me.txtotherName.TabIndex = 164
        '
        'txtfirst
        '
        Me.txtfirst.Location = New System.Drawing.Point(111, 84)
        Me.txtfirst.MaxLength = 50
        Me.txtfirst.Name = "txtfirst"
        Me.txtfirst.Size = New System.Drawing.Size(264, 20)
        Me.txtfirst.TabIndex = 163
        '
        'txtsurname
        '
        Me.txtsurname.Location = New System.Drawing.Point(111, 65)
        Me.txtsurname.MaxLength = 50
        Me.txtsurname.Name = "txtsurname"
        Me.txtsurname.Size = New System.Drawing.Size(264, 20)
        Me.txtsurname.TabIndex = 161
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(7, 105)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(69, 13)
        Me.Label13.TabIndex = 166
        Me.Label13.Text = "Other Names"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 87)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 13)
        Me.Label14.TabIndex = 165
        Me.Label14.Text = "First Name"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(7, 65)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(49, 13)
        Me.Label15.TabIndex = 162
        Me.Label15.Text = "Surname"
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
        Me.tabFinStatement.Size = New System.Drawing.Size(1014, 504)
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
        Me.dgvFinStatement.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmDate, Me.clmVoucherNo, Me.clmTransSource, Me.clmStudNo, Me.clmFinSession, Me.clmFinClass, Me.clmFinTerm, Me.clmDebit, Me.clmCredit, Me.clmBalance})
        Me.dgvFinStatement.Location = New System.Drawing.Point(6, 88)
        Me.dgvFinStatement.Name = "dgvFinStatement"
        Me.dgvFinStatement.ReadOnly = True
        Me.dgvFinStatement.Size = New System.Drawing.Size(1003, 404)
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
        'clmStudNo
        '
        Me.clmStudNo.HeaderText = "Student No"
        Me.clmStudNo.Name = "clmStudNo"
        Me.clmStudNo.ReadOnly = True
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
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmDebit.DefaultCellStyle = DataGridViewCellStyle7
        Me.clmDebit.HeaderText = "Debit Amount"
        Me.clmDebit.Name = "clmDebit"
        Me.clmDebit.ReadOnly = True
        '
        'clmCredit
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmCredit.DefaultCellStyle = DataGridViewCellStyle8
        Me.clmCredit.HeaderText = "Credit Amount"
        Me.clmCredit.Name = "clmCredit"
        Me.clmCredit.ReadOnly = True
        '
        'clmBalance
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmBalance.DefaultCellStyle = DataGridViewCellStyle9
        Me.clmBalance.HeaderText = "Balance"
        Me.clmBalance.Name = "clmBalance"
        Me.clmBalance.ReadOnly = True
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(92, 58)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(154, 20)
        Me.txtPassword.TabIndex = 277
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 278
        Me.Label2.Text = "Password"
        '
        'fdimage
        '
        Me.fdimage.FileName = "OpenFileDialog1"
        '
        'frmParentMgt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1031, 630)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbrButtons)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.txtParentID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmParentMgt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parent Management"
        Me.TabControl1.ResumeLayout(False)
        Me.tabParentDetails.ResumeLayout(False)
        Me.tabParentDetails.PerformLayout()
        CType(Me.PicParent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFinStatement.ResumeLayout(False)
        Me.tabFinStatement.PerformLayout()
        CType(Me.dgvFinStatement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents txtParentID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabParentDetails As System.Windows.Forms.TabPage
    Friend WithEvents cmbReligion As System.Windows.Forms.ComboBox
    Friend WithEvents PicParent As System.Windows.Forms.PictureBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtOfficeAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtTwitter As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtFacebook As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtBB As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtEmail2 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtphone2 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtphone As System.Windows.Forms.TextBox
    Friend WithEvents txtHomeAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents cmbLg As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbState As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNationality As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbMaritalStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtotherName As System.Windows.Forms.TextBox
    Friend WithEvents txtfirst As System.Windows.Forms.TextBox
    Friend WithEvents txtsurname As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tabFinStatement As System.Windows.Forms.TabPage
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnFinDisplay As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtpFinEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtpFinStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dgvFinStatement As System.Windows.Forms.DataGridView
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCurBalance As System.Windows.Forms.TextBox
    Friend WithEvents lblCurBalance As System.Windows.Forms.Label
    Friend WithEvents clmDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmVoucherNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTransSource As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStudNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFinSession As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFinClass As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFinTerm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDebit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCredit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBalance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fdimage As System.Windows.Forms.OpenFileDialog
End Class
