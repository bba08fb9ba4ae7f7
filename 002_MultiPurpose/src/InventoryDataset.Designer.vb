Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("InventoryDataset"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class InventoryDataset
    Inherits Global.System.Data.DataSet
    
    Private tableCompanyName As CompanyNameDataTable
    
    Private tableStockReport As StockReportDataTable
    
    Private tableBarcodeTag As BarcodeTagDataTable
    
    Private tableStockItems As StockItemsDataTable
    
    Private tableGRNHead As GRNHeadDataTable
    
    Private tableGRNItems As GRNItemsDataTable
    
    Private tableDeliveryNoteHead As DeliveryNoteHeadDataTable
    
    Private tableDeliveryNote As DeliveryNoteDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("CompanyName")) Is Nothing) Then
                MyBase.Tables.Add(New CompanyNameDataTable(ds.Tables("CompanyName")))
            End If
            If (Not (ds.Tables("StockReport")) Is Nothing) Then
                MyBase.Tables.Add(New StockReportDataTable(ds.Tables("StockReport")))
            End If
            If (Not (ds.Tables("BarcodeTag")) Is Nothing) Then
                MyBase.Tables.Add(New BarcodeTagDataTable(ds.Tables("BarcodeTag")))
            End If
            If (Not (ds.Tables("StockItems")) Is Nothing) Then
                MyBase.Tables.Add(New StockItemsDataTable(ds.Tables("StockItems")))
            End If
            If (Not (ds.Tables("GRNHead")) Is Nothing) Then
                MyBase.Tables.Add(New GRNHeadDataTable(ds.Tables("GRNHead")))
            End If
            If (Not (ds.Tables("GRNItems")) Is Nothing) Then
                MyBase.Tables.Add(New GRNItemsDataTable(ds.Tables("GRNItems")))
            End If
            If (Not (ds.Tables("DeliveryNoteHead")) Is Nothing) Then
                MyBase.Tables.Add(New DeliveryNoteHeadDataTable(ds.Tables("DeliveryNoteHead")))
            End If
            If (Not (ds.Tables("DeliveryNote")) Is Nothing) Then
                MyBase.Tables.Add(New DeliveryNoteDataTable(ds.Tables("DeliveryNote")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CompanyName() As CompanyNameDataTable
        Get
            Return Me.tableCompanyName
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property StockReport() As StockReportDataTable
        Get
            Return Me.tableStockReport
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BarcodeTag() As BarcodeTagDataTable
        Get
            Return Me.tableBarcodeTag
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property StockItems() As StockItemsDataTable
        Get
            Return Me.tableStockItems
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property GRNHead() As GRNHeadDataTable
        Get
            Return Me.tableGRNHead
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property GRNItems() As GRNItemsDataTable
        Get
            Return Me.tableGRNItems
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DeliveryNoteHead() As DeliveryNoteHeadDataTable
        Get
            Return Me.tableDeliveryNoteHead
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DeliveryNote() As DeliveryNoteDataTable
        Get
            Return Me.tableDeliveryNote
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As InventoryDataset = CType(MyBase.Clone,InventoryDataset)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("CompanyName")) Is Nothing) Then
                MyBase.Tables.Add(New CompanyNameDataTable(ds.Tables("CompanyName")))
            End If
            If (Not (ds.Tables("StockReport")) Is Nothing) Then
                MyBase.Tables.Add(New StockReportDataTable(ds.Tables("StockReport")))
            End If
            If (Not (ds.Tables("BarcodeTag")) Is Nothing) Then
                MyBase.Tables.Add(New BarcodeTagDataTable(ds.Tables("BarcodeTag")))
            End If
            If (Not (ds.Tables("StockItems")) Is Nothing) Then
                MyBase.Tables.Add(New StockItemsDataTable(ds.Tables("StockItems")))
            End If
            If (Not (ds.Tables("GRNHead")) Is Nothing) Then
                MyBase.Tables.Add(New GRNHeadDataTable(ds.Tables("GRNHead")))
            End If
            If (Not (ds.Tables("GRNItems")) Is Nothing) Then
                MyBase.Tables.Add(New GRNItemsDataTable(ds.Tables("GRNItems")))
            End If
            If (Not (ds.Tables("DeliveryNoteHead")) Is Nothing) Then
                MyBase.Tables.Add(New DeliveryNoteHeadDataTable(ds.Tables("DeliveryNoteHead")))
            End If
            If (Not (ds.Tables("DeliveryNote")) Is Nothing) Then
                MyBase.Tables.Add(New DeliveryNoteDataTable(ds.Tables("DeliveryNote")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableCompanyName = CType(MyBase.Tables("CompanyName"),CompanyNameDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCompanyName) Is Nothing) Then
                Me.tableCompanyName.InitVars
            End If
        End If
        Me.tableStockReport = CType(MyBase.Tables("StockReport"),StockReportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableStockReport) Is Nothing) Then
                Me.tableStockReport.InitVars
            End If
        End If
        Me.tableBarcodeTag = CType(MyBase.Tables("BarcodeTag"),BarcodeTagDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBarcodeTag) Is Nothing) Then
                Me.tableBarcodeTag.InitVars
            End If
        End If
        Me.tableStockItems = CType(MyBase.Tables("StockItems"),StockItemsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableStockItems) Is Nothing) Then
                Me.tableStockItems.InitVars
            End If
        End If
        Me.tableGRNHead = CType(MyBase.Tables("GRNHead"),GRNHeadDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGRNHead) Is Nothing) Then
                Me.tableGRNHead.InitVars
            End If
        End If
        Me.tableGRNItems = CType(MyBase.Tables("GRNItems"),GRNItemsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGRNItems) Is Nothing) Then
                Me.tableGRNItems.InitVars
            End If
        End If
        Me.tableDeliveryNoteHead = CType(MyBase.Tables("DeliveryNoteHead"),DeliveryNoteHeadDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDeliveryNoteHead) Is Nothing) Then
                Me.tableDeliveryNoteHead.InitVars
            End If
        End If
        Me.tableDeliveryNote = CType(MyBase.Tables("DeliveryNote"),DeliveryNoteDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDeliveryNote) Is Nothing) Then
                Me.tableDeliveryNote.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "InventoryDataset"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/InventoryDataset.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableCompanyName = New CompanyNameDataTable()
        MyBase.Tables.Add(Me.tableCompanyName)
        Me.tableStockReport = New StockReportDataTable()
        MyBase.Tables.Add(Me.tableStockReport)
        Me.tableBarcodeTag = New BarcodeTagDataTable()
        MyBase.Tables.Add(Me.tableBarcodeTag)
        Me.tableStockItems = New StockItemsDataTable()
        MyBase.Tables.Add(Me.tableStockItems)
        Me.tableGRNHead = New GRNHeadDataTable()
        MyBase.Tables.Add(Me.tableGRNHead)
        Me.tableGRNItems = New GRNItemsDataTable()
        MyBase.Tables.Add(Me.tableGRNItems)
        Me.tableDeliveryNoteHead = New DeliveryNoteHeadDataTable()
        MyBase.Tables.Add(Me.tableDeliveryNoteHead)
        Me.tableDeliveryNote = New DeliveryNoteDataTable()
        MyBase.Tables.Add(Me.tableDeliveryNote)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCompanyName() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeStockReport() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBarcodeTag() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeStockItems() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeGRNHead() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeGRNItems() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDeliveryNoteHead() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDeliveryNote() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As InventoryDataset = New InventoryDataset()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class CompanyNameDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnCoyName As Global.System.Data.DataColumn
        
        Private columnOtherInfo As Global.System.Data.DataColumn
        
        Private columnReportHeading As Global.System.Data.DataColumn
        
        Private columnLevelLabel As Global.System.Data.DataColumn
        
        Private columnTotalValueLabel As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CompanyName"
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
        Public ReadOnly Property CoyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCoyName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OtherInfoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOtherInfo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReportHeadingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReportHeading
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LevelLabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLevelLabel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalValueLabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalValueLabel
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As CompanyNameRow
            Get
                Return CType(Me.Rows(index),CompanyNameRow)
            End Get
        End Property
        
        Public Event CompanyNameRowChanging As CompanyNameRowChangeEventHandler
        
        Public Event CompanyNameRowChanged As CompanyNameRowChangeEventHandler
        
        Public Event CompanyNameRowDeleting As CompanyNameRowChangeEventHandler
        
        Public Event CompanyNameRowDeleted As CompanyNameRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCompanyNameRow(ByVal row As CompanyNameRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCompanyNameRow(ByVal CoyName As String, ByVal OtherInfo As String, ByVal ReportHeading As String, ByVal LevelLabel As String, ByVal TotalValueLabel As String) As CompanyNameRow
            Dim rowCompanyNameRow As CompanyNameRow = CType(Me.NewRow,CompanyNameRow)
            Dim columnValuesArray() As Object = New Object() {CoyName, OtherInfo, ReportHeading, LevelLabel, TotalValueLabel}
            rowCompanyNameRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCompanyNameRow)
            Return rowCompanyNameRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CompanyNameDataTable = CType(MyBase.Clone,CompanyNameDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CompanyNameDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCoyName = MyBase.Columns("CoyName")
            Me.columnOtherInfo = MyBase.Columns("OtherInfo")
            Me.columnReportHeading = MyBase.Columns("ReportHeading")
            Me.columnLevelLabel = MyBase.Columns("LevelLabel")
            Me.columnTotalValueLabel = MyBase.Columns("TotalValueLabel")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCoyName = New Global.System.Data.DataColumn("CoyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCoyName)
            Me.columnOtherInfo = New Global.System.Data.DataColumn("OtherInfo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherInfo)
            Me.columnReportHeading = New Global.System.Data.DataColumn("ReportHeading", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReportHeading)
            Me.columnLevelLabel = New Global.System.Data.DataColumn("LevelLabel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLevelLabel)
            Me.columnTotalValueLabel = New Global.System.Data.DataColumn("TotalValueLabel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalValueLabel)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCompanyNameRow() As CompanyNameRow
            Return CType(Me.NewRow,CompanyNameRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CompanyNameRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CompanyNameRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CompanyNameRowChanged(Me, New CompanyNameRowChangeEvent(CType(e.Row,CompanyNameRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CompanyNameRowChanging(Me, New CompanyNameRowChangeEvent(CType(e.Row,CompanyNameRow), e.Action))
        End Sub
        
    End Class
    
End Class
