Partial Public Class ARPDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SalesSummaryDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalTransColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalTrans
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalAmountSoldColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalAmountSold
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AveragePurchStrengthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAveragePurchStrength
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalProductCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalProductCost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProfitLossColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfitLoss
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As SalesSummaryRow
            Get
                Return CType(Me.Rows(index),SalesSummaryRow)
            End Get
        End Property
        
        Public Event SalesSummaryRowChanging As SalesSummaryRowChangeEventHandler
        
        Public Event SalesSummaryRowChanged As SalesSummaryRowChangeEventHandler
        
        Public Event SalesSummaryRowDeleting As SalesSummaryRowChangeEventHandler
        
        Public Event SalesSummaryRowDeleted As SalesSummaryRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSalesSummaryRow(ByVal row As SalesSummaryRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSalesSummaryRow( _
                    ByVal CoyName As String,  _
                    ByVal TransDate1 As String,  _
                    ByVal TransDate2 As String,  _
                    ByVal TransTime As String,  _
                    ByVal Cashier As String,  _
                    ByVal TotalItemQty As String,  _
                    ByVal TotalTrans As String,  _
                    ByVal TotalAmountSold As String,  _
                    ByVal AveragePurchStrength As String,  _
                    ByVal TotalProductCost As String,  _
                    ByVal ProfitLoss As String) As SalesSummaryRow
            Dim rowSalesSummaryRow As SalesSummaryRow = CType(Me.NewRow,SalesSummaryRow)
            Dim columnValuesArray() As Object = New Object() {CoyName, TransDate1, TransDate2, TransTime, Cashier, TotalItemQty, TotalTrans, TotalAmountSold, AveragePurchStrength, TotalProductCost, ProfitLoss}
            rowSalesSummaryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSalesSummaryRow)
            Return rowSalesSummaryRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SalesSummaryDataTable = CType(MyBase.Clone,SalesSummaryDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SalesSummaryDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCoyName = MyBase.Columns("CoyName")
            Me.columnTransDate1 = MyBase.Columns("TransDate1")
            Me.columnTransDate2 = MyBase.Columns("TransDate2")
            Me.columnTransTime = MyBase.Columns("TransTime")
            Me.columnCashier = MyBase.Columns("Cashier")
            Me.columnTotalItemQty = MyBase.Columns("TotalItemQty")
            Me.columnTotalTrans = MyBase.Columns("TotalTrans")
            Me.columnTotalAmountSold = MyBase.Columns("TotalAmountSold")
            Me.columnAveragePurchStrength = MyBase.Columns("AveragePurchStrength")
            Me.columnTotalProductCost = MyBase.Columns("TotalProductCost")
            Me.columnProfitLoss = MyBase.Columns("ProfitLoss")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCoyName = New Global.System.Data.DataColumn("CoyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCoyName)
            Me.columnTransDate1 = New Global.System.Data.DataColumn("TransDate1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransDate1)
            Me.columnTransDate2 = New Global.System.Data.DataColumn("TransDate2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransDate2)
            Me.columnTransTime = New Global.System.Data.DataColumn("TransTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransTime)
            Me.columnCashier = New Global.System.Data.DataColumn("Cashier", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCashier)
            Me.columnTotalItemQty = New Global.System.Data.DataColumn("TotalItemQty", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalItemQty)
            Me.columnTotalTrans = New Global.System.Data.DataColumn("TotalTrans", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalTrans)
            Me.columnTotalAmountSold = New Global.System.Data.DataColumn("TotalAmountSold", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalAmountSold)
            Me.columnAveragePurchStrength = New Global.System.Data.DataColumn("AveragePurchStrength", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAveragePurchStrength)
            Me.columnTotalProductCost = New Global.System.Data.DataColumn("TotalProductCost", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalProductCost)
            Me.columnProfitLoss = New Global.System.Data.DataColumn("ProfitLoss", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfitLoss)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSalesSummaryRow() As SalesSummaryRow
            Return CType(Me.NewRow,SalesSummaryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SalesSummaryRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SalesSummaryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SalesSummaryRowChangedEvent) Is Nothing) Then
                RaiseEvent SalesSummaryRowChanged(Me, New SalesSummaryRowChangeEvent(CType(e.Row,SalesSummaryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SalesSummaryRowChangingEvent) Is Nothing) Then
                RaiseEvent SalesSummaryRowChanging(Me, New SalesSummaryRowChangeEvent(CType(e.Row,SalesSummaryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SalesSummaryRowDeletedEvent) Is Nothing) Then
                RaiseEvent SalesSummaryRowDeleted(Me, New SalesSummaryRowChangeEvent(CType(e.Row,SalesSummaryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SalesSummaryRowDeletingEvent) Is Nothing) Then
                RaiseEvent SalesSummaryRowDeleting(Me, New SalesSummaryRowChangeEvent(CType(e.Row,SalesSummaryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSalesSummaryRow(ByVal row As SalesSummaryRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As ARPDataset = New ARPDataset
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "SalesSummaryDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class SalesAnalysisDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnItemName As Global.System.Data.DataColumn
        
        Private columnItemGroup As Global.System.Data.DataColumn
        
        Private columnItemSubGroup As Global.System.Data.DataColumn
        
        Private columnTransAmount As Global.System.Data.DataColumn
        
        Private columnTransPercentage As Global.System.Data.DataColumn
        
        Private columnSalesLocations As Global.System.Data.DataColumn
        
        Private columnItemQty As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SalesAnalysis"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemGroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemGroup
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemSubGroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemSubGroup
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransPercentageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransPercentage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SalesLocationsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesLocations
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemQty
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As SalesAnalysisRow
            Get
                Return CType(Me.Rows(index),SalesAnalysisRow)
            End Get
        End Property
        
        Public Event SalesAnalysisRowChanging As SalesAnalysisRowChangeEventHandler
        
        Public Event SalesAnalysisRowChanged As SalesAnalysisRowChangeEventHandler
        
        Public Event SalesAnalysisRowDeleting As SalesAnalysisRowChangeEventHandler
        
        Public Event SalesAnalysisRowDeleted As SalesAnalysisRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSalesAnalysisRow(ByVal row As SalesAnalysisRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSalesAnalysisRow( _
                    ByVal ItemName As String,  _
                    ByVal ItemGroup As String,  _
                    ByVal ItemSubGroup As String,  _
                    ByVal TransAmount As Double,  _
                    ByVal TransPercentage As Double,  _
                    ByVal SalesLocations As String,  _
                    ByVal ItemQty As Double) As SalesAnalysisRow
            Dim rowSalesAnalysisRow As SalesAnalysisRow = CType(Me.NewRow,SalesAnalysisRow)
            Dim columnValuesArray() As Object = New Object() {ItemName, ItemGroup, ItemSubGroup, TransAmount, TransPercentage, SalesLocations, ItemQty}
            rowSalesAnalysisRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSalesAnalysisRow)
            Return rowSalesAnalysisRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SalesAnalysisDataTable = CType(MyBase.Clone,SalesAnalysisDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SalesAnalysisDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnItemName = MyBase.Columns("ItemName")
            Me.columnItemGroup = MyBase.Columns("ItemGroup")
            Me.columnItemSubGroup = MyBase.Columns("ItemSubGroup")
            Me.columnTransAmount = MyBase.Columns("TransAmount")
            Me.columnTransPercentage = MyBase.Columns("TransPercentage")
            Me.columnSalesLocations = MyBase.Columns("SalesLocations")
            Me.columnItemQty = MyBase.Columns("ItemQty")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnItemName = New Global.System.Data.DataColumn("ItemName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemName)
            Me.columnItemGroup = New Global.System.Data.DataColumn("ItemGroup", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemGroup)
            Me.columnItemSubGroup = New Global.System.Data.DataColumn("ItemSubGroup", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemSubGroup)
            Me.columnTransAmount = New Global.System.Data.DataColumn("TransAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransAmount)
            Me.columnTransPercentage = New Global.System.Data.DataColumn("TransPercentage", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransPercentage)
            Me.columnSalesLocations = New Global.System.Data.DataColumn("SalesLocations", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesLocations)
            Me.columnItemQty = New Global.System.Data.DataColumn("ItemQty", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemQty)
            Me.columnItemName.Caption = "CoyName"
            Me.columnItemGroup.Caption = "TransDate1"
            Me.columnItemSubGroup.Caption = "TransDate2"
            Me.columnTransAmount.Caption = "TransTime"
            Me.columnTransPercentage.Caption = "Cashier"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSalesAnalysisRow() As SalesAnalysisRow
            Return CType(Me.NewRow,SalesAnalysisRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SalesAnalysisRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SalesAnalysisRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SalesAnalysisRowChangedEvent) Is Nothing) Then
                RaiseEvent SalesAnalysisRowChanged(Me, New SalesAnalysisRowChangeEvent(CType(e.Row,SalesAnalysisRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SalesAnalysisRowChangingEvent) Is Nothing) Then
                RaiseEvent SalesAnalysisRowChanging(Me, New SalesAnalysisRowChangeEvent(CType(e.Row,SalesAnalysisRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SalesAnalysisRowDeletedEvent) Is Nothing) Then
                RaiseEvent SalesAnalysisRowDeleted(Me, New SalesAnalysisRowChangeEvent(CType(e.Row,SalesAnalysisRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SalesAnalysisRowDeletingEvent) Is Nothing) Then
                RaiseEvent SalesAnalysisRowDeleting(Me, New SalesAnalysisRowChangeEvent(CType(e.Row,SalesAnalysisRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSalesAnalysisRow(ByVal row As SalesAnalysisRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
