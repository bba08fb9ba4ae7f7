' Holds state for a touch-screen sales form: OleDb access objects, a print dataset, image byte
' arrays, and many loosely typed public values for quantities, prices, serial-port settings and
' invoice formats. The constructor only builds the designer controls.
Imports System.Data
Imports System.Data.OleDb
Imports System.IO.Ports
Imports MSScriptControl
Imports System.Math
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Windows
Imports System.Resources

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSalesTouchScreen
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim data As OleDbConnection
    Dim data2 As Object
    Dim strquery As String
    Dim AccessTabledata As OleDbCommand
    Dim tabledata2 As Object
    Dim databasedisplay As OleDbDataReader
    Public dsPrint As DataSet
    Public dr As DataRow
    Dim i As Integer
    Dim j
    Public Image As [Byte]()
    Public InvHeaderImage As [Byte]()
    Public InvFooterImage As [Byte]()
    ''' <summary>
    ''' Fields declared without an As clause are typed Object, so they accept any value and are
    ''' late-bound when used.
    ''' </summary>
    Public ScreenQty
    Public ScreenPrice
    Public UnitQty
    Public AltUnitQty
    Public UnitPrice
    Public AltUnitPrice
    Public VarAction
    Public Prefix
    Public PhoneNo
    Public SalesInvTransSource
    Public ChangedDiscountPerValue
    Public ChangedDiscountValue
    Public PaymentModeSplitStr
    Public EnableDisplayPole
    Public EnableCharacterRestriction
    Public NoOfCharacter
    Public PortName
    Public BaudRate
    Public PortParity
    Public DataBit
    Public StopBit
    Public showError
    Public EnableNumericOnly
    Public AmountPrefix
    Public NoofLines
    Public CurItemMode
    Public EditMode
    Public RowIndex
    Public OpDate
    Public InvoiceFormat
    Public InvoiceFooter
    Public ProformaInvoiceFormat
    Public ProformaInvoiceFooter

    ''' <summary>
    ''' InitializeComponent creates the designer controls; every field above starts as Nothing or
    ''' zero.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only on an explicit dispose, not during finalization,
        ' and before the base form disposes itself.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
