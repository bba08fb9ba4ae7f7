<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStaffMgt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStaffMgt))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tbrButtons = New System.Windows.Forms.ToolBar()
        Me.tbrSave = New System.Windows.Forms.ToolBarButton()
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton()
        Me.tbrClose = New System.Windows.Forms.ToolBarButton()
        Me.tbrNew = New System.Windows.Forms.ToolBarButton()
        Me.btnLookup = New System.Windows.Forms.Button()
        Me.txtStaffNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.dtpConfDate = New System.Windows.Forms.DateTimePicker()
        Me.lblConfDate = New System.Windows.Forms.Label()
        Me.txtProbPeriod = New System.Windows.Forms.TextBox()
        Me.lblProbPeriod = New System.Windows.Forms.Label()
        Me.cmbConfStatus = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtOtherInfo = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmbAttachSpriviRix = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmbSalaryLevel = New System.Windows.Forms.ComboBox()
        Me.lblSalaryLevel = New System.Windows.Forms.Label()
        Me.cmbDesignation = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmbDept = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.dtpAppointDate = New System.Windows.Forms.DateTimePicker()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmbReligion = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbLg = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbMaritalStatus = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.dtpdob = New System.Windows.Forms.DateTimePicker()
        Me.cmbState = New System.Windows.Forms.ComboBox()
        Me.cmbNationality = New System.Windows.Forms.ComboBox()
        Me.cmbsex = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.frmst_reg = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtotherName = New System.Windows.Forms.TextBox()
        Me.txtfirst = New System.Windows.Forms.TextBox()
        Me.txtsurname = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtOfficeAddress = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtTwitter = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtFacebook = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtBB = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtEmail2 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtphone2 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtphone = New System.Windows.Forms.TextBox()
        Me.txtHomeAddress = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.picSignature = New System.Windows.Forms.PictureBox()
        Me.PicPicture2 = New System.Windows.Forms.PictureBox()
        Me.PicPicture1 = New System.Windows.Forms.PictureBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.dgvPayItems = New System.Windows.Forms.DataGridView()
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPayItem = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmAnualAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fdimage = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.picSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPicture2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPicture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgvPayItems, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.tbrButtons.Size = New System.Drawing.Size(866, 26)
        Me.tbrButtons.TabIndex = 273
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
        Me.btnLookup.Location = New System.Drawing.Point(248, 34)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 276
        Me.btnLookup.Text = "---"
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'txtStaffNo
        '
        Me.txtStaffNo.Location = New System.Drawing.Point(86, 37)
        Me.txtStaffNo.Name = "txtStaffNo"
        Me.txtStaffNo.Size = New System.Drawing.Size(154, 20)
        Me.txtStaffNo.TabIndex = 274
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 277
        Me.Label1.Text = "Staff Number"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(6, 70)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(860, 341)
        Me.TabControl1.TabIndex = 275
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dtpConfDate)
        Me.TabPage1.Controls.Add(Me.lblConfDate)
        Me.TabPage1.Controls.Add(Me.txtProbPeriod)
        Me.TabPage1.Controls.Add(Me.lblProbPeriod)
        Me.TabPage1.Controls.Add(Me.cmbConfStatus)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.txtStatus)
        Me.TabPage1.Controls.Add(Me.Label36)
        Me.TabPage1.Controls.Add(Me.txtOtherInfo)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.cmbAttachSpriviRix)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.cmbSalaryLevel)
        Me.TabPage1.Controls.Add(Me.lblSalaryLevel)
        Me.TabPage1.Controls.Add(Me.cmbDesignation)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.cmbDept)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.dtpAppointDate)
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
        'dtpConfDate
        '
        Me.dtpConfDate.Location = New System.Drawing.Point(531, 85)
        Me.dtpConfDate.Name = "dtpConfDate"
        Me.dtpConfDate.Size = New System.Drawing.Size(127, 20)
        Me.dtpConfDate.TabIndex = 179
        Me.dtpConfDate.Value = New Date(1980, 1, 1, 0, 0, 0, 0)
        '
        'lblConfDate
        '
        Me.lblConfDate.AutoSize = True
        Me.lblConfDate.Location = New System.Drawing.Point(425, 85)
        Me.lblConfDate.Name = "lblConfDate"
        Me.lblConfDate.Size = New System.Drawing.Size(91, 13)
        Me.lblConfDate.TabIndex = 180
        Me.lblConfDate.Text = "Confirmation Date"
        '
        'txtProbPeriod
        '
        Me.txtProbPeriod.Location = New System.Drawing.Point(564, 109)
        Me.txtProbPeriod.MaxLength = 50
        Me.txtProbPeriod.Name = "txtProbPeriod"
        Me.txtProbPeriod.Size = New System.Drawing.Size(94, 20)
        Me.txtProbPeriod.TabIndex = 177
        '
        'lblProbPeriod
        '
        Me.lblProbPeriod.AutoSize = True
        Me.lblProbPeriod.Location = New System.Drawing.Point(425, 110)
        Me.lblProbPeriod.Name = "lblProbPeriod"
        Me.lblProbPeriod.Size = New System.Drawing.Size(129, 13)
        Me.lblProbPeriod.TabIndex = 178
        Me.lblProbPeriod.Text = "Probation Period (Months)"
        '
        'cmbConfStatus
        '
        Me.cmbConfStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConfStatus.FormattingEnabled = True
        Me.cmbConfStatus.Items.AddRange(New Object() {"Confirmed", "Yet to be Confirmed"})
        Me.cmbConfStatus.Location = New System.Drawing.Point(533, 61)
        Me.cmbConfStatus.Name = "cmbConfStatus"
        Me.cmbConfStatus.Size = New System.Drawing.Size(130, 21)
        Me.cmbConfStatus.TabIndex = 175
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(425, 64)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(98, 13)
        Me.Label30.TabIndex = 176
        Me.Label30.Text = "Confirmation Status"
        '
        'txtStatus
        '
        Me.txtStatus.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatus.Location = New System.Drawing.Point(236, 123)
        Me.txtStatus.MaxLength = 50
        Me.txtStatus.Multiline = True
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(140, 37)
        Me.txtStatus.TabIndex = 171
        Me.txtStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(253, 103)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(121, 16)
        Me.Label36.TabIndex = 172
        Me.Label36.Text = "STAFF STATUS"
        '
        'txtOtherInfo
        '
        Me.txtOtherInfo.Location = New System.Drawing.Point(533, 232)
        Me.txtOtherInfo.MaxLength = 250
        Me.txtOtherInfo.Multiline = True
        Me.txtOtherInfo.Name = "txtOtherInfo"
        Me.txtOtherInfo.Size = New System.Drawing.Size(239, 55)
        Me.txtOtherInfo.TabIndex = 150
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(425, 253)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(98, 13)
        Me.Label32.TabIndex = 151
        Me.Label32.Text = "ANY OTHER INFO"
        '
        'cmbAttachSpriviRix
        '
        Me.cmbAttachSpriviRix.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAttachSpriviRix.FormattingEnabled = True
        Me.cmbAttachSpriviRix.Items.AddRange(New Object() {"Yes", "No"})
        Me.cmbAttachSpriviRix.Location = New System.Drawing.Point(545, 180)
        Me.cmbAttachSpriviRix.Name = "cmbAttachSpriviRix"
        Me.cmbAttachSpriviRix.Size = New System.Drawing.Size(74, 21)
        Me.cmbAttachSpriviRix.TabIndex = 144
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(424, 183)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(115, 13)
        Me.Label28.TabIndex = 145
        Me.Label28.Text = "Attach To Salary Level"
        '
        'cmbSalaryLevel
        '
        Me.cmbSalaryLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSalaryLevel.FormattingEnabled = True
        Me.cmbSalaryLevel.Location = New System.Drawing.Point(533, 205)
        Me.cmbSalaryLevel.Name = "cmbSalaryLevel"
        Me.cmbSalaryLevel.Size = New System.Drawing.Size(239, 21)
        Me.cmbSalaryLevel.Sorted = True
        Me.cmbSalaryLevel.TabIndex = 142
        '
        'lblSalaryLevel
        '
        Me.lblSalaryLevel.AutoSize = True
        Me.lblSalaryLevel.Location = New System.Drawing.Point(424, 209)
        Me.lblSalaryLevel.Name = "lblSalaryLevel"
        Me.lblSalaryLevel.Size = New System.Drawing.Size(65, 13)
        Me.lblSalaryLevel.TabIndex = 143
        Me.lblSalaryLevel.Text = "Salary Level"
        '
        'cmbDesignation
        '
        Me.cmbDesignation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDesignation.FormattingEnabled = True
        Me.cmbDesignation.Location = New System.Drawing.Point(533, 156)
        Me.cmbDesignation.Name = "cmbDesignation"
        Me.cmbDesignation.Size = New System.Drawing.Size(239, 21)
        Me.cmbDesignation.Sorted = True
        Me.cmbDesignation.TabIndex = 140
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(424, 160)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(58, 13)
        Me.Label26.TabIndex = 141
        Me.Label26.Text = "Deignation"
        '
        'cmbDept
        '
        Me.cmbDept.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDept.FormattingEnabled = True
        Me.cmbDept.Location = New System.Drawing.Point(533, 133)
        Me.cmbDept.Name = "cmbDept"
        Me.cmbDept.Size = New System.Drawing.Size(239, 21)
        Me.cmbDept.Sorted = True
        Me.cmbDept.TabIndex = 138
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(424, 136)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(62, 13)
        Me.Label25.TabIndex = 139
        Me.Label25.Text = "Department"
        '
        'dtpAppointDate
        '
        Me.dtpAppointDate.Location = New System.Drawing.Point(533, 35)
        Me.dtpAppointDate.Name = "dtpAppointDate"
        Me.dtpAppointDate.Size = New System.Drawing.Size(130, 20)
        Me.dtpAppointDate.TabIndex = 136
        Me.dtpAppointDate.Value = New Date(1980, 1, 1, 0, 0, 0, 0)
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(425, 37)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(92, 13)
        Me.Label24.TabIndex = 137
        Me.Label24.Text = "Appointment Date"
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
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.TabPage3.Controls.Add(Me.Label35)
        Me.TabPage3.Controls.Add(Me.Label34)
        Me.TabPage3.Controls.Add(Me.picSignature)
        Me.TabPage3.Controls.Add(Me.PicPicture2)
        Me.TabPage3.Controls.Add(Me.PicPicture1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(852, 315)
        Me.TabPage3.TabIndex = 4
        Me.TabPage3.Text = "Images / Signatures"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(667, 44)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(52, 13)
        Me.Label37.TabIndex = 137
        Me.Label37.Text = "Signature"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(393, 44)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(45, 13)
        Me.Label35.TabIndex = 136
        Me.Label35.Text = "Image 2"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(107, 44)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(45, 13)
        Me.Label34.TabIndex = 135
        Me.Label34.Text = "Image 1"
        '
        'picSignature
        '
        Me.picSignature.BackColor = System.Drawing.Color.Gray
        Me.picSignature.Image = CType(resources.GetObject("picSignature.Image"), System.Drawing.Image)
        Me.picSignature.Location = New System.Drawing.Point(561, 66)
        Me.picSignature.Name = "picSignature"
        Me.picSignature.Size = New System.Drawing.Size(242, 190)
        Me.picSignature.TabIndex = 134
        Me.picSignature.TabStop = False
        '
        'PicPicture2
        '
        Me.PicPicture2.BackColor = System.Drawing.Color.Gray
        Me.PicPicture2.Image = CType(resources.GetObject("PicPicture2.Image"), System.Drawing.Image)
        Me.PicPicture2.Location = New System.Drawing.Point(296, 66)
        Me.PicPicture2.Name = "PicPicture2"
        Me.PicPicture2.Size = New System.Drawing.Size(242, 190)
        Me.PicPicture2.TabIndex = 133
        Me.PicPicture2.TabStop = False
        '
        'PicPicture1
        '
        Me.PicPicture1.BackColor = System.Drawing.Color.Gray
        Me.PicPicture1.Image = CType(resources.GetObject("PicPicture1.Image"), System.Drawing.Image)
        Me.PicPicture1.Location = New System.Drawing.Point(28, 66)
        Me.PicPicture1.Name = "PicPicture1"
        Me.PicPicture1.Size = New System.Drawing.Size(242, 190)
        Me.PicPicture1.TabIndex = 132
        Me.PicPicture1.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.dgvPayItems)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(852, 315)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Pay Items Update"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'dgvPayItems
        '
        Me.dgvPayItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPayItems.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvPayItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPayItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSN, Me.clmPayItem, Me.clmAnualAmount})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPayItems.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvPayItems.Location = New System.Drawing.Point(6, 15)
        Me.dgvPayItems.Name = "dgvPayItems"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPayItems.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvPayItems.Size = New System.Drawing.Size(743, 297)
        Me.dgvPayItems.TabIndex = 201
        '
        'clmSN
        '
        Me.clmSN.HeaderText = "SN"
        Me.clmSN.Name = "clmSN"
        Me.clmSN.ReadOnly = True
        '
        'clmPayItem
        '
        Me.clmPayItem.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.clmPayItem.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmPayItem.HeaderText = "Pay Item"
        Me.clmPayItem.Name = "clmPayItem"
        Me.clmPayItem.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmPayItem.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.clmPayItem.Width = 350
        '
        'clmAnualAmount
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmAnualAmount.DefaultCellStyle = DataGridViewCellStyle2
        Me.clmAnualAmount.HeaderText = "Anual Amount"
        Me.clmAnualAmount.Name = "clmAnualAmount"
        Me.clmAnualAmount.Width = 250
        '
        'fdimage
        '
        Me.fdimage.FileName = "OpenFileDialog1"
        '
        'frmStaffMgt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(866, 409)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.txtStaffNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.tbrButtons)
        Me.MaximizeBox = False
        Me.Name = "frmStaffMgt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Staff Management"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.picSignature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPicture2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPicture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.dgvPayItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents lblConfDate As System.Windows.Forms.Label
    Friend WithEvents lblProbPeriod As System.Windows.Forms.Label
    Friend WithEvents lblSalaryLevel As System.Windows.Forms.Label
    Friend WithEvents frmst_reg As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
End Class
