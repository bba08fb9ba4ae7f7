''' <summary>
''' Typed report over the SalesMaterialAnalysisCR.rpt layout, filled through SetDataSource by frmSalesReport.
''' </summary>
Public Class SalesMaterialAnalysisCR
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "SalesMaterialAnalysisCR.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
