' Authorises a purchase order by copying its staged rows from PurchaseOrder2 into PurchaseOrder
' and then deleting the staged rows. Staged rows are read on the stock select connection, while
' every insert and the delete run inside the stock post transaction, so they are committed
' together. An audit connection and transaction are opened and committed alongside, with the stock
' transaction committed first.
Imports System.Data.OleDb
Partial Public Class frmAuthorisationTrans
    Inherits System.Windows.Forms.Form

#Region "Authority List"
    Private Sub AuthorisePurchaseOrder(ByVal VoucherNumber As String, ByRef ErrorInd As String)
        frmParent.DBIndex = 3
        Call StockSelectCx()
        Call StockPostCx()
        frmParent.StockPostConn.Open()
        frmParent.StockTx = frmParent.StockPostConn.BeginTransaction()
        Call DBStockPostTransactions()
        frmParent.DBIndex = 1
        Call AudCx()
        frmParent.AudConn.Open()
        frmParent.AudTx = frmParent.AudConn.BeginTransaction()
        Call DBAudTransactions()
        ' The select connection is opened only after both transactions exist and is kept separate
        ' from StockPostConn, so reading and writing never share one connection.
        frmParent.StockSelectConn.Open()
        ' Sorting by SerialNo ascending puts the header row (serial 0) first, so it is inserted
        ' before its lines.
        Call DBStockPostSelect("select * from PurchaseOrder2 where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & _
        "and AcctYear='" & SqlText(frmParent.AcctYear) & "' and VoucherNumber='" & SqlText(VoucherNumber) & "' order by SerialNo asc")
        While frmParent.StockPostdisplay.Read
            ' SerialNo 0 is the header and carries currency, rate, dates and supplier, and it
            ' records the current UID as Authorise. Any other serial is a stock line. For serials
            ' 0, 1 and 2 this gives one header insert and two line inserts.
            If frmParent.StockPostdisplay.Item("SerialNo") = 0 Then
                Call DBStockPostTransQuery("insert into PurchaseOrder(CompanyCode,AcctYear,VoucherNumber,SerialNo,CurrencyCode,ExchangeRate, " & _
                "ItemAmount,TransDate,ExpiryDate,Supplier,ItemDesc,Authorise,PreparedBy,OrderType) values('" & SqlText(frmParent.CoyCode) & "','" & _
                SqlText(frmParent.AcctYear) & "', " & "'" & SqlText(frmParent.StockPostdisplay.Item("VoucherNumber")) & "','0','" & _
                SqlText(frmParent.StockPostdisplay.Item("CurrencyCode")) & "', " & "'" & frmParent.StockPostdisplay.Item("ExchangeRate") & "','" & _
                frmParent.StockPostdisplay.Item("ItemAmount") & "', " & "'" & Format(frmParent.StockPostdisplay.Item("TransDate"), "dd/MMM/yyyy") & "', " & "'" & _
                Format(frmParent.StockPostdisplay.Item("ExpiryDate"), "dd/MMM/yyyy") & "','" & SqlText(frmParent.StockPostdisplay.Item("Supplier")) & "', " & _
                "'" & SqlText(frmParent.StockPostdisplay.Item("ItemDesc")) & "','" & SqlText(frmParent.UID) & "', " & "'" & SqlText(frmParent.StockPostdisplay.Item("PreparedBy")) & _
                "','" & SqlText(frmParent.StockPostdisplay.Item("OrderType")) & "')")
            Else
                Call DBStockPostTransQuery("insert into PurchaseOrder(CompanyCode,AcctYear,VoucherNumber,SerialNo,ItemDesc,StockItem, " & _
                "Qty,UnitPrice,ItemAmount) values('" & SqlText(frmParent.CoyCode) & "','" & SqlText(frmParent.AcctYear) & "', " & "'" & SqlText(frmParent.StockPostdisplay.Item("VoucherNumber")) & _
                "','" & frmParent.StockPostdisplay.Item("SerialNo") & "', " & "'" & SqlText(frmParent.StockPostdisplay.Item("ItemDesc")) & "', " & _
                "'" & SqlText(frmParent.StockPostdisplay.Item("StockItem")) & "','" & frmParent.StockPostdisplay.Item("Qty") & "', '" & frmParent.StockPostdisplay.Item("UnitPrice") & _
                "','" & frmParent.StockPostdisplay.Item("ItemAmount") & "')")
            End If
        End While
        frmParent.StockSelectConn.Close()
        ' The delete runs inside the same transaction as the inserts, so nothing is removed from
        ' PurchaseOrder2 unless the copies commit too.
        Call DBStockPostTransQuery("delete from PurchaseOrder2 where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & _
        "and AcctYear='" & SqlText(frmParent.AcctYear) & "' and VoucherNumber='" & SqlText(VoucherNumber) & "'")
        frmParent.StockTx.Commit()
        frmParent.AudTx.Commit()
        frmParent.StockPostConn.Close()
        frmParent.AudConn.Close()
    End Sub

#End Region

End Class
