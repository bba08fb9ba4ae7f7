Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel


''' <summary>
''' Typed wrapper around the embedded MobMoneyReportCR.rpt layout; the section properties expose the
''' layout's sections by position.
''' </summary>
Public Class MobMoneyReportCR

     Inherits ReportClass

    ''' <summary>
    ''' The setter ignores its value, so the resource name stays fixed to this layout.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "MobMoneyReportCR.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Each section property reads a fixed index into ReportDefinition.Sections, and indexes 0 to 6
    ''' follow the layout order. If sections are added, removed or reordered in the .rpt file, these
    ''' names point at different sections.
    ''' </summary>
    <Browsable(false), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

 
    <Browsable(false), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

   
    <Browsable(false), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 2 sits between Section2 and Section3, so the group header follows the second
            ' section in the layout.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(false), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(false), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    <Browsable(false), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
       Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    <Browsable(false), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

End Class

''' <summary>
''' Component form of the same report for the ICachedReport model; CreateReport builds a new
''' MobMoneyReportCR each time it is called.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedMobMoneyReportCR
    Inherits Component
    Implements ICachedReport

    ' implementation for the ICachedReport interface
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        ' should always cache the report, this will make the interface work faster since it
        ' won't always need to create the report.
        Get
            ' The setter discards assigned values, so this always returns True.
            Return True
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        ' this allows to share logon information between Main report and all the subreports
        Get
            ' Returning False keeps the main report and its subreports on separate logon
            ' information; the setter is ignored.
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set

    End Property

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        ' this controls the cache timeout period.
        Get
            ' Always the library's default timeout; assigned values are discarded.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)

        End Set
    End Property

    ' this function will be called when the report needs to be created.
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport

        ' create the Report document for the cache item.
        Dim rptDoc As New MobMoneyReportCR()
        ' Passing this component's Site gives the new report the same site as the component.
        rptDoc.Site = Me.Site

        ' now return the cache report document to the report source component
        Return rptDoc
    End Function

    ' this function will be called to create cache key.
    ' if this function returns null or empty string, then the object will not be cached.  
    ' don't catch exceptions here.
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The key is always Nothing, so this report is never stored in the cache, whatever
        ' IsCacheable returns.
        Dim reportName As String = Nothing
        Return reportName
    End Function

End Class
