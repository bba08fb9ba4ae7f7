<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeliveryNoteLK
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
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.radDate = New System.Windows.Forms.RadioButton()
        Me.radDescription = New System.Windows.Forms.RadioButton()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtVoucherNumber = New System.Windows.Forms.TextBox()
        Me.radVoucherNumber = New System.Windows.Forms.RadioButton()
        Me.cmbCustomer = New System.Windows.Forms.ComboBox()
        Me.radCustomer = New System.Windows.Forms.RadioButton()
        Me.dgvDeliveryNote = New System.Windows.Forms.DataGridView()
        Me.clmVoucherNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDates = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmCustomer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmSalesVoucherNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmSalesSource = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmbSalesSource = New System.Windows.Forms.ComboBox()
        Me.radSalesSource = New System.Windows.Forms.RadioButton()
        Me.dtpSalesDate = New System.Windows.Forms.DateTimePicker()
        Me.radSalesDate = New System.Windows.Forms.RadioButton()
        Me.txtSalesVoucherNo = New System.Windows.Forms.TextBox()
        Me.radSalesVoucherNo = New System.Windows.Forms.RadioButton()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.dgvDeliveryNote, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtpDate
        '
        Me.dtpDate.Enabled = False
        Me.dtpDate.Location = New System.Drawing.Point(498, 13)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(149, 20)
        Me.dtpDate.TabIndex = 212
        '
        'radDate
        '
        Me.radDate.AutoSize = True
        Me.radDate.Location = New System.Drawing.Point(391, 14)
        Me.radDate.Name = "radDate"
        Me.radDate.Size = New System.Drawing.Size(91, 17)
        Me.radDate.TabIndex = 211
        Me.radDate.TabStop = True
        Me.radDate.Text = "Voucher Date"
        Me.radDate.UseVisualStyleBackColor = True
        '
        'radDescription
        '
        Me.radDescription.AutoSize = True
        Me.radDescription.Location = New System.Drawing.Point(7, 52)
        Me.radDescription.Name = "radDescription"
        Me.radDescription.Size = New System.Drawing.Size(78, 17)
        Me.radDescription.TabIndex = 210
        Me.radDescription.TabStop = True
        Me.radDescription.Text = "Description"
        Me.radDescription.UseVisualStyleBackColor = True
        '
        'txtDescription
        '
        Me.txtDescription.Enabled = False
        Me.txtDescription.Location = New System.Drawing.Point(153, 35)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(217, 45)
        Me.txtDescription.TabIndex = 209
        '
        'txtVoucherNumber
        '
        Me.txtVoucherNumber.Enabled = False
        Me.txtVoucherNumber.Location = New System.Drawing.Point(153, 11)
        Me.txtVoucherNumber.Name = "txtVoucherNumber"
        Me.txtVoucherNumber.Size = New System.Drawing.Size(217, 20)
        Me.txtVoucherNumber.TabIndex = 207
        '
        'radVoucherNumber
        '
        Me.radVoucherNumber.AutoSize = True
        Me.radVoucherNumber.Location = New System.Drawing.Point(7, 12)
        Me.radVoucherNumber.Name = "radVoucherNumber"
        Me.radVoucherNumber.Size = New System.Drawing.Size(106, 17)
        Me.radVoucherNumber.TabIndex = 208
        Me.radVoucherNumber.TabStop = True
        Me.radVoucherNumber.Text = "Delivery Note No"
        Me.radVoucherNumber.UseVisualStyleBackColor = True
        '
        'cmbCustomer
        '
        Me.cmbCustomer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCustomer.Enabled = False
        Me.cmbCustomer.FormattingEnabled = True
        Me.cmbCustomer.Location = New System.Drawing.Point(153, 87)
        Me.cmbCustomer.Name = "cmbCustomer"
        Me.cmbCustomer.Size = New System.Drawing.Size(217, 21)
        Me.cmbCustomer.TabIndex = 214
        '
        'radCustomer
        '
        Me.radCustomer.AutoSize = True
        Me.radCustomer.Location = New System.Drawing.Point(7, 91)
        Me.radCustomer.Name = "radCustomer"
        Me.radCustomer.Size = New System.Drawing.Size(74, 17)
        Me.radCustomer.TabIndex = 213
        Me.radCustomer.TabStop = True
        Me.radCustomer.Text = "Customers"
        Me.radCustomer.UseVisualStyleBackColor = True
        '
        'dgvDeliveryNote
        '
        Me.dgvDeliveryNote.AllowUserToAddRows = False
        Me.dgvDeliveryNote.AllowUserToDeleteRows = False
        Me.dgvDeliveryNote.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDeliveryNote.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDeliveryNote.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmVoucherNo, Me.clmDates, Me.clmCustomer, Me.clmSalesVoucherNo, Me.clmSalesSource})
        Me.dgvDeliveryNote.Location = New System.Drawing.Point(7, 172)
        Me.dgvDeliveryNote.Name = "dgvDeliveryNote"
        Me.dgvDeliveryNote.ReadOnly = True
        Me.dgvDeliveryNote.Size = New System.Drawing.Size(640, 306)
        Me.dgvDeliveryNote.TabIndex = 221
        '
        'clmVoucherNo
        '
        Me.clmVoucherNo.HeaderText = "Delivery Note No"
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
        'clmCustomer
        '
        Me.clmCustomer.HeaderText = "Customer Code"
        Me.clmCustomer.Name = "clmCustomer"
        Me.clmCustomer.ReadOnly = True
        Me.clmCustomer.Width = 147
        '
        'clmSalesVoucherNo
        '
        Me.clmSalesVoucherNo.HeaderText = "Sales Voucher No"
        Me.clmSalesVoucherNo.Name = "clmSalesVoucherNo"
        Me.clmSalesVoucherNo.ReadOnly = True
        '
        'clmSalesSource
        '
        Me.clmSalesSource.HeaderText = "Sales Source"
        Me.clmSalesSource.Name = "clmSalesSource"
        Me.clmSalesSource.ReadOnly = True
        '
        'cmbSalesSource
        '
        Me.cmbSalesSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSalesSource.Enabled = False
        Me.cmbSalesSource.FormattingEnabled = True
        Me.cmbSalesSource.Location = New System.Drawing.Point(498, 90)
        Me.cmbSalesSource.Name = "cmbSalesSource"
        Me.cmbSalesSource.Size = New System.Drawing.Size(149, 21)
        Me.cmbSalesSource.TabIndex = 220
        '
        'radSalesSource
        '
        Me.radSalesSource.AutoSize = True
        Me.radSalesSource.Location = New System.Drawing.Point(391, 92)
        Me.radSalesSource.Name = "radSalesSource"
        Me.radSalesSource.Size = New System.Drawing.Size(88, 17)
        Me.radSalesSource.TabIndex = 219
        Me.radSalesSource.TabStop = True
        Me.radSalesSource.Text = "Sales Source"
        Me.radSalesSource.UseVisualStyleBackColor = True
        '
        'dtpSalesDate
        '
        Me.dtpSalesDate.Enabled = False
        Me.dtpSalesDate.Location = New System.Drawing.Point(498, 63)
        Me.dtpSalesDate.Name = "dtpSalesDate"
        Me.dtpSalesDate.Size = New System.Drawing.Size(149, 20)
        Me.dtpSalesDate.TabIndex = 218
        '
        'radSalesDate
        '
        Me.radSalesDate.AutoSize = True
        Me.radSalesDate.Location = New System.Drawing.Point(391, 65)
        Me.radSalesDate.Name = "radSalesDate"
        Me.radSalesDate.Size = New System.Drawing.Size(77, 17)
        Me.radSalesDate.TabIndex = 217
        Me.radSalesDate.TabStop = True
        Me.radSalesDate.Text = "Sales Date"
        Me.radSalesDate.UseVisualStyleBackColor = True
        '
        'txtSalesVoucherNo
        '
        Me.txtSalesVoucherNo.Enabled = False
        Me.txtSalesVoucherNo.Location = New System.Drawing.Point(498, 39)
        Me.txtSalesVoucherNo.Name = "txtSalesVoucherNo"
        Me.txtSalesVoucherNo.Size = New System.Drawing.Size(149, 20)
        Me.txtSalesVoucherNo.TabIndex = 215
        '
        'radSalesVoucherNo
        '
        Me.radSalesVoucherNo.AutoSize = True
        Me.radSalesVoucherNo.Location = New System.Drawing.Point(391, 40)
        Me.radSalesVoucherNo.Name = "radSalesVoucherNo"
        Me.radSalesVoucherNo.Size = New System.Drawing.Size(111, 17)
        Me.radSalesVoucherNo.TabIndex = 216
        Me.radSalesVoucherNo.TabStop = True
        Me.radSalesVoucherNo.Text = "Sales Voucher No"
        Me.radSalesVoucherNo.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(579, 124)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 222
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmDeliveryNoteLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(654, 484)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgvDeliveryNote)
        Me.Controls.Add(Me.cmbSalesSource)
        Me.Controls.Add(Me.radSalesSource)
        Me.Controls.Add(Me.dtpSalesDate)
        Me.Controls.Add(Me.radSalesDate)
        Me.Controls.Add(Me.txtSalesVoucherNo)
        Me.Controls.Add(Me.radSalesVoucherNo)
        Me.Controls.Add(Me.cmbCustomer)
        Me.Controls.Add(Me.radCustomer)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.radDate)
        Me.Controls.Add(Me.radDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtVoucherNumber)
        Me.Controls.Add(Me.radVoucherNumber)
        Me.Name = "frmDeliveryNoteLK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retrieve Information for Delivery Note"
        CType(Me.dgvDeliveryNote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents radDate As System.Windows.Forms.RadioButton
    Friend WithEvents radDescription As System.Windows.Forms.RadioButton
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents radVoucherNumber As System.Windows.Forms.RadioButton
    Friend WithEvents cmbCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents radCustomer As System.Windows.Forms.RadioButton
    Friend WithEvents dgvDeliveryNote As System.Windows.Forms.DataGridView
    Friend WithEvents clmVoucherNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDates As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCustomer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSalesVoucherNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSalesSource As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbSalesSource As System.Windows.Forms.ComboBox
    Friend WithEvents radSalesSource As System.Windows.Forms.RadioButton
    Friend WithEvents dtpSalesDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents radSalesDate As System.Windows.Forms.RadioButton
    Friend WithEvents txtSalesVoucherNo As System.Windows.Forms.TextBox
    Friend WithEvents radSalesVoucherNo As System.Windows.Forms.RadioButton
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
