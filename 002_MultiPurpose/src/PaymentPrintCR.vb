' Binds the embedded PaymentPrintCR.rpt layout to a report class and wraps it in a component that
' Crystal Reports report sources can cache. PaymentPrintCR gives the resource name and access to
' its five sections by position. CachedPaymentPrintCR builds a fresh PaymentPrintCR on each
' CreateReport call and reports fixed cache settings, dropping any value assigned to them.
Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Public Class PaymentPrintCR : Inherits ReportClass
    ''' <summary>
    ''' The engine loads the layout from this name; the setter discards assignments, so it stays
    ''' PaymentPrintCR.rpt.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "PaymentPrintCR.rpt"
        End Get
        Set(ByVal Value As String)
            'do nothing
        End Set
    End Property
#Region " Report Sections "

    ''' <summary>
    ''' Section1 to Section5 read ReportDefinition.Sections at indexes 0 to 4, so Section1 is
    ''' Sections(0); the attributes keep them out of the property grid and designer serialization.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property


    <Browsable(False), DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property


    <Browsable(False), DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property


    <Browsable(False), DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property


    <Browsable(False), DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

#End Region

End Class
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedPaymentPrintCR : Inherits Component : Implements ICachedReport

    ''' <summary>
    ''' Always True, so the report may be cached.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            'do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always False, so cached copies do not share database logon details.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            'do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            'do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As PaymentPrintCR = New PaymentPrintCR
        ' Hands the new report this component's Site so it shares the host's context.
        rpt.Site = Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Returns Nothing rather than a custom key, so nothing from the request is added to the
        ' cache key.
        Dim key As String = Nothing
        Return key
    End Function
End Class
