<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDebitCreditNote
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        Me.tbrNew = New System.Windows.Forms.ToolBarButton
        Me.lblVoucherNumber = New System.Windows.Forms.Label
        Me.txtVoucherNumber = New System.Windows.Forms.TextBox
        Me.btnLookup = New System.Windows.Forms.Button
        Me.lblDate = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.lblCurrency = New System.Windows.Forms.Label
        Me.cmbCurrency = New System.Windows.Forms.ComboBox
        Me.lblExchangeRate = New System.Windows.Forms.Label
        Me.txtExchangeRate = New System.Windows.Forms.TextBox
        Me.lblCustomer = New System.Windows.Forms.Label
        Me.cmbCustomer = New System.Windows.Forms.ComboBox
        Me.lblBeneficiary = New System.Windows.Forms.Label
        Me.txtBeneficiary = New System.Windows.Forms.TextBox
        Me.lblTotalAmount = New System.Windows.Forms.Label
        Me.txtTotalAmount = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.dgvNote = New System.Windows.Forms.DataGridView
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmGLAccount = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.clmAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblTotalItems = New System.Windows.Forms.Label
        Me.txtTotalItems = New System.Windows.Forms.TextBox
        CType(Me.dgvNote, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrButtons
        '
        Me.tbrButtons.Name = "tbrButtons"
        Me.tbrButtons.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrSave, Me.tbrDelete, Me.tbrClose, Me.tbrNew})
        Me.tbrButtons.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrButtons.DropDownArrows = True
        Me.tbrButtons.ShowToolTips = True
        Me.tbrButtons.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        Me.tbrButtons.Location = New System.Drawing.Point(0, 0)
        Me.tbrButtons.Size = New System.Drawing.Size(700, 28)
        '
        'tbrSave
        '
        Me.tbrSave.Name = "tbrSave"
        Me.tbrSave.ImageIndex = 0
        Me.tbrSave.Text = "Save"
        '
        'tbrDelete
        '
        Me.tbrDelete.Name = "tbrDelete"
        Me.tbrDelete.ImageIndex = 1
        Me.tbrDelete.Text = "Delete"
        '
        'tbrClose
        '
        Me.tbrClose.Name = "tbrClose"
        Me.tbrClose.ImageIndex = 2
        Me.tbrClose.Text = "Close"
        '
        'tbrNew
        '
        Me.tbrNew.Name = "tbrNew"
        Me.tbrNew.ImageIndex = 4
        Me.tbrNew.Text = "New"
        '
        'lblVoucherNumber
        '
        Me.lblVoucherNumber.Name = "lblVoucherNumber"
        Me.lblVoucherNumber.Location = New System.Drawing.Point(12, 45)
        Me.lblVoucherNumber.Size = New System.Drawing.Size(90, 13)
        Me.lblVoucherNumber.Text = "Note Number"
        Me.lblVoucherNumber.AutoSize = True
        '
        'txtVoucherNumber
        '
        Me.txtVoucherNumber.Name = "txtVoucherNumber"
        Me.txtVoucherNumber.Location = New System.Drawing.Point(120, 42)
        Me.txtVoucherNumber.Size = New System.Drawing.Size(150, 20)
        Me.txtVoucherNumber.TabIndex = 0
        '
        'btnLookup
        '
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Location = New System.Drawing.Point(276, 41)
        Me.btnLookup.Size = New System.Drawing.Size(30, 22)
        Me.btnLookup.Text = "---"
        Me.btnLookup.TabStop = False
        '
        'lblDate
        '
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Location = New System.Drawing.Point(420, 45)
        Me.lblDate.Size = New System.Drawing.Size(90, 13)
        Me.lblDate.Text = "Transaction Date"
        Me.lblDate.AutoSize = True
        '
        'dtpDate
        '
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Location = New System.Drawing.Point(520, 42)
        Me.dtpDate.Size = New System.Drawing.Size(150, 20)
        Me.dtpDate.TabIndex = 1
        '
        'lblCurrency
        '
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Location = New System.Drawing.Point(12, 75)
        Me.lblCurrency.Size = New System.Drawing.Size(90, 13)
        Me.lblCurrency.Text = "Currency"
        Me.lblCurrency.AutoSize = True
        '
        'cmbCurrency
        '
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Location = New System.Drawing.Point(120, 72)
        Me.cmbCurrency.Size = New System.Drawing.Size(200, 21)
        Me.cmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrency.TabIndex = 2
        '
        'lblExchangeRate
        '
        Me.lblExchangeRate.Name = "lblExchangeRate"
        Me.lblExchangeRate.Location = New System.Drawing.Point(420, 75)
        Me.lblExchangeRate.Size = New System.Drawing.Size(90, 13)
        Me.lblExchangeRate.Text = "Exchange Rate"
        Me.lblExchangeRate.AutoSize = True
        '
        'txtExchangeRate
        '
        Me.txtExchangeRate.Name = "txtExchangeRate"
        Me.txtExchangeRate.Location = New System.Drawing.Point(520, 72)
        Me.txtExchangeRate.Size = New System.Drawing.Size(150, 20)
        Me.txtExchangeRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtExchangeRate.TabIndex = 3
        '
        'lblCustomer
        '
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Location = New System.Drawing.Point(12, 105)
        Me.lblCustomer.Size = New System.Drawing.Size(90, 13)
        Me.lblCustomer.Text = "Customer"
        Me.lblCustomer.AutoSize = True
        '
        'cmbCustomer
        '
        Me.cmbCustomer.Name = "cmbCustomer"
        Me.cmbCustomer.Location = New System.Drawing.Point(120, 102)
        Me.cmbCustomer.Size = New System.Drawing.Size(280, 21)
        Me.cmbCustomer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCustomer.TabIndex = 4
        '
        'lblBeneficiary
        '
        Me.lblBeneficiary.Name = "lblBeneficiary"
        Me.lblBeneficiary.Location = New System.Drawing.Point(420, 105)
        Me.lblBeneficiary.Size = New System.Drawing.Size(90, 13)
        Me.lblBeneficiary.Text = "Beneficiary"
        Me.lblBeneficiary.AutoSize = True
        '
        'txtBeneficiary
        '
        Me.txtBeneficiary.Name = "txtBeneficiary"
        Me.txtBeneficiary.Location = New System.Drawing.Point(520, 102)
        Me.txtBeneficiary.Size = New System.Drawing.Size(250, 20)
        Me.txtBeneficiary.TabIndex = 5
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Location = New System.Drawing.Point(12, 135)
        Me.lblTotalAmount.Size = New System.Drawing.Size(90, 13)
        Me.lblTotalAmount.Text = "Note Amount"
        Me.lblTotalAmount.AutoSize = True
        '
        'txtTotalAmount
        '
        Me.txtTotalAmount.Name = "txtTotalAmount"
        Me.txtTotalAmount.Location = New System.Drawing.Point(120, 132)
        Me.txtTotalAmount.Size = New System.Drawing.Size(150, 20)
        Me.txtTotalAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalAmount.TabIndex = 6
        '
        'lblDescription
        '
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Location = New System.Drawing.Point(420, 135)
        Me.lblDescription.Size = New System.Drawing.Size(90, 13)
        Me.lblDescription.Text = "Description"
        Me.lblDescription.AutoSize = True
        '
        'txtDescription
        '
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Location = New System.Drawing.Point(520, 132)
        Me.txtDescription.Size = New System.Drawing.Size(250, 40)
        Me.txtDescription.Multiline = True
        Me.txtDescription.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescription.TabIndex = 7
        '
        'dgvNote
        '
        Me.dgvNote.Name = "dgvNote"
        Me.dgvNote.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSN, Me.clmDesc, Me.clmGLAccount, Me.clmAmount})
        Me.dgvNote.Location = New System.Drawing.Point(12, 180)
        Me.dgvNote.Size = New System.Drawing.Size(758, 200)
        Me.dgvNote.TabIndex = 8
        '
        'clmSN
        '
        Me.clmSN.Name = "clmSN"
        Me.clmSN.HeaderText = "SN"
        Me.clmSN.Width = 40
        Me.clmSN.ReadOnly = True
        '
        'clmDesc
        '
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.HeaderText = "Item Description"
        Me.clmDesc.Width = 300
        '
        'clmGLAccount
        '
        Me.clmGLAccount.Name = "clmGLAccount"
        Me.clmGLAccount.HeaderText = "GL Account"
        Me.clmGLAccount.Width = 250
        Me.clmGLAccount.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.clmGLAccount.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        '
        'clmAmount
        '
        Me.clmAmount.Name = "clmAmount"
        Me.clmAmount.HeaderText = "Amount"
        Me.clmAmount.Width = 120
        Me.clmAmount.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblTotalItems
        '
        Me.lblTotalItems.Name = "lblTotalItems"
        Me.lblTotalItems.Location = New System.Drawing.Point(420, 391)
        Me.lblTotalItems.Size = New System.Drawing.Size(90, 13)
        Me.lblTotalItems.Text = "Total Items Value"
        Me.lblTotalItems.AutoSize = True
        '
        'txtTotalItems
        '
        Me.txtTotalItems.Name = "txtTotalItems"
        Me.txtTotalItems.Location = New System.Drawing.Point(620, 388)
        Me.txtTotalItems.Size = New System.Drawing.Size(150, 20)
        Me.txtTotalItems.ReadOnly = True
        Me.txtTotalItems.TabStop = False
        Me.txtTotalItems.Text = "0"
        Me.txtTotalItems.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmDebitCreditNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 421)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Debit Note"
        Me.MaximizeBox = False
        Me.Controls.Add(Me.tbrButtons)
        Me.Controls.Add(Me.lblVoucherNumber)
        Me.Controls.Add(Me.txtVoucherNumber)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.lblCurrency)
        Me.Controls.Add(Me.cmbCurrency)
        Me.Controls.Add(Me.lblExchangeRate)
        Me.Controls.Add(Me.txtExchangeRate)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.cmbCustomer)
        Me.Controls.Add(Me.lblBeneficiary)
        Me.Controls.Add(Me.txtBeneficiary)
        Me.Controls.Add(Me.lblTotalAmount)
        Me.Controls.Add(Me.txtTotalAmount)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.dgvNote)
        Me.Controls.Add(Me.lblTotalItems)
        Me.Controls.Add(Me.txtTotalItems)
        Me.Name = "frmDebitCreditNote"
        CType(Me.dgvNote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblVoucherNumber As System.Windows.Forms.Label
    Friend WithEvents txtVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents lblExchangeRate As System.Windows.Forms.Label
    Friend WithEvents txtExchangeRate As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents cmbCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents lblBeneficiary As System.Windows.Forms.Label
    Friend WithEvents txtBeneficiary As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalAmount As System.Windows.Forms.Label
    Friend WithEvents txtTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents dgvNote As System.Windows.Forms.DataGridView
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmGLAccount As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotalItems As System.Windows.Forms.Label
    Friend WithEvents txtTotalItems As System.Windows.Forms.TextBox
End Class
