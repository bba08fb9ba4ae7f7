<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockTransferLK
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
        Me.dgvStockTransfer = New System.Windows.Forms.DataGridView
        Me.clmVoucherNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDates = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmSendingLoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmReceivingLoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmbSendingLoc = New System.Windows.Forms.ComboBox
        Me.radSendingLoc = New System.Windows.Forms.RadioButton
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.radDate = New System.Windows.Forms.RadioButton
        Me.radDescription = New System.Windows.Forms.RadioButton
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.txtVoucherNumber = New System.Windows.Forms.TextBox
        Me.radVoucherNumber = New System.Windows.Forms.RadioButton
        Me.cmbReceivingLoc = New System.Windows.Forms.ComboBox
        Me.RadReceivingLoc = New System.Windows.Forms.RadioButton
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.dgvStockTransfer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvStockTransfer
        '
        Me.dgvStockTransfer.AllowUserToAddRows = False
        Me.dgvStockTransfer.AllowUserToDeleteRows = False
        Me.dgvStockTransfer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvStockTransfer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStockTransfer.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmVoucherNo, Me.clmDates, Me.clmSendingLoc, Me.clmReceivingLoc})
        Me.dgvStockTransfer.Location = New System.Drawing.Point(2, 144)
        Me.dgvStockTransfer.Name = "dgvStockTransfer"
        Me.dgvStockTransfer.ReadOnly = True
        Me.dgvStockTransfer.Size = New System.Drawing.Size(632, 328)
        Me.dgvStockTransfer.TabIndex = 236
        '
        'clmVoucherNo
        '
        Me.clmVoucherNo.HeaderText = "Transfer Voucher No"
        Me.clmVoucherNo.Name = "clmVoucherNo"
        Me.clmVoucherNo.ReadOnly = True
        Me.clmVoucherNo.Width = 160
        '
        'clmDates
        '
        Me.clmDates.HeaderText = "Trans Date"
        Me.clmDates.Name = "clmDates"
        Me.clmDates.ReadOnly = True
        '
        'clmSendingLoc
        '
        Me.clmSendingLoc.HeaderText = "Sending Location Code"
        Me.clmSendingLoc.Name = "clmSendingLoc"
        Me.clmSendingLoc.ReadOnly = True
        Me.clmSendingLoc.Width = 165
        '
        'clmReceivingLoc
        '
        Me.clmReceivingLoc.HeaderText = "Receiving Location Code"
        Me.clmReceivingLoc.Name = "clmReceivingLoc"
        Me.clmReceivingLoc.ReadOnly = True
        Me.clmReceivingLoc.Width = 165
        '
        'cmbSendingLoc
        '
        Me.cmbSendingLoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSendingLoc.Enabled = False
        Me.cmbSendingLoc.FormattingEnabled = True
        Me.cmbSendingLoc.Location = New System.Drawing.Point(437, 35)
        Me.cmbSendingLoc.Name = "cmbSendingLoc"
        Me.cmbSendingLoc.Size = New System.Drawing.Size(195, 21)
        Me.cmbSendingLoc.TabIndex = 229
        '
        'radSendingLoc
        '
        Me.radSendingLoc.AutoSize = True
        Me.radSendingLoc.Location = New System.Drawing.Point(322, 37)
        Me.radSendingLoc.Name = "radSendingLoc"
        Me.radSendingLoc.Size = New System.Drawing.Size(108, 17)
        Me.radSendingLoc.TabIndex = 228
        Me.radSendingLoc.TabStop = True
        Me.radSendingLoc.Text = "Sending Location"
        Me.radSendingLoc.UseVisualStyleBackColor = True
        '
        'dtpDate
        '
        Me.dtpDate.Enabled = False
        Me.dtpDate.Location = New System.Drawing.Point(437, 9)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(149, 20)
        Me.dtpDate.TabIndex = 227
        '
        'radDate
        '
        Me.radDate.AutoSize = True
        Me.radDate.Location = New System.Drawing.Point(322, 11)
        Me.radDate.Name = "radDate"
        Me.radDate.Size = New System.Drawing.Size(91, 17)
        Me.radDate.TabIndex = 226
        Me.radDate.TabStop = True
        Me.radDate.Text = "Voucher Date"
        Me.radDate.UseVisualStyleBackColor = True
        '
        'radDescription
        '
        Me.radDescription.AutoSize = True
        Me.radDescription.Location = New System.Drawing.Point(2, 48)
        Me.radDescription.Name = "radDescription"
        Me.radDescription.Size = New System.Drawing.Size(78, 17)
        Me.radDescription.TabIndex = 225
        Me.radDescription.TabStop = True
        Me.radDescription.Text = "Description"
        Me.radDescription.UseVisualStyleBackColor = True
        '
        'txtDescription
        '
        Me.txtDescription.Enabled = False
        Me.txtDescription.Location = New System.Drawing.Point(148, 31)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(164, 45)
        Me.txtDescription.TabIndex = 224
        '
        'txtVoucherNumber
        '
        Me.txtVoucherNumber.Enabled = False
        Me.txtVoucherNumber.Location = New System.Drawing.Point(148, 7)
        Me.txtVoucherNumber.Name = "txtVoucherNumber"
        Me.txtVoucherNumber.Size = New System.Drawing.Size(164, 20)
        Me.txtVoucherNumber.TabIndex = 222
        '
        'radVoucherNumber
        '
        Me.radVoucherNumber.AutoSize = True
        Me.radVoucherNumber.Location = New System.Drawing.Point(2, 8)
        Me.radVoucherNumber.Name = "radVoucherNumber"
        Me.radVoucherNumber.Size = New System.Drawing.Size(104, 17)
        Me.radVoucherNumber.TabIndex = 223
        Me.radVoucherNumber.TabStop = True
        Me.radVoucherNumber.Text = "Transfer Number"
        Me.radVoucherNumber.UseVisualStyleBackColor = True
        '
        'cmbReceivingLoc
        '
        Me.cmbReceivingLoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReceivingLoc.Enabled = False
        Me.cmbReceivingLoc.FormattingEnabled = True
        Me.cmbReceivingLoc.Location = New System.Drawing.Point(437, 62)
        Me.cmbReceivingLoc.Name = "cmbReceivingLoc"
        Me.cmbReceivingLoc.Size = New System.Drawing.Size(195, 21)
        Me.cmbReceivingLoc.TabIndex = 238
        '
        'RadReceivingLoc
        '
        Me.RadReceivingLoc.AutoSize = True
        Me.RadReceivingLoc.Location = New System.Drawing.Point(322, 64)
        Me.RadReceivingLoc.Name = "RadReceivingLoc"
        Me.RadReceivingLoc.Size = New System.Drawing.Size(117, 17)
        Me.RadReceivingLoc.TabIndex = 237
        Me.RadReceivingLoc.TabStop = True
        Me.RadReceivingLoc.Text = "Receiving Location"
        Me.RadReceivingLoc.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(564, 96)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 239
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmStockTransferLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(636, 481)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.cmbReceivingLoc)
        Me.Controls.Add(Me.RadReceivingLoc)
        Me.Controls.Add(Me.dgvStockTransfer)
        Me.Controls.Add(Me.cmbSendingLoc)
        Me.Controls.Add(Me.radSendingLoc)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.radDate)
        Me.Controls.Add(Me.radDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtVoucherNumber)
        Me.Controls.Add(Me.radVoucherNumber)
        Me.Name = "frmStockTransferLK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retrieve Information for Stock Transfer"
        CType(Me.dgvStockTransfer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvStockTransfer As System.Windows.Forms.DataGridView
    Friend WithEvents cmbSendingLoc As System.Windows.Forms.ComboBox
    Friend WithEvents radSendingLoc As System.Windows.Forms.RadioButton
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents radDate As System.Windows.Forms.RadioButton
    Friend WithEvents radDescription As System.Windows.Forms.RadioButton
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents radVoucherNumber As System.Windows.Forms.RadioButton
    Friend WithEvents cmbReceivingLoc As System.Windows.Forms.ComboBox
    Friend WithEvents RadReceivingLoc As System.Windows.Forms.RadioButton
    Friend WithEvents clmVoucherNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDates As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSendingLoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmReceivingLoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
