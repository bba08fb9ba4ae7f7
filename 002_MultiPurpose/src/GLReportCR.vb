''' <summary>
''' Typed report over the GLReportCR.rpt layout, filled through SetDataSource by frmGLReport.
''' </summary>
Public Class GLReportCR
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "GLReportCR.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
