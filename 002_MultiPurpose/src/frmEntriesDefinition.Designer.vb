<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEntriesDefinition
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbEntryType = New System.Windows.Forms.ComboBox()
        Me.dgvEntries = New System.Windows.Forms.DataGridView()
        Me.clmCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmExtra1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmExtra2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmExtra3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblExtra1 = New System.Windows.Forms.Label()
        Me.txtExtra1 = New System.Windows.Forms.TextBox()
        Me.lblExtra2 = New System.Windows.Forms.Label()
        Me.txtExtra2 = New System.Windows.Forms.TextBox()
        Me.lblExtra3 = New System.Windows.Forms.Label()
        Me.txtExtra3 = New System.Windows.Forms.TextBox()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.dgvEntries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Entry Type"
        '
        'cmbEntryType
        '
        Me.cmbEntryType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEntryType.Location = New System.Drawing.Point(110, 12)
        Me.cmbEntryType.Name = "cmbEntryType"
        Me.cmbEntryType.Size = New System.Drawing.Size(220, 21)
        Me.cmbEntryType.TabIndex = 0
        '
        'dgvEntries
        '
        Me.dgvEntries.AllowUserToAddRows = False
        Me.dgvEntries.AllowUserToDeleteRows = False
        Me.dgvEntries.ReadOnly = True
        Me.dgvEntries.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEntries.MultiSelect = False
        Me.dgvEntries.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmCode, Me.clmDesc, Me.clmExtra1, Me.clmExtra2, Me.clmExtra3})
        Me.dgvEntries.Location = New System.Drawing.Point(12, 42)
        Me.dgvEntries.Name = "dgvEntries"
        Me.dgvEntries.Size = New System.Drawing.Size(600, 220)
        Me.dgvEntries.TabIndex = 1
        '
        'grid columns
        '
        Me.clmCode.HeaderText = "Code"
        Me.clmCode.Name = "clmCode"
        Me.clmCode.Width = 90
        Me.clmDesc.HeaderText = "Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.Width = 200
        Me.clmExtra1.HeaderText = "Extra Info 1"
        Me.clmExtra1.Name = "clmExtra1"
        Me.clmExtra2.HeaderText = "Extra Info 2"
        Me.clmExtra2.Name = "clmExtra2"
        Me.clmExtra3.HeaderText = "Extra Info 3"
        Me.clmExtra3.Name = "clmExtra3"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 275)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Code"
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(110, 272)
        Me.txtCode.MaxLength = 50
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(150, 20)
        Me.txtCode.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 301)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(110, 298)
        Me.txtDescription.MaxLength = 250
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(300, 20)
        Me.txtDescription.TabIndex = 3
        '
        'lblExtra1
        '
        Me.lblExtra1.AutoSize = True
        Me.lblExtra1.Location = New System.Drawing.Point(12, 327)
        Me.lblExtra1.Name = "lblExtra1"
        Me.lblExtra1.Text = "Extra Info 1"
        '
        'txtExtra1
        '
        Me.txtExtra1.Location = New System.Drawing.Point(110, 324)
        Me.txtExtra1.MaxLength = 250
        Me.txtExtra1.Name = "txtExtra1"
        Me.txtExtra1.Size = New System.Drawing.Size(300, 20)
        Me.txtExtra1.TabIndex = 4
        '
        'lblExtra2
        '
        Me.lblExtra2.AutoSize = True
        Me.lblExtra2.Location = New System.Drawing.Point(12, 353)
        Me.lblExtra2.Name = "lblExtra2"
        Me.lblExtra2.Text = "Extra Info 2"
        '
        'txtExtra2
        '
        Me.txtExtra2.Location = New System.Drawing.Point(110, 350)
        Me.txtExtra2.MaxLength = 250
        Me.txtExtra2.Name = "txtExtra2"
        Me.txtExtra2.Size = New System.Drawing.Size(300, 20)
        Me.txtExtra2.TabIndex = 5
        '
        'lblExtra3
        '
        Me.lblExtra3.AutoSize = True
        Me.lblExtra3.Location = New System.Drawing.Point(12, 379)
        Me.lblExtra3.Name = "lblExtra3"
        Me.lblExtra3.Text = "Extra Info 3"
        '
        'txtExtra3
        '
        Me.txtExtra3.Location = New System.Drawing.Point(110, 376)
        Me.txtExtra3.MaxLength = 250
        Me.txtExtra3.Name = "txtExtra3"
        Me.txtExtra3.Size = New System.Drawing.Size(300, 20)
        Me.txtExtra3.TabIndex = 6
        '
        'buttons
        '
        Me.btnNew.Location = New System.Drawing.Point(290, 410)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 28)
        Me.btnNew.TabIndex = 7
        Me.btnNew.Text = "NEW"
        Me.btnSave.Location = New System.Drawing.Point(371, 410)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 28)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "SAVE"
        Me.btnDelete.Location = New System.Drawing.Point(452, 410)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 28)
        Me.btnDelete.TabIndex = 9
        Me.btnDelete.Text = "DELETE"
        Me.btnClose.Location = New System.Drawing.Point(533, 410)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 28)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "CLOSE"
        '
        'frmEntriesDefinition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 450)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.cmbEntryType, Me.dgvEntries, Me.Label2, Me.txtCode, Me.Label3, Me.txtDescription, Me.lblExtra1, Me.txtExtra1, Me.lblExtra2, Me.txtExtra2, Me.lblExtra3, Me.txtExtra3, Me.btnNew, Me.btnSave, Me.btnDelete, Me.btnClose})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmEntriesDefinition"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Entries Definition"
        CType(Me.dgvEntries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbEntryType As System.Windows.Forms.ComboBox
    Friend WithEvents dgvEntries As System.Windows.Forms.DataGridView
    Friend WithEvents clmCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmExtra1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmExtra2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmExtra3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblExtra1 As System.Windows.Forms.Label
    Friend WithEvents txtExtra1 As System.Windows.Forms.TextBox
    Friend WithEvents lblExtra2 As System.Windows.Forms.Label
    Friend WithEvents txtExtra2 As System.Windows.Forms.TextBox
    Friend WithEvents lblExtra3 As System.Windows.Forms.Label
    Friend WithEvents txtExtra3 As System.Windows.Forms.TextBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
