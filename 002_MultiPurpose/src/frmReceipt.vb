' Partial form class that declares shared datasets, untyped state fields and six ArrayLists,
' builds its designer controls in the constructor, and releases its component container when
' disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReceipt
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ComboBoxDs As DataSet
    Public InvoiceNoDS As DataSet
    Public ds As DataSet
    Public dr As DataRow
    Dim i As Integer
    ''' <summary>
    ''' With no As clause, j and the untyped Public fields below are declared as Object.
    ''' </summary>
    Dim j
    Public VarAction
    Public Prefix
    Public ExtVoucherNumber
    Public VoucherNo
    Public ExchangeRateOld
    Public DateOld
    Public TotalReceiptValueOld
    Public DescriptionOld
    Public ChequeNumberOld
    Public CurrencyOld
    Public CustomerOld
    Public ReceivingModeOld
    Public BankCashOld
    Public TermOld
    Public EntriesDAT
    Public PageLoad
    Public ReceivingBankAccountNo
    Public ReceiptFormat

    ''' <summary>
    ''' Each of these six lists is created empty with the form, so they are never Nothing before
    ''' use.
    ''' </summary>
    Public ArrDesc As New ArrayList()
    Public ArrInvoiceNo As New ArrayList()
    Public ArrGLAccount As New ArrayList()
    Public ArrTotalAmount As New ArrayList()
    Public ArrInvoiceAmount As New ArrayList()
    Public ArrInvoiceBalance As New ArrayList()

    ''' <summary>
    ''' InitializeComponent must run here so the designer controls exist before other form code uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components may still be Nothing, and it is only disposed when disposing is True.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form's cleanup runs in every case, including when disposing is False.
        MyBase.Dispose(disposing)
    End Sub

End Class
