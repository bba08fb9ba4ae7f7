Partial Public Class ARPDataset
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class CompanyNameRow
        Inherits Global.System.Data.DataRow
        
        Private tableCompanyName As CompanyNameDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCompanyName = CType(Me.Table,CompanyNameDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CoyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableCompanyName.CoyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoyName' in table 'CompanyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCompanyName.CoyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OtherInfo() As String
            Get
                Try 
                    Return CType(Me(Me.tableCompanyName.OtherInfoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OtherInfo' in table 'CompanyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCompanyName.OtherInfoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerName() As String
            Get
                Try 
                    Return CType(Me(Me.tableCompanyName.CustomerNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerName' in table 'CompanyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCompanyName.CustomerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Periods() As String
            Get
                Try 
                    Return CType(Me(Me.tableCompanyName.PeriodsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Periods' in table 'CompanyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCompanyName.PeriodsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalCustBalance() As String
            Get
                Try 
                    Return CType(Me(Me.tableCompanyName.TotalCustBalanceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalCustBalance' in table 'CompanyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCompanyName.TotalCustBalanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MatName0() As String
            Get
                Try 
                    Return CType(Me(Me.tableCompanyName.MatName0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MatName0' in table 'CompanyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCompanyName.MatName0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MatName1() As String
            Get
                Try 
                    Return CType(Me(Me.tableCompanyName.MatName1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MatName1' in table 'CompanyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCompanyName.MatName1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MatName2() As String
            Get
                Try 
                    Return CType(Me(Me.tableCompanyName.MatName2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MatName2' in table 'CompanyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCompanyName.MatName2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MatName3() As String
            Get
                Try 
                    Return CType(Me(Me.tableCompanyName.MatName3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MatName3' in table 'CompanyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCompanyName.MatName3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MatName4() As String
            Get
                Try 
                    Return CType(Me(Me.tableCompanyName.MatName4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MatName4' in table 'CompanyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCompanyName.MatName4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalDebit() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCompanyName.TotalDebitColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalDebit' in table 'CompanyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCompanyName.TotalDebitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalCredit() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCompanyName.TotalCreditColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalCredit' in table 'CompanyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCompanyName.TotalCreditColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoyNameNull() As Boolean
            Return Me.IsNull(Me.tableCompanyName.CoyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoyNameNull()
            Me(Me.tableCompanyName.CoyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOtherInfoNull() As Boolean
            Return Me.IsNull(Me.tableCompanyName.OtherInfoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOtherInfoNull()
            Me(Me.tableCompanyName.OtherInfoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerNameNull() As Boolean
            Return Me.IsNull(Me.tableCompanyName.CustomerNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerNameNull()
            Me(Me.tableCompanyName.CustomerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPeriodsNull() As Boolean
            Return Me.IsNull(Me.tableCompanyName.PeriodsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPeriodsNull()
            Me(Me.tableCompanyName.PeriodsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalCustBalanceNull() As Boolean
            Return Me.IsNull(Me.tableCompanyName.TotalCustBalanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalCustBalanceNull()
            Me(Me.tableCompanyName.TotalCustBalanceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMatName0Null() As Boolean
            Return Me.IsNull(Me.tableCompanyName.MatName0Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMatName0Null()
            Me(Me.tableCompanyName.MatName0Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMatName1Null() As Boolean
            Return Me.IsNull(Me.tableCompanyName.MatName1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMatName1Null()
            Me(Me.tableCompanyName.MatName1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMatName2Null() As Boolean
            Return Me.IsNull(Me.tableCompanyName.MatName2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMatName2Null()
            Me(Me.tableCompanyName.MatName2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMatName3Null() As Boolean
            Return Me.IsNull(Me.tableCompanyName.MatName3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMatName3Null()
            Me(Me.tableCompanyName.MatName3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMatName4Null() As Boolean
            Return Me.IsNull(Me.tableCompanyName.MatName4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMatName4Null()
            Me(Me.tableCompanyName.MatName4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalDebitNull() As Boolean
            Return Me.IsNull(Me.tableCompanyName.TotalDebitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalDebitNull()
            Me(Me.tableCompanyName.TotalDebitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalCreditNull() As Boolean
            Return Me.IsNull(Me.tableCompanyName.TotalCreditColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalCreditNull()
            Me(Me.tableCompanyName.TotalCreditColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    Partial Public Class SalesReportRow
        Inherits Global.System.Data.DataRow
        
        Private tableSalesReport As SalesReportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSalesReport = CType(Me.Table,SalesReportDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.TransDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransDate' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.TransDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoucherNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.VoucherNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoucherNumber' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.VoucherNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SerialNo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.SerialNoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SerialNo' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.SerialNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Discount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.DiscountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Discount' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.DiscountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VAT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.VATColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VAT' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.VATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerType() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.CustomerTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerType' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.CustomerTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Commission() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.CommissionColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Commission' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.CommissionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.CustomerCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerCode' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.CustomerCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.CustomerNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerName' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.CustomerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesLocations() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.SalesLocationsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesLocations' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.SalesLocationsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesMan() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.SalesManColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesMan' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.SalesManColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StockItem() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.StockItemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StockItem' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.StockItemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StockItemDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.StockItemDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StockItemDesc' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.StockItemDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.ItemAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemAmount' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.ItemAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.QtyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qty' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CostPrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.CostPriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CostPrice' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.CostPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemProfit() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.ItemProfitColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemProfit' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.ItemProfitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OPDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.OPDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OPDate' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.OPDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemAmtTotal() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.ItemAmtTotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemAmtTotal' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.ItemAmtTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UnitPriceMini() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.UnitPriceMiniColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnitPriceMini' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.UnitPriceMiniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemBrand() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.ItemBrandColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemBrand' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.ItemBrandColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemGroup() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.ItemGroupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemGroup' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.ItemGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemSubGroup() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.ItemSubGroupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemSubGroup' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.ItemSubGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentMode() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.PaymentModeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentMode' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.PaymentModeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentModeTotal() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.PaymentModeTotalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentModeTotal' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.PaymentModeTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property QtyNumeric() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesReport.QtyNumericColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QtyNumeric' in table 'SalesReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesReport.QtyNumericColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransDateNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.TransDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransDateNull()
            Me(Me.tableSalesReport.TransDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVoucherNumberNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.VoucherNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVoucherNumberNull()
            Me(Me.tableSalesReport.VoucherNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSerialNoNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.SerialNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSerialNoNull()
            Me(Me.tableSalesReport.SerialNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiscountNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.DiscountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiscountNull()
            Me(Me.tableSalesReport.DiscountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVATNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.VATColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVATNull()
            Me(Me.tableSalesReport.VATColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerTypeNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.CustomerTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerTypeNull()
            Me(Me.tableSalesReport.CustomerTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCommissionNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.CommissionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCommissionNull()
            Me(Me.tableSalesReport.CommissionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerCodeNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.CustomerCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerCodeNull()
            Me(Me.tableSalesReport.CustomerCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerNameNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.CustomerNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerNameNull()
            Me(Me.tableSalesReport.CustomerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSalesLocationsNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.SalesLocationsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSalesLocationsNull()
            Me(Me.tableSalesReport.SalesLocationsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSalesManNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.SalesManColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSalesManNull()
            Me(Me.tableSalesReport.SalesManColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStockItemNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.StockItemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStockItemNull()
            Me(Me.tableSalesReport.StockItemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStockItemDescNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.StockItemDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStockItemDescNull()
            Me(Me.tableSalesReport.StockItemDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemAmountNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.ItemAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemAmountNull()
            Me(Me.tableSalesReport.ItemAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQtyNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.QtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQtyNull()
            Me(Me.tableSalesReport.QtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCostPriceNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.CostPriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCostPriceNull()
            Me(Me.tableSalesReport.CostPriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemProfitNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.ItemProfitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemProfitNull()
            Me(Me.tableSalesReport.ItemProfitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOPDateNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.OPDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOPDateNull()
            Me(Me.tableSalesReport.OPDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemAmtTotalNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.ItemAmtTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemAmtTotalNull()
            Me(Me.tableSalesReport.ItemAmtTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUnitPriceMiniNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.UnitPriceMiniColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUnitPriceMiniNull()
            Me(Me.tableSalesReport.UnitPriceMiniColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemBrandNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.ItemBrandColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemBrandNull()
            Me(Me.tableSalesReport.ItemBrandColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemGroupNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.ItemGroupColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemGroupNull()
            Me(Me.tableSalesReport.ItemGroupColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemSubGroupNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.ItemSubGroupColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemSubGroupNull()
            Me(Me.tableSalesReport.ItemSubGroupColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymentModeNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.PaymentModeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymentModeNull()
            Me(Me.tableSalesReport.PaymentModeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymentModeTotalNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.PaymentModeTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymentModeTotalNull()
            Me(Me.tableSalesReport.PaymentModeTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQtyNumericNull() As Boolean
            Return Me.IsNull(Me.tableSalesReport.QtyNumericColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQtyNumericNull()
            Me(Me.tableSalesReport.QtyNumericColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DepreciationScheduleRow
        Inherits Global.System.Data.DataRow
        
        Private tableDepreciationSchedule As DepreciationScheduleDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDepreciationSchedule = CType(Me.Table,DepreciationScheduleDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AssetNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableDepreciationSchedule.AssetNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AssetNumber' in table 'DepreciationSchedule' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDepreciationSchedule.AssetNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AssetDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableDepreciationSchedule.AssetDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AssetDesc' in table 'DepreciationSchedule' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDepreciationSchedule.AssetDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AssetClass() As String
            Get
                Try 
                    Return CType(Me(Me.tableDepreciationSchedule.AssetClassColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AssetClass' in table 'DepreciationSchedule' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDepreciationSchedule.AssetClassColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
