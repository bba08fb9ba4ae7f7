' Authorises a pending cash lodgement voucher by moving its rows from CashLodgement2 into
' CashLodgement and posting it through CashLodgement("ADD", ...). The GL post, stock post, class
' and audit connections are opened first, and each gets its own transaction. The voucher's rows
' are read in SerialNo order. The header row (SerialNo 0) supplies the totals, and every other row
' becomes a detail line in both the table and an in-memory DataTable. Only when posting reports no
' error are the pending rows deleted and the four transactions committed in turn.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Partial Public Class frmAuthorisationTrans
    Inherits Form


    ''' <summary>
    ''' ErrorInd is set by CashLodgement, and "Y" means failure. In that case the message is shown
    ''' and the method returns before the delete and all commits.
    ''' </summary>
    Private Sub AuthoriseCashLodgement(ByVal VoucherNumber As String, ByRef ErrorInd As String)
        ' Today's date is used only if no header row is read; otherwise the header's TransDate
        ' replaces it.
        Dim TransDate As Object = Format(Now, "dd/MMM/yyyy")
        Dim dt As DataTable
        '*************GL Posting*********
        Dim TotalAmountLodged, CurrencyCode, ExchangeRate, ErrorMessage, ItemDesc, CashAccount As Object
        ' These defaults reach CashLodgement unchanged when the voucher has no SerialNo 0 row.
        TotalAmountLodged = 0.0
        CurrencyCode = ""
        ExchangeRate = 0.0
        ItemDesc = ""
        CashAccount = ""
        InitialisePostings.ds = New DataSet
        InitialisePostings.ds.Tables.Clear()
        ' Holds one row per detail line (SerialNo other than 0), filled in the read loop below.
        dt = New DataTable("CashLodgement")
        dt.Columns.Add("SN")
        dt.Columns.Add("ItemDesc")
        dt.Columns.Add("BankGLAccountCode")
        dt.Columns.Add("ItemAmount")
        ds.Tables.Add(dt)
        ' DBIndex is changed before each group of connection setup calls, so the order of these
        ' blocks matters.
        frmParent.DBIndex = 2
        DBCONN.GLPostCx()
        frmParent.GLPostConn.Open()
        frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
        DBGLPostTransactions()
        DBCONN.GLSelectCx()
        DBCONN.ClassSelectCx()
        frmParent.DBIndex = 3
        DBCONN.StockPostCx()
        frmParent.StockPostConn.Open()
        frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
        DBStockPostTransactions()
        frmParent.DBIndex = 1
        DBCONN.ClassCx()
        frmParent.ClassConn.Open()
        frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
        DBClassTransactions()
        DBCONN.AudCx()
        frmParent.AudConn.Open()
        frmParent.AudTx = frmParent.AudConn.BeginTransaction
        DBAudTransactions()
        ' The select connection is opened only after all four transactions have begun. It is
        ' closed straight after the read loop.
        frmParent.GLSelectConn.Open()
        ' Ordering by SerialNo puts the header row (0) first, so its values are captured before
        ' any detail rows are handled.
        DBGlPostSelect("select * from CashLodgement2 where CompanyCode='" & frmParent.CoyCode & "' " & _
                       "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & Replace(VoucherNumber, "'", "''") & "' order by SerialNo asc")
        Do While frmParent.GlPostdisplay.Read
            ' For a voucher with rows 0, 1 and 2, row 0 is inserted once as the header with
            ' Authorise set to the current UID. Rows 1 and 2 each give one detail insert and one
            ' DataTable row.
            If frmParent.GlPostdisplay("SerialNo") = 0 Then
                TransDate = Format(frmParent.GlPostdisplay("TransDate"), "dd/MMM/yyyy")
                CurrencyCode = frmParent.GlPostdisplay("CurrencyCode")
                ExchangeRate = frmParent.GlPostdisplay("ExchangeRate")
                TotalAmountLodged = frmParent.GlPostdisplay("TotalAmountLodged")
                ItemDesc = frmParent.GlPostdisplay("ItemDesc")
                CashAccount = frmParent.GlPostdisplay("CashAccount")
                DBGLPostTransQuery("insert into CashLodgement(CompanyCode,AcctYear,VoucherNumber,SerialNo,CurrencyCode,ExchangeRate, " & _
                               "CashAccount,TotalAmountLodged,TransDate,LodgersName,ItemDesc,Authorise,PreparedBy) " & _
                               "values('" & frmParent.CoyCode & "','" & frmParent.AcctYear & "', '" & SqlLiteral(frmParent.GlPostdisplay("VoucherNumber")) & "','0','" & SqlLiteral(frmParent.GlPostdisplay("CurrencyCode")) & "','" & SqlLiteral(frmParent.GlPostdisplay("ExchangeRate")) & "', " & _
                               "'" & SqlLiteral(frmParent.GlPostdisplay("CashAccount")) & "','" & SqlLiteral(frmParent.GlPostdisplay("TotalAmountLodged")) & "','" & TransDate & "', '" & SqlLiteral(frmParent.GlPostdisplay("LodgersName")) & "','" & SqlLiteral(frmParent.GlPostdisplay("ItemDesc")) & "', '" & frmParent.UID & "','" & SqlLiteral(frmParent.GlPostdisplay("PreparedBy")) & "')")
            Else
                ' Detail rows carry only the receiving bank and item amount; the currency, rate
                ' and totals live on the header row.
                DBGLPostTransQuery("insert into CashLodgement(CompanyCode,AcctYear,VoucherNumber,SerialNo,ItemDesc,ReceivingBank, ItemAmount) " & _
                                "values('" & frmParent.CoyCode & "','" & frmParent.AcctYear & "', '" & SqlLiteral(frmParent.GlPostdisplay("VoucherNumber")) & "','" & SqlLiteral(frmParent.GlPostdisplay("SerialNo")) & "', " & _
                               "'" & SqlLiteral(frmParent.GlPostdisplay("ItemDesc")) & "','" & SqlLiteral(frmParent.GlPostdisplay("ReceivingBank")) & "', '" & SqlLiteral(frmParent.GlPostdisplay("ItemAmount")) & "')")
                Dim NewRow As DataRow

                NewRow = ds.Tables("CashLodgement").Rows.Add()
                NewRow("SN") = frmParent.GlPostdisplay("SerialNo")
                NewRow("ItemDesc") = SqlLiteral(frmParent.GlPostdisplay("ItemDesc"))
                NewRow("BankGLAccountCode") = frmParent.GlPostdisplay("ReceivingBank")
                NewRow("ItemAmount") = frmParent.GlPostdisplay("ItemAmount")

            End If
        Loop
        frmParent.GLSelectConn.Close()


        ErrorMessage = ""
        ' Posts the voucher using the header values captured in the loop, within the transactions
        ' opened above.
        Call CashLodgement("ADD", ErrorMessage, ErrorInd, VoucherNumber, TotalAmountLodged, TransDate, ItemDesc, CurrencyCode, ExchangeRate, CashAccount)
        If ErrorInd = "Y" Then
            MsgBox(ErrorMessage, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ' The pending record is deleted only after GL posting succeeds, inside the same GL
        ' transaction that is committed below.
        DBGLPostTransQuery("delete from CashLodgement2 where CompanyCode='" & frmParent.CoyCode & "' " & _
                      "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & Replace(VoucherNumber, "'", "''") & "'")
        ' The commits run in the same order the transactions were begun, and each connection is
        ' closed only after all four commits.
        frmParent.GLTx.Commit()
        frmParent.StockTx.Commit()
        frmParent.ClassTx.Commit()
        frmParent.AudTx.Commit()
        frmParent.GLPostConn.Close()
        frmParent.StockPostConn.Close()
        frmParent.ClassConn.Close()
        frmParent.AudConn.Close()

    End Sub

End Class
