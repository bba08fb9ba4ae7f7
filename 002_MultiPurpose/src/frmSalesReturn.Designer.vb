<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalesReturn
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
        Me.tbrButtons = New System.Windows.Forms.ToolBar()
        Me.tbrSave = New System.Windows.Forms.ToolBarButton()
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton()
        Me.tbrClose = New System.Windows.Forms.ToolBarButton()
        Me.tbrPrint = New System.Windows.Forms.ToolBarButton()
        Me.tbrNew = New System.Windows.Forms.ToolBarButton()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTotalValue = New System.Windows.Forms.TextBox()
        Me.dgvSales = New System.Windows.Forms.DataGridView()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.btnLookup = New System.Windows.Forms.Button()
        Me.txtReturnNumber = New System.Windows.Forms.TextBox()
        Me.lblSalesNumber = New System.Windows.Forms.Label()
        Me.txtSalesNumber = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCustomer = New System.Windows.Forms.TextBox()
        Me.txtSalesDate = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmStockItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAltQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmBulkRetFact = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmStockItemCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmGLAccount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmQtyBought = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmQtyBoughtRet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmUnitPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.tbrButtons.Size = New System.Drawing.Size(695, 26)
        Me.tbrButtons.TabIndex = 263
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
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescription.Location = New System.Drawing.Point(462, 69)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(214, 52)
        Me.txtDescription.TabIndex = 320
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(376, 87)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(60, 13)
        Me.lblDescription.TabIndex = 319
        Me.lblDescription.Text = "Description"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(402, 470)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 13)
        Me.Label4.TabIndex = 199
        Me.Label4.Text = "Total Sales Returns Value"
        '
        'txtTotalValue
        '
        Me.txtTotalValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalValue.Location = New System.Drawing.Point(540, 468)
        Me.txtTotalValue.Name = "txtTotalValue"
        Me.txtTotalValue.ReadOnly = True
        Me.txtTotalValue.Size = New System.Drawing.Size(148, 20)
        Me.txtTotalValue.TabIndex = 200
        Me.txtTotalValue.Text = "0"
        Me.txtTotalValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dgvSales
        '
        Me.dgvSales.AllowUserToAddRows = False
        Me.dgvSales.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedHeaders
        Me.dgvSales.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvSales.ColumnHeadersHeight = 18
        Me.dgvSales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSN, Me.clmStockItem, Me.clmQty, Me.clmAltQty, Me.clmTotal, Me.clmBulkRetFact, Me.clmStockItemCode, Me.clmGLAccount, Me.clmQtyBought, Me.clmQtyBoughtRet, Me.clmUnitPrice})
        Me.dgvSales.EnableHeadersVisualStyles = False
        Me.dgvSales.Location = New System.Drawing.Point(9, 144)
        Me.dgvSales.Name = "dgvSales"
        Me.dgvSales.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSales.Size = New System.Drawing.Size(684, 315)
        Me.dgvSales.TabIndex = 298
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.Location = New System.Drawing.Point(10, 111)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(82, 13)
        Me.lblCustomer.TabIndex = 296
        Me.lblCustomer.Text = "Customer Name"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(362, 42)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(89, 13)
        Me.lblDate.TabIndex = 295
        Me.lblDate.Text = "Transaction Date"
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(462, 37)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(217, 20)
        Me.dtpDate.TabIndex = 294
        '
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(289, 35)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 293
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'txtReturnNumber
        '
        Me.txtReturnNumber.Location = New System.Drawing.Point(96, 37)
        Me.txtReturnNumber.Name = "txtReturnNumber"
        Me.txtReturnNumber.Size = New System.Drawing.Size(187, 20)
        Me.txtReturnNumber.TabIndex = 291
        '
        'lblSalesNumber
        '
        Me.lblSalesNumber.AutoSize = True
        Me.lblSalesNumber.Location = New System.Drawing.Point(10, 42)
        Me.lblSalesNumber.Name = "lblSalesNumber"
        Me.lblSalesNumber.Size = New System.Drawing.Size(84, 13)
        Me.lblSalesNumber.TabIndex = 292
        Me.lblSalesNumber.Text = "Returns Number"
        '
        'txtSalesNumber
        '
        Me.txtSalesNumber.Location = New System.Drawing.Point(96, 61)
        Me.txtSalesNumber.Name = "txtSalesNumber"
        Me.txtSalesNumber.Size = New System.Drawing.Size(187, 20)
        Me.txtSalesNumber.TabIndex = 322
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 323
        Me.Label1.Text = "Sales Number"
        '
        'txtCustomer
        '
        Me.txtCustomer.Location = New System.Drawing.Point(96, 107)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.ReadOnly = True
        Me.txtCustomer.Size = New System.Drawing.Size(215, 20)
        Me.txtCustomer.TabIndex = 324
        '
        'txtSalesDate
        '
        Me.txtSalesDate.Location = New System.Drawing.Point(96, 84)
        Me.txtSalesDate.Name = "txtSalesDate"
        Me.txtSalesDate.ReadOnly = True
        Me.txtSalesDate.Size = New System.Drawing.Size(187, 20)
        Me.txtSalesDate.TabIndex = 325
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 326
        Me.Label2.Text = "Sales Date"
        '
        'clmSN
        '
        Me.clmSN.HeaderText = "SN"
        Me.clmSN.Name = "clmSN"
        Me.clmSN.ReadOnly = True
        Me.clmSN.Width = 40
        '
        'clmStockItem
        '
        Me.clmStockItem.HeaderText = "Stock Item"
        Me.clmStockItem.Name = "clmStockItem"
        Me.clmStockItem.ReadOnly = True
        Me.clmStockItem.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmStockItem.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmStockItem.ToolTipText = "Select Stock Item"
        Me.clmStockItem.Width = 250
        '
        'clmQty
        '
        Me.clmQty.HeaderText = "Qty"
        Me.clmQty.Name = "clmQty"
        '
        'clmAltQty
        '
        Me.clmAltQty.HeaderText = "Qty(Retail)"
        Me.clmAltQty.Name = "clmAltQty"
        '
        'clmTotal
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmTotal.DefaultCellStyle = DataGridViewCellStyle2
        Me.clmTotal.HeaderText = "Total Amount Returned"
        Me.clmTotal.Name = "clmTotal"
        Me.clmTotal.Width = 150
        '
        'clmBulkRetFact
        '
        Me.clmBulkRetFact.HeaderText = "Bulk Ret Factor"
        Me.clmBulkRetFact.Name = "clmBulkRetFact"
        Me.clmBulkRetFact.ReadOnly = True
        Me.clmBulkRetFact.Visible = False
        '
        'clmStockItemCode
        '
        Me.clmStockItemCode.HeaderText = "Item Code"
        Me.clmStockItemCode.Name = "clmStockItemCode"
        Me.clmStockItemCode.Visible = False
        '
        'clmGLAccount
        '
        Me.clmGLAccount.HeaderText = "GLAccount"
        Me.clmGLAccount.Name = "clmGLAccount"
        Me.clmGLAccount.Visible = False
        '
        'clmQtyBought
        '
        Me.clmQtyBought.HeaderText = "QtyBought"
        Me.clmQtyBought.Name = "clmQtyBought"
        Me.clmQtyBought.ReadOnly = True
        Me.clmQtyBought.Visible = False
        '
        'clmQtyBoughtRet
        '
        Me.clmQtyBoughtRet.HeaderText = "QtyBoughtRet"
        Me.clmQtyBoughtRet.Name = "clmQtyBoughtRet"
        Me.clmQtyBoughtRet.ReadOnly = True
        Me.clmQtyBoughtRet.Visible = False
        '
        'clmUnitPrice
        '
        Me.clmUnitPrice.HeaderText = "UnitPrice"
        Me.clmUnitPrice.Name = "clmUnitPrice"
        Me.clmUnitPrice.ReadOnly = True
        Me.clmUnitPrice.Visible = False
        '
        'frmSalesReturn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(695, 490)
        Me.Controls.Add(Me.txtSalesDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCustomer)
        Me.Controls.Add(Me.txtSalesNumber)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtTotalValue)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.dgvSales)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.txtReturnNumber)
        Me.Controls.Add(Me.lblSalesNumber)
        Me.Controls.Add(Me.tbrButtons)
        Me.Name = "frmSalesReturn"
        Me.Text = "Sales Return"
        CType(Me.dgvSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTotalValue As System.Windows.Forms.TextBox
    Friend WithEvents dgvSales As System.Windows.Forms.DataGridView
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents txtReturnNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblSalesNumber As System.Windows.Forms.Label
    Friend WithEvents txtSalesNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCustomer As System.Windows.Forms.TextBox
    Friend WithEvents txtSalesDate As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStockItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAltQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBulkRetFact As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStockItemCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmGLAccount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmQtyBought As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmQtyBoughtRet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmUnitPrice As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
