Partial Public Class ARPDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SalesSummaryRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalAmountSold() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesSummary.TotalAmountSoldColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalAmountSold' in table 'SalesSummary' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSummary.TotalAmountSoldColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AveragePurchStrength() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesSummary.AveragePurchStrengthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AveragePurchStrength' in table 'SalesSummary' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSummary.AveragePurchStrengthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalProductCost() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesSummary.TotalProductCostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalProductCost' in table 'SalesSummary' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSummary.TotalProductCostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProfitLoss() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesSummary.ProfitLossColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfitLoss' in table 'SalesSummary' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesSummary.ProfitLossColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoyNameNull() As Boolean
            Return Me.IsNull(Me.tableSalesSummary.CoyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoyNameNull()
            Me(Me.tableSalesSummary.CoyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransDate1Null() As Boolean
            Return Me.IsNull(Me.tableSalesSummary.TransDate1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransDate1Null()
            Me(Me.tableSalesSummary.TransDate1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransDate2Null() As Boolean
            Return Me.IsNull(Me.tableSalesSummary.TransDate2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransDate2Null()
            Me(Me.tableSalesSummary.TransDate2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransTimeNull() As Boolean
            Return Me.IsNull(Me.tableSalesSummary.TransTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransTimeNull()
            Me(Me.tableSalesSummary.TransTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCashierNull() As Boolean
            Return Me.IsNull(Me.tableSalesSummary.CashierColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCashierNull()
            Me(Me.tableSalesSummary.CashierColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalItemQtyNull() As Boolean
            Return Me.IsNull(Me.tableSalesSummary.TotalItemQtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalItemQtyNull()
            Me(Me.tableSalesSummary.TotalItemQtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalTransNull() As Boolean
            Return Me.IsNull(Me.tableSalesSummary.TotalTransColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalTransNull()
            Me(Me.tableSalesSummary.TotalTransColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalAmountSoldNull() As Boolean
            Return Me.IsNull(Me.tableSalesSummary.TotalAmountSoldColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalAmountSoldNull()
            Me(Me.tableSalesSummary.TotalAmountSoldColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAveragePurchStrengthNull() As Boolean
            Return Me.IsNull(Me.tableSalesSummary.AveragePurchStrengthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAveragePurchStrengthNull()
            Me(Me.tableSalesSummary.AveragePurchStrengthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalProductCostNull() As Boolean
            Return Me.IsNull(Me.tableSalesSummary.TotalProductCostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalProductCostNull()
            Me(Me.tableSalesSummary.TotalProductCostColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProfitLossNull() As Boolean
            Return Me.IsNull(Me.tableSalesSummary.ProfitLossColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProfitLossNull()
            Me(Me.tableSalesSummary.ProfitLossColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SalesAnalysisRow
        Inherits Global.System.Data.DataRow
        
        Private tableSalesAnalysis As SalesAnalysisDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSalesAnalysis = CType(Me.Table,SalesAnalysisDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesAnalysis.ItemNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemName' in table 'SalesAnalysis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesAnalysis.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemGroup() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesAnalysis.ItemGroupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemGroup' in table 'SalesAnalysis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesAnalysis.ItemGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemSubGroup() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesAnalysis.ItemSubGroupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemSubGroup' in table 'SalesAnalysis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesAnalysis.ItemSubGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesAnalysis.TransAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransAmount' in table 'SalesAnalysis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesAnalysis.TransAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransPercentage() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesAnalysis.TransPercentageColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransPercentage' in table 'SalesAnalysis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesAnalysis.TransPercentageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesLocations() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesAnalysis.SalesLocationsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesLocations' in table 'SalesAnalysis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesAnalysis.SalesLocationsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemQty() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesAnalysis.ItemQtyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemQty' in table 'SalesAnalysis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesAnalysis.ItemQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemNameNull() As Boolean
            Return Me.IsNull(Me.tableSalesAnalysis.ItemNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemNameNull()
            Me(Me.tableSalesAnalysis.ItemNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemGroupNull() As Boolean
            Return Me.IsNull(Me.tableSalesAnalysis.ItemGroupColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemGroupNull()
            Me(Me.tableSalesAnalysis.ItemGroupColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemSubGroupNull() As Boolean
            Return Me.IsNull(Me.tableSalesAnalysis.ItemSubGroupColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemSubGroupNull()
            Me(Me.tableSalesAnalysis.ItemSubGroupColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransAmountNull() As Boolean
            Return Me.IsNull(Me.tableSalesAnalysis.TransAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransAmountNull()
            Me(Me.tableSalesAnalysis.TransAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransPercentageNull() As Boolean
            Return Me.IsNull(Me.tableSalesAnalysis.TransPercentageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransPercentageNull()
            Me(Me.tableSalesAnalysis.TransPercentageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSalesLocationsNull() As Boolean
            Return Me.IsNull(Me.tableSalesAnalysis.SalesLocationsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSalesLocationsNull()
            Me(Me.tableSalesAnalysis.SalesLocationsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemQtyNull() As Boolean
            Return Me.IsNull(Me.tableSalesAnalysis.ItemQtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemQtyNull()
            Me(Me.tableSalesAnalysis.ItemQtyColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SalesAnalysisHeadRow
        Inherits Global.System.Data.DataRow
        
        Private tableSalesAnalysisHead As SalesAnalysisHeadDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSalesAnalysisHead = CType(Me.Table,SalesAnalysisHeadDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CoyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesAnalysisHead.CoyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoyName' in table 'SalesAnalysisHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesAnalysisHead.CoyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransDate1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesAnalysisHead.TransDate1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransDate1' in table 'SalesAnalysisHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesAnalysisHead.TransDate1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransDate2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesAnalysisHead.TransDate2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransDate2' in table 'SalesAnalysisHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesAnalysisHead.TransDate2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransTime() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesAnalysisHead.TransTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransTime' in table 'SalesAnalysisHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesAnalysisHead.TransTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cashier() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesAnalysisHead.CashierColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cashier' in table 'SalesAnalysisHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesAnalysisHead.CashierColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cashier2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesAnalysisHead.Cashier2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cashier2' in table 'SalesAnalysisHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesAnalysisHead.Cashier2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransTime2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesAnalysisHead.TransTime2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransTime2' in table 'SalesAnalysisHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesAnalysisHead.TransTime2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoyNameNull() As Boolean
            Return Me.IsNull(Me.tableSalesAnalysisHead.CoyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoyNameNull()
            Me(Me.tableSalesAnalysisHead.CoyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransDate1Null() As Boolean
            Return Me.IsNull(Me.tableSalesAnalysisHead.TransDate1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransDate1Null()
            Me(Me.tableSalesAnalysisHead.TransDate1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransDate2Null() As Boolean
            Return Me.IsNull(Me.tableSalesAnalysisHead.TransDate2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransDate2Null()
            Me(Me.tableSalesAnalysisHead.TransDate2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransTimeNull() As Boolean
            Return Me.IsNull(Me.tableSalesAnalysisHead.TransTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransTimeNull()
            Me(Me.tableSalesAnalysisHead.TransTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCashierNull() As Boolean
            Return Me.IsNull(Me.tableSalesAnalysisHead.CashierColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCashierNull()
            Me(Me.tableSalesAnalysisHead.CashierColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCashier2Null() As Boolean
            Return Me.IsNull(Me.tableSalesAnalysisHead.Cashier2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCashier2Null()
            Me(Me.tableSalesAnalysisHead.Cashier2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransTime2Null() As Boolean
            Return Me.IsNull(Me.tableSalesAnalysisHead.TransTime2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransTime2Null()
            Me(Me.tableSalesAnalysisHead.TransTime2Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class MaterialAnalysisRow
        Inherits Global.System.Data.DataRow
        
        Private tableMaterialAnalysis As MaterialAnalysisDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMaterialAnalysis = CType(Me.Table,MaterialAnalysisDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SerialNo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMaterialAnalysis.SerialNoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SerialNo' in table 'MaterialAnalysis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaterialAnalysis.SerialNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableMaterialAnalysis.TransDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransDate' in table 'MaterialAnalysis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaterialAnalysis.TransDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoucherNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaterialAnalysis.VoucherNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoucherNumber' in table 'MaterialAnalysis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaterialAnalysis.VoucherNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaterialCustomerName() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaterialAnalysis.MaterialCustomerNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MaterialCustomerName' in table 'MaterialAnalysis' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaterialAnalysis.MaterialCustomerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Material0() As Double
            Get
                Try 
                    Return CType(Me(Me.tableMaterialAnalysis.Material0Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Material0' in table 'MaterialAnalysis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaterialAnalysis.Material0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Material1() As Double
            Get
                Try 
                    Return CType(Me(Me.tableMaterialAnalysis.Material1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Material1' in table 'MaterialAnalysis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaterialAnalysis.Material1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Material2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableMaterialAnalysis.Material2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Material2' in table 'MaterialAnalysis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaterialAnalysis.Material2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Material3() As Double
            Get
                Try 
                    Return CType(Me(Me.tableMaterialAnalysis.Material3Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Material3' in table 'MaterialAnalysis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaterialAnalysis.Material3Column) = value
            End Set
        End Property
        
    End Class
    
End Class
