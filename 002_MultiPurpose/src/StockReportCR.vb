''' <summary>
''' Typed report over the StockReportCR.rpt layout, filled through SetDataSource by frmStockBalances, frmStockItemLevels.
''' </summary>
Public Class StockReportCR
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "StockReportCR.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
