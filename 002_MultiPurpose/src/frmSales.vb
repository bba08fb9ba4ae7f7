' Windows Forms class for a sales screen that keeps its working state in public fields: a DataSet
' and DataRow, untyped values for the voucher and its header, ten ArrayLists that each start
' empty, and the columns of a line-item grid whose stock item and location cells are drop-down
' lists. The constructor builds the controls through InitializeComponent, and Dispose releases the
' component container before the base form.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

    Public ds As DataSet
    Public dr As DataRow
    Dim i As Integer
    ''' <summary>
    ''' With no As clause, j is typed Object, unlike i.
    ''' </summary>
    Dim j

    ''' <summary>
    ''' These fields, down to InvoiceFormat, also lack an As clause, so they are Object and calls on
    ''' them bind at run time.
    ''' </summary>
    Public VarAction
    Public Prefix
    Public ExtVoucherNumber
    Public VoucherNo

    Public DescriptionOld
    Public DateOld
    Public CurrencyOld
    Public ExchangeRateOld
    Public CustomerOldtxt
    Public CustomerOldcmb
    Public ReceivingModeOld
    Public BankCashOld
    Public ChequeNumberOld
    Public SalesManOld
    Public CustomerTypeOld
    Public CustAddressOld
    Public TotalSalesValueOld
    Public DiscountPerOld
    Public DiscountOld
    Public VATPerOld
    Public VATOld
    Public CommissionPerOld
    Public CommissionOld
    Public PageLoad
    Public SalesGLAccount
    Public InvoiceFormat

    ''' <summary>
    ''' Each list is created with the form, so none is Nothing. The shown code keeps no rule tying
    ''' their lengths together.
    ''' </summary>
    Public ArrStockItem As New ArrayList
    Public ArrLocation As New ArrayList
    Public ArrScreenQty As New ArrayList
    Public ArrScreenPrice As New ArrayList
    Public ArrItemAmount As New ArrayList
    Public ArrBulkRetFact As New ArrayList
    Public ArrUnitQty As New ArrayList
    Public ArrAltUnitQty As New ArrayList
    Public ArrUnitPrice As New ArrayList
    Public ArrAltUnitPrice As New ArrayList

#Region " Windows Form Designer generated code "

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components can be Nothing, and this test avoids a NullReferenceException. It is skipped
        ' when disposing is False, as in a call from a finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStockItem As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmLocation As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBulkRetFact As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmUnitQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAltUnitQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmUnitSellPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAltUnitSellPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmGLAccount As System.Windows.Forms.DataGridViewTextBoxColumn

#End Region
End Class
