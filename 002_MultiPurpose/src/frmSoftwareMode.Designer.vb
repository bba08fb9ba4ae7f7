<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSoftwareMode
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
        Me.btnPDA = New System.Windows.Forms.Button
        Me.btnDesktop = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnPDA
        '
        Me.btnPDA.Location = New System.Drawing.Point(315, 83)
        Me.btnPDA.Name = "btnPDA"
        Me.btnPDA.Size = New System.Drawing.Size(205, 58)
        Me.btnPDA.TabIndex = 3
        Me.btnPDA.Text = "PDA"
        Me.btnPDA.UseVisualStyleBackColor = True
        '
        'btnDesktop
        '
        Me.btnDesktop.Location = New System.Drawing.Point(91, 83)
        Me.btnDesktop.Name = "btnDesktop"
        Me.btnDesktop.Size = New System.Drawing.Size(205, 58)
        Me.btnDesktop.TabIndex = 2
        Me.btnDesktop.Text = "DESKTOP"
        Me.btnDesktop.UseVisualStyleBackColor = True
        '
        'frmSoftwareMode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(625, 229)
        Me.Controls.Add(Me.btnPDA)
        Me.Controls.Add(Me.btnDesktop)
        Me.MaximizeBox = False
        Me.Name = "frmSoftwareMode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Software Mode"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPDA As System.Windows.Forms.Button
    Friend WithEvents btnDesktop As System.Windows.Forms.Button

End Class
