''' <summary>
''' Typed report over the GoodsReceivedCR.rpt layout, filled through SetDataSource by frmGoodsReceivedRpt.
''' </summary>
Public Class GoodsReceivedCR
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "GoodsReceivedCR.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
