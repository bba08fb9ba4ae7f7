Partial Class frmSalesTouchScreen
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnRetrieve As System.Windows.Forms.Button
    Friend WithEvents txtExtraCharge As System.Windows.Forms.TextBox
    Friend WithEvents txtExtraChargePer As System.Windows.Forms.TextBox
    Friend WithEvents lblExtraCharge As System.Windows.Forms.Label
    Friend WithEvents lblCustomerBarcode As System.Windows.Forms.Label
    Friend WithEvents txtCustomerBarcode As System.Windows.Forms.TextBox
    Friend WithEvents cmbPaymentMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblPaymentMode As System.Windows.Forms.Label
    Friend WithEvents cmbSalesOrder As System.Windows.Forms.ComboBox
    Friend WithEvents lblSalesOrder As System.Windows.Forms.Label
    Friend WithEvents txtTotalRewardPoints As System.Windows.Forms.TextBox
    Friend WithEvents chkRewardPoints As System.Windows.Forms.CheckBox
    Friend WithEvents lblTotalRewardPoints As System.Windows.Forms.Label
    Friend WithEvents txtTotalPoints As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalPoints As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtLoyaltyPoints As System.Windows.Forms.TextBox
    Friend WithEvents lblLoyaltyPoints As System.Windows.Forms.Label
    Friend WithEvents lblPaymentModeAnalysis As System.Windows.Forms.Label
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStockItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmScreenQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmScreenPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAltQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAltPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBulkRetFact As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCostPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStockItemCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmGLAccount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmLoyaltyPoint As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDiscountRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblDscRate As System.Windows.Forms.Label
    Friend WithEvents lblUnitPrice As System.Windows.Forms.Label
    Friend WithEvents lblBulkQty As System.Windows.Forms.Label
    Friend WithEvents lblBulkPrice As System.Windows.Forms.Label
    Friend WithEvents cmbLocation As System.Windows.Forms.ComboBox
End Class
