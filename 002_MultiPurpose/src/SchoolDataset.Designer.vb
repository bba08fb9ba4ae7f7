'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("SchoolDataset"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class SchoolDataset
    Inherits Global.System.Data.DataSet
    
    Private tableRptResult As RptResultDataTable
    
    Private tableRptResultHeading As RptResultHeadingDataTable
    
    Private tableRptInvoiceHeading As RptInvoiceHeadingDataTable
    
    Private tableRptInvoiceItems As RptInvoiceItemsDataTable
    
    Private tableStudentListHead As StudentListHeadDataTable
    
    Private tableStudentList As StudentListDataTable
    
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
            If (Not (ds.Tables("RptResult")) Is Nothing) Then
                MyBase.Tables.Add(New RptResultDataTable(ds.Tables("RptResult")))
            End If
            If (Not (ds.Tables("RptResultHeading")) Is Nothing) Then
                MyBase.Tables.Add(New RptResultHeadingDataTable(ds.Tables("RptResultHeading")))
            End If
            If (Not (ds.Tables("RptInvoiceHeading")) Is Nothing) Then
                MyBase.Tables.Add(New RptInvoiceHeadingDataTable(ds.Tables("RptInvoiceHeading")))
            End If
            If (Not (ds.Tables("RptInvoiceItems")) Is Nothing) Then
                MyBase.Tables.Add(New RptInvoiceItemsDataTable(ds.Tables("RptInvoiceItems")))
            End If
            If (Not (ds.Tables("StudentListHead")) Is Nothing) Then
                MyBase.Tables.Add(New StudentListHeadDataTable(ds.Tables("StudentListHead")))
            End If
            If (Not (ds.Tables("StudentList")) Is Nothing) Then
                MyBase.Tables.Add(New StudentListDataTable(ds.Tables("StudentList")))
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
    Public ReadOnly Property RptResult() As RptResultDataTable
        Get
            Return Me.tableRptResult
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RptResultHeading() As RptResultHeadingDataTable
        Get
            Return Me.tableRptResultHeading
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RptInvoiceHeading() As RptInvoiceHeadingDataTable
        Get
            Return Me.tableRptInvoiceHeading
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RptInvoiceItems() As RptInvoiceItemsDataTable
        Get
            Return Me.tableRptInvoiceItems
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property StudentListHead() As StudentListHeadDataTable
        Get
            Return Me.tableStudentListHead
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property StudentList() As StudentListDataTable
        Get
            Return Me.tableStudentList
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
        Dim cln As SchoolDataset = CType(MyBase.Clone,SchoolDataset)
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
            If (Not (ds.Tables("RptResult")) Is Nothing) Then
                MyBase.Tables.Add(New RptResultDataTable(ds.Tables("RptResult")))
            End If
            If (Not (ds.Tables("RptResultHeading")) Is Nothing) Then
                MyBase.Tables.Add(New RptResultHeadingDataTable(ds.Tables("RptResultHeading")))
            End If
            If (Not (ds.Tables("RptInvoiceHeading")) Is Nothing) Then
                MyBase.Tables.Add(New RptInvoiceHeadingDataTable(ds.Tables("RptInvoiceHeading")))
            End If
            If (Not (ds.Tables("RptInvoiceItems")) Is Nothing) Then
                MyBase.Tables.Add(New RptInvoiceItemsDataTable(ds.Tables("RptInvoiceItems")))
            End If
            If (Not (ds.Tables("StudentListHead")) Is Nothing) Then
                MyBase.Tables.Add(New StudentListHeadDataTable(ds.Tables("StudentListHead")))
            End If
            If (Not (ds.Tables("StudentList")) Is Nothing) Then
                MyBase.Tables.Add(New StudentListDataTable(ds.Tables("StudentList")))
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
        Me.tableRptResult = CType(MyBase.Tables("RptResult"),RptResultDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRptResult) Is Nothing) Then
                Me.tableRptResult.InitVars
            End If
        End If
        Me.tableRptResultHeading = CType(MyBase.Tables("RptResultHeading"),RptResultHeadingDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRptResultHeading) Is Nothing) Then
                Me.tableRptResultHeading.InitVars
            End If
        End If
        Me.tableRptInvoiceHeading = CType(MyBase.Tables("RptInvoiceHeading"),RptInvoiceHeadingDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRptInvoiceHeading) Is Nothing) Then
                Me.tableRptInvoiceHeading.InitVars
            End If
        End If
        Me.tableRptInvoiceItems = CType(MyBase.Tables("RptInvoiceItems"),RptInvoiceItemsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRptInvoiceItems) Is Nothing) Then
                Me.tableRptInvoiceItems.InitVars
            End If
        End If
        Me.tableStudentListHead = CType(MyBase.Tables("StudentListHead"),StudentListHeadDataTable)
        If (initTable = true) Then
            If (Not (Me.tableStudentListHead) Is Nothing) Then
                Me.tableStudentListHead.InitVars
            End If
        End If
        Me.tableStudentList = CType(MyBase.Tables("StudentList"),StudentListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableStudentList) Is Nothing) Then
                Me.tableStudentList.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "SchoolDataset"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/SchoolDataset.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableRptResult = New RptResultDataTable()
        MyBase.Tables.Add(Me.tableRptResult)
        Me.tableRptResultHeading = New RptResultHeadingDataTable()
        MyBase.Tables.Add(Me.tableRptResultHeading)
        Me.tableRptInvoiceHeading = New RptInvoiceHeadingDataTable()
        MyBase.Tables.Add(Me.tableRptInvoiceHeading)
        Me.tableRptInvoiceItems = New RptInvoiceItemsDataTable()
        MyBase.Tables.Add(Me.tableRptInvoiceItems)
        Me.tableStudentListHead = New StudentListHeadDataTable()
        MyBase.Tables.Add(Me.tableStudentListHead)
        Me.tableStudentList = New StudentListDataTable()
        MyBase.Tables.Add(Me.tableStudentList)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRptResult() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRptResultHeading() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRptInvoiceHeading() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRptInvoiceItems() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeStudentListHead() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeStudentList() As Boolean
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
        Dim ds As SchoolDataset = New SchoolDataset()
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class RptResultDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnadmin_no As Global.System.Data.DataColumn
        
        Private columnsubjects As Global.System.Data.DataColumn
        
        Private columnexam_score As Global.System.Data.DataColumn
        
        Private columnca As Global.System.Data.DataColumn
        
        Private columntotal As Global.System.Data.DataColumn
        
        Private columngrades As Global.System.Data.DataColumn
        
        Private columncaob As Global.System.Data.DataColumn
        
        Private columnexamob As Global.System.Data.DataColumn
        
        Private columntob As Global.System.Data.DataColumn
        
        Private columnSbjposition As Global.System.Data.DataColumn
        
        Private columnSubjectCode As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "RptResult"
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
        Public ReadOnly Property admin_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnadmin_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property subjectsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsubjects
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property exam_scoreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnexam_score
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property caColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnca
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property totalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property gradesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngrades
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property caobColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncaob
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property examobColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnexamob
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tobColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntob
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SbjpositionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSbjposition
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubjectCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubjectCode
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As RptResultRow
            Get
                Return CType(Me.Rows(index),RptResultRow)
            End Get
        End Property
        
        Public Event RptResultRowChanging As RptResultRowChangeEventHandler
        
        Public Event RptResultRowChanged As RptResultRowChangeEventHandler
        
        Public Event RptResultRowDeleting As RptResultRowChangeEventHandler
        
        Public Event RptResultRowDeleted As RptResultRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddRptResultRow(ByVal row As RptResultRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddRptResultRow(ByVal admin_no As String, ByVal subjects As String, ByVal exam_score As Double, ByVal ca As Double, ByVal total As Double, ByVal grades As String, ByVal caob As String, ByVal examob As String, ByVal tob As String, ByVal Sbjposition As String, ByVal SubjectCode As String) As RptResultRow
            Dim rowRptResultRow As RptResultRow = CType(Me.NewRow,RptResultRow)
            Dim columnValuesArray() As Object = New Object() {admin_no, subjects, exam_score, ca, total, grades, caob, examob, tob, Sbjposition, SubjectCode}
            rowRptResultRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRptResultRow)
            Return rowRptResultRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RptResultDataTable = CType(MyBase.Clone,RptResultDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RptResultDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnadmin_no = MyBase.Columns("admin_no")
            Me.columnsubjects = MyBase.Columns("subjects")
            Me.columnexam_score = MyBase.Columns("exam_score")
            Me.columnca = MyBase.Columns("ca")
            Me.columntotal = MyBase.Columns("total")
            Me.columngrades = MyBase.Columns("grades")
            Me.columncaob = MyBase.Columns("caob")
            Me.columnexamob = MyBase.Columns("examob")
            Me.columntob = MyBase.Columns("tob")
            Me.columnSbjposition = MyBase.Columns("Sbjposition")
            Me.columnSubjectCode = MyBase.Columns("SubjectCode")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnadmin_no = New Global.System.Data.DataColumn("admin_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnadmin_no)
            Me.columnsubjects = New Global.System.Data.DataColumn("subjects", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsubjects)
            Me.columnexam_score = New Global.System.Data.DataColumn("exam_score", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnexam_score)
            Me.columnca = New Global.System.Data.DataColumn("ca", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnca)
            Me.columntotal = New Global.System.Data.DataColumn("total", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotal)
            Me.columngrades = New Global.System.Data.DataColumn("grades", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngrades)
            Me.columncaob = New Global.System.Data.DataColumn("caob", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncaob)
            Me.columnexamob = New Global.System.Data.DataColumn("examob", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnexamob)
            Me.columntob = New Global.System.Data.DataColumn("tob", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntob)
            Me.columnSbjposition = New Global.System.Data.DataColumn("Sbjposition", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSbjposition)
            Me.columnSubjectCode = New Global.System.Data.DataColumn("SubjectCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubjectCode)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewRptResultRow() As RptResultRow
            Return CType(Me.NewRow,RptResultRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RptResultRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RptResultRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent RptResultRowChanged(Me, New RptResultRowChangeEvent(CType(e.Row,RptResultRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent RptResultRowChanging(Me, New RptResultRowChangeEvent(CType(e.Row,RptResultRow), e.Action))
        End Sub
        
    End Class
    
End Class
