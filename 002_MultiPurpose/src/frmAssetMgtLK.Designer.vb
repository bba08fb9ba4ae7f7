<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssetMgtLK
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmbclass = New System.Windows.Forms.ComboBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.dgvAsset = New System.Windows.Forms.DataGridView()
        Me.clmAssetNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPurchaseCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.radClass = New System.Windows.Forms.RadioButton()
        Me.radDescription = New System.Windows.Forms.RadioButton()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtAssetNumber = New System.Windows.Forms.TextBox()
        Me.radAssetNumber = New System.Windows.Forms.RadioButton()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.radDate = New System.Windows.Forms.RadioButton()
        Me.txtCostOfPurchase = New System.Windows.Forms.TextBox()
        Me.radCostOfPurchase = New System.Windows.Forms.RadioButton()
        CType(Me.dgvAsset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbclass
        '
        Me.cmbclass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbclass.Enabled = False
        Me.cmbclass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbclass.FormattingEnabled = True
        Me.cmbclass.Location = New System.Drawing.Point(155, 56)
        Me.cmbclass.Name = "cmbclass"
        Me.cmbclass.Size = New System.Drawing.Size(258, 21)
        Me.cmbclass.TabIndex = 235
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(604, 81)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 228
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvAsset
        '
        Me.dgvAsset.AllowUserToAddRows = False
        Me.dgvAsset.AllowUserToDeleteRows = False
        Me.dgvAsset.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvAsset.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAsset.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmAssetNumber, Me.clmDesc, Me.clmDate, Me.clmPurchaseCost})
        Me.dgvAsset.Location = New System.Drawing.Point(9, 124)
        Me.dgvAsset.Name = "dgvAsset"
        Me.dgvAsset.ReadOnly = True
        Me.dgvAsset.Size = New System.Drawing.Size(663, 359)
        Me.dgvAsset.TabIndex = 227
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
        Me.clmDesc.HeaderText = "Asset Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.ReadOnly = True
        Me.clmDesc.Width = 228
        '
        'clmDate
        '
        Me.clmDate.HeaderText = "Date Of Purchase"
        Me.clmDate.Name = "clmDate"
        Me.clmDate.ReadOnly = True
        Me.clmDate.Width = 120
        '
        'clmPurchaseCost
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmPurchaseCost.DefaultCellStyle = DataGridViewCellStyle1
        Me.clmPurchaseCost.HeaderText = "Cost Of Purchase"
        Me.clmPurchaseCost.Name = "clmPurchaseCost"
        Me.clmPurchaseCost.ReadOnly = True
        Me.clmPurchaseCost.Width = 150
        '
        'radClass
        '
        Me.radClass.AutoSize = True
        Me.radClass.Location = New System.Drawing.Point(9, 60)
        Me.radClass.Name = "radClass"
        Me.radClass.Size = New System.Drawing.Size(79, 17)
        Me.radClass.TabIndex = 226
        Me.radClass.TabStop = True
        Me.radClass.Text = "Asset Class"
        Me.radClass.UseVisualStyleBackColor = True
        '
        'radDescription
        '
        Me.radDescription.AutoSize = True
        Me.radDescription.Location = New System.Drawing.Point(9, 33)
        Me.radDescription.Name = "radDescription"
        Me.radDescription.Size = New System.Drawing.Size(107, 17)
        Me.radDescription.TabIndex = 225
        Me.radDescription.TabStop = True
        Me.radDescription.Text = "Asset Description"
        Me.radDescription.UseVisualStyleBackColor = True
        '
        'txtDescription
        '
        Me.txtDescription.Enabled = False
        Me.txtDescription.Location = New System.Drawing.Point(155, 33)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(258, 20)
        Me.txtDescription.TabIndex = 224
        '
        'txtAssetNumber
        '
        Me.txtAssetNumber.Enabled = False
        Me.txtAssetNumber.Location = New System.Drawing.Point(155, 9)
        Me.txtAssetNumber.Name = "txtAssetNumber"
        Me.txtAssetNumber.Size = New System.Drawing.Size(258, 20)
        Me.txtAssetNumber.TabIndex = 222
        '
        'radAssetNumber
        '
        Me.radAssetNumber.AutoSize = True
        Me.radAssetNumber.Location = New System.Drawing.Point(9, 10)
        Me.radAssetNumber.Name = "radAssetNumber"
        Me.radAssetNumber.Size = New System.Drawing.Size(91, 17)
        Me.radAssetNumber.TabIndex = 223
        Me.radAssetNumber.TabStop = True
        Me.radAssetNumber.Text = "Asset Number"
        Me.radAssetNumber.UseVisualStyleBackColor = True
        '
        'dtpDate
        '
        Me.dtpDate.Enabled = False
        Me.dtpDate.Location = New System.Drawing.Point(537, 34)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(135, 20)
        Me.dtpDate.TabIndex = 239
        '
        'radDate
        '
        Me.radDate.AutoSize = True
        Me.radDate.Location = New System.Drawing.Point(421, 36)
        Me.radDate.Name = "radDate"
        Me.radDate.Size = New System.Drawing.Size(108, 17)
        Me.radDate.TabIndex = 238
        Me.radDate.TabStop = True
        Me.radDate.Text = "Date of Purchase"
        Me.radDate.UseVisualStyleBackColor = True
        '
        'txtCostOfPurchase
        '
        Me.txtCostOfPurchase.Enabled = False
        Me.txtCostOfPurchase.Location = New System.Drawing.Point(537, 10)
        Me.txtCostOfPurchase.Name = "txtCostOfPurchase"
        Me.txtCostOfPurchase.Size = New System.Drawing.Size(135, 20)
        Me.txtCostOfPurchase.TabIndex = 237
        '
        'radCostOfPurchase
        '
        Me.radCostOfPurchase.AutoSize = True
        Me.radCostOfPurchase.Location = New System.Drawing.Point(421, 11)
        Me.radCostOfPurchase.Name = "radCostOfPurchase"
        Me.radCostOfPurchase.Size = New System.Drawing.Size(108, 17)
        Me.radCostOfPurchase.TabIndex = 236
        Me.radCostOfPurchase.TabStop = True
        Me.radCostOfPurchase.Text = "Cost Of Purchase"
        Me.radCostOfPurchase.UseVisualStyleBackColor = True
        '
        'frmAssetMgtLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(677, 494)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.radDate)
        Me.Controls.Add(Me.txtCostOfPurchase)
        Me.Controls.Add(Me.radCostOfPurchase)
        Me.Controls.Add(Me.cmbclass)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgvAsset)
        Me.Controls.Add(Me.radClass)
        Me.Controls.Add(Me.radDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtAssetNumber)
        Me.Controls.Add(Me.radAssetNumber)
        Me.Name = "frmAssetMgtLK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retrieve Information for Fixed Assets"
        CType(Me.dgvAsset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbclass As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvAsset As System.Windows.Forms.DataGridView
    Friend WithEvents radClass As System.Windows.Forms.RadioButton
    Friend WithEvents radDescription As System.Windows.Forms.RadioButton
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtAssetNumber As System.Windows.Forms.TextBox
    Friend WithEvents radAssetNumber As System.Windows.Forms.RadioButton
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents radDate As System.Windows.Forms.RadioButton
    Friend WithEvents txtCostOfPurchase As System.Windows.Forms.TextBox
    Friend WithEvents radCostOfPurchase As System.Windows.Forms.RadioButton
    Friend WithEvents clmAssetNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPurchaseCost As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
