''' <summary>
''' Typed report over the CustomerListCR.rpt layout, filled through SetDataSource by frmListCustomers.
''' </summary>
Public Class CustomerListCR
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "CustomerListCR.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
