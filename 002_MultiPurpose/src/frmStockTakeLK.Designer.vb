<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockTakeLK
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
        Me.btnClose = New System.Windows.Forms.Button
        Me.dgvGRN = New System.Windows.Forms.DataGridView
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.radDate = New System.Windows.Forms.RadioButton
        Me.radDescription = New System.Windows.Forms.RadioButton
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.txtVoucherNumber = New System.Windows.Forms.TextBox
        Me.radVoucherNumber = New System.Windows.Forms.RadioButton
        Me.clmVoucherNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDates = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmItemDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgvGRN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(502, 88)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 206
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvGRN
        '
        Me.dgvGRN.AllowUserToAddRows = False
        Me.dgvGRN.AllowUserToDeleteRows = False
        Me.dgvGRN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvGRN.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGRN.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmVoucherNo, Me.clmDates, Me.clmItemDesc})
        Me.dgvGRN.Location = New System.Drawing.Point(7, 130)
        Me.dgvGRN.Name = "dgvGRN"
        Me.dgvGRN.ReadOnly = True
        Me.dgvGRN.Size = New System.Drawing.Size(563, 344)
        Me.dgvGRN.TabIndex = 205
        '
        'dtpDate
        '
        Me.dtpDate.Enabled = False
        Me.dtpDate.Location = New System.Drawing.Point(153, 84)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(162, 20)
        Me.dtpDate.TabIndex = 204
        '
        'radDate
        '
        Me.radDate.AutoSize = True
        Me.radDate.Location = New System.Drawing.Point(7, 88)
        Me.radDate.Name = "radDate"
        Me.radDate.Size = New System.Drawing.Size(91, 17)
        Me.radDate.TabIndex = 203
        Me.radDate.TabStop = True
        Me.radDate.Text = "Voucher Date"
        Me.radDate.UseVisualStyleBackColor = True
        '
        'radDescription
        '
        Me.radDescription.AutoSize = True
        Me.radDescription.Location = New System.Drawing.Point(7, 50)
        Me.radDescription.Name = "radDescription"
        Me.radDescription.Size = New System.Drawing.Size(78, 17)
        Me.radDescription.TabIndex = 202
        Me.radDescription.TabStop = True
        Me.radDescription.Text = "Description"
        Me.radDescription.UseVisualStyleBackColor = True
        '
        'txtDescription
        '
        Me.txtDescription.Enabled = False
        Me.txtDescription.Location = New System.Drawing.Point(153, 33)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(217, 45)
        Me.txtDescription.TabIndex = 201
        '
        'txtVoucherNumber
        '
        Me.txtVoucherNumber.Enabled = False
        Me.txtVoucherNumber.Location = New System.Drawing.Point(153, 9)
        Me.txtVoucherNumber.Name = "txtVoucherNumber"
        Me.txtVoucherNumber.Size = New System.Drawing.Size(217, 20)
        Me.txtVoucherNumber.TabIndex = 199
        '
        'radVoucherNumber
        '
        Me.radVoucherNumber.AutoSize = True
        Me.radVoucherNumber.Location = New System.Drawing.Point(7, 10)
        Me.radVoucherNumber.Name = "radVoucherNumber"
        Me.radVoucherNumber.Size = New System.Drawing.Size(105, 17)
        Me.radVoucherNumber.TabIndex = 200
        Me.radVoucherNumber.TabStop = True
        Me.radVoucherNumber.Text = "Voucher Number"
        Me.radVoucherNumber.UseVisualStyleBackColor = True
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
        Me.clmDates.HeaderText = "Voucher Date"
        Me.clmDates.Name = "clmDates"
        Me.clmDates.ReadOnly = True
        Me.clmDates.Width = 120
        '
        'clmItemDesc
        '
        Me.clmItemDesc.HeaderText = "Stock Take Description"
        Me.clmItemDesc.Name = "clmItemDesc"
        Me.clmItemDesc.ReadOnly = True
        Me.clmItemDesc.Width = 250
        '
        'frmStockTakeLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(573, 411)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgvGRN)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.radDate)
        Me.Controls.Add(Me.radDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtVoucherNumber)
        Me.Controls.Add(Me.radVoucherNumber)
        Me.Name = "frmStockTakeLK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retrieve Information for Stock Take"
        CType(Me.dgvGRN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvGRN As System.Windows.Forms.DataGridView
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents radDate As System.Windows.Forms.RadioButton
    Friend WithEvents radDescription As System.Windows.Forms.RadioButton
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents radVoucherNumber As System.Windows.Forms.RadioButton
    Friend WithEvents clmVoucherNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDates As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmItemDesc As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
