<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalesCustom1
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

    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblSalesOrder As System.Windows.Forms.Label
    Friend WithEvents grpPaymentModeAnalysis As System.Windows.Forms.GroupBox
    Friend WithEvents lblPaymentModeAnalysis As System.Windows.Forms.Label
    Friend WithEvents cmbPaymentMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblPaymentMode As System.Windows.Forms.Label
    Friend WithEvents dgvSearchItem As System.Windows.Forms.DataGridView
    Friend WithEvents txtSearchItem As System.Windows.Forms.TextBox
    Friend WithEvents cmbCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBarcode As System.Windows.Forms.TextBox
    Friend WithEvents cmbLocation As System.Windows.Forms.ComboBox
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents grpSalesTotal As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtExtraCharge As System.Windows.Forms.TextBox
    Friend WithEvents txtExtraChargePer As System.Windows.Forms.TextBox
    Friend WithEvents lblExtraCharge As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNetSalesValue As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalItems As System.Windows.Forms.TextBox
    Friend WithEvents txtCommissionPer As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtDiscountPer As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDiscount As System.Windows.Forms.TextBox
    Friend WithEvents txtCommission As System.Windows.Forms.TextBox
    Friend WithEvents txtVAT As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtVATPer As System.Windows.Forms.TextBox
    Friend WithEvents txtLessDiscount As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dgvSales As System.Windows.Forms.DataGridView
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents txtSalesNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblSalesNumber As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtExchangeRate As System.Windows.Forms.TextBox
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmEdit As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents clmStockItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmScreenQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmScreenPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCostPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStockItemCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmGLAccount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDiscountRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBulkRetFact As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAltQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAltPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmLoyaltyPoint As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewLinkColumn1 As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents clmSearchItemCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchStockItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchCostPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchUnitMeasure As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDiscountRate2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents lblDueDate As System.Windows.Forms.Label
    Friend WithEvents dtpDueDate As System.Windows.Forms.DateTimePicker
End Class
