<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMobileMoney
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        Me.tbrNew = New System.Windows.Forms.ToolBarButton
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.txtBankName = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtAccountNo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtRecName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCharges = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.lblTotalSalesValue = New System.Windows.Forms.Label
        Me.txtCustAddress = New System.Windows.Forms.TextBox
        Me.lblCustAddress = New System.Windows.Forms.Label
        Me.txtSendName = New System.Windows.Forms.TextBox
        Me.lblCustomer = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.btnLookup = New System.Windows.Forms.Button
        Me.txtTransNumber = New System.Windows.Forms.TextBox
        Me.lblTransNumber = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.dgvMobMoney = New System.Windows.Forms.DataGridView
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmFrom = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmTo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmCharges = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvMobMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrButtons
        '
        Me.tbrButtons.AutoSize = False
        Me.tbrButtons.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrSave, Me.tbrDelete, Me.tbrClose, Me.tbrNew})
        Me.tbrButtons.ButtonSize = New System.Drawing.Size(5, 12)
        Me.tbrButtons.DropDownArrows = True
        Me.tbrButtons.Location = New System.Drawing.Point(0, 0)
        Me.tbrButtons.Name = "tbrButtons"
        Me.tbrButtons.ShowToolTips = True
        Me.tbrButtons.Size = New System.Drawing.Size(779, 26)
        Me.tbrButtons.TabIndex = 242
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
        'tbrNew
        '
        Me.tbrNew.ImageIndex = 4
        Me.tbrNew.Name = "tbrNew"
        Me.tbrNew.Text = "New"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 41)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(764, 217)
        Me.TabControl1.TabIndex = 249
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtBankName)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.txtAccountNo)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtRecName)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtPhone)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtTotal)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtCharges)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtAmount)
        Me.TabPage1.Controls.Add(Me.lblTotalSalesValue)
        Me.TabPage1.Controls.Add(Me.txtCustAddress)
        Me.TabPage1.Controls.Add(Me.lblCustAddress)
        Me.TabPage1.Controls.Add(Me.txtSendName)
        Me.TabPage1.Controls.Add(Me.lblCustomer)
        Me.TabPage1.Controls.Add(Me.lblDate)
        Me.TabPage1.Controls.Add(Me.dtpDate)
        Me.TabPage1.Controls.Add(Me.btnLookup)
        Me.TabPage1.Controls.Add(Me.txtTransNumber)
        Me.TabPage1.Controls.Add(Me.lblTransNumber)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(756, 191)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Money Transfer"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtBankName
        '
        Me.txtBankName.Location = New System.Drawing.Point(129, 131)
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.Size = New System.Drawing.Size(253, 20)
        Me.txtBankName.TabIndex = 271
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 270
        Me.Label6.Text = "Bank Name"
        '
        'txtAccountNo
        '
        Me.txtAccountNo.Location = New System.Drawing.Point(129, 105)
        Me.txtAccountNo.Name = "txtAccountNo"
        Me.txtAccountNo.Size = New System.Drawing.Size(253, 20)
        Me.txtAccountNo.TabIndex = 269
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 13)
        Me.Label5.TabIndex = 268
        Me.Label5.Text = "Account Number"
        '
        'txtRecName
        '
        Me.txtRecName.Location = New System.Drawing.Point(129, 81)
        Me.txtRecName.Name = "txtRecName"
        Me.txtRecName.Size = New System.Drawing.Size(253, 20)
        Me.txtRecName.TabIndex = 267
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 13)
        Me.Label4.TabIndex = 266
        Me.Label4.Text = "Receivers Name"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(508, 17)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(242, 20)
        Me.txtPhone.TabIndex = 265
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(385, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 13)
        Me.Label3.TabIndex = 264
        Me.Label3.Text = "Customer Phone"
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotal.Location = New System.Drawing.Point(508, 133)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(179, 20)
        Me.txtTotal.TabIndex = 263
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(385, 135)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 262
        Me.Label2.Text = "Total Amount"
        '
        'txtCharges
        '
        Me.txtCharges.BackColor = System.Drawing.SystemColors.Window
        Me.txtCharges.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCharges.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCharges.Location = New System.Drawing.Point(508, 110)
        Me.txtCharges.Name = "txtCharges"
        Me.txtCharges.ReadOnly = True
        Me.txtCharges.Size = New System.Drawing.Size(179, 20)
        Me.txtCharges.TabIndex = 261
        Me.txtCharges.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(385, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 260
        Me.Label1.Text = "Charges"
        '
        'txtAmount
        '
        Me.txtAmount.BackColor = System.Drawing.SystemColors.Window
        Me.txtAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAmount.Location = New System.Drawing.Point(508, 86)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(179, 20)
        Me.txtAmount.TabIndex = 259
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalSalesValue
        '
        Me.lblTotalSalesValue.AutoSize = True
        Me.lblTotalSalesValue.Location = New System.Drawing.Point(385, 88)
        Me.lblTotalSalesValue.Name = "lblTotalSalesValue"
        Me.lblTotalSalesValue.Size = New System.Drawing.Size(97, 13)
        Me.lblTotalSalesValue.TabIndex = 258
        Me.lblTotalSalesValue.Text = "Amount Transfered"
        '
        'txtCustAddress
        '
        Me.txtCustAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtCustAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCustAddress.Location = New System.Drawing.Point(508, 41)
        Me.txtCustAddress.MaxLength = 50
        Me.txtCustAddress.Multiline = True
        Me.txtCustAddress.Name = "txtCustAddress"
        Me.txtCustAddress.Size = New System.Drawing.Size(242, 41)
        Me.txtCustAddress.TabIndex = 257
        '
        'lblCustAddress
        '
        Me.lblCustAddress.AutoSize = True
        Me.lblCustAddress.Location = New System.Drawing.Point(385, 56)
        Me.lblCustAddress.Name = "lblCustAddress"
        Me.lblCustAddress.Size = New System.Drawing.Size(99, 13)
        Me.lblCustAddress.TabIndex = 256
        Me.lblCustAddress.Text = "Customer's Address"
        '
        'txtSendName
        '
        Me.txtSendName.Location = New System.Drawing.Point(129, 56)
        Me.txtSendName.Name = "txtSendName"
        Me.txtSendName.Size = New System.Drawing.Size(253, 20)
        Me.txtSendName.TabIndex = 255
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.Location = New System.Drawing.Point(6, 61)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(77, 13)
        Me.lblCustomer.TabIndex = 254
        Me.lblCustomer.Text = "Senders Name"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(6, 37)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(89, 13)
        Me.lblDate.TabIndex = 253
        Me.lblDate.Text = "Transaction Date"
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(129, 30)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(215, 20)
        Me.dtpDate.TabIndex = 252
        '
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(322, 4)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 251
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'txtTransNumber
        '
        Me.txtTransNumber.Location = New System.Drawing.Point(129, 6)
        Me.txtTransNumber.Name = "txtTransNumber"
        Me.txtTransNumber.Size = New System.Drawing.Size(187, 20)
        Me.txtTransNumber.TabIndex = 249
        '
        'lblTransNumber
        '
        Me.lblTransNumber.AutoSize = True
        Me.lblTransNumber.Location = New System.Drawing.Point(6, 13)
        Me.lblTransNumber.Name = "lblTransNumber"
        Me.lblTransNumber.Size = New System.Drawing.Size(103, 13)
        Me.lblTransNumber.TabIndex = 250
        Me.lblTransNumber.Text = "Transaction Number"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnUpdate)
        Me.TabPage2.Controls.Add(Me.dgvMobMoney)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(756, 191)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Set Charges"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Location = New System.Drawing.Point(587, 45)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(150, 93)
        Me.btnUpdate.TabIndex = 208
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'dgvMobMoney
        '
        Me.dgvMobMoney.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedHeaders
        Me.dgvMobMoney.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvMobMoney.ColumnHeadersHeight = 18
        Me.dgvMobMoney.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSN, Me.clmFrom, Me.clmTo, Me.clmCharges})
        Me.dgvMobMoney.EnableHeadersVisualStyles = False
        Me.dgvMobMoney.Location = New System.Drawing.Point(6, 6)
        Me.dgvMobMoney.Name = "dgvMobMoney"
        Me.dgvMobMoney.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvMobMoney.Size = New System.Drawing.Size(563, 179)
        Me.dgvMobMoney.TabIndex = 199
        '
        'clmSN
        '
        Me.clmSN.HeaderText = "SN"
        Me.clmSN.Name = "clmSN"
        Me.clmSN.ReadOnly = True
        Me.clmSN.Width = 70
        '
        'clmFrom
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmFrom.DefaultCellStyle = DataGridViewCellStyle5
        Me.clmFrom.HeaderText = "From"
        Me.clmFrom.Name = "clmFrom"
        Me.clmFrom.Width = 150
        '
        'clmTo
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmTo.DefaultCellStyle = DataGridViewCellStyle4
        Me.clmTo.HeaderText = "To"
        Me.clmTo.Name = "clmTo"
        Me.clmTo.Width = 150
        '
        'clmCharges
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmCharges.DefaultCellStyle = DataGridViewCellStyle3
        Me.clmCharges.HeaderText = "Charges"
        Me.clmCharges.Name = "clmCharges"
        Me.clmCharges.Width = 150
        '
        'frmMobileMoney
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(779, 267)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.tbrButtons)
        Me.Name = "frmMobileMoney"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Local Mobile Money"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgvMobMoney, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCharges As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalSalesValue As System.Windows.Forms.Label
    Friend WithEvents txtCustAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblCustAddress As System.Windows.Forms.Label
    Friend WithEvents txtSendName As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents txtTransNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblTransNumber As System.Windows.Forms.Label
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAccountNo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtRecName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dgvMobMoney As System.Windows.Forms.DataGridView
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFrom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCharges As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
