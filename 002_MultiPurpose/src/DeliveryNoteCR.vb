''' <summary>
''' Typed report over the DeliveryNoteCR.rpt layout, filled through SetDataSource by frmDeliveryNotePrint.
''' </summary>
Public Class DeliveryNoteCR
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "DeliveryNoteCR.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
