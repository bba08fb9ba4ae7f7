Imports System
Imports System.Data.SqlClient
Imports MultiPurpose.CashDRAS
Imports MultiPurpose.DBCONN
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmAuthorisationTrans
    Inherits System.Windows.Forms.Form

#Region "Posting to Audit"
    ''' <summary>
    ''' Moves one staged stock item from StockItems2 into StockItems inside the audit and stock
    ''' transactions. VoucherNumber is matched against ItemCode, and ErrorInd is never set here.
    ''' </summary>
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

        ' Only CompanyCode and ItemCode are matched; no AcctYear filter applies to stock items.
        DBStockPostSelect("select * from StockItems2 where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and ItemCode='" & Replace(VoucherNumber, "'", "''") & "'")

        ' Only the first matching row is read. If none is found, nothing is inserted, yet the
        ' delete and both commits still run.
        If frmParent.StockPostdisplay.Read = True Then
            ' The staged picture goes in as the @Stocks parameter of the insert.
            frmParent.StockTabledata.Parameters.Clear()
            frmParent.StockTabledata.Parameters.AddWithValue("@Stocks", frmParent.StockPostdisplay("ItemImages"))
            ' ItemType is always written as 'Merchandise', whatever the staged row holds.
            ' Authorise records the current user, and Credtedby keeps the staged creator.
            DBStockPostTransQuery("insert into StockItems(CompanyCode,ItemCode,StockDesc,ItemType,ItemGroup,ItemSubGroup,UnitOfMeasure,AltUnitOfMeasure,BulkRetFactor,ReorderLevel," & _
                                 "ReserveLevel,DangerLevel,MaximumLevel,ItemImages,UnitPrice,AltUnitPrice,UnitCostPrice,AltUnitCostPrice,UPC,ManufactureDate,ExpiryDate,RemoveFromReport," & _
                                 "ItemBrand,Authorise,Credtedby,DiscountRate,ImageString) values('" & frmParent.CoyCode & "','" & _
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
            ' Cleared again so @Stocks is not carried into later commands on the same object.
            frmParent.StockTabledata.Parameters.Clear()
            ' UnitPrice2 and BulkQty are set by a second, parameterised statement in the same
            ' stock transaction while the reader is still open. A null concatenates to "", so
            ' Val("") gives 0 and Val("12.5") gives 12.5.
            PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "update StockItems set UnitPrice2=?,BulkQty=? where CompanyCode=? and ItemCode=?", _
                                  Val(frmParent.StockPostdisplay("UnitPrice2") & ""), Val(frmParent.StockPostdisplay("BulkQty") & ""), frmParent.CoyCode & "", frmParent.StockPostdisplay("ItemCode") & "")
        End If

        ' This close comes only after the update has read UnitPrice2 and BulkQty from the open
        ' reader.
        frmParent.StockSelectConn.Close()

        ' The staged row is deleted in the stock transaction, so it goes only when the copied row
        ' commits.
        DBStockPostTransQuery("delete from StockItems2 where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and ItemCode='" & Replace(VoucherNumber, "'", "''") & "'")


        ' The audit transaction commits first, then the stock transaction.
        frmParent.AudTx.Commit()
        frmParent.StockTx.Commit()

        frmParent.AudConn.Close()
        frmParent.StockPostConn.Close()

    End Sub

    ''' <summary>
    ''' Convert.ToString turns Nothing or DBNull into "", and single quotes are doubled, so Bob's
    ''' becomes Bob''s.
    ''' </summary>
    Private Function SqlLiteral(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function
#End Region
End Class
