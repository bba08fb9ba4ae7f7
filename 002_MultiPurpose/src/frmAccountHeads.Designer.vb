<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccountHeads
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
        Me.txtAccountNameHead = New System.Windows.Forms.TextBox
        Me.cmbSumAcct = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbAcctGroup = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtAcctCodeHead = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnCloseHead = New System.Windows.Forms.Button
        Me.btnActionHead = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtAccountNameHead
        '
        Me.txtAccountNameHead.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAccountNameHead.Location = New System.Drawing.Point(106, 35)
        Me.txtAccountNameHead.MaxLength = 50
        Me.txtAccountNameHead.Name = "txtAccountNameHead"
        Me.txtAccountNameHead.Size = New System.Drawing.Size(339, 20)
        Me.txtAccountNameHead.TabIndex = 152
        '
        'cmbSumAcct
        '
        Me.cmbSumAcct.FormattingEnabled = True
        Me.cmbSumAcct.Location = New System.Drawing.Point(106, 58)
        Me.cmbSumAcct.Name = "cmbSumAcct"
        Me.cmbSumAcct.Size = New System.Drawing.Size(339, 21)
        Me.cmbSumAcct.Sorted = True
        Me.cmbSumAcct.TabIndex = 153
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 13)
        Me.Label6.TabIndex = 158
        Me.Label6.Text = "Summary Account"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 157
        Me.Label4.Text = "Account Name"
        '
        'cmbAcctGroup
        '
        Me.cmbAcctGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAcctGroup.FormattingEnabled = True
        Me.cmbAcctGroup.Items.AddRange(New Object() {"Assets", "Expenses", "Income", "Liability"})
        Me.cmbAcctGroup.Location = New System.Drawing.Point(106, 82)
        Me.cmbAcctGroup.Name = "cmbAcctGroup"
        Me.cmbAcctGroup.Size = New System.Drawing.Size(115, 21)
        Me.cmbAcctGroup.TabIndex = 154
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 156
        Me.Label2.Text = "Account Group"
        '
        'txtAcctCodeHead
        '
        Me.txtAcctCodeHead.Location = New System.Drawing.Point(106, 12)
        Me.txtAcctCodeHead.Name = "txtAcctCodeHead"
        Me.txtAcctCodeHead.Size = New System.Drawing.Size(122, 20)
        Me.txtAcctCodeHead.TabIndex = 151
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 155
        Me.Label1.Text = "Account Code"
        '
        'btnCloseHead
        '
        Me.btnCloseHead.Location = New System.Drawing.Point(250, 121)
        Me.btnCloseHead.Name = "btnCloseHead"
        Me.btnCloseHead.Size = New System.Drawing.Size(68, 23)
        Me.btnCloseHead.TabIndex = 162
        Me.btnCloseHead.Text = "Close"
        Me.btnCloseHead.UseVisualStyleBackColor = True
        '
        'btnActionHead
        '
        Me.btnActionHead.Location = New System.Drawing.Point(176, 121)
        Me.btnActionHead.Name = "btnActionHead"
        Me.btnActionHead.Size = New System.Drawing.Size(68, 23)
        Me.btnActionHead.TabIndex = 161
        Me.btnActionHead.Text = "ADD"
        Me.btnActionHead.UseVisualStyleBackColor = True
        Me.btnActionHead.Visible = False
        '
        'frmAccountHeads
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(451, 153)
        Me.Controls.Add(Me.btnCloseHead)
        Me.Controls.Add(Me.btnActionHead)
        Me.Controls.Add(Me.txtAccountNameHead)
        Me.Controls.Add(Me.cmbSumAcct)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbAcctGroup)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtAcctCodeHead)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.Name = "frmAccountHeads"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Account Heads Management"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtAccountNameHead As System.Windows.Forms.TextBox
    Friend WithEvents cmbSumAcct As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbAcctGroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAcctCodeHead As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCloseHead As System.Windows.Forms.Button
    Friend WithEvents btnActionHead As System.Windows.Forms.Button
End Class
