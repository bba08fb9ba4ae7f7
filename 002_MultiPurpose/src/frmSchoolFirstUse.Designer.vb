<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSchoolFirstUse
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSchoolFirstUse))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PicHeader = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbResultFormat = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbPostInvoice = New System.Windows.Forms.ComboBox()
        Me.lblTemplate = New System.Windows.Forms.Label()
        Me.txtSessionCode = New System.Windows.Forms.TextBox()
        Me.txtSessionName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtCARed = New System.Windows.Forms.TextBox()
        Me.txtExamRed = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCAObtain = New System.Windows.Forms.TextBox()
        Me.txtExamObtain = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.dgvInvoiceItems = New System.Windows.Forms.DataGridView()
        Me.txtLastRecNo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtLastInvNo = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtRecFooter = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtPgFooter = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtInvFooter = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtRecPrf = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtInvPrf = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmUnitCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PicHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.dgvInvoiceItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicHeader
        '
        Me.PicHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicHeader.Image = CType(resources.GetObject("PicHeader.Image"), System.Drawing.Image)
        Me.PicHeader.Location = New System.Drawing.Point(0, 0)
        Me.PicHeader.Name = "PicHeader"
        Me.PicHeader.Size = New System.Drawing.Size(718, 81)
        Me.PicHeader.TabIndex = 2
        Me.PicHeader.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbResultFormat)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.cmbPostInvoice)
        Me.GroupBox2.Controls.Add(Me.lblTemplate)
        Me.GroupBox2.Controls.Add(Me.txtSessionCode)
        Me.GroupBox2.Controls.Add(Me.txtSessionName)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 100)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(357, 108)
        Me.GroupBox2.TabIndex = 175
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Academic Session Setup"
        '
        'cmbResultFormat
        '
        Me.cmbResultFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResultFormat.FormattingEnabled = True
        Me.cmbResultFormat.Items.AddRange(New Object() {"Greenland", "Standard"})
        Me.cmbResultFormat.Location = New System.Drawing.Point(181, 82)
        Me.cmbResultFormat.Name = "cmbResultFormat"
        Me.cmbResultFormat.Size = New System.Drawing.Size(148, 21)
        Me.cmbResultFormat.Sorted = True
        Me.cmbResultFormat.TabIndex = 181
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 85)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 13)
        Me.Label7.TabIndex = 180
        Me.Label7.Text = "Result Format"
        '
        'cmbPostInvoice
        '
        Me.cmbPostInvoice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPostInvoice.FormattingEnabled = True
        Me.cmbPostInvoice.Items.AddRange(New Object() {"No", "Yes"})
        Me.cmbPostInvoice.Location = New System.Drawing.Point(181, 59)
        Me.cmbPostInvoice.Name = "cmbPostInvoice"
        Me.cmbPostInvoice.Size = New System.Drawing.Size(148, 21)
        Me.cmbPostInvoice.Sorted = True
        Me.cmbPostInvoice.TabIndex = 179
        '
        'lblTemplate
        '
        Me.lblTemplate.AutoSize = True
        Me.lblTemplate.Location = New System.Drawing.Point(8, 62)
        Me.lblTemplate.Name = "lblTemplate"
        Me.lblTemplate.Size = New System.Drawing.Size(147, 13)
        Me.lblTemplate.TabIndex = 178
        Me.lblTemplate.Text = "Post Invoice / Receipt To GL"
        '
        'txtSessionCode
        '
        Me.txtSessionCode.Location = New System.Drawing.Point(181, 17)
        Me.txtSessionCode.MaxLength = 50
        Me.txtSessionCode.Name = "txtSessionCode"
        Me.txtSessionCode.Size = New System.Drawing.Size(148, 20)
        Me.txtSessionCode.TabIndex = 177
        '
        'txtSessionName
        '
        Me.txtSessionName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSessionName.Location = New System.Drawing.Point(181, 38)
        Me.txtSessionName.MaxLength = 50
        Me.txtSessionName.Name = "txtSessionName"
        Me.txtSessionName.Size = New System.Drawing.Size(148, 20)
        Me.txtSessionName.TabIndex = 176
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(162, 13)
        Me.Label4.TabIndex = 172
        Me.Label4.Text = "Current Academic Session Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(159, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Current Academic Session Code"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtCARed)
        Me.GroupBox1.Controls.Add(Me.txtExamRed)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtCAObtain)
        Me.GroupBox1.Controls.Add(Me.txtExamObtain)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(361, 100)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(357, 108)
        Me.GroupBox1.TabIndex = 178
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Academic Scores Setup"
        '
        'txtCARed
        '
        Me.txtCARed.Location = New System.Drawing.Point(147, 55)
        Me.txtCARed.MaxLength = 50
        Me.txtCARed.Name = "txtCARed"
        Me.txtCARed.Size = New System.Drawing.Size(148, 20)
        Me.txtCARed.TabIndex = 181
        '
        'txtExamRed
        '
        Me.txtExamRed.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtExamRed.Location = New System.Drawing.Point(147, 75)
        Me.txtExamRed.MaxLength = 50
        Me.txtExamRed.Name = "txtExamRed"
        Me.txtExamRed.Size = New System.Drawing.Size(148, 20)
        Me.txtExamRed.TabIndex = 180
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 13)
        Me.Label3.TabIndex = 179
        Me.Label3.Text = "Exam Red Colour Mark"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 59)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 13)
        Me.Label6.TabIndex = 178
        Me.Label6.Text = "CA Red Colour Mark"
        '
        'txtCAObtain
        '
        Me.txtCAObtain.Location = New System.Drawing.Point(147, 15)
        Me.txtCAObtain.MaxLength = 50
        Me.txtCAObtain.Name = "txtCAObtain"
        Me.txtCAObtain.Size = New System.Drawing.Size(148, 20)
        Me.txtCAObtain.TabIndex = 177
        '
        'txtExamObtain
        '
        Me.txtExamObtain.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtExamObtain.Location = New System.Drawing.Point(147, 35)
        Me.txtExamObtain.MaxLength = 50
        Me.txtExamObtain.Name = "txtExamObtain"
        Me.txtExamObtain.Size = New System.Drawing.Size(148, 20)
        Me.txtExamObtain.TabIndex = 176
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 172
        Me.Label1.Text = "Mark Obtainable (Exam)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Mark Obtainable (CA)"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox8)
        Me.GroupBox3.Controls.Add(Me.txtLastRecNo)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.txtLastInvNo)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtRecFooter)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.txtPgFooter)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.txtInvFooter)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.txtRecPrf)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtInvPrf)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 223)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(718, 247)
        Me.GroupBox3.TabIndex = 182
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Invoice / Receipt Settings"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.dgvInvoiceItems)
        Me.GroupBox8.Location = New System.Drawing.Point(326, 19)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(386, 218)
        Me.GroupBox8.TabIndex = 82
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Default Invoice Items"
        '
        'dgvInvoiceItems
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.dgvInvoiceItems.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvInvoiceItems.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvInvoiceItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvInvoiceItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSN, Me.clmDesc, Me.clmQty, Me.clmUnitCost})
        Me.dgvInvoiceItems.Location = New System.Drawing.Point(6, 19)
        Me.dgvInvoiceItems.Name = "dgvInvoiceItems"
        Me.dgvInvoiceItems.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Goldenrod
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvInvoiceItems.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvInvoiceItems.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvInvoiceItems.Size = New System.Drawing.Size(374, 190)
        Me.dgvInvoiceItems.TabIndex = 300001
        '
        'txtLastRecNo
        '
        Me.txtLastRecNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLastRecNo.Location = New System.Drawing.Point(240, 48)
        Me.txtLastRecNo.Name = "txtLastRecNo"
        Me.txtLastRecNo.Size = New System.Drawing.Size(72, 20)
        Me.txtLastRecNo.TabIndex = 81
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(150, 51)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 13)
        Me.Label8.TabIndex = 80
        Me.Label8.Text = "Last Receipt No"
        '
        'txtLastInvNo
        '
        Me.txtLastInvNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLastInvNo.Location = New System.Drawing.Point(240, 25)
        Me.txtLastInvNo.Name = "txtLastInvNo"
        Me.txtLastInvNo.Size = New System.Drawing.Size(72, 20)
        Me.txtLastInvNo.TabIndex = 79
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(150, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(82, 13)
        Me.Label9.TabIndex = 78
        Me.Label9.Text = "Last Invoice No"
        '
        'txtRecFooter
        '
        Me.txtRecFooter.Location = New System.Drawing.Point(85, 134)
        Me.txtRecFooter.MaxLength = 250
        Me.txtRecFooter.Multiline = True
        Me.txtRecFooter.Name = "txtRecFooter"
        Me.txtRecFooter.Size = New System.Drawing.Size(227, 57)
        Me.txtRecFooter.TabIndex = 77
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 154)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(77, 13)
        Me.Label19.TabIndex = 76
        Me.Label19.Text = "Receipt Footer"
        '
        'txtPgFooter
        '
        Me.txtPgFooter.Location = New System.Drawing.Point(85, 193)
        Me.txtPgFooter.MaxLength = 250
        Me.txtPgFooter.Multiline = True
        Me.txtPgFooter.Name = "txtPgFooter"
        Me.txtPgFooter.Size = New System.Drawing.Size(227, 44)
        Me.txtPgFooter.TabIndex = 75
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 215)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(65, 13)
        Me.Label18.TabIndex = 74
        Me.Label18.Text = "Page Footer"
        '
        'txtInvFooter
        '
        Me.txtInvFooter.Location = New System.Drawing.Point(85, 80)
        Me.txtInvFooter.MaxLength = 250
        Me.txtInvFooter.Multiline = True
        Me.txtInvFooter.Name = "txtInvFooter"
        Me.txtInvFooter.Size = New System.Drawing.Size(227, 53)
        Me.txtInvFooter.TabIndex = 73
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(8, 95)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(75, 13)
        Me.Label17.TabIndex = 72
        Me.Label17.Text = "Invoice Footer"
        '
        'txtRecPrf
        '
        Me.txtRecPrf.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRecPrf.Location = New System.Drawing.Point(85, 45)
        Me.txtRecPrf.Name = "txtRecPrf"
        Me.txtRecPrf.Size = New System.Drawing.Size(63, 20)
        Me.txtRecPrf.TabIndex = 71
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(73, 13)
        Me.Label16.TabIndex = 70
        Me.Label16.Text = "Receipt Prefix"
        '
        'txtInvPrf
        '
        Me.txtInvPrf.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvPrf.Location = New System.Drawing.Point(85, 22)
        Me.txtInvPrf.Name = "txtInvPrf"
        Me.txtInvPrf.Size = New System.Drawing.Size(63, 20)
        Me.txtInvPrf.TabIndex = 69
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(71, 13)
        Me.Label15.TabIndex = 68
        Me.Label15.Text = "Invoice Prefix"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(350, 488)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 23)
        Me.btnClose.TabIndex = 184
        Me.btnClose.Text = "Close Program"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(235, 488)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 23)
        Me.btnSave.TabIndex = 183
        Me.btnSave.Text = "Save Settings"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'clmSN
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        Me.clmSN.DefaultCellStyle = DataGridViewCellStyle3
        Me.clmSN.HeaderText = "SN"
        Me.clmSN.Name = "clmSN"
        Me.clmSN.ReadOnly = True
        Me.clmSN.Width = 30
        '
        'clmDesc
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        Me.clmDesc.DefaultCellStyle = DataGridViewCellStyle4
        Me.clmDesc.HeaderText = "Item Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.Width = 185
        '
        'clmQty
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0"
        Me.clmQty.DefaultCellStyle = DataGridViewCellStyle5
        Me.clmQty.HeaderText = "Qty"
        Me.clmQty.Name = "clmQty"
        Me.clmQty.Width = 30
        '
        'clmUnitCost
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "0"
        Me.clmUnitCost.DefaultCellStyle = DataGridViewCellStyle6
        Me.clmUnitCost.HeaderText = "Unit Cost"
        Me.clmUnitCost.Name = "clmUnitCost"
        Me.clmUnitCost.Width = 80
        '
        'frmSchoolFirstUse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.ClientSize = New System.Drawing.Size(718, 523)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PicHeader)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSchoolFirstUse"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configure School Parameters For First Use"
        CType(Me.PicHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.dgvInvoiceItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PicHeader As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSessionCode As System.Windows.Forms.TextBox
    Friend WithEvents txtSessionName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCAObtain As System.Windows.Forms.TextBox
    Friend WithEvents txtExamObtain As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCARed As System.Windows.Forms.TextBox
    Friend WithEvents txtExamRed As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbPostInvoice As System.Windows.Forms.ComboBox
    Friend WithEvents lblTemplate As System.Windows.Forms.Label
    Friend WithEvents cmbResultFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLastRecNo As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtLastInvNo As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtRecFooter As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtPgFooter As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtInvFooter As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtRecPrf As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtInvPrf As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvInvoiceItems As System.Windows.Forms.DataGridView
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmUnitCost As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
