<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMonthlyPaymentLK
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMonthlyPaymentLK))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CmbStaff = New System.Windows.Forms.ComboBox()
        Me.radStaff = New System.Windows.Forms.RadioButton()
        Me.cmbPayItem = New System.Windows.Forms.ComboBox()
        Me.radPayItem = New System.Windows.Forms.RadioButton()
        Me.txtTotalAmount = New System.Windows.Forms.TextBox()
        Me.radTotalAmount = New System.Windows.Forms.RadioButton()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.dgvPayDeduct = New System.Windows.Forms.DataGridView()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.radDate = New System.Windows.Forms.RadioButton()
        Me.txtVoucherNumber = New System.Windows.Forms.TextBox()
        Me.radVoucherNumber = New System.Windows.Forms.RadioButton()
        Me.clmVoucherNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDates = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmVehicle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmSalesValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvPayDeduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmbStaff
        '
        Me.CmbStaff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbStaff.Enabled = False
        Me.CmbStaff.FormattingEnabled = True
        Me.CmbStaff.Items.AddRange(New Object() {"CHEQUE", "CASH"})
        Me.CmbStaff.Location = New System.Drawing.Point(409, 32)
        Me.CmbStaff.Name = "CmbStaff"
        Me.CmbStaff.Size = New System.Drawing.Size(236, 21)
        Me.CmbStaff.TabIndex = 257
        '
        'radStaff
        '
        Me.radStaff.AutoSize = True
        Me.radStaff.Location = New System.Drawing.Point(341, 35)
        Me.radStaff.Name = "radStaff"
        Me.radStaff.Size = New System.Drawing.Size(47, 17)
        Me.radStaff.TabIndex = 256
        Me.radStaff.TabStop = True
        Me.radStaff.Text = "Staff"
        Me.radStaff.UseVisualStyleBackColor = True
        '
        'cmbPayItem
        '
        Me.cmbPayItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPayItem.Enabled = False
        Me.cmbPayItem.FormattingEnabled = True
        Me.cmbPayItem.Location = New System.Drawing.Point(409, 10)
        Me.cmbPayItem.Name = "cmbPayItem"
        Me.cmbPayItem.Size = New System.Drawing.Size(236, 21)
        Me.cmbPayItem.TabIndex = 255
        '
        'radPayItem
        '
        Me.radPayItem.AutoSize = True
        Me.radPayItem.Location = New System.Drawing.Point(341, 13)
        Me.radPayItem.Name = "radPayItem"
        Me.radPayItem.Size = New System.Drawing.Size(66, 17)
        Me.radPayItem.TabIndex = 254
        Me.radPayItem.TabStop = True
        Me.radPayItem.Text = "Pay Item"
        Me.radPayItem.UseVisualStyleBackColor = True
        '
        'txtTotalAmount
        '
        Me.txtTotalAmount.Enabled = False
        Me.txtTotalAmount.Location = New System.Drawing.Point(182, 58)
        Me.txtTotalAmount.Name = "txtTotalAmount"
        Me.txtTotalAmount.Size = New System.Drawing.Size(143, 20)
        Me.txtTotalAmount.TabIndex = 253
        '
        'radTotalAmount
        '
        Me.radTotalAmount.AutoSize = True
        Me.radTotalAmount.Location = New System.Drawing.Point(9, 59)
        Me.radTotalAmount.Name = "radTotalAmount"
        Me.radTotalAmount.Size = New System.Drawing.Size(175, 17)
        Me.radTotalAmount.TabIndex = 252
        Me.radTotalAmount.TabStop = True
        Me.radTotalAmount.Text = "Payments / Deductions Amount"
        Me.radTotalAmount.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImage = CType(resources.GetObject("btnClose.BackgroundImage"), System.Drawing.Image)
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(559, 63)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(95, 36)
        Me.btnClose.TabIndex = 251
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvPayDeduct
        '
        Me.dgvPayDeduct.AllowUserToAddRows = False
        Me.dgvPayDeduct.AllowUserToDeleteRows = False
        Me.dgvPayDeduct.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPayDeduct.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvPayDeduct.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPayDeduct.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmVoucherNo, Me.clmDates, Me.clmVehicle, Me.clmSalesValue})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPayDeduct.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvPayDeduct.Location = New System.Drawing.Point(9, 105)
        Me.dgvPayDeduct.Name = "dgvPayDeduct"
        Me.dgvPayDeduct.ReadOnly = True
        Me.dgvPayDeduct.Size = New System.Drawing.Size(645, 449)
        Me.dgvPayDeduct.TabIndex = 250
        '
        'dtpDate
        '
        Me.dtpDate.Enabled = False
        Me.dtpDate.Location = New System.Drawing.Point(182, 33)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(143, 20)
        Me.dtpDate.TabIndex = 249
        '
        'radDate
        '
        Me.radDate.AutoSize = True
        Me.radDate.Location = New System.Drawing.Point(9, 36)
        Me.radDate.Name = "radDate"
        Me.radDate.Size = New System.Drawing.Size(78, 17)
        Me.radDate.TabIndex = 248
        Me.radDate.TabStop = True
        Me.radDate.Text = "Trans Date"
        Me.radDate.UseVisualStyleBackColor = True
        '
        'txtVoucherNumber
        '
        Me.txtVoucherNumber.Enabled = False
        Me.txtVoucherNumber.Location = New System.Drawing.Point(182, 9)
        Me.txtVoucherNumber.Name = "txtVoucherNumber"
        Me.txtVoucherNumber.Size = New System.Drawing.Size(143, 20)
        Me.txtVoucherNumber.TabIndex = 246
        '
        'radVoucherNumber
        '
        Me.radVoucherNumber.AutoSize = True
        Me.radVoucherNumber.Location = New System.Drawing.Point(9, 10)
        Me.radVoucherNumber.Name = "radVoucherNumber"
        Me.radVoucherNumber.Size = New System.Drawing.Size(69, 17)
        Me.radVoucherNumber.TabIndex = 247
        Me.radVoucherNumber.TabStop = True
        Me.radVoucherNumber.Text = "Trans No"
        Me.radVoucherNumber.UseVisualStyleBackColor = True
        '
        'clmVoucherNo
        '
        Me.clmVoucherNo.HeaderText = "Trans Number"
        Me.clmVoucherNo.Name = "clmVoucherNo"
        Me.clmVoucherNo.ReadOnly = True
        Me.clmVoucherNo.Width = 150
        '
        'clmDates
        '
        Me.clmDates.HeaderText = "Trans Date"
        Me.clmDates.Name = "clmDates"
        Me.clmDates.ReadOnly = True
        '
        'clmVehicle
        '
        Me.clmVehicle.HeaderText = "Pay Item Code"
        Me.clmVehicle.Name = "clmVehicle"
        Me.clmVehicle.ReadOnly = True
        Me.clmVehicle.Width = 200
        '
        'clmSalesValue
        '
        Me.clmSalesValue.HeaderText = "Amount"
        Me.clmSalesValue.Name = "clmSalesValue"
        Me.clmSalesValue.ReadOnly = True
        Me.clmSalesValue.Width = 150
        '
        'frmMonthlyPaymentLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(657, 375)
        Me.Controls.Add(Me.CmbStaff)
        Me.Controls.Add(Me.radStaff)
        Me.Controls.Add(Me.cmbPayItem)
        Me.Controls.Add(Me.radPayItem)
        Me.Controls.Add(Me.txtTotalAmount)
        Me.Controls.Add(Me.radTotalAmount)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgvPayDeduct)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.radDate)
        Me.Controls.Add(Me.txtVoucherNumber)
        Me.Controls.Add(Me.radVoucherNumber)
        Me.Name = "frmMonthlyPaymentLK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retrieve Information for Monthly Pay / Deduct"
        CType(Me.dgvPayDeduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmbStaff As System.Windows.Forms.ComboBox
    Friend WithEvents radStaff As System.Windows.Forms.RadioButton
    Friend WithEvents cmbPayItem As System.Windows.Forms.ComboBox
    Friend WithEvents radPayItem As System.Windows.Forms.RadioButton
    Friend WithEvents txtTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents radTotalAmount As System.Windows.Forms.RadioButton
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvPayDeduct As System.Windows.Forms.DataGridView
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents radDate As System.Windows.Forms.RadioButton
    Friend WithEvents txtVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents radVoucherNumber As System.Windows.Forms.RadioButton
    Friend WithEvents clmVoucherNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDates As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmVehicle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSalesValue As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
