''' <summary>
''' Typed report over the PaySheetCR.rpt layout, filled through SetDataSource by frmPaySheet.
''' </summary>
Public Class PaySheetCR
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "PaySheetCR.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
