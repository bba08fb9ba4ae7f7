' Defines a Crystal Reports class tied to the embedded ReceiptCR.rpt layout, plus a component that
' creates instances of it for report caching. ReceiptCR exposes its seven sections by position.
' CachedReceiptCR implements ICachedReport with fixed settings: the report is cacheable, database
' logon info is not shared, and the timeout is the library's default. A caching host calls
' CreateReport, which builds a new ReceiptCR and passes along the component's Site.
Imports System.ComponentModel
Public Class ReceiptCR
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    ''' <summary>
    ''' The getter returns a constant, so assigning a value cannot point this class at another
    ''' layout.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "ReceiptCR.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property


#Region "CrystalReport Properties"


    ''' <summary>
    ''' Each section property reads ReportDefinition.Sections by zero-based index, from 0 to 6. The
    ''' indices must follow the section order of the .rpt layout, so reordering sections there
    ''' changes what these properties return. The attributes hide the properties from the property
    ''' grid and stop the designer from serializing them.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property


    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property


    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 2 is the group header, which sits between the second and third plain sections.
            ' If the layout has fewer than seven sections, reading the higher indices fails.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property


    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property


    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property


    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property


    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property


#End Region


End Class


<Global.System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedReceiptCR
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport


    ''' <summary>
    ''' Every setter on this component throws NotSupportedException, so the cache settings cannot be
    ''' changed at run time.
    ''' </summary>
    Public Overridable Overloads Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
            Get
        Return True

    End Get
        Set(ByVal Value As Boolean)
        Throw New System.NotSupportedException

    End Set
        End Property


    Public Overridable Overloads Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
            Get
        Return False

    End Get
        Set(ByVal Value As Boolean)
        Throw New System.NotSupportedException

    End Set
    End Property


    Public Overridable Overloads Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
            Get
        Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT

    End Get
        Set(ByVal Value As System.TimeSpan)
        Throw New System.NotSupportedException

    End Set
        End Property


    ''' <summary>
    ''' A separate ReceiptCR is built on each call and placed in the same Site as this component.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As New ReceiptCR

        rpt.Site = Me.Site
        Return rpt

    End Function


    ''' <summary>
    ''' Nothing is returned for every request, so no request-specific cache key is supplied.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String

        key = Nothing


        Return key

    End Function

End Class
