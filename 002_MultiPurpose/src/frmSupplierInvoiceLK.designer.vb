<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSupplierInvoiceLK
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
        Me.cmbCurrency = New System.Windows.Forms.ComboBox()
        Me.radCurrency = New System.Windows.Forms.RadioButton()
        Me.txtInvoiceValue = New System.Windows.Forms.TextBox()
        Me.radInvoiceValue = New System.Windows.Forms.RadioButton()
        Me.cmbVendor = New System.Windows.Forms.ComboBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.dgvSupplierInvoice = New System.Windows.Forms.DataGridView()
        Me.clmInvoiceNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmVendorCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDates = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmCurrency = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmTotalInvoiceValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.radDate = New System.Windows.Forms.RadioButton()
        Me.radVendor = New System.Windows.Forms.RadioButton()
        Me.radDescription = New System.Windows.Forms.RadioButton()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtInvoiceNo = New System.Windows.Forms.TextBox()
        Me.radInvoiceNo = New System.Windows.Forms.RadioButton()
        CType(Me.dgvSupplierInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbCurrency
        '
        Me.cmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrency.Enabled = False
        Me.cmbCurrency.FormattingEnabled = True
        Me.cmbCurrency.Location = New System.Drawing.Point(504, 37)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Size = New System.Drawing.Size(192, 21)
        Me.cmbCurrency.TabIndex = 233
        '
        'radCurrency
        '
        Me.radCurrency.AutoSize = True
        Me.radCurrency.Location = New System.Drawing.Point(389, 41)
        Me.radCurrency.Name = "radCurrency"
        Me.radCurrency.Size = New System.Drawing.Size(67, 17)
        Me.radCurrency.TabIndex = 232
        Me.radCurrency.TabStop = True
        Me.radCurrency.Text = "Currency"
        Me.radCurrency.UseVisualStyleBackColor = True
        '
        'txtInvoiceValue
        '
        Me.txtInvoiceValue.Enabled = False
        Me.txtInvoiceValue.Location = New System.Drawing.Point(158, 106)
        Me.txtInvoiceValue.Name = "txtInvoiceValue"
        Me.txtInvoiceValue.Size = New System.Drawing.Size(217, 20)
        Me.txtInvoiceValue.TabIndex = 231
        '
        'radInvoiceValue
        '
        Me.radInvoiceValue.AutoSize = True
        Me.radInvoiceValue.Location = New System.Drawing.Point(12, 107)
        Me.radInvoiceValue.Name = "radInvoiceValue"
        Me.radInvoiceValue.Size = New System.Drawing.Size(117, 17)
        Me.radInvoiceValue.TabIndex = 230
        Me.radInvoiceValue.TabStop = True
        Me.radInvoiceValue.Text = "Total Invoice Value"
        Me.radInvoiceValue.UseVisualStyleBackColor = True
        '
        'cmbVendor
        '
        Me.cmbVendor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVendor.Enabled = False
        Me.cmbVendor.FormattingEnabled = True
        Me.cmbVendor.Location = New System.Drawing.Point(158, 32)
        Me.cmbVendor.Name = "cmbVendor"
        Me.cmbVendor.Size = New System.Drawing.Size(217, 21)
        Me.cmbVendor.TabIndex = 229
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(628, 100)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 228
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvSupplierInvoice
        '
        Me.dgvSupplierInvoice.AllowUserToAddRows = False
        Me.dgvSupplierInvoice.AllowUserToDeleteRows = False
        Me.dgvSupplierInvoice.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvSupplierInvoice.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSupplierInvoice.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmInvoiceNo, Me.clmVendorCode, Me.clmDates, Me.clmCurrency, Me.clmTotalInvoiceValue})
        Me.dgvSupplierInvoice.Location = New System.Drawing.Point(12, 146)
        Me.dgvSupplierInvoice.Name = "dgvSupplierInvoice"
        Me.dgvSupplierInvoice.ReadOnly = True
        Me.dgvSupplierInvoice.Size = New System.Drawing.Size(684, 325)
        Me.dgvSupplierInvoice.TabIndex = 227
        '
        'clmInvoiceNo
        '
        Me.clmInvoiceNo.HeaderText = "Invoice Number"
        Me.clmInvoiceNo.Name = "clmInvoiceNo"
        Me.clmInvoiceNo.ReadOnly = True
        Me.clmInvoiceNo.Width = 150
        '
        'clmVendorCode
        '
        Me.clmVendorCode.HeaderText = "Vendor Code"
        Me.clmVendorCode.Name = "clmVendorCode"
        Me.clmVendorCode.ReadOnly = True
        Me.clmVendorCode.Width = 120
        '
        'clmDates
        '
        Me.clmDates.HeaderText = "Trans Date"
        Me.clmDates.Name = "clmDates"
        Me.clmDates.ReadOnly = True
        '
        'clmCurrency
        '
        Me.clmCurrency.HeaderText = "Currency Code"
        Me.clmCurrency.Name = "clmCurrency"
        Me.clmCurrency.ReadOnly = True
        Me.clmCurrency.Width = 120
        '
        'clmTotalInvoiceValue
        '
        Me.clmTotalInvoiceValue.HeaderText = "Total Invoice Value"
        Me.clmTotalInvoiceValue.Name = "clmTotalInvoiceValue"
        Me.clmTotalInvoiceValue.ReadOnly = True
        Me.clmTotalInvoiceValue.Width = 150
        '
        'dtpDate
        '
        Me.dtpDate.Enabled = False
        Me.dtpDate.Location = New System.Drawing.Point(504, 12)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(162, 20)
        Me.dtpDate.TabIndex = 226
        '
        'radDate
        '
        Me.radDate.AutoSize = True
        Me.radDate.Location = New System.Drawing.Point(390, 15)
        Me.radDate.Name = "radDate"
        Me.radDate.Size = New System.Drawing.Size(107, 17)
        Me.radDate.TabIndex = 225
        Me.radDate.TabStop = True
        Me.radDate.Text = "Transaction Date"
        Me.radDate.UseVisualStyleBackColor = True
        '
        'radVendor
        '
        Me.radVendor.AutoSize = True
        Me.radVendor.Location = New System.Drawing.Point(12, 35)
        Me.radVendor.Name = "radVendor"
        Me.radVendor.Size = New System.Drawing.Size(59, 17)
        Me.radVendor.TabIndex = 224
        Me.radVendor.TabStop = True
        Me.radVendor.Text = "Vendor"
        Me.radVendor.UseVisualStyleBackColor = True
        '
        'radDescription
        '
        Me.radDescription.AutoSize = True
        Me.radDescription.Location = New System.Drawing.Point(12, 72)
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
        Me.txtDescription.Location = New System.Drawing.Point(158, 55)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(217, 45)
        Me.txtDescription.TabIndex = 222
        '
        'txtInvoiceNo
        '
        Me.txtInvoiceNo.Enabled = False
        Me.txtInvoiceNo.Location = New System.Drawing.Point(158, 6)
        Me.txtInvoiceNo.Name = "txtInvoiceNo"
        Me.txtInvoiceNo.Size = New System.Drawing.Size(217, 20)
        Me.txtInvoiceNo.TabIndex = 220
        '
        'radInvoiceNo
        '
        Me.radInvoiceNo.AutoSize = True
        Me.radInvoiceNo.Location = New System.Drawing.Point(12, 7)
        Me.radInvoiceNo.Name = "radInvoiceNo"
        Me.radInvoiceNo.Size = New System.Drawing.Size(100, 17)
        Me.radInvoiceNo.TabIndex = 221
        Me.radInvoiceNo.TabStop = True
        Me.radInvoiceNo.Text = "Invoice Number"
        Me.radInvoiceNo.UseVisualStyleBackColor = True
        '
        'frmSupplierInvoiceLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(699, 475)
        Me.Controls.Add(Me.cmbCurrency)
        Me.Controls.Add(Me.radCurrency)
        Me.Controls.Add(Me.txtInvoiceValue)
        Me.Controls.Add(Me.radInvoiceValue)
        Me.Controls.Add(Me.cmbVendor)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgvSupplierInvoice)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.radDate)
        Me.Controls.Add(Me.radVendor)
        Me.Controls.Add(Me.radDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtInvoiceNo)
        Me.Controls.Add(Me.radInvoiceNo)
        Me.Name = "frmSupplierInvoiceLK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retrieve Information for Suppliers Invoices"
        CType(Me.dgvSupplierInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents radCurrency As System.Windows.Forms.RadioButton
    Friend WithEvents txtInvoiceValue As System.Windows.Forms.TextBox
    Friend WithEvents radInvoiceValue As System.Windows.Forms.RadioButton
    Friend WithEvents cmbVendor As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvSupplierInvoice As System.Windows.Forms.DataGridView
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents radDate As System.Windows.Forms.RadioButton
    Friend WithEvents radVendor As System.Windows.Forms.RadioButton
    Friend WithEvents radDescription As System.Windows.Forms.RadioButton
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtInvoiceNo As System.Windows.Forms.TextBox
    Friend WithEvents radInvoiceNo As System.Windows.Forms.RadioButton
    Friend WithEvents clmInvoiceNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmVendorCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDates As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCurrency As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTotalInvoiceValue As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
