<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockItemLK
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
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.txtItemCode = New System.Windows.Forms.TextBox
        Me.radItemCode = New System.Windows.Forms.RadioButton
        Me.radDescription = New System.Windows.Forms.RadioButton
        Me.radItemSubGroup = New System.Windows.Forms.RadioButton
        Me.radItemGroup = New System.Windows.Forms.RadioButton
        Me.radItemType = New System.Windows.Forms.RadioButton
        Me.cmbItemGroup = New System.Windows.Forms.ComboBox
        Me.cmbItemSubGroup = New System.Windows.Forms.ComboBox
        Me.cmbItemType = New System.Windows.Forms.ComboBox
        Me.dgvStock = New System.Windows.Forms.DataGridView
        Me.clmItemCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmItemDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmPaymentMode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmUnitOfMeasure = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmAltUnitOfMeasure = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.dgvStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDescription
        '
        Me.txtDescription.Enabled = False
        Me.txtDescription.Location = New System.Drawing.Point(152, 36)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(217, 45)
        Me.txtDescription.TabIndex = 174
        '
        'txtItemCode
        '
        Me.txtItemCode.Enabled = False
        Me.txtItemCode.Location = New System.Drawing.Point(152, 12)
        Me.txtItemCode.Name = "txtItemCode"
        Me.txtItemCode.Size = New System.Drawing.Size(162, 20)
        Me.txtItemCode.TabIndex = 170
        '
        'radItemCode
        '
        Me.radItemCode.AutoSize = True
        Me.radItemCode.Location = New System.Drawing.Point(6, 13)
        Me.radItemCode.Name = "radItemCode"
        Me.radItemCode.Size = New System.Drawing.Size(73, 17)
        Me.radItemCode.TabIndex = 172
        Me.radItemCode.TabStop = True
        Me.radItemCode.Text = "Item Code"
        Me.radItemCode.UseVisualStyleBackColor = True
        '
        'radDescription
        '
        Me.radDescription.AutoSize = True
        Me.radDescription.Location = New System.Drawing.Point(6, 53)
        Me.radDescription.Name = "radDescription"
        Me.radDescription.Size = New System.Drawing.Size(78, 17)
        Me.radDescription.TabIndex = 175
        Me.radDescription.TabStop = True
        Me.radDescription.Text = "Description"
        Me.radDescription.UseVisualStyleBackColor = True
        '
        'radItemSubGroup
        '
        Me.radItemSubGroup.AutoSize = True
        Me.radItemSubGroup.Location = New System.Drawing.Point(383, 56)
        Me.radItemSubGroup.Name = "radItemSubGroup"
        Me.radItemSubGroup.Size = New System.Drawing.Size(99, 17)
        Me.radItemSubGroup.TabIndex = 190
        Me.radItemSubGroup.TabStop = True
        Me.radItemSubGroup.Text = "Item Sub Group"
        Me.radItemSubGroup.UseVisualStyleBackColor = True
        '
        'radItemGroup
        '
        Me.radItemGroup.AutoSize = True
        Me.radItemGroup.Location = New System.Drawing.Point(383, 35)
        Me.radItemGroup.Name = "radItemGroup"
        Me.radItemGroup.Size = New System.Drawing.Size(77, 17)
        Me.radItemGroup.TabIndex = 189
        Me.radItemGroup.TabStop = True
        Me.radItemGroup.Text = "Item Group"
        Me.radItemGroup.UseVisualStyleBackColor = True
        '
        'radItemType
        '
        Me.radItemType.AutoSize = True
        Me.radItemType.Location = New System.Drawing.Point(383, 16)
        Me.radItemType.Name = "radItemType"
        Me.radItemType.Size = New System.Drawing.Size(72, 17)
        Me.radItemType.TabIndex = 188
        Me.radItemType.TabStop = True
        Me.radItemType.Text = "Item Type"
        Me.radItemType.UseVisualStyleBackColor = True
        '
        'cmbItemGroup
        '
        Me.cmbItemGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbItemGroup.Enabled = False
        Me.cmbItemGroup.FormattingEnabled = True
        Me.cmbItemGroup.Location = New System.Drawing.Point(489, 34)
        Me.cmbItemGroup.Name = "cmbItemGroup"
        Me.cmbItemGroup.Size = New System.Drawing.Size(119, 21)
        Me.cmbItemGroup.TabIndex = 186
        '
        'cmbItemSubGroup
        '
        Me.cmbItemSubGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbItemSubGroup.Enabled = False
        Me.cmbItemSubGroup.FormattingEnabled = True
        Me.cmbItemSubGroup.Location = New System.Drawing.Point(489, 55)
        Me.cmbItemSubGroup.Name = "cmbItemSubGroup"
        Me.cmbItemSubGroup.Size = New System.Drawing.Size(264, 21)
        Me.cmbItemSubGroup.Sorted = True
        Me.cmbItemSubGroup.TabIndex = 187
        '
        'cmbItemType
        '
        Me.cmbItemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbItemType.Enabled = False
        Me.cmbItemType.FormattingEnabled = True
        Me.cmbItemType.Items.AddRange(New Object() {"Merchandise"})
        Me.cmbItemType.Location = New System.Drawing.Point(489, 13)
        Me.cmbItemType.Name = "cmbItemType"
        Me.cmbItemType.Size = New System.Drawing.Size(119, 21)
        Me.cmbItemType.TabIndex = 185
        '
        'dgvStock
        '
        Me.dgvStock.AllowUserToAddRows = False
        Me.dgvStock.AllowUserToDeleteRows = False
        Me.dgvStock.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvStock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStock.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmItemCode, Me.clmItemDesc, Me.clmPaymentMode, Me.clmUnitOfMeasure, Me.clmAltUnitOfMeasure})
        Me.dgvStock.Location = New System.Drawing.Point(6, 99)
        Me.dgvStock.Name = "dgvStock"
        Me.dgvStock.ReadOnly = True
        Me.dgvStock.Size = New System.Drawing.Size(747, 387)
        Me.dgvStock.TabIndex = 191
        '
        'clmItemCode
        '
        Me.clmItemCode.HeaderText = "Item Code"
        Me.clmItemCode.Name = "clmItemCode"
        Me.clmItemCode.ReadOnly = True
        Me.clmItemCode.Width = 130
        '
        'clmItemDesc
        '
        Me.clmItemDesc.HeaderText = "Item Description"
        Me.clmItemDesc.Name = "clmItemDesc"
        Me.clmItemDesc.ReadOnly = True
        Me.clmItemDesc.Width = 250
        '
        'clmPaymentMode
        '
        Me.clmPaymentMode.HeaderText = "Item Group"
        Me.clmPaymentMode.Name = "clmPaymentMode"
        Me.clmPaymentMode.ReadOnly = True
        Me.clmPaymentMode.Width = 140
        '
        'clmUnitOfMeasure
        '
        Me.clmUnitOfMeasure.HeaderText = "Bulk Unit"
        Me.clmUnitOfMeasure.Name = "clmUnitOfMeasure"
        Me.clmUnitOfMeasure.ReadOnly = True
        Me.clmUnitOfMeasure.Width = 90
        '
        'clmAltUnitOfMeasure
        '
        Me.clmAltUnitOfMeasure.HeaderText = "Retail Unit"
        Me.clmAltUnitOfMeasure.Name = "clmAltUnitOfMeasure"
        Me.clmAltUnitOfMeasure.ReadOnly = True
        Me.clmAltUnitOfMeasure.Width = 90
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(685, 5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 192
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmStockItemLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(757, 493)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgvStock)
        Me.Controls.Add(Me.radItemSubGroup)
        Me.Controls.Add(Me.radItemGroup)
        Me.Controls.Add(Me.radItemType)
        Me.Controls.Add(Me.cmbItemGroup)
        Me.Controls.Add(Me.cmbItemSubGroup)
        Me.Controls.Add(Me.cmbItemType)
        Me.Controls.Add(Me.radDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtItemCode)
        Me.Controls.Add(Me.radItemCode)
        Me.Name = "frmStockItemLK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retrieve Information for Stock Items"
        CType(Me.dgvStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtItemCode As System.Windows.Forms.TextBox
    Friend WithEvents radItemCode As System.Windows.Forms.RadioButton
    Friend WithEvents radDescription As System.Windows.Forms.RadioButton
    Friend WithEvents radItemSubGroup As System.Windows.Forms.RadioButton
    Friend WithEvents radItemGroup As System.Windows.Forms.RadioButton
    Friend WithEvents radItemType As System.Windows.Forms.RadioButton
    Friend WithEvents cmbItemGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cmbItemSubGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cmbItemType As System.Windows.Forms.ComboBox
    Friend WithEvents dgvStock As System.Windows.Forms.DataGridView
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents clmItemCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmItemDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPaymentMode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmUnitOfMeasure As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAltUnitOfMeasure As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
