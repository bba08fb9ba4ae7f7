<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGLAccountsLK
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtAcctName = New System.Windows.Forms.TextBox
        Me.txtAcctCode = New System.Windows.Forms.TextBox
        Me.radAcctName = New System.Windows.Forms.RadioButton
        Me.radAccountCode = New System.Windows.Forms.RadioButton
        Me.Label18 = New System.Windows.Forms.Label
        Me.lvwGLAccount = New System.Windows.Forms.ListView
        Me.clmAcctNo = New System.Windows.Forms.ColumnHeader
        Me.clmAcctName = New System.Windows.Forms.ColumnHeader
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(336, 66)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 23)
        Me.btnClose.TabIndex = 161
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtAcctName)
        Me.GroupBox1.Controls.Add(Me.btnClose)
        Me.GroupBox1.Controls.Add(Me.txtAcctCode)
        Me.GroupBox1.Controls.Add(Me.radAcctName)
        Me.GroupBox1.Controls.Add(Me.radAccountCode)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(412, 109)
        Me.GroupBox1.TabIndex = 163
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GL Account Search"
        '
        'txtAcctName
        '
        Me.txtAcctName.Enabled = False
        Me.txtAcctName.Location = New System.Drawing.Point(152, 65)
        Me.txtAcctName.Name = "txtAcctName"
        Me.txtAcctName.Size = New System.Drawing.Size(162, 20)
        Me.txtAcctName.TabIndex = 5
        '
        'txtAcctCode
        '
        Me.txtAcctCode.Enabled = False
        Me.txtAcctCode.Location = New System.Drawing.Point(152, 40)
        Me.txtAcctCode.Name = "txtAcctCode"
        Me.txtAcctCode.Size = New System.Drawing.Size(162, 20)
        Me.txtAcctCode.TabIndex = 4
        '
        'radAcctName
        '
        Me.radAcctName.AutoSize = True
        Me.radAcctName.Location = New System.Drawing.Point(6, 66)
        Me.radAcctName.Name = "radAcctName"
        Me.radAcctName.Size = New System.Drawing.Size(113, 17)
        Me.radAcctName.TabIndex = 2
        Me.radAcctName.TabStop = True
        Me.radAcctName.Text = "GL Account Name"
        Me.radAcctName.UseVisualStyleBackColor = True
        '
        'radAccountCode
        '
        Me.radAccountCode.AutoSize = True
        Me.radAccountCode.Location = New System.Drawing.Point(6, 41)
        Me.radAccountCode.Name = "radAccountCode"
        Me.radAccountCode.Size = New System.Drawing.Size(110, 17)
        Me.radAccountCode.TabIndex = 1
        Me.radAccountCode.TabStop = True
        Me.radAccountCode.Text = "GL Account Code"
        Me.radAccountCode.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 22)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(71, 15)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Search By"
        '
        'lvwGLAccount
        '
        Me.lvwGLAccount.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmAcctNo, Me.clmAcctName})
        Me.lvwGLAccount.FullRowSelect = True
        Me.lvwGLAccount.GridLines = True
        Me.lvwGLAccount.HoverSelection = True
        Me.lvwGLAccount.Location = New System.Drawing.Point(12, 124)
        Me.lvwGLAccount.Name = "lvwGLAccount"
        Me.lvwGLAccount.Size = New System.Drawing.Size(404, 388)
        Me.lvwGLAccount.TabIndex = 162
        Me.lvwGLAccount.UseCompatibleStateImageBehavior = False
        Me.lvwGLAccount.View = System.Windows.Forms.View.Details
        '
        'clmAcctNo
        '
        Me.clmAcctNo.Text = "Account Code"
        Me.clmAcctNo.Width = 100
        '
        'clmAcctName
        '
        Me.clmAcctName.Text = "Account Name"
        Me.clmAcctName.Width = 302
        '
        'frmGLAccountsLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 520)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lvwGLAccount)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGLAccountsLK"
        Me.Text = "Retrieve General Ledger Account Information"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAcctName As System.Windows.Forms.TextBox
    Friend WithEvents txtAcctCode As System.Windows.Forms.TextBox
    Friend WithEvents radAcctName As System.Windows.Forms.RadioButton
    Friend WithEvents radAccountCode As System.Windows.Forms.RadioButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lvwGLAccount As System.Windows.Forms.ListView
    Friend WithEvents clmAcctNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmAcctName As System.Windows.Forms.ColumnHeader
End Class
