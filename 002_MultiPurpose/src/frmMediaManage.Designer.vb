<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMediaManage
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.lblSelect = New System.Windows.Forms.LinkLabel
        Me.btnAdd = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.UserControl1 = New System.Windows.Forms.UserControl
        Me.lblNext = New System.Windows.Forms.LinkLabel
        Me.lblPrev = New System.Windows.Forms.LinkLabel
        Me.lblNavInfo = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Title"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(57, 20)
        Me.txtTitle.MaxLength = 50
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(336, 20)
        Me.txtTitle.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Date"
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(57, 45)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(217, 20)
        Me.dtpDate.TabIndex = 184
        '
        'lblSelect
        '
        Me.lblSelect.AutoSize = True
        Me.lblSelect.Location = New System.Drawing.Point(12, 89)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(69, 13)
        Me.lblSelect.TabIndex = 185
        Me.lblSelect.TabStop = True
        Me.lblSelect.Text = "Select Folder"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(397, 20)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(50, 23)
        Me.btnAdd.TabIndex = 186
        Me.btnAdd.Text = "Update"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(685, 77)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(290, 23)
        Me.ProgressBar1.TabIndex = 199
        Me.ProgressBar1.Visible = False
        '
        'UserControl1
        '
        Me.UserControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UserControl1.AutoScroll = True
        Me.UserControl1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.UserControl1.Location = New System.Drawing.Point(3, 106)
        Me.UserControl1.Name = "UserControl1"
        Me.UserControl1.Size = New System.Drawing.Size(972, 381)
        Me.UserControl1.TabIndex = 1
        '
        'lblNext
        '
        Me.lblNext.AutoSize = True
        Me.lblNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNext.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lblNext.Location = New System.Drawing.Point(399, 87)
        Me.lblNext.Name = "lblNext"
        Me.lblNext.Size = New System.Drawing.Size(19, 13)
        Me.lblNext.TabIndex = 200
        Me.lblNext.TabStop = True
        Me.lblNext.Text = ">>"
        Me.lblNext.Visible = False
        '
        'lblPrev
        '
        Me.lblPrev.AutoSize = True
        Me.lblPrev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrev.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lblPrev.Location = New System.Drawing.Point(362, 87)
        Me.lblPrev.Name = "lblPrev"
        Me.lblPrev.Size = New System.Drawing.Size(19, 13)
        Me.lblPrev.TabIndex = 201
        Me.lblPrev.TabStop = True
        Me.lblPrev.Text = "<<"
        Me.lblPrev.Visible = False
        '
        'lblNavInfo
        '
        Me.lblNavInfo.AutoSize = True
        Me.lblNavInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNavInfo.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lblNavInfo.Location = New System.Drawing.Point(132, 87)
        Me.lblNavInfo.Name = "lblNavInfo"
        Me.lblNavInfo.Size = New System.Drawing.Size(19, 13)
        Me.lblNavInfo.TabIndex = 202
        Me.lblNavInfo.TabStop = True
        Me.lblNavInfo.Text = ">>"
        Me.lblNavInfo.Visible = False
        '
        'frmMediaManage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(980, 499)
        Me.Controls.Add(Me.lblNavInfo)
        Me.Controls.Add(Me.lblPrev)
        Me.Controls.Add(Me.lblNext)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lblSelect)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.UserControl1)
        Me.Name = "frmMediaManage"
        Me.Text = "MediaManage"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSelect As System.Windows.Forms.LinkLabel
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents UserControl1 As System.Windows.Forms.UserControl
    Friend WithEvents lblNext As System.Windows.Forms.LinkLabel
    Friend WithEvents lblPrev As System.Windows.Forms.LinkLabel
    Friend WithEvents lblNavInfo As System.Windows.Forms.LinkLabel
End Class
