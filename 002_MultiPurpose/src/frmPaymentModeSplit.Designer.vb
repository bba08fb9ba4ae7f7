<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaymentModeSplit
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
        Me.lblMode1 = New System.Windows.Forms.Label()
        Me.txtMode1 = New System.Windows.Forms.TextBox()
        Me.txtMode2 = New System.Windows.Forms.TextBox()
        Me.lblMode2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTotalAmount = New System.Windows.Forms.Label()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblMode1
        '
        Me.lblMode1.AutoSize = True
        Me.lblMode1.Location = New System.Drawing.Point(12, 45)
        Me.lblMode1.Name = "lblMode1"
        Me.lblMode1.Size = New System.Drawing.Size(39, 13)
        Me.lblMode1.TabIndex = 0
        Me.lblMode1.Text = "Label1"
        '
        'txtMode1
        '
        Me.txtMode1.Location = New System.Drawing.Point(88, 43)
        Me.txtMode1.Name = "txtMode1"
        Me.txtMode1.Size = New System.Drawing.Size(167, 20)
        Me.txtMode1.TabIndex = 1
        '
        'txtMode2
        '
        Me.txtMode2.Location = New System.Drawing.Point(88, 69)
        Me.txtMode2.Name = "txtMode2"
        Me.txtMode2.Size = New System.Drawing.Size(167, 20)
        Me.txtMode2.TabIndex = 3
        '
        'lblMode2
        '
        Me.lblMode2.AutoSize = True
        Me.lblMode2.Location = New System.Drawing.Point(12, 71)
        Me.lblMode2.Name = "lblMode2"
        Me.lblMode2.Size = New System.Drawing.Size(39, 13)
        Me.lblMode2.TabIndex = 2
        Me.lblMode2.Text = "Label2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Total AMount"
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.AutoSize = True
        Me.lblTotalAmount.Location = New System.Drawing.Point(109, 18)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(13, 13)
        Me.lblTotalAmount.TabIndex = 5
        Me.lblTotalAmount.Text = "0"
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(124, 107)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 23)
        Me.btnSubmit.TabIndex = 6
        Me.btnSubmit.Text = "Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'frmPaymentModeSplit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(301, 155)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.lblTotalAmount)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtMode2)
        Me.Controls.Add(Me.lblMode2)
        Me.Controls.Add(Me.txtMode1)
        Me.Controls.Add(Me.lblMode1)
        Me.Name = "frmPaymentModeSplit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Payent Mode"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMode1 As System.Windows.Forms.Label
    Friend WithEvents txtMode1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMode2 As System.Windows.Forms.TextBox
    Friend WithEvents lblMode2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTotalAmount As System.Windows.Forms.Label
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
End Class
