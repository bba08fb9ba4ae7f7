''' <summary>
''' Typed report over the InvoiceStyle3A5CR.rpt layout, filled through SetDataSource by frmSalesPrint.
''' </summary>
Public Class InvoiceStyle3A5CR
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Always the embedded layout's name; values written here are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "InvoiceStyle3A5CR.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
