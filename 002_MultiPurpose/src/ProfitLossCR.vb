''' <summary>
''' Typed report over the ProfitLossCR.rpt layout, filled through SetDataSource by frmBalanceSheetRpt.
''' </summary>
Public Class ProfitLossCR
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "ProfitLossCR.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
