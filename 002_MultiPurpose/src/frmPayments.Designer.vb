<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPayments
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblVoucherNumber = New System.Windows.Forms.Label
        Me.txtVoucherNumber = New System.Windows.Forms.TextBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.lblCurrency = New System.Windows.Forms.Label
        Me.cmbCurrency = New System.Windows.Forms.ComboBox
        Me.lblExchangeRate = New System.Windows.Forms.Label
        Me.txtExchangeRate = New System.Windows.Forms.TextBox
        Me.lblPaymentMode = New System.Windows.Forms.Label
        Me.cmbPaymentMode = New System.Windows.Forms.ComboBox
        Me.lblBankCash = New System.Windows.Forms.Label
        Me.cmbBankCash = New System.Windows.Forms.ComboBox
        Me.lblChequeNumber = New System.Windows.Forms.Label
        Me.txtChequeNumber = New System.Windows.Forms.TextBox
        Me.lblPayeeType = New System.Windows.Forms.Label
        Me.cmbPayeeType = New System.Windows.Forms.ComboBox
        Me.lblVendor = New System.Windows.Forms.Label
        Me.cmbVendor = New System.Windows.Forms.ComboBox
        Me.lblPayeeName = New System.Windows.Forms.Label
        Me.txtPayeeName = New System.Windows.Forms.TextBox
        Me.lblDesc = New System.Windows.Forms.Label
        Me.txtDesc = New System.Windows.Forms.TextBox
        Me.dgvPayments = New System.Windows.Forms.DataGridView
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmGlAccount = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.clmAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblTotal = New System.Windows.Forms.Label
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.dgvPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblVoucherNumber
        '
        Me.lblVoucherNumber.Location = New System.Drawing.Point(15, 18)
        Me.lblVoucherNumber.AutoSize = True
        Me.lblVoucherNumber.Name = "lblVoucherNumber"
        Me.lblVoucherNumber.Text = "Voucher Number"
        '
        'txtVoucherNumber
        '
        Me.txtVoucherNumber.Location = New System.Drawing.Point(120, 15)
        Me.txtVoucherNumber.Size = New System.Drawing.Size(150, 20)
        Me.txtVoucherNumber.Name = "txtVoucherNumber"
        Me.txtVoucherNumber.TabIndex = 0
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(400, 18)
        Me.lblDate.AutoSize = True
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Text = "Date"
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(500, 15)
        Me.dtpDate.Size = New System.Drawing.Size(150, 20)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.TabIndex = 1
        '
        'lblCurrency
        '
        Me.lblCurrency.Location = New System.Drawing.Point(15, 48)
        Me.lblCurrency.AutoSize = True
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Text = "Currency"
        '
        'cmbCurrency
        '
        Me.cmbCurrency.Location = New System.Drawing.Point(120, 45)
        Me.cmbCurrency.Size = New System.Drawing.Size(200, 20)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.TabIndex = 2
        Me.cmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblExchangeRate
        '
        Me.lblExchangeRate.Location = New System.Drawing.Point(400, 48)
        Me.lblExchangeRate.AutoSize = True
        Me.lblExchangeRate.Name = "lblExchangeRate"
        Me.lblExchangeRate.Text = "Exchange Rate"
        '
        'txtExchangeRate
        '
        Me.txtExchangeRate.Location = New System.Drawing.Point(500, 45)
        Me.txtExchangeRate.Size = New System.Drawing.Size(100, 20)
        Me.txtExchangeRate.Name = "txtExchangeRate"
        Me.txtExchangeRate.TabIndex = 3
        '
        'lblPaymentMode
        '
        Me.lblPaymentMode.Location = New System.Drawing.Point(15, 78)
        Me.lblPaymentMode.AutoSize = True
        Me.lblPaymentMode.Name = "lblPaymentMode"
        Me.lblPaymentMode.Text = "Payment Mode"
        '
        'cmbPaymentMode
        '
        Me.cmbPaymentMode.Location = New System.Drawing.Point(120, 75)
        Me.cmbPaymentMode.Size = New System.Drawing.Size(200, 20)
        Me.cmbPaymentMode.Name = "cmbPaymentMode"
        Me.cmbPaymentMode.TabIndex = 4
        Me.cmbPaymentMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblBankCash
        '
        Me.lblBankCash.Location = New System.Drawing.Point(400, 78)
        Me.lblBankCash.AutoSize = True
        Me.lblBankCash.Name = "lblBankCash"
        Me.lblBankCash.Text = "Paying Account"
        '
        'cmbBankCash
        '
        Me.cmbBankCash.Location = New System.Drawing.Point(500, 75)
        Me.cmbBankCash.Size = New System.Drawing.Size(230, 20)
        Me.cmbBankCash.Name = "cmbBankCash"
        Me.cmbBankCash.TabIndex = 5
        Me.cmbBankCash.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblChequeNumber
        '
        Me.lblChequeNumber.Location = New System.Drawing.Point(400, 108)
        Me.lblChequeNumber.AutoSize = True
        Me.lblChequeNumber.Name = "lblChequeNumber"
        Me.lblChequeNumber.Text = "Cheque Number"
        '
        'txtChequeNumber
        '
        Me.txtChequeNumber.Location = New System.Drawing.Point(500, 105)
        Me.txtChequeNumber.Size = New System.Drawing.Size(150, 20)
        Me.txtChequeNumber.Name = "txtChequeNumber"
        Me.txtChequeNumber.TabIndex = 6
        '
        'lblPayeeType
        '
        Me.lblPayeeType.Location = New System.Drawing.Point(15, 108)
        Me.lblPayeeType.AutoSize = True
        Me.lblPayeeType.Name = "lblPayeeType"
        Me.lblPayeeType.Text = "Payee Type"
        '
        'cmbPayeeType
        '
        Me.cmbPayeeType.Location = New System.Drawing.Point(120, 105)
        Me.cmbPayeeType.Size = New System.Drawing.Size(200, 20)
        Me.cmbPayeeType.Name = "cmbPayeeType"
        Me.cmbPayeeType.TabIndex = 7
        Me.cmbPayeeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPayeeType.Items.AddRange(New Object() {"Others", "Vendor"})
        '
        'lblVendor
        '
        Me.lblVendor.Location = New System.Drawing.Point(15, 138)
        Me.lblVendor.AutoSize = True
        Me.lblVendor.Name = "lblVendor"
        Me.lblVendor.Text = "Vendor"
        '
        'cmbVendor
        '
        Me.cmbVendor.Location = New System.Drawing.Point(120, 135)
        Me.cmbVendor.Size = New System.Drawing.Size(200, 20)
        Me.cmbVendor.Name = "cmbVendor"
        Me.cmbVendor.TabIndex = 8
        Me.cmbVendor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblPayeeName
        '
        Me.lblPayeeName.Location = New System.Drawing.Point(400, 138)
        Me.lblPayeeName.AutoSize = True
        Me.lblPayeeName.Name = "lblPayeeName"
        Me.lblPayeeName.Text = "Payee Name"
        '
        'txtPayeeName
        '
        Me.txtPayeeName.Location = New System.Drawing.Point(500, 135)
        Me.txtPayeeName.Size = New System.Drawing.Size(230, 20)
        Me.txtPayeeName.Name = "txtPayeeName"
        Me.txtPayeeName.TabIndex = 9
        '
        'lblDesc
        '
        Me.lblDesc.Location = New System.Drawing.Point(15, 168)
        Me.lblDesc.AutoSize = True
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Text = "Description"
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(120, 165)
        Me.txtDesc.Size = New System.Drawing.Size(610, 20)
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.TabIndex = 10
        '
        'dgvPayments
        '
        Me.dgvPayments.Location = New System.Drawing.Point(15, 200)
        Me.dgvPayments.Size = New System.Drawing.Size(715, 270)
        Me.dgvPayments.Name = "dgvPayments"
        Me.dgvPayments.TabIndex = 11
        Me.dgvPayments.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSN, Me.clmDesc, Me.clmGlAccount, Me.clmAmount})
        Me.clmSN.HeaderText = "SN"
        Me.clmSN.Name = "clmSN"
        Me.clmSN.Width = 40
        Me.clmSN.ReadOnly = True
        Me.clmDesc.HeaderText = "Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.Width = 280
        Me.clmGlAccount.HeaderText = "GL Account"
        Me.clmGlAccount.Name = "clmGlAccount"
        Me.clmGlAccount.Width = 250
        Me.clmAmount.HeaderText = "Amount"
        Me.clmAmount.Name = "clmAmount"
        Me.clmAmount.Width = 100
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(480, 483)
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Text = "Total Amount"
        '
        'txtTotal
        '
        Me.txtTotal.Location = New System.Drawing.Point(580, 480)
        Me.txtTotal.Size = New System.Drawing.Size(150, 20)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.TabIndex = 12
        Me.txtTotal.ReadOnly = True
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(15, 520)
        Me.btnNew.Size = New System.Drawing.Size(80, 23)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.TabIndex = 13
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(105, 520)
        Me.btnSave.Size = New System.Drawing.Size(80, 23)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 14
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(195, 520)
        Me.btnDelete.Size = New System.Drawing.Size(80, 23)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 15
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(285, 520)
        Me.btnPrint.Size = New System.Drawing.Size(80, 23)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.TabIndex = 16
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(650, 520)
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 17
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmPayments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 560)
        Me.Controls.Add(Me.lblVoucherNumber)
        Me.Controls.Add(Me.txtVoucherNumber)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.lblCurrency)
        Me.Controls.Add(Me.cmbCurrency)
        Me.Controls.Add(Me.lblExchangeRate)
        Me.Controls.Add(Me.txtExchangeRate)
        Me.Controls.Add(Me.lblPaymentMode)
        Me.Controls.Add(Me.cmbPaymentMode)
        Me.Controls.Add(Me.lblBankCash)
        Me.Controls.Add(Me.cmbBankCash)
        Me.Controls.Add(Me.lblChequeNumber)
        Me.Controls.Add(Me.txtChequeNumber)
        Me.Controls.Add(Me.lblPayeeType)
        Me.Controls.Add(Me.cmbPayeeType)
        Me.Controls.Add(Me.lblVendor)
        Me.Controls.Add(Me.cmbVendor)
        Me.Controls.Add(Me.lblPayeeName)
        Me.Controls.Add(Me.txtPayeeName)
        Me.Controls.Add(Me.lblDesc)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.dgvPayments)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmPayments"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Payment Voucher"
        CType(Me.dgvPayments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVoucherNumber As System.Windows.Forms.Label
    Friend WithEvents txtVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents lblExchangeRate As System.Windows.Forms.Label
    Friend WithEvents txtExchangeRate As System.Windows.Forms.TextBox
    Friend WithEvents lblPaymentMode As System.Windows.Forms.Label
    Friend WithEvents cmbPaymentMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblBankCash As System.Windows.Forms.Label
    Friend WithEvents cmbBankCash As System.Windows.Forms.ComboBox
    Friend WithEvents lblChequeNumber As System.Windows.Forms.Label
    Friend WithEvents txtChequeNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblPayeeType As System.Windows.Forms.Label
    Friend WithEvents cmbPayeeType As System.Windows.Forms.ComboBox
    Friend WithEvents lblVendor As System.Windows.Forms.Label
    Friend WithEvents cmbVendor As System.Windows.Forms.ComboBox
    Friend WithEvents lblPayeeName As System.Windows.Forms.Label
    Friend WithEvents txtPayeeName As System.Windows.Forms.TextBox
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents dgvPayments As System.Windows.Forms.DataGridView
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmGlAccount As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
