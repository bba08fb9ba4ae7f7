Partial Class frmParent
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParent))
        Me.lbluser = New System.Windows.Forms.Label()
        Me.lblyear = New System.Windows.Forms.Label()
        Me.lblSysDate = New System.Windows.Forms.Label()
        Me.PicSaveIcon = New System.Windows.Forms.PictureBox()
        Me.PicDeleteIcon = New System.Windows.Forms.PictureBox()
        Me.PicPrintIcon = New System.Windows.Forms.PictureBox()
        Me.PicNewIcon = New System.Windows.Forms.PictureBox()
        Me.PicCloseIcon = New System.Windows.Forms.PictureBox()
        Me.PicSearchIcon = New System.Windows.Forms.PictureBox()
        Me.PicProcessIcon = New System.Windows.Forms.PictureBox()
        Me.PicLKIcon = New System.Windows.Forms.PictureBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblIndustry = New System.Windows.Forms.Label()
        Me.lblModule = New System.Windows.Forms.Label()
        Me.PicAdmin = New System.Windows.Forms.PictureBox()
        Me.PicGL = New System.Windows.Forms.PictureBox()
        Me.PicInventory = New System.Windows.Forms.PictureBox()
        Me.PicActRecPay = New System.Windows.Forms.PictureBox()
        Me.PicPayroll = New System.Windows.Forms.PictureBox()
        Me.PicFA = New System.Windows.Forms.PictureBox()
        Me.PicPOS = New System.Windows.Forms.PictureBox()
        Me.PicChurch = New System.Windows.Forms.PictureBox()
        Me.PicSchool = New System.Windows.Forms.PictureBox()
        Me.PanTop = New System.Windows.Forms.Panel()
        Me.PanButtons = New System.Windows.Forms.Panel()
        Me.PicYear = New System.Windows.Forms.PictureBox()
        Me.PicExit = New System.Windows.Forms.PictureBox()
        Me.PicDate = New System.Windows.Forms.PictureBox()
        Me.PicLogout = New System.Windows.Forms.PictureBox()
        Me.PicThemes = New System.Windows.Forms.PictureBox()
        Me.PicPassword = New System.Windows.Forms.PictureBox()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.lbluser2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PicNoImage = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.PicWeightBridge = New System.Windows.Forms.PictureBox()
        CType(Me.PicSaveIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicDeleteIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPrintIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicNewIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCloseIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSearchIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicProcessIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLKIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicAdmin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicActRecPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPayroll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicFA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicChurch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSchool, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanTop.SuspendLayout()
        Me.PanButtons.SuspendLayout()
        CType(Me.PicYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLogout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicThemes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PicNoImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicWeightBridge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbluser
        '
        Me.lbluser.AutoSize = True
        Me.lbluser.BackColor = System.Drawing.Color.Transparent
        Me.lbluser.Font = New System.Drawing.Font("Corbel", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbluser.ForeColor = System.Drawing.Color.MediumTurquoise
        Me.lbluser.Location = New System.Drawing.Point(134, 160)
        Me.lbluser.Name = "lbluser"
        Me.lbluser.Size = New System.Drawing.Size(98, 36)
        Me.lbluser.TabIndex = 13
        Me.lbluser.Text = "Label1"
        Me.lbluser.Visible = False
        '
        'lblyear
        '
        Me.lblyear.AutoSize = True
        Me.lblyear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblyear.ForeColor = System.Drawing.Color.Red
        Me.lblyear.Location = New System.Drawing.Point(690, 10)
        Me.lblyear.Name = "lblyear"
        Me.lblyear.Size = New System.Drawing.Size(31, 15)
        Me.lblyear.TabIndex = 12
        Me.lblyear.Text = "yyyy"
        Me.lblyear.Visible = False
        '
        'lblSysDate
        '
        Me.lblSysDate.AutoSize = True
        Me.lblSysDate.BackColor = System.Drawing.Color.Transparent
        Me.lblSysDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSysDate.ForeColor = System.Drawing.Color.Black
        Me.lblSysDate.Location = New System.Drawing.Point(889, 10)
        Me.lblSysDate.Name = "lblSysDate"
        Me.lblSysDate.Size = New System.Drawing.Size(51, 15)
        Me.lblSysDate.TabIndex = 4
        Me.lblSysDate.Text = "Label1"
        Me.lblSysDate.Visible = False
        '
        'PicSaveIcon
        '
        Me.PicSaveIcon.BackColor = System.Drawing.Color.Gray
        Me.PicSaveIcon.Image = CType(resources.GetObject("PicSaveIcon.Image"), System.Drawing.Image)
        Me.PicSaveIcon.Location = New System.Drawing.Point(369, 194)
        Me.PicSaveIcon.Name = "PicSaveIcon"
        Me.PicSaveIcon.Size = New System.Drawing.Size(95, 36)
        Me.PicSaveIcon.TabIndex = 132
        Me.PicSaveIcon.TabStop = False
        Me.PicSaveIcon.Visible = False
        '
        'PicDeleteIcon
        '
        Me.PicDeleteIcon.BackColor = System.Drawing.Color.Gray
        Me.PicDeleteIcon.Image = CType(resources.GetObject("PicDeleteIcon.Image"), System.Drawing.Image)
        Me.PicDeleteIcon.Location = New System.Drawing.Point(238, 194)
        Me.PicDeleteIcon.Name = "PicDeleteIcon"
        Me.PicDeleteIcon.Size = New System.Drawing.Size(95, 36)
        Me.PicDeleteIcon.TabIndex = 133
        Me.PicDeleteIcon.TabStop = False
        Me.PicDeleteIcon.Visible = False
        '
        'PicPrintIcon
        '
        Me.PicPrintIcon.BackColor = System.Drawing.Color.Gray
        Me.PicPrintIcon.Image = CType(resources.GetObject("PicPrintIcon.Image"), System.Drawing.Image)
        Me.PicPrintIcon.Location = New System.Drawing.Point(608, 194)
        Me.PicPrintIcon.Name = "PicPrintIcon"
        Me.PicPrintIcon.Size = New System.Drawing.Size(95, 36)
        Me.PicPrintIcon.TabIndex = 134
        Me.PicPrintIcon.TabStop = False
        Me.PicPrintIcon.Visible = False
        '
        'PicNewIcon
        '
        Me.PicNewIcon.BackColor = System.Drawing.Color.Gray
        Me.PicNewIcon.Image = CType(resources.GetObject("PicNewIcon.Image"), System.Drawing.Image)
        Me.PicNewIcon.Location = New System.Drawing.Point(714, 194)
        Me.PicNewIcon.Name = "PicNewIcon"
        Me.PicNewIcon.Size = New System.Drawing.Size(95, 36)
        Me.PicNewIcon.TabIndex = 135
        Me.PicNewIcon.TabStop = False
        Me.PicNewIcon.Visible = False
        '
        'PicCloseIcon
        '
        Me.PicCloseIcon.BackColor = System.Drawing.Color.Gray
        Me.PicCloseIcon.Image = CType(resources.GetObject("PicCloseIcon.Image"), System.Drawing.Image)
        Me.PicCloseIcon.Location = New System.Drawing.Point(470, 194)
        Me.PicCloseIcon.Name = "PicCloseIcon"
        Me.PicCloseIcon.Size = New System.Drawing.Size(95, 36)
        Me.PicCloseIcon.TabIndex = 136
        Me.PicCloseIcon.TabStop = False
        Me.PicCloseIcon.Visible = False
        '
        'PicSearchIcon
        '
        Me.PicSearchIcon.BackColor = System.Drawing.Color.Gray
        Me.PicSearchIcon.Image = CType(resources.GetObject("PicSearchIcon.Image"), System.Drawing.Image)
        Me.PicSearchIcon.Location = New System.Drawing.Point(815, 194)
        Me.PicSearchIcon.Name = "PicSearchIcon"
        Me.PicSearchIcon.Size = New System.Drawing.Size(95, 36)
        Me.PicSearchIcon.TabIndex = 137
        Me.PicSearchIcon.TabStop = False
        Me.PicSearchIcon.Visible = False
        '
        'PicProcessIcon
        '
        Me.PicProcessIcon.BackColor = System.Drawing.Color.Gray
        Me.PicProcessIcon.Image = CType(resources.GetObject("PicProcessIcon.Image"), System.Drawing.Image)
        Me.PicProcessIcon.Location = New System.Drawing.Point(916, 194)
        Me.PicProcessIcon.Name = "PicProcessIcon"
        Me.PicProcessIcon.Size = New System.Drawing.Size(95, 36)
        Me.PicProcessIcon.TabIndex = 138
        Me.PicProcessIcon.TabStop = False
        Me.PicProcessIcon.Visible = False
        '
        'PicLKIcon
        '
        Me.PicLKIcon.BackColor = System.Drawing.Color.Gray
        Me.PicLKIcon.Image = CType(resources.GetObject("PicLKIcon.Image"), System.Drawing.Image)
        Me.PicLKIcon.Location = New System.Drawing.Point(581, 200)
        Me.PicLKIcon.Name = "PicLKIcon"
        Me.PicLKIcon.Size = New System.Drawing.Size(22, 23)
        Me.PicLKIcon.TabIndex = 139
        Me.PicLKIcon.TabStop = False
        Me.PicLKIcon.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "test.ico")
        Me.ImageList1.Images.SetKeyName(1, "DeleteIcon.ico")
        Me.ImageList1.Images.SetKeyName(2, "closeIcon.ico")
        Me.ImageList1.Images.SetKeyName(3, "printIcon.ico")
        Me.ImageList1.Images.SetKeyName(4, "NewIcon.ico")
        Me.ImageList1.Images.SetKeyName(5, "processIcon.ico")
        Me.ImageList1.Images.SetKeyName(6, "SearchIcon.ico")
        Me.ImageList1.Images.SetKeyName(7, "Icon.ico")
        '
        'lblIndustry
        '
        Me.lblIndustry.AutoSize = True
        Me.lblIndustry.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndustry.Location = New System.Drawing.Point(20, 420)
        Me.lblIndustry.Name = "lblIndustry"
        Me.lblIndustry.Size = New System.Drawing.Size(132, 18)
        Me.lblIndustry.TabIndex = 14
        Me.lblIndustry.Text = "Industry Specific"
        '
        'lblModule
        '
        Me.lblModule.AutoSize = True
        Me.lblModule.Font = New System.Drawing.Font("Corbel", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModule.Location = New System.Drawing.Point(20, 217)
        Me.lblModule.Name = "lblModule"
        Me.lblModule.Size = New System.Drawing.Size(115, 18)
        Me.lblModule.TabIndex = 12
        Me.lblModule.Text = "System Modules"
        '
        'PicAdmin
        '
        Me.PicAdmin.BackColor = System.Drawing.Color.Gray
        Me.PicAdmin.BackgroundImage = CType(resources.GetObject("PicAdmin.BackgroundImage"), System.Drawing.Image)
        Me.PicAdmin.Location = New System.Drawing.Point(23, 250)
        Me.PicAdmin.Name = "PicAdmin"
        Me.PicAdmin.Size = New System.Drawing.Size(155, 145)
        Me.PicAdmin.TabIndex = 140
        Me.PicAdmin.TabStop = False
        '
        'PicGL
        '
        Me.PicGL.BackColor = System.Drawing.Color.Gray
        Me.PicGL.BackgroundImage = CType(resources.GetObject("PicGL.BackgroundImage"), System.Drawing.Image)
        Me.PicGL.Enabled = False
        Me.PicGL.Location = New System.Drawing.Point(201, 250)
        Me.PicGL.Name = "PicGL"
        Me.PicGL.Size = New System.Drawing.Size(155, 145)
        Me.PicGL.TabIndex = 141
        Me.PicGL.TabStop = False
        '
        'PicInventory
        '
        Me.PicInventory.BackColor = System.Drawing.Color.Gray
        Me.PicInventory.BackgroundImage = CType(resources.GetObject("PicInventory.BackgroundImage"), System.Drawing.Image)
        Me.PicInventory.Enabled = False
        Me.PicInventory.Location = New System.Drawing.Point(560, 250)
        Me.PicInventory.Name = "PicInventory"
        Me.PicInventory.Size = New System.Drawing.Size(155, 145)
        Me.PicInventory.TabIndex = 143
        Me.PicInventory.TabStop = False
        '
        'PicActRecPay
        '
        Me.PicActRecPay.BackColor = System.Drawing.Color.Gray
        Me.PicActRecPay.BackgroundImage = CType(resources.GetObject("PicActRecPay.BackgroundImage"), System.Drawing.Image)
        Me.PicActRecPay.Enabled = False
        Me.PicActRecPay.Location = New System.Drawing.Point(380, 250)
        Me.PicActRecPay.Name = "PicActRecPay"
        Me.PicActRecPay.Size = New System.Drawing.Size(155, 145)
        Me.PicActRecPay.TabIndex = 142
        Me.PicActRecPay.TabStop = False
        '
        'PicPayroll
        '
        Me.PicPayroll.BackColor = System.Drawing.Color.Gray
        Me.PicPayroll.BackgroundImage = CType(resources.GetObject("PicPayroll.BackgroundImage"), System.Drawing.Image)
        Me.PicPayroll.Enabled = False
        Me.PicPayroll.Location = New System.Drawing.Point(923, 250)
        Me.PicPayroll.Name = "PicPayroll"
        Me.PicPayroll.Size = New System.Drawing.Size(155, 145)
        Me.PicPayroll.TabIndex = 145
        Me.PicPayroll.TabStop = False
        '
        'PicFA
        '
        Me.PicFA.BackColor = System.Drawing.Color.Gray
        Me.PicFA.BackgroundImage = CType(resources.GetObject("PicFA.BackgroundImage"), System.Drawing.Image)
        Me.PicFA.Enabled = False
        Me.PicFA.Location = New System.Drawing.Point(741, 250)
        Me.PicFA.Name = "PicFA"
        Me.PicFA.Size = New System.Drawing.Size(155, 145)
        Me.PicFA.TabIndex = 144
        Me.PicFA.TabStop = False
        '
        'PicPOS
        '
        Me.PicPOS.BackColor = System.Drawing.Color.Gray
        Me.PicPOS.BackgroundImage = CType(resources.GetObject("PicPOS.BackgroundImage"), System.Drawing.Image)
        Me.PicPOS.Location = New System.Drawing.Point(23, 451)
        Me.PicPOS.Name = "PicPOS"
        Me.PicPOS.Size = New System.Drawing.Size(155, 145)
        Me.PicPOS.TabIndex = 146
        Me.PicPOS.TabStop = False
        Me.PicPOS.Visible = False
        '
        'PicChurch
        '
        Me.PicChurch.BackColor = System.Drawing.Color.Gray
        Me.PicChurch.BackgroundImage = CType(resources.GetObject("PicChurch.BackgroundImage"), System.Drawing.Image)
        Me.PicChurch.Location = New System.Drawing.Point(201, 451)
        Me.PicChurch.Name = "PicChurch"
        Me.PicChurch.Size = New System.Drawing.Size(155, 145)
        Me.PicChurch.TabIndex = 147
        Me.PicChurch.TabStop = False
        Me.PicChurch.Visible = False
        '
        'PicSchool
        '
        Me.PicSchool.BackColor = System.Drawing.Color.Gray
        Me.PicSchool.BackgroundImage = CType(resources.GetObject("PicSchool.BackgroundImage"), System.Drawing.Image)
        Me.PicSchool.Location = New System.Drawing.Point(380, 451)
        Me.PicSchool.Name = "PicSchool"
        Me.PicSchool.Size = New System.Drawing.Size(155, 145)
        Me.PicSchool.TabIndex = 148
        Me.PicSchool.TabStop = False
        Me.PicSchool.Visible = False
        '
        'PanTop
        '
        Me.PanTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PanTop.BackgroundImage = CType(resources.GetObject("PanTop.BackgroundImage"), System.Drawing.Image)
        Me.PanTop.Controls.Add(Me.PanButtons)
        Me.PanTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanTop.Location = New System.Drawing.Point(0, 0)
        Me.PanTop.Name = "PanTop"
        Me.PanTop.Size = New System.Drawing.Size(1087, 132)
        Me.PanTop.TabIndex = 149
        '
        'PanButtons
        '
        Me.PanButtons.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PanButtons.Controls.Add(Me.PicYear)
        Me.PanButtons.Controls.Add(Me.PicExit)
        Me.PanButtons.Controls.Add(Me.lblSysDate)
        Me.PanButtons.Controls.Add(Me.lblyear)
        Me.PanButtons.Controls.Add(Me.PicDate)
        Me.PanButtons.Controls.Add(Me.PicLogout)
        Me.PanButtons.Controls.Add(Me.PicThemes)
        Me.PanButtons.Controls.Add(Me.PicPassword)
        Me.PanButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanButtons.Enabled = False
        Me.PanButtons.Location = New System.Drawing.Point(0, 90)
        Me.PanButtons.Name = "PanButtons"
        Me.PanButtons.Size = New System.Drawing.Size(1087, 42)
        Me.PanButtons.TabIndex = 0
        Me.PanButtons.Visible = False
        '
        'PicYear
        '
        Me.PicYear.BackColor = System.Drawing.Color.Gray
        Me.PicYear.BackgroundImage = CType(resources.GetObject("PicYear.BackgroundImage"), System.Drawing.Image)
        Me.PicYear.Location = New System.Drawing.Point(532, 6)
        Me.PicYear.Name = "PicYear"
        Me.PicYear.Size = New System.Drawing.Size(152, 28)
        Me.PicYear.TabIndex = 155
        Me.PicYear.TabStop = False
        Me.PicYear.Visible = False
        '
        'PicExit
        '
        Me.PicExit.BackColor = System.Drawing.Color.Gray
        Me.PicExit.BackgroundImage = CType(resources.GetObject("PicExit.BackgroundImage"), System.Drawing.Image)
        Me.PicExit.Location = New System.Drawing.Point(984, 7)
        Me.PicExit.Name = "PicExit"
        Me.PicExit.Size = New System.Drawing.Size(84, 28)
        Me.PicExit.TabIndex = 154
        Me.PicExit.TabStop = False
        '
        'PicDate
        '
        Me.PicDate.BackColor = System.Drawing.Color.Gray
        Me.PicDate.BackgroundImage = CType(resources.GetObject("PicDate.BackgroundImage"), System.Drawing.Image)
        Me.PicDate.Location = New System.Drawing.Point(861, 8)
        Me.PicDate.Name = "PicDate"
        Me.PicDate.Size = New System.Drawing.Size(24, 21)
        Me.PicDate.TabIndex = 153
        Me.PicDate.TabStop = False
        '
        'PicLogout
        '
        Me.PicLogout.BackColor = System.Drawing.Color.Gray
        Me.PicLogout.BackgroundImage = CType(resources.GetObject("PicLogout.BackgroundImage"), System.Drawing.Image)
        Me.PicLogout.Location = New System.Drawing.Point(369, 6)
        Me.PicLogout.Name = "PicLogout"
        Me.PicLogout.Size = New System.Drawing.Size(142, 28)
        Me.PicLogout.TabIndex = 152
        Me.PicLogout.TabStop = False
        '
        'PicThemes
        '
        Me.PicThemes.BackColor = System.Drawing.Color.Gray
        Me.PicThemes.BackgroundImage = CType(resources.GetObject("PicThemes.BackgroundImage"), System.Drawing.Image)
        Me.PicThemes.Location = New System.Drawing.Point(190, 6)
        Me.PicThemes.Name = "PicThemes"
        Me.PicThemes.Size = New System.Drawing.Size(155, 28)
        Me.PicThemes.TabIndex = 151
        Me.PicThemes.TabStop = False
        '
        'PicPassword
        '
        Me.PicPassword.BackColor = System.Drawing.Color.Gray
        Me.PicPassword.BackgroundImage = CType(resources.GetObject("PicPassword.BackgroundImage"), System.Drawing.Image)
        Me.PicPassword.Location = New System.Drawing.Point(12, 6)
        Me.PicPassword.Name = "PicPassword"
        Me.PicPassword.Size = New System.Drawing.Size(155, 28)
        Me.PicPassword.TabIndex = 150
        Me.PicPassword.TabStop = False
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.Font = New System.Drawing.Font("Candara", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCompany.Location = New System.Drawing.Point(711, 168)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(100, 26)
        Me.lblCompany.TabIndex = 3
        Me.lblCompany.Text = "lblsection"
        Me.lblCompany.Visible = False
        '
        'lbluser2
        '
        Me.lbluser2.AutoSize = True
        Me.lbluser2.Font = New System.Drawing.Font("Corbel", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbluser2.Location = New System.Drawing.Point(24, 160)
        Me.lbluser2.Name = "lbluser2"
        Me.lbluser2.Size = New System.Drawing.Size(121, 29)
        Me.lbluser2.TabIndex = 150
        Me.lbluser2.Text = "Welcome, "
        Me.lbluser2.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(852, 420)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(235, 77)
        Me.Panel1.TabIndex = 151
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Corbel", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(11, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 14)
        Me.Label3.TabIndex = 152
        Me.Label3.Text = "www.contoso.example"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Corbel", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(10, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 18)
        Me.Label2.TabIndex = 151
        Me.Label2.Text = "Powered by"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Corbel", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(9, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(219, 23)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Contoso Systems Inc"
        '
        'PicNoImage
        '
        Me.PicNoImage.BackColor = System.Drawing.Color.Gray
        Me.PicNoImage.Image = CType(resources.GetObject("PicNoImage.Image"), System.Drawing.Image)
        Me.PicNoImage.Location = New System.Drawing.Point(753, 442)
        Me.PicNoImage.Name = "PicNoImage"
        Me.PicNoImage.Size = New System.Drawing.Size(58, 26)
        Me.PicNoImage.TabIndex = 152
        Me.PicNoImage.TabStop = False
        Me.PicNoImage.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10000
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Synchronization Program"
        Me.NotifyIcon1.Visible = True
        '
        'PicWeightBridge
        '
        Me.PicWeightBridge.BackColor = System.Drawing.Color.Gray
        Me.PicWeightBridge.BackgroundImage = CType(resources.GetObject("PicWeightBridge.BackgroundImage"), System.Drawing.Image)
        Me.PicWeightBridge.Location = New System.Drawing.Point(553, 449)
        Me.PicWeightBridge.Name = "PicWeightBridge"
        Me.PicWeightBridge.Size = New System.Drawing.Size(155, 145)
        Me.PicWeightBridge.TabIndex = 153
        Me.PicWeightBridge.TabStop = False
        Me.PicWeightBridge.Visible = False
        '
        'frmParent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1087, 493)
        Me.Controls.Add(Me.PicWeightBridge)
        Me.Controls.Add(Me.PicNoImage)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.lbluser)
        Me.Controls.Add(Me.lbluser2)
        Me.Controls.Add(Me.PicPOS)
        Me.Controls.Add(Me.PanTop)
        Me.Controls.Add(Me.PicSchool)
        Me.Controls.Add(Me.PicChurch)
        Me.Controls.Add(Me.PicPayroll)
        Me.Controls.Add(Me.PicFA)
        Me.Controls.Add(Me.PicInventory)
        Me.Controls.Add(Me.PicActRecPay)
        Me.Controls.Add(Me.PicGL)
        Me.Controls.Add(Me.PicAdmin)
        Me.Controls.Add(Me.PicLKIcon)
        Me.Controls.Add(Me.PicProcessIcon)
        Me.Controls.Add(Me.PicSearchIcon)
        Me.Controls.Add(Me.PicCloseIcon)
        Me.Controls.Add(Me.PicNewIcon)
        Me.Controls.Add(Me.PicPrintIcon)
        Me.Controls.Add(Me.PicDeleteIcon)
        Me.Controls.Add(Me.PicSaveIcon)
        Me.Controls.Add(Me.lblIndustry)
        Me.Controls.Add(Me.lblModule)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmParent"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contoso+ ERP Business Solution"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PicSaveIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicDeleteIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPrintIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicNewIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCloseIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSearchIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicProcessIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLKIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicAdmin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicGL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicInventory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicActRecPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPayroll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicFA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicChurch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSchool, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanTop.ResumeLayout(False)
        Me.PanButtons.ResumeLayout(False)
        Me.PanButtons.PerformLayout()
        CType(Me.PicYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLogout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicThemes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPassword, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PicNoImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicWeightBridge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
