Option Strict Off
Option Explicit On

Partial Public Class InventoryDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BarcodeTagRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoyName1Null()
            Me(Me.tableBarcodeTag.CoyName1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemCode2Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemCode2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemCode2Null()
            Me(Me.tableBarcodeTag.ItemCode2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemDesc2Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemDesc2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemDesc2Null()
            Me(Me.tableBarcodeTag.ItemDesc2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemPrice2Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemPrice2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemPrice2Null()
            Me(Me.tableBarcodeTag.ItemPrice2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBarcodeText2Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.BarcodeText2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBarcodeText2Null()
            Me(Me.tableBarcodeTag.BarcodeText2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoyName2Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.CoyName2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoyName2Null()
            Me(Me.tableBarcodeTag.CoyName2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemCode3Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemCode3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemCode3Null()
            Me(Me.tableBarcodeTag.ItemCode3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemDesc3Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemDesc3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemDesc3Null()
            Me(Me.tableBarcodeTag.ItemDesc3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemPrice3Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemPrice3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemPrice3Null()
            Me(Me.tableBarcodeTag.ItemPrice3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBarcodeText3Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.BarcodeText3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBarcodeText3Null()
            Me(Me.tableBarcodeTag.BarcodeText3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoyName3Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.CoyName3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoyName3Null()
            Me(Me.tableBarcodeTag.CoyName3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemCode4Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemCode4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemCode4Null()
            Me(Me.tableBarcodeTag.ItemCode4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemDesc4Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemDesc4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemDesc4Null()
            Me(Me.tableBarcodeTag.ItemDesc4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemPrice4Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemPrice4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemPrice4Null()
            Me(Me.tableBarcodeTag.ItemPrice4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBarcodeText4Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.BarcodeText4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBarcodeText4Null()
            Me(Me.tableBarcodeTag.BarcodeText4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoyName4Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.CoyName4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoyName4Null()
            Me(Me.tableBarcodeTag.CoyName4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemCode5Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemCode5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemCode5Null()
            Me(Me.tableBarcodeTag.ItemCode5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemDesc5Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemDesc5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemDesc5Null()
            Me(Me.tableBarcodeTag.ItemDesc5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemPrice5Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemPrice5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemPrice5Null()
            Me(Me.tableBarcodeTag.ItemPrice5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBarcodeText5Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.BarcodeText5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBarcodeText5Null()
            Me(Me.tableBarcodeTag.BarcodeText5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoyName5Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.CoyName5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoyName5Null()
            Me(Me.tableBarcodeTag.CoyName5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBarcodeText6Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.BarcodeText6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBarcodeText6Null()
            Me(Me.tableBarcodeTag.BarcodeText6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBarcodeText7Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.BarcodeText7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBarcodeText7Null()
            Me(Me.tableBarcodeTag.BarcodeText7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBarcodeText8Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.BarcodeText8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBarcodeText8Null()
            Me(Me.tableBarcodeTag.BarcodeText8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBarcodeText9Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.BarcodeText9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBarcodeText9Null()
            Me(Me.tableBarcodeTag.BarcodeText9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBarcodeText10Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.BarcodeText10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBarcodeText10Null()
            Me(Me.tableBarcodeTag.BarcodeText10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBarcodeText11Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.BarcodeText11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBarcodeText11Null()
            Me(Me.tableBarcodeTag.BarcodeText11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBarcodeText12Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.BarcodeText12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBarcodeText12Null()
            Me(Me.tableBarcodeTag.BarcodeText12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemPrice6Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemPrice6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemPrice6Null()
            Me(Me.tableBarcodeTag.ItemPrice6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemPrice7Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemPrice7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemPrice7Null()
            Me(Me.tableBarcodeTag.ItemPrice7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemPrice8Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemPrice8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemPrice8Null()
            Me(Me.tableBarcodeTag.ItemPrice8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemPrice9Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemPrice9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemPrice9Null()
            Me(Me.tableBarcodeTag.ItemPrice9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemPrice10Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemPrice10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemPrice10Null()
            Me(Me.tableBarcodeTag.ItemPrice10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemPrice11Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemPrice11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemPrice11Null()
            Me(Me.tableBarcodeTag.ItemPrice11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemPrice12Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemPrice12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemPrice12Null()
            Me(Me.tableBarcodeTag.ItemPrice12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemCode6Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemCode6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemCode6Null()
            Me(Me.tableBarcodeTag.ItemCode6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemCode7Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemCode7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemCode7Null()
            Me(Me.tableBarcodeTag.ItemCode7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemCode8Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemCode8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemCode8Null()
            Me(Me.tableBarcodeTag.ItemCode8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemCode9Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemCode9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemCode9Null()
            Me(Me.tableBarcodeTag.ItemCode9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemCode10Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemCode10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemCode10Null()
            Me(Me.tableBarcodeTag.ItemCode10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemCode11Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemCode11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemCode11Null()
            Me(Me.tableBarcodeTag.ItemCode11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemCode12Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemCode12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemCode12Null()
            Me(Me.tableBarcodeTag.ItemCode12Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class StockItemsRow
        Inherits Global.System.Data.DataRow
        
        Private tableStockItems As StockItemsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableStockItems = CType(Me.Table,StockItemsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableStockItems.ItemCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemCode' in table 'StockItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStockItems.ItemCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StockDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableStockItems.StockDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StockDesc' in table 'StockItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStockItems.StockDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemGroup() As String
            Get
                Try 
                    Return CType(Me(Me.tableStockItems.ItemGroupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemGroup' in table 'StockItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStockItems.ItemGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemSubGroup() As String
            Get
                Try 
                    Return CType(Me(Me.tableStockItems.ItemSubGroupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemSubGroup' in table 'StockItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStockItems.ItemSubGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UnitOfMeasure() As String
            Get
                Try 
                    Return CType(Me(Me.tableStockItems.UnitOfMeasureColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnitOfMeasure' in table 'StockItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStockItems.UnitOfMeasureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AltUnitOfMeasure() As String
            Get
                Try 
                    Return CType(Me(Me.tableStockItems.AltUnitOfMeasureColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AltUnitOfMeasure' in table 'StockItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStockItems.AltUnitOfMeasureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BulkRetFactor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStockItems.BulkRetFactorColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BulkRetFactor' in table 'StockItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStockItems.BulkRetFactorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UnitPrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStockItems.UnitPriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnitPrice' in table 'StockItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStockItems.UnitPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UnitPrice2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStockItems.UnitPrice2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnitPrice2' in table 'StockItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStockItems.UnitPrice2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BulkQty() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStockItems.BulkQtyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BulkQty' in table 'StockItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStockItems.BulkQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AltUnitPrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStockItems.AltUnitPriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AltUnitPrice' in table 'StockItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStockItems.AltUnitPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UnitCostPrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStockItems.UnitCostPriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnitCostPrice' in table 'StockItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStockItems.UnitCostPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AltUnitCostPrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStockItems.AltUnitCostPriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AltUnitCostPrice' in table 'StockItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStockItems.AltUnitCostPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UPC() As String
            Get
                Try 
                    Return CType(Me(Me.tableStockItems.UPCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UPC' in table 'StockItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStockItems.UPCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemBrand() As String
            Get
                Try 
                    Return CType(Me(Me.tableStockItems.ItemBrandColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemBrand' in table 'StockItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStockItems.ItemBrandColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DiscountRate() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStockItems.DiscountRateColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DiscountRate' in table 'StockItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStockItems.DiscountRateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemCodeNull() As Boolean
            Return Me.IsNull(Me.tableStockItems.ItemCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemCodeNull()
            Me(Me.tableStockItems.ItemCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStockDescNull() As Boolean
            Return Me.IsNull(Me.tableStockItems.StockDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStockDescNull()
            Me(Me.tableStockItems.StockDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemGroupNull() As Boolean
            Return Me.IsNull(Me.tableStockItems.ItemGroupColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemGroupNull()
            Me(Me.tableStockItems.ItemGroupColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemSubGroupNull() As Boolean
            Return Me.IsNull(Me.tableStockItems.ItemSubGroupColumn)
        End Function
        
    End Class
    
End Class
