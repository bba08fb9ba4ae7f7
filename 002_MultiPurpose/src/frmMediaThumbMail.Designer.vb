<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMediaThumbMail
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
        Me.UserControl1 = New System.Windows.Forms.UserControl()
        Me.lblAdd = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'UserControl1
        '
        Me.UserControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UserControl1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.UserControl1.Location = New System.Drawing.Point(12, 46)
        Me.UserControl1.Name = "UserControl1"
        Me.UserControl1.Size = New System.Drawing.Size(1010, 539)
        Me.UserControl1.TabIndex = 0
        '
        'lblAdd
        '
        Me.lblAdd.AutoSize = True
        Me.lblAdd.Location = New System.Drawing.Point(12, 16)
        Me.lblAdd.Name = "lblAdd"
        Me.lblAdd.Size = New System.Drawing.Size(58, 13)
        Me.lblAdd.TabIndex = 1
        Me.lblAdd.TabStop = True
        Me.lblAdd.Text = "Add Album"
        '
        'frmMediaThumbMail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1034, 597)
        Me.Controls.Add(Me.lblAdd)
        Me.Controls.Add(Me.UserControl1)
        Me.Name = "frmMediaThumbMail"
        Me.Text = "MediaPicture"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UserControl1 As System.Windows.Forms.UserControl
    Friend WithEvents lblAdd As System.Windows.Forms.LinkLabel
End Class
