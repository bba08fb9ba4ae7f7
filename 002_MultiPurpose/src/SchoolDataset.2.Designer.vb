Partial Public Class SchoolDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RptResultDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.RptResultRowDeletedEvent) Is Nothing) Then
                RaiseEvent RptResultRowDeleted(Me, New RptResultRowChangeEvent(CType(e.Row,RptResultRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.RptResultRowDeletingEvent) Is Nothing) Then
                RaiseEvent RptResultRowDeleting(Me, New RptResultRowChangeEvent(CType(e.Row,RptResultRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRptResultRow(ByVal row As RptResultRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As SchoolDataset = New SchoolDataset()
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
            attribute2.FixedValue = "RptResultDataTable"
            type.Attributes.Add(attribute2)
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
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class RptResultHeadingDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnadmin_no As Global.System.Data.DataColumn
        
        Private columnterm As Global.System.Data.DataColumn
        
        Private columnst_name As Global.System.Data.DataColumn
        
        Private columnclass As Global.System.Data.DataColumn
        
        Private columnaverage As Global.System.Data.DataColumn
        
        Private columntotal_no As Global.System.Data.DataColumn
        
        Private columnpositions As Global.System.Data.DataColumn
        
        Private columnschname As Global.System.Data.DataColumn
        
        Private columnSessionYear As Global.System.Data.DataColumn
        
        Private columnTeachersComment As Global.System.Data.DataColumn
        
        Private columnHeadComment As Global.System.Data.DataColumn
        
        Private columnNoOfSubjects As Global.System.Data.DataColumn
        
        Private columnAddress As Global.System.Data.DataColumn
        
        Private columnTel As Global.System.Data.DataColumn
        
        Private columnCaRed As Global.System.Data.DataColumn
        
        Private columnExamRed As Global.System.Data.DataColumn
        
        Private columnTotalRed As Global.System.Data.DataColumn
        
        Private columnSex As Global.System.Data.DataColumn
        
        Private columnAge As Global.System.Data.DataColumn
        
        Private columnschAddress As Global.System.Data.DataColumn
        
        Private columnSchInfo As Global.System.Data.DataColumn
        
        Private columnSchLogo As Global.System.Data.DataColumn
        
        Private columnContAssCaption As Global.System.Data.DataColumn
        
        Private columnStudImage As Global.System.Data.DataColumn
        
        Private columnHousemasterComment As Global.System.Data.DataColumn
        
        Private columnSportCmt As Global.System.Data.DataColumn
        
        Private columnHandlingTool As Global.System.Data.DataColumn
        
        Private columnMusical As Global.System.Data.DataColumn
        
        Private columnPunctuality As Global.System.Data.DataColumn
        
        Private columnAttPresent As Global.System.Data.DataColumn
        
        Private columnAttAbsent As Global.System.Data.DataColumn
        
        Private columnAttTotal As Global.System.Data.DataColumn
        
        Private columnNextTermBegins As Global.System.Data.DataColumn
        
        Private columnNextTermEnds As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "RptResultHeading"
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
        Public ReadOnly Property termColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnterm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property st_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnst_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property classColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnclass
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property averageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnaverage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property total_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntotal_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property positionsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpositions
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property schnameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnschname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SessionYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSessionYear
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TeachersCommentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTeachersComment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HeadCommentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHeadComment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NoOfSubjectsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoOfSubjects
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CaRedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCaRed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExamRedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExamRed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalRedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalRed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSex
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property schAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnschAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SchInfoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSchInfo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SchLogoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSchLogo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContAssCaptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContAssCaption
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StudImageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStudImage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HousemasterCommentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHousemasterComment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SportCmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSportCmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HandlingToolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHandlingTool
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MusicalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMusical
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PunctualityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPunctuality
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AttPresentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAttPresent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AttAbsentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAttAbsent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AttTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAttTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NextTermBeginsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNextTermBegins
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NextTermEndsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNextTermEnds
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As RptResultHeadingRow
            Get
                Return CType(Me.Rows(index),RptResultHeadingRow)
            End Get
        End Property
        
        Public Event RptResultHeadingRowChanging As RptResultHeadingRowChangeEventHandler
        
        Public Event RptResultHeadingRowChanged As RptResultHeadingRowChangeEventHandler
        
        Public Event RptResultHeadingRowDeleting As RptResultHeadingRowChangeEventHandler
        
        Public Event RptResultHeadingRowDeleted As RptResultHeadingRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddRptResultHeadingRow(ByVal row As RptResultHeadingRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddRptResultHeadingRow( _
                    ByVal admin_no As String,  _
                    ByVal term As String,  _
                    ByVal st_name As String,  _
                    ByVal _class As String,  _
                    ByVal average As Double,  _
                    ByVal total_no As String,  _
                    ByVal positions As String,  _
                    ByVal schname As String,  _
                    ByVal SessionYear As String,  _
                    ByVal TeachersComment As String,  _
                    ByVal HeadComment As String,  _
                    ByVal NoOfSubjects As String,  _
                    ByVal Address As String,  _
                    ByVal Tel As String,  _
                    ByVal CaRed As Double,  _
                    ByVal ExamRed As Double,  _
                    ByVal TotalRed As Double,  _
                    ByVal Sex As String,  _
                    ByVal Age As String,  _
                    ByVal schAddress As String,  _
                    ByVal SchInfo As String,  _
                    ByVal SchLogo() As Byte,  _
                    ByVal ContAssCaption As String,  _
                    ByVal StudImage() As Byte,  _
                    ByVal HousemasterComment As String,  _
                    ByVal SportCmt As String,  _
                    ByVal HandlingTool As String,  _
                    ByVal Musical As String,  _
                    ByVal Punctuality As String,  _
                    ByVal AttPresent As String,  _
                    ByVal AttAbsent As String,  _
                    ByVal AttTotal As String,  _
                    ByVal NextTermBegins As String,  _
                    ByVal NextTermEnds As String) As RptResultHeadingRow
            Dim rowRptResultHeadingRow As RptResultHeadingRow = CType(Me.NewRow,RptResultHeadingRow)
            Dim columnValuesArray() As Object = New Object() {admin_no, term, st_name, _class, average, total_no, positions, schname, SessionYear, TeachersComment, HeadComment, NoOfSubjects, Address, Tel, CaRed, ExamRed, TotalRed, Sex, Age, schAddress, SchInfo, SchLogo, ContAssCaption, StudImage, HousemasterComment, SportCmt, HandlingTool, Musical, Punctuality, AttPresent, AttAbsent, AttTotal, NextTermBegins, NextTermEnds}
            rowRptResultHeadingRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRptResultHeadingRow)
            Return rowRptResultHeadingRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RptResultHeadingDataTable = CType(MyBase.Clone,RptResultHeadingDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RptResultHeadingDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnadmin_no = MyBase.Columns("admin_no")
            Me.columnterm = MyBase.Columns("term")
            Me.columnst_name = MyBase.Columns("st_name")
            Me.columnclass = MyBase.Columns("class")
            Me.columnaverage = MyBase.Columns("average")
            Me.columntotal_no = MyBase.Columns("total_no")
            Me.columnpositions = MyBase.Columns("positions")
            Me.columnschname = MyBase.Columns("schname")
            Me.columnSessionYear = MyBase.Columns("SessionYear")
            Me.columnTeachersComment = MyBase.Columns("TeachersComment")
            Me.columnHeadComment = MyBase.Columns("HeadComment")
            Me.columnNoOfSubjects = MyBase.Columns("NoOfSubjects")
            Me.columnAddress = MyBase.Columns("Address")
            Me.columnTel = MyBase.Columns("Tel")
            Me.columnCaRed = MyBase.Columns("CaRed")
            Me.columnExamRed = MyBase.Columns("ExamRed")
            Me.columnTotalRed = MyBase.Columns("TotalRed")
            Me.columnSex = MyBase.Columns("Sex")
            Me.columnAge = MyBase.Columns("Age")
            Me.columnschAddress = MyBase.Columns("schAddress")
            Me.columnSchInfo = MyBase.Columns("SchInfo")
            Me.columnSchLogo = MyBase.Columns("SchLogo")
            Me.columnContAssCaption = MyBase.Columns("ContAssCaption")
            Me.columnStudImage = MyBase.Columns("StudImage")
            Me.columnHousemasterComment = MyBase.Columns("HousemasterComment")
            Me.columnSportCmt = MyBase.Columns("SportCmt")
            Me.columnHandlingTool = MyBase.Columns("HandlingTool")
            Me.columnMusical = MyBase.Columns("Musical")
            Me.columnPunctuality = MyBase.Columns("Punctuality")
            Me.columnAttPresent = MyBase.Columns("AttPresent")
            Me.columnAttAbsent = MyBase.Columns("AttAbsent")
            Me.columnAttTotal = MyBase.Columns("AttTotal")
            Me.columnNextTermBegins = MyBase.Columns("NextTermBegins")
            Me.columnNextTermEnds = MyBase.Columns("NextTermEnds")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnadmin_no = New Global.System.Data.DataColumn("admin_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnadmin_no)
            Me.columnterm = New Global.System.Data.DataColumn("term", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnterm)
            Me.columnst_name = New Global.System.Data.DataColumn("st_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnst_name)
            Me.columnclass = New Global.System.Data.DataColumn("class", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnclass.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "classColumn")
            Me.columnclass.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnclass")
            Me.columnclass.ExtendedProperties.Add("Generator_UserColumnName", "class")
            MyBase.Columns.Add(Me.columnclass)
            Me.columnaverage = New Global.System.Data.DataColumn("average", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaverage)
            Me.columntotal_no = New Global.System.Data.DataColumn("total_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotal_no)
            Me.columnpositions = New Global.System.Data.DataColumn("positions", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpositions)
            Me.columnschname = New Global.System.Data.DataColumn("schname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnschname)
            Me.columnSessionYear = New Global.System.Data.DataColumn("SessionYear", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSessionYear)
            Me.columnTeachersComment = New Global.System.Data.DataColumn("TeachersComment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTeachersComment)
            Me.columnHeadComment = New Global.System.Data.DataColumn("HeadComment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeadComment)
            Me.columnNoOfSubjects = New Global.System.Data.DataColumn("NoOfSubjects", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoOfSubjects)
            Me.columnAddress = New Global.System.Data.DataColumn("Address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress)
            Me.columnTel = New Global.System.Data.DataColumn("Tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTel)
            Me.columnCaRed = New Global.System.Data.DataColumn("CaRed", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaRed)
            Me.columnExamRed = New Global.System.Data.DataColumn("ExamRed", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExamRed)
            Me.columnTotalRed = New Global.System.Data.DataColumn("TotalRed", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalRed)
            Me.columnSex = New Global.System.Data.DataColumn("Sex", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSex)
            Me.columnAge = New Global.System.Data.DataColumn("Age", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge)
            Me.columnschAddress = New Global.System.Data.DataColumn("schAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnschAddress)
            Me.columnSchInfo = New Global.System.Data.DataColumn("SchInfo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSchInfo)
            Me.columnSchLogo = New Global.System.Data.DataColumn("SchLogo", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSchLogo)
            Me.columnContAssCaption = New Global.System.Data.DataColumn("ContAssCaption", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContAssCaption)
            Me.columnStudImage = New Global.System.Data.DataColumn("StudImage", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStudImage)
            Me.columnHousemasterComment = New Global.System.Data.DataColumn("HousemasterComment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHousemasterComment)
            Me.columnSportCmt = New Global.System.Data.DataColumn("SportCmt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSportCmt)
            Me.columnHandlingTool = New Global.System.Data.DataColumn("HandlingTool", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHandlingTool)
            Me.columnMusical = New Global.System.Data.DataColumn("Musical", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMusical)
            Me.columnPunctuality = New Global.System.Data.DataColumn("Punctuality", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPunctuality)
            Me.columnAttPresent = New Global.System.Data.DataColumn("AttPresent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAttPresent)
            Me.columnAttAbsent = New Global.System.Data.DataColumn("AttAbsent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAttAbsent)
            Me.columnAttTotal = New Global.System.Data.DataColumn("AttTotal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAttTotal)
            Me.columnNextTermBegins = New Global.System.Data.DataColumn("NextTermBegins", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNextTermBegins)
            Me.columnNextTermEnds = New Global.System.Data.DataColumn("NextTermEnds", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNextTermEnds)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewRptResultHeadingRow() As RptResultHeadingRow
            Return CType(Me.NewRow,RptResultHeadingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RptResultHeadingRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RptResultHeadingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.RptResultHeadingRowChangedEvent) Is Nothing) Then
                RaiseEvent RptResultHeadingRowChanged(Me, New RptResultHeadingRowChangeEvent(CType(e.Row,RptResultHeadingRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.RptResultHeadingRowChangingEvent) Is Nothing) Then
                RaiseEvent RptResultHeadingRowChanging(Me, New RptResultHeadingRowChangeEvent(CType(e.Row,RptResultHeadingRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.RptResultHeadingRowDeletedEvent) Is Nothing) Then
                RaiseEvent RptResultHeadingRowDeleted(Me, New RptResultHeadingRowChangeEvent(CType(e.Row,RptResultHeadingRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
