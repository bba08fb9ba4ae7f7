Partial Class frmSalesCustom1
    Inherits System.Windows.Forms.Form

End Class
