''' <summary>
''' Typed report over the CashSalesCR.rpt layout, filled through SetDataSource by frmPOSQuickEntry, frmSalesCustom1, frmSalesPrint, frmSalesTouchScreen.
''' </summary>
Public Class CashSalesCR
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "CashSalesCR.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
