<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSupplierInvoice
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtTotalItems = New System.Windows.Forms.TextBox
        Me.cmbCreditAccount = New System.Windows.Forms.ComboBox
        Me.lblBankCash = New System.Windows.Forms.Label
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnAction = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtExchangeRate = New System.Windows.Forms.TextBox
        Me.cmbCurrency = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.dgvSuppInvoice = New System.Windows.Forms.DataGridView
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDebitAccount = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmUnitPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtTotalInvoiceValue = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.btnLookup = New System.Windows.Forms.Button
        Me.txtInvoiceNumber = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbVendor = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        CType(Me.dgvSuppInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescription.Location = New System.Drawing.Point(533, 58)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(296, 60)
        Me.txtDescription.TabIndex = 266
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(545, 477)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 13)
        Me.Label4.TabIndex = 249
        Me.Label4.Text = "Total Amount on all Items"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(392, 75)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 13)
        Me.Label14.TabIndex = 265
        Me.Label14.Text = "Description"
        '
        'txtTotalItems
        '
        Me.txtTotalItems.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalItems.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalItems.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalItems.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalItems.Location = New System.Drawing.Point(679, 473)
        Me.txtTotalItems.Name = "txtTotalItems"
        Me.txtTotalItems.ReadOnly = True
        Me.txtTotalItems.Size = New System.Drawing.Size(148, 20)
        Me.txtTotalItems.TabIndex = 250
        Me.txtTotalItems.Text = "0"
        Me.txtTotalItems.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbCreditAccount
        '
        Me.cmbCreditAccount.FormattingEnabled = True
        Me.cmbCreditAccount.Location = New System.Drawing.Point(533, 34)
        Me.cmbCreditAccount.Name = "cmbCreditAccount"
        Me.cmbCreditAccount.Size = New System.Drawing.Size(296, 21)
        Me.cmbCreditAccount.Sorted = True
        Me.cmbCreditAccount.TabIndex = 261
        '
        'lblBankCash
        '
        Me.lblBankCash.AutoSize = True
        Me.lblBankCash.Location = New System.Drawing.Point(392, 38)
        Me.lblBankCash.Name = "lblBankCash"
        Me.lblBankCash.Size = New System.Drawing.Size(137, 13)
        Me.lblBankCash.TabIndex = 262
        Me.lblBankCash.Text = "Creditors Account To Credit"
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(253, 470)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(83, 23)
        Me.btnNew.TabIndex = 258
        Me.btnNew.Text = "New Voucher"
        Me.btnNew.UseVisualStyleBackColor = True
        Me.btnNew.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(101, 470)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 23)
        Me.btnClose.TabIndex = 257
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnAction
        '
        Me.btnAction.Location = New System.Drawing.Point(25, 470)
        Me.btnAction.Name = "btnAction"
        Me.btnAction.Size = New System.Drawing.Size(68, 23)
        Me.btnAction.TabIndex = 256
        Me.btnAction.Text = "ADD"
        Me.btnAction.UseVisualStyleBackColor = True
        Me.btnAction.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(181, 470)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(64, 23)
        Me.btnPrint.TabIndex = 255
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.btnPrint.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 83)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 13)
        Me.Label8.TabIndex = 254
        Me.Label8.Text = "Exchange Rate"
        '
        'txtExchangeRate
        '
        Me.txtExchangeRate.Location = New System.Drawing.Point(109, 77)
        Me.txtExchangeRate.Name = "txtExchangeRate"
        Me.txtExchangeRate.Size = New System.Drawing.Size(187, 20)
        Me.txtExchangeRate.TabIndex = 253
        Me.txtExchangeRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbCurrency
        '
        Me.cmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrency.FormattingEnabled = True
        Me.cmbCurrency.Location = New System.Drawing.Point(109, 6)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Size = New System.Drawing.Size(140, 21)
        Me.cmbCurrency.TabIndex = 251
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 12)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(49, 13)
        Me.Label27.TabIndex = 252
        Me.Label27.Text = "Currency"
        '
        'dgvSuppInvoice
        '
        Me.dgvSuppInvoice.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvSuppInvoice.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSuppInvoice.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSN, Me.clmDebitAccount, Me.clmDesc, Me.clmQty, Me.clmUnitPrice, Me.clmTotal})
        Me.dgvSuppInvoice.Location = New System.Drawing.Point(11, 142)
        Me.dgvSuppInvoice.Name = "dgvSuppInvoice"
        Me.dgvSuppInvoice.Size = New System.Drawing.Size(823, 315)
        Me.dgvSuppInvoice.TabIndex = 248
        '
        'clmSN
        '
        Me.clmSN.HeaderText = "SN"
        Me.clmSN.Name = "clmSN"
        Me.clmSN.ReadOnly = True
        Me.clmSN.Width = 40
        '
        'clmDebitAccount
        '
        Me.clmDebitAccount.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.clmDebitAccount.DropDownWidth = 500
        Me.clmDebitAccount.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmDebitAccount.HeaderText = "Account To Debit"
        Me.clmDebitAccount.Name = "clmDebitAccount"
        Me.clmDebitAccount.Sorted = True
        Me.clmDebitAccount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.clmDebitAccount.ToolTipText = "Select Stock Item"
        Me.clmDebitAccount.Width = 230
        '
        'clmDesc
        '
        Me.clmDesc.HeaderText = "Item Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.Width = 200
        '
        'clmQty
        '
        Me.clmQty.HeaderText = "Quantity"
        Me.clmQty.Name = "clmQty"
        Me.clmQty.Width = 60
        '
        'clmUnitPrice
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmUnitPrice.DefaultCellStyle = DataGridViewCellStyle7
        Me.clmUnitPrice.HeaderText = "Unit Price"
        Me.clmUnitPrice.Name = "clmUnitPrice"
        Me.clmUnitPrice.Width = 110
        '
        'clmTotal
        '
        Me.clmTotal.HeaderText = "Total Amount"
        Me.clmTotal.Name = "clmTotal"
        Me.clmTotal.ReadOnly = True
        Me.clmTotal.Width = 140
        '
        'txtTotalInvoiceValue
        '
        Me.txtTotalInvoiceValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalInvoiceValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalInvoiceValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalInvoiceValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalInvoiceValue.Location = New System.Drawing.Point(109, 103)
        Me.txtTotalInvoiceValue.Name = "txtTotalInvoiceValue"
        Me.txtTotalInvoiceValue.Size = New System.Drawing.Size(187, 20)
        Me.txtTotalInvoiceValue.TabIndex = 247
        Me.txtTotalInvoiceValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 13)
        Me.Label5.TabIndex = 246
        Me.Label5.Text = "Total Invoice Value"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(392, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 13)
        Me.Label3.TabIndex = 234
        Me.Label3.Text = "Transaction Date"
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(533, 8)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(139, 20)
        Me.dtpDate.TabIndex = 233
        '
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(274, 54)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 232
        Me.btnLookup.Text = "---"
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'txtInvoiceNumber
        '
        Me.txtInvoiceNumber.Location = New System.Drawing.Point(109, 55)
        Me.txtInvoiceNumber.Name = "txtInvoiceNumber"
        Me.txtInvoiceNumber.Size = New System.Drawing.Size(160, 20)
        Me.txtInvoiceNumber.TabIndex = 230
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 231
        Me.Label1.Text = "Invoice Number"
        '
        'cmbVendor
        '
        Me.cmbVendor.FormattingEnabled = True
        Me.cmbVendor.Location = New System.Drawing.Point(109, 30)
        Me.cmbVendor.Name = "cmbVendor"
        Me.cmbVendor.Size = New System.Drawing.Size(187, 21)
        Me.cmbVendor.TabIndex = 267
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 268
        Me.Label6.Text = "Vendor"
        '
        'frmSupplierInvoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(834, 499)
        Me.Controls.Add(Me.cmbVendor)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtTotalItems)
        Me.Controls.Add(Me.cmbCreditAccount)
        Me.Controls.Add(Me.lblBankCash)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnAction)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtExchangeRate)
        Me.Controls.Add(Me.cmbCurrency)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.dgvSuppInvoice)
        Me.Controls.Add(Me.txtTotalInvoiceValue)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.txtInvoiceNumber)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmSupplierInvoice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Supplier Invoice"
        CType(Me.dgvSuppInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtTotalItems As System.Windows.Forms.TextBox
    Friend WithEvents cmbCreditAccount As System.Windows.Forms.ComboBox
    Friend WithEvents lblBankCash As System.Windows.Forms.Label
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnAction As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtExchangeRate As System.Windows.Forms.TextBox
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents dgvSuppInvoice As System.Windows.Forms.DataGridView
    Friend WithEvents txtTotalInvoiceValue As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents txtInvoiceNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbVendor As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDebitAccount As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmUnitPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTotal As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
