<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStudentList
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label
        Me.dgvStudents = New System.Windows.Forms.DataGridView
        Me.clmStudentNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmStudentName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmClass = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmSubClass = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDateOfBirth = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmSex = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmRegDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblCount = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        CType(Me.dgvStudents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(760, 24)
        Me.lblTitle.Text = "List of Students"
        '
        'dgvStudents
        '
        Me.dgvStudents.AllowUserToAddRows = False
        Me.dgvStudents.AllowUserToDeleteRows = False
        Me.dgvStudents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvStudents.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmStudentNo, Me.clmStudentName, Me.clmClass, Me.clmSubClass, Me.clmDateOfBirth, Me.clmSex, Me.clmRegDate})
        Me.dgvStudents.Location = New System.Drawing.Point(12, 40)
        Me.dgvStudents.Name = "dgvStudents"
        Me.dgvStudents.ReadOnly = True
        Me.dgvStudents.Size = New System.Drawing.Size(760, 380)
        Me.dgvStudents.TabIndex = 0
        '
        'columns
        '
        Me.clmStudentNo.HeaderText = "Student No"
        Me.clmStudentNo.Name = "clmStudentNo"
        Me.clmStudentName.HeaderText = "Student Name"
        Me.clmStudentName.Name = "clmStudentName"
        Me.clmStudentName.Width = 200
        Me.clmClass.HeaderText = "Class"
        Me.clmClass.Name = "clmClass"
        Me.clmSubClass.HeaderText = "Sub Class"
        Me.clmSubClass.Name = "clmSubClass"
        Me.clmDateOfBirth.HeaderText = "Date Of Birth"
        Me.clmDateOfBirth.Name = "clmDateOfBirth"
        Me.clmSex.HeaderText = "Sex"
        Me.clmSex.Name = "clmSex"
        Me.clmSex.Width = 60
        Me.clmRegDate.HeaderText = "Reg. Date"
        Me.clmRegDate.Name = "clmRegDate"
        '
        'lblCount
        '
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCount.Location = New System.Drawing.Point(12, 432)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(300, 20)
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Location = New System.Drawing.Point(596, 428)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(85, 28)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "Print"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(687, 428)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(85, 28)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        '
        'frmStudentList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 464)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.dgvStudents)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmStudentList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "List of Students"
        CType(Me.dgvStudents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents dgvStudents As System.Windows.Forms.DataGridView
    Friend WithEvents clmStudentNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStudentName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmClass As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSubClass As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDateOfBirth As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSex As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmRegDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
End Class
