'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("ARPDataset"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class ARPDataset
    Inherits Global.System.Data.DataSet
    
    Private tableCompanyName As CompanyNameDataTable
    
    Private tableSalesReport As SalesReportDataTable
    
    Private tableDepreciationSchedule As DepreciationScheduleDataTable
    
    Private tableMobMoneyReport As MobMoneyReportDataTable
    
    Private tableCustomerTransactions As CustomerTransactionsDataTable
    
    Private tableDBCRNoteHead As DBCRNoteHeadDataTable
    
    Private tableDBCRNote As DBCRNoteDataTable
    
    Private tableSalesSummary As SalesSummaryDataTable
    
    Private tableSalesAnalysis As SalesAnalysisDataTable
    
    Private tableSalesAnalysisHead As SalesAnalysisHeadDataTable
    
    Private tableMaterialAnalysis As MaterialAnalysisDataTable
    
    Private tableWBCustomerDiscount As WBCustomerDiscountDataTable
    
    Private tableCoyName As CoyNameDataTable
    
    Private tableCustomerBalances As CustomerBalancesDataTable
    
    Private tableInvoiceReport As InvoiceReportDataTable
    
    Private tableDebtorsList As DebtorsListDataTable
    
    Private tableCustomersList As CustomersListDataTable
    
    Private tableDebtorsPayment As DebtorsPaymentDataTable
    
    Private tableItemByProduct As ItemByProductDataTable
    
    Private tableVATAnalysisReport As VATAnalysisReportDataTable
    
    Private tableSalesSumByDates As SalesSumByDatesDataTable
    
    Private tableSalesSumByDatesHead As SalesSumByDatesHeadDataTable
    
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
            If (Not (ds.Tables("SalesReport")) Is Nothing) Then
                MyBase.Tables.Add(New SalesReportDataTable(ds.Tables("SalesReport")))
            End If
            If (Not (ds.Tables("DepreciationSchedule")) Is Nothing) Then
                MyBase.Tables.Add(New DepreciationScheduleDataTable(ds.Tables("DepreciationSchedule")))
            End If
            If (Not (ds.Tables("MobMoneyReport")) Is Nothing) Then
                MyBase.Tables.Add(New MobMoneyReportDataTable(ds.Tables("MobMoneyReport")))
            End If
            If (Not (ds.Tables("CustomerTransactions")) Is Nothing) Then
                MyBase.Tables.Add(New CustomerTransactionsDataTable(ds.Tables("CustomerTransactions")))
            End If
            If (Not (ds.Tables("DBCRNoteHead")) Is Nothing) Then
                MyBase.Tables.Add(New DBCRNoteHeadDataTable(ds.Tables("DBCRNoteHead")))
            End If
            If (Not (ds.Tables("DBCRNote")) Is Nothing) Then
                MyBase.Tables.Add(New DBCRNoteDataTable(ds.Tables("DBCRNote")))
            End If
            If (Not (ds.Tables("SalesSummary")) Is Nothing) Then
                MyBase.Tables.Add(New SalesSummaryDataTable(ds.Tables("SalesSummary")))
            End If
            If (Not (ds.Tables("SalesAnalysis")) Is Nothing) Then
                MyBase.Tables.Add(New SalesAnalysisDataTable(ds.Tables("SalesAnalysis")))
            End If
            If (Not (ds.Tables("SalesAnalysisHead")) Is Nothing) Then
                MyBase.Tables.Add(New SalesAnalysisHeadDataTable(ds.Tables("SalesAnalysisHead")))
            End If
            If (Not (ds.Tables("MaterialAnalysis")) Is Nothing) Then
                MyBase.Tables.Add(New MaterialAnalysisDataTable(ds.Tables("MaterialAnalysis")))
            End If
            If (Not (ds.Tables("WBCustomerDiscount")) Is Nothing) Then
                MyBase.Tables.Add(New WBCustomerDiscountDataTable(ds.Tables("WBCustomerDiscount")))
            End If
            If (Not (ds.Tables("CoyName")) Is Nothing) Then
                MyBase.Tables.Add(New CoyNameDataTable(ds.Tables("CoyName")))
            End If
            If (Not (ds.Tables("CustomerBalances")) Is Nothing) Then
                MyBase.Tables.Add(New CustomerBalancesDataTable(ds.Tables("CustomerBalances")))
            End If
            If (Not (ds.Tables("InvoiceReport")) Is Nothing) Then
                MyBase.Tables.Add(New InvoiceReportDataTable(ds.Tables("InvoiceReport")))
            End If
            If (Not (ds.Tables("DebtorsList")) Is Nothing) Then
                MyBase.Tables.Add(New DebtorsListDataTable(ds.Tables("DebtorsList")))
            End If
            If (Not (ds.Tables("CustomersList")) Is Nothing) Then
                MyBase.Tables.Add(New CustomersListDataTable(ds.Tables("CustomersList")))
            End If
            If (Not (ds.Tables("DebtorsPayment")) Is Nothing) Then
                MyBase.Tables.Add(New DebtorsPaymentDataTable(ds.Tables("DebtorsPayment")))
            End If
            If (Not (ds.Tables("ItemByProduct")) Is Nothing) Then
                MyBase.Tables.Add(New ItemByProductDataTable(ds.Tables("ItemByProduct")))
            End If
            If (Not (ds.Tables("VATAnalysisReport")) Is Nothing) Then
                MyBase.Tables.Add(New VATAnalysisReportDataTable(ds.Tables("VATAnalysisReport")))
            End If
            If (Not (ds.Tables("SalesSumByDates")) Is Nothing) Then
                MyBase.Tables.Add(New SalesSumByDatesDataTable(ds.Tables("SalesSumByDates")))
            End If
            If (Not (ds.Tables("SalesSumByDatesHead")) Is Nothing) Then
                MyBase.Tables.Add(New SalesSumByDatesHeadDataTable(ds.Tables("SalesSumByDatesHead")))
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
    Public ReadOnly Property SalesReport() As SalesReportDataTable
        Get
            Return Me.tableSalesReport
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DepreciationSchedule() As DepreciationScheduleDataTable
        Get
            Return Me.tableDepreciationSchedule
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MobMoneyReport() As MobMoneyReportDataTable
        Get
            Return Me.tableMobMoneyReport
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CustomerTransactions() As CustomerTransactionsDataTable
        Get
            Return Me.tableCustomerTransactions
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DBCRNoteHead() As DBCRNoteHeadDataTable
        Get
            Return Me.tableDBCRNoteHead
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DBCRNote() As DBCRNoteDataTable
        Get
            Return Me.tableDBCRNote
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SalesSummary() As SalesSummaryDataTable
        Get
            Return Me.tableSalesSummary
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SalesAnalysis() As SalesAnalysisDataTable
        Get
            Return Me.tableSalesAnalysis
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SalesAnalysisHead() As SalesAnalysisHeadDataTable
        Get
            Return Me.tableSalesAnalysisHead
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MaterialAnalysis() As MaterialAnalysisDataTable
        Get
            Return Me.tableMaterialAnalysis
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property WBCustomerDiscount() As WBCustomerDiscountDataTable
        Get
            Return Me.tableWBCustomerDiscount
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CoyName() As CoyNameDataTable
        Get
            Return Me.tableCoyName
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CustomerBalances() As CustomerBalancesDataTable
        Get
            Return Me.tableCustomerBalances
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property InvoiceReport() As InvoiceReportDataTable
        Get
            Return Me.tableInvoiceReport
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DebtorsList() As DebtorsListDataTable
        Get
            Return Me.tableDebtorsList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CustomersList() As CustomersListDataTable
        Get
            Return Me.tableCustomersList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DebtorsPayment() As DebtorsPaymentDataTable
        Get
            Return Me.tableDebtorsPayment
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ItemByProduct() As ItemByProductDataTable
        Get
            Return Me.tableItemByProduct
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property VATAnalysisReport() As VATAnalysisReportDataTable
        Get
            Return Me.tableVATAnalysisReport
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SalesSumByDates() As SalesSumByDatesDataTable
        Get
            Return Me.tableSalesSumByDates
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SalesSumByDatesHead() As SalesSumByDatesHeadDataTable
        Get
            Return Me.tableSalesSumByDatesHead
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
        Dim cln As ARPDataset = CType(MyBase.Clone,ARPDataset)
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
            If (Not (ds.Tables("SalesReport")) Is Nothing) Then
                MyBase.Tables.Add(New SalesReportDataTable(ds.Tables("SalesReport")))
            End If
            If (Not (ds.Tables("DepreciationSchedule")) Is Nothing) Then
                MyBase.Tables.Add(New DepreciationScheduleDataTable(ds.Tables("DepreciationSchedule")))
            End If
            If (Not (ds.Tables("MobMoneyReport")) Is Nothing) Then
                MyBase.Tables.Add(New MobMoneyReportDataTable(ds.Tables("MobMoneyReport")))
            End If
            If (Not (ds.Tables("CustomerTransactions")) Is Nothing) Then
                MyBase.Tables.Add(New CustomerTransactionsDataTable(ds.Tables("CustomerTransactions")))
            End If
            If (Not (ds.Tables("DBCRNoteHead")) Is Nothing) Then
                MyBase.Tables.Add(New DBCRNoteHeadDataTable(ds.Tables("DBCRNoteHead")))
            End If
            If (Not (ds.Tables("DBCRNote")) Is Nothing) Then
                MyBase.Tables.Add(New DBCRNoteDataTable(ds.Tables("DBCRNote")))
            End If
            If (Not (ds.Tables("SalesSummary")) Is Nothing) Then
                MyBase.Tables.Add(New SalesSummaryDataTable(ds.Tables("SalesSummary")))
            End If
            If (Not (ds.Tables("SalesAnalysis")) Is Nothing) Then
                MyBase.Tables.Add(New SalesAnalysisDataTable(ds.Tables("SalesAnalysis")))
            End If
            If (Not (ds.Tables("SalesAnalysisHead")) Is Nothing) Then
                MyBase.Tables.Add(New SalesAnalysisHeadDataTable(ds.Tables("SalesAnalysisHead")))
            End If
            If (Not (ds.Tables("MaterialAnalysis")) Is Nothing) Then
                MyBase.Tables.Add(New MaterialAnalysisDataTable(ds.Tables("MaterialAnalysis")))
            End If
            If (Not (ds.Tables("WBCustomerDiscount")) Is Nothing) Then
                MyBase.Tables.Add(New WBCustomerDiscountDataTable(ds.Tables("WBCustomerDiscount")))
            End If
            If (Not (ds.Tables("CoyName")) Is Nothing) Then
                MyBase.Tables.Add(New CoyNameDataTable(ds.Tables("CoyName")))
            End If
            If (Not (ds.Tables("CustomerBalances")) Is Nothing) Then
                MyBase.Tables.Add(New CustomerBalancesDataTable(ds.Tables("CustomerBalances")))
            End If
            If (Not (ds.Tables("InvoiceReport")) Is Nothing) Then
                MyBase.Tables.Add(New InvoiceReportDataTable(ds.Tables("InvoiceReport")))
            End If
            If (Not (ds.Tables("DebtorsList")) Is Nothing) Then
                MyBase.Tables.Add(New DebtorsListDataTable(ds.Tables("DebtorsList")))
            End If
            If (Not (ds.Tables("CustomersList")) Is Nothing) Then
                MyBase.Tables.Add(New CustomersListDataTable(ds.Tables("CustomersList")))
            End If
            If (Not (ds.Tables("DebtorsPayment")) Is Nothing) Then
                MyBase.Tables.Add(New DebtorsPaymentDataTable(ds.Tables("DebtorsPayment")))
            End If
            If (Not (ds.Tables("ItemByProduct")) Is Nothing) Then
                MyBase.Tables.Add(New ItemByProductDataTable(ds.Tables("ItemByProduct")))
            End If
            If (Not (ds.Tables("VATAnalysisReport")) Is Nothing) Then
                MyBase.Tables.Add(New VATAnalysisReportDataTable(ds.Tables("VATAnalysisReport")))
            End If
            If (Not (ds.Tables("SalesSumByDates")) Is Nothing) Then
                MyBase.Tables.Add(New SalesSumByDatesDataTable(ds.Tables("SalesSumByDates")))
            End If
            If (Not (ds.Tables("SalesSumByDatesHead")) Is Nothing) Then
                MyBase.Tables.Add(New SalesSumByDatesHeadDataTable(ds.Tables("SalesSumByDatesHead")))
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
        Me.tableSalesReport = CType(MyBase.Tables("SalesReport"),SalesReportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSalesReport) Is Nothing) Then
                Me.tableSalesReport.InitVars
            End If
        End If
        Me.tableDepreciationSchedule = CType(MyBase.Tables("DepreciationSchedule"),DepreciationScheduleDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDepreciationSchedule) Is Nothing) Then
                Me.tableDepreciationSchedule.InitVars
            End If
        End If
        Me.tableMobMoneyReport = CType(MyBase.Tables("MobMoneyReport"),MobMoneyReportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMobMoneyReport) Is Nothing) Then
                Me.tableMobMoneyReport.InitVars
            End If
        End If
        Me.tableCustomerTransactions = CType(MyBase.Tables("CustomerTransactions"),CustomerTransactionsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCustomerTransactions) Is Nothing) Then
                Me.tableCustomerTransactions.InitVars
            End If
        End If
        Me.tableDBCRNoteHead = CType(MyBase.Tables("DBCRNoteHead"),DBCRNoteHeadDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDBCRNoteHead) Is Nothing) Then
                Me.tableDBCRNoteHead.InitVars
            End If
        End If
        Me.tableDBCRNote = CType(MyBase.Tables("DBCRNote"),DBCRNoteDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDBCRNote) Is Nothing) Then
                Me.tableDBCRNote.InitVars
            End If
        End If
        Me.tableSalesSummary = CType(MyBase.Tables("SalesSummary"),SalesSummaryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSalesSummary) Is Nothing) Then
                Me.tableSalesSummary.InitVars
            End If
        End If
        Me.tableSalesAnalysis = CType(MyBase.Tables("SalesAnalysis"),SalesAnalysisDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSalesAnalysis) Is Nothing) Then
                Me.tableSalesAnalysis.InitVars
            End If
        End If
        Me.tableSalesAnalysisHead = CType(MyBase.Tables("SalesAnalysisHead"),SalesAnalysisHeadDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSalesAnalysisHead) Is Nothing) Then
                Me.tableSalesAnalysisHead.InitVars
            End If
        End If
        Me.tableMaterialAnalysis = CType(MyBase.Tables("MaterialAnalysis"),MaterialAnalysisDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMaterialAnalysis) Is Nothing) Then
                Me.tableMaterialAnalysis.InitVars
            End If
        End If
        Me.tableWBCustomerDiscount = CType(MyBase.Tables("WBCustomerDiscount"),WBCustomerDiscountDataTable)
        If (initTable = true) Then
            If (Not (Me.tableWBCustomerDiscount) Is Nothing) Then
                Me.tableWBCustomerDiscount.InitVars
            End If
        End If
        Me.tableCoyName = CType(MyBase.Tables("CoyName"),CoyNameDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCoyName) Is Nothing) Then
                Me.tableCoyName.InitVars
            End If
        End If
        Me.tableCustomerBalances = CType(MyBase.Tables("CustomerBalances"),CustomerBalancesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCustomerBalances) Is Nothing) Then
                Me.tableCustomerBalances.InitVars
            End If
        End If
        Me.tableInvoiceReport = CType(MyBase.Tables("InvoiceReport"),InvoiceReportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInvoiceReport) Is Nothing) Then
                Me.tableInvoiceReport.InitVars
            End If
        End If
        Me.tableDebtorsList = CType(MyBase.Tables("DebtorsList"),DebtorsListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDebtorsList) Is Nothing) Then
                Me.tableDebtorsList.InitVars
            End If
        End If
        Me.tableCustomersList = CType(MyBase.Tables("CustomersList"),CustomersListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCustomersList) Is Nothing) Then
                Me.tableCustomersList.InitVars
            End If
        End If
        Me.tableDebtorsPayment = CType(MyBase.Tables("DebtorsPayment"),DebtorsPaymentDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDebtorsPayment) Is Nothing) Then
                Me.tableDebtorsPayment.InitVars
            End If
        End If
        Me.tableItemByProduct = CType(MyBase.Tables("ItemByProduct"),ItemByProductDataTable)
        If (initTable = true) Then
            If (Not (Me.tableItemByProduct) Is Nothing) Then
                Me.tableItemByProduct.InitVars
            End If
        End If
        Me.tableVATAnalysisReport = CType(MyBase.Tables("VATAnalysisReport"),VATAnalysisReportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableVATAnalysisReport) Is Nothing) Then
                Me.tableVATAnalysisReport.InitVars
            End If
        End If
        Me.tableSalesSumByDates = CType(MyBase.Tables("SalesSumByDates"),SalesSumByDatesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSalesSumByDates) Is Nothing) Then
                Me.tableSalesSumByDates.InitVars
            End If
        End If
        Me.tableSalesSumByDatesHead = CType(MyBase.Tables("SalesSumByDatesHead"),SalesSumByDatesHeadDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSalesSumByDatesHead) Is Nothing) Then
                Me.tableSalesSumByDatesHead.InitVars
            End If
        End If
    End Sub
    
End Class
