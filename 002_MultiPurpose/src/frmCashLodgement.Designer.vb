<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashLodgement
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
        Me.btnLookup = New System.Windows.Forms.Button
        Me.lblDate = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.lblCurrency = New System.Windows.Forms.Label
        Me.cmbCurrency = New System.Windows.Forms.ComboBox
        Me.lblExchangeRate = New System.Windows.Forms.Label
        Me.txtExchangeRate = New System.Windows.Forms.TextBox
        Me.lblCashAccount = New System.Windows.Forms.Label
        Me.cmbCashAccount = New System.Windows.Forms.ComboBox
        Me.lblLodgersName = New System.Windows.Forms.Label
        Me.txtLodgersName = New System.Windows.Forms.TextBox
        Me.lblDesc = New System.Windows.Forms.Label
        Me.txtDesc = New System.Windows.Forms.TextBox
        Me.dgvLodgement = New System.Windows.Forms.DataGridView
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmBank = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.clmAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblTotal = New System.Windows.Forms.Label
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.dgvLodgement, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(280, 14)
        Me.btnLookup.Size = New System.Drawing.Size(60, 23)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.TabIndex = 1
        Me.btnLookup.Text = "Lookup"
        Me.btnLookup.UseVisualStyleBackColor = True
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
        Me.dtpDate.TabIndex = 2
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
        Me.cmbCurrency.TabIndex = 3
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
        Me.txtExchangeRate.TabIndex = 4
        '
        'lblCashAccount
        '
        Me.lblCashAccount.Location = New System.Drawing.Point(15, 78)
        Me.lblCashAccount.AutoSize = True
        Me.lblCashAccount.Name = "lblCashAccount"
        Me.lblCashAccount.Text = "Cash Account"
        '
        'cmbCashAccount
        '
        Me.cmbCashAccount.Location = New System.Drawing.Point(120, 75)
        Me.cmbCashAccount.Size = New System.Drawing.Size(200, 20)
        Me.cmbCashAccount.Name = "cmbCashAccount"
        Me.cmbCashAccount.TabIndex = 5
        Me.cmbCashAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblLodgersName
        '
        Me.lblLodgersName.Location = New System.Drawing.Point(400, 78)
        Me.lblLodgersName.AutoSize = True
        Me.lblLodgersName.Name = "lblLodgersName"
        Me.lblLodgersName.Text = "Lodger's Name"
        '
        'txtLodgersName
        '
        Me.txtLodgersName.Location = New System.Drawing.Point(500, 75)
        Me.txtLodgersName.Size = New System.Drawing.Size(230, 20)
        Me.txtLodgersName.Name = "txtLodgersName"
        Me.txtLodgersName.TabIndex = 6
        '
        'lblDesc
        '
        Me.lblDesc.Location = New System.Drawing.Point(15, 108)
        Me.lblDesc.AutoSize = True
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Text = "Description"
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(120, 105)
        Me.txtDesc.Size = New System.Drawing.Size(610, 20)
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.TabIndex = 7
        '
        'dgvLodgement
        '
        Me.dgvLodgement.Location = New System.Drawing.Point(15, 140)
        Me.dgvLodgement.Size = New System.Drawing.Size(715, 270)
        Me.dgvLodgement.Name = "dgvLodgement"
        Me.dgvLodgement.TabIndex = 8
        Me.dgvLodgement.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSN, Me.clmDesc, Me.clmBank, Me.clmAmount})
        Me.clmSN.HeaderText = "SN"
        Me.clmSN.Name = "clmSN"
        Me.clmSN.Width = 40
        Me.clmSN.ReadOnly = True
        Me.clmDesc.HeaderText = "Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.Width = 280
        Me.clmBank.HeaderText = "Receiving Bank"
        Me.clmBank.Name = "clmBank"
        Me.clmBank.Width = 250
        Me.clmAmount.HeaderText = "Amount"
        Me.clmAmount.Name = "clmAmount"
        Me.clmAmount.Width = 100
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(450, 423)
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Text = "Total Amount Lodged"
        '
        'txtTotal
        '
        Me.txtTotal.Location = New System.Drawing.Point(580, 420)
        Me.txtTotal.Size = New System.Drawing.Size(150, 20)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.TabIndex = 9
        Me.txtTotal.ReadOnly = True
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(15, 460)
        Me.btnNew.Size = New System.Drawing.Size(80, 23)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.TabIndex = 10
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(105, 460)
        Me.btnSave.Size = New System.Drawing.Size(80, 23)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 11
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(195, 460)
        Me.btnDelete.Size = New System.Drawing.Size(80, 23)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 12
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(650, 460)
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 13
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmCashLodgement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 500)
        Me.Controls.Add(Me.lblVoucherNumber)
        Me.Controls.Add(Me.txtVoucherNumber)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.lblCurrency)
        Me.Controls.Add(Me.cmbCurrency)
        Me.Controls.Add(Me.lblExchangeRate)
        Me.Controls.Add(Me.txtExchangeRate)
        Me.Controls.Add(Me.lblCashAccount)
        Me.Controls.Add(Me.cmbCashAccount)
        Me.Controls.Add(Me.lblLodgersName)
        Me.Controls.Add(Me.txtLodgersName)
        Me.Controls.Add(Me.lblDesc)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.dgvLodgement)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmCashLodgement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cash Lodgement"
        CType(Me.dgvLodgement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVoucherNumber As System.Windows.Forms.Label
    Friend WithEvents txtVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents lblExchangeRate As System.Windows.Forms.Label
    Friend WithEvents txtExchangeRate As System.Windows.Forms.TextBox
    Friend WithEvents lblCashAccount As System.Windows.Forms.Label
    Friend WithEvents cmbCashAccount As System.Windows.Forms.ComboBox
    Friend WithEvents lblLodgersName As System.Windows.Forms.Label
    Friend WithEvents txtLodgersName As System.Windows.Forms.TextBox
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents dgvLodgement As System.Windows.Forms.DataGridView
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBank As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
