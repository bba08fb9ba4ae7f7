''' <summary>
''' Typed report over the SalesReportMiniCR.rpt layout, filled through SetDataSource by frmSalesReport.
''' </summary>
Public Class SalesReportMiniCR
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "SalesReportMiniCR.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
