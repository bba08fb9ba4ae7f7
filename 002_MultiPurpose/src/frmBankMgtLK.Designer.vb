<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBankMgtLK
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
        Me.txtBankName = New System.Windows.Forms.TextBox
        Me.BankCode = New System.Windows.Forms.TextBox
        Me.radBankName = New System.Windows.Forms.RadioButton
        Me.radBankCode = New System.Windows.Forms.RadioButton
        Me.Label18 = New System.Windows.Forms.Label
        Me.lvwBankMgt = New System.Windows.Forms.ListView
        Me.clmBankCode = New System.Windows.Forms.ColumnHeader
        Me.clmBankName = New System.Windows.Forms.ColumnHeader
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
        Me.GroupBox1.Controls.Add(Me.txtBankName)
        Me.GroupBox1.Controls.Add(Me.btnClose)
        Me.GroupBox1.Controls.Add(Me.BankCode)
        Me.GroupBox1.Controls.Add(Me.radBankName)
        Me.GroupBox1.Controls.Add(Me.radBankCode)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(412, 109)
        Me.GroupBox1.TabIndex = 163
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Bank Search"
        '
        'txtBankName
        '
        Me.txtBankName.Enabled = False
        Me.txtBankName.Location = New System.Drawing.Point(152, 65)
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.Size = New System.Drawing.Size(162, 20)
        Me.txtBankName.TabIndex = 5
        '
        'BankCode
        '
        Me.BankCode.Enabled = False
        Me.BankCode.Location = New System.Drawing.Point(152, 40)
        Me.BankCode.Name = "BankCode"
        Me.BankCode.Size = New System.Drawing.Size(162, 20)
        Me.BankCode.TabIndex = 4
        '
        'radBankName
        '
        Me.radBankName.AutoSize = True
        Me.radBankName.Location = New System.Drawing.Point(6, 66)
        Me.radBankName.Name = "radBankName"
        Me.radBankName.Size = New System.Drawing.Size(81, 17)
        Me.radBankName.TabIndex = 2
        Me.radBankName.TabStop = True
        Me.radBankName.Text = "Bank Name"
        Me.radBankName.UseVisualStyleBackColor = True
        '
        'radBankCode
        '
        Me.radBankCode.AutoSize = True
        Me.radBankCode.Location = New System.Drawing.Point(6, 41)
        Me.radBankCode.Name = "radBankCode"
        Me.radBankCode.Size = New System.Drawing.Size(78, 17)
        Me.radBankCode.TabIndex = 1
        Me.radBankCode.TabStop = True
        Me.radBankCode.Text = "Bank Code"
        Me.radBankCode.UseVisualStyleBackColor = True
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
        'lvwBankMgt
        '
        Me.lvwBankMgt.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmBankCode, Me.clmBankName})
        Me.lvwBankMgt.FullRowSelect = True
        Me.lvwBankMgt.GridLines = True
        Me.lvwBankMgt.HoverSelection = True
        Me.lvwBankMgt.Location = New System.Drawing.Point(12, 124)
        Me.lvwBankMgt.Name = "lvwBankMgt"
        Me.lvwBankMgt.Size = New System.Drawing.Size(404, 388)
        Me.lvwBankMgt.TabIndex = 162
        Me.lvwBankMgt.UseCompatibleStateImageBehavior = False
        Me.lvwBankMgt.View = System.Windows.Forms.View.Details
        '
        'clmBankCode
        '
        Me.clmBankCode.Text = "Bank Code"
        Me.clmBankCode.Width = 100
        '
        'clmBankName
        '
        Me.clmBankName.Text = "Bank Name"
        Me.clmBankName.Width = 302
        '
        'frmBankMgtLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 520)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lvwBankMgt)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBankMgtLK"
        Me.Text = "Manage Banks for General Ledger"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents BankCode As System.Windows.Forms.TextBox
    Friend WithEvents radBankName As System.Windows.Forms.RadioButton
    Friend WithEvents radBankCode As System.Windows.Forms.RadioButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lvwBankMgt As System.Windows.Forms.ListView
    Friend WithEvents clmBankCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmBankName As System.Windows.Forms.ColumnHeader
End Class
