Option Strict Off
Option Explicit On

Partial Public Class GLDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ReceiptHeadingRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAmountInWordsNull() As Boolean
            Return Me.IsNull(Me.tableReceiptHeading.AmountInWordsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAmountInWordsNull()
            Me(Me.tableReceiptHeading.AmountInWordsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerCodeNull() As Boolean
            Return Me.IsNull(Me.tableReceiptHeading.CustomerCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerCodeNull()
            Me(Me.tableReceiptHeading.CustomerCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerNameNull() As Boolean
            Return Me.IsNull(Me.tableReceiptHeading.CustomerNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerNameNull()
            Me(Me.tableReceiptHeading.CustomerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReceiptNoNull() As Boolean
            Return Me.IsNull(Me.tableReceiptHeading.ReceiptNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReceiptNoNull()
            Me(Me.tableReceiptHeading.ReceiptNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoyNameNull() As Boolean
            Return Me.IsNull(Me.tableReceiptHeading.CoyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoyNameNull()
            Me(Me.tableReceiptHeading.CoyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReceiptDateNull() As Boolean
            Return Me.IsNull(Me.tableReceiptHeading.ReceiptDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReceiptDateNull()
            Me(Me.tableReceiptHeading.ReceiptDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHeadDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableReceiptHeading.HeadDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHeadDescriptionNull()
            Me(Me.tableReceiptHeading.HeadDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalReceiptAmountNull() As Boolean
            Return Me.IsNull(Me.tableReceiptHeading.TotalReceiptAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalReceiptAmountNull()
            Me(Me.tableReceiptHeading.TotalReceiptAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstermNull() As Boolean
            Return Me.IsNull(Me.tableReceiptHeading.termColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettermNull()
            Me(Me.tableReceiptHeading.termColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstermLabelNull() As Boolean
            Return Me.IsNull(Me.tableReceiptHeading.termLabelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettermLabelNull()
            Me(Me.tableReceiptHeading.termLabelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_classNull() As Boolean
            Return Me.IsNull(Me.tableReceiptHeading.classColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_classNull()
            Me(Me.tableReceiptHeading.classColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsclassLabelNull() As Boolean
            Return Me.IsNull(Me.tableReceiptHeading.classLabelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetclassLabelNull()
            Me(Me.tableReceiptHeading.classLabelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecFooterNull() As Boolean
            Return Me.IsNull(Me.tableReceiptHeading.RecFooterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecFooterNull()
            Me(Me.tableReceiptHeading.RecFooterColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPageFooterNull() As Boolean
            Return Me.IsNull(Me.tableReceiptHeading.PageFooterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPageFooterNull()
            Me(Me.tableReceiptHeading.PageFooterColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerCodeLabelNull() As Boolean
            Return Me.IsNull(Me.tableReceiptHeading.CustomerCodeLabelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerCodeLabelNull()
            Me(Me.tableReceiptHeading.CustomerCodeLabelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoyAddressNull() As Boolean
            Return Me.IsNull(Me.tableReceiptHeading.CoyAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoyAddressNull()
            Me(Me.tableReceiptHeading.CoyAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoyPhoneNull() As Boolean
            Return Me.IsNull(Me.tableReceiptHeading.CoyPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoyPhoneNull()
            Me(Me.tableReceiptHeading.CoyPhoneColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ReceiptsRow
        Inherits Global.System.Data.DataRow
        
        Private tableReceipts As ReceiptsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReceipts = CType(Me.Table,ReceiptsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReceiptNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableReceipts.ReceiptNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceiptNo' in table 'Receipts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReceipts.ReceiptNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SerialNumber() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableReceipts.SerialNumberColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SerialNumber' in table 'Receipts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReceipts.SerialNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableReceipts.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'Receipts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReceipts.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableReceipts.AmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Amount' in table 'Receipts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReceipts.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InvoiceNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableReceipts.InvoiceNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceNo' in table 'Receipts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReceipts.InvoiceNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReceiptNoNull() As Boolean
            Return Me.IsNull(Me.tableReceipts.ReceiptNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReceiptNoNull()
            Me(Me.tableReceipts.ReceiptNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSerialNumberNull() As Boolean
            Return Me.IsNull(Me.tableReceipts.SerialNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSerialNumberNull()
            Me(Me.tableReceipts.SerialNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableReceipts.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableReceipts.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAmountNull() As Boolean
            Return Me.IsNull(Me.tableReceipts.AmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAmountNull()
            Me(Me.tableReceipts.AmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInvoiceNoNull() As Boolean
            Return Me.IsNull(Me.tableReceipts.InvoiceNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInvoiceNoNull()
            Me(Me.tableReceipts.InvoiceNoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class SalesHeadRow
        Inherits Global.System.Data.DataRow
        
        Private tableSalesHead As SalesHeadDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSalesHead = CType(Me.Table,SalesHeadDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CoyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.CoyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoyName' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.CoyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoucherNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.VoucherNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoucherNumber' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.VoucherNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AmountInWords() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.AmountInWordsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AmountInWords' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.AmountInWordsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReceivingMode() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.ReceivingModeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceivingMode' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.ReceivingModeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerType() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.CustomerTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerType' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.CustomerTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.CustomerNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerName' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.CustomerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.CustomerAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerAddress' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.CustomerAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.SalesDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesDescription' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.SalesDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesMan() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.SalesManColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesMan' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.SalesManColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.TransDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransDate' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.TransDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalReceived() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.TotalReceivedColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalReceived' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.TotalReceivedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BankCashLabel() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.BankCashLabelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BankCashLabel' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.BankCashLabelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BankCash() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.BankCashColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BankCash' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.BankCashColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChequeNumberLabel() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.ChequeNumberLabelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChequeNumberLabel' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.ChequeNumberLabelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChequeNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.ChequeNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChequeNumber' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.ChequeNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CoyName2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.CoyName2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoyName2' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.CoyName2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CoyAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.CoyAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoyAddress' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.CoyAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CoyPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.CoyPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoyPhone' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.CoyPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserID() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.UserIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserID' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.UserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReceiptFooter() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.ReceiptFooterColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceiptFooter' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.ReceiptFooterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.AddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.AddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PhoneNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.PhoneNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhoneNo' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.PhoneNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CoyLogo() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.CoyLogoColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoyLogo' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.CoyLogoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BarcodeImage() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.BarcodeImageColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BarcodeImage' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.BarcodeImageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tender() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.TenderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tender' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.TenderColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
