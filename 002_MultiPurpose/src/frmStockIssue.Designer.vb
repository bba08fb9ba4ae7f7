<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockIssue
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
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        Me.tbrPrint = New System.Windows.Forms.ToolBarButton
        Me.tbrNew = New System.Windows.Forms.ToolBarButton
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.dgvStockIssue = New System.Windows.Forms.DataGridView
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmStockItem = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.clmLocation = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.clmUnitQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmAltUnitQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmBulkRetFact = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.btnLookup = New System.Windows.Forms.Button
        Me.txtVoucherNumber = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtIssueTo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.dgvStockIssue, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.tbrButtons.Size = New System.Drawing.Size(674, 26)
        Me.tbrButtons.TabIndex = 240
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
        Me.txtDescription.Location = New System.Drawing.Point(371, 45)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(299, 70)
        Me.txtDescription.TabIndex = 239
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(485, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 238
        Me.Label8.Text = "Description"
        '
        'dgvStockIssue
        '
        Me.dgvStockIssue.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvStockIssue.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStockIssue.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSN, Me.clmStockItem, Me.clmLocation, Me.clmUnitQty, Me.clmAltUnitQty, Me.clmBulkRetFact})
        Me.dgvStockIssue.Location = New System.Drawing.Point(12, 140)
        Me.dgvStockIssue.Name = "dgvStockIssue"
        Me.dgvStockIssue.Size = New System.Drawing.Size(660, 322)
        Me.dgvStockIssue.TabIndex = 237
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
        Me.clmStockItem.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.clmStockItem.DropDownWidth = 500
        Me.clmStockItem.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmStockItem.HeaderText = "Stock Item"
        Me.clmStockItem.Name = "clmStockItem"
        Me.clmStockItem.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.clmStockItem.ToolTipText = "Select Stock Item"
        Me.clmStockItem.Width = 230
        '
        'clmLocation
        '
        Me.clmLocation.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.clmLocation.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmLocation.HeaderText = "Issue Location"
        Me.clmLocation.Name = "clmLocation"
        Me.clmLocation.ToolTipText = "Select Receiving Location"
        Me.clmLocation.Width = 145
        '
        'clmUnitQty
        '
        Me.clmUnitQty.HeaderText = "Unit of Measure Qty"
        Me.clmUnitQty.Name = "clmUnitQty"
        '
        'clmAltUnitQty
        '
        Me.clmAltUnitQty.HeaderText = "Alternative Unit of Measure Qty"
        Me.clmAltUnitQty.Name = "clmAltUnitQty"
        '
        'clmBulkRetFact
        '
        Me.clmBulkRetFact.HeaderText = "Bulk Ret Factor"
        Me.clmBulkRetFact.Name = "clmBulkRetFact"
        Me.clmBulkRetFact.ReadOnly = True
        Me.clmBulkRetFact.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 236
        Me.Label3.Text = "Issue Date"
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(93, 68)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(155, 20)
        Me.dtpDate.TabIndex = 235
        '
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(226, 43)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 234
        Me.btnLookup.Text = "---"
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'txtVoucherNumber
        '
        Me.txtVoucherNumber.Location = New System.Drawing.Point(93, 41)
        Me.txtVoucherNumber.Name = "txtVoucherNumber"
        Me.txtVoucherNumber.Size = New System.Drawing.Size(127, 20)
        Me.txtVoucherNumber.TabIndex = 232
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 233
        Me.Label1.Text = "Issue Number"
        '
        'txtIssueTo
        '
        Me.txtIssueTo.Location = New System.Drawing.Point(93, 94)
        Me.txtIssueTo.MaxLength = 50
        Me.txtIssueTo.Name = "txtIssueTo"
        Me.txtIssueTo.Size = New System.Drawing.Size(262, 20)
        Me.txtIssueTo.TabIndex = 241
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 242
        Me.Label2.Text = "Issued To"
        '
        'frmStockIssue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 466)
        Me.Controls.Add(Me.txtIssueTo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbrButtons)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.dgvStockIssue)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.txtVoucherNumber)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmStockIssue"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stock Issue"
        CType(Me.dgvStockIssue, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dgvStockIssue As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents txtVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIssueTo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStockItem As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmLocation As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmUnitQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAltUnitQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBulkRetFact As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
