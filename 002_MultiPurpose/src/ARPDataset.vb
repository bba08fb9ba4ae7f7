' Defines strongly typed DataTable classes nested inside the ARPDataset DataSet: MaterialAnalysis,
' WBCustomerDiscount and CoyName. A table built with its public constructor creates its columns in
' InitClass, between BeginInit and EndInit. A table built by cloning or deserialization already
' has its columns, so InitVars re-points the private column fields at them by name. Rows are made
' through NewRowFromBuilder, so the typed row classes are what NewRow returns. The base row events
' are forwarded as typed events, and GetTypedTableSchema supplies the XML schema the serializer
' needs for each table.
Option Strict Off
Option Explicit On

Partial Public Class ARPDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class MaterialAnalysisDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' The base Clone copies the schema into a new instance obtained from CreateInstance, but
        ''' the private column fields of that copy are still unset or refer to nothing useful, so
        ''' InitVars must run before the clone is returned or every typed column property would
        ''' return Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MaterialAnalysisDataTable = CType(MyBase.Clone,MaterialAnalysisDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The base DataTable calls this when it needs an empty table of the same type, for example
        ''' inside Clone, so the copy is a MaterialAnalysisDataTable rather than a plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MaterialAnalysisDataTable()
        End Function
        
        ''' <summary>
        ''' Looks each column up by its exact name; the string indexer of the column collection
        ''' returns Nothing for a name that is absent, so renaming a column in InitClass without
        ''' renaming it here leaves the matching field as Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSerialNo = MyBase.Columns("SerialNo")
            Me.columnTransDate = MyBase.Columns("TransDate")
            Me.columnVoucherNumber = MyBase.Columns("VoucherNumber")
            Me.columnMaterialCustomerName = MyBase.Columns("MaterialCustomerName")
            Me.columnMaterial0 = MyBase.Columns("Material0")
            Me.columnMaterial1 = MyBase.Columns("Material1")
            Me.columnMaterial2 = MyBase.Columns("Material2")
            Me.columnMaterial3 = MyBase.Columns("Material3")
            Me.columnMaterial4 = MyBase.Columns("Material4")
            Me.columnUnitPrice = MyBase.Columns("UnitPrice")
            Me.columnAmount = MyBase.Columns("Amount")
            Me.columnOPDate = MyBase.Columns("OPDate")
        End Sub
        
        ''' <summary>
        ''' Builds the twelve columns in a fixed order; that order is the position order used by
        ''' ItemArray, so inserting or moving a column shifts the meaning of every positional value
        ''' array built against this table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' MappingType.Element makes each column serialize as a child element of the row in XML
            ' rather than as an attribute.
            Me.columnSerialNo = New Global.System.Data.DataColumn("SerialNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerialNo)
            Me.columnTransDate = New Global.System.Data.DataColumn("TransDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransDate)
            Me.columnVoucherNumber = New Global.System.Data.DataColumn("VoucherNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoucherNumber)
            Me.columnMaterialCustomerName = New Global.System.Data.DataColumn("MaterialCustomerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaterialCustomerName)
            Me.columnMaterial0 = New Global.System.Data.DataColumn("Material0", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaterial0)
            Me.columnMaterial1 = New Global.System.Data.DataColumn("Material1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaterial1)
            Me.columnMaterial2 = New Global.System.Data.DataColumn("Material2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaterial2)
            Me.columnMaterial3 = New Global.System.Data.DataColumn("Material3", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaterial3)
            Me.columnMaterial4 = New Global.System.Data.DataColumn("Material4", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaterial4)
            Me.columnUnitPrice = New Global.System.Data.DataColumn("UnitPrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitPrice)
            Me.columnAmount = New Global.System.Data.DataColumn("Amount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmount)
            ' OPDate is held as a String, unlike TransDate, so no date parsing or date comparison
            ' happens on it inside the table.
            Me.columnOPDate = New Global.System.Data.DataColumn("OPDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPDate)
        End Sub
        
        ''' <summary>
        ''' The cast succeeds because NewRow goes through NewRowFromBuilder below; the row returned
        ''' is detached and only joins the table once it is added to Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewMaterialAnalysisRow() As MaterialAnalysisRow
            Return CType(Me.NewRow,MaterialAnalysisRow)
        End Function
        
        ''' <summary>
        ''' Every row the table creates, whether from NewRow, a load or a merge, goes through this
        ''' factory, which is what lets the typed casts elsewhere in the class succeed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MaterialAnalysisRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base table which row class it holds, used when it needs arrays of rows of the
        ''' correct type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MaterialAnalysisRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first, so the untyped RowChanged event fires before the typed one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' The hidden backing field of the event is Nothing when no handler is attached, so
            ' this check skips building a typed event argument object nobody would receive.
            If (Not (Me.MaterialAnalysisRowChangedEvent) Is Nothing) Then
                RaiseEvent MaterialAnalysisRowChanged(Me, New MaterialAnalysisRowChangeEvent(CType(e.Row,MaterialAnalysisRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.MaterialAnalysisRowChangingEvent) Is Nothing) Then
                RaiseEvent MaterialAnalysisRowChanging(Me, New MaterialAnalysisRowChangeEvent(CType(e.Row,MaterialAnalysisRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' By the time this runs the row is in the Deleted state, so a handler that reads its
        ''' current column values will get an exception; only original values remain readable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.MaterialAnalysisRowDeletedEvent) Is Nothing) Then
                RaiseEvent MaterialAnalysisRowDeleted(Me, New MaterialAnalysisRowChangeEvent(CType(e.Row,MaterialAnalysisRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.MaterialAnalysisRowDeletingEvent) Is Nothing) Then
                RaiseEvent MaterialAnalysisRowDeleting(Me, New MaterialAnalysisRowChangeEvent(CType(e.Row,MaterialAnalysisRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the table at once instead of marking it Deleted, so no
        ''' delete is left pending for a later update to send back to a data source.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveMaterialAnalysisRow(ByVal row As MaterialAnalysisRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Named by the XmlSchemaProvider attribute on the table class, this is called by XML
        ''' serialization to describe the table type; it returns a complex type that holds any
        ''' schema content plus one diffgram, and makes sure the owning dataset's schema is present
        ''' in the given set exactly once.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway dataset is created only to read its Namespace and its serializable
            ' schema.
            Dim ds As ARPDataset = New ARPDataset()
            ' The first wildcard admits zero or more elements from the XML Schema namespace;
            ' Decimal.MaxValue as MaxOccurs stands for unbounded.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' The second wildcard requires at least one element from the diffgram namespace, which
            ' is where the row data travels.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' These two fixed attributes record the dataset namespace and the table type name so a
            ' reader of the schema can tell which typed table it describes.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "MaterialAnalysisDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The dataset schema is what will be added to the set, unless an identical copy is
            ' already in it.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Only when the set already holds schemas for the same target namespace is a byte
            ' comparison needed; otherwise the schema is added straight away.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The candidate schema is written once into s1, and each existing schema is
                    ' written into s2 and compared against it.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' s2 is truncated to zero length before each write so bytes left from the
                        ' previous, possibly longer, schema cannot be counted in the comparison.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Schemas whose serialized lengths differ cannot be identical, so the byte
                        ' loop runs only for equal lengths; for example a 2048-byte candidate is
                        ' never byte-compared with a 2050-byte existing schema.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Both streams are read in step from position zero, and the loop stops
                            ' at the end of s1 or at the first pair of bytes that differ.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 means all bytes matched, so the schema is
                            ' already in the set and the type is returned without adding a
                            ' duplicate.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both memory streams whether the method returns
                    ' early from inside the loop or finishes the loop without a match.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when no schema with this target namespace exists or none matched byte for
            ' byte, so the dataset schema is added once.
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
    Public Class WBCustomerDiscountDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Each private column field is assigned in InitClass for new tables and in InitVars for
        ''' cloned or deserialized ones, and backs the matching public column property.
        ''' </summary>
        Private columnLoadingPermit As Global.System.Data.DataColumn
        
        Private columnTransDate As Global.System.Data.DataColumn
        
        Private columnCustomer As Global.System.Data.DataColumn
        
        Private columnMonth As Global.System.Data.DataColumn
        
        Private columnTransAmount As Global.System.Data.DataColumn
        
        Private columnDiscountPer As Global.System.Data.DataColumn
        
        Private columnDiscountAmount As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' BeginInit and EndInit bracket column creation so the table is treated as being
        ''' initialized while InitClass adds its columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "WBCustomerDiscount"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from an existing table that must belong to a DataSet,
        ''' because table.DataSet is dereferenced directly and a table with no DataSet would raise a
        ''' NullReferenceException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when the source table overrides
            ' its dataset's value, so a table that simply inherits the dataset's setting keeps
            ' inheriting it.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared through their ToString culture names, so two CultureInfo
            ' objects for the same culture name count as equal.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally, with no comparison against
            ' the dataset.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' The base constructor rebuilds columns and rows from the serialized data, and InitVars
        ''' then binds the private column fields to those rebuilt columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column property returns the field set by InitClass or InitVars, so it is Nothing
        ''' only if that column is missing from the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LoadingPermitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoadingPermit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustomerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MonthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMonth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DiscountPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscountPer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DiscountAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscountAmount
            End Get
        End Property
        
        ''' <summary>
        ''' Hidden from the property browser, and always equal to Rows.Count, including rows still
        ''' marked Deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Indexes Rows by position and casts to the typed row, which succeeds because every row
        ''' comes from NewRowFromBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As WBCustomerDiscountRow
            Get
                Return CType(Me.Rows(index),WBCustomerDiscountRow)
            End Get
        End Property
        
        ''' <summary>
        ''' These four typed events mirror the base row events and are raised from the OnRow
        ''' overrides below only when at least one handler is attached.
        ''' </summary>
        Public Event WBCustomerDiscountRowChanging As WBCustomerDiscountRowChangeEventHandler
        
        Public Event WBCustomerDiscountRowChanged As WBCustomerDiscountRowChangeEventHandler
        
        Public Event WBCustomerDiscountRowDeleting As WBCustomerDiscountRowChangeEventHandler
        
        Public Event WBCustomerDiscountRowDeleted As WBCustomerDiscountRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row created by NewWBCustomerDiscountRow; the row must not already belong to a
        ''' table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddWBCustomerDiscountRow(ByVal row As WBCustomerDiscountRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds, fills and adds a row in one step and returns it so the caller can keep a
        ''' reference.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddWBCustomerDiscountRow( _
                    ByVal LoadingPermit As String,  _
                    ByVal TransDate As Date,  _
                    ByVal Customer As String,  _
                    ByVal Month As String,  _
                    ByVal TransAmount As Double,  _
                    ByVal DiscountPer As Double,  _
                    ByVal DiscountAmount As Double) As WBCustomerDiscountRow
            Dim rowWBCustomerDiscountRow As WBCustomerDiscountRow = CType(Me.NewRow,WBCustomerDiscountRow)
            ' Values are matched to columns by position, so this array must follow the column
            ' order in InitClass; for example ("LP1", a date, "C1", "Jan", 1000, 5, 50) sets
            ' LoadingPermit to "LP1", TransAmount to 1000, DiscountPer to 5 and DiscountAmount to
            ' 50, and nothing here checks that the discount amount agrees with the other two
            ' values.
            Dim columnValuesArray() As Object = New Object() {LoadingPermit, TransDate, Customer, Month, TransAmount, DiscountPer, DiscountAmount}
            rowWBCustomerDiscountRow.ItemArray = columnValuesArray
            ' The row is added only after ItemArray is set, so the change events fire once for a
            ' complete row.
            Me.Rows.Add(rowWBCustomerDiscountRow)
            Return rowWBCustomerDiscountRow
        End Function
        
        ''' <summary>
        ''' Enumerates Rows directly, so a For Each over the table yields each row as an untyped
        ''' Object, including rows marked Deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' As in the other tables, the clone needs InitVars so its column properties refer to the
        ''' clone's own columns rather than staying unset.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As WBCustomerDiscountDataTable = CType(MyBase.Clone,WBCustomerDiscountDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New WBCustomerDiscountDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds the seven column fields by name; a column missing from the table leaves its
        ''' field as Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnLoadingPermit = MyBase.Columns("LoadingPermit")
            Me.columnTransDate = MyBase.Columns("TransDate")
            Me.columnCustomer = MyBase.Columns("Customer")
            Me.columnMonth = MyBase.Columns("Month")
            Me.columnTransAmount = MyBase.Columns("TransAmount")
            Me.columnDiscountPer = MyBase.Columns("DiscountPer")
            Me.columnDiscountAmount = MyBase.Columns("DiscountAmount")
        End Sub
        
        ''' <summary>
        ''' Column order here fixes the positions used by the value array in
        ''' AddWBCustomerDiscountRow; Month is a String column, while the three amount columns are
        ''' Double.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnLoadingPermit = New Global.System.Data.DataColumn("LoadingPermit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoadingPermit)
            Me.columnTransDate = New Global.System.Data.DataColumn("TransDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransDate)
            Me.columnCustomer = New Global.System.Data.DataColumn("Customer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer)
            Me.columnMonth = New Global.System.Data.DataColumn("Month", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonth)
            Me.columnTransAmount = New Global.System.Data.DataColumn("TransAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransAmount)
            Me.columnDiscountPer = New Global.System.Data.DataColumn("DiscountPer", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscountPer)
            Me.columnDiscountAmount = New Global.System.Data.DataColumn("DiscountAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscountAmount)
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row; it must be passed to AddWBCustomerDiscountRow before it
        ''' becomes part of the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewWBCustomerDiscountRow() As WBCustomerDiscountRow
            Return CType(Me.NewRow,WBCustomerDiscountRow)
        End Function
        
        ''' <summary>
        ''' The single factory for this table's rows, which keeps every row castable to
        ''' WBCustomerDiscountRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WBCustomerDiscountRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WBCustomerDiscountRow)
        End Function
        
        ''' <summary>
        ''' Forwards the base event first, then raises the typed one if anyone is listening.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.WBCustomerDiscountRowChangedEvent) Is Nothing) Then
                RaiseEvent WBCustomerDiscountRowChanged(Me, New WBCustomerDiscountRowChangeEvent(CType(e.Row,WBCustomerDiscountRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.WBCustomerDiscountRowChangingEvent) Is Nothing) Then
                RaiseEvent WBCustomerDiscountRowChanging(Me, New WBCustomerDiscountRowChangeEvent(CType(e.Row,WBCustomerDiscountRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised after the row has been marked Deleted, so handlers can read only its original
        ''' values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.WBCustomerDiscountRowDeletedEvent) Is Nothing) Then
                RaiseEvent WBCustomerDiscountRowDeleted(Me, New WBCustomerDiscountRowChangeEvent(CType(e.Row,WBCustomerDiscountRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.WBCustomerDiscountRowDeletingEvent) Is Nothing) Then
                RaiseEvent WBCustomerDiscountRowDeleting(Me, New WBCustomerDiscountRowChangeEvent(CType(e.Row,WBCustomerDiscountRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row at once without leaving a pending delete in the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveWBCustomerDiscountRow(ByVal row As WBCustomerDiscountRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Works the same way as the MaterialAnalysis version, differing only in the fixed
        ''' tableTypeName attribute value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ARPDataset = New ARPDataset()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "WBCustomerDiscountDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' A byte-identical dataset schema already in the set ends the method early, so adding
            ' several tables of the same dataset registers that schema only once.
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
            ' Adds the dataset schema when no identical copy was found.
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
    Partial Public Class CoyNameDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Gives the table the name CoyName and creates its columns inside the BeginInit and
        ''' EndInit bracket.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CoyName"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Like the other tables, it requires a source table attached to a DataSet and copies
        ''' settings only where they differ from the dataset's.
        ''' </summary>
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
        
        ''' <summary>
        ''' After the base rebuilds the table from serialized data, InitVars rebinds the column
        ''' fields so the column properties are not left as Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the field bound during InitClass or InitVars.
        ''' </summary>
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
        
    End Class
    
End Class
