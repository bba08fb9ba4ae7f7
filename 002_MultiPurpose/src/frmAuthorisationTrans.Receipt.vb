' Moves a pending receipt voucher from the Receipts2 staging table into Receipts and posts its
' header through InitialisePostings.Receipts, inside transactions opened on the audit, stock and
' GL connections held by frmParent. AuthoriseReceipt reads the staged rows in serial order. The
' serial 0 row supplies the header fields, and each other row is copied as an item line and also
' added to the "Receipts" DataTable in InitialisePostings.ds. Only when the posting call leaves
' ErrorInd other than "Y" are the staged rows deleted and the three transactions committed.
Imports System.Data.SqlClient
Imports MSScriptControl


Partial Public Class frmAuthorisationTrans
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ErrorInd is filled by InitialisePostings.Receipts, and "Y" means the voucher was not posted
    ''' and its error text is shown to the user.
    ''' </summary>
    Private Sub AuthoriseReceipt(ByVal VoucherNumber As String, ByRef ErrorInd As String)


        ' These defaults (today's date, rate 1.0, amount 0.0) are what reach the posting call if
        ' Receipts2 has no serial 0 row for the voucher.
        Dim PostedDate As Object = Format(Now, "dd/MMM/yyyy"), CurrencyCode As Object = "", ExchangeRate As Object = 1.0, Amount As Object = 0.0, ReceivingMode As Object = "", ReceivingCode As Object = "", ChequeNumber As Object = "", CustomerCode As Object = "", ItemDescription As Object = ""
        Dim ItemKey As Object, Sn As Object, GlAccount As Object, InvoiceNo As Object, InvoiceAmount As Object, GNKey As Object, ItemsReceived As Object, Authorise As Object = ""
        Dim Errorsource As String, ErrorDescription As Object, CreatedBy As Object = ""
        ' Because the DataSet is rebuilt on every call, the Receipts table below starts empty and
        ' holds only this voucher's item lines, left where the posting call can reach them.
        InitialisePostings.ds = New DataSet 'used to avoid column already belongs to another table error
        InitialisePostings.ds.Tables.Clear() 'REMOVE ALL DATATABLES FROM DATASET 
        Dim StockPostTablebook As DataTable = New DataTable("Receipts")
        StockPostTablebook.Columns.Add("SN")
        StockPostTablebook.Columns.Add("ItemDesc")
        StockPostTablebook.Columns.Add("InvoiceNumber") 'Add Columns
        StockPostTablebook.Columns.Add("GLAccount") 'Add Columns
        StockPostTablebook.Columns.Add("ItemAmount") 'Add Columns
        InitialisePostings.ds.Tables.Add(StockPostTablebook) 'Add Datatable To Dataset
        ' DBIndex is set before each connection helper, and each transaction is begun before its
        ' DB...Transactions call, so the later inserts and the delete share these transactions.
        With frmParent
            'AUDIT
            .DBIndex = 1
            Call DBCONN.AudCx() : .AudConn.open()
            .AudTx = .AudConn.BeginTransaction
            DBCONN.DBAudTransactions()

            'STOCK
            .DBIndex = 3
            Call DBCONN.StockPostCx() : .StockPostConn.open()
            .StockTx = .StockPostConn.BeginTransaction
            DBCONN.DBStockPostTransactions()

            'GL
            .DBIndex = 2
            Call DBCONN.GLPostCx() : .GLPostConn.open()
            .GLTx = .GLPostConn.BeginTransaction
            DBCONN.DBGLPostTransactions()

            Call DBCONN.GLSelectCx()
            Call DBCONN.StockSelectCx()
            .StockSelectConn.open()
            ' Ascending SerialNo order makes the header row (serial 0) come before the item lines.
            DBCONN.DBStockPostSelect("select * from Receipts2 where CompanyCode='" & SqlQuote(.CoyCode) & "' " & _
                "and AcctYear='" & SqlQuote(.AcctYear) & "' and VoucherNumber='" & SqlQuote(VoucherNumber) & "' order by SerialNo asc")
            While .StockPostdisplay.read

                If .StockPostdisplay("SerialNo") = 0 Then
                    PostedDate = Format(.StockPostdisplay("TransDate"), "dd/MMM/yyyy")
                    CurrencyCode = .StockPostdisplay("CurrencyCode")
                    ExchangeRate = .StockPostdisplay("ExchangeRate")
                    Amount = .StockPostdisplay("ItemAmount")
                    ReceivingMode = .StockPostdisplay("ReceivingMode")
                    ReceivingCode = .StockPostdisplay("ReceivingCode")
                    ChequeNumber = .StockPostdisplay("ChequeNumber")
                    CustomerCode = .StockPostdisplay("CustomerCode")
                    ItemDescription = .StockPostdisplay("ItemDesc")
                    Authorise = .StockPostdisplay("Authorise")
                    CreatedBy = .StockPostdisplay("Credtedby") ' Fetch to avoid amibuity in the stock transaction step

                    ' The header copy stores the current user's UID in the Authorise column, keeps
                    ' the original creator in Credtedby, and always writes SerialNo as '0'.
                    DBCONN.DBStockPostTransQuery("insert into Receipts(CompanyCode,AcctYear,VoucherNumber,SerialNo,CurrencyCode,ExchangeRate, " & _
                        "ItemAmount,ReceivingMode,ReceivingCode,ChequeNumber,TransDate,CustomerCode, " & _
                        "ItemDesc,Authorise,Credtedby) values('" & SqlQuote(.CoyCode) & "', " & _
                        "'" & SqlQuote(.AcctYear) & "','" & SqlQuote(VoucherNumber) & "','0','" & SqlQuote(CurrencyCode) & "', " & _
                        "'" & SqlQuote(ExchangeRate) & "','" & SqlQuote(Amount) & "','" & SqlQuote(ReceivingMode) & "', " & _
                        "'" & SqlQuote(ReceivingCode) & "','" & SqlQuote(ChequeNumber) & "','" & SqlQuote(PostedDate) & "','" & SqlQuote(CustomerCode) & "', " & _
                        "'" & SqlQuote(ItemDescription) & "','" & SqlQuote(.UID) & "','" & SqlQuote(CreatedBy) & "')")
                    'Multiline Insert into Transaction Tables    
                Else 'Post received Goods Item Lines in Receipt
                    ' Item lines carry only item columns, so header fields such as currency and
                    ' date stay on the serial 0 row alone.
                    DBCONN.DBStockPostTransQuery("insert into Receipts(CompanyCode,AcctYear,VoucherNumber,SerialNo,ItemDesc, " & _
                        "ItemGlAccount,ItemAmount,InvoiceNo,InvoiceAmount) values('" & SqlQuote(.CoyCode) & "', " & _
                        "'" & SqlQuote(.AcctYear) & "','" & SqlQuote(VoucherNumber) & "','" & SqlQuote(.StockPostdisplay("SerialNo")) & "', " & _
                        "'" & SqlQuote(.StockPostdisplay("ItemDesc")) & "','" & SqlQuote(.StockPostdisplay("ItemGlAccount")) & "', " & _
                        "'" & SqlQuote(.StockPostdisplay("ItemAmount")) & "','" & SqlQuote(.StockPostdisplay("InvoiceNo")) & "', " & _
                        "'" & SqlQuote(.StockPostdisplay("InvoiceAmount")) & "')")

                    Dim ReceiptRow As DataRow = InitialisePostings.ds.Tables("Receipts").Rows.Add()
                    ReceiptRow("SN") = .StockPostdisplay("SerialNo")
                    ReceiptRow("ItemDesc") = .StockPostdisplay("ItemDesc")
                    ReceiptRow("InvoiceNumber") = .StockPostdisplay("InvoiceNo")
                    ReceiptRow("GLAccount") = .StockPostdisplay("ItemGlAccount")
                    ' The table's ItemAmount column takes InvoiceAmount, while the insert above
                    ' stores ItemAmount and InvoiceAmount separately.
                    ReceiptRow("ItemAmount") = .StockPostdisplay("InvoiceAmount")
                End If
            End While
            .StockSelectConn.close()

            ErrorDescription = ""
            ' ItemDescription goes through SqlQuote here, so its quotes are already doubled when
            ' the posting call receives it.
            Call InitialisePostings.Receipts("ADD", ErrorDescription, ErrorInd, ChequeNumber, VoucherNumber, "Receipt", "ARP", Amount, PostedDate, SqlQuote(ItemDescription), CurrencyCode _
                                      , ExchangeRate, ReceivingMode, ReceivingCode, "Yes", CustomerCode, "", "", "", "") 'Post voucher Header
            If ErrorInd = "Y" Then
                MsgBox(ErrorDescription, MsgBoxStyle.Information, Me.Text)

            Else

                ' The staging rows are removed in the stock transaction, so they disappear only
                ' when the copied Receipts rows commit.
                DBCONN.DBStockPostTransQuery("delete from Receipts2 where CompanyCode='" & SqlQuote(.CoyCode) & "' " & _
                                      "and AcctYear='" & SqlQuote(.AcctYear) & "' and VoucherNumber='" & SqlQuote(VoucherNumber) & "'")
                ' Commits run in the order audit, stock, then GL, after which all three posting
                ' connections are closed.
                .AudTx.Commit() : .StockTx.Commit() : .GLTx.Commit() : .AudConn.Close() : .StockPostConn.Close() : .GLPostConn.Close()
            End If

        End With
    End Sub

    Private Function SqlQuote(ByVal value As Object) As String
        ' Concatenating with an empty string turns any value into text before quotes are doubled,
        ' so O'Neil becomes O''Neil and Nothing becomes an empty string.
        Return (String.Empty & value).Replace("'", "''")
    End Function



End Class
