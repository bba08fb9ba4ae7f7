' Holds the shared state of a sales form as fields that the form's code can use: OLE DB
' connection, command and reader handles, datasets and a row, image byte arrays, and many
' Object-typed settings, while the constructor only builds the designer controls.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Font
Imports System.Drawing.Printing
Partial Public Class frmSalesCustom1
    Dim data As OleDbConnection
    ''' <summary>
    ''' With no As clause this is typed Object and late-bound, like tabledata2.
    ''' </summary>
    Dim data2
    Dim strquery As String
    Dim AccessTabledata As OleDbCommand
    Dim tabledata2
    Dim databasedisplay As OleDbDataReader
    Public ds As DataSet
    Public dr As DataRow
    Public SalesDs As DataSet
    Dim i, j As Integer
    Public Image() As Byte
    Public InvHeaderImage() As Byte
    Public InvFooterImage() As Byte
    ''' <summary>
    ''' Each name is typed Object, so any value fits and each starts as Nothing.
    ''' </summary>
    Public VarAction, Prefix, ExtVoucherNumber, VoucherNo, PageLoad, UserID, PhoneNo, EnableDisplayPole, EnableCharacterRestriction, NoOfCharacter, PortName, BaudRate, PortParity, DataBit, StopBit, showError, EnableNumericOnly, AmountPrefix, NoofLines, CustBalance, OpDate, SalesInvTransSource, ChangedDiscountValue, ChangedDiscountPerValue, InvoiceFormat, InvoiceFooter, ProformaInvoiceFormat, ProformaInvoiceFooter, TopAddr, Branch1, Branch2, Branch3, PrintCustomerName, PaymentModeSplitStr, AttachTo As Object
    Public ArrLineName As New ArrayList
    Public ArrNoofCharacter As New ArrayList
    Dim initText As String = "Find Items To Populate the Grid"
    Dim edited As Boolean

    ''' <summary>
    ''' Code added here must follow InitializeComponent, or the designer controls are still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
