<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMembersLK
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CmbPaymentMode = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.btnDisplay = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtEndPayee = New System.Windows.Forms.TextBox
        Me.txtStartPayee = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtEndTotalAmount = New System.Windows.Forms.TextBox
        Me.txtStartTotalAmount = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtEndVoucherNumber = New System.Windows.Forms.TextBox
        Me.txtStartVoucherNumber = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnShowList = New System.Windows.Forms.Button
        Me.dgvMembers = New System.Windows.Forms.DataGridView
        Me.clmMemberNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmSurname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmFirstName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDob = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmSex = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.radLg = New System.Windows.Forms.RadioButton
        Me.radState = New System.Windows.Forms.RadioButton
        Me.radNationality = New System.Windows.Forms.RadioButton
        Me.radMaritalStatus = New System.Windows.Forms.RadioButton
        Me.radSex = New System.Windows.Forms.RadioButton
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.radFirstName = New System.Windows.Forms.RadioButton
        Me.cmbLg = New System.Windows.Forms.ComboBox
        Me.cmbMaritalStatus = New System.Windows.Forms.ComboBox
        Me.cmbState = New System.Windows.Forms.ComboBox
        Me.cmbNationality = New System.Windows.Forms.ComboBox
        Me.cmbsex = New System.Windows.Forms.ComboBox
        Me.dtpDob = New System.Windows.Forms.DateTimePicker
        Me.radDob = New System.Windows.Forms.RadioButton
        Me.txtSurname = New System.Windows.Forms.TextBox
        Me.txtMemberNumber = New System.Windows.Forms.TextBox
        Me.radSurname = New System.Windows.Forms.RadioButton
        Me.radMemberNumber = New System.Windows.Forms.RadioButton
        Me.Label18 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvMembers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.CmbPaymentMode)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.ProgressBar1)
        Me.GroupBox2.Controls.Add(Me.btnDisplay)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtEndPayee)
        Me.GroupBox2.Controls.Add(Me.txtStartPayee)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtEndTotalAmount)
        Me.GroupBox2.Controls.Add(Me.txtStartTotalAmount)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtEndVoucherNumber)
        Me.GroupBox2.Controls.Add(Me.txtStartVoucherNumber)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.dtpEndDate)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.dtpStartDate)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(719, 14)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(286, 553)
        Me.GroupBox2.TabIndex = 181
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Multiple Payment Voucher Search"
        '
        'CmbPaymentMode
        '
        Me.CmbPaymentMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPaymentMode.FormattingEnabled = True
        Me.CmbPaymentMode.Items.AddRange(New Object() {"Both", "CHEQUE", "CASH"})
        Me.CmbPaymentMode.Location = New System.Drawing.Point(90, 42)
        Me.CmbPaymentMode.Name = "CmbPaymentMode"
        Me.CmbPaymentMode.Size = New System.Drawing.Size(179, 21)
        Me.CmbPaymentMode.TabIndex = 200
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 45)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 13)
        Me.Label13.TabIndex = 199
        Me.Label13.Text = "Payment Mode"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(9, 405)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(272, 23)
        Me.ProgressBar1.TabIndex = 198
        Me.ProgressBar1.Visible = False
        '
        'btnDisplay
        '
        Me.btnDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDisplay.Location = New System.Drawing.Point(123, 431)
        Me.btnDisplay.Name = "btnDisplay"
        Me.btnDisplay.Size = New System.Drawing.Size(83, 38)
        Me.btnDisplay.TabIndex = 179
        Me.btnDisplay.Text = "Display"
        Me.btnDisplay.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 382)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 13)
        Me.Label10.TabIndex = 197
        Me.Label10.Text = "TO"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 357)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 196
        Me.Label11.Text = "FROM"
        '
        'txtEndPayee
        '
        Me.txtEndPayee.Location = New System.Drawing.Point(83, 379)
        Me.txtEndPayee.Name = "txtEndPayee"
        Me.txtEndPayee.Size = New System.Drawing.Size(198, 20)
        Me.txtEndPayee.TabIndex = 195
        '
        'txtStartPayee
        '
        Me.txtStartPayee.Location = New System.Drawing.Point(83, 354)
        Me.txtStartPayee.Name = "txtStartPayee"
        Me.txtStartPayee.Size = New System.Drawing.Size(198, 20)
        Me.txtStartPayee.TabIndex = 194
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(92, 334)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(145, 15)
        Me.Label12.TabIndex = 193
        Me.Label12.Text = "Payee's Name Range"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 299)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 13)
        Me.Label7.TabIndex = 192
        Me.Label7.Text = "TO"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 274)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 191
        Me.Label8.Text = "FROM"
        '
        'txtEndTotalAmount
        '
        Me.txtEndTotalAmount.Location = New System.Drawing.Point(82, 296)
        Me.txtEndTotalAmount.Name = "txtEndTotalAmount"
        Me.txtEndTotalAmount.Size = New System.Drawing.Size(198, 20)
        Me.txtEndTotalAmount.TabIndex = 190
        '
        'txtStartTotalAmount
        '
        Me.txtStartTotalAmount.Location = New System.Drawing.Point(82, 271)
        Me.txtStartTotalAmount.Name = "txtStartTotalAmount"
        Me.txtStartTotalAmount.Size = New System.Drawing.Size(198, 20)
        Me.txtStartTotalAmount.TabIndex = 189
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(91, 251)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(170, 15)
        Me.Label9.TabIndex = 188
        Me.Label9.Text = "Total Amount Paid Range"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 215)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 13)
        Me.Label5.TabIndex = 187
        Me.Label5.Text = "TO"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 190)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 186
        Me.Label6.Text = "FROM"
        '
        'txtEndVoucherNumber
        '
        Me.txtEndVoucherNumber.Location = New System.Drawing.Point(71, 212)
        Me.txtEndVoucherNumber.Name = "txtEndVoucherNumber"
        Me.txtEndVoucherNumber.Size = New System.Drawing.Size(198, 20)
        Me.txtEndVoucherNumber.TabIndex = 185
        '
        'txtStartVoucherNumber
        '
        Me.txtStartVoucherNumber.Location = New System.Drawing.Point(71, 187)
        Me.txtStartVoucherNumber.Name = "txtStartVoucherNumber"
        Me.txtStartVoucherNumber.Size = New System.Drawing.Size(198, 20)
        Me.txtStartVoucherNumber.TabIndex = 184
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(80, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 15)
        Me.Label4.TabIndex = 183
        Me.Label4.Text = "Voucher Number Range"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 131)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 13)
        Me.Label3.TabIndex = 182
        Me.Label3.Text = "TO"
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Location = New System.Drawing.Point(71, 126)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(198, 20)
        Me.dtpEndDate.TabIndex = 181
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 180
        Me.Label1.Text = "FROM"
        '
        'dtpStartDate
        '
        Me.dtpStartDate.Location = New System.Drawing.Point(71, 100)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Size = New System.Drawing.Size(198, 20)
        Me.dtpStartDate.TabIndex = 170
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(80, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(142, 15)
        Me.Label2.TabIndex = 179
        Me.Label2.Text = "Payment Date Range"
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(390, 136)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(83, 38)
        Me.btnPrint.TabIndex = 184
        Me.btnPrint.Text = "Print List"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnShowList
        '
        Me.btnShowList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowList.Location = New System.Drawing.Point(554, 136)
        Me.btnShowList.Name = "btnShowList"
        Me.btnShowList.Size = New System.Drawing.Size(159, 38)
        Me.btnShowList.TabIndex = 182
        Me.btnShowList.Text = "Search by Range >>"
        Me.btnShowList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowList.UseVisualStyleBackColor = True
        '
        'dgvMembers
        '
        Me.dgvMembers.AllowUserToAddRows = False
        Me.dgvMembers.AllowUserToDeleteRows = False
        Me.dgvMembers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvMembers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMembers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmMemberNumber, Me.clmSurname, Me.clmFirstName, Me.clmDob, Me.clmSex})
        Me.dgvMembers.Location = New System.Drawing.Point(10, 180)
        Me.dgvMembers.Name = "dgvMembers"
        Me.dgvMembers.ReadOnly = True
        Me.dgvMembers.Size = New System.Drawing.Size(703, 387)
        Me.dgvMembers.TabIndex = 183
        '
        'clmMemberNumber
        '
        Me.clmMemberNumber.HeaderText = "Member Number"
        Me.clmMemberNumber.Name = "clmMemberNumber"
        Me.clmMemberNumber.ReadOnly = True
        Me.clmMemberNumber.Width = 110
        '
        'clmSurname
        '
        Me.clmSurname.HeaderText = "Surname"
        Me.clmSurname.Name = "clmSurname"
        Me.clmSurname.ReadOnly = True
        Me.clmSurname.Width = 170
        '
        'clmFirstName
        '
        DataGridViewCellStyle7.NullValue = ""
        Me.clmFirstName.DefaultCellStyle = DataGridViewCellStyle7
        Me.clmFirstName.HeaderText = "First Name"
        Me.clmFirstName.Name = "clmFirstName"
        Me.clmFirstName.ReadOnly = True
        Me.clmFirstName.Width = 170
        '
        'clmDob
        '
        Me.clmDob.HeaderText = "Date Od Birth"
        Me.clmDob.Name = "clmDob"
        Me.clmDob.ReadOnly = True
        Me.clmDob.Width = 110
        '
        'clmSex
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmSex.DefaultCellStyle = DataGridViewCellStyle8
        Me.clmSex.HeaderText = "Sex"
        Me.clmSex.Name = "clmSex"
        Me.clmSex.ReadOnly = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.radLg)
        Me.GroupBox1.Controls.Add(Me.radState)
        Me.GroupBox1.Controls.Add(Me.radNationality)
        Me.GroupBox1.Controls.Add(Me.radMaritalStatus)
        Me.GroupBox1.Controls.Add(Me.radSex)
        Me.GroupBox1.Controls.Add(Me.txtFirstName)
        Me.GroupBox1.Controls.Add(Me.radFirstName)
        Me.GroupBox1.Controls.Add(Me.cmbLg)
        Me.GroupBox1.Controls.Add(Me.cmbMaritalStatus)
        Me.GroupBox1.Controls.Add(Me.cmbState)
        Me.GroupBox1.Controls.Add(Me.cmbNationality)
        Me.GroupBox1.Controls.Add(Me.cmbsex)
        Me.GroupBox1.Controls.Add(Me.dtpDob)
        Me.GroupBox1.Controls.Add(Me.radDob)
        Me.GroupBox1.Controls.Add(Me.txtSurname)
        Me.GroupBox1.Controls.Add(Me.txtMemberNumber)
        Me.GroupBox1.Controls.Add(Me.radSurname)
        Me.GroupBox1.Controls.Add(Me.radMemberNumber)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(703, 120)
        Me.GroupBox1.TabIndex = 180
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Single Member Search"
        '
        'radLg
        '
        Me.radLg.AutoSize = True
        Me.radLg.Location = New System.Drawing.Point(326, 95)
        Me.radLg.Name = "radLg"
        Me.radLg.Size = New System.Drawing.Size(102, 17)
        Me.radLg.TabIndex = 186
        Me.radLg.TabStop = True
        Me.radLg.Text = "Local Govt Area"
        Me.radLg.UseVisualStyleBackColor = True
        '
        'radState
        '
        Me.radState.AutoSize = True
        Me.radState.Location = New System.Drawing.Point(326, 75)
        Me.radState.Name = "radState"
        Me.radState.Size = New System.Drawing.Size(50, 17)
        Me.radState.TabIndex = 185
        Me.radState.TabStop = True
        Me.radState.Text = "State"
        Me.radState.UseVisualStyleBackColor = True
        '
        'radNationality
        '
        Me.radNationality.AutoSize = True
        Me.radNationality.Location = New System.Drawing.Point(326, 55)
        Me.radNationality.Name = "radNationality"
        Me.radNationality.Size = New System.Drawing.Size(74, 17)
        Me.radNationality.TabIndex = 184
        Me.radNationality.TabStop = True
        Me.radNationality.Text = "Nationality"
        Me.radNationality.UseVisualStyleBackColor = True
        '
        'radMaritalStatus
        '
        Me.radMaritalStatus.AutoSize = True
        Me.radMaritalStatus.Location = New System.Drawing.Point(326, 34)
        Me.radMaritalStatus.Name = "radMaritalStatus"
        Me.radMaritalStatus.Size = New System.Drawing.Size(89, 17)
        Me.radMaritalStatus.TabIndex = 183
        Me.radMaritalStatus.TabStop = True
        Me.radMaritalStatus.Text = "Marital Status"
        Me.radMaritalStatus.UseVisualStyleBackColor = True
        '
        'radSex
        '
        Me.radSex.AutoSize = True
        Me.radSex.Location = New System.Drawing.Point(326, 15)
        Me.radSex.Name = "radSex"
        Me.radSex.Size = New System.Drawing.Size(43, 17)
        Me.radSex.TabIndex = 182
        Me.radSex.TabStop = True
        Me.radSex.Text = "Sex"
        Me.radSex.UseVisualStyleBackColor = True
        '
        'txtFirstName
        '
        Me.txtFirstName.Enabled = False
        Me.txtFirstName.Location = New System.Drawing.Point(152, 67)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(162, 20)
        Me.txtFirstName.TabIndex = 181
        '
        'radFirstName
        '
        Me.radFirstName.AutoSize = True
        Me.radFirstName.Location = New System.Drawing.Point(6, 68)
        Me.radFirstName.Name = "radFirstName"
        Me.radFirstName.Size = New System.Drawing.Size(121, 17)
        Me.radFirstName.TabIndex = 180
        Me.radFirstName.TabStop = True
        Me.radFirstName.Text = "Members First Name"
        Me.radFirstName.UseVisualStyleBackColor = True
        '
        'cmbLg
        '
        Me.cmbLg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLg.Enabled = False
        Me.cmbLg.FormattingEnabled = True
        Me.cmbLg.Location = New System.Drawing.Point(432, 97)
        Me.cmbLg.Name = "cmbLg"
        Me.cmbLg.Size = New System.Drawing.Size(264, 21)
        Me.cmbLg.Sorted = True
        Me.cmbLg.TabIndex = 174
        '
        'cmbMaritalStatus
        '
        Me.cmbMaritalStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaritalStatus.Enabled = False
        Me.cmbMaritalStatus.FormattingEnabled = True
        Me.cmbMaritalStatus.Items.AddRange(New Object() {"Single", "Married", "Divorce"})
        Me.cmbMaritalStatus.Location = New System.Drawing.Point(432, 33)
        Me.cmbMaritalStatus.Name = "cmbMaritalStatus"
        Me.cmbMaritalStatus.Size = New System.Drawing.Size(119, 21)
        Me.cmbMaritalStatus.TabIndex = 171
        '
        'cmbState
        '
        Me.cmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbState.Enabled = False
        Me.cmbState.FormattingEnabled = True
        Me.cmbState.Location = New System.Drawing.Point(432, 74)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Size = New System.Drawing.Size(264, 21)
        Me.cmbState.Sorted = True
        Me.cmbState.TabIndex = 173
        '
        'cmbNationality
        '
        Me.cmbNationality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNationality.Enabled = False
        Me.cmbNationality.FormattingEnabled = True
        Me.cmbNationality.Location = New System.Drawing.Point(432, 54)
        Me.cmbNationality.Name = "cmbNationality"
        Me.cmbNationality.Size = New System.Drawing.Size(264, 21)
        Me.cmbNationality.Sorted = True
        Me.cmbNationality.TabIndex = 172
        '
        'cmbsex
        '
        Me.cmbsex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsex.Enabled = False
        Me.cmbsex.FormattingEnabled = True
        Me.cmbsex.Items.AddRange(New Object() {"Male", "Female"})
        Me.cmbsex.Location = New System.Drawing.Point(432, 12)
        Me.cmbsex.Name = "cmbsex"
        Me.cmbsex.Size = New System.Drawing.Size(119, 21)
        Me.cmbsex.TabIndex = 170
        '
        'dtpDob
        '
        Me.dtpDob.Enabled = False
        Me.dtpDob.Location = New System.Drawing.Point(152, 90)
        Me.dtpDob.Name = "dtpDob"
        Me.dtpDob.Size = New System.Drawing.Size(162, 20)
        Me.dtpDob.TabIndex = 169
        '
        'radDob
        '
        Me.radDob.AutoSize = True
        Me.radDob.Location = New System.Drawing.Point(6, 92)
        Me.radDob.Name = "radDob"
        Me.radDob.Size = New System.Drawing.Size(86, 17)
        Me.radDob.TabIndex = 168
        Me.radDob.TabStop = True
        Me.radDob.Text = "Date Of Birth"
        Me.radDob.UseVisualStyleBackColor = True
        '
        'txtSurname
        '
        Me.txtSurname.Enabled = False
        Me.txtSurname.Location = New System.Drawing.Point(152, 44)
        Me.txtSurname.Name = "txtSurname"
        Me.txtSurname.Size = New System.Drawing.Size(162, 20)
        Me.txtSurname.TabIndex = 5
        '
        'txtMemberNumber
        '
        Me.txtMemberNumber.Enabled = False
        Me.txtMemberNumber.Location = New System.Drawing.Point(152, 19)
        Me.txtMemberNumber.Name = "txtMemberNumber"
        Me.txtMemberNumber.Size = New System.Drawing.Size(162, 20)
        Me.txtMemberNumber.TabIndex = 4
        '
        'radSurname
        '
        Me.radSurname.AutoSize = True
        Me.radSurname.Location = New System.Drawing.Point(6, 45)
        Me.radSurname.Name = "radSurname"
        Me.radSurname.Size = New System.Drawing.Size(113, 17)
        Me.radSurname.TabIndex = 2
        Me.radSurname.TabStop = True
        Me.radSurname.Text = "Members Surname"
        Me.radSurname.UseVisualStyleBackColor = True
        '
        'radMemberNumber
        '
        Me.radMemberNumber.AutoSize = True
        Me.radMemberNumber.Location = New System.Drawing.Point(6, 20)
        Me.radMemberNumber.Name = "radMemberNumber"
        Me.radMemberNumber.Size = New System.Drawing.Size(108, 17)
        Me.radMemberNumber.TabIndex = 1
        Me.radMemberNumber.TabStop = True
        Me.radMemberNumber.Text = "Members Number"
        Me.radMemberNumber.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(341, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(71, 15)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Search By"
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(479, 136)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 179
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmMembersLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1014, 577)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnShowList)
        Me.Controls.Add(Me.dgvMembers)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmMembersLK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retrieve Information for Church Members"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgvMembers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbPaymentMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnDisplay As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtEndPayee As System.Windows.Forms.TextBox
    Friend WithEvents txtStartPayee As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtEndTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtStartTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtEndVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtStartVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnShowList As System.Windows.Forms.Button
    Friend WithEvents dgvMembers As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpDob As System.Windows.Forms.DateTimePicker
    Friend WithEvents radDob As System.Windows.Forms.RadioButton
    Friend WithEvents txtSurname As System.Windows.Forms.TextBox
    Friend WithEvents txtMemberNumber As System.Windows.Forms.TextBox
    Friend WithEvents radSurname As System.Windows.Forms.RadioButton
    Friend WithEvents radMemberNumber As System.Windows.Forms.RadioButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cmbLg As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMaritalStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cmbState As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNationality As System.Windows.Forms.ComboBox
    Friend WithEvents cmbsex As System.Windows.Forms.ComboBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents radFirstName As System.Windows.Forms.RadioButton
    Friend WithEvents radSex As System.Windows.Forms.RadioButton
    Friend WithEvents radMaritalStatus As System.Windows.Forms.RadioButton
    Friend WithEvents radState As System.Windows.Forms.RadioButton
    Friend WithEvents radNationality As System.Windows.Forms.RadioButton
    Friend WithEvents radLg As System.Windows.Forms.RadioButton
    Friend WithEvents clmMemberNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSurname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFirstName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDob As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSex As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
