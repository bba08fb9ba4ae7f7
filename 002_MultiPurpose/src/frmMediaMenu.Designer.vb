<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMediaMenu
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
        Me.btnPicture = New System.Windows.Forms.Button()
        Me.btnAudio = New System.Windows.Forms.Button()
        Me.btnVideo = New System.Windows.Forms.Button()
        Me.btnDocument = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnPicture
        '
        Me.btnPicture.Location = New System.Drawing.Point(63, 60)
        Me.btnPicture.Name = "btnPicture"
        Me.btnPicture.Size = New System.Drawing.Size(150, 94)
        Me.btnPicture.TabIndex = 0
        Me.btnPicture.Text = "Pictures"
        Me.btnPicture.UseVisualStyleBackColor = True
        '
        'btnAudio
        '
        Me.btnAudio.Location = New System.Drawing.Point(311, 60)
        Me.btnAudio.Name = "btnAudio"
        Me.btnAudio.Size = New System.Drawing.Size(150, 94)
        Me.btnAudio.TabIndex = 1
        Me.btnAudio.Text = "Audios"
        Me.btnAudio.UseVisualStyleBackColor = True
        '
        'btnVideo
        '
        Me.btnVideo.Location = New System.Drawing.Point(63, 182)
        Me.btnVideo.Name = "btnVideo"
        Me.btnVideo.Size = New System.Drawing.Size(150, 94)
        Me.btnVideo.TabIndex = 2
        Me.btnVideo.Text = "Videos"
        Me.btnVideo.UseVisualStyleBackColor = True
        '
        'btnDocument
        '
        Me.btnDocument.Location = New System.Drawing.Point(311, 182)
        Me.btnDocument.Name = "btnDocument"
        Me.btnDocument.Size = New System.Drawing.Size(150, 94)
        Me.btnDocument.TabIndex = 3
        Me.btnDocument.Text = "Documents"
        Me.btnDocument.UseVisualStyleBackColor = True
        '
        'frmMediaMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(631, 288)
        Me.Controls.Add(Me.btnDocument)
        Me.Controls.Add(Me.btnVideo)
        Me.Controls.Add(Me.btnAudio)
        Me.Controls.Add(Me.btnPicture)
        Me.Name = "frmMediaMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Meida Management Home"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPicture As System.Windows.Forms.Button
    Friend WithEvents btnAudio As System.Windows.Forms.Button
    Friend WithEvents btnVideo As System.Windows.Forms.Button
    Friend WithEvents btnDocument As System.Windows.Forms.Button
End Class
