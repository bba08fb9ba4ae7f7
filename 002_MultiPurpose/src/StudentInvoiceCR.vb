''' <summary>
''' Typed report over the StudentInvoiceCR.rpt layout, filled through SetDataSource by frmStudentInvoiceRpt.
''' </summary>
Public Class StudentInvoiceCR
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "StudentInvoiceCR.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
