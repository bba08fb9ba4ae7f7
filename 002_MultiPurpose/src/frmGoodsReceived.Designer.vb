<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGoodsReceived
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

    'Code-only designer part, laid out like frmStockIssue.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        Me.tbrPrint = New System.Windows.Forms.ToolBarButton
        Me.tbrNew = New System.Windows.Forms.ToolBarButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtVoucherNumber = New System.Windows.Forms.TextBox
        Me.btnLookup = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.chkIncludeCost = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.dgvGRN = New System.Windows.Forms.DataGridView
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmStockItem = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.clmLocation = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.clmUnitQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmAltUnitQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmBulkRetFact = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgvGRN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.tbrButtons.AutoSize = False
        Me.tbrButtons.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrSave, Me.tbrDelete, Me.tbrClose, Me.tbrPrint, Me.tbrNew})
        Me.tbrButtons.DropDownArrows = True
        Me.tbrButtons.Name = "tbrButtons"
        Me.tbrButtons.ShowToolTips = True
        Me.tbrButtons.Size = New System.Drawing.Size(754, 26)
        Me.tbrButtons.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        Me.tbrSave.ImageIndex = 0 : Me.tbrSave.Name = "tbrSave" : Me.tbrSave.Text = "Save"
        Me.tbrDelete.ImageIndex = 1 : Me.tbrDelete.Name = "tbrDelete" : Me.tbrDelete.Text = "Delete"
        Me.tbrClose.ImageIndex = 2 : Me.tbrClose.Name = "tbrClose" : Me.tbrClose.Text = "Close"
        Me.tbrPrint.ImageIndex = 3 : Me.tbrPrint.Name = "tbrPrint" : Me.tbrPrint.Text = "Print"
        Me.tbrNew.ImageIndex = 4 : Me.tbrNew.Name = "tbrNew" : Me.tbrNew.Text = "New"
        Me.Label1.AutoSize = True : Me.Label1.Location = New System.Drawing.Point(13, 44) : Me.Label1.Name = "Label1" : Me.Label1.Text = "GRN Number"
        Me.txtVoucherNumber.Location = New System.Drawing.Point(100, 41) : Me.txtVoucherNumber.Name = "txtVoucherNumber" : Me.txtVoucherNumber.Size = New System.Drawing.Size(127, 20)
        Me.btnLookup.Location = New System.Drawing.Point(233, 40) : Me.btnLookup.Name = "btnLookup" : Me.btnLookup.Size = New System.Drawing.Size(22, 23) : Me.btnLookup.Text = "---"
        Me.Label3.AutoSize = True : Me.Label3.Location = New System.Drawing.Point(13, 71) : Me.Label3.Name = "Label3" : Me.Label3.Text = "Received Date"
        Me.dtpDate.Location = New System.Drawing.Point(100, 68) : Me.dtpDate.Name = "dtpDate" : Me.dtpDate.Size = New System.Drawing.Size(155, 20)
        Me.chkIncludeCost.AutoSize = True : Me.chkIncludeCost.Checked = True : Me.chkIncludeCost.Location = New System.Drawing.Point(100, 96)
        Me.chkIncludeCost.Name = "chkIncludeCost" : Me.chkIncludeCost.Text = "Include Cost"
        Me.Label8.AutoSize = True : Me.Label8.Location = New System.Drawing.Point(400, 28) : Me.Label8.Name = "Label8" : Me.Label8.Text = "Description"
        Me.txtDescription.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescription.Location = New System.Drawing.Point(400, 45) : Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription" : Me.txtDescription.Size = New System.Drawing.Size(340, 70)
        Me.clmSN.HeaderText = "SN" : Me.clmSN.Name = "clmSN" : Me.clmSN.ReadOnly = True : Me.clmSN.Width = 40
        Me.clmStockItem.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.clmStockItem.DropDownWidth = 500 : Me.clmStockItem.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmStockItem.HeaderText = "Stock Item" : Me.clmStockItem.Name = "clmStockItem" : Me.clmStockItem.Width = 230
        Me.clmLocation.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.clmLocation.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmLocation.HeaderText = "Receiving Location" : Me.clmLocation.Name = "clmLocation" : Me.clmLocation.Width = 145
        Me.clmUnitQty.HeaderText = "Unit of Measure Qty" : Me.clmUnitQty.Name = "clmUnitQty" : Me.clmUnitQty.Width = 90
        Me.clmAltUnitQty.HeaderText = "Alternative Unit of Measure Qty" : Me.clmAltUnitQty.Name = "clmAltUnitQty" : Me.clmAltUnitQty.Width = 90
        Me.clmAmount.HeaderText = "Amount" : Me.clmAmount.Name = "clmAmount" : Me.clmAmount.Width = 100
        Me.clmBulkRetFact.HeaderText = "Bulk Ret Factor" : Me.clmBulkRetFact.Name = "clmBulkRetFact" : Me.clmBulkRetFact.ReadOnly = True : Me.clmBulkRetFact.Visible = False
        Me.dgvGRN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvGRN.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGRN.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSN, Me.clmStockItem, Me.clmLocation, Me.clmUnitQty, Me.clmAltUnitQty, Me.clmAmount, Me.clmBulkRetFact})
        Me.dgvGRN.Location = New System.Drawing.Point(12, 125)
        Me.dgvGRN.Name = "dgvGRN"
        Me.dgvGRN.Size = New System.Drawing.Size(730, 330)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(754, 466)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.dgvGRN, Me.txtDescription, Me.Label8, Me.chkIncludeCost, Me.dtpDate, Me.Label3, Me.btnLookup, Me.txtVoucherNumber, Me.Label1, Me.tbrButtons})
        Me.Name = "frmGoodsReceived"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Goods Received Note"
        CType(Me.dgvGRN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkIncludeCost As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents dgvGRN As System.Windows.Forms.DataGridView
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStockItem As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmLocation As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmUnitQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAltUnitQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBulkRetFact As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
