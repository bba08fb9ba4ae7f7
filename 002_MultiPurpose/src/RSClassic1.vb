''' <summary>
''' Typed report over the RSClassic1.rpt layout, filled through SetDataSource by frmStudentResultRpt.
''' </summary>
Public Class RSClassic1
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "RSClassic1.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
