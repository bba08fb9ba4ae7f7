Imports System
Imports System.Data.SqlClient
Imports MultiPurpose.CashDRAS
Imports MultiPurpose.DBCONN
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmAuthorisationTrans
    Inherits System.Windows.Forms.Form

#Region "Posting to Audit"
    Private Sub AuthoriseStockItem(ByVal VoucherNumber As String, ByRef ErrorInd As String)

        frmParent.DBIndex = 1

        AudCx()

        frmParent.AudConn.Open()
        frmParent.AudTx = frmParent.AudConn.BeginTransaction()
        DBAudTransactions()

        frmParent.DBIndex = 3

        StockPostCx()

        frmParent.StockPostConn.Open()
        frmParent.StockTx = frmParent.StockPostConn.BeginTransaction()
        DBStockPostTransactions()

        StockSelectCx()

        frmParent.StockSelectConn.Open()

        DBStockPostSelect("select * from StockItems2 where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and ItemCode='" & Replace(VoucherNumber, "'", "''") & "'")

        If frmParent.StockPostdisplay.Read = True Then
            DBStockPostTransQuery("insert into StockItems values('" & frmParent.CoyCode & "','" & _
                                 SqlLiteral(frmParent.StockPostdisplay("ItemCode")) & "', " & _
                                 "'" & SqlLiteral(frmParent.StockPostdisplay("StockDesc")) & "','Merchandise', " & _
                                 "'" & SqlLiteral(frmParent.StockPostdisplay("ItemGroup")) & "','" & SqlLiteral(frmParent.StockPostdisplay("ItemSubGroup")) & "','" & SqlLiteral(frmParent.StockPostdisplay("UnitOfMeasure")) & "','" & _
                                 SqlLiteral(frmParent.StockPostdisplay("AltUnitOfMeasure")) & "', " & _
                                 "'" & SqlLiteral(frmParent.StockPostdisplay("BulkRetFactor")) & "','" & SqlLiteral(frmParent.StockPostdisplay("ReorderLevel")) & "', " & _
                                 "'" & SqlLiteral(frmParent.StockPostdisplay("ReserveLevel")) & "','" & SqlLiteral(frmParent.StockPostdisplay("DangerLevel")) & "', " & _
                                 "'" & SqlLiteral(frmParent.StockPostdisplay("MaximumLevel")) & "',@Stocks,'" & _
                                 SqlLiteral(frmParent.StockPostdisplay("UnitPrice")) & "','" & SqlLiteral(frmParent.StockPostdisplay("AltUnitPrice")) & "', " & _
                                 "'" & SqlLiteral(frmParent.StockPostdisplay("UnitCostPrice")) & "','" & SqlLiteral(frmParent.StockPostdisplay("AltUnitCostPrice")) & "','" & _
                                 SqlLiteral(frmParent.StockPostdisplay("UPC")) & "', " & _
                                 "'" & Format(frmParent.StockPostdisplay("ManufactureDate"), "dd/MMM/yyyy") & "', " & _
                                 "'" & Format(frmParent.StockPostdisplay("ExpiryDate"), "dd/MMM/yyyy") & "','" & SqlLiteral(frmParent.StockPostdisplay("RemoveFromReport")) & "', " & _
                                 "'" & SqlLiteral(frmParent.StockPostdisplay("ItemBrand")) & "','" & frmParent.UID & "','" & SqlLiteral(frmParent.StockPostdisplay("Credtedby")) & "', " & _
                                 "'" & SqlLiteral(frmParent.StockPostdisplay("DiscountRate")) & "','" & _
                                 SqlLiteral(frmParent.StockPostdisplay("ImageString")) & "')")
        End If

        frmParent.StockSelectConn.Close()

        DBStockPostTransQuery("delete from StockItems2 where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and ItemCode='" & Replace(VoucherNumber, "'", "''") & "'")


        frmParent.AudTx.Commit()
        frmParent.StockTx.Commit()

        frmParent.AudConn.Close()
        frmParent.StockPostConn.Close()

    End Sub

    Private Function SqlLiteral(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function
#End Region
End Class
