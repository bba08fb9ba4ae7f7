<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPOSQuickEntryLK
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPOSQuickEntryLK))
        Me.txtTotalAmount = New System.Windows.Forms.TextBox
        Me.radTotalAmount = New System.Windows.Forms.RadioButton
        Me.btnClose = New System.Windows.Forms.Button
        Me.dgvSales = New System.Windows.Forms.DataGridView
        Me.clmVoucherNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDates = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmTotalSalesValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.radDate = New System.Windows.Forms.RadioButton
        Me.radDescription = New System.Windows.Forms.RadioButton
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.txtVoucherNumber = New System.Windows.Forms.TextBox
        Me.radVoucherNumber = New System.Windows.Forms.RadioButton
        CType(Me.dgvSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtTotalAmount
        '
        Me.txtTotalAmount.Enabled = False
        Me.txtTotalAmount.Location = New System.Drawing.Point(151, 107)
        Me.txtTotalAmount.Name = "txtTotalAmount"
        Me.txtTotalAmount.Size = New System.Drawing.Size(143, 20)
        Me.txtTotalAmount.TabIndex = 229
        '
        'radTotalAmount
        '
        Me.radTotalAmount.AutoSize = True
        Me.radTotalAmount.Location = New System.Drawing.Point(5, 108)
        Me.radTotalAmount.Name = "radTotalAmount"
        Me.radTotalAmount.Size = New System.Drawing.Size(112, 17)
        Me.radTotalAmount.TabIndex = 228
        Me.radTotalAmount.TabStop = True
        Me.radTotalAmount.Text = "Total Amount Paid"
        Me.radTotalAmount.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImage = CType(resources.GetObject("btnClose.BackgroundImage"), System.Drawing.Image)
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(350, 125)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(95, 36)
        Me.btnClose.TabIndex = 227
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvSales
        '
        Me.dgvSales.AllowUserToAddRows = False
        Me.dgvSales.AllowUserToDeleteRows = False
        Me.dgvSales.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvSales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmVoucherNo, Me.clmDates, Me.clmTotalSalesValue})
        Me.dgvSales.Location = New System.Drawing.Point(5, 170)
        Me.dgvSales.Name = "dgvSales"
        Me.dgvSales.ReadOnly = True
        Me.dgvSales.Size = New System.Drawing.Size(443, 382)
        Me.dgvSales.TabIndex = 226
        '
        'clmVoucherNo
        '
        Me.clmVoucherNo.HeaderText = "Voucher Number"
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
        'clmTotalSalesValue
        '
        Me.clmTotalSalesValue.HeaderText = "Total Sales Value"
        Me.clmTotalSalesValue.Name = "clmTotalSalesValue"
        Me.clmTotalSalesValue.ReadOnly = True
        Me.clmTotalSalesValue.Width = 150
        '
        'dtpDate
        '
        Me.dtpDate.Enabled = False
        Me.dtpDate.Location = New System.Drawing.Point(151, 82)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(143, 20)
        Me.dtpDate.TabIndex = 225
        '
        'radDate
        '
        Me.radDate.AutoSize = True
        Me.radDate.Location = New System.Drawing.Point(5, 85)
        Me.radDate.Name = "radDate"
        Me.radDate.Size = New System.Drawing.Size(91, 17)
        Me.radDate.TabIndex = 224
        Me.radDate.TabStop = True
        Me.radDate.Text = "Voucher Date"
        Me.radDate.UseVisualStyleBackColor = True
        '
        'radDescription
        '
        Me.radDescription.AutoSize = True
        Me.radDescription.Location = New System.Drawing.Point(5, 48)
        Me.radDescription.Name = "radDescription"
        Me.radDescription.Size = New System.Drawing.Size(78, 17)
        Me.radDescription.TabIndex = 223
        Me.radDescription.TabStop = True
        Me.radDescription.Text = "Description"
        Me.radDescription.UseVisualStyleBackColor = True
        '
        'txtDescription
        '
        Me.txtDescription.Enabled = False
        Me.txtDescription.Location = New System.Drawing.Point(151, 31)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(268, 45)
        Me.txtDescription.TabIndex = 222
        '
        'txtVoucherNumber
        '
        Me.txtVoucherNumber.Enabled = False
        Me.txtVoucherNumber.Location = New System.Drawing.Point(151, 7)
        Me.txtVoucherNumber.Name = "txtVoucherNumber"
        Me.txtVoucherNumber.Size = New System.Drawing.Size(143, 20)
        Me.txtVoucherNumber.TabIndex = 220
        '
        'radVoucherNumber
        '
        Me.radVoucherNumber.AutoSize = True
        Me.radVoucherNumber.Location = New System.Drawing.Point(5, 8)
        Me.radVoucherNumber.Name = "radVoucherNumber"
        Me.radVoucherNumber.Size = New System.Drawing.Size(105, 17)
        Me.radVoucherNumber.TabIndex = 221
        Me.radVoucherNumber.TabStop = True
        Me.radVoucherNumber.Text = "Voucher Number"
        Me.radVoucherNumber.UseVisualStyleBackColor = True
        '
        'frmPOSQuickEntryLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(449, 572)
        Me.Controls.Add(Me.txtTotalAmount)
        Me.Controls.Add(Me.radTotalAmount)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgvSales)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.radDate)
        Me.Controls.Add(Me.radDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtVoucherNumber)
        Me.Controls.Add(Me.radVoucherNumber)
        Me.Name = "frmPOSQuickEntryLK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retrieve Information for Sales"
        CType(Me.dgvSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents radTotalAmount As System.Windows.Forms.RadioButton
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvSales As System.Windows.Forms.DataGridView
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents radDate As System.Windows.Forms.RadioButton
    Friend WithEvents radDescription As System.Windows.Forms.RadioButton
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents radVoucherNumber As System.Windows.Forms.RadioButton
    Friend WithEvents clmVoucherNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDates As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTotalSalesValue As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
