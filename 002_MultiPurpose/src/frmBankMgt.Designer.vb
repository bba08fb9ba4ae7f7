<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBankMgt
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
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnAction = New System.Windows.Forms.Button
        Me.btnLookup = New System.Windows.Forms.Button
        Me.txtBankName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtBankCode = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtBankAcctNo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtBankAddress = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbAcctType = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbGlAccount = New System.Windows.Forms.ComboBox
        Me.lblGlAccount = New System.Windows.Forms.Label
        Me.cmbCurrency = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtAccountOffName = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtCOTRate = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbCaption = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(233, 278)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 23)
        Me.btnClose.TabIndex = 167
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnAction
        '
        Me.btnAction.Location = New System.Drawing.Point(159, 278)
        Me.btnAction.Name = "btnAction"
        Me.btnAction.Size = New System.Drawing.Size(68, 23)
        Me.btnAction.TabIndex = 163
        Me.btnAction.Text = "ADD"
        Me.btnAction.UseVisualStyleBackColor = True
        Me.btnAction.Visible = False
        '
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(252, 10)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 166
        Me.btnLookup.Text = "---"
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'txtBankName
        '
        Me.txtBankName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBankName.Location = New System.Drawing.Point(124, 35)
        Me.txtBankName.MaxLength = 50
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.Size = New System.Drawing.Size(316, 20)
        Me.txtBankName.TabIndex = 162
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 165
        Me.Label4.Text = "Bank Name"
        '
        'txtBankCode
        '
        Me.txtBankCode.Location = New System.Drawing.Point(124, 12)
        Me.txtBankCode.Name = "txtBankCode"
        Me.txtBankCode.Size = New System.Drawing.Size(122, 20)
        Me.txtBankCode.TabIndex = 161
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 164
        Me.Label1.Text = "Bank Code"
        '
        'txtBankAcctNo
        '
        Me.txtBankAcctNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBankAcctNo.Location = New System.Drawing.Point(124, 59)
        Me.txtBankAcctNo.MaxLength = 50
        Me.txtBankAcctNo.Name = "txtBankAcctNo"
        Me.txtBankAcctNo.Size = New System.Drawing.Size(237, 20)
        Me.txtBankAcctNo.TabIndex = 168
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 13)
        Me.Label2.TabIndex = 169
        Me.Label2.Text = "Bank Account Number"
        '
        'txtBankAddress
        '
        Me.txtBankAddress.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBankAddress.Location = New System.Drawing.Point(124, 83)
        Me.txtBankAddress.MaxLength = 250
        Me.txtBankAddress.Multiline = True
        Me.txtBankAddress.Name = "txtBankAddress"
        Me.txtBankAddress.Size = New System.Drawing.Size(237, 52)
        Me.txtBankAddress.TabIndex = 170
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 171
        Me.Label3.Text = "Bank Address"
        '
        'cmbAcctType
        '
        Me.cmbAcctType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAcctType.FormattingEnabled = True
        Me.cmbAcctType.Items.AddRange(New Object() {"Current", "Savings"})
        Me.cmbAcctType.Location = New System.Drawing.Point(124, 138)
        Me.cmbAcctType.Name = "cmbAcctType"
        Me.cmbAcctType.Size = New System.Drawing.Size(115, 21)
        Me.cmbAcctType.TabIndex = 172
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 141)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 173
        Me.Label5.Text = "Account Type"
        '
        'cmbGlAccount
        '
        Me.cmbGlAccount.BackColor = System.Drawing.SystemColors.Window
        Me.cmbGlAccount.FormattingEnabled = True
        Me.cmbGlAccount.Location = New System.Drawing.Point(124, 165)
        Me.cmbGlAccount.Name = "cmbGlAccount"
        Me.cmbGlAccount.Size = New System.Drawing.Size(242, 21)
        Me.cmbGlAccount.Sorted = True
        Me.cmbGlAccount.TabIndex = 175
        '
        'lblGlAccount
        '
        Me.lblGlAccount.AutoSize = True
        Me.lblGlAccount.Location = New System.Drawing.Point(6, 168)
        Me.lblGlAccount.Name = "lblGlAccount"
        Me.lblGlAccount.Size = New System.Drawing.Size(64, 13)
        Me.lblGlAccount.TabIndex = 174
        Me.lblGlAccount.Text = "GL Account"
        '
        'cmbCurrency
        '
        Me.cmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrency.FormattingEnabled = True
        Me.cmbCurrency.Location = New System.Drawing.Point(124, 191)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Size = New System.Drawing.Size(140, 21)
        Me.cmbCurrency.TabIndex = 176
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 194)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(49, 13)
        Me.Label27.TabIndex = 177
        Me.Label27.Text = "Currency"
        '
        'txtAccountOffName
        '
        Me.txtAccountOffName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAccountOffName.Location = New System.Drawing.Point(124, 218)
        Me.txtAccountOffName.MaxLength = 50
        Me.txtAccountOffName.Name = "txtAccountOffName"
        Me.txtAccountOffName.Size = New System.Drawing.Size(237, 20)
        Me.txtAccountOffName.TabIndex = 178
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 221)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 13)
        Me.Label6.TabIndex = 179
        Me.Label6.Text = "Name Of Accont Officer"
        '
        'txtCOTRate
        '
        Me.txtCOTRate.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCOTRate.Location = New System.Drawing.Point(302, 140)
        Me.txtCOTRate.MaxLength = 50
        Me.txtCOTRate.Name = "txtCOTRate"
        Me.txtCOTRate.Size = New System.Drawing.Size(59, 20)
        Me.txtCOTRate.TabIndex = 180
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(245, 144)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 181
        Me.Label7.Text = "COT Rate"
        '
        'cmbCaption
        '
        Me.cmbCaption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCaption.FormattingEnabled = True
        Me.cmbCaption.Items.AddRange(New Object() {"No Caption", "Cheque Number", "Reference No", "Teller Number", "Transaction ID"})
        Me.cmbCaption.Location = New System.Drawing.Point(124, 242)
        Me.cmbCaption.Name = "cmbCaption"
        Me.cmbCaption.Size = New System.Drawing.Size(150, 21)
        Me.cmbCaption.TabIndex = 182
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 245)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 13)
        Me.Label8.TabIndex = 183
        Me.Label8.Text = "Trans Ref Caption"
        '
        'frmBankMgt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(454, 309)
        Me.Controls.Add(Me.cmbCaption)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtCOTRate)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtAccountOffName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbCurrency)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.cmbGlAccount)
        Me.Controls.Add(Me.lblGlAccount)
        Me.Controls.Add(Me.cmbAcctType)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtBankAddress)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtBankAcctNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnAction)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.txtBankName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtBankCode)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmBankMgt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bank Management"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnAction As System.Windows.Forms.Button
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBankCode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBankAcctNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBankAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbAcctType As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbGlAccount As System.Windows.Forms.ComboBox
    Friend WithEvents lblGlAccount As System.Windows.Forms.Label
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtAccountOffName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCOTRate As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbCaption As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
