<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRepostPOSSales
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
        Me.btnProcess = New System.Windows.Forms.Button
        Me.cmbGLAccount = New System.Windows.Forms.ComboBox
        Me.lblGlAccount = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'btnProcess
        '
        Me.btnProcess.Location = New System.Drawing.Point(170, 74)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.Size = New System.Drawing.Size(205, 58)
        Me.btnProcess.TabIndex = 1
        Me.btnProcess.Text = "Process"
        Me.btnProcess.UseVisualStyleBackColor = True
        '
        'cmbGLAccount
        '
        Me.cmbGLAccount.FormattingEnabled = True
        Me.cmbGLAccount.Items.AddRange(New Object() {"", "ATM", "Bank", "Cash", "Cash / ATM", "Cash / Transfer", "Cheque", "Credit", "Gift Card", "Transfer"})
        Me.cmbGLAccount.Location = New System.Drawing.Point(148, 47)
        Me.cmbGLAccount.Name = "cmbGLAccount"
        Me.cmbGLAccount.Size = New System.Drawing.Size(295, 21)
        Me.cmbGLAccount.Sorted = True
        Me.cmbGLAccount.TabIndex = 289
        '
        'lblGlAccount
        '
        Me.lblGlAccount.AutoSize = True
        Me.lblGlAccount.Location = New System.Drawing.Point(22, 42)
        Me.lblGlAccount.Name = "lblGlAccount"
        Me.lblGlAccount.Size = New System.Drawing.Size(110, 26)
        Me.lblGlAccount.TabIndex = 290
        Me.lblGlAccount.Text = "GL Account for " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Empty Payment Mode"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(148, 16)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(295, 23)
        Me.ProgressBar1.TabIndex = 291
        Me.ProgressBar1.Visible = False
        '
        'frmRepostPOSSales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(454, 161)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.cmbGLAccount)
        Me.Controls.Add(Me.lblGlAccount)
        Me.Controls.Add(Me.btnProcess)
        Me.Name = "frmRepostPOSSales"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Repost POS Sales"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnProcess As System.Windows.Forms.Button
    Friend WithEvents cmbGLAccount As System.Windows.Forms.ComboBox
    Friend WithEvents lblGlAccount As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
