' Holds the declarations and form-level state for a point-of-sale quick entry form. The controls
' cover a toolbar, header fields for customer, date, location and payment, a sales grid, an item
' search grid, and boxes for totals, tax, discount, tender, change and loyalty points. Beside them
' sit an OleDb connection, command and reader, late-bound settings fields, and image byte arrays.
' None of the control fields is created here, so each stays Nothing until it is assigned. The
' constructor must therefore run InitializeComponent before any of them is touched, and Dispose
' releases the components container before handing off to the base form.
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPOSQuickEntry
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind to these controls through Handles clauses. Assigning a new
    ''' instance to one of these fields detaches the handlers from the old object and attaches them
    ''' to the new one.
    ''' </summary>
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents grpSalesTotal As System.Windows.Forms.GroupBox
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
    ''' <summary>
    ''' The sales lines grid. The clm fields further down are its columns, kept as named fields so
    ''' code can reach a column without using a string index.
    ''' </summary>
    Friend WithEvents dgvSales As System.Windows.Forms.DataGridView
    Friend WithEvents txtCustomer As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents txtSalesNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblSalesNumber As System.Windows.Forms.Label
    Friend WithEvents cmbLocation As System.Windows.Forms.ComboBox
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents txtBarcode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTender As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtChange As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LinkAdd As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbCustomerType As System.Windows.Forms.ComboBox
    Friend WithEvents lblCustomerType As System.Windows.Forms.Label
    Friend WithEvents cmbCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents cmbServiceMan As System.Windows.Forms.ComboBox
    Friend WithEvents lblServiceMan As System.Windows.Forms.Label
    Friend WithEvents chkChange As System.Windows.Forms.CheckBox
    Friend WithEvents txtSearchItem As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The search results grid that txtSearchItem feeds. Its columns are the clmSearch fields
    ''' together with DataGridViewLinkColumn1, clmDiscountRate2, clmSearchPrice2 and
    ''' clmSearchBulkQty.
    ''' </summary>
    Friend WithEvents dgvSearchItem As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtExtraCharge As System.Windows.Forms.TextBox
    Friend WithEvents txtExtraChargePer As System.Windows.Forms.TextBox
    Friend WithEvents lblExtraCharge As System.Windows.Forms.Label
    Friend WithEvents lblCustomerBarcode As System.Windows.Forms.Label
    Friend WithEvents txtCustomerBarcode As System.Windows.Forms.TextBox
    Friend WithEvents txtLoyaltyPoints As System.Windows.Forms.TextBox
    Friend WithEvents lblLoyaltyPoints As System.Windows.Forms.Label
    Friend WithEvents txtTotalPoints As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalPoints As System.Windows.Forms.Label
    Friend WithEvents chkRewardPoints As System.Windows.Forms.CheckBox
    Friend WithEvents txtTotalRewardPoints As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalRewardPoints As System.Windows.Forms.Label
    Friend WithEvents cmbPaymentMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblPaymentMode As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    ''' <summary>
    ''' Columns of dgvSales. Each line carries both screen quantity and price and separate quantity,
    ''' alternate quantity, price, alternate price, bulk factor, cost, code, account, points and
    ''' discount values, so one row holds more than the columns shown to the user.
    ''' </summary>
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A link column, so a click in it raises CellContentClick on dgvSales rather than opening an
    ''' editor.
    ''' </summary>
    Friend WithEvents clmEdit As System.Windows.Forms.DataGridViewLinkColumn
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
    Friend WithEvents lblPaymentModeAnalysis As System.Windows.Forms.Label
    Friend WithEvents grpPaymentModeAnalysis As System.Windows.Forms.GroupBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents cmbSalesOrder As System.Windows.Forms.ComboBox
    Friend WithEvents lblSalesOrder As System.Windows.Forms.Label
    ''' <summary>
    ''' The link column of dgvSearchItem, which works the same way as clmEdit in the sales grid.
    ''' </summary>
    Friend WithEvents DataGridViewLinkColumn1 As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents clmSearchItemCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchStockItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchAltQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchAltPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchBulkFactor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchCostPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchAltCostPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchUnitMeasure As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchAlUnitMeasure As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDiscountRate2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchPrice2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchBulkQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblDueDate As System.Windows.Forms.Label
    Friend WithEvents dtpDueDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtPaid As System.Windows.Forms.TextBox
    Friend WithEvents lblPaid As System.Windows.Forms.Label

    ''' <summary>
    ''' One OleDb connection shared by every method of the form. AccessTabledata is the command and
    ''' databasedisplay the reader that go with it, and no two commands can safely overlap on this
    ''' single set of fields.
    ''' </summary>
    Dim data As OleDbConnection
    ''' <summary>
    ''' Declared with no type, so it is Object and every member call on it is resolved late, at run
    ''' time. This compiles only while Option Strict is off.
    ''' </summary>
    Dim data2 '=== the second connection is used in SQL server (VB.net version, SQLClient Name Space)
    Dim strquery As String
    Dim AccessTabledata As OleDbCommand
    ''' <summary>
    ''' Also untyped Object, so the same late binding and Option Strict limit apply as for data2.
    ''' </summary>
    Dim tabledata2 '----this is second table data is used for SQL Server
    Dim databasedisplay As OleDbDataReader
    ''' <summary>
    ''' Public, so other forms can read or replace these DataSet and DataRow references. All three
    ''' are Nothing until assigned.
    ''' </summary>
    Public ds As DataSet
    Public dr As DataRow
    Public SalesDs As DataSet
    ''' <summary>
    ''' Counters at form level keep their values between calls, so a method that depends on them
    ''' must set them before use.
    ''' </summary>
    Dim i, j As Integer
    ''' <summary>
    ''' These arrays start as Nothing, and a zero-length array is a different state from Nothing.
    ''' </summary>
    Public Image() As Byte
    Public InvHeaderImage() As Byte
    Public InvFooterImage() As Byte
    ''' <summary>
    ''' All of these are Object and start as Nothing. Comparisons, arithmetic and string joins on
    ''' them coerce their values at run time, so a value that cannot be converted throws only when
    ''' that line runs.
    ''' </summary>
    Public VarAction, Prefix, ExtVoucherNumber, VoucherNo, PageLoad, UserID, PhoneNo, EnableDisplayPole, EnableCharacterRestriction, NoOfCharacter, PortName As Object
    Public BaudRate, PortParity, DataBit, StopBit, showError As Object
    Public EnableNumericOnly, AmountPrefix, NoofLines, CustBalance, OpDate, SalesInvTransSource As Object
    Public ChangedDiscountValue, ChangedDiscountPerValue, InvoiceFormat, InvoiceFooter, ProformaInvoiceFormat, ProformaInvoiceFooter, PrintCustomerName, PaymentModeSplitStr, AttachTo As Object
    ''' <summary>
    ''' Created along with the form, so these lists are never Nothing but start empty. Their items
    ''' are untyped and must be cast when read.
    ''' </summary>
    Public ArrLineName As New ArrayList
    Public ArrNoofCharacter As New ArrayList
    ''' <summary>
    ''' Placeholder text, kept so code can tell the placeholder apart from a real search term.
    ''' </summary>
    Dim initText As String = "Find Items To Populate the Grid"
    ''' <summary>
    ''' Starts False, which means the placeholder text is the one showing.
    ''' </summary>
    Dim edited As Boolean ' this value store whether the junk or the real text is there

    ''' <summary>
    ''' InitializeComponent has to run first, because every control field is Nothing until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, the call comes from finalization and managed objects must not
        ' be touched, so the container is released only when disposing is True. The Nothing test
        ' covers a form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Form call still runs in both cases, so the form's own handle and its child
        ' controls are released too.
        MyBase.Dispose(disposing)
    End Sub

End Class
