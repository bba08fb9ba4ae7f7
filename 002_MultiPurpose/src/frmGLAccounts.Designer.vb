<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGLAccounts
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
        Me.cmbCurrency = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtAccountName = New System.Windows.Forms.TextBox()
        Me.cmbAcctHead = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAcctCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnLookup = New System.Windows.Forms.Button()
        Me.btnAction = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnPeriodSummary = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LinkLoad = New System.Windows.Forms.LinkLabel()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnCloseHead = New System.Windows.Forms.Button()
        Me.btnActionHead = New System.Windows.Forms.Button()
        Me.txtAccountNameHead = New System.Windows.Forms.TextBox()
        Me.cmbSumAcct = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbAcctGroup = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAcctCodeHead = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.fdExcel = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbCurrency
        '
        Me.cmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrency.FormattingEnabled = True
        Me.cmbCurrency.Location = New System.Drawing.Point(111, 81)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Size = New System.Drawing.Size(140, 21)
        Me.cmbCurrency.TabIndex = 5
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(12, 85)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(49, 13)
        Me.Label27.TabIndex = 153
        Me.Label27.Text = "Currency"
        '
        'txtAccountName
        '
        Me.txtAccountName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAccountName.Location = New System.Drawing.Point(111, 34)
        Me.txtAccountName.MaxLength = 50
        Me.txtAccountName.Name = "txtAccountName"
        Me.txtAccountName.Size = New System.Drawing.Size(339, 20)
        Me.txtAccountName.TabIndex = 1
        '
        'cmbAcctHead
        '
        Me.cmbAcctHead.FormattingEnabled = True
        Me.cmbAcctHead.Location = New System.Drawing.Point(111, 57)
        Me.cmbAcctHead.Name = "cmbAcctHead"
        Me.cmbAcctHead.Size = New System.Drawing.Size(339, 21)
        Me.cmbAcctHead.Sorted = True
        Me.cmbAcctHead.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 13)
        Me.Label6.TabIndex = 150
        Me.Label6.Text = "Account Head"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 147
        Me.Label4.Text = "Account Name"
        '
        'txtAcctCode
        '
        Me.txtAcctCode.Location = New System.Drawing.Point(111, 11)
        Me.txtAcctCode.Name = "txtAcctCode"
        Me.txtAcctCode.Size = New System.Drawing.Size(122, 20)
        Me.txtAcctCode.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 141
        Me.Label1.Text = "Account Code"
        '
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(239, 9)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 158
        Me.btnLookup.Text = "---"
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'btnAction
        '
        Me.btnAction.Location = New System.Drawing.Point(103, 123)
        Me.btnAction.Name = "btnAction"
        Me.btnAction.Size = New System.Drawing.Size(68, 23)
        Me.btnAction.TabIndex = 7
        Me.btnAction.Text = "ADD"
        Me.btnAction.UseVisualStyleBackColor = True
        Me.btnAction.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(177, 123)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 23)
        Me.btnClose.TabIndex = 160
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnPeriodSummary
        '
        Me.btnPeriodSummary.Location = New System.Drawing.Point(251, 123)
        Me.btnPeriodSummary.Name = "btnPeriodSummary"
        Me.btnPeriodSummary.Size = New System.Drawing.Size(142, 23)
        Me.btnPeriodSummary.TabIndex = 161
        Me.btnPeriodSummary.Text = "Show Period Summary"
        Me.btnPeriodSummary.UseVisualStyleBackColor = True
        Me.btnPeriodSummary.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(481, 197)
        Me.TabControl1.TabIndex = 162
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.LinkLoad)
        Me.TabPage1.Controls.Add(Me.btnClose)
        Me.TabPage1.Controls.Add(Me.btnPeriodSummary)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtAcctCode)
        Me.TabPage1.Controls.Add(Me.btnAction)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.btnLookup)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.cmbCurrency)
        Me.TabPage1.Controls.Add(Me.cmbAcctHead)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.txtAccountName)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(473, 171)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Manage General Ledger Accounts"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'LinkLoad
        '
        Me.LinkLoad.AutoSize = True
        Me.LinkLoad.Location = New System.Drawing.Point(299, 14)
        Me.LinkLoad.Name = "LinkLoad"
        Me.LinkLoad.Size = New System.Drawing.Size(82, 13)
        Me.LinkLoad.TabIndex = 162
        Me.LinkLoad.TabStop = True
        Me.LinkLoad.Text = "Load from excel"
        Me.LinkLoad.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnCloseHead)
        Me.TabPage2.Controls.Add(Me.btnActionHead)
        Me.TabPage2.Controls.Add(Me.txtAccountNameHead)
        Me.TabPage2.Controls.Add(Me.cmbSumAcct)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.cmbAcctGroup)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.txtAcctCodeHead)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(473, 171)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Manage Account Heads"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnCloseHead
        '
        Me.btnCloseHead.Location = New System.Drawing.Point(261, 119)
        Me.btnCloseHead.Name = "btnCloseHead"
        Me.btnCloseHead.Size = New System.Drawing.Size(68, 23)
        Me.btnCloseHead.TabIndex = 172
        Me.btnCloseHead.Text = "Close"
        Me.btnCloseHead.UseVisualStyleBackColor = True
        '
        'btnActionHead
        '
        Me.btnActionHead.Location = New System.Drawing.Point(187, 119)
        Me.btnActionHead.Name = "btnActionHead"
        Me.btnActionHead.Size = New System.Drawing.Size(68, 23)
        Me.btnActionHead.TabIndex = 171
        Me.btnActionHead.Text = "ADD"
        Me.btnActionHead.UseVisualStyleBackColor = True
        Me.btnActionHead.Visible = False
        '
        'txtAccountNameHead
        '
        Me.txtAccountNameHead.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAccountNameHead.Location = New System.Drawing.Point(117, 33)
        Me.txtAccountNameHead.MaxLength = 50
        Me.txtAccountNameHead.Name = "txtAccountNameHead"
        Me.txtAccountNameHead.Size = New System.Drawing.Size(339, 20)
        Me.txtAccountNameHead.TabIndex = 164
        '
        'cmbSumAcct
        '
        Me.cmbSumAcct.FormattingEnabled = True
        Me.cmbSumAcct.Location = New System.Drawing.Point(117, 56)
        Me.cmbSumAcct.Name = "cmbSumAcct"
        Me.cmbSumAcct.Size = New System.Drawing.Size(339, 21)
        Me.cmbSumAcct.Sorted = True
        Me.cmbSumAcct.TabIndex = 165
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 13)
        Me.Label2.TabIndex = 170
        Me.Label2.Text = "Summary Account"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 169
        Me.Label3.Text = "Account Name"
        '
        'cmbAcctGroup
        '
        Me.cmbAcctGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAcctGroup.FormattingEnabled = True
        Me.cmbAcctGroup.Items.AddRange(New Object() {"Assets", "Expenses", "Income", "Liability"})
        Me.cmbAcctGroup.Location = New System.Drawing.Point(117, 80)
        Me.cmbAcctGroup.Name = "cmbAcctGroup"
        Me.cmbAcctGroup.Size = New System.Drawing.Size(115, 21)
        Me.cmbAcctGroup.TabIndex = 166
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 168
        Me.Label5.Text = "Account Group"
        '
        'txtAcctCodeHead
        '
        Me.txtAcctCodeHead.Location = New System.Drawing.Point(117, 10)
        Me.txtAcctCodeHead.Name = "txtAcctCodeHead"
        Me.txtAcctCodeHead.Size = New System.Drawing.Size(122, 20)
        Me.txtAcctCodeHead.TabIndex = 163
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 13)
        Me.Label7.TabIndex = 167
        Me.Label7.Text = "Account Code"
        '
        'fdExcel
        '
        Me.fdExcel.FileName = "OpenFileDialog1"
        '
        'frmGLAccounts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(495, 214)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmGLAccounts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "General Ledger Account Management"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtAccountName As System.Windows.Forms.TextBox
    Friend WithEvents cmbAcctHead As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAcctCode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents btnAction As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnPeriodSummary As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btnCloseHead As System.Windows.Forms.Button
    Friend WithEvents btnActionHead As System.Windows.Forms.Button
    Friend WithEvents txtAccountNameHead As System.Windows.Forms.TextBox
    Friend WithEvents cmbSumAcct As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbAcctGroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAcctCodeHead As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LinkLoad As System.Windows.Forms.LinkLabel
    Friend WithEvents fdExcel As System.Windows.Forms.OpenFileDialog
End Class
