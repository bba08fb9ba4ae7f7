<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockOpenBalances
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.dgvOpeningBalance = New System.Windows.Forms.DataGridView
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.txtBulkRetFact = New System.Windows.Forms.TextBox
        Me.btnSingleClose = New System.Windows.Forms.Button
        Me.btnSingleUpdate = New System.Windows.Forms.Button
        Me.txtAltUnitQty = New System.Windows.Forms.TextBox
        Me.lblAltUnitQty = New System.Windows.Forms.Label
        Me.txtUnitQty = New System.Windows.Forms.TextBox
        Me.lblUnitQty = New System.Windows.Forms.Label
        Me.cmbStockItem = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbLocations = New System.Windows.Forms.ComboBox
        Me.frmst_reg = New System.Windows.Forms.Label
        Me.clmItemCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmItemDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmLocation = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmUnitQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmAltUnitQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmBulkRetFact = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmAltUnitCheck = New System.Windows.Forms.DataGridViewCheckBoxColumn
        CType(Me.dgvOpeningBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnUpdate
        '
        Me.btnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Location = New System.Drawing.Point(8, 15)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(112, 38)
        Me.btnUpdate.TabIndex = 180
        Me.btnUpdate.Text = "Update Balance"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(126, 15)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 179
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvOpeningBalance
        '
        Me.dgvOpeningBalance.AllowUserToAddRows = False
        Me.dgvOpeningBalance.AllowUserToDeleteRows = False
        Me.dgvOpeningBalance.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvOpeningBalance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOpeningBalance.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmItemCode, Me.clmItemDesc, Me.clmLocation, Me.clmUnitQty, Me.clmAltUnitQty, Me.clmBulkRetFact, Me.clmAltUnitCheck})
        Me.dgvOpeningBalance.Location = New System.Drawing.Point(6, 59)
        Me.dgvOpeningBalance.Name = "dgvOpeningBalance"
        Me.dgvOpeningBalance.Size = New System.Drawing.Size(776, 431)
        Me.dgvOpeningBalance.TabIndex = 180
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(795, 520)
        Me.TabControl1.TabIndex = 186
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ProgressBar1)
        Me.TabPage1.Controls.Add(Me.dgvOpeningBalance)
        Me.TabPage1.Controls.Add(Me.btnClose)
        Me.TabPage1.Controls.Add(Me.btnUpdate)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(787, 494)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Group Update"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(534, 30)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(247, 23)
        Me.ProgressBar1.TabIndex = 209
        Me.ProgressBar1.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtBulkRetFact)
        Me.TabPage2.Controls.Add(Me.btnSingleClose)
        Me.TabPage2.Controls.Add(Me.btnSingleUpdate)
        Me.TabPage2.Controls.Add(Me.txtAltUnitQty)
        Me.TabPage2.Controls.Add(Me.lblAltUnitQty)
        Me.TabPage2.Controls.Add(Me.txtUnitQty)
        Me.TabPage2.Controls.Add(Me.lblUnitQty)
        Me.TabPage2.Controls.Add(Me.cmbStockItem)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.cmbLocations)
        Me.TabPage2.Controls.Add(Me.frmst_reg)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(787, 494)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Single Update"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtBulkRetFact
        '
        Me.txtBulkRetFact.Location = New System.Drawing.Point(307, 131)
        Me.txtBulkRetFact.Name = "txtBulkRetFact"
        Me.txtBulkRetFact.Size = New System.Drawing.Size(90, 20)
        Me.txtBulkRetFact.TabIndex = 210
        Me.txtBulkRetFact.Visible = False
        '
        'btnSingleClose
        '
        Me.btnSingleClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSingleClose.Location = New System.Drawing.Point(338, 177)
        Me.btnSingleClose.Name = "btnSingleClose"
        Me.btnSingleClose.Size = New System.Drawing.Size(68, 38)
        Me.btnSingleClose.TabIndex = 208
        Me.btnSingleClose.Text = "Close"
        Me.btnSingleClose.UseVisualStyleBackColor = True
        '
        'btnSingleUpdate
        '
        Me.btnSingleUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSingleUpdate.Location = New System.Drawing.Point(220, 177)
        Me.btnSingleUpdate.Name = "btnSingleUpdate"
        Me.btnSingleUpdate.Size = New System.Drawing.Size(112, 38)
        Me.btnSingleUpdate.TabIndex = 209
        Me.btnSingleUpdate.Text = "Update Balance"
        Me.btnSingleUpdate.UseVisualStyleBackColor = True
        '
        'txtAltUnitQty
        '
        Me.txtAltUnitQty.Location = New System.Drawing.Point(180, 134)
        Me.txtAltUnitQty.Name = "txtAltUnitQty"
        Me.txtAltUnitQty.Size = New System.Drawing.Size(90, 20)
        Me.txtAltUnitQty.TabIndex = 206
        Me.txtAltUnitQty.Visible = False
        '
        'lblAltUnitQty
        '
        Me.lblAltUnitQty.AutoSize = True
        Me.lblAltUnitQty.Location = New System.Drawing.Point(8, 138)
        Me.lblAltUnitQty.Name = "lblAltUnitQty"
        Me.lblAltUnitQty.Size = New System.Drawing.Size(171, 13)
        Me.lblAltUnitQty.TabIndex = 207
        Me.lblAltUnitQty.Text = "Alternate Unit Of Measure Quantity"
        Me.lblAltUnitQty.Visible = False
        '
        'txtUnitQty
        '
        Me.txtUnitQty.Location = New System.Drawing.Point(180, 111)
        Me.txtUnitQty.Name = "txtUnitQty"
        Me.txtUnitQty.Size = New System.Drawing.Size(90, 20)
        Me.txtUnitQty.TabIndex = 204
        '
        'lblUnitQty
        '
        Me.lblUnitQty.AutoSize = True
        Me.lblUnitQty.Location = New System.Drawing.Point(8, 115)
        Me.lblUnitQty.Name = "lblUnitQty"
        Me.lblUnitQty.Size = New System.Drawing.Size(126, 13)
        Me.lblUnitQty.TabIndex = 205
        Me.lblUnitQty.Text = "Unit Of Measure Quantity"
        '
        'cmbStockItem
        '
        Me.cmbStockItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStockItem.FormattingEnabled = True
        Me.cmbStockItem.Location = New System.Drawing.Point(128, 28)
        Me.cmbStockItem.Name = "cmbStockItem"
        Me.cmbStockItem.Size = New System.Drawing.Size(353, 21)
        Me.cmbStockItem.TabIndex = 201
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 202
        Me.Label1.Text = "Stock Item"
        '
        'cmbLocations
        '
        Me.cmbLocations.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocations.FormattingEnabled = True
        Me.cmbLocations.Location = New System.Drawing.Point(128, 55)
        Me.cmbLocations.Name = "cmbLocations"
        Me.cmbLocations.Size = New System.Drawing.Size(353, 21)
        Me.cmbLocations.Sorted = True
        Me.cmbLocations.TabIndex = 199
        '
        'frmst_reg
        '
        Me.frmst_reg.AutoSize = True
        Me.frmst_reg.Location = New System.Drawing.Point(8, 59)
        Me.frmst_reg.Name = "frmst_reg"
        Me.frmst_reg.Size = New System.Drawing.Size(84, 13)
        Me.frmst_reg.TabIndex = 200
        Me.frmst_reg.Text = "Stock Locations"
        '
        'clmItemCode
        '
        Me.clmItemCode.HeaderText = "Item Code"
        Me.clmItemCode.Name = "clmItemCode"
        Me.clmItemCode.ReadOnly = True
        Me.clmItemCode.Width = 110
        '
        'clmItemDesc
        '
        Me.clmItemDesc.HeaderText = "Item Description"
        Me.clmItemDesc.Name = "clmItemDesc"
        Me.clmItemDesc.ReadOnly = True
        Me.clmItemDesc.Width = 220
        '
        'clmLocation
        '
        Me.clmLocation.HeaderText = "Location"
        Me.clmLocation.Name = "clmLocation"
        Me.clmLocation.ReadOnly = True
        Me.clmLocation.Width = 200
        '
        'clmUnitQty
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.NullValue = "0"
        Me.clmUnitQty.DefaultCellStyle = DataGridViewCellStyle1
        Me.clmUnitQty.HeaderText = "Unit Of Measure Quantity"
        Me.clmUnitQty.Name = "clmUnitQty"
        '
        'clmAltUnitQty
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clmAltUnitQty.DefaultCellStyle = DataGridViewCellStyle2
        Me.clmAltUnitQty.HeaderText = "Alternate Unit Of Measure Quantity"
        Me.clmAltUnitQty.Name = "clmAltUnitQty"
        '
        'clmBulkRetFact
        '
        Me.clmBulkRetFact.HeaderText = "Bulk Retail Factor"
        Me.clmBulkRetFact.Name = "clmBulkRetFact"
        Me.clmBulkRetFact.ReadOnly = True
        Me.clmBulkRetFact.Visible = False
        '
        'clmAltUnitCheck
        '
        Me.clmAltUnitCheck.HeaderText = "AltUnitCheck"
        Me.clmAltUnitCheck.Name = "clmAltUnitCheck"
        Me.clmAltUnitCheck.Visible = False
        '
        'frmStockOpenBalances
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(813, 532)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmStockOpenBalances"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enter Opening Balances for Stock Items"
        CType(Me.dgvOpeningBalance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvOpeningBalance As System.Windows.Forms.DataGridView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cmbStockItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbLocations As System.Windows.Forms.ComboBox
    Friend WithEvents frmst_reg As System.Windows.Forms.Label
    Friend WithEvents txtAltUnitQty As System.Windows.Forms.TextBox
    Friend WithEvents lblAltUnitQty As System.Windows.Forms.Label
    Friend WithEvents txtUnitQty As System.Windows.Forms.TextBox
    Friend WithEvents lblUnitQty As System.Windows.Forms.Label
    Friend WithEvents btnSingleClose As System.Windows.Forms.Button
    Friend WithEvents btnSingleUpdate As System.Windows.Forms.Button
    Friend WithEvents txtBulkRetFact As System.Windows.Forms.TextBox
    Friend WithEvents clmItemCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmItemDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmLocation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmUnitQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAltUnitQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBulkRetFact As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAltUnitCheck As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
