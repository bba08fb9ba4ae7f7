' Declares a Windows Forms sales window: its text boxes, labels, date picker, lookup button,
' reward-points check box and a grid with its columns, plus OleDb connection, command and reader
' fields and datasets for database access. It also holds many public Object-typed fields that
' other code in the assembly can read or set. The constructor runs InitializeComponent before
' anything else, and Dispose releases the designer's component container before the base form
' cleans up.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSalesContainer
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any code in the assembly reach these controls and lets this form
    ''' attach handlers to them with Handles clauses.
    ''' </summary>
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
    ''' The grid's layout is built from the column fields that follow.
    ''' </summary>
    Friend WithEvents dgvSales As System.Windows.Forms.DataGridView
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents txtSalesNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblSalesNumber As System.Windows.Forms.Label
    Friend WithEvents chkRewardPoints As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The clmSearch-prefixed columns and the unprefixed ones are separate field sets, so changing
    ''' one set leaves the other untouched.
    ''' </summary>
    Friend WithEvents DataGridViewLinkColumn1 As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents clmSearchItemCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchStockItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchCostPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchUnitMeasure As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchBottleQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSearchBottleDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDiscountRate2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmEdit As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents clmStockItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmScreenQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmScreenPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBottleQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBottleDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCostPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStockItemCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmLoyaltyPoint As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDiscountRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAltPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBulkRetFact As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAltQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmGLAccount As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These database fields live at form level, so any method of the class shares the same
    ''' connection, command and reader rather than each call opening its own.
    ''' </summary>
    Dim data As OleDbConnection
    ''' <summary>
    ''' Typed Object, so members used on it are bound at run time, and a mistyped member fails only
    ''' when that line runs.
    ''' </summary>
    Dim data2 As Object
    Dim strquery As String

    Dim AccessTabledata As OleDbCommand
    Dim tabledata2 As Object
    Dim databasedisplay As OleDbDataReader
    Public ds As DataSet
    Public dr As DataRow
    Public SalesDs As DataSet
    ''' <summary>
    ''' As form-level fields, i and j keep their values between method calls, unlike locals.
    ''' </summary>
    Dim i As Integer
    Dim j As Integer

    ''' <summary>
    ''' Byte arrays start as Nothing until assigned.
    ''' </summary>
    Public Image() As Byte
    Public InvHeaderImage() As Byte
    Public InvFooterImage() As Byte
    ''' <summary>
    ''' Each of these public fields is Object, so it starts as Nothing and accepts a value of any
    ''' type; code reading them must handle both the Nothing case and the actual stored type.
    ''' </summary>
    Public VarAction As Object
    Public Prefix As Object
    Public ExtVoucherNumber As Object
    Public VoucherNo As Object
    Public PageLoad As Object
    Public UserID As Object
    Public PhoneNo As Object
    Public EnableDisplayPole As Object
    Public EnableCharacterRestriction As Object
    Public NoOfCharacter As Object
    Public PortName As Object
    Public BaudRate As Object
    Public PortParity As Object
    Public DataBit As Object
    Public StopBit As Object
    Public showError As Object
    Public EnableNumericOnly As Object
    Public AmountPrefix As Object
    Public NoofLines As Object
    Public CustBalance As Object
    Public OpDate As Object
    Public SalesInvTransSource As Object
    Public ChangedDiscountValue As Object
    Public ChangedDiscountPerValue As Object
    Public InvoiceFormat As Object
    Public InvoiceFooter As Object
    Public ProformaInvoiceFormat As Object
    Public ProformaInvoiceFooter As Object
    Public PrintCustomerName As Object
    Public PaymentModeSplitStr As Object
    Public AttachTo As Object
    ''' <summary>
    ''' Both ArrayLists are created with the form, so they are never Nothing when first read.
    ''' </summary>
    Public ArrLineName As New ArrayList
    Public ArrNoofCharacter As New ArrayList
    ''' <summary>
    ''' initText holds a fixed prompt string ready from construction onward.
    ''' </summary>
    Dim initText As String = "Find Items To Populate the Grid"
    ''' <summary>
    ''' Starts as False.
    ''' </summary>
    Dim edited As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only on an explicit Dispose, where disposing is True, are the components released; on
        ' the finalizer path, where it is False, other managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not the components were disposed, so the form's own
        ' resources are always released.
        MyBase.Dispose(disposing)
    End Sub

End Class
