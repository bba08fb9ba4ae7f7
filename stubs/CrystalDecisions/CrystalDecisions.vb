' Stand-in for the Crystal Reports runtime (CrystalDecisions.*), which is not available here.
' It is not a renderer: the .rpt layouts are missing, so a report only keeps the data given to
' SetDataSource, and CrystalReportViewer shows that data's tables in a read-only grid.
' Only the types and members that MultiPurpose calls are present.
Imports System.ComponentModel
Imports System.Data
Imports System.Windows.Forms

Namespace CrystalDecisions.Shared

    Public Class TableLogOnInfo
    End Class

    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class

End Namespace

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class Section
    End Class

    Public Class Table
    End Class

    Public Class ReportDefinition
        ' No layout is loaded, so a report has no sections.
        Public ReadOnly Property Sections As New List(Of Section)
    End Class

    Public Class PrintOptions
        Public Property PrinterName As String = ""
    End Class

    Public Class ReportDocument
        Inherits Component

        ' The DataSet or DataTable given to SetDataSource; the viewer shows its tables.
        Friend DataSource As Object

        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property PrintOptions As New PrintOptions

        Public Sub SetDataSource(ByVal dataSet As Object)
            DataSource = dataSet
        End Sub

        ' Closing a report lets go of its data; no engine job stands behind it here.
        Public Sub Close()
            DataSource = Nothing
        End Sub

        ' Without a layout the receipt printer stand-in prints the data source's rows as text.
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            ReceiptPrinter.Print(PrintOptions.PrinterName, DataSource, nCopies)
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Private mResourceName As String = ""

        Public Overridable Property ResourceName As String
            Get
                Return mResourceName
            End Get
            Set(ByVal value As String)
                mResourceName = value
            End Set
        End Property
    End Class

End Namespace

Namespace CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromMinutes(10)
    End Class

End Namespace

Namespace CrystalDecisions.Windows.Forms

    ''' <summary>Shows the tables of the report's data source, one at a time, chosen in a list.</summary>
    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly cmbTables As New ComboBox
        Private ReadOnly grdData As New DataGridView
        Private mReportSource As Object

        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean = True
        Public Property ShowGroupTreeButton As Boolean = True
        Public Property SelectionFormula As String = ""
        Public Property ViewTimeSelectionFormula As String = ""

        Public Sub New()
            cmbTables.Dock = DockStyle.Top
            cmbTables.DropDownStyle = ComboBoxStyle.DropDownList
            cmbTables.Visible = False
            grdData.Dock = DockStyle.Fill
            grdData.ReadOnly = True
            grdData.AllowUserToAddRows = False
            grdData.AllowUserToDeleteRows = False
            AddHandler cmbTables.SelectedIndexChanged, Sub(s, e) grdData.DataSource = cmbTables.SelectedItem
            AddHandler grdData.DataError, Sub(s, e) e.ThrowException = False
            Controls.Add(grdData)
            Controls.Add(cmbTables)
        End Sub

        ''' <summary>A ReportDocument, or an ICachedReport that makes one.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property ReportSource As Object
            Get
                Return mReportSource
            End Get
            Set(ByVal value As Object)
                mReportSource = value
                Dim doc As Object = value
                If TypeOf doc Is CrystalDecisions.ReportSource.ICachedReport Then doc = DirectCast(doc, CrystalDecisions.ReportSource.ICachedReport).CreateReport()
                Dim data As Object = Nothing
                If TypeOf doc Is CrystalDecisions.CrystalReports.Engine.ReportDocument Then data = DirectCast(doc, CrystalDecisions.CrystalReports.Engine.ReportDocument).DataSource
                Dim tables As New List(Of DataTable)
                If TypeOf data Is DataSet Then tables.AddRange(DirectCast(data, DataSet).Tables.Cast(Of DataTable))
                If TypeOf data Is DataTable Then tables.Add(data)
                grdData.DataSource = Nothing
                cmbTables.Items.Clear()
                For Each t As DataTable In tables
                    cmbTables.Items.Add(t)
                Next
                cmbTables.DisplayMember = "TableName"
                cmbTables.Visible = tables.Count > 1
                ' Opens on the first table that has rows.
                If tables.Count > 0 Then
                    Dim first As DataTable = tables.FirstOrDefault(Function(t) t.Rows.Count > 0)
                    cmbTables.SelectedItem = If(first, tables(0))
                End If
            End Set
        End Property
    End Class

End Namespace
