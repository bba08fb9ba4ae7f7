''' <summary>
''' Typed report over the POSVATReportCR.rpt layout, filled through SetDataSource by frmPOSVATReport.
''' </summary>
Public Class POSVATReportCR
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "POSVATReportCR.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
