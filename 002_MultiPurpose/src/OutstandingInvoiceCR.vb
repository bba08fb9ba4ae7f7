''' <summary>
''' Typed report over the OutstandingInvoiceCR.rpt layout, filled through SetDataSource by frmInvoiceReport.
''' </summary>
Public Class OutstandingInvoiceCR
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "OutstandingInvoiceCR.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
