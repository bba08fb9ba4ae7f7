<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssetComponentLK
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.radDate = New System.Windows.Forms.RadioButton()
        Me.txtCompCost = New System.Windows.Forms.TextBox()
        Me.radCompCost = New System.Windows.Forms.RadioButton()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.dgvComponent = New System.Windows.Forms.DataGridView()
        Me.clmCompNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAssetNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmCompCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.radDescription = New System.Windows.Forms.RadioButton()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtAssetNumber = New System.Windows.Forms.TextBox()
        Me.radAssetNumber = New System.Windows.Forms.RadioButton()
        Me.txtCompNumber = New System.Windows.Forms.TextBox()
        Me.radCompNumber = New System.Windows.Forms.RadioButton()
        CType(Me.dgvComponent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtpDate
        '
        Me.dtpDate.Enabled = False
        Me.dtpDate.Location = New System.Drawing.Point(607, 36)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(135, 20)
        Me.dtpDate.TabIndex = 251
        '
        'radDate
        '
        Me.radDate.AutoSize = True
        Me.radDate.Location = New System.Drawing.Point(491, 38)
        Me.radDate.Name = "radDate"
        Me.radDate.Size = New System.Drawing.Size(105, 17)
        Me.radDate.TabIndex = 250
        Me.radDate.TabStop = True
        Me.radDate.Text = "Component Date"
        Me.radDate.UseVisualStyleBackColor = True
        '
        'txtCompCost
        '
        Me.txtCompCost.Enabled = False
        Me.txtCompCost.Location = New System.Drawing.Point(607, 12)
        Me.txtCompCost.Name = "txtCompCost"
        Me.txtCompCost.Size = New System.Drawing.Size(135, 20)
        Me.txtCompCost.TabIndex = 249
        '
        'radCompCost
        '
        Me.radCompCost.AutoSize = True
        Me.radCompCost.Location = New System.Drawing.Point(491, 13)
        Me.radCompCost.Name = "radCompCost"
        Me.radCompCost.Size = New System.Drawing.Size(103, 17)
        Me.radCompCost.TabIndex = 248
        Me.radCompCost.TabStop = True
        Me.radCompCost.Text = "Component Cost"
        Me.radCompCost.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(674, 67)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 246
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvComponent
        '
        Me.dgvComponent.AllowUserToAddRows = False
        Me.dgvComponent.AllowUserToDeleteRows = False
        Me.dgvComponent.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvComponent.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvComponent.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmCompNumber, Me.clmAssetNumber, Me.clmDesc, Me.clmDate, Me.clmCompCost})
        Me.dgvComponent.Location = New System.Drawing.Point(12, 111)
        Me.dgvComponent.Name = "dgvComponent"
        Me.dgvComponent.ReadOnly = True
        Me.dgvComponent.Size = New System.Drawing.Size(792, 374)
        Me.dgvComponent.TabIndex = 245
        '
        'clmCompNumber
        '
        Me.clmCompNumber.HeaderText = "Component Number"
        Me.clmCompNumber.Name = "clmCompNumber"
        Me.clmCompNumber.ReadOnly = True
        Me.clmCompNumber.Width = 130
        '
        'clmAssetNumber
        '
        Me.clmAssetNumber.HeaderText = "Asset Number"
        Me.clmAssetNumber.Name = "clmAssetNumber"
        Me.clmAssetNumber.ReadOnly = True
        Me.clmAssetNumber.Width = 120
        '
        'clmDesc
        '
        Me.clmDesc.HeaderText = "Component Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.ReadOnly = True
        Me.clmDesc.Width = 228
        '
        'clmDate
        '
        Me.clmDate.HeaderText = "Component Date"
        Me.clmDate.Name = "clmDate"
        Me.clmDate.ReadOnly = True
        Me.clmDate.Width = 120
        '
        'clmCompCost
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmCompCost.DefaultCellStyle = DataGridViewCellStyle3
        Me.clmCompCost.HeaderText = "Component Cost"
        Me.clmCompCost.Name = "clmCompCost"
        Me.clmCompCost.ReadOnly = True
        Me.clmCompCost.Width = 150
        '
        'radDescription
        '
        Me.radDescription.AutoSize = True
        Me.radDescription.Location = New System.Drawing.Point(12, 59)
        Me.radDescription.Name = "radDescription"
        Me.radDescription.Size = New System.Drawing.Size(107, 17)
        Me.radDescription.TabIndex = 243
        Me.radDescription.TabStop = True
        Me.radDescription.Text = "Asset Description"
        Me.radDescription.UseVisualStyleBackColor = True
        '
        'txtDescription
        '
        Me.txtDescription.Enabled = False
        Me.txtDescription.Location = New System.Drawing.Point(158, 59)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(258, 20)
        Me.txtDescription.TabIndex = 242
        '
        'txtAssetNumber
        '
        Me.txtAssetNumber.Enabled = False
        Me.txtAssetNumber.Location = New System.Drawing.Point(158, 36)
        Me.txtAssetNumber.Name = "txtAssetNumber"
        Me.txtAssetNumber.Size = New System.Drawing.Size(258, 20)
        Me.txtAssetNumber.TabIndex = 240
        '
        'radAssetNumber
        '
        Me.radAssetNumber.AutoSize = True
        Me.radAssetNumber.Location = New System.Drawing.Point(12, 37)
        Me.radAssetNumber.Name = "radAssetNumber"
        Me.radAssetNumber.Size = New System.Drawing.Size(91, 17)
        Me.radAssetNumber.TabIndex = 241
        Me.radAssetNumber.TabStop = True
        Me.radAssetNumber.Text = "Asset Number"
        Me.radAssetNumber.UseVisualStyleBackColor = True
        '
        'txtCompNumber
        '
        Me.txtCompNumber.Enabled = False
        Me.txtCompNumber.Location = New System.Drawing.Point(158, 14)
        Me.txtCompNumber.Name = "txtCompNumber"
        Me.txtCompNumber.Size = New System.Drawing.Size(258, 20)
        Me.txtCompNumber.TabIndex = 252
        '
        'radCompNumber
        '
        Me.radCompNumber.AutoSize = True
        Me.radCompNumber.Location = New System.Drawing.Point(12, 15)
        Me.radCompNumber.Name = "radCompNumber"
        Me.radCompNumber.Size = New System.Drawing.Size(119, 17)
        Me.radCompNumber.TabIndex = 253
        Me.radCompNumber.TabStop = True
        Me.radCompNumber.Text = "Component Number"
        Me.radCompNumber.UseVisualStyleBackColor = True
        '
        'frmAssetComponentLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(808, 491)
        Me.Controls.Add(Me.txtCompNumber)
        Me.Controls.Add(Me.radCompNumber)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.radDate)
        Me.Controls.Add(Me.txtCompCost)
        Me.Controls.Add(Me.radCompCost)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgvComponent)
        Me.Controls.Add(Me.radDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtAssetNumber)
        Me.Controls.Add(Me.radAssetNumber)
        Me.Name = "frmAssetComponentLK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retrieve Information for Fixed Asset Components"
        CType(Me.dgvComponent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents radDate As System.Windows.Forms.RadioButton
    Friend WithEvents txtCompCost As System.Windows.Forms.TextBox
    Friend WithEvents radCompCost As System.Windows.Forms.RadioButton
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvComponent As System.Windows.Forms.DataGridView
    Friend WithEvents radDescription As System.Windows.Forms.RadioButton
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtAssetNumber As System.Windows.Forms.TextBox
    Friend WithEvents radAssetNumber As System.Windows.Forms.RadioButton
    Friend WithEvents txtCompNumber As System.Windows.Forms.TextBox
    Friend WithEvents radCompNumber As System.Windows.Forms.RadioButton
    Friend WithEvents clmCompNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAssetNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCompCost As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
