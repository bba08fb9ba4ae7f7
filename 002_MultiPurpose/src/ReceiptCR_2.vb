' Pairs a Crystal Reports class tied to the embedded ReceiptCR2.rpt layout with a component that
' creates instances of it for the report cache. ReceiptCR2 gives positional access to its five
' sections, none of them a group section. CachedReceiptCR2 implements ICachedReport with fixed
' settings and builds a fresh ReceiptCR2, carrying the component's Site, on each CreateReport
' call.
Imports System.ComponentModel
Public Class ReceiptCR2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' The name is a constant, so this class reads only ReceiptCR2.rpt, whatever is assigned.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "ReceiptCR2.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
    

#Region "CrystalReport Properties"


    ''' <summary>
    ''' Sections are read by zero-based index from 0 to 4, and the indices must follow this layout's
    ''' own section order. If the layout has fewer sections, the higher properties fail when read.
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
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property


    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property


    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property


#End Region


End Class


<Global.System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedReceiptCR2
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport


    ''' <summary>
    ''' Each setter throws NotSupportedException. Callers therefore cannot turn caching off, share
    ''' logon info or change the default timeout.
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
    ''' Each call yields its own report instance, sited in the same container as this component.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As New ReceiptCR2

        rpt.Site = Me.Site
        Return rpt

    End Function


    ''' <summary>
    ''' Every request gets Nothing, so no custom key is added.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String

        key = Nothing


        Return key

    End Function

End Class
