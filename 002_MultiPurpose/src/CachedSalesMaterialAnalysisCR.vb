Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

''' <summary>
''' Hands the CrystalReportViewer a SalesMaterialAnalysisCR through ICachedReport, so prior cached
''' instances can be reused.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedSalesMaterialAnalysisCR
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    ' ICachedReport methods used to share information with the
    ' CrystalReportViewer to take advantage of prior cached instances
    ' when appropriate.  If caching is not desired for this report
    ' these can be removed (in addition to the IsCacheable property below)

    Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Like the other ICachedReport setters here, this one drops its value, so the getter
            ' is the only source.
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing
            ' Caching should always be on.
        End Set
    End Property

    Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing
            ' The viewer cannot override the fact that this report
            ' manages its own datasource credentials.
        End Set
    End Property

    Overridable Property CacheTimeOut() As System.TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
            ' Do nothing
            ' Since this class represents the report itself, it should
            ' always use the default timeout
        End Set
    End Property

    Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As SalesMaterialAnalysisCR = New SalesMaterialAnalysisCR()
        ' Copies this component's Site so the new report shares its container and services.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Nothing selects the default, name-based key, so every request shares one cache entry
        ' whatever its parameters.
        Dim key As String = Nothing

        ' The default key is based on the name of the report (which
        ' is generated based on the report name.
        ' If this report depended on by other information such as
        ' parameter values, then you could create your own key here.

        Return key
    End Function
End Class
