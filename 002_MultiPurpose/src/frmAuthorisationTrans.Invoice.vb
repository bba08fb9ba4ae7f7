' Authorises one unposted invoice by copying its rows from Invoices2 into Invoices, passing the
' header totals to Sales for ledger posting, and then deleting the Invoices2 rows. Three
' transactions (audit, stock posting and general ledger) are begun on frmParent's connections
' before any write. All three are committed together only when ErrorInd does not come back as "Y".
' Reads use a separate stock select connection, which is opened and closed around each reader.
' Item lines are also gathered into the form-level dataset ds.
Partial Public Class frmAuthorisationTrans
    Inherits Form

#Region "Authorisation and posting"
    ''' <summary>
    ''' VoucherNumber picks the Invoices2 rows to authorise. ErrorInd is passed ByRef into Sales,
    ''' and its value after that call decides whether the work is committed.
    ''' </summary>
    Private Sub AuthoriseInvoice(ByVal VoucherNumber As String, ByRef ErrorInd As String)
        'Fields, Variables and objects for the postings 
        Dim GLDescrip, Division, Name, TransDate, CurrencyCode, Salesman, Acct,
            CustomerCode, Sign, InvType, AttachTo As Object
        Dim ExchangeRate, TotalInvoiceAmount, GrandTotalAmount, Discount, VAT, Commission, ItemQty, UnitPrice, Query As Object
        Dim dt As DataTable
        Dim DM As DataRow

        'Initialisations
        TransDate = Format(Now, "dd/MMM/yyyy")
        CustomerCode = ""
        TotalInvoiceAmount = 0.0
        GLDescrip = ""
        CurrencyCode = ""
        ' Starting at 1 means a voucher with no header row still passes a neutral rate to Sales.
        ExchangeRate = 1.0
        UnitPrice = ""
        Name = ""
        Salesman = ""
        Division = ""
        GrandTotalAmount = ""
        Discount = 0.0
        VAT = 0.0
        ItemQty = 0.0
        Commission = 0.0
        InvType = ""
        AttachTo = ""

        'THIS BLOCK WORKS AS A TABLE that STORES data for operations
        ds = New DataSet
        With ds
            .Tables.Clear()  'clears all data in the dataset table

            ' One row is added here per item line; the columns are untyped, and GLAccount and
            ' CostPrice start as empty and zero.
            dt = New DataTable("Sales")  'creates a table to store data
            dt.Columns.Add("SN")
            dt.Columns.Add("StockItem")
            dt.Columns.Add("ItemLocation")
            dt.Columns.Add("ItemQty")
            dt.Columns.Add("ItemAmount")
            dt.Columns.Add("BulkRetFact")
            dt.Columns.Add("GLAccount")
            dt.Columns.Add("CostPrice")
            .Tables.Add(dt)
        End With

        'Starting all database transactions- All database transactions are instantiated in the DBCONN module

        'INITIALISING AUDIT TRAIL TRANSACTION
        frmParent.DBIndex = 1 : AudCx()
        frmParent.AudConn.Open()
        frmParent.AudTx = frmParent.AudConn.BeginTransaction

        DBAudTransactions()

        'INITIALISING STOCKPOSTING TRANSACTION
        frmParent.DBIndex = 3 : StockPostCx()
        frmParent.StockPostConn.Open()
        frmParent.StockTx = frmParent.StockPostConn.BeginTransaction

        DBStockPostTransactions()

        'INITIALISING GENERAL LEDGER POSTING TRANSACTION
        frmParent.DBIndex = 2 : GLPostCx()
        frmParent.GLPostConn.Open()
        frmParent.GLTx = frmParent.GLPostConn.BeginTransaction

        DBGLPostTransactions()
        GLSelectCx()

        ' Acct is cleared so that a missing ReceivablesAccount parameter leaves it empty rather
        ' than stale.
        Acct = "" : StockSelectCx()
        frmParent.StockSelectConn.Open()

        'OPENING THE RECEIVABLES CONTROL ACCOUNT
        DBStockPostSelect("select * from SystemParameters where CompanyCode='" & frmParent.CoyCode & "' " & _
                          "and ModuleName='ARP' and FieldName='ReceivablesAccount'")
        ' If no ReceivablesAccount parameter exists for the company, Acct stays empty and Sales
        ' falls back to frmParent.ReceivablesAccount.
        If frmParent.StockPostdisplay.Read = True Then Acct = frmParent.StockPostdisplay("ParamValue")
        frmParent.StockSelectConn.Close()
        frmParent.StockSelectConn.Open()
        ' The sales account is the POS parameter the sales windows post to, read once the
        ' receivables reader is closed (SqlClient takes one open reader a connection).
        Dim SalesAcct As Object = ""
        ' Appending "" turns a Nothing company code into an empty string; SalesAcct stays empty
        ' when no POS parameter row exists.
        Dim SalesParam As DataTable = PublicFunctions.ParamTable(frmParent.StockSelectConn, "select ParamValue from SystemParameters where CompanyCode=? and ModuleName='POS' and FieldName='POSSalesGLAccount'", frmParent.CoyCode & "")
        If SalesParam.Rows.Count > 0 Then SalesAcct = SalesParam.Rows(0)("ParamValue")
        'AUTHORISING THE SALES TRANSACTION
        DBStockPostSelect("select * from Invoices2 where CompanyCode='" & frmParent.CoyCode & "' " & _
                               "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & Replace(VoucherNumber, "'", "''") & "' order by SerialNo asc")


        Do While frmParent.StockPostdisplay.Read
            ' SerialNo 0 is the header row holding the totals, customer, currency and rates; every
            ' other SerialNo is an item line.
            If frmParent.StockPostdisplay("SerialNo") = 0 Then
                TransDate = Format(frmParent.StockPostdisplay("TransDate"), "dd/MMM/yyyy")
                TotalInvoiceAmount = frmParent.StockPostdisplay("TotalInvoiceAmount")

                ' Concatenating "" turns a DBNull description into an empty string, so the later
                ' GLDescrip.Replace call has a string to work on.
                GLDescrip = frmParent.StockPostdisplay("ItemDesc") & ""
                CurrencyCode = frmParent.StockPostdisplay("CurrencyCode")
                ExchangeRate = frmParent.StockPostdisplay("ExchangeRate")
                CustomerCode = frmParent.StockPostdisplay("CustomerCode")
                Salesman = frmParent.StockPostdisplay("SalesMan")
                Discount = frmParent.StockPostdisplay("Discount")
                VAT = frmParent.StockPostdisplay("VAT")
                Commission = frmParent.StockPostdisplay("Commission")
                InvType = frmParent.StockPostdisplay("InvoiceType")
                AttachTo = frmParent.StockPostdisplay("AttachTo")

                'INVOICE
                Query = "insert into Invoices(CompanyCode,AcctYear,VoucherNumber,SerialNo,CurrencyCode,ExchangeRate, " & _
                        "TotalInvoiceAmount,TransDate,CustomerCode,ItemDesc,SalesMan,Authorise,Discount,VAT, " & _
                        "Commission,FinishedPayment,Credtedby,InvoiceType,AttachTo" & _
                        ") values('" & frmParent.CoyCode & "', " & "'" & frmParent.AcctYear & "','" & SqlText(frmParent.StockPostdisplay("VoucherNumber")) & "','0', " & _
                         "'" & SqlText(frmParent.StockPostdisplay("CurrencyCode")) & "','" & SqlText(frmParent.StockPostdisplay("ExchangeRate")) & "', " & _
                          "'" & SqlText(frmParent.StockPostdisplay("TotalInvoiceAmount")) & "', " & "'" & Format(frmParent.StockPostdisplay("TransDate"), "dd/MMM/yyyy") & "','" & _
                          SqlText(frmParent.StockPostdisplay("CustomerCode")) & "', " & "'" & SqlText(frmParent.StockPostdisplay("ItemDesc")) & "', " & _
                          "'" & SqlText(frmParent.StockPostdisplay("SalesMan")) & "','" & frmParent.UID & "', " & "'" & SqlText(frmParent.StockPostdisplay("Discount")) & "','" & SqlText(frmParent.StockPostdisplay("VAT")) & "', " & _
                          "'" & SqlText(frmParent.StockPostdisplay("Commission")) & "','N','" & SqlText(frmParent.StockPostdisplay("Credtedby")) & "', " & "'" & SqlText(frmParent.StockPostdisplay("InvoiceType")) & "','" & SqlText(frmParent.StockPostdisplay("AttachTo")) & "')"
                DBStockPostTransQuery(Query)
            Else
                ' The item copy writes CostPrice and DiscountRate as zero whatever the source row
                ' holds.
                Query = "insert into Invoices(CompanyCode,AcctYear,VoucherNumber,SerialNo,StockItem,ItemDesc,SalesLocations, " & _
                         "ItemQty,UnitPrice,AltUnitPrice,ItemAmount,BulkRetFact,PBContent,LME,QP,CostPrice,DiscountRate" & _
                         ") values('" & frmParent.CoyCode & "','" & frmParent.AcctYear & "', " & "'" & SqlText(frmParent.StockPostdisplay("VoucherNumber")) & "','" & SqlText(frmParent.StockPostdisplay("SerialNo")) & "', " & _
                          "'" & SqlText(frmParent.StockPostdisplay("StockItem")) & "','" & Replace(frmParent.StockPostdisplay("ItemDesc") & "", "'", "''") & "','" & SqlText(frmParent.StockPostdisplay("SalesLocations")) & "', " & _
                          "'" & SqlText(frmParent.StockPostdisplay("ItemQty")) & "','" & SqlText(frmParent.StockPostdisplay("UnitPrice")) & "', " & _
                          "'" & SqlText(frmParent.StockPostdisplay("AltUnitPrice")) & "','" & SqlText(frmParent.StockPostdisplay("ItemAmount")) & "', " & _
                          "'" & SqlText(frmParent.StockPostdisplay("BulkRetFact")) & "','" & SqlText(frmParent.StockPostdisplay("PBContent")) & "', " & _
                          "'" & SqlText(frmParent.StockPostdisplay("LME")) & "','" & SqlText(frmParent.StockPostdisplay("QP")) & "','0','0')"
                DBStockPostTransQuery(Query)

                With ds
                    ' Each item line is mirrored into the Sales table with the same SerialNo,
                    ' item, location, quantity, amount and bulk factor that were just inserted.
                    DM = .Tables("Sales").Rows.Add()
                    DM("SN") = frmParent.StockPostdisplay("SerialNo")
                    DM("StockItem") = frmParent.StockPostdisplay("StockItem")
                    DM("ItemLocation") = frmParent.StockPostdisplay("SalesLocations")
                    DM("ItemQty") = frmParent.StockPostdisplay("ItemQty")
                    DM("ItemAmount") = frmParent.StockPostdisplay("ItemAmount")
                    DM("BulkRetFact") = frmParent.StockPostdisplay("BulkRetFact")
                    DM("GLAccount") = ""
                    DM("CostPrice") = 0
                End With
            End If
        Loop

        ' Closed only after every row is read, because the reader above uses this connection.
        frmParent.StockSelectConn.Close()
        ' Sign starts empty and carries back the message that is shown when ErrorInd is "Y".
        Sign = ""

        'Posting to General Ledger
        Call Sales("ADD", Sign, ErrorInd, "", VoucherNumber, "Invoice", TotalInvoiceAmount, _
                        TransDate, GLDescrip.Replace("'", "''"), CurrencyCode, ExchangeRate, _
                        "", "", "Yes", "Registered", CustomerCode, Salesman, _
                        "", Discount, VAT, Commission, TotalInvoiceAmount - Discount + VAT, _
                        SalesAcct, Format(Now, "dd/MMM/yyyy HH:mm:ss"), _
                        "", Acct, "", 0.0#, "No", 0.0#, "", "", "", 0.0#, 0.0#, "", "")

        ' On "Y" only the message is shown; the delete, commits and closes below are skipped.
        If ErrorInd = "Y" Then
            MsgBox(Sign, MsgBoxStyle.Information, Text)
        Else
            'Clearing Invoice from Unposted Transactions Relation
            DBStockPostTransQuery("delete from Invoices2 where CompanyCode='" & frmParent.CoyCode & "' " & _
                                     "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & Replace(VoucherNumber, "'", "''") & "'")
            ' The three commits run one after another in audit, stock and ledger order, and each
            ' connection is closed only after all of them.
            frmParent.AudTx.Commit()
            frmParent.StockTx.Commit()
            frmParent.GLTx.Commit()

            frmParent.AudConn.Close()
            frmParent.StockPostConn.Close()
            frmParent.GLPostConn.Close()
        End If
    End Sub

#End Region

End Class
