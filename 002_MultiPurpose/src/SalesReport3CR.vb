''' <summary>
''' Typed report over the SalesReport3CR.rpt layout, filled through SetDataSource by frmSalesReport.
''' </summary>
Public Class SalesReport3CR
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "SalesReport3CR.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
