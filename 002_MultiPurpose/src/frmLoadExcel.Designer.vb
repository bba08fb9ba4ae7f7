<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoadExcel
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
        Me.lblFile = New System.Windows.Forms.Label
        Me.txtFile = New System.Windows.Forms.TextBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.dgvPreview = New System.Windows.Forms.DataGridView
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.btnLoad = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.fdExcel = New System.Windows.Forms.OpenFileDialog
        CType(Me.dgvPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFile
        '
        Me.lblFile.Location = New System.Drawing.Point(15, 18)
        Me.lblFile.AutoSize = True
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Text = "Excel File"
        '
        'txtFile
        '
        Me.txtFile.Location = New System.Drawing.Point(90, 15)
        Me.txtFile.Size = New System.Drawing.Size(460, 20)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.TabIndex = 0
        Me.txtFile.ReadOnly = True
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(560, 14)
        Me.btnBrowse.Size = New System.Drawing.Size(120, 23)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "Select File"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'dgvPreview
        '
        Me.dgvPreview.Location = New System.Drawing.Point(15, 50)
        Me.dgvPreview.Size = New System.Drawing.Size(665, 340)
        Me.dgvPreview.Name = "dgvPreview"
        Me.dgvPreview.TabIndex = 2
        Me.dgvPreview.AllowUserToAddRows = False
        Me.dgvPreview.AllowUserToDeleteRows = False
        Me.dgvPreview.ReadOnly = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(15, 400)
        Me.ProgressBar1.Size = New System.Drawing.Size(665, 15)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.TabIndex = 3
        Me.ProgressBar1.Visible = False
        '
        'btnLoad
        '
        Me.btnLoad.Location = New System.Drawing.Point(480, 430)
        Me.btnLoad.Size = New System.Drawing.Size(95, 23)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.TabIndex = 4
        Me.btnLoad.Text = "Load"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(585, 430)
        Me.btnClose.Size = New System.Drawing.Size(95, 23)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'fdExcel
        '
        '
        'frmLoadExcel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 470)
        Me.Controls.Add(Me.lblFile)
        Me.Controls.Add(Me.txtFile)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.dgvPreview)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmLoadExcel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Load from Excel"
        CType(Me.dgvPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents dgvPreview As System.Windows.Forms.DataGridView
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents fdExcel As System.Windows.Forms.OpenFileDialog
End Class
