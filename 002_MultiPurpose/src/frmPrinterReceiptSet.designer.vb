<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrinterReceiptSet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrinterReceiptSet))
        Me.cmbRecFormat = New System.Windows.Forms.ComboBox()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.cmbRecPrinter = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbPrintOnSave = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtRecFooter = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnRestore = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbDelFormat = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtInvFooter = New System.Windows.Forms.TextBox()
        Me.PicFooter = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PicHeader = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbInvFormat = New System.Windows.Forms.ComboBox()
        Me.fdimage = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtProInvFooter = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbProInvFormat = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtBranch3 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtBranch2 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtBranch1 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTopAddr = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbReceiptFormat = New System.Windows.Forms.ComboBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PicFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbRecFormat
        '
        Me.cmbRecFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRecFormat.FormattingEnabled = True
        Me.cmbRecFormat.Items.AddRange(New Object() {"Custom 1 A4 Paper", "CUSTOM EATERY SMALL", "Custom POS 58(48) X 3276", "Standard A4 Paper", "Standard POS 58(48) X 3276", "Standard POS 72 X 297 mm", "Style 1 80mm", "Style 1 A4 Paper", "Style 2 80mm", "Style 2 A4 Paper", "Style 2 A5 Paper", "Style 3 80mm", "Style 3 A5 Paper"})
        Me.cmbRecFormat.Location = New System.Drawing.Point(182, 32)
        Me.cmbRecFormat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbRecFormat.Name = "cmbRecFormat"
        Me.cmbRecFormat.Size = New System.Drawing.Size(374, 28)
        Me.cmbRecFormat.Sorted = True
        Me.cmbRecFormat.TabIndex = 292
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.Location = New System.Drawing.Point(9, 37)
        Me.lblCustomer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(163, 20)
        Me.lblCustomer.TabIndex = 291
        Me.lblCustomer.Text = "Sales Receipt Format"
        '
        'cmbRecPrinter
        '
        Me.cmbRecPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRecPrinter.FormattingEnabled = True
        Me.cmbRecPrinter.Location = New System.Drawing.Point(182, 74)
        Me.cmbRecPrinter.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbRecPrinter.Name = "cmbRecPrinter"
        Me.cmbRecPrinter.Size = New System.Drawing.Size(374, 28)
        Me.cmbRecPrinter.Sorted = True
        Me.cmbRecPrinter.TabIndex = 294
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 78)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(151, 20)
        Me.Label1.TabIndex = 293
        Me.Label1.Text = "POS Receipt Printer"
        '
        'cmbPrintOnSave
        '
        Me.cmbPrintOnSave.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrintOnSave.FormattingEnabled = True
        Me.cmbPrintOnSave.Items.AddRange(New Object() {"Disable", "Select Printer Before Print", "Use Default Printer", "Use Selected POS Receipt Printer"})
        Me.cmbPrintOnSave.Location = New System.Drawing.Point(182, 115)
        Me.cmbPrintOnSave.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbPrintOnSave.Name = "cmbPrintOnSave"
        Me.cmbPrintOnSave.Size = New System.Drawing.Size(374, 28)
        Me.cmbPrintOnSave.Sorted = True
        Me.cmbPrintOnSave.TabIndex = 296
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 120)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 20)
        Me.Label2.TabIndex = 295
        Me.Label2.Text = "Print On Save"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 162)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 20)
        Me.Label4.TabIndex = 298
        Me.Label4.Text = "Receipt Footer"
        '
        'txtRecFooter
        '
        Me.txtRecFooter.Location = New System.Drawing.Point(182, 157)
        Me.txtRecFooter.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtRecFooter.Multiline = True
        Me.txtRecFooter.Name = "txtRecFooter"
        Me.txtRecFooter.Size = New System.Drawing.Size(379, 121)
        Me.txtRecFooter.TabIndex = 297
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(795, 742)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(102, 35)
        Me.btnClose.TabIndex = 300
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(681, 742)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(102, 35)
        Me.btnSave.TabIndex = 299
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnRestore
        '
        Me.btnRestore.Location = New System.Drawing.Point(906, 740)
        Me.btnRestore.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(142, 35)
        Me.btnRestore.TabIndex = 301
        Me.btnRestore.Text = "Restore Default"
        Me.btnRestore.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblCustomer)
        Me.GroupBox1.Controls.Add(Me.cmbRecFormat)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbRecPrinter)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtRecFooter)
        Me.GroupBox1.Controls.Add(Me.cmbPrintOnSave)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 18)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(578, 292)
        Me.GroupBox1.TabIndex = 302
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sales Settings"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.cmbDelFormat)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtInvFooter)
        Me.GroupBox2.Controls.Add(Me.PicFooter)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.PicHeader)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.cmbInvFormat)
        Me.GroupBox2.Location = New System.Drawing.Point(604, 8)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Size = New System.Drawing.Size(524, 349)
        Me.GroupBox2.TabIndex = 303
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Invoice Settings"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 322)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(157, 20)
        Me.Label14.TabIndex = 305
        Me.Label14.Text = "Delivery Note Format"
        '
        'cmbDelFormat
        '
        Me.cmbDelFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDelFormat.FormattingEnabled = True
        Me.cmbDelFormat.Items.AddRange(New Object() {"Format 1", "Format 2"})
        Me.cmbDelFormat.Location = New System.Drawing.Point(174, 317)
        Me.cmbDelFormat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbDelFormat.Name = "cmbDelFormat"
        Me.cmbDelFormat.Size = New System.Drawing.Size(314, 28)
        Me.cmbDelFormat.Sorted = True
        Me.cmbDelFormat.TabIndex = 306
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 222)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 20)
        Me.Label7.TabIndex = 300
        Me.Label7.Text = "Invoice Footer"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 186)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 20)
        Me.Label6.TabIndex = 304
        Me.Label6.Text = "Footer Image"
        '
        'txtInvFooter
        '
        Me.txtInvFooter.Location = New System.Drawing.Point(130, 217)
        Me.txtInvFooter.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtInvFooter.Multiline = True
        Me.txtInvFooter.Name = "txtInvFooter"
        Me.txtInvFooter.Size = New System.Drawing.Size(358, 92)
        Me.txtInvFooter.TabIndex = 299
        '
        'PicFooter
        '
        Me.PicFooter.BackColor = System.Drawing.Color.Gray
        Me.PicFooter.Image = CType(resources.GetObject("PicFooter.Image"), System.Drawing.Image)
        Me.PicFooter.Location = New System.Drawing.Point(130, 148)
        Me.PicFooter.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PicFooter.Name = "PicFooter"
        Me.PicFooter.Size = New System.Drawing.Size(360, 66)
        Me.PicFooter.TabIndex = 303
        Me.PicFooter.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 109)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(111, 20)
        Me.Label5.TabIndex = 302
        Me.Label5.Text = "Header Image"
        '
        'PicHeader
        '
        Me.PicHeader.BackColor = System.Drawing.Color.Gray
        Me.PicHeader.Image = CType(resources.GetObject("PicHeader.Image"), System.Drawing.Image)
        Me.PicHeader.Location = New System.Drawing.Point(130, 71)
        Me.PicHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PicHeader.Name = "PicHeader"
        Me.PicHeader.Size = New System.Drawing.Size(360, 72)
        Me.PicHeader.TabIndex = 301
        Me.PicHeader.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 37)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 20)
        Me.Label3.TabIndex = 299
        Me.Label3.Text = "Invoice Format"
        '
        'cmbInvFormat
        '
        Me.cmbInvFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInvFormat.FormattingEnabled = True
        Me.cmbInvFormat.Items.AddRange(New Object() {"Classic", "Format 1", "Standard", "Style 2 80mm", "Style 3 A5 Paper"})
        Me.cmbInvFormat.Location = New System.Drawing.Point(130, 32)
        Me.cmbInvFormat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbInvFormat.Name = "cmbInvFormat"
        Me.cmbInvFormat.Size = New System.Drawing.Size(358, 28)
        Me.cmbInvFormat.Sorted = True
        Me.cmbInvFormat.TabIndex = 300
        '
        'fdimage
        '
        Me.fdimage.FileName = "OpenFileDialog1"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtProInvFooter)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.cmbProInvFormat)
        Me.GroupBox3.Location = New System.Drawing.Point(18, 609)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Size = New System.Drawing.Size(524, 174)
        Me.GroupBox3.TabIndex = 304
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Proforma Invoice Settings"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 75)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 20)
        Me.Label9.TabIndex = 304
        Me.Label9.Text = "Invoice Footer"
        '
        'txtProInvFooter
        '
        Me.txtProInvFooter.Location = New System.Drawing.Point(140, 71)
        Me.txtProInvFooter.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtProInvFooter.Multiline = True
        Me.txtProInvFooter.Name = "txtProInvFooter"
        Me.txtProInvFooter.Size = New System.Drawing.Size(358, 92)
        Me.txtProInvFooter.TabIndex = 303
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 34)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(114, 20)
        Me.Label8.TabIndex = 301
        Me.Label8.Text = "Invoice Format"
        '
        'cmbProInvFormat
        '
        Me.cmbProInvFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProInvFormat.FormattingEnabled = True
        Me.cmbProInvFormat.Items.AddRange(New Object() {"Standard", "Style 1 80mm"})
        Me.cmbProInvFormat.Location = New System.Drawing.Point(140, 29)
        Me.cmbProInvFormat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbProInvFormat.Name = "cmbProInvFormat"
        Me.cmbProInvFormat.Size = New System.Drawing.Size(358, 28)
        Me.cmbProInvFormat.Sorted = True
        Me.cmbProInvFormat.TabIndex = 302
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.txtBranch3)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.txtBranch2)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.txtBranch1)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.txtTopAddr)
        Me.GroupBox4.Location = New System.Drawing.Point(18, 363)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox4.Size = New System.Drawing.Size(1110, 238)
        Me.GroupBox4.TabIndex = 305
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Custom 1 Settings"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(586, 166)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 20)
        Me.Label13.TabIndex = 310
        Me.Label13.Text = "Branch 3"
        '
        'txtBranch3
        '
        Me.txtBranch3.Location = New System.Drawing.Point(693, 132)
        Me.txtBranch3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBranch3.Multiline = True
        Me.txtBranch3.Name = "txtBranch3"
        Me.txtBranch3.Size = New System.Drawing.Size(358, 92)
        Me.txtBranch3.TabIndex = 309
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(18, 166)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 20)
        Me.Label12.TabIndex = 308
        Me.Label12.Text = "Branch 2"
        '
        'txtBranch2
        '
        Me.txtBranch2.Location = New System.Drawing.Point(138, 132)
        Me.txtBranch2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBranch2.Multiline = True
        Me.txtBranch2.Name = "txtBranch2"
        Me.txtBranch2.Size = New System.Drawing.Size(358, 92)
        Me.txtBranch2.TabIndex = 307
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(586, 68)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 20)
        Me.Label11.TabIndex = 306
        Me.Label11.Text = "Branch 1"
        '
        'txtBranch1
        '
        Me.txtBranch1.Location = New System.Drawing.Point(693, 29)
        Me.txtBranch1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBranch1.Multiline = True
        Me.txtBranch1.Name = "txtBranch1"
        Me.txtBranch1.Size = New System.Drawing.Size(358, 92)
        Me.txtBranch1.TabIndex = 305
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(18, 68)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 20)
        Me.Label10.TabIndex = 304
        Me.Label10.Text = "Top Address"
        '
        'txtTopAddr
        '
        Me.txtTopAddr.Location = New System.Drawing.Point(138, 29)
        Me.txtTopAddr.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtTopAddr.Multiline = True
        Me.txtTopAddr.Name = "txtTopAddr"
        Me.txtTopAddr.Size = New System.Drawing.Size(358, 92)
        Me.txtTopAddr.TabIndex = 303
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.cmbReceiptFormat)
        Me.GroupBox5.Location = New System.Drawing.Point(604, 611)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox5.Size = New System.Drawing.Size(524, 109)
        Me.GroupBox5.TabIndex = 305
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Receipt Print"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(15, 45)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(119, 20)
        Me.Label15.TabIndex = 301
        Me.Label15.Text = "Receipt Format"
        '
        'cmbReceiptFormat
        '
        Me.cmbReceiptFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReceiptFormat.FormattingEnabled = True
        Me.cmbReceiptFormat.Items.AddRange(New Object() {"Standard", "Style 1 80mm"})
        Me.cmbReceiptFormat.Location = New System.Drawing.Point(140, 40)
        Me.cmbReceiptFormat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbReceiptFormat.Name = "cmbReceiptFormat"
        Me.cmbReceiptFormat.Size = New System.Drawing.Size(358, 28)
        Me.cmbReceiptFormat.Sorted = True
        Me.cmbReceiptFormat.TabIndex = 302
        '
        'frmPrinterReceiptSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1146, 791)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnRestore)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmPrinterReceiptSet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Printer / Receipt Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PicFooter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbRecFormat As System.Windows.Forms.ComboBox
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents cmbRecPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbPrintOnSave As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtRecFooter As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbInvFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PicHeader As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtInvFooter As System.Windows.Forms.TextBox
    Friend WithEvents PicFooter As System.Windows.Forms.PictureBox
    Friend WithEvents fdimage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtProInvFooter As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbProInvFormat As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTopAddr As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtBranch3 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtBranch2 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtBranch1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbReceiptFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbDelFormat As System.Windows.Forms.ComboBox
End Class
