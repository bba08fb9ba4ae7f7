''' <summary>
''' Typed report over the StockStatementCR2.rpt layout, filled through SetDataSource by frmStockBalances.
''' </summary>
Public Class StockStatementCR2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "StockStatementCR2.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
