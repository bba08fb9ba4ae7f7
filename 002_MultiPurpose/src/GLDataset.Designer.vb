'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("GLDataset"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class GLDataset
    Inherits Global.System.Data.DataSet
    
    Private tableChartOfAccount As ChartOfAccountDataTable
    
    Private tablePayments As PaymentsDataTable
    
    Private tablePaymentHead As PaymentHeadDataTable
    
    Private tableCompanyName As CompanyNameDataTable
    
    Private tablePaymentList As PaymentListDataTable
    
    Private tableGlTransactions As GlTransactionsDataTable
    
    Private tableJournalVoucherList As JournalVoucherListDataTable
    
    Private tableFinancialStatement As FinancialStatementDataTable
    
    Private tableTrialBalanceReport As TrialBalanceReportDataTable
    
    Private tableBankReconciliation As BankReconciliationDataTable
    
    Private tableReceiptHeading As ReceiptHeadingDataTable
    
    Private tableReceipts As ReceiptsDataTable
    
    Private tableSalesHead As SalesHeadDataTable
    
    Private tableSales As SalesDataTable
    
    Private tableCostingHead As CostingHeadDataTable
    
    Private tableCosting As CostingDataTable
    
    Private tableWeightBillHead As WeightBillHeadDataTable
    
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
            If (Not (ds.Tables("ChartOfAccount")) Is Nothing) Then
                MyBase.Tables.Add(New ChartOfAccountDataTable(ds.Tables("ChartOfAccount")))
            End If
            If (Not (ds.Tables("Payments")) Is Nothing) Then
                MyBase.Tables.Add(New PaymentsDataTable(ds.Tables("Payments")))
            End If
            If (Not (ds.Tables("PaymentHead")) Is Nothing) Then
                MyBase.Tables.Add(New PaymentHeadDataTable(ds.Tables("PaymentHead")))
            End If
            If (Not (ds.Tables("CompanyName")) Is Nothing) Then
                MyBase.Tables.Add(New CompanyNameDataTable(ds.Tables("CompanyName")))
            End If
            If (Not (ds.Tables("PaymentList")) Is Nothing) Then
                MyBase.Tables.Add(New PaymentListDataTable(ds.Tables("PaymentList")))
            End If
            If (Not (ds.Tables("GlTransactions")) Is Nothing) Then
                MyBase.Tables.Add(New GlTransactionsDataTable(ds.Tables("GlTransactions")))
            End If
            If (Not (ds.Tables("JournalVoucherList")) Is Nothing) Then
                MyBase.Tables.Add(New JournalVoucherListDataTable(ds.Tables("JournalVoucherList")))
            End If
            If (Not (ds.Tables("FinancialStatement")) Is Nothing) Then
                MyBase.Tables.Add(New FinancialStatementDataTable(ds.Tables("FinancialStatement")))
            End If
            If (Not (ds.Tables("TrialBalanceReport")) Is Nothing) Then
                MyBase.Tables.Add(New TrialBalanceReportDataTable(ds.Tables("TrialBalanceReport")))
            End If
            If (Not (ds.Tables("BankReconciliation")) Is Nothing) Then
                MyBase.Tables.Add(New BankReconciliationDataTable(ds.Tables("BankReconciliation")))
            End If
            If (Not (ds.Tables("ReceiptHeading")) Is Nothing) Then
                MyBase.Tables.Add(New ReceiptHeadingDataTable(ds.Tables("ReceiptHeading")))
            End If
            If (Not (ds.Tables("Receipts")) Is Nothing) Then
                MyBase.Tables.Add(New ReceiptsDataTable(ds.Tables("Receipts")))
            End If
            If (Not (ds.Tables("SalesHead")) Is Nothing) Then
                MyBase.Tables.Add(New SalesHeadDataTable(ds.Tables("SalesHead")))
            End If
            If (Not (ds.Tables("Sales")) Is Nothing) Then
                MyBase.Tables.Add(New SalesDataTable(ds.Tables("Sales")))
            End If
            If (Not (ds.Tables("CostingHead")) Is Nothing) Then
                MyBase.Tables.Add(New CostingHeadDataTable(ds.Tables("CostingHead")))
            End If
            If (Not (ds.Tables("Costing")) Is Nothing) Then
                MyBase.Tables.Add(New CostingDataTable(ds.Tables("Costing")))
            End If
            If (Not (ds.Tables("WeightBillHead")) Is Nothing) Then
                MyBase.Tables.Add(New WeightBillHeadDataTable(ds.Tables("WeightBillHead")))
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
    Public ReadOnly Property ChartOfAccount() As ChartOfAccountDataTable
        Get
            Return Me.tableChartOfAccount
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Payments() As PaymentsDataTable
        Get
            Return Me.tablePayments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PaymentHead() As PaymentHeadDataTable
        Get
            Return Me.tablePaymentHead
        End Get
    End Property
    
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
    Public ReadOnly Property PaymentList() As PaymentListDataTable
        Get
            Return Me.tablePaymentList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property GlTransactions() As GlTransactionsDataTable
        Get
            Return Me.tableGlTransactions
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property JournalVoucherList() As JournalVoucherListDataTable
        Get
            Return Me.tableJournalVoucherList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FinancialStatement() As FinancialStatementDataTable
        Get
            Return Me.tableFinancialStatement
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TrialBalanceReport() As TrialBalanceReportDataTable
        Get
            Return Me.tableTrialBalanceReport
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BankReconciliation() As BankReconciliationDataTable
        Get
            Return Me.tableBankReconciliation
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ReceiptHeading() As ReceiptHeadingDataTable
        Get
            Return Me.tableReceiptHeading
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Receipts() As ReceiptsDataTable
        Get
            Return Me.tableReceipts
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SalesHead() As SalesHeadDataTable
        Get
            Return Me.tableSalesHead
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Sales() As SalesDataTable
        Get
            Return Me.tableSales
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CostingHead() As CostingHeadDataTable
        Get
            Return Me.tableCostingHead
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Costing() As CostingDataTable
        Get
            Return Me.tableCosting
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property WeightBillHead() As WeightBillHeadDataTable
        Get
            Return Me.tableWeightBillHead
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
        Dim cln As GLDataset = CType(MyBase.Clone,GLDataset)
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
            If (Not (ds.Tables("ChartOfAccount")) Is Nothing) Then
                MyBase.Tables.Add(New ChartOfAccountDataTable(ds.Tables("ChartOfAccount")))
            End If
            If (Not (ds.Tables("Payments")) Is Nothing) Then
                MyBase.Tables.Add(New PaymentsDataTable(ds.Tables("Payments")))
            End If
            If (Not (ds.Tables("PaymentHead")) Is Nothing) Then
                MyBase.Tables.Add(New PaymentHeadDataTable(ds.Tables("PaymentHead")))
            End If
            If (Not (ds.Tables("CompanyName")) Is Nothing) Then
                MyBase.Tables.Add(New CompanyNameDataTable(ds.Tables("CompanyName")))
            End If
            If (Not (ds.Tables("PaymentList")) Is Nothing) Then
                MyBase.Tables.Add(New PaymentListDataTable(ds.Tables("PaymentList")))
            End If
            If (Not (ds.Tables("GlTransactions")) Is Nothing) Then
                MyBase.Tables.Add(New GlTransactionsDataTable(ds.Tables("GlTransactions")))
            End If
            If (Not (ds.Tables("JournalVoucherList")) Is Nothing) Then
                MyBase.Tables.Add(New JournalVoucherListDataTable(ds.Tables("JournalVoucherList")))
            End If
            If (Not (ds.Tables("FinancialStatement")) Is Nothing) Then
                MyBase.Tables.Add(New FinancialStatementDataTable(ds.Tables("FinancialStatement")))
            End If
            If (Not (ds.Tables("TrialBalanceReport")) Is Nothing) Then
                MyBase.Tables.Add(New TrialBalanceReportDataTable(ds.Tables("TrialBalanceReport")))
            End If
            If (Not (ds.Tables("BankReconciliation")) Is Nothing) Then
                MyBase.Tables.Add(New BankReconciliationDataTable(ds.Tables("BankReconciliation")))
            End If
            If (Not (ds.Tables("ReceiptHeading")) Is Nothing) Then
                MyBase.Tables.Add(New ReceiptHeadingDataTable(ds.Tables("ReceiptHeading")))
            End If
            If (Not (ds.Tables("Receipts")) Is Nothing) Then
                MyBase.Tables.Add(New ReceiptsDataTable(ds.Tables("Receipts")))
            End If
            If (Not (ds.Tables("SalesHead")) Is Nothing) Then
                MyBase.Tables.Add(New SalesHeadDataTable(ds.Tables("SalesHead")))
            End If
            If (Not (ds.Tables("Sales")) Is Nothing) Then
                MyBase.Tables.Add(New SalesDataTable(ds.Tables("Sales")))
            End If
            If (Not (ds.Tables("CostingHead")) Is Nothing) Then
                MyBase.Tables.Add(New CostingHeadDataTable(ds.Tables("CostingHead")))
            End If
            If (Not (ds.Tables("Costing")) Is Nothing) Then
                MyBase.Tables.Add(New CostingDataTable(ds.Tables("Costing")))
            End If
            If (Not (ds.Tables("WeightBillHead")) Is Nothing) Then
                MyBase.Tables.Add(New WeightBillHeadDataTable(ds.Tables("WeightBillHead")))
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
        Me.tableChartOfAccount = CType(MyBase.Tables("ChartOfAccount"),ChartOfAccountDataTable)
        If (initTable = true) Then
            If (Not (Me.tableChartOfAccount) Is Nothing) Then
                Me.tableChartOfAccount.InitVars
            End If
        End If
        Me.tablePayments = CType(MyBase.Tables("Payments"),PaymentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePayments) Is Nothing) Then
                Me.tablePayments.InitVars
            End If
        End If
        Me.tablePaymentHead = CType(MyBase.Tables("PaymentHead"),PaymentHeadDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePaymentHead) Is Nothing) Then
                Me.tablePaymentHead.InitVars
            End If
        End If
        Me.tableCompanyName = CType(MyBase.Tables("CompanyName"),CompanyNameDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCompanyName) Is Nothing) Then
                Me.tableCompanyName.InitVars
            End If
        End If
        Me.tablePaymentList = CType(MyBase.Tables("PaymentList"),PaymentListDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePaymentList) Is Nothing) Then
                Me.tablePaymentList.InitVars
            End If
        End If
        Me.tableGlTransactions = CType(MyBase.Tables("GlTransactions"),GlTransactionsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGlTransactions) Is Nothing) Then
                Me.tableGlTransactions.InitVars
            End If
        End If
        Me.tableJournalVoucherList = CType(MyBase.Tables("JournalVoucherList"),JournalVoucherListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableJournalVoucherList) Is Nothing) Then
                Me.tableJournalVoucherList.InitVars
            End If
        End If
        Me.tableFinancialStatement = CType(MyBase.Tables("FinancialStatement"),FinancialStatementDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFinancialStatement) Is Nothing) Then
                Me.tableFinancialStatement.InitVars
            End If
        End If
        Me.tableTrialBalanceReport = CType(MyBase.Tables("TrialBalanceReport"),TrialBalanceReportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTrialBalanceReport) Is Nothing) Then
                Me.tableTrialBalanceReport.InitVars
            End If
        End If
        Me.tableBankReconciliation = CType(MyBase.Tables("BankReconciliation"),BankReconciliationDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBankReconciliation) Is Nothing) Then
                Me.tableBankReconciliation.InitVars
            End If
        End If
        Me.tableReceiptHeading = CType(MyBase.Tables("ReceiptHeading"),ReceiptHeadingDataTable)
        If (initTable = true) Then
            If (Not (Me.tableReceiptHeading) Is Nothing) Then
                Me.tableReceiptHeading.InitVars
            End If
        End If
        Me.tableReceipts = CType(MyBase.Tables("Receipts"),ReceiptsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableReceipts) Is Nothing) Then
                Me.tableReceipts.InitVars
            End If
        End If
        Me.tableSalesHead = CType(MyBase.Tables("SalesHead"),SalesHeadDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSalesHead) Is Nothing) Then
                Me.tableSalesHead.InitVars
            End If
        End If
        Me.tableSales = CType(MyBase.Tables("Sales"),SalesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSales) Is Nothing) Then
                Me.tableSales.InitVars
            End If
        End If
        Me.tableCostingHead = CType(MyBase.Tables("CostingHead"),CostingHeadDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCostingHead) Is Nothing) Then
                Me.tableCostingHead.InitVars
            End If
        End If
        Me.tableCosting = CType(MyBase.Tables("Costing"),CostingDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCosting) Is Nothing) Then
                Me.tableCosting.InitVars
            End If
        End If
        Me.tableWeightBillHead = CType(MyBase.Tables("WeightBillHead"),WeightBillHeadDataTable)
        If (initTable = true) Then
            If (Not (Me.tableWeightBillHead) Is Nothing) Then
                Me.tableWeightBillHead.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "GLDataset"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/GLDataset.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableChartOfAccount = New ChartOfAccountDataTable()
        MyBase.Tables.Add(Me.tableChartOfAccount)
        Me.tablePayments = New PaymentsDataTable()
        MyBase.Tables.Add(Me.tablePayments)
        Me.tablePaymentHead = New PaymentHeadDataTable()
        MyBase.Tables.Add(Me.tablePaymentHead)
        Me.tableCompanyName = New CompanyNameDataTable()
        MyBase.Tables.Add(Me.tableCompanyName)
        Me.tablePaymentList = New PaymentListDataTable()
        MyBase.Tables.Add(Me.tablePaymentList)
        Me.tableGlTransactions = New GlTransactionsDataTable()
        MyBase.Tables.Add(Me.tableGlTransactions)
        Me.tableJournalVoucherList = New JournalVoucherListDataTable()
        MyBase.Tables.Add(Me.tableJournalVoucherList)
        Me.tableFinancialStatement = New FinancialStatementDataTable()
        MyBase.Tables.Add(Me.tableFinancialStatement)
        Me.tableTrialBalanceReport = New TrialBalanceReportDataTable()
        MyBase.Tables.Add(Me.tableTrialBalanceReport)
        Me.tableBankReconciliation = New BankReconciliationDataTable()
        MyBase.Tables.Add(Me.tableBankReconciliation)
        Me.tableReceiptHeading = New ReceiptHeadingDataTable()
        MyBase.Tables.Add(Me.tableReceiptHeading)
        Me.tableReceipts = New ReceiptsDataTable()
        MyBase.Tables.Add(Me.tableReceipts)
        Me.tableSalesHead = New SalesHeadDataTable()
        MyBase.Tables.Add(Me.tableSalesHead)
        Me.tableSales = New SalesDataTable()
        MyBase.Tables.Add(Me.tableSales)
        Me.tableCostingHead = New CostingHeadDataTable()
        MyBase.Tables.Add(Me.tableCostingHead)
        Me.tableCosting = New CostingDataTable()
        MyBase.Tables.Add(Me.tableCosting)
        Me.tableWeightBillHead = New WeightBillHeadDataTable()
        MyBase.Tables.Add(Me.tableWeightBillHead)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeChartOfAccount() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePayments() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePaymentHead() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCompanyName() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePaymentList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeGlTransactions() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeJournalVoucherList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFinancialStatement() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTrialBalanceReport() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBankReconciliation() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeReceiptHeading() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeReceipts() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSalesHead() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSales() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCostingHead() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCosting() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeWeightBillHead() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
End Class
