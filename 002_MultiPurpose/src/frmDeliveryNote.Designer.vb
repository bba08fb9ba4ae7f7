<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeliveryNote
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

    'Code-only designer part, laid out like frmStockIssue with the sale to deliver in the header.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        Me.tbrPrint = New System.Windows.Forms.ToolBarButton
        Me.tbrNew = New System.Windows.Forms.ToolBarButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDeliveryNoteNumber = New System.Windows.Forms.TextBox
        Me.btnLookup = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbSalesSource = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSalesVoucherNo = New System.Windows.Forms.TextBox
        Me.btnLoadSales = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblCustomer = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.dgvDeliveryNote = New System.Windows.Forms.DataGridView
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmStockItem = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.clmLocation = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.clmOrdered = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDelivered = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmUnitQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmAltUnitQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmBulkRetFact = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmRest = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgvDeliveryNote, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.tbrButtons.AutoSize = False
        Me.tbrButtons.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrSave, Me.tbrDelete, Me.tbrClose, Me.tbrPrint, Me.tbrNew})
        Me.tbrButtons.DropDownArrows = True
        Me.tbrButtons.Name = "tbrButtons"
        Me.tbrButtons.ShowToolTips = True
        Me.tbrButtons.Size = New System.Drawing.Size(794, 26)
        Me.tbrButtons.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        Me.tbrSave.ImageIndex = 0 : Me.tbrSave.Name = "tbrSave" : Me.tbrSave.Text = "Save"
        Me.tbrDelete.ImageIndex = 1 : Me.tbrDelete.Name = "tbrDelete" : Me.tbrDelete.Text = "Delete"
        Me.tbrClose.ImageIndex = 2 : Me.tbrClose.Name = "tbrClose" : Me.tbrClose.Text = "Close"
        Me.tbrPrint.ImageIndex = 3 : Me.tbrPrint.Name = "tbrPrint" : Me.tbrPrint.Text = "Print"
        Me.tbrNew.ImageIndex = 4 : Me.tbrNew.Name = "tbrNew" : Me.tbrNew.Text = "New"
        Me.Label1.AutoSize = True : Me.Label1.Location = New System.Drawing.Point(13, 44) : Me.Label1.Name = "Label1" : Me.Label1.Text = "Delivery Note No"
        Me.txtDeliveryNoteNumber.Location = New System.Drawing.Point(110, 41) : Me.txtDeliveryNoteNumber.Name = "txtDeliveryNoteNumber" : Me.txtDeliveryNoteNumber.Size = New System.Drawing.Size(127, 20)
        Me.btnLookup.Location = New System.Drawing.Point(243, 40) : Me.btnLookup.Name = "btnLookup" : Me.btnLookup.Size = New System.Drawing.Size(22, 23) : Me.btnLookup.Text = "---"
        Me.Label3.AutoSize = True : Me.Label3.Location = New System.Drawing.Point(13, 71) : Me.Label3.Name = "Label3" : Me.Label3.Text = "Delivery Date"
        Me.dtpDate.Location = New System.Drawing.Point(110, 68) : Me.dtpDate.Name = "dtpDate" : Me.dtpDate.Size = New System.Drawing.Size(155, 20)
        Me.Label4.AutoSize = True : Me.Label4.Location = New System.Drawing.Point(13, 98) : Me.Label4.Name = "Label4" : Me.Label4.Text = "Sales Source"
        Me.cmbSalesSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSalesSource.Location = New System.Drawing.Point(110, 95) : Me.cmbSalesSource.Name = "cmbSalesSource" : Me.cmbSalesSource.Size = New System.Drawing.Size(155, 21)
        Me.Label5.AutoSize = True : Me.Label5.Location = New System.Drawing.Point(13, 125) : Me.Label5.Name = "Label5" : Me.Label5.Text = "Sales Voucher No"
        Me.txtSalesVoucherNo.Location = New System.Drawing.Point(110, 122) : Me.txtSalesVoucherNo.Name = "txtSalesVoucherNo" : Me.txtSalesVoucherNo.Size = New System.Drawing.Size(155, 20)
        Me.btnLoadSales.Location = New System.Drawing.Point(271, 120) : Me.btnLoadSales.Name = "btnLoadSales" : Me.btnLoadSales.Size = New System.Drawing.Size(80, 24) : Me.btnLoadSales.Text = "Load Items"
        Me.Label6.AutoSize = True : Me.Label6.Location = New System.Drawing.Point(420, 125) : Me.Label6.Name = "Label6" : Me.Label6.Text = "Customer"
        Me.lblCustomer.Location = New System.Drawing.Point(480, 125) : Me.lblCustomer.Name = "lblCustomer" : Me.lblCustomer.Size = New System.Drawing.Size(300, 16)
        Me.Label8.AutoSize = True : Me.Label8.Location = New System.Drawing.Point(420, 28) : Me.Label8.Name = "Label8" : Me.Label8.Text = "Description"
        Me.txtDescription.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescription.Location = New System.Drawing.Point(420, 45) : Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription" : Me.txtDescription.Size = New System.Drawing.Size(360, 70)
        Me.clmSN.HeaderText = "SN" : Me.clmSN.Name = "clmSN" : Me.clmSN.ReadOnly = True : Me.clmSN.Width = 40
        Me.clmStockItem.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.clmStockItem.HeaderText = "Stock Item" : Me.clmStockItem.Name = "clmStockItem" : Me.clmStockItem.ReadOnly = True : Me.clmStockItem.Width = 210
        Me.clmLocation.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.clmLocation.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmLocation.HeaderText = "Delivery Location" : Me.clmLocation.Name = "clmLocation" : Me.clmLocation.Width = 130
        Me.clmOrdered.HeaderText = "Ordered" : Me.clmOrdered.Name = "clmOrdered" : Me.clmOrdered.ReadOnly = True : Me.clmOrdered.Width = 80
        Me.clmDelivered.HeaderText = "Delivered Before" : Me.clmDelivered.Name = "clmDelivered" : Me.clmDelivered.ReadOnly = True : Me.clmDelivered.Width = 80
        Me.clmUnitQty.HeaderText = "Unit of Measure Qty" : Me.clmUnitQty.Name = "clmUnitQty" : Me.clmUnitQty.Width = 90
        Me.clmAltUnitQty.HeaderText = "Alternative Unit of Measure Qty" : Me.clmAltUnitQty.Name = "clmAltUnitQty" : Me.clmAltUnitQty.Width = 90
        Me.clmBulkRetFact.HeaderText = "Bulk Ret Factor" : Me.clmBulkRetFact.Name = "clmBulkRetFact" : Me.clmBulkRetFact.ReadOnly = True : Me.clmBulkRetFact.Visible = False
        Me.clmRest.HeaderText = "Still to Deliver" : Me.clmRest.Name = "clmRest" : Me.clmRest.ReadOnly = True : Me.clmRest.Visible = False
        Me.dgvDeliveryNote.AllowUserToAddRows = False
        Me.dgvDeliveryNote.AllowUserToDeleteRows = False
        Me.dgvDeliveryNote.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDeliveryNote.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDeliveryNote.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSN, Me.clmStockItem, Me.clmLocation, Me.clmOrdered, Me.clmDelivered, Me.clmUnitQty, Me.clmAltUnitQty, Me.clmBulkRetFact, Me.clmRest})
        Me.dgvDeliveryNote.Location = New System.Drawing.Point(12, 152)
        Me.dgvDeliveryNote.Name = "dgvDeliveryNote"
        Me.dgvDeliveryNote.Size = New System.Drawing.Size(770, 310)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 472)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.dgvDeliveryNote, Me.txtDescription, Me.Label8, Me.lblCustomer, Me.Label6, Me.btnLoadSales, Me.txtSalesVoucherNo, Me.Label5, Me.cmbSalesSource, Me.Label4, Me.dtpDate, Me.Label3, Me.btnLookup, Me.txtDeliveryNoteNumber, Me.Label1, Me.tbrButtons})
        Me.Name = "frmDeliveryNote"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Delivery Note"
        CType(Me.dgvDeliveryNote, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents txtDeliveryNoteNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbSalesSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSalesVoucherNo As System.Windows.Forms.TextBox
    Friend WithEvents btnLoadSales As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents dgvDeliveryNote As System.Windows.Forms.DataGridView
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStockItem As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmLocation As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmOrdered As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDelivered As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmUnitQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAltUnitQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBulkRetFact As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmRest As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
