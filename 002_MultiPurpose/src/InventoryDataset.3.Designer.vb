Option Strict Off
Option Explicit On

Partial Public Class InventoryDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BarcodeTagDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemCode1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemCode1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemDesc1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemDesc1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemPrice1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemPrice1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BarcodeText1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBarcodeText1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CoyName1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCoyName1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemCode2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemCode2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemDesc2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemDesc2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemPrice2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemPrice2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BarcodeText2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBarcodeText2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CoyName2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCoyName2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemCode3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemCode3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemDesc3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemDesc3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemPrice3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemPrice3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BarcodeText3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBarcodeText3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CoyName3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCoyName3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemCode4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemCode4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemDesc4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemDesc4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemPrice4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemPrice4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BarcodeText4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBarcodeText4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CoyName4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCoyName4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemCode5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemCode5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemDesc5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemDesc5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemPrice5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemPrice5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BarcodeText5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBarcodeText5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CoyName5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCoyName5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BarcodeText6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBarcodeText6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BarcodeText7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBarcodeText7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BarcodeText8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBarcodeText8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BarcodeText9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBarcodeText9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BarcodeText10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBarcodeText10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BarcodeText11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBarcodeText11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BarcodeText12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBarcodeText12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemPrice6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemPrice6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemPrice7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemPrice7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemPrice8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemPrice8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemPrice9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemPrice9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemPrice10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemPrice10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemPrice11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemPrice11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemPrice12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemPrice12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemCode6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemCode6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemCode7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemCode7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemCode8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemCode8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemCode9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemCode9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemCode10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemCode10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemCode11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemCode11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemCode12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemCode12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As BarcodeTagRow
            Get
                Return CType(Me.Rows(index),BarcodeTagRow)
            End Get
        End Property
        
        Public Event BarcodeTagRowChanging As BarcodeTagRowChangeEventHandler
        
        Public Event BarcodeTagRowChanged As BarcodeTagRowChangeEventHandler
        
        Public Event BarcodeTagRowDeleting As BarcodeTagRowChangeEventHandler
        
        Public Event BarcodeTagRowDeleted As BarcodeTagRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBarcodeTagRow(ByVal row As BarcodeTagRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBarcodeTagRow( _
                    ByVal ItemCode1 As String,  _
                    ByVal ItemDesc1 As String,  _
                    ByVal ItemPrice1 As Double,  _
                    ByVal BarcodeText1 As String,  _
                    ByVal CoyName1 As String,  _
                    ByVal ItemCode2 As String,  _
                    ByVal ItemDesc2 As String,  _
                    ByVal ItemPrice2 As Double,  _
                    ByVal BarcodeText2 As String,  _
                    ByVal CoyName2 As String,  _
                    ByVal ItemCode3 As String,  _
                    ByVal ItemDesc3 As String,  _
                    ByVal ItemPrice3 As Double,  _
                    ByVal BarcodeText3 As String,  _
                    ByVal CoyName3 As String,  _
                    ByVal ItemCode4 As String,  _
                    ByVal ItemDesc4 As String,  _
                    ByVal ItemPrice4 As Double,  _
                    ByVal BarcodeText4 As String,  _
                    ByVal CoyName4 As String,  _
                    ByVal ItemCode5 As String,  _
                    ByVal ItemDesc5 As String,  _
                    ByVal ItemPrice5 As Double,  _
                    ByVal BarcodeText5 As String,  _
                    ByVal CoyName5 As String,  _
                    ByVal BarcodeText6 As String,  _
                    ByVal BarcodeText7 As String,  _
                    ByVal BarcodeText8 As String,  _
                    ByVal BarcodeText9 As String,  _
                    ByVal BarcodeText10 As String,  _
                    ByVal BarcodeText11 As String,  _
                    ByVal BarcodeText12 As String,  _
                    ByVal ItemPrice6 As Double,  _
                    ByVal ItemPrice7 As Double,  _
                    ByVal ItemPrice8 As Double,  _
                    ByVal ItemPrice9 As Double,  _
                    ByVal ItemPrice10 As Double,  _
                    ByVal ItemPrice11 As Double,  _
                    ByVal ItemPrice12 As Double,  _
                    ByVal ItemCode6 As String,  _
                    ByVal ItemCode7 As String,  _
                    ByVal ItemCode8 As String,  _
                    ByVal ItemCode9 As String,  _
                    ByVal ItemCode10 As String,  _
                    ByVal ItemCode11 As String,  _
                    ByVal ItemCode12 As String) As BarcodeTagRow
            Dim rowBarcodeTagRow As BarcodeTagRow = CType(Me.NewRow,BarcodeTagRow)
            Dim columnValuesArray() As Object = New Object() {ItemCode1, ItemDesc1, ItemPrice1, BarcodeText1, CoyName1, ItemCode2, ItemDesc2, ItemPrice2, BarcodeText2, CoyName2, ItemCode3, ItemDesc3, ItemPrice3, BarcodeText3, CoyName3, ItemCode4, ItemDesc4, ItemPrice4, BarcodeText4, CoyName4, ItemCode5, ItemDesc5, ItemPrice5, BarcodeText5, CoyName5, BarcodeText6, BarcodeText7, BarcodeText8, BarcodeText9, BarcodeText10, BarcodeText11, BarcodeText12, ItemPrice6, ItemPrice7, ItemPrice8, ItemPrice9, ItemPrice10, ItemPrice11, ItemPrice12, ItemCode6, ItemCode7, ItemCode8, ItemCode9, ItemCode10, ItemCode11, ItemCode12}
            rowBarcodeTagRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBarcodeTagRow)
            Return rowBarcodeTagRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BarcodeTagDataTable = CType(MyBase.Clone,BarcodeTagDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BarcodeTagDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnItemCode1 = MyBase.Columns("ItemCode1")
            Me.columnItemDesc1 = MyBase.Columns("ItemDesc1")
            Me.columnItemPrice1 = MyBase.Columns("ItemPrice1")
            Me.columnBarcodeText1 = MyBase.Columns("BarcodeText1")
            Me.columnCoyName1 = MyBase.Columns("CoyName1")
            Me.columnItemCode2 = MyBase.Columns("ItemCode2")
            Me.columnItemDesc2 = MyBase.Columns("ItemDesc2")
            Me.columnItemPrice2 = MyBase.Columns("ItemPrice2")
            Me.columnBarcodeText2 = MyBase.Columns("BarcodeText2")
            Me.columnCoyName2 = MyBase.Columns("CoyName2")
            Me.columnItemCode3 = MyBase.Columns("ItemCode3")
            Me.columnItemDesc3 = MyBase.Columns("ItemDesc3")
            Me.columnItemPrice3 = MyBase.Columns("ItemPrice3")
            Me.columnBarcodeText3 = MyBase.Columns("BarcodeText3")
            Me.columnCoyName3 = MyBase.Columns("CoyName3")
            Me.columnItemCode4 = MyBase.Columns("ItemCode4")
            Me.columnItemDesc4 = MyBase.Columns("ItemDesc4")
            Me.columnItemPrice4 = MyBase.Columns("ItemPrice4")
            Me.columnBarcodeText4 = MyBase.Columns("BarcodeText4")
            Me.columnCoyName4 = MyBase.Columns("CoyName4")
            Me.columnItemCode5 = MyBase.Columns("ItemCode5")
            Me.columnItemDesc5 = MyBase.Columns("ItemDesc5")
            Me.columnItemPrice5 = MyBase.Columns("ItemPrice5")
            Me.columnBarcodeText5 = MyBase.Columns("BarcodeText5")
            Me.columnCoyName5 = MyBase.Columns("CoyName5")
            Me.columnBarcodeText6 = MyBase.Columns("BarcodeText6")
            Me.columnBarcodeText7 = MyBase.Columns("BarcodeText7")
            Me.columnBarcodeText8 = MyBase.Columns("BarcodeText8")
            Me.columnBarcodeText9 = MyBase.Columns("BarcodeText9")
            Me.columnBarcodeText10 = MyBase.Columns("BarcodeText10")
            Me.columnBarcodeText11 = MyBase.Columns("BarcodeText11")
            Me.columnBarcodeText12 = MyBase.Columns("BarcodeText12")
            Me.columnItemPrice6 = MyBase.Columns("ItemPrice6")
            Me.columnItemPrice7 = MyBase.Columns("ItemPrice7")
            Me.columnItemPrice8 = MyBase.Columns("ItemPrice8")
            Me.columnItemPrice9 = MyBase.Columns("ItemPrice9")
            Me.columnItemPrice10 = MyBase.Columns("ItemPrice10")
            Me.columnItemPrice11 = MyBase.Columns("ItemPrice11")
            Me.columnItemPrice12 = MyBase.Columns("ItemPrice12")
            Me.columnItemCode6 = MyBase.Columns("ItemCode6")
            Me.columnItemCode7 = MyBase.Columns("ItemCode7")
            Me.columnItemCode8 = MyBase.Columns("ItemCode8")
            Me.columnItemCode9 = MyBase.Columns("ItemCode9")
            Me.columnItemCode10 = MyBase.Columns("ItemCode10")
            Me.columnItemCode11 = MyBase.Columns("ItemCode11")
            Me.columnItemCode12 = MyBase.Columns("ItemCode12")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnItemCode1 = New Global.System.Data.DataColumn("ItemCode1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemCode1)
            Me.columnItemDesc1 = New Global.System.Data.DataColumn("ItemDesc1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemDesc1)
            Me.columnItemPrice1 = New Global.System.Data.DataColumn("ItemPrice1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemPrice1)
            Me.columnBarcodeText1 = New Global.System.Data.DataColumn("BarcodeText1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBarcodeText1)
            Me.columnCoyName1 = New Global.System.Data.DataColumn("CoyName1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCoyName1)
            Me.columnItemCode2 = New Global.System.Data.DataColumn("ItemCode2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemCode2)
            Me.columnItemDesc2 = New Global.System.Data.DataColumn("ItemDesc2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemDesc2)
            Me.columnItemPrice2 = New Global.System.Data.DataColumn("ItemPrice2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemPrice2)
            Me.columnBarcodeText2 = New Global.System.Data.DataColumn("BarcodeText2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBarcodeText2)
            Me.columnCoyName2 = New Global.System.Data.DataColumn("CoyName2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCoyName2)
            Me.columnItemCode3 = New Global.System.Data.DataColumn("ItemCode3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemCode3)
            Me.columnItemDesc3 = New Global.System.Data.DataColumn("ItemDesc3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemDesc3)
            Me.columnItemPrice3 = New Global.System.Data.DataColumn("ItemPrice3", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemPrice3)
            Me.columnBarcodeText3 = New Global.System.Data.DataColumn("BarcodeText3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBarcodeText3)
            Me.columnCoyName3 = New Global.System.Data.DataColumn("CoyName3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCoyName3)
            Me.columnItemCode4 = New Global.System.Data.DataColumn("ItemCode4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemCode4)
            Me.columnItemDesc4 = New Global.System.Data.DataColumn("ItemDesc4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemDesc4)
            Me.columnItemPrice4 = New Global.System.Data.DataColumn("ItemPrice4", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemPrice4)
            Me.columnBarcodeText4 = New Global.System.Data.DataColumn("BarcodeText4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBarcodeText4)
            Me.columnCoyName4 = New Global.System.Data.DataColumn("CoyName4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCoyName4)
            Me.columnItemCode5 = New Global.System.Data.DataColumn("ItemCode5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemCode5)
            Me.columnItemDesc5 = New Global.System.Data.DataColumn("ItemDesc5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemDesc5)
            Me.columnItemPrice5 = New Global.System.Data.DataColumn("ItemPrice5", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemPrice5)
            Me.columnBarcodeText5 = New Global.System.Data.DataColumn("BarcodeText5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBarcodeText5)
            Me.columnCoyName5 = New Global.System.Data.DataColumn("CoyName5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCoyName5)
            Me.columnBarcodeText6 = New Global.System.Data.DataColumn("BarcodeText6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBarcodeText6)
            Me.columnBarcodeText7 = New Global.System.Data.DataColumn("BarcodeText7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBarcodeText7)
            Me.columnBarcodeText8 = New Global.System.Data.DataColumn("BarcodeText8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBarcodeText8)
            Me.columnBarcodeText9 = New Global.System.Data.DataColumn("BarcodeText9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBarcodeText9)
            Me.columnBarcodeText10 = New Global.System.Data.DataColumn("BarcodeText10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBarcodeText10)
            Me.columnBarcodeText11 = New Global.System.Data.DataColumn("BarcodeText11", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBarcodeText11)
            Me.columnBarcodeText12 = New Global.System.Data.DataColumn("BarcodeText12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBarcodeText12)
            Me.columnItemPrice6 = New Global.System.Data.DataColumn("ItemPrice6", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemPrice6)
            Me.columnItemPrice7 = New Global.System.Data.DataColumn("ItemPrice7", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemPrice7)
            Me.columnItemPrice8 = New Global.System.Data.DataColumn("ItemPrice8", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemPrice8)
            Me.columnItemPrice9 = New Global.System.Data.DataColumn("ItemPrice9", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemPrice9)
            Me.columnItemPrice10 = New Global.System.Data.DataColumn("ItemPrice10", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemPrice10)
            Me.columnItemPrice11 = New Global.System.Data.DataColumn("ItemPrice11", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemPrice11)
            Me.columnItemPrice12 = New Global.System.Data.DataColumn("ItemPrice12", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemPrice12)
            Me.columnItemCode6 = New Global.System.Data.DataColumn("ItemCode6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemCode6)
            Me.columnItemCode7 = New Global.System.Data.DataColumn("ItemCode7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemCode7)
            Me.columnItemCode8 = New Global.System.Data.DataColumn("ItemCode8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemCode8)
            Me.columnItemCode9 = New Global.System.Data.DataColumn("ItemCode9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemCode9)
            Me.columnItemCode10 = New Global.System.Data.DataColumn("ItemCode10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemCode10)
            Me.columnItemCode11 = New Global.System.Data.DataColumn("ItemCode11", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemCode11)
            Me.columnItemCode12 = New Global.System.Data.DataColumn("ItemCode12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemCode12)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBarcodeTagRow() As BarcodeTagRow
            Return CType(Me.NewRow,BarcodeTagRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BarcodeTagRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BarcodeTagRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BarcodeTagRowChangedEvent) Is Nothing) Then
                RaiseEvent BarcodeTagRowChanged(Me, New BarcodeTagRowChangeEvent(CType(e.Row,BarcodeTagRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BarcodeTagRowChangingEvent) Is Nothing) Then
                RaiseEvent BarcodeTagRowChanging(Me, New BarcodeTagRowChangeEvent(CType(e.Row,BarcodeTagRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BarcodeTagRowDeletedEvent) Is Nothing) Then
                RaiseEvent BarcodeTagRowDeleted(Me, New BarcodeTagRowChangeEvent(CType(e.Row,BarcodeTagRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BarcodeTagRowDeletingEvent) Is Nothing) Then
                RaiseEvent BarcodeTagRowDeleting(Me, New BarcodeTagRowChangeEvent(CType(e.Row,BarcodeTagRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBarcodeTagRow(ByVal row As BarcodeTagRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
