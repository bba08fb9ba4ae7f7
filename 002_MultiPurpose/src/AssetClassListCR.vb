''' <summary>
''' Typed report over the AssetClassListCR.rpt layout, filled through SetDataSource by its report form.
''' </summary>
Public Class AssetClassListCR
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "AssetClassListCR.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
