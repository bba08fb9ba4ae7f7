<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerateWeightBillLK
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGenerateWeightBillLK))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtTotalAmount = New System.Windows.Forms.TextBox()
        Me.radTotalAmount = New System.Windows.Forms.RadioButton()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.dgvWeightBill = New System.Windows.Forms.DataGridView()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.radDate = New System.Windows.Forms.RadioButton()
        Me.txtVoucherNumber = New System.Windows.Forms.TextBox()
        Me.radVoucherNumber = New System.Windows.Forms.RadioButton()
        Me.cmbVehicle = New System.Windows.Forms.ComboBox()
        Me.radVehicle = New System.Windows.Forms.RadioButton()
        Me.CmbMaterial = New System.Windows.Forms.ComboBox()
        Me.radMaterial = New System.Windows.Forms.RadioButton()
        Me.cmbCustomer = New System.Windows.Forms.ComboBox()
        Me.radCustomer = New System.Windows.Forms.RadioButton()
        Me.clmSalesValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmMaterial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmVehicle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDates = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmVoucherNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvWeightBill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtTotalAmount
        '
        Me.txtTotalAmount.Enabled = False
        Me.txtTotalAmount.Location = New System.Drawing.Point(153, 55)
        Me.txtTotalAmount.Name = "txtTotalAmount"
        Me.txtTotalAmount.Size = New System.Drawing.Size(143, 20)
        Me.txtTotalAmount.TabIndex = 239
        '
        'radTotalAmount
        '
        Me.radTotalAmount.AutoSize = True
        Me.radTotalAmount.Location = New System.Drawing.Point(7, 56)
        Me.radTotalAmount.Name = "radTotalAmount"
        Me.radTotalAmount.Size = New System.Drawing.Size(88, 17)
        Me.radTotalAmount.TabIndex = 238
        Me.radTotalAmount.TabStop = True
        Me.radTotalAmount.Text = "Total Amount"
        Me.radTotalAmount.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImage = CType(resources.GetObject("btnClose.BackgroundImage"), System.Drawing.Image)
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(557, 90)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(95, 36)
        Me.btnClose.TabIndex = 237
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvWeightBill
        '
        Me.dgvWeightBill.AllowUserToAddRows = False
        Me.dgvWeightBill.AllowUserToDeleteRows = False
        Me.dgvWeightBill.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvWeightBill.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvWeightBill.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvWeightBill.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmVoucherNo, Me.clmDates, Me.clmVehicle, Me.clmMaterial, Me.clmSalesValue})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvWeightBill.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvWeightBill.Location = New System.Drawing.Point(7, 132)
        Me.dgvWeightBill.Name = "dgvWeightBill"
        Me.dgvWeightBill.ReadOnly = True
        Me.dgvWeightBill.Size = New System.Drawing.Size(645, 419)
        Me.dgvWeightBill.TabIndex = 236
        '
        'dtpDate
        '
        Me.dtpDate.Enabled = False
        Me.dtpDate.Location = New System.Drawing.Point(153, 30)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(143, 20)
        Me.dtpDate.TabIndex = 235
        '
        'radDate
        '
        Me.radDate.AutoSize = True
        Me.radDate.Location = New System.Drawing.Point(7, 33)
        Me.radDate.Name = "radDate"
        Me.radDate.Size = New System.Drawing.Size(91, 17)
        Me.radDate.TabIndex = 234
        Me.radDate.TabStop = True
        Me.radDate.Text = "Voucher Date"
        Me.radDate.UseVisualStyleBackColor = True
        '
        'txtVoucherNumber
        '
        Me.txtVoucherNumber.Enabled = False
        Me.txtVoucherNumber.Location = New System.Drawing.Point(153, 6)
        Me.txtVoucherNumber.Name = "txtVoucherNumber"
        Me.txtVoucherNumber.Size = New System.Drawing.Size(143, 20)
        Me.txtVoucherNumber.TabIndex = 230
        '
        'radVoucherNumber
        '
        Me.radVoucherNumber.AutoSize = True
        Me.radVoucherNumber.Location = New System.Drawing.Point(7, 7)
        Me.radVoucherNumber.Name = "radVoucherNumber"
        Me.radVoucherNumber.Size = New System.Drawing.Size(135, 17)
        Me.radVoucherNumber.TabIndex = 231
        Me.radVoucherNumber.TabStop = True
        Me.radVoucherNumber.Text = "Loading Permit Number"
        Me.radVoucherNumber.UseVisualStyleBackColor = True
        '
        'cmbVehicle
        '
        Me.cmbVehicle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVehicle.Enabled = False
        Me.cmbVehicle.FormattingEnabled = True
        Me.cmbVehicle.Location = New System.Drawing.Point(442, 53)
        Me.cmbVehicle.Name = "cmbVehicle"
        Me.cmbVehicle.Size = New System.Drawing.Size(156, 21)
        Me.cmbVehicle.TabIndex = 245
        '
        'radVehicle
        '
        Me.radVehicle.AutoSize = True
        Me.radVehicle.Location = New System.Drawing.Point(339, 54)
        Me.radVehicle.Name = "radVehicle"
        Me.radVehicle.Size = New System.Drawing.Size(60, 17)
        Me.radVehicle.TabIndex = 244
        Me.radVehicle.TabStop = True
        Me.radVehicle.Text = "Vehicle"
        Me.radVehicle.UseVisualStyleBackColor = True
        '
        'CmbMaterial
        '
        Me.CmbMaterial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMaterial.Enabled = False
        Me.CmbMaterial.FormattingEnabled = True
        Me.CmbMaterial.Items.AddRange(New Object() {"CHEQUE", "CASH"})
        Me.CmbMaterial.Location = New System.Drawing.Point(442, 29)
        Me.CmbMaterial.Name = "CmbMaterial"
        Me.CmbMaterial.Size = New System.Drawing.Size(156, 21)
        Me.CmbMaterial.TabIndex = 243
        '
        'radMaterial
        '
        Me.radMaterial.AutoSize = True
        Me.radMaterial.Location = New System.Drawing.Point(339, 32)
        Me.radMaterial.Name = "radMaterial"
        Me.radMaterial.Size = New System.Drawing.Size(62, 17)
        Me.radMaterial.TabIndex = 242
        Me.radMaterial.TabStop = True
        Me.radMaterial.Text = "Material"
        Me.radMaterial.UseVisualStyleBackColor = True
        '
        'cmbCustomer
        '
        Me.cmbCustomer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCustomer.Enabled = False
        Me.cmbCustomer.FormattingEnabled = True
        Me.cmbCustomer.Location = New System.Drawing.Point(442, 7)
        Me.cmbCustomer.Name = "cmbCustomer"
        Me.cmbCustomer.Size = New System.Drawing.Size(156, 21)
        Me.cmbCustomer.TabIndex = 241
        '
        'radCustomer
        '
        Me.radCustomer.AutoSize = True
        Me.radCustomer.Location = New System.Drawing.Point(339, 10)
        Me.radCustomer.Name = "radCustomer"
        Me.radCustomer.Size = New System.Drawing.Size(69, 17)
        Me.radCustomer.TabIndex = 240
        Me.radCustomer.TabStop = True
        Me.radCustomer.Text = "Customer"
        Me.radCustomer.UseVisualStyleBackColor = True
        '
        'clmSalesValue
        '
        Me.clmSalesValue.HeaderText = "Sales Value"
        Me.clmSalesValue.Name = "clmSalesValue"
        Me.clmSalesValue.ReadOnly = True
        Me.clmSalesValue.Width = 150
        '
        'clmMaterial
        '
        Me.clmMaterial.HeaderText = "Material"
        Me.clmMaterial.Name = "clmMaterial"
        Me.clmMaterial.ReadOnly = True
        '
        'clmVehicle
        '
        Me.clmVehicle.HeaderText = "Vehicle"
        Me.clmVehicle.Name = "clmVehicle"
        Me.clmVehicle.ReadOnly = True
        '
        'clmDates
        '
        Me.clmDates.HeaderText = "Trans Date"
        Me.clmDates.Name = "clmDates"
        Me.clmDates.ReadOnly = True
        '
        'clmVoucherNo
        '
        Me.clmVoucherNo.HeaderText = "Loading Permit Number"
        Me.clmVoucherNo.Name = "clmVoucherNo"
        Me.clmVoucherNo.ReadOnly = True
        Me.clmVoucherNo.Width = 150
        '
        'frmGenerateWeightBillLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(654, 552)
        Me.Controls.Add(Me.cmbVehicle)
        Me.Controls.Add(Me.radVehicle)
        Me.Controls.Add(Me.CmbMaterial)
        Me.Controls.Add(Me.radMaterial)
        Me.Controls.Add(Me.cmbCustomer)
        Me.Controls.Add(Me.radCustomer)
        Me.Controls.Add(Me.txtTotalAmount)
        Me.Controls.Add(Me.radTotalAmount)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgvWeightBill)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.radDate)
        Me.Controls.Add(Me.txtVoucherNumber)
        Me.Controls.Add(Me.radVoucherNumber)
        Me.Name = "frmGenerateWeightBillLK"
        Me.Text = "Retrieve Information for Weight Bill"
        CType(Me.dgvWeightBill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents radTotalAmount As System.Windows.Forms.RadioButton
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvWeightBill As System.Windows.Forms.DataGridView
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents radDate As System.Windows.Forms.RadioButton
    Friend WithEvents txtVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents radVoucherNumber As System.Windows.Forms.RadioButton
    Friend WithEvents cmbVehicle As System.Windows.Forms.ComboBox
    Friend WithEvents radVehicle As System.Windows.Forms.RadioButton
    Friend WithEvents CmbMaterial As System.Windows.Forms.ComboBox
    Friend WithEvents radMaterial As System.Windows.Forms.RadioButton
    Friend WithEvents cmbCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents radCustomer As System.Windows.Forms.RadioButton
    Friend WithEvents clmVoucherNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDates As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmVehicle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmMaterial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSalesValue As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
