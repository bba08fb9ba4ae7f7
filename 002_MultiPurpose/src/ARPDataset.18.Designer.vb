Partial Public Class ARPDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class MaterialAnalysisRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Material4() As Double
            Get
                Try 
                    Return CType(Me(Me.tableMaterialAnalysis.Material4Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Material4' in table 'MaterialAnalysis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaterialAnalysis.Material4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UnitPrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableMaterialAnalysis.UnitPriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnitPrice' in table 'MaterialAnalysis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaterialAnalysis.UnitPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableMaterialAnalysis.AmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Amount' in table 'MaterialAnalysis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaterialAnalysis.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OPDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaterialAnalysis.OPDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OPDate' in table 'MaterialAnalysis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaterialAnalysis.OPDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSerialNoNull() As Boolean
            Return Me.IsNull(Me.tableMaterialAnalysis.SerialNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSerialNoNull()
            Me(Me.tableMaterialAnalysis.SerialNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransDateNull() As Boolean
            Return Me.IsNull(Me.tableMaterialAnalysis.TransDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransDateNull()
            Me(Me.tableMaterialAnalysis.TransDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVoucherNumberNull() As Boolean
            Return Me.IsNull(Me.tableMaterialAnalysis.VoucherNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVoucherNumberNull()
            Me(Me.tableMaterialAnalysis.VoucherNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMaterialCustomerNameNull() As Boolean
            Return Me.IsNull(Me.tableMaterialAnalysis.MaterialCustomerNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMaterialCustomerNameNull()
            Me(Me.tableMaterialAnalysis.MaterialCustomerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMaterial0Null() As Boolean
            Return Me.IsNull(Me.tableMaterialAnalysis.Material0Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMaterial0Null()
            Me(Me.tableMaterialAnalysis.Material0Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMaterial1Null() As Boolean
            Return Me.IsNull(Me.tableMaterialAnalysis.Material1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMaterial1Null()
            Me(Me.tableMaterialAnalysis.Material1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMaterial2Null() As Boolean
            Return Me.IsNull(Me.tableMaterialAnalysis.Material2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMaterial2Null()
            Me(Me.tableMaterialAnalysis.Material2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMaterial3Null() As Boolean
            Return Me.IsNull(Me.tableMaterialAnalysis.Material3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMaterial3Null()
            Me(Me.tableMaterialAnalysis.Material3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMaterial4Null() As Boolean
            Return Me.IsNull(Me.tableMaterialAnalysis.Material4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMaterial4Null()
            Me(Me.tableMaterialAnalysis.Material4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUnitPriceNull() As Boolean
            Return Me.IsNull(Me.tableMaterialAnalysis.UnitPriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUnitPriceNull()
            Me(Me.tableMaterialAnalysis.UnitPriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAmountNull() As Boolean
            Return Me.IsNull(Me.tableMaterialAnalysis.AmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAmountNull()
            Me(Me.tableMaterialAnalysis.AmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOPDateNull() As Boolean
            Return Me.IsNull(Me.tableMaterialAnalysis.OPDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOPDateNull()
            Me(Me.tableMaterialAnalysis.OPDateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class WBCustomerDiscountRow
        Inherits Global.System.Data.DataRow
        
        Private tableWBCustomerDiscount As WBCustomerDiscountDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableWBCustomerDiscount = CType(Me.Table,WBCustomerDiscountDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LoadingPermit() As String
            Get
                Try 
                    Return CType(Me(Me.tableWBCustomerDiscount.LoadingPermitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LoadingPermit' in table 'WBCustomerDiscount' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWBCustomerDiscount.LoadingPermitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableWBCustomerDiscount.TransDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransDate' in table 'WBCustomerDiscount' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWBCustomerDiscount.TransDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer() As String
            Get
                Try 
                    Return CType(Me(Me.tableWBCustomerDiscount.CustomerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Customer' in table 'WBCustomerDiscount' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWBCustomerDiscount.CustomerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Month() As String
            Get
                Try 
                    Return CType(Me(Me.tableWBCustomerDiscount.MonthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Month' in table 'WBCustomerDiscount' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWBCustomerDiscount.MonthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableWBCustomerDiscount.TransAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransAmount' in table 'WBCustomerDiscount' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWBCustomerDiscount.TransAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DiscountPer() As Double
            Get
                Try 
                    Return CType(Me(Me.tableWBCustomerDiscount.DiscountPerColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DiscountPer' in table 'WBCustomerDiscount' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWBCustomerDiscount.DiscountPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DiscountAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableWBCustomerDiscount.DiscountAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DiscountAmount' in table 'WBCustomerDiscount' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWBCustomerDiscount.DiscountAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLoadingPermitNull() As Boolean
            Return Me.IsNull(Me.tableWBCustomerDiscount.LoadingPermitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLoadingPermitNull()
            Me(Me.tableWBCustomerDiscount.LoadingPermitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransDateNull() As Boolean
            Return Me.IsNull(Me.tableWBCustomerDiscount.TransDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransDateNull()
            Me(Me.tableWBCustomerDiscount.TransDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerNull() As Boolean
            Return Me.IsNull(Me.tableWBCustomerDiscount.CustomerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerNull()
            Me(Me.tableWBCustomerDiscount.CustomerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthNull() As Boolean
            Return Me.IsNull(Me.tableWBCustomerDiscount.MonthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthNull()
            Me(Me.tableWBCustomerDiscount.MonthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransAmountNull() As Boolean
            Return Me.IsNull(Me.tableWBCustomerDiscount.TransAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransAmountNull()
            Me(Me.tableWBCustomerDiscount.TransAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiscountPerNull() As Boolean
            Return Me.IsNull(Me.tableWBCustomerDiscount.DiscountPerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiscountPerNull()
            Me(Me.tableWBCustomerDiscount.DiscountPerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiscountAmountNull() As Boolean
            Return Me.IsNull(Me.tableWBCustomerDiscount.DiscountAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiscountAmountNull()
            Me(Me.tableWBCustomerDiscount.DiscountAmountColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CoyNameRow
        Inherits Global.System.Data.DataRow
        
        Private tableCoyName As CoyNameDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCoyName = CType(Me.Table,CoyNameDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CoyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableCoyName.CoyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoyName' in table 'CoyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoyName.CoyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OtherInfo() As String
            Get
                Try 
                    Return CType(Me(Me.tableCoyName.OtherInfoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OtherInfo' in table 'CoyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoyName.OtherInfoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayModeAnalysis() As String
            Get
                Try 
                    Return CType(Me(Me.tableCoyName.PayModeAnalysisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PayModeAnalysis' in table 'CoyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCoyName.PayModeAnalysisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoyNameNull() As Boolean
            Return Me.IsNull(Me.tableCoyName.CoyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoyNameNull()
            Me(Me.tableCoyName.CoyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOtherInfoNull() As Boolean
            Return Me.IsNull(Me.tableCoyName.OtherInfoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOtherInfoNull()
            Me(Me.tableCoyName.OtherInfoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPayModeAnalysisNull() As Boolean
            Return Me.IsNull(Me.tableCoyName.PayModeAnalysisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPayModeAnalysisNull()
            Me(Me.tableCoyName.PayModeAnalysisColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CustomerBalancesRow
        Inherits Global.System.Data.DataRow
        
        Private tableCustomerBalances As CustomerBalancesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCustomerBalances = CType(Me.Table,CustomerBalancesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Codes() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomerBalances.CodesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Codes' in table 'CustomerBalances' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomerBalances.CodesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Names() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomerBalances.NamesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Names' in table 'CustomerBalances' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomerBalances.NamesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrencyCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomerBalances.CurrencyCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrencyCode' in table 'CustomerBalances' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomerBalances.CurrencyCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustSupBalance() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCustomerBalances.CustSupBalanceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustSupBalance' in table 'CustomerBalances' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomerBalances.CustSupBalanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodesNull() As Boolean
            Return Me.IsNull(Me.tableCustomerBalances.CodesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodesNull()
            Me(Me.tableCustomerBalances.CodesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNamesNull() As Boolean
            Return Me.IsNull(Me.tableCustomerBalances.NamesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNamesNull()
            Me(Me.tableCustomerBalances.NamesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCurrencyCodeNull() As Boolean
            Return Me.IsNull(Me.tableCustomerBalances.CurrencyCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCurrencyCodeNull()
            Me(Me.tableCustomerBalances.CurrencyCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustSupBalanceNull() As Boolean
            Return Me.IsNull(Me.tableCustomerBalances.CustSupBalanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustSupBalanceNull()
            Me(Me.tableCustomerBalances.CustSupBalanceColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class InvoiceReportRow
        Inherits Global.System.Data.DataRow
        
        Private tableInvoiceReport As InvoiceReportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInvoiceReport = CType(Me.Table,InvoiceReportDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SerialNo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInvoiceReport.SerialNoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SerialNo' in table 'InvoiceReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoiceReport.SerialNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableInvoiceReport.TransDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransDate' in table 'InvoiceReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoiceReport.TransDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerName() As String
            Get
                Try 
                    Return CType(Me(Me.tableInvoiceReport.CustomerNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerName' in table 'InvoiceReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoiceReport.CustomerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoucherNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableInvoiceReport.VoucherNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoucherNumber' in table 'InvoiceReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoiceReport.VoucherNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalInvoiceAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableInvoiceReport.TotalInvoiceAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalInvoiceAmount' in table 'InvoiceReport' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableInvoiceReport.TotalInvoiceAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InvoiceStatus() As String
            Get
                Try 
                    Return CType(Me(Me.tableInvoiceReport.InvoiceStatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceStatus' in table 'InvoiceReport' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableInvoiceReport.InvoiceStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DueDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableInvoiceReport.DueDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DueDate' in table 'InvoiceReport' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableInvoiceReport.DueDateColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
