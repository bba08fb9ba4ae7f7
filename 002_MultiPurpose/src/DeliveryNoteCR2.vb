''' <summary>
''' Typed report over the DeliveryNoteCR2.rpt layout, filled through SetDataSource by frmDeliveryNotePrint.
''' </summary>
Public Class DeliveryNoteCR2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "DeliveryNoteCR2.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
