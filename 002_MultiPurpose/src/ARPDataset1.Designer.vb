Option Strict Off
Option Explicit On

Partial Public Class ARPDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ItemByProductRow
        Inherits Global.System.Data.DataRow
        
        Private tableItemByProduct As ItemByProductDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStockDescNull()
            Me(Me.tableItemByProduct.StockDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemQtyNull() As Boolean
            Return Me.IsNull(Me.tableItemByProduct.ItemQtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemQtyNull()
            Me(Me.tableItemByProduct.ItemQtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalAmountNull() As Boolean
            Return Me.IsNull(Me.tableItemByProduct.TotalAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalAmountNull()
            Me(Me.tableItemByProduct.TotalAmountColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class VATAnalysisReportRow
        Inherits Global.System.Data.DataRow
        
        Private tableVATAnalysisReport As VATAnalysisReportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVATAnalysisReport = CType(Me.Table,VATAnalysisReportDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CoyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableVATAnalysisReport.CoyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoyName' in table 'VATAnalysisReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVATAnalysisReport.CoyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OtherInfo() As String
            Get
                Try 
                    Return CType(Me(Me.tableVATAnalysisReport.OtherInfoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OtherInfo' in table 'VATAnalysisReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVATAnalysisReport.OtherInfoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurchaseVAT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVATAnalysisReport.PurchaseVATColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchaseVAT' in table 'VATAnalysisReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVATAnalysisReport.PurchaseVATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesVATBalance() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVATAnalysisReport.SalesVATBalanceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesVATBalance' in table 'VATAnalysisReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVATAnalysisReport.SalesVATBalanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalSalesBalance() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVATAnalysisReport.TotalSalesBalanceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalSalesBalance' in table 'VATAnalysisReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVATAnalysisReport.TotalSalesBalanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalSalesNoVAT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVATAnalysisReport.TotalSalesNoVATColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalSalesNoVAT' in table 'VATAnalysisReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVATAnalysisReport.TotalSalesNoVATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalPurchaseAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVATAnalysisReport.TotalPurchaseAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalPurchaseAmount' in table 'VATAnalysisReport' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVATAnalysisReport.TotalPurchaseAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalVATToBePaid() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVATAnalysisReport.TotalVATToBePaidColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalVATToBePaid' in table 'VATAnalysisReport' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableVATAnalysisReport.TotalVATToBePaidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoyNameNull() As Boolean
            Return Me.IsNull(Me.tableVATAnalysisReport.CoyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoyNameNull()
            Me(Me.tableVATAnalysisReport.CoyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOtherInfoNull() As Boolean
            Return Me.IsNull(Me.tableVATAnalysisReport.OtherInfoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOtherInfoNull()
            Me(Me.tableVATAnalysisReport.OtherInfoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPurchaseVATNull() As Boolean
            Return Me.IsNull(Me.tableVATAnalysisReport.PurchaseVATColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPurchaseVATNull()
            Me(Me.tableVATAnalysisReport.PurchaseVATColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSalesVATBalanceNull() As Boolean
            Return Me.IsNull(Me.tableVATAnalysisReport.SalesVATBalanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSalesVATBalanceNull()
            Me(Me.tableVATAnalysisReport.SalesVATBalanceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalSalesBalanceNull() As Boolean
            Return Me.IsNull(Me.tableVATAnalysisReport.TotalSalesBalanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalSalesBalanceNull()
            Me(Me.tableVATAnalysisReport.TotalSalesBalanceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalSalesNoVATNull() As Boolean
            Return Me.IsNull(Me.tableVATAnalysisReport.TotalSalesNoVATColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalSalesNoVATNull()
            Me(Me.tableVATAnalysisReport.TotalSalesNoVATColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalPurchaseAmountNull() As Boolean
            Return Me.IsNull(Me.tableVATAnalysisReport.TotalPurchaseAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalPurchaseAmountNull()
            Me(Me.tableVATAnalysisReport.TotalPurchaseAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalVATToBePaidNull() As Boolean
            Return Me.IsNull(Me.tableVATAnalysisReport.TotalVATToBePaidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalVATToBePaidNull()
            Me(Me.tableVATAnalysisReport.TotalVATToBePaidColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SalesSumByDatesRow
        Inherits Global.System.Data.DataRow
        
        Private tableSalesSumByDates As SalesSumByDatesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSalesSumByDates = CType(Me.Table,SalesSumByDatesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSalesSumByDates.TransDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransDate' in table 'SalesSumByDates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSumByDates.TransDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalSales() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesSumByDates.TotalSalesColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalSales' in table 'SalesSumByDates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSumByDates.TotalSalesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Paymode1() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesSumByDates.Paymode1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Paymode1' in table 'SalesSumByDates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSumByDates.Paymode1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Paymode2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesSumByDates.Paymode2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Paymode2' in table 'SalesSumByDates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSumByDates.Paymode2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Paymode3() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesSumByDates.Paymode3Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Paymode3' in table 'SalesSumByDates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSumByDates.Paymode3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Paymode4() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesSumByDates.Paymode4Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Paymode4' in table 'SalesSumByDates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSumByDates.Paymode4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Paymode5() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesSumByDates.Paymode5Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Paymode5' in table 'SalesSumByDates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSumByDates.Paymode5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Paymode6() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesSumByDates.Paymode6Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Paymode6' in table 'SalesSumByDates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSumByDates.Paymode6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Expenses() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesSumByDates.ExpensesColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Expenses' in table 'SalesSumByDates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSumByDates.ExpensesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransDateNull() As Boolean
            Return Me.IsNull(Me.tableSalesSumByDates.TransDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransDateNull()
            Me(Me.tableSalesSumByDates.TransDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalSalesNull() As Boolean
            Return Me.IsNull(Me.tableSalesSumByDates.TotalSalesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalSalesNull()
            Me(Me.tableSalesSumByDates.TotalSalesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymode1Null() As Boolean
            Return Me.IsNull(Me.tableSalesSumByDates.Paymode1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymode1Null()
            Me(Me.tableSalesSumByDates.Paymode1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymode2Null() As Boolean
            Return Me.IsNull(Me.tableSalesSumByDates.Paymode2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymode2Null()
            Me(Me.tableSalesSumByDates.Paymode2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymode3Null() As Boolean
            Return Me.IsNull(Me.tableSalesSumByDates.Paymode3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymode3Null()
            Me(Me.tableSalesSumByDates.Paymode3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymode4Null() As Boolean
            Return Me.IsNull(Me.tableSalesSumByDates.Paymode4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymode4Null()
            Me(Me.tableSalesSumByDates.Paymode4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymode5Null() As Boolean
            Return Me.IsNull(Me.tableSalesSumByDates.Paymode5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymode5Null()
            Me(Me.tableSalesSumByDates.Paymode5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymode6Null() As Boolean
            Return Me.IsNull(Me.tableSalesSumByDates.Paymode6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymode6Null()
            Me(Me.tableSalesSumByDates.Paymode6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExpensesNull() As Boolean
            Return Me.IsNull(Me.tableSalesSumByDates.ExpensesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExpensesNull()
            Me(Me.tableSalesSumByDates.ExpensesColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class SalesSumByDatesHeadRow
        Inherits Global.System.Data.DataRow
        
        Private tableSalesSumByDatesHead As SalesSumByDatesHeadDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSalesSumByDatesHead = CType(Me.Table,SalesSumByDatesHeadDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CoyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesSumByDatesHead.CoyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoyName' in table 'SalesSumByDatesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSumByDatesHead.CoyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OtherInfo() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesSumByDatesHead.OtherInfoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OtherInfo' in table 'SalesSumByDatesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSumByDatesHead.OtherInfoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymodeStr1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesSumByDatesHead.PaymodeStr1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymodeStr1' in table 'SalesSumByDatesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSumByDatesHead.PaymodeStr1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymodeStr2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesSumByDatesHead.PaymodeStr2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymodeStr2' in table 'SalesSumByDatesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSumByDatesHead.PaymodeStr2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymodeStr3() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesSumByDatesHead.PaymodeStr3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymodeStr3' in table 'SalesSumByDatesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSumByDatesHead.PaymodeStr3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymodeStr4() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesSumByDatesHead.PaymodeStr4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymodeStr4' in table 'SalesSumByDatesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSumByDatesHead.PaymodeStr4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymodeStr5() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesSumByDatesHead.PaymodeStr5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymodeStr5' in table 'SalesSumByDatesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSumByDatesHead.PaymodeStr5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymodeStr6() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesSumByDatesHead.PaymodeStr6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymodeStr6' in table 'SalesSumByDatesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSumByDatesHead.PaymodeStr6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoyNameNull() As Boolean
            Return Me.IsNull(Me.tableSalesSumByDatesHead.CoyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoyNameNull()
            Me(Me.tableSalesSumByDatesHead.CoyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOtherInfoNull() As Boolean
            Return Me.IsNull(Me.tableSalesSumByDatesHead.OtherInfoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOtherInfoNull()
            Me(Me.tableSalesSumByDatesHead.OtherInfoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymodeStr1Null() As Boolean
            Return Me.IsNull(Me.tableSalesSumByDatesHead.PaymodeStr1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymodeStr1Null()
            Me(Me.tableSalesSumByDatesHead.PaymodeStr1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymodeStr2Null() As Boolean
            Return Me.IsNull(Me.tableSalesSumByDatesHead.PaymodeStr2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymodeStr2Null()
            Me(Me.tableSalesSumByDatesHead.PaymodeStr2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymodeStr3Null() As Boolean
            Return Me.IsNull(Me.tableSalesSumByDatesHead.PaymodeStr3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymodeStr3Null()
            Me(Me.tableSalesSumByDatesHead.PaymodeStr3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymodeStr4Null() As Boolean
            Return Me.IsNull(Me.tableSalesSumByDatesHead.PaymodeStr4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymodeStr4Null()
            Me(Me.tableSalesSumByDatesHead.PaymodeStr4Column) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
