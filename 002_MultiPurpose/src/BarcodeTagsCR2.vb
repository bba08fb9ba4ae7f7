''' <summary>
''' Typed report over the BarcodeTagsCR2.rpt layout, filled through SetDataSource by frmBarcodeTags.
''' </summary>
Public Class BarcodeTagsCR2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "BarcodeTagsCR2.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
