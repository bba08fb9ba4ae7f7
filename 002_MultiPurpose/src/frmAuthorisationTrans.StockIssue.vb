Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class frmAuthorisationTrans
    Inherits System.Windows.Forms.Form

#Region "Authorise Stock Issue"
    ''' <summary>
    ''' Copies a pending stock issue from StockIssue2 into StockIssue inside the audit and stock
    ''' transactions. The item lines go to InitialisePostings.StockIssue through the in-memory
    ''' StockIssue table. The staged rows are deleted and both transactions committed only when that
    ''' posting leaves ErrorInd other than "Y".
    ''' </summary>
    Private Sub AuthoriseStockIssue(ByVal VoucherNumber As String, ByRef ErrorInd As String)
        Dim ErrMsg As Object
        Dim dtable As DataTable
        Dim Drow As DataRow
        ' Defaults to today. It is replaced by the header's date when a SerialNo 0 row is read,
        ' and that value is the date passed to InitialisePostings.StockIssue.
        Dim TransDate As Object = Format(Now(), "dd/MMM/yyyy")
        ' A new DataSet on each call means Tables.Add never meets a "StockIssue" table left by an
        ' earlier voucher, which would raise a duplicate-name error.
        ds = New DataSet
        ds.Tables.Clear()
        'create temp table in memory
        dtable = New DataTable("StockIssue")
        'add columns
        With dtable
            ' Columns added by name alone are String columns, so the quantities and factors are
            ' held here as text.
            .Columns.Add("SN")
            .Columns.Add("StockItem")
            .Columns.Add("ItemLocation")
            .Columns.Add("ItemQty")
            .Columns.Add("BulkRetFact")
        End With
        'add data row into dset
        ds.Tables.Add(dtable)
        'create audit trail connection
        frmParent.DBIndex = 1
        AudCx()
        frmParent.AudConn.Open()
        frmParent.AudTx = frmParent.AudConn.BeginTransaction
        DBAudTransactions()
        'create stockposting connection
        frmParent.DBIndex = 3
        StockPostCx()
        frmParent.StockPostConn.Open()
        frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
        DBStockPostTransactions()
        StockSelectCx()
        frmParent.StockSelectConn.Open()
        ' Ordering by SerialNo puts the header (serial 0) first, so TransDate is set before any
        ' item line is read.
        DBStockPostSelect("select * from StockIssue2 where CompanyCode='" & frmParent.CoyCode & "' " & _
                               "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & Replace(VoucherNumber, "'", "''") & "' order by SerialNo asc")
        Do While frmParent.StockPostdisplay.Read
            ' Serial 0 is the header row; every other serial is an item line with location, item,
            ' quantity and factor.
            If frmParent.StockPostdisplay("SerialNo") = 0 Then
                TransDate = Format(frmParent.StockPostdisplay("TransDate"), "dd/MMM/yyyy")
                ' Authorise records the current user, while Credtedby keeps the staged preparer.
                DBStockPostTransQuery("insert into StockIssue(CompanyCode,AcctYear,VoucherNumber,SerialNo,TransDate, ItemDesc,Authorise,Credtedby,IssueTo) values('" & _
                                        frmParent.CoyCode & "','" & frmParent.AcctYear & "', " & "'" & SqlText(frmParent.StockPostdisplay("VoucherNumber")) & "','0','" & TransDate & "', " & "'" & SqlText(frmParent.StockPostdisplay("ItemDesc")) & "','" & frmParent.UID & "', " & "'" & SqlText(frmParent.StockPostdisplay("Credtedby")) & "','" & SqlText(frmParent.StockPostdisplay("IssueTo")) & "')")
            Else
                ' Item lines are copied to StockIssue and also added to the in-memory table that
                ' the stock posting reads.
                DBStockPostTransQuery("insert into StockIssue(CompanyCode,AcctYear,VoucherNumber,SerialNo,StockLocations, StockItem,ItemQty,BulkRetFact) values('" & _
                                      frmParent.CoyCode & "','" & frmParent.AcctYear & "', " & "'" & SqlText(frmParent.StockPostdisplay("VoucherNumber")) & "','" & SqlText(frmParent.StockPostdisplay("SerialNo")) & "', " & "'" & SqlText(frmParent.StockPostdisplay("StockLocations")) & "','" & SqlText(frmParent.StockPostdisplay("StockItem")) & "', " & "'" & SqlText(frmParent.StockPostdisplay("ItemQty")) & "','" & SqlText(frmParent.StockPostdisplay("BulkRetFact")) & "')")
                'insert data row
                Drow = ds.Tables("StockIssue").Rows.Add()
                Drow("SN") = frmParent.StockPostdisplay("SerialNo")
                Drow("StockItem") = frmParent.StockPostdisplay("StockItem")
                ' The staged StockLocations value is stored under the in-memory column name
                ' ItemLocation.
                Drow("ItemLocation") = frmParent.StockPostdisplay("StockLocations")
                Drow("ItemQty") = frmParent.StockPostdisplay("ItemQty")
                Drow("BulkRetFact") = frmParent.StockPostdisplay("BulkRetFact")
            End If
        Loop
        ' The select connection is closed before posting, so the reader is finished when
        ' InitialisePostings.StockIssue runs.
        frmParent.StockSelectConn.Close()
        ErrMsg = ""
        ' ErrorInd comes back "Y" with ErrMsg filled when the posting fails.
        InitialisePostings.StockIssue("ADD", ErrMsg, ErrorInd, VoucherNumber, TransDate)
        If ErrorInd = "Y" Then
            ' On error nothing is committed and StockIssue2 keeps the voucher, so it stays
            ' pending.
            MsgBox(ErrMsg, vbInformation, Me.Text)
        Else
            ' The delete runs in the stock transaction, so the staged rows go only when the copies
            ' commit with it.
            DBStockPostTransQuery("delete from StockIssue2 where CompanyCode='" & frmParent.CoyCode & "' " & _
                                  "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & Replace(VoucherNumber, "'", "''") & "'")
            ' The audit transaction commits before the stock transaction.
            frmParent.AudTx.Commit()
            frmParent.StockTx.Commit()
            frmParent.AudConn.Close()
            frmParent.StockPostConn.Close()
        End If
    End Sub

#End Region
End Class
