Partial Public Class ARPDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DepreciationScheduleDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event DepreciationScheduleRowChanging As DepreciationScheduleRowChangeEventHandler
        
        Public Event DepreciationScheduleRowChanged As DepreciationScheduleRowChangeEventHandler
        
        Public Event DepreciationScheduleRowDeleting As DepreciationScheduleRowChangeEventHandler
        
        Public Event DepreciationScheduleRowDeleted As DepreciationScheduleRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDepreciationScheduleRow(ByVal row As DepreciationScheduleRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDepreciationScheduleRow( _
                    ByVal AssetNumber As String,  _
                    ByVal AssetDesc As String,  _
                    ByVal AssetClass As String,  _
                    ByVal DepYear As Integer,  _
                    ByVal MonthlyDep1 As Decimal,  _
                    ByVal MonthlyDep2 As Decimal,  _
                    ByVal MonthlyDep3 As Decimal,  _
                    ByVal MonthlyDep4 As Decimal,  _
                    ByVal MonthlyDep5 As Decimal,  _
                    ByVal MonthlyDep6 As Decimal,  _
                    ByVal MonthlyDep7 As Decimal,  _
                    ByVal MonthlyDep8 As Decimal,  _
                    ByVal MonthlyDep9 As Decimal,  _
                    ByVal MonthlyDep10 As Decimal,  _
                    ByVal MonthlyDep11 As Decimal,  _
                    ByVal MonthlyDep12 As Decimal,  _
                    ByVal YearTotal As Decimal) As DepreciationScheduleRow
            Dim rowDepreciationScheduleRow As DepreciationScheduleRow = CType(Me.NewRow,DepreciationScheduleRow)
            Dim columnValuesArray() As Object = New Object() {AssetNumber, AssetDesc, AssetClass, DepYear, MonthlyDep1, MonthlyDep2, MonthlyDep3, MonthlyDep4, MonthlyDep5, MonthlyDep6, MonthlyDep7, MonthlyDep8, MonthlyDep9, MonthlyDep10, MonthlyDep11, MonthlyDep12, YearTotal}
            rowDepreciationScheduleRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDepreciationScheduleRow)
            Return rowDepreciationScheduleRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DepreciationScheduleDataTable = CType(MyBase.Clone,DepreciationScheduleDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DepreciationScheduleDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnAssetNumber = MyBase.Columns("AssetNumber")
            Me.columnAssetDesc = MyBase.Columns("AssetDesc")
            Me.columnAssetClass = MyBase.Columns("AssetClass")
            Me.columnDepYear = MyBase.Columns("DepYear")
            Me.columnMonthlyDep1 = MyBase.Columns("MonthlyDep1")
            Me.columnMonthlyDep2 = MyBase.Columns("MonthlyDep2")
            Me.columnMonthlyDep3 = MyBase.Columns("MonthlyDep3")
            Me.columnMonthlyDep4 = MyBase.Columns("MonthlyDep4")
            Me.columnMonthlyDep5 = MyBase.Columns("MonthlyDep5")
            Me.columnMonthlyDep6 = MyBase.Columns("MonthlyDep6")
            Me.columnMonthlyDep7 = MyBase.Columns("MonthlyDep7")
            Me.columnMonthlyDep8 = MyBase.Columns("MonthlyDep8")
            Me.columnMonthlyDep9 = MyBase.Columns("MonthlyDep9")
            Me.columnMonthlyDep10 = MyBase.Columns("MonthlyDep10")
            Me.columnMonthlyDep11 = MyBase.Columns("MonthlyDep11")
            Me.columnMonthlyDep12 = MyBase.Columns("MonthlyDep12")
            Me.columnYearTotal = MyBase.Columns("YearTotal")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnAssetNumber = New Global.System.Data.DataColumn("AssetNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAssetNumber)
            Me.columnAssetDesc = New Global.System.Data.DataColumn("AssetDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAssetDesc)
            Me.columnAssetClass = New Global.System.Data.DataColumn("AssetClass", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAssetClass)
            Me.columnDepYear = New Global.System.Data.DataColumn("DepYear", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepYear)
            Me.columnMonthlyDep1 = New Global.System.Data.DataColumn("MonthlyDep1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonthlyDep1)
            Me.columnMonthlyDep2 = New Global.System.Data.DataColumn("MonthlyDep2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonthlyDep2)
            Me.columnMonthlyDep3 = New Global.System.Data.DataColumn("MonthlyDep3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonthlyDep3)
            Me.columnMonthlyDep4 = New Global.System.Data.DataColumn("MonthlyDep4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonthlyDep4)
            Me.columnMonthlyDep5 = New Global.System.Data.DataColumn("MonthlyDep5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonthlyDep5)
            Me.columnMonthlyDep6 = New Global.System.Data.DataColumn("MonthlyDep6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonthlyDep6)
            Me.columnMonthlyDep7 = New Global.System.Data.DataColumn("MonthlyDep7", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonthlyDep7)
            Me.columnMonthlyDep8 = New Global.System.Data.DataColumn("MonthlyDep8", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonthlyDep8)
            Me.columnMonthlyDep9 = New Global.System.Data.DataColumn("MonthlyDep9", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonthlyDep9)
            Me.columnMonthlyDep10 = New Global.System.Data.DataColumn("MonthlyDep10", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonthlyDep10)
            Me.columnMonthlyDep11 = New Global.System.Data.DataColumn("MonthlyDep11", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonthlyDep11)
            Me.columnMonthlyDep12 = New Global.System.Data.DataColumn("MonthlyDep12", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonthlyDep12)
            Me.columnYearTotal = New Global.System.Data.DataColumn("YearTotal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYearTotal)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDepreciationScheduleRow() As DepreciationScheduleRow
            Return CType(Me.NewRow,DepreciationScheduleRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DepreciationScheduleRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DepreciationScheduleRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DepreciationScheduleRowChangedEvent) Is Nothing) Then
                RaiseEvent DepreciationScheduleRowChanged(Me, New DepreciationScheduleRowChangeEvent(CType(e.Row,DepreciationScheduleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DepreciationScheduleRowChangingEvent) Is Nothing) Then
                RaiseEvent DepreciationScheduleRowChanging(Me, New DepreciationScheduleRowChangeEvent(CType(e.Row,DepreciationScheduleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DepreciationScheduleRowDeletedEvent) Is Nothing) Then
                RaiseEvent DepreciationScheduleRowDeleted(Me, New DepreciationScheduleRowChangeEvent(CType(e.Row,DepreciationScheduleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DepreciationScheduleRowDeletingEvent) Is Nothing) Then
                RaiseEvent DepreciationScheduleRowDeleting(Me, New DepreciationScheduleRowChangeEvent(CType(e.Row,DepreciationScheduleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDepreciationScheduleRow(ByVal row As DepreciationScheduleRow)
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
            attribute2.FixedValue = "DepreciationScheduleDataTable"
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class MobMoneyReportDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnTransDate As Global.System.Data.DataColumn
        
        Private columnVoucherNumber As Global.System.Data.DataColumn
        
        Private columnSenderName As Global.System.Data.DataColumn
        
        Private columnReceiverName As Global.System.Data.DataColumn
        
        Private columnAcountNo As Global.System.Data.DataColumn
        
        Private columnBankName As Global.System.Data.DataColumn
        
        Private columnPhoneNo As Global.System.Data.DataColumn
        
        Private columnTransAmount As Global.System.Data.DataColumn
        
        Private columnCharges As Global.System.Data.DataColumn
        
        Private columnTotalAmount As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "MobMoneyReport"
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
        Public ReadOnly Property TransDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VoucherNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoucherNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SenderNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSenderName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReceiverNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReceiverName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AcountNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcountNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BankNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBankName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PhoneNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoneNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChargesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCharges
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalAmount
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As MobMoneyReportRow
            Get
                Return CType(Me.Rows(index),MobMoneyReportRow)
            End Get
        End Property
        
        Public Event MobMoneyReportRowChanging As MobMoneyReportRowChangeEventHandler
        
        Public Event MobMoneyReportRowChanged As MobMoneyReportRowChangeEventHandler
        
        Public Event MobMoneyReportRowDeleting As MobMoneyReportRowChangeEventHandler
        
        Public Event MobMoneyReportRowDeleted As MobMoneyReportRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddMobMoneyReportRow(ByVal row As MobMoneyReportRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddMobMoneyReportRow(ByVal TransDate As Date, ByVal VoucherNumber As String, ByVal SenderName As String, ByVal ReceiverName As String, ByVal AcountNo As String, ByVal BankName As String, ByVal PhoneNo As String, ByVal TransAmount As Decimal, ByVal Charges As Decimal, ByVal TotalAmount As Decimal) As MobMoneyReportRow
            Dim rowMobMoneyReportRow As MobMoneyReportRow = CType(Me.NewRow,MobMoneyReportRow)
            Dim columnValuesArray() As Object = New Object() {TransDate, VoucherNumber, SenderName, ReceiverName, AcountNo, BankName, PhoneNo, TransAmount, Charges, TotalAmount}
            rowMobMoneyReportRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowMobMoneyReportRow)
            Return rowMobMoneyReportRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MobMoneyReportDataTable = CType(MyBase.Clone,MobMoneyReportDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MobMoneyReportDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTransDate = MyBase.Columns("TransDate")
            Me.columnVoucherNumber = MyBase.Columns("VoucherNumber")
            Me.columnSenderName = MyBase.Columns("SenderName")
            Me.columnReceiverName = MyBase.Columns("ReceiverName")
            Me.columnAcountNo = MyBase.Columns("AcountNo")
            Me.columnBankName = MyBase.Columns("BankName")
            Me.columnPhoneNo = MyBase.Columns("PhoneNo")
            Me.columnTransAmount = MyBase.Columns("TransAmount")
            Me.columnCharges = MyBase.Columns("Charges")
            Me.columnTotalAmount = MyBase.Columns("TotalAmount")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTransDate = New Global.System.Data.DataColumn("TransDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransDate)
            Me.columnVoucherNumber = New Global.System.Data.DataColumn("VoucherNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoucherNumber)
            Me.columnSenderName = New Global.System.Data.DataColumn("SenderName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSenderName)
            Me.columnReceiverName = New Global.System.Data.DataColumn("ReceiverName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceiverName)
            Me.columnAcountNo = New Global.System.Data.DataColumn("AcountNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcountNo)
            Me.columnBankName = New Global.System.Data.DataColumn("BankName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankName)
            Me.columnPhoneNo = New Global.System.Data.DataColumn("PhoneNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoneNo)
            Me.columnTransAmount = New Global.System.Data.DataColumn("TransAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransAmount)
            Me.columnCharges = New Global.System.Data.DataColumn("Charges", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCharges)
            Me.columnTotalAmount = New Global.System.Data.DataColumn("TotalAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalAmount)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewMobMoneyReportRow() As MobMoneyReportRow
            Return CType(Me.NewRow,MobMoneyReportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MobMoneyReportRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MobMoneyReportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.MobMoneyReportRowChangedEvent) Is Nothing) Then
                RaiseEvent MobMoneyReportRowChanged(Me, New MobMoneyReportRowChangeEvent(CType(e.Row,MobMoneyReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.MobMoneyReportRowChangingEvent) Is Nothing) Then
                RaiseEvent MobMoneyReportRowChanging(Me, New MobMoneyReportRowChangeEvent(CType(e.Row,MobMoneyReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.MobMoneyReportRowDeletedEvent) Is Nothing) Then
                RaiseEvent MobMoneyReportRowDeleted(Me, New MobMoneyReportRowChangeEvent(CType(e.Row,MobMoneyReportRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
