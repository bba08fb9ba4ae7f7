<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashMgt
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblCashCode = New System.Windows.Forms.Label
        Me.txtCashCode = New System.Windows.Forms.TextBox
        Me.lblCashName = New System.Windows.Forms.Label
        Me.txtCashName = New System.Windows.Forms.TextBox
        Me.lblCurrency = New System.Windows.Forms.Label
        Me.cmbCurrency = New System.Windows.Forms.ComboBox
        Me.lblGlAccount = New System.Windows.Forms.Label
        Me.cmbGlAccount = New System.Windows.Forms.ComboBox
        Me.lblCaption = New System.Windows.Forms.Label
        Me.cmbCaption = New System.Windows.Forms.ComboBox
        Me.btnAction = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblCashCode
        '
        Me.lblCashCode.Location = New System.Drawing.Point(15, 18)
        Me.lblCashCode.AutoSize = True
        Me.lblCashCode.Name = "lblCashCode"
        Me.lblCashCode.Text = "Cash Code"
        '
        'txtCashCode
        '
        Me.txtCashCode.Location = New System.Drawing.Point(130, 15)
        Me.txtCashCode.Size = New System.Drawing.Size(150, 20)
        Me.txtCashCode.Name = "txtCashCode"
        Me.txtCashCode.TabIndex = 0
        '
        'lblCashName
        '
        Me.lblCashName.Location = New System.Drawing.Point(15, 48)
        Me.lblCashName.AutoSize = True
        Me.lblCashName.Name = "lblCashName"
        Me.lblCashName.Text = "Cash Account Name"
        '
        'txtCashName
        '
        Me.txtCashName.Location = New System.Drawing.Point(130, 45)
        Me.txtCashName.Size = New System.Drawing.Size(300, 20)
        Me.txtCashName.Name = "txtCashName"
        Me.txtCashName.TabIndex = 1
        '
        'lblCurrency
        '
        Me.lblCurrency.Location = New System.Drawing.Point(15, 78)
        Me.lblCurrency.AutoSize = True
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Text = "Currency"
        '
        'cmbCurrency
        '
        Me.cmbCurrency.Location = New System.Drawing.Point(130, 75)
        Me.cmbCurrency.Size = New System.Drawing.Size(200, 20)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.TabIndex = 2
        Me.cmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblGlAccount
        '
        Me.lblGlAccount.Location = New System.Drawing.Point(15, 108)
        Me.lblGlAccount.AutoSize = True
        Me.lblGlAccount.Name = "lblGlAccount"
        Me.lblGlAccount.Text = "GL Account"
        '
        'cmbGlAccount
        '
        Me.cmbGlAccount.Location = New System.Drawing.Point(130, 105)
        Me.cmbGlAccount.Size = New System.Drawing.Size(300, 20)
        Me.cmbGlAccount.Name = "cmbGlAccount"
        Me.cmbGlAccount.TabIndex = 3
        Me.cmbGlAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblCaption
        '
        Me.lblCaption.Location = New System.Drawing.Point(15, 138)
        Me.lblCaption.AutoSize = True
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Text = "Trans Ref Caption"
        '
        'cmbCaption
        '
        Me.cmbCaption.Location = New System.Drawing.Point(130, 135)
        Me.cmbCaption.Size = New System.Drawing.Size(200, 20)
        Me.cmbCaption.Name = "cmbCaption"
        Me.cmbCaption.TabIndex = 4
        Me.cmbCaption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCaption.Items.AddRange(New Object() {"No Caption", "Cheque Number", "Reference No", "Teller Number", "Transaction ID"})
        '
        'btnAction
        '
        Me.btnAction.Location = New System.Drawing.Point(130, 180)
        Me.btnAction.Size = New System.Drawing.Size(90, 23)
        Me.btnAction.Name = "btnAction"
        Me.btnAction.TabIndex = 5
        Me.btnAction.Text = "ADD"
        Me.btnAction.UseVisualStyleBackColor = True
        Me.btnAction.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(340, 180)
        Me.btnClose.Size = New System.Drawing.Size(90, 23)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmCashMgt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 250)
        Me.Controls.Add(Me.lblCashCode)
        Me.Controls.Add(Me.txtCashCode)
        Me.Controls.Add(Me.lblCashName)
        Me.Controls.Add(Me.txtCashName)
        Me.Controls.Add(Me.lblCurrency)
        Me.Controls.Add(Me.cmbCurrency)
        Me.Controls.Add(Me.lblGlAccount)
        Me.Controls.Add(Me.cmbGlAccount)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.cmbCaption)
        Me.Controls.Add(Me.btnAction)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmCashMgt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cash Account Management"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCashCode As System.Windows.Forms.Label
    Friend WithEvents txtCashCode As System.Windows.Forms.TextBox
    Friend WithEvents lblCashName As System.Windows.Forms.Label
    Friend WithEvents txtCashName As System.Windows.Forms.TextBox
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents lblGlAccount As System.Windows.Forms.Label
    Friend WithEvents cmbGlAccount As System.Windows.Forms.ComboBox
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents cmbCaption As System.Windows.Forms.ComboBox
    Friend WithEvents btnAction As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
