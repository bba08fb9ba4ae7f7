Partial Class frmReceipt
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents txtTotalItems As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalReceiptValue As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalSalesValue As System.Windows.Forms.Label
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents cmbCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents txtReceiptNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblRceiptNumber As System.Windows.Forms.Label
    Friend WithEvents lblterm As System.Windows.Forms.Label
    Friend WithEvents cmbTerm As System.Windows.Forms.ComboBox
    Friend WithEvents dgvReceipt As System.Windows.Forms.DataGridView
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmInvoiceNumber As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmGLAccount As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmInvoiceAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmInvoiceBalance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmOldReceiptAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrNew As System.Windows.Forms.ToolBarButton

End Class
