<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFlexActivate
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
        Me.txtProdBox4 = New System.Windows.Forms.TextBox
        Me.txtProdBox3 = New System.Windows.Forms.TextBox
        Me.txtProdBox2 = New System.Windows.Forms.TextBox
        Me.txtProdBox1 = New System.Windows.Forms.TextBox
        Me.lblProduct = New System.Windows.Forms.Label
        Me.btnActivate = New System.Windows.Forms.Button
        Me.lblDash3 = New System.Windows.Forms.Label
        Me.lblDash2 = New System.Windows.Forms.Label
        Me.lblDash1 = New System.Windows.Forms.Label
        Me.btnValidate = New System.Windows.Forms.Button
        Me.txtCompanyName = New System.Windows.Forms.TextBox
        Me.lblCompanyName = New System.Windows.Forms.Label
        Me.lblCompanyName2 = New System.Windows.Forms.Label
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.lblLicense = New System.Windows.Forms.Label
        Me.cmbLicense = New System.Windows.Forms.ComboBox
        Me.txtCompanyAddress = New System.Windows.Forms.TextBox
        Me.lblCompanyAddress = New System.Windows.Forms.Label
        Me.dgvCoy = New System.Windows.Forms.DataGridView
        Me.clmCoyName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmCoyAddr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmCoyCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgvCoy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtProdBox4
        '
        Me.txtProdBox4.Location = New System.Drawing.Point(325, 39)
        Me.txtProdBox4.MaxLength = 4
        Me.txtProdBox4.Name = "txtProdBox4"
        Me.txtProdBox4.Size = New System.Drawing.Size(59, 20)
        Me.txtProdBox4.TabIndex = 17
        Me.txtProdBox4.Visible = False
        '
        'txtProdBox3
        '
        Me.txtProdBox3.Location = New System.Drawing.Point(244, 39)
        Me.txtProdBox3.MaxLength = 4
        Me.txtProdBox3.Name = "txtProdBox3"
        Me.txtProdBox3.Size = New System.Drawing.Size(59, 20)
        Me.txtProdBox3.TabIndex = 16
        Me.txtProdBox3.Visible = False
        '
        'txtProdBox2
        '
        Me.txtProdBox2.Location = New System.Drawing.Point(164, 39)
        Me.txtProdBox2.MaxLength = 4
        Me.txtProdBox2.Name = "txtProdBox2"
        Me.txtProdBox2.Size = New System.Drawing.Size(59, 20)
        Me.txtProdBox2.TabIndex = 15
        Me.txtProdBox2.Visible = False
        '
        'txtProdBox1
        '
        Me.txtProdBox1.Location = New System.Drawing.Point(86, 39)
        Me.txtProdBox1.MaxLength = 4
        Me.txtProdBox1.Name = "txtProdBox1"
        Me.txtProdBox1.Size = New System.Drawing.Size(59, 20)
        Me.txtProdBox1.TabIndex = 14
        Me.txtProdBox1.Visible = False
        '
        'lblProduct
        '
        Me.lblProduct.AutoSize = True
        Me.lblProduct.Location = New System.Drawing.Point(6, 43)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(65, 13)
        Me.lblProduct.TabIndex = 13
        Me.lblProduct.Text = "Product Key"
        Me.lblProduct.Visible = False
        '
        'btnActivate
        '
        Me.btnActivate.Location = New System.Drawing.Point(386, 69)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(109, 46)
        Me.btnActivate.TabIndex = 18
        Me.btnActivate.Text = "Activate"
        Me.btnActivate.UseVisualStyleBackColor = True
        Me.btnActivate.Visible = False
        '
        'lblDash3
        '
        Me.lblDash3.AutoSize = True
        Me.lblDash3.Location = New System.Drawing.Point(309, 41)
        Me.lblDash3.Name = "lblDash3"
        Me.lblDash3.Size = New System.Drawing.Size(10, 13)
        Me.lblDash3.TabIndex = 21
        Me.lblDash3.Text = "-"
        Me.lblDash3.Visible = False
        '
        'lblDash2
        '
        Me.lblDash2.AutoSize = True
        Me.lblDash2.Location = New System.Drawing.Point(229, 41)
        Me.lblDash2.Name = "lblDash2"
        Me.lblDash2.Size = New System.Drawing.Size(10, 13)
        Me.lblDash2.TabIndex = 20
        Me.lblDash2.Text = "-"
        Me.lblDash2.Visible = False
        '
        'lblDash1
        '
        Me.lblDash1.AutoSize = True
        Me.lblDash1.Location = New System.Drawing.Point(149, 41)
        Me.lblDash1.Name = "lblDash1"
        Me.lblDash1.Size = New System.Drawing.Size(10, 13)
        Me.lblDash1.TabIndex = 19
        Me.lblDash1.Text = "-"
        Me.lblDash1.Visible = False
        '
        'btnValidate
        '
        Me.btnValidate.Location = New System.Drawing.Point(404, 37)
        Me.btnValidate.Name = "btnValidate"
        Me.btnValidate.Size = New System.Drawing.Size(59, 23)
        Me.btnValidate.TabIndex = 22
        Me.btnValidate.Text = "Validate"
        Me.btnValidate.UseVisualStyleBackColor = True
        Me.btnValidate.Visible = False
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Location = New System.Drawing.Point(90, 81)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(286, 20)
        Me.txtCompanyName.TabIndex = 24
        Me.txtCompanyName.Visible = False
        '
        'lblCompanyName
        '
        Me.lblCompanyName.AutoSize = True
        Me.lblCompanyName.Location = New System.Drawing.Point(6, 85)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(82, 13)
        Me.lblCompanyName.TabIndex = 23
        Me.lblCompanyName.Text = "Company Name"
        Me.lblCompanyName.Visible = False
        '
        'lblCompanyName2
        '
        Me.lblCompanyName2.AutoSize = True
        Me.lblCompanyName2.Location = New System.Drawing.Point(130, 147)
        Me.lblCompanyName2.Name = "lblCompanyName2"
        Me.lblCompanyName2.Size = New System.Drawing.Size(212, 13)
        Me.lblCompanyName2.TabIndex = 25
        Me.lblCompanyName2.Text = "(as it will appear on all reports in the system)"
        Me.lblCompanyName2.Visible = False
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(430, 121)
        Me.txtCode.Multiline = True
        Me.txtCode.Name = "txtCode"
        Me.txtCode.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtCode.Size = New System.Drawing.Size(55, 39)
        Me.txtCode.TabIndex = 26
        Me.txtCode.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(378, 121)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(46, 43)
        Me.ListBox1.TabIndex = 27
        Me.ListBox1.Visible = False
        '
        'lblLicense
        '
        Me.lblLicense.AutoSize = True
        Me.lblLicense.Location = New System.Drawing.Point(117, 38)
        Me.lblLicense.Name = "lblLicense"
        Me.lblLicense.Size = New System.Drawing.Size(71, 13)
        Me.lblLicense.TabIndex = 28
        Me.lblLicense.Text = "License Type"
        '
        'cmbLicense
        '
        Me.cmbLicense.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLicense.FormattingEnabled = True
        Me.cmbLicense.Location = New System.Drawing.Point(209, 35)
        Me.cmbLicense.Name = "cmbLicense"
        Me.cmbLicense.Size = New System.Drawing.Size(110, 21)
        Me.cmbLicense.TabIndex = 190
        '
        'txtCompanyAddress
        '
        Me.txtCompanyAddress.Location = New System.Drawing.Point(104, 106)
        Me.txtCompanyAddress.MaxLength = 50
        Me.txtCompanyAddress.Name = "txtCompanyAddress"
        Me.txtCompanyAddress.Size = New System.Drawing.Size(272, 20)
        Me.txtCompanyAddress.TabIndex = 192
        Me.txtCompanyAddress.Visible = False
        '
        'lblCompanyAddress
        '
        Me.lblCompanyAddress.AutoSize = True
        Me.lblCompanyAddress.Location = New System.Drawing.Point(6, 109)
        Me.lblCompanyAddress.Name = "lblCompanyAddress"
        Me.lblCompanyAddress.Size = New System.Drawing.Size(92, 13)
        Me.lblCompanyAddress.TabIndex = 191
        Me.lblCompanyAddress.Text = "Company Address"
        Me.lblCompanyAddress.Visible = False
        '
        'dgvCoy
        '
        Me.dgvCoy.AllowUserToAddRows = False
        Me.dgvCoy.AllowUserToDeleteRows = False
        Me.dgvCoy.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvCoy.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCoy.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmCoyName, Me.clmCoyAddr, Me.clmCoyCode})
        Me.dgvCoy.Location = New System.Drawing.Point(0, 66)
        Me.dgvCoy.Name = "dgvCoy"
        Me.dgvCoy.Size = New System.Drawing.Size(384, 195)
        Me.dgvCoy.TabIndex = 193
        Me.dgvCoy.Visible = False
        '
        'clmCoyName
        '
        Me.clmCoyName.HeaderText = "Company Name"
        Me.clmCoyName.Name = "clmCoyName"
        Me.clmCoyName.Width = 170
        '
        'clmCoyAddr
        '
        Me.clmCoyAddr.HeaderText = "Company Address"
        Me.clmCoyAddr.Name = "clmCoyAddr"
        Me.clmCoyAddr.Width = 170
        '
        'clmCoyCode
        '
        Me.clmCoyCode.HeaderText = "Company Code"
        Me.clmCoyCode.Name = "clmCoyCode"
        Me.clmCoyCode.ReadOnly = True
        Me.clmCoyCode.Visible = False
        '
        'frmFlexActivate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(501, 267)
        Me.Controls.Add(Me.dgvCoy)
        Me.Controls.Add(Me.txtCompanyAddress)
        Me.Controls.Add(Me.lblCompanyAddress)
        Me.Controls.Add(Me.cmbLicense)
        Me.Controls.Add(Me.lblLicense)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.lblCompanyName2)
        Me.Controls.Add(Me.txtCompanyName)
        Me.Controls.Add(Me.lblCompanyName)
        Me.Controls.Add(Me.btnValidate)
        Me.Controls.Add(Me.lblDash3)
        Me.Controls.Add(Me.lblDash2)
        Me.Controls.Add(Me.lblDash1)
        Me.Controls.Add(Me.btnActivate)
        Me.Controls.Add(Me.txtProdBox4)
        Me.Controls.Add(Me.txtProdBox3)
        Me.Controls.Add(Me.txtProdBox2)
        Me.Controls.Add(Me.txtProdBox1)
        Me.Controls.Add(Me.lblProduct)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFlexActivate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Please Activate Flex+ ERP Business Solution"
        CType(Me.dgvCoy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtProdBox4 As System.Windows.Forms.TextBox
    Friend WithEvents txtProdBox3 As System.Windows.Forms.TextBox
    Friend WithEvents txtProdBox2 As System.Windows.Forms.TextBox
    Friend WithEvents txtProdBox1 As System.Windows.Forms.TextBox
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents btnActivate As System.Windows.Forms.Button
    Friend WithEvents lblDash3 As System.Windows.Forms.Label
    Friend WithEvents lblDash2 As System.Windows.Forms.Label
    Friend WithEvents lblDash1 As System.Windows.Forms.Label
    Friend WithEvents btnValidate As System.Windows.Forms.Button
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents lblCompanyName2 As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents lblLicense As System.Windows.Forms.Label
    Friend WithEvents cmbLicense As System.Windows.Forms.ComboBox
    Friend WithEvents txtCompanyAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblCompanyAddress As System.Windows.Forms.Label
    Friend WithEvents dgvCoy As System.Windows.Forms.DataGridView
    Friend WithEvents clmCoyName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCoyAddr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCoyCode As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
