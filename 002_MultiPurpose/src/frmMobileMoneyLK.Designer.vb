<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMobileMoneyLK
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMobileMoneyLK))
        Me.txtTotalAmount = New System.Windows.Forms.TextBox()
        Me.radTotalAmount = New System.Windows.Forms.RadioButton()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.dgvMobMoney = New System.Windows.Forms.DataGridView()
        Me.clmVoucherNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDates = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmSendName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPhone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.radDate = New System.Windows.Forms.RadioButton()
        Me.radSendName = New System.Windows.Forms.RadioButton()
        Me.txtSendName = New System.Windows.Forms.TextBox()
        Me.txtVoucherNumber = New System.Windows.Forms.TextBox()
        Me.radVoucherNumber = New System.Windows.Forms.RadioButton()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.radPhone = New System.Windows.Forms.RadioButton()
        CType(Me.dgvMobMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtTotalAmount
        '
        Me.txtTotalAmount.Enabled = False
        Me.txtTotalAmount.Location = New System.Drawing.Point(482, 30)
        Me.txtTotalAmount.Name = "txtTotalAmount"
        Me.txtTotalAmount.Size = New System.Drawing.Size(185, 20)
        Me.txtTotalAmount.TabIndex = 229
        '
        'radTotalAmount
        '
        Me.radTotalAmount.AutoSize = True
        Me.radTotalAmount.Location = New System.Drawing.Point(359, 31)
        Me.radTotalAmount.Name = "radTotalAmount"
        Me.radTotalAmount.Size = New System.Drawing.Size(115, 17)
        Me.radTotalAmount.TabIndex = 228
        Me.radTotalAmount.TabStop = True
        Me.radTotalAmount.Text = "Amount Transfered"
        Me.radTotalAmount.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImage = CType(resources.GetObject("btnClose.BackgroundImage"), System.Drawing.Image)
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(572, 56)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(95, 36)
        Me.btnClose.TabIndex = 227
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvMobMoney
        '
        Me.dgvMobMoney.AllowUserToAddRows = False
        Me.dgvMobMoney.AllowUserToDeleteRows = False
        Me.dgvMobMoney.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvMobMoney.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMobMoney.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmVoucherNo, Me.clmDates, Me.clmSendName, Me.clmPhone, Me.clmAmount})
        Me.dgvMobMoney.Location = New System.Drawing.Point(3, 98)
        Me.dgvMobMoney.Name = "dgvMobMoney"
        Me.dgvMobMoney.ReadOnly = True
        Me.dgvMobMoney.Size = New System.Drawing.Size(672, 432)
        Me.dgvMobMoney.TabIndex = 226
        '
        'clmVoucherNo
        '
        Me.clmVoucherNo.HeaderText = "Transaction Number"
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
        'clmSendName
        '
        Me.clmSendName.HeaderText = "Senders Name"
        Me.clmSendName.Name = "clmSendName"
        Me.clmSendName.ReadOnly = True
        Me.clmSendName.Width = 120
        '
        'clmPhone
        '
        Me.clmPhone.HeaderText = "Phone No"
        Me.clmPhone.Name = "clmPhone"
        Me.clmPhone.ReadOnly = True
        '
        'clmAmount
        '
        Me.clmAmount.HeaderText = "Amount Transfered"
        Me.clmAmount.Name = "clmAmount"
        Me.clmAmount.ReadOnly = True
        Me.clmAmount.Width = 150
        '
        'dtpDate
        '
        Me.dtpDate.Enabled = False
        Me.dtpDate.Location = New System.Drawing.Point(482, 7)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(185, 20)
        Me.dtpDate.TabIndex = 225
        '
        'radDate
        '
        Me.radDate.AutoSize = True
        Me.radDate.Location = New System.Drawing.Point(359, 10)
        Me.radDate.Name = "radDate"
        Me.radDate.Size = New System.Drawing.Size(107, 17)
        Me.radDate.TabIndex = 224
        Me.radDate.TabStop = True
        Me.radDate.Text = "Transaction Date"
        Me.radDate.UseVisualStyleBackColor = True
        '
        'radSendName
        '
        Me.radSendName.AutoSize = True
        Me.radSendName.Location = New System.Drawing.Point(3, 30)
        Me.radSendName.Name = "radSendName"
        Me.radSendName.Size = New System.Drawing.Size(95, 17)
        Me.radSendName.TabIndex = 223
        Me.radSendName.TabStop = True
        Me.radSendName.Text = "Senders Name"
        Me.radSendName.UseVisualStyleBackColor = True
        '
        'txtSendName
        '
        Me.txtSendName.Enabled = False
        Me.txtSendName.Location = New System.Drawing.Point(149, 30)
        Me.txtSendName.Name = "txtSendName"
        Me.txtSendName.Size = New System.Drawing.Size(191, 20)
        Me.txtSendName.TabIndex = 222
        '
        'txtVoucherNumber
        '
        Me.txtVoucherNumber.Enabled = False
        Me.txtVoucherNumber.Location = New System.Drawing.Point(149, 6)
        Me.txtVoucherNumber.Name = "txtVoucherNumber"
        Me.txtVoucherNumber.Size = New System.Drawing.Size(191, 20)
        Me.txtVoucherNumber.TabIndex = 220
        '
        'radVoucherNumber
        '
        Me.radVoucherNumber.AutoSize = True
        Me.radVoucherNumber.Location = New System.Drawing.Point(3, 7)
        Me.radVoucherNumber.Name = "radVoucherNumber"
        Me.radVoucherNumber.Size = New System.Drawing.Size(121, 17)
        Me.radVoucherNumber.TabIndex = 221
        Me.radVoucherNumber.TabStop = True
        Me.radVoucherNumber.Text = "Transaction Number"
        Me.radVoucherNumber.UseVisualStyleBackColor = True
        '
        'txtPhone
        '
        Me.txtPhone.Enabled = False
        Me.txtPhone.Location = New System.Drawing.Point(149, 53)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(191, 20)
        Me.txtPhone.TabIndex = 231
        '
        'radPhone
        '
        Me.radPhone.AutoSize = True
        Me.radPhone.Location = New System.Drawing.Point(3, 54)
        Me.radPhone.Name = "radPhone"
        Me.radPhone.Size = New System.Drawing.Size(73, 17)
        Me.radPhone.TabIndex = 230
        Me.radPhone.TabStop = True
        Me.radPhone.Text = "Phone No"
        Me.radPhone.UseVisualStyleBackColor = True
        '
        'frmMobileMoneyLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(677, 536)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.radPhone)
        Me.Controls.Add(Me.txtTotalAmount)
        Me.Controls.Add(Me.radTotalAmount)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgvMobMoney)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.radDate)
        Me.Controls.Add(Me.radSendName)
        Me.Controls.Add(Me.txtSendName)
        Me.Controls.Add(Me.txtVoucherNumber)
        Me.Controls.Add(Me.radVoucherNumber)
        Me.Name = "frmMobileMoneyLK"
        Me.Text = "Retrieve Information for Mobile Money"
        CType(Me.dgvMobMoney, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents radTotalAmount As System.Windows.Forms.RadioButton
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvMobMoney As System.Windows.Forms.DataGridView
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents radDate As System.Windows.Forms.RadioButton
    Friend WithEvents radSendName As System.Windows.Forms.RadioButton
    Friend WithEvents txtSendName As System.Windows.Forms.TextBox
    Friend WithEvents txtVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents radVoucherNumber As System.Windows.Forms.RadioButton
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents radPhone As System.Windows.Forms.RadioButton
    Friend WithEvents clmVoucherNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDates As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSendName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPhone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAmount As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
