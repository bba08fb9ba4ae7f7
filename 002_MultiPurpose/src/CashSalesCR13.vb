''' <summary>
''' Typed report over the CashSalesCR13.rpt layout, filled through SetDataSource by frmPOSQuickEntry, frmSalesTouchScreen.
''' </summary>
Public Class CashSalesCR13
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "CashSalesCR13.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
