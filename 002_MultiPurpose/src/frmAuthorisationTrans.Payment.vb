' Moves one staged payment voucher from Payments2 into Payments and posts it to the general ledger
' within a single run of AuthorisePayment. The method opens four connections, each with its own
' transaction: GL posting, stock, class and audit. It reads the staged lines in SerialNo order,
' copies each line into Payments, and collects the item lines in InitialisePostings.ds. It then
' finds the bank GL account for the voucher's payment code and calls InitialisePostings.Payments.
' Only when that call leaves ErrorInd other than "Y" are the staged rows deleted and all four
' transactions committed and closed.
Partial Public Class frmAuthorisationTrans
    Inherits System.Windows.Forms.Form

   ''''''''''''''''''''''''''''''''''''''Payment''''''''''''''''''''''''''''''
    Private Function SqlText(ByVal Value As Object) As String
        ' Converts any value to text with Convert.ToString and doubles every single quote so the
        ' result can sit inside a quoted SQL literal; for example O'Brien becomes O''Brien.
        Return Convert.ToString(Value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' ErrorInd is passed ByRef and set to "Y" here or by InitialisePostings.Payments; callers read
    ''' it to learn whether the voucher was posted.
    ''' </summary>
    Private Sub AuthorisePayment(ByVal VoucherNumber As String, ByRef ErrorInd As String)
        ' These defaults, such as today's date in dd/MMM/yyyy form, stay in use only if no
        ' SerialNo 0 header row is read below.
        Dim VoucherDate As Object = Format(Now, "dd/MMM/yyyy")
        Dim TotalAmountPaid As Object = 0.0
        Dim CurrencyCode As Object = ""
        Dim ExchangeRate As Object = 0.0
        Dim PaymentMode As Object = ""
        Dim PaymentCode As Object = ""
        Dim ChequeNumber As Object = ""
        Dim CustomerMode As Object = ""
        Dim CustomerCode As Object = ""
        Dim ItemDesc As Object = ""
        Dim PostedDate As Object = ""

        Dim DR As DataRow

        'Initialisation for GL Posting
        InitialisePostings.ds = New DataSet
        ' A new DataSet on every call keeps item lines from an earlier voucher out of this
        ' posting; the Payments table is filled with the item lines read below.
        InitialisePostings.ds.Tables.Clear()
        Dim DT As DataTable = New DataTable("Payments")
        DT.Columns.Add("SN")
        DT.Columns.Add("ItemDesc")
        DT.Columns.Add("GLAccount")
        DT.Columns.Add("ItemAmount")
        InitialisePostings.ds.Tables.Add(DT)

        'Create Connection and open for Transactions-GL Posting
        '-----------------------------------------------------------------
        frmParent.DBIndex = 2
        DBCONN.GLPostCx()
        frmParent.GLPostConn.Open()
        ' Nothing written through this transaction is permanent until the commit block at the end;
        ' the stock, class and audit connections below follow the same pattern.
        frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
        DBCONN.DBGLPostTransactions()

        'Initialisation for Stock Issue
        'Create Connection and open for transactions for Stock Posting
        '--------------------------------------------------------------------
        DBCONN.ClassSelectCx()
        DBCONN.GLSelectCx()
        frmParent.DBIndex = 3
        DBCONN.StockPostCx()
        frmParent.StockPostConn.Open()
        frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
        DBCONN.DBStockPostTransactions()

        'Initialisation for Project Posting
        'Create Connection and open for transactions for Project Posting
        '--------------------------------------------------------------------
        DBCONN.StockSelectCx()
        frmParent.DBIndex = 1
        DBCONN.ClassCx()
        frmParent.ClassConn.Open()
        frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
        DBCONN.DBClassTransactions()

        'Initialisation for Audit Trail
        'Create Connection and open for transactions for Audit Trail
        '--------------------------------------------------------------------
        DBCONN.AudCx()
        frmParent.AudConn.Open()
        frmParent.AudTx = frmParent.AudConn.BeginTransaction
        DBCONN.DBAudTransactions()


        'Extract data from Payment #1 for GL Posting
        'Create Connection and open for GL Posting
        '------------------------------------------------
        frmParent.GLSelectConn.Open()
        ' Ordering by SerialNo adds the item lines to the posting table in voucher order.
        DBCONN.DBGlPostSelect("select * from Payments2 where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & _
                              "and AcctYear='" & SqlText(frmParent.AcctYear) & "' and VoucherNumber='" & SqlText(VoucherNumber) & "' order by SerialNo asc")
        While frmParent.GlPostdisplay.Read
            ' SerialNo 0 is the voucher header: its values are kept in locals for the GL posting
            ' call, and the header row is written with the current UID in the Authorise column
            ' while PreparedBy keeps the staged value.
            If frmParent.GlPostdisplay("SerialNo") = 0 Then
                VoucherDate = Format(frmParent.GlPostdisplay("TransDate"), "dd/MMM/yyyy")
                PostedDate = Format(frmParent.GlPostdisplay("PostedDate"), "dd/MMM/yyyy")
                CurrencyCode = frmParent.GlPostdisplay("CurrencyCode")
                ExchangeRate = frmParent.GlPostdisplay("ExchangeRate")
                TotalAmountPaid = frmParent.GlPostdisplay("TotalAmountPaid")
                PaymentMode = frmParent.GlPostdisplay("PaymentMode")
                PaymentCode = frmParent.GlPostdisplay("PaymentCode")
                ChequeNumber = frmParent.GlPostdisplay("ChequeNumber")
                CustomerMode = frmParent.GlPostdisplay("CustomerMode")
                CustomerCode = frmParent.GlPostdisplay("CustomerCode")
                ItemDesc = frmParent.GlPostdisplay("ItemDesc")
                ' TransDate takes the reformatted dd/MMM/yyyy text in VoucherDate rather than the
                ' raw column value.
                DBCONN.DBGLPostTransQuery("insert into Payments(CompanyCode,AcctYear,VoucherNumber,SerialNo,CurrencyCode,ExchangeRate, " & _
                 "TotalAmountPaid,PaymentMode,PaymentCode,ChequeNumber,TransDate,CustomerMode, " & _
                 "CustomerCode,PayeeName,ItemDesc,Authorise,PreparedBy,IncludeCost) values('" & SqlText(frmParent.CoyCode) & "', " & _
                 "'" & SqlText(frmParent.AcctYear) & "','" & SqlText(frmParent.GlPostdisplay("VoucherNumber")) & "','0', " & _
                 "'" & SqlText(frmParent.GlPostdisplay("CurrencyCode")) & "','" & SqlText(frmParent.GlPostdisplay("ExchangeRate")) & "', " & _
                 "'" & SqlText(frmParent.GlPostdisplay("TotalAmountPaid")) & "','" & SqlText(frmParent.GlPostdisplay("PaymentMode")) & "', " & _
                 "'" & SqlText(frmParent.GlPostdisplay("PaymentCode")) & "','" & SqlText(frmParent.GlPostdisplay("ChequeNumber")) & "', " & _
                 "'" & SqlText(VoucherDate) & "','" & SqlText(frmParent.GlPostdisplay("CustomerMode")) & "', " & _
                 "'" & SqlText(frmParent.GlPostdisplay("CustomerCode")) & "','" & SqlText(frmParent.GlPostdisplay("PayeeName")) & "', " & _
                 "'" & SqlText(frmParent.GlPostdisplay("ItemDesc")) & "', " & _
                 "'" & SqlText(frmParent.UID) & "','" & SqlText(frmParent.GlPostdisplay("PreparedBy")) & "','" & SqlText(frmParent.GlPostdisplay("IncludeCost")) & "')")
                '***************************************************************
            Else
                ' Every nonzero SerialNo is treated as an item line: it is copied to Payments with
                ' its GL account, amount and quantity, and also added to the posting table.
                DBCONN.DBGLPostTransQuery("insert into Payments(CompanyCode,AcctYear,VoucherNumber,SerialNo,ItemDesc,ItemGlAccount, " & _
                "ItemAmount,Qty) values('" & SqlText(frmParent.CoyCode) & "','" & SqlText(frmParent.AcctYear) & "', " & _
                "'" & SqlText(frmParent.GlPostdisplay("VoucherNumber")) & "','" & SqlText(frmParent.GlPostdisplay("SerialNo")) & "', " & _
                "'" & SqlText(frmParent.GlPostdisplay("ItemDesc")) & "', " & _
                "'" & SqlText(frmParent.GlPostdisplay("ItemGlAccount")) & "','" & SqlText(frmParent.GlPostdisplay("ItemAmount")) & "', " & _
                "'" & SqlText(frmParent.GlPostdisplay("Qty")) & "')")
                DR = InitialisePostings.ds.Tables("Payments").Rows.Add()
                DR("SN") = frmParent.GlPostdisplay("SerialNo")
                ' This description is stored already quote-doubled, so an apostrophe appears twice
                ' in the posting table.
                DR("ItemDesc") = SqlText(frmParent.GlPostdisplay("ItemDesc"))
                DR("GLAccount") = frmParent.GlPostdisplay("ItemGlAccount")
                DR("ItemAmount") = frmParent.GlPostdisplay("ItemAmount")
            End If
        End While
        ' Only the read connection closes here; the four posting transactions stay open.
        frmParent.GLSelectConn.Close()

        'Get GL code corresponding to this Payment mode via Account code
        '--------------------------------------------------------------------
        Dim DR1 As Object = Nothing
        LoadDataSets.PaymentModeAccounts("Load", PaymentMode, CurrencyCode)
        Dim BankGLAcct As Object = ""
        ' Searches table 0 of frmParent.PaymentReceiptAccountDS by AccontCode (the column name as
        ' spelled there) for the voucher's payment code.
        DR1 = frmParent.PaymentReceiptAccountDS.Tables(0).Select("AccontCode='" & SqlText(PaymentCode) & "'")
        ' An upper bound below zero means Select matched no row, so the method sets ErrorInd and
        ' returns before any posting.
        If DR1.GetUpperBound(0) < 0 Then
            MsgBox("There is no GL Code not registered for Payment Account Code-> " & PaymentCode)
            ErrorInd = "Y"
            Exit Sub
        End If
        ' If several rows match, only the first one supplies the bank GL account.
        BankGLAcct = DR1(0)("GLAccountCode")
        '-----------------------------------------------------------------------

        Dim GLPostingMsg As Object = ""
        'Post to GL 

        InitialisePostings.Payments("ADD", GLPostingMsg, ErrorInd, ChequeNumber, VoucherNumber, TotalAmountPaid, VoucherDate, ItemDesc, _
                       CurrencyCode, ExchangeRate, PaymentMode, PaymentCode, CustomerMode, CustomerCode, BankGLAcct, PostedDate)
        ' On a posting error only the message is shown; the staged rows are not deleted and
        ' nothing is committed.
        If ErrorInd = "Y" Then
            MsgBox(GLPostingMsg, MsgBoxStyle.Information, Text)
        Else
            'delete from Payments2

            DBCONN.DBGLPostTransQuery("delete from Payments2 where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & _
                              "and AcctYear='" & SqlText(frmParent.AcctYear) & "' and VoucherNumber='" & SqlText(VoucherNumber) & "'")
            'Commit all transactions for Posting
            '-----------------------------------------------------
            frmParent.GLTx.Commit()
            ' Each transaction is committed separately, in the order GL, stock, class, audit.
            frmParent.StockTx.Commit()
            frmParent.ClassTx.Commit()
            frmParent.AudTx.Commit()

            ' The connections are closed only after every commit has run.
            frmParent.GLPostConn.Close()
            frmParent.StockPostConn.Close()
            frmParent.ClassConn.Close()
            frmParent.AudConn.Close()
        End If
    End Sub
End Class
