<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJournalVoucher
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTotalCredits = New System.Windows.Forms.TextBox()
        Me.dgvJV = New System.Windows.Forms.DataGridView()
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmGlAccount = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmDebit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmCredit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtExchangeRate = New System.Windows.Forms.TextBox()
        Me.cmbCurrency = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.btnLookup = New System.Windows.Forms.Button()
        Me.txtVoucherNumber = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTotalDebits = New System.Windows.Forms.TextBox()
        Me.tbrButtons = New System.Windows.Forms.ToolBar()
        Me.tbrSave = New System.Windows.Forms.ToolBarButton()
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton()
        Me.tbrClose = New System.Windows.Forms.ToolBarButton()
        Me.tbrPrint = New System.Windows.Forms.ToolBarButton()
        Me.tbrNew = New System.Windows.Forms.ToolBarButton()
        CType(Me.dgvJV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(235, 459)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(83, 23)
        Me.btnNew.TabIndex = 217
        Me.btnNew.Text = "New Voucher"
        Me.btnNew.UseVisualStyleBackColor = True
        Me.btnNew.Visible = False
        '
        'txtDesc
        '
        Me.txtDesc.BackColor = System.Drawing.SystemColors.Window
        Me.txtDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDesc.Location = New System.Drawing.Point(396, 66)
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(246, 58)
        Me.txtDesc.TabIndex = 216
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(287, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 13)
        Me.Label7.TabIndex = 215
        Me.Label7.Text = "Voucher Description"
        '
        'txtTotalCredits
        '
        Me.txtTotalCredits.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalCredits.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalCredits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalCredits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalCredits.Location = New System.Drawing.Point(499, 459)
        Me.txtTotalCredits.Name = "txtTotalCredits"
        Me.txtTotalCredits.ReadOnly = True
        Me.txtTotalCredits.Size = New System.Drawing.Size(143, 20)
        Me.txtTotalCredits.TabIndex = 214
        Me.txtTotalCredits.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dgvJV
        '
        Me.dgvJV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvJV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvJV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSN, Me.clmGlAccount, Me.clmDebit, Me.clmCredit})
        Me.dgvJV.Location = New System.Drawing.Point(8, 130)
        Me.dgvJV.Name = "dgvJV"
        Me.dgvJV.Size = New System.Drawing.Size(634, 316)
        Me.dgvJV.TabIndex = 206
        '
        'clmSN
        '
        Me.clmSN.HeaderText = "SN"
        Me.clmSN.Name = "clmSN"
        Me.clmSN.ReadOnly = True
        Me.clmSN.Width = 40
        '
        'clmGlAccount
        '
        Me.clmGlAccount.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.clmGlAccount.DropDownWidth = 500
        Me.clmGlAccount.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmGlAccount.HeaderText = "GL Account"
        Me.clmGlAccount.Name = "clmGlAccount"
        Me.clmGlAccount.ToolTipText = "Select the Account to Debit in the General Ledger Account here"
        Me.clmGlAccount.Width = 250
        '
        'clmDebit
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmDebit.DefaultCellStyle = DataGridViewCellStyle1
        Me.clmDebit.HeaderText = "Debit"
        Me.clmDebit.Name = "clmDebit"
        Me.clmDebit.Width = 150
        '
        'clmCredit
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmCredit.DefaultCellStyle = DataGridViewCellStyle2
        Me.clmCredit.HeaderText = "Credit"
        Me.clmCredit.Name = "clmCredit"
        Me.clmCredit.Width = 150
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(287, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 197
        Me.Label3.Text = "Voucher Date"
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(396, 40)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(246, 20)
        Me.dtpDate.TabIndex = 196
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 195
        Me.Label2.Text = "Exchange Rate"
        '
        'txtExchangeRate
        '
        Me.txtExchangeRate.Location = New System.Drawing.Point(105, 91)
        Me.txtExchangeRate.Name = "txtExchangeRate"
        Me.txtExchangeRate.Size = New System.Drawing.Size(140, 20)
        Me.txtExchangeRate.TabIndex = 194
        Me.txtExchangeRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbCurrency
        '
        Me.cmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrency.FormattingEnabled = True
        Me.cmbCurrency.Location = New System.Drawing.Point(105, 65)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Size = New System.Drawing.Size(140, 21)
        Me.cmbCurrency.TabIndex = 192
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(5, 73)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(49, 13)
        Me.Label27.TabIndex = 193
        Me.Label27.Text = "Currency"
        '
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(233, 37)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 191
        Me.btnLookup.Text = "---"
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'txtVoucherNumber
        '
        Me.txtVoucherNumber.Location = New System.Drawing.Point(105, 39)
        Me.txtVoucherNumber.Name = "txtVoucherNumber"
        Me.txtVoucherNumber.Size = New System.Drawing.Size(122, 20)
        Me.txtVoucherNumber.TabIndex = 189
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 190
        Me.Label1.Text = "Voucher Number"
        '
        'txtTotalDebits
        '
        Me.txtTotalDebits.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalDebits.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalDebits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDebits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalDebits.Location = New System.Drawing.Point(350, 459)
        Me.txtTotalDebits.Name = "txtTotalDebits"
        Me.txtTotalDebits.ReadOnly = True
        Me.txtTotalDebits.Size = New System.Drawing.Size(143, 20)
        Me.txtTotalDebits.TabIndex = 218
        Me.txtTotalDebits.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbrButtons
        '
        Me.tbrButtons.AutoSize = False
        Me.tbrButtons.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrSave, Me.tbrDelete, Me.tbrClose, Me.tbrPrint, Me.tbrNew})
        Me.tbrButtons.ButtonSize = New System.Drawing.Size(5, 12)
        Me.tbrButtons.DropDownArrows = True
        Me.tbrButtons.Location = New System.Drawing.Point(0, 0)
        Me.tbrButtons.Name = "tbrButtons"
        Me.tbrButtons.ShowToolTips = True
        Me.tbrButtons.Size = New System.Drawing.Size(645, 26)
        Me.tbrButtons.TabIndex = 232
        Me.tbrButtons.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'tbrSave
        '
        Me.tbrSave.ImageIndex = 0
        Me.tbrSave.Name = "tbrSave"
        Me.tbrSave.Text = "Save"
        '
        'tbrDelete
        '
        Me.tbrDelete.ImageIndex = 1
        Me.tbrDelete.Name = "tbrDelete"
        Me.tbrDelete.Text = "Delete"
        '
        'tbrClose
        '
        Me.tbrClose.ImageIndex = 2
        Me.tbrClose.Name = "tbrClose"
        Me.tbrClose.Text = "Close"
        '
        'tbrPrint
        '
        Me.tbrPrint.ImageIndex = 3
        Me.tbrPrint.Name = "tbrPrint"
        Me.tbrPrint.Text = "Print"
        '
        'tbrNew
        '
        Me.tbrNew.ImageIndex = 4
        Me.tbrNew.Name = "tbrNew"
        Me.tbrNew.Text = "New"
        '
        'frmJournalVoucher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(645, 485)
        Me.Controls.Add(Me.tbrButtons)
        Me.Controls.Add(Me.txtTotalDebits)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTotalCredits)
        Me.Controls.Add(Me.dgvJV)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtExchangeRate)
        Me.Controls.Add(Me.cmbCurrency)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.txtVoucherNumber)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmJournalVoucher"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Journal Voucher Entry"
        CType(Me.dgvJV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTotalCredits As System.Windows.Forms.TextBox
    Friend WithEvents dgvJV As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtExchangeRate As System.Windows.Forms.TextBox
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents txtVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTotalDebits As System.Windows.Forms.TextBox
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmGlAccount As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmDebit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCredit As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
