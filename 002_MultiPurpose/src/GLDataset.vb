' Defines a DataSet subclass whose nested DataTable subclasses hold financial statement, trial
' balance and bank reconciliation rows as typed tables. Each table's public constructor names the
' table and, inside BeginInit/EndInit, has InitClass create its columns and keep references to
' them in fields. InitVars finds those columns again by name after cloning or deserialization. Row
' creation is routed through NewRowFromBuilder, so rows are typed, and the base row events are
' raised again as typed events. GetTypedTableSchema describes a table for XML serialization and
' adds the dataset schema to the caller's schema set unless a byte-for-byte match is found there.
Option Strict Off
Option Explicit On

Partial Public Class GLDataset
    Inherits Global.System.Data.DataSet

    Partial Public Class FinancialStatementDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' Calls the base handler first so ordinary RowDeleting subscribers run, then raises the
        ''' typed event; the CType cast requires the row to be a FinancialStatementRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' FinancialStatementRowDeletingEvent is the hidden delegate field Visual Basic creates
            ' for the event; testing it skips building event args when nobody has subscribed.
            If (Not (Me.FinancialStatementRowDeletingEvent) Is Nothing) Then
                RaiseEvent FinancialStatementRowDeleting(Me, New FinancialStatementRowChangeEvent(CType(e.Row, FinancialStatementRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection completely rather than leaving it in the
        ''' Deleted state, so no pending deletion remains for a later update to send.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveFinancialStatementRow(ByVal row As FinancialStatementRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Builds the XML type for this table as open content: any number of XML Schema elements,
        ''' then one diffgram element, with fixed attributes naming the dataset namespace and this
        ''' table type. It also ensures the dataset schema is in xs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway dataset instance supplies the namespace and the serializable schema, so
            ' every call builds a full GLDataset.
            Dim ds As GLDataset = New GLDataset()
            ' Zero to unbounded elements from the XML Schema namespace, processed laxly: they are
            ' validated only where a matching schema is known.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' MinOccurs 1 with the default MaxOccurs of 1 requires exactly one diffgram element
            ' after the schema elements.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' Fixed attribute values let a reader identify which namespace and table class the
            ' content belongs to.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "FinancialStatementDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' When xs already has schemas under this namespace, each is serialized and compared
            ' byte by byte with the dataset schema before anything is added. This stops the same
            ' schema from being registered twice when several tables are described into one set.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is written once into s1 and reused for every comparison.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        ' Truncating s2 before each write clears bytes left by a longer earlier
                        ' candidate that would otherwise skew the length test.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Equal length is a cheap first filter; a 1200-byte candidate against a
                        ' 1180-byte s1 is skipped without reading any bytes.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            ' Steps both streams together while bytes agree. Since the lengths are
                            ' equal, s2 cannot run out before s1.
                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            ' Reaching the end of s1 counts as a match, so the method returns
                            ' without adding dsSchema.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    ' The Finally block closes both streams on every exit, including the early
                    ' Return inside the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            ' Reached when the namespace was absent or no candidate matched; the schema is added
            ' but the set is not compiled here.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class TrialBalanceReportDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Column fields are set by InitClass in the public constructor and refreshed by InitVars;
        ''' they stay Nothing after the Friend constructor until InitVars runs.
        ''' </summary>
        Private columnAccountNo As Global.System.Data.DataColumn

        Private columnAccountName As Global.System.Data.DataColumn

        Private columnAccountHeadName As Global.System.Data.DataColumn

        Private columnDebits As Global.System.Data.DataColumn

        Private columnCredits As Global.System.Data.DataColumn

        Private columnTransDate As Global.System.Data.DataColumn

        Private columnVoucherNumber As Global.System.Data.DataColumn

        Private columnTransSource As Global.System.Data.DataColumn

        Private columnSN As Global.System.Data.DataColumn

        Private columnItemDesc As Global.System.Data.DataColumn

        Private columnAccountGroup As Global.System.Data.DataColumn

        ''' <summary>
        ''' The name is set before InitClass; BeginInit/EndInit brackets column creation so
        ''' initialization finishes in a single step.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "TrialBalanceReport"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Copies settings from an untyped table. CaseSensitive, Locale and Namespace are copied
        ''' only where the source differs from its own DataSet, so otherwise the values are
        ''' inherited once this table joins a dataset. table.DataSet must not be Nothing. No columns
        ''' or rows are copied and InitClass is not called.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture names through ToString, not by object
            ' reference.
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
        ''' The base constructor restores columns and rows from the serialized data; InitVars then
        ''' reconnects the column fields by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' Returns the cached column so callers avoid a name lookup; it is Nothing if InitVars has
        ''' not bound it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AccountNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountNo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AccountNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AccountHeadNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountHeadName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DebitsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDebits
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CreditsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCredits
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TransDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property VoucherNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoucherNumber
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TransSourceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransSource
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSN
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ItemDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemDesc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AccountGroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountGroup
            End Get
        End Property

        ''' <summary>
        ''' Same value as Rows.Count; Browsable(False) hides it from designer property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Indexes Rows and casts to the typed row; an out-of-range index throws from the row
        ''' collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TrialBalanceReportRow
            Get
                Return CType(Me.Rows(index), TrialBalanceReportRow)
            End Get
        End Property

        ''' <summary>
        ''' The four typed events are raised only from the OnRow overrides below, after the matching
        ''' base events.
        ''' </summary>
        Public Event TrialBalanceReportRowChanging As TrialBalanceReportRowChangeEventHandler

        Public Event TrialBalanceReportRowChanged As TrialBalanceReportRowChangeEventHandler

        Public Event TrialBalanceReportRowDeleting As TrialBalanceReportRowChangeEventHandler

        Public Event TrialBalanceReportRowDeleted As TrialBalanceReportRowChangeEventHandler

        ''' <summary>
        ''' The row should come from NewTrialBalanceReportRow; adding a row that already belongs to
        ''' a table makes the base collection throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddTrialBalanceReportRow(ByVal row As TrialBalanceReportRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Creates a row, fills it from the arguments in column order and adds it, so it is
        ''' attached and validated in one call. For example, Debits 500.0 and Credits 0.0 land in
        ''' the fourth and fifth columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddTrialBalanceReportRow(ByVal AccountNo As String, ByVal AccountName As String, ByVal AccountHeadName As String, ByVal Debits As Double, ByVal Credits As Double, ByVal TransDate As Date, ByVal VoucherNumber As String, ByVal TransSource As String, ByVal SN As Integer, ByVal ItemDesc As String, ByVal AccountGroup As String) As TrialBalanceReportRow
            Dim rowTrialBalanceReportRow As TrialBalanceReportRow = CType(Me.NewRow, TrialBalanceReportRow)
            ' The array order has to follow the column order created in InitClass, because
            ' ItemArray assigns by position; swapping two arguments here would put values in the
            ' wrong columns or fail type conversion.
            Dim columnValuesArray() As Object = New Object() {AccountNo, AccountName, AccountHeadName, Debits, Credits, TransDate, VoucherNumber, TransSource, SN, ItemDesc, AccountGroup}
            rowTrialBalanceReportRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTrialBalanceReportRow)
            Return rowTrialBalanceReportRow
        End Function

        ''' <summary>
        ''' Enumerates Rows directly, so For Each yields items typed as Object that must be cast to
        ''' TrialBalanceReportRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The base Clone builds the copy through CreateInstance; InitVars then points the clone's
        ''' fields at its own columns by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TrialBalanceReportDataTable = CType(MyBase.Clone, TrialBalanceReportDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Lets base operations such as Clone create an instance of this typed class instead of a
        ''' plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TrialBalanceReportDataTable()
        End Function

        ''' <summary>
        ''' Looks each column up by name; a name absent from Columns leaves its field Nothing rather
        ''' than throwing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnAccountNo = MyBase.Columns("AccountNo")
            Me.columnAccountName = MyBase.Columns("AccountName")
            Me.columnAccountHeadName = MyBase.Columns("AccountHeadName")
            Me.columnDebits = MyBase.Columns("Debits")
            Me.columnCredits = MyBase.Columns("Credits")
            Me.columnTransDate = MyBase.Columns("TransDate")
            Me.columnVoucherNumber = MyBase.Columns("VoucherNumber")
            Me.columnTransSource = MyBase.Columns("TransSource")
            Me.columnSN = MyBase.Columns("SN")
            Me.columnItemDesc = MyBase.Columns("ItemDesc")
            Me.columnAccountGroup = MyBase.Columns("AccountGroup")
        End Sub

        ''' <summary>
        ''' Creates eleven columns, none with an expression, each written as a child XML element.
        ''' Their order sets the ItemArray positions used by AddTrialBalanceReportRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnAccountNo = New Global.System.Data.DataColumn("AccountNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNo)
            Me.columnAccountName = New Global.System.Data.DataColumn("AccountName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountName)
            Me.columnAccountHeadName = New Global.System.Data.DataColumn("AccountHeadName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountHeadName)
            ' Debits and Credits are Double, so amounts are stored as binary floating point.
            Me.columnDebits = New Global.System.Data.DataColumn("Debits", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDebits)
            Me.columnCredits = New Global.System.Data.DataColumn("Credits", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCredits)
            Me.columnTransDate = New Global.System.Data.DataColumn("TransDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransDate)
            Me.columnVoucherNumber = New Global.System.Data.DataColumn("VoucherNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoucherNumber)
            Me.columnTransSource = New Global.System.Data.DataColumn("TransSource", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransSource)
            Me.columnSN = New Global.System.Data.DataColumn("SN", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSN)
            Me.columnItemDesc = New Global.System.Data.DataColumn("ItemDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemDesc)
            Me.columnAccountGroup = New Global.System.Data.DataColumn("AccountGroup", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountGroup)
        End Sub

        ''' <summary>
        ''' The new row is detached: it takes the schema but is not in Rows until it is added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewTrialBalanceReportRow() As TrialBalanceReportRow
            Return CType(Me.NewRow, TrialBalanceReportRow)
        End Function

        ''' <summary>
        ''' The base NewRow calls this, which is why every row of this table is a
        ''' TrialBalanceReportRow and the casts elsewhere succeed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TrialBalanceReportRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base class which row type to use when it builds row arrays for this table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TrialBalanceReportRow)
        End Function

        ''' <summary>
        ''' Base RowChanged subscribers run first; the typed event follows only if it has
        ''' subscribers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TrialBalanceReportRowChangedEvent) Is Nothing) Then
                RaiseEvent TrialBalanceReportRowChanged(Me, New TrialBalanceReportRowChangeEvent(CType(e.Row, TrialBalanceReportRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Raised before a change is committed; an exception from a handler stops the change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TrialBalanceReportRowChangingEvent) Is Nothing) Then
                RaiseEvent TrialBalanceReportRowChanging(Me, New TrialBalanceReportRowChangeEvent(CType(e.Row, TrialBalanceReportRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Raised after deletion, so the row is already marked Deleted and most of its current
        ''' values can no longer be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TrialBalanceReportRowDeletedEvent) Is Nothing) Then
                RaiseEvent TrialBalanceReportRowDeleted(Me, New TrialBalanceReportRowChangeEvent(CType(e.Row, TrialBalanceReportRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Raised before deletion, while the row's values can still be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TrialBalanceReportRowDeletingEvent) Is Nothing) Then
                RaiseEvent TrialBalanceReportRowDeleting(Me, New TrialBalanceReportRowChangeEvent(CType(e.Row, TrialBalanceReportRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Removes the row outright, with no Deleted state left to record for a later update.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveTrialBalanceReportRow(ByVal row As TrialBalanceReportRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Named by the XmlSchemaProviderAttribute on this class, and works like the
        ''' FinancialStatementDataTable version except for the table type name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As GLDataset = New GLDataset()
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
            ' This fixed name ties serialized content to this table class.
            attribute2.FixedValue = "TrialBalanceReportDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The byte comparison stops the shared dataset schema from being added twice when
            ' several tables are described into one set.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    ' Both memory streams are closed whether the loop returns early or finishes.
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            ' Added only when no comparison matched or the namespace had no schemas.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class BankReconciliationDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Names the table, then builds its columns through InitClass inside a BeginInit/EndInit
        ''' pair.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "BankReconciliation"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Copies only the settings that differ from the source table's DataSet, plus Prefix and
        ''' MinimumCapacity; table.DataSet must not be Nothing, and no columns or rows are copied.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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
        ''' After the base constructor restores the table, InitVars rebinds the column fields by
        ''' name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' Returns the cached column reference, which avoids a name lookup on each access.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SystemBalanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSystemBalance
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property GroupHeadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupHead
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property GroupCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupCode
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property VoucherNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoucherNumber
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TransAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TransDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ChequeNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChequeNumber
            End Get
        End Property

        ''' <summary>
        ''' Mirrors Rows.Count and is hidden from designer property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the indexed row to BankReconciliationRow; a bad index throws from the row
        ''' collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As BankReconciliationRow
            Get
                Return CType(Me.Rows(index), BankReconciliationRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed counterparts of the base row events, carrying BankReconciliationRow arguments.
        ''' </summary>
        Public Event BankReconciliationRowChanging As BankReconciliationRowChangeEventHandler

        Public Event BankReconciliationRowChanged As BankReconciliationRowChangeEventHandler

        Public Event BankReconciliationRowDeleting As BankReconciliationRowChangeEventHandler

        Public Event BankReconciliationRowDeleted As BankReconciliationRowChangeEventHandler

        ''' <summary>
        ''' Attaches a row built from this table's schema; the base collection throws if the row
        ''' already belongs to a table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddBankReconciliationRow(ByVal row As BankReconciliationRow)
            Me.Rows.Add(row)
        End Sub

    End Class

End Class
