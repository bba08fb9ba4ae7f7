Option Strict Off
Option Explicit On

Partial Public Class GLDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class JournalVoucherListDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event JournalVoucherListRowChanging As JournalVoucherListRowChangeEventHandler
        
        Public Event JournalVoucherListRowChanged As JournalVoucherListRowChangeEventHandler
        
        Public Event JournalVoucherListRowDeleting As JournalVoucherListRowChangeEventHandler
        
        Public Event JournalVoucherListRowDeleted As JournalVoucherListRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddJournalVoucherListRow(ByVal row As JournalVoucherListRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddJournalVoucherListRow( _
                    ByVal VoucherNo As String,  _
                    ByVal SN As Double,  _
                    ByVal JVDate As Date,  _
                    ByVal Description As String,  _
                    ByVal CurrencyCode As String,  _
                    ByVal ExchangeRate As Double,  _
                    ByVal DebitCredit As String,  _
                    ByVal ItemAmount As Double,  _
                    ByVal GlAccount As String) As JournalVoucherListRow
            Dim rowJournalVoucherListRow As JournalVoucherListRow = CType(Me.NewRow,JournalVoucherListRow)
            Dim columnValuesArray() As Object = New Object() {VoucherNo, SN, JVDate, Description, CurrencyCode, ExchangeRate, DebitCredit, ItemAmount, GlAccount}
            rowJournalVoucherListRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowJournalVoucherListRow)
            Return rowJournalVoucherListRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As JournalVoucherListDataTable = CType(MyBase.Clone,JournalVoucherListDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New JournalVoucherListDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnVoucherNo = Me.Columns("VoucherNo")
            Me.columnSN = Me.Columns("SN")
            Me.columnJVDate = Me.Columns("JVDate")
            Me.columnDescription = Me.Columns("Description")
            Me.columnCurrencyCode = Me.Columns("CurrencyCode")
            Me.columnExchangeRate = Me.Columns("ExchangeRate")
            Me.columnDebitCredit = Me.Columns("DebitCredit")
            Me.columnItemAmount = Me.Columns("ItemAmount")
            Me.columnGlAccount = Me.Columns("GlAccount")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnVoucherNo = New Global.System.Data.DataColumn("VoucherNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnVoucherNo)
            Me.columnSN = New Global.System.Data.DataColumn("SN", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnSN)
            Me.columnJVDate = New Global.System.Data.DataColumn("JVDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnJVDate)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDescription)
            Me.columnCurrencyCode = New Global.System.Data.DataColumn("CurrencyCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCurrencyCode)
            Me.columnExchangeRate = New Global.System.Data.DataColumn("ExchangeRate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnExchangeRate)
            Me.columnDebitCredit = New Global.System.Data.DataColumn("DebitCredit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDebitCredit)
            Me.columnItemAmount = New Global.System.Data.DataColumn("ItemAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnItemAmount)
            Me.columnGlAccount = New Global.System.Data.DataColumn("GlAccount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnGlAccount)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewJournalVoucherListRow() As JournalVoucherListRow
            Return CType(Me.NewRow,JournalVoucherListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New JournalVoucherListRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(JournalVoucherListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.JournalVoucherListRowChangedEvent) Is Nothing) Then
                RaiseEvent JournalVoucherListRowChanged(Me, New JournalVoucherListRowChangeEvent(CType(e.Row,JournalVoucherListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.JournalVoucherListRowChangingEvent) Is Nothing) Then
                RaiseEvent JournalVoucherListRowChanging(Me, New JournalVoucherListRowChangeEvent(CType(e.Row,JournalVoucherListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.JournalVoucherListRowDeletedEvent) Is Nothing) Then
                RaiseEvent JournalVoucherListRowDeleted(Me, New JournalVoucherListRowChangeEvent(CType(e.Row,JournalVoucherListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.JournalVoucherListRowDeletingEvent) Is Nothing) Then
                RaiseEvent JournalVoucherListRowDeleting(Me, New JournalVoucherListRowChangeEvent(CType(e.Row,JournalVoucherListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveJournalVoucherListRow(ByVal row As JournalVoucherListRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As GLDataset = New GLDataset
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
            attribute2.FixedValue = "JournalVoucherListDataTable"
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
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class FinancialStatementDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnAccountName As Global.System.Data.DataColumn
        
        Private columnAccountHead As Global.System.Data.DataColumn
        
        Private columnItemInd As Global.System.Data.DataColumn
        
        Private columnItemDesc As Global.System.Data.DataColumn
        
        Private columnCurMonthValue As Global.System.Data.DataColumn
        
        Private columnPrevMonthValue As Global.System.Data.DataColumn
        
        Private columnCurYtdTotal As Global.System.Data.DataColumn
        
        Private columnPrevYtdTotal As Global.System.Data.DataColumn
        
        Private columnFormulaCode As Global.System.Data.DataColumn
        
        Private columnFormulaDesc As Global.System.Data.DataColumn
        
        Private columnAccountCode As Global.System.Data.DataColumn
        
        Private columnFormulaCurMonth As Global.System.Data.DataColumn
        
        Private columnFormulaPrevMonth As Global.System.Data.DataColumn
        
        Private columnFormulaCurYtdTotal As Global.System.Data.DataColumn
        
        Private columnFormulaPrevYtdTotal As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "FinancialStatement"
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
        Public ReadOnly Property AccountNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AccountHeadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountHead
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemIndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemInd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurMonthValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurMonthValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PrevMonthValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrevMonthValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurYtdTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurYtdTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PrevYtdTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrevYtdTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FormulaCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormulaCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FormulaDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormulaDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AccountCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FormulaCurMonthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormulaCurMonth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FormulaPrevMonthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormulaPrevMonth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FormulaCurYtdTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormulaCurYtdTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FormulaPrevYtdTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormulaPrevYtdTotal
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As FinancialStatementRow
            Get
                Return CType(Me.Rows(index),FinancialStatementRow)
            End Get
        End Property
        
        Public Event FinancialStatementRowChanging As FinancialStatementRowChangeEventHandler
        
        Public Event FinancialStatementRowChanged As FinancialStatementRowChangeEventHandler
        
        Public Event FinancialStatementRowDeleting As FinancialStatementRowChangeEventHandler
        
        Public Event FinancialStatementRowDeleted As FinancialStatementRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFinancialStatementRow(ByVal row As FinancialStatementRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFinancialStatementRow( _
                    ByVal AccountName As String,  _
                    ByVal AccountHead As String,  _
                    ByVal ItemInd As Integer,  _
                    ByVal ItemDesc As String,  _
                    ByVal CurMonthValue As Double,  _
                    ByVal PrevMonthValue As Double,  _
                    ByVal CurYtdTotal As Double,  _
                    ByVal PrevYtdTotal As Double,  _
                    ByVal FormulaCode As Integer,  _
                    ByVal FormulaDesc As String,  _
                    ByVal AccountCode As String,  _
                    ByVal FormulaCurMonth As Double,  _
                    ByVal FormulaPrevMonth As Double,  _
                    ByVal FormulaCurYtdTotal As Double,  _
                    ByVal FormulaPrevYtdTotal As Double) As FinancialStatementRow
            Dim rowFinancialStatementRow As FinancialStatementRow = CType(Me.NewRow,FinancialStatementRow)
            Dim columnValuesArray() As Object = New Object() {AccountName, AccountHead, ItemInd, ItemDesc, CurMonthValue, PrevMonthValue, CurYtdTotal, PrevYtdTotal, FormulaCode, FormulaDesc, AccountCode, FormulaCurMonth, FormulaPrevMonth, FormulaCurYtdTotal, FormulaPrevYtdTotal}
            rowFinancialStatementRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFinancialStatementRow)
            Return rowFinancialStatementRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FinancialStatementDataTable = CType(MyBase.Clone,FinancialStatementDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FinancialStatementDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnAccountName = Me.Columns("AccountName")
            Me.columnAccountHead = Me.Columns("AccountHead")
            Me.columnItemInd = Me.Columns("ItemInd")
            Me.columnItemDesc = Me.Columns("ItemDesc")
            Me.columnCurMonthValue = Me.Columns("CurMonthValue")
            Me.columnPrevMonthValue = Me.Columns("PrevMonthValue")
            Me.columnCurYtdTotal = Me.Columns("CurYtdTotal")
            Me.columnPrevYtdTotal = Me.Columns("PrevYtdTotal")
            Me.columnFormulaCode = Me.Columns("FormulaCode")
            Me.columnFormulaDesc = Me.Columns("FormulaDesc")
            Me.columnAccountCode = Me.Columns("AccountCode")
            Me.columnFormulaCurMonth = Me.Columns("FormulaCurMonth")
            Me.columnFormulaPrevMonth = Me.Columns("FormulaPrevMonth")
            Me.columnFormulaCurYtdTotal = Me.Columns("FormulaCurYtdTotal")
            Me.columnFormulaPrevYtdTotal = Me.Columns("FormulaPrevYtdTotal")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnAccountName = New Global.System.Data.DataColumn("AccountName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAccountName)
            Me.columnAccountHead = New Global.System.Data.DataColumn("AccountHead", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAccountHead)
            Me.columnItemInd = New Global.System.Data.DataColumn("ItemInd", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnItemInd)
            Me.columnItemDesc = New Global.System.Data.DataColumn("ItemDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnItemDesc)
            Me.columnCurMonthValue = New Global.System.Data.DataColumn("CurMonthValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCurMonthValue)
            Me.columnPrevMonthValue = New Global.System.Data.DataColumn("PrevMonthValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPrevMonthValue)
            Me.columnCurYtdTotal = New Global.System.Data.DataColumn("CurYtdTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCurYtdTotal)
            Me.columnPrevYtdTotal = New Global.System.Data.DataColumn("PrevYtdTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPrevYtdTotal)
            Me.columnFormulaCode = New Global.System.Data.DataColumn("FormulaCode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnFormulaCode)
            Me.columnFormulaDesc = New Global.System.Data.DataColumn("FormulaDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnFormulaDesc)
            Me.columnAccountCode = New Global.System.Data.DataColumn("AccountCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAccountCode)
            Me.columnFormulaCurMonth = New Global.System.Data.DataColumn("FormulaCurMonth", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnFormulaCurMonth)
            Me.columnFormulaPrevMonth = New Global.System.Data.DataColumn("FormulaPrevMonth", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnFormulaPrevMonth)
            Me.columnFormulaCurYtdTotal = New Global.System.Data.DataColumn("FormulaCurYtdTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnFormulaCurYtdTotal)
            Me.columnFormulaPrevYtdTotal = New Global.System.Data.DataColumn("FormulaPrevYtdTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnFormulaPrevYtdTotal)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFinancialStatementRow() As FinancialStatementRow
            Return CType(Me.NewRow,FinancialStatementRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FinancialStatementRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FinancialStatementRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.FinancialStatementRowChangedEvent) Is Nothing) Then
                RaiseEvent FinancialStatementRowChanged(Me, New FinancialStatementRowChangeEvent(CType(e.Row,FinancialStatementRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.FinancialStatementRowChangingEvent) Is Nothing) Then
                RaiseEvent FinancialStatementRowChanging(Me, New FinancialStatementRowChangeEvent(CType(e.Row,FinancialStatementRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.FinancialStatementRowDeletedEvent) Is Nothing) Then
                RaiseEvent FinancialStatementRowDeleted(Me, New FinancialStatementRowChangeEvent(CType(e.Row,FinancialStatementRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
