''' <summary>
''' Typed report over the BarcodeTagsCR4.rpt layout, filled through SetDataSource by frmBarcodeTags.
''' </summary>
Public Class BarcodeTagsCR4
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "BarcodeTagsCR4.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
