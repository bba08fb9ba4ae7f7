' Authorises a pending debit or credit note by copying its rows from DebitCreditNote2 into
' DebitCreditNote and then posting it through DBCRNote. The GL, stock, class and audit connections
' live on frmParent, and each one has its transaction begun before its Db* helper is called. The
' header row (SerialNo 0) supplies the note's date, type, currency, amount, customer and
' beneficiary. The other rows are item lines, and they also fill the in-memory DBCRNote table. The
' pending copy is deleted and all four transactions are committed only when DBCRNote leaves
' ErrorInd other than "Y".
Imports System.Data.OleDb
Partial Public Class frmAuthorisationTrans
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ErrorInd is ByRef so that the result set by DBCRNote reaches the caller, where "Y" marks a
    ''' failed posting.
    ''' </summary>
    Private Sub AuthoriseDebitCredit(ByVal VoucherNumber As String, ByRef ErrorInd As String)
        ' These defaults are what reach DBCRNote if no SerialNo 0 row is read, and TransDate
        ' starts as today in the same dd/MMM/yyyy form as the header date.
        Dim TransDate As Object = Format(Now, "dd/MMM/yyyy")
        Dim TransType As Object = ""
        Dim ItemAmount As Object = 0.0
        Dim CurrencyCode As Object = ""
        Dim ExchangeRate As Object = 0.0
        Dim CustomerCode As Object = ""
        Dim Beneficiary As Object = ""
        Dim ItemDesc As Object = ""
        Dim ReceiptsDbtrCode As Object

        ' The DBCRNote table gathers only the item lines, each with its serial, description, GL
        ' account and amount.
        ds = New DataSet
        ds.Tables.Clear()
        Dim tbl As DataTable = New DataTable("DBCRNote")
        tbl.Columns.Add("SN")
        tbl.Columns.Add("ItemDesc")
        tbl.Columns.Add("GLAccount")
        tbl.Columns.Add("ItemAmount")

        ds.Tables.Add(tbl)

        frmParent.DBIndex = 2
        GLPostCx()
        frmParent.GLPostConn.Open()
        ' The transaction is begun before DBGLPostTransactions is called, the same order used for
        ' the stock, class and audit connections below.
        frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
        DBGLPostTransactions()
        GLSelectCx()
        ClassSelectCx()

        frmParent.DBIndex = 3
        StockPostCx()
        frmParent.StockPostConn.Open()
        frmParent.StockTx = frmParent.StockPostConn.BeginTransaction()
        DBStockPostTransactions()
        ' ReceiptsDbtrCode stays empty when the company has no ARP ReceivablesAccount parameter,
        ' and only the first matching row is used.
        ReceiptsDbtrCode = ""
        StockSelectCx()
        ' The stock select connection is opened just for this lookup and closed straight after the
        ' single read.
        frmParent.StockSelectConn.Open()
        DBStockPostSelect("select * from SystemParameters where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & _
        "and ModuleName='ARP' and FieldName='ReceivablesAccount'")
        If frmParent.StockPostdisplay.Read = True Then
            ReceiptsDbtrCode = frmParent.StockPostdisplay("ParamValue")
        End If
        frmParent.StockSelectConn.Close()

        frmParent.DBIndex = 1
        ClassCx()
        frmParent.ClassConn.Open()
        frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
        DBClassTransactions()
        AudCx()
        frmParent.AudConn.Open()
        frmParent.AudTx = frmParent.AudConn.BeginTransaction

        DBAudTransactions()
        ' Rows come back in ascending SerialNo, so a header row 0 is met before the item lines.
        frmParent.GLSelectConn.Open()
        DBGlPostSelect("select * from DebitCreditNote2 where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & _
        "and AcctYear='" & SqlText(frmParent.AcctYear) & "' and VoucherNumber='" & SqlText(VoucherNumber) & "' order by SerialNo asc")
        Dim row As DataRow
        While frmParent.GlPostdisplay.Read
            ' The header row is inserted with Authorise set to the current UID, while PreparedBy
            ' keeps the original preparer from the pending row.
            If frmParent.GlPostdisplay("SerialNo") = 0 Then
                TransDate = Format(frmParent.GlPostdisplay("TransDate"), "dd/MMM/yyyy")
                TransType = frmParent.GlPostdisplay("TransType")
                CurrencyCode = frmParent.GlPostdisplay("CurrencyCode")
                ExchangeRate = frmParent.GlPostdisplay("ExchangeRate")
                ItemAmount = frmParent.GlPostdisplay("ItemAmount")
                CustomerCode = frmParent.GlPostdisplay("CustomerCode")
                ItemDesc = frmParent.GlPostdisplay("ItemDesc")
                Beneficiary = frmParent.GlPostdisplay("Beneficiary")
                DBGLPostTransQuery("insert into DebitCreditNote(CompanyCode,AcctYear,VoucherNumber,SerialNo,CurrencyCode,ExchangeRate, " & _
                "ItemAmount,TransDate,CustomerCode,ItemDesc,Authorise,PreparedBy,TransType,Beneficiary) values('" & _
                SqlText(frmParent.CoyCode) & "','" & SqlText(frmParent.AcctYear) & "', " & _
                "'" & SqlText(frmParent.GlPostdisplay("VoucherNumber")) & "','0','" & SqlText(frmParent.GlPostdisplay("CurrencyCode")) & "','" & SqlText(frmParent.GlPostdisplay("ExchangeRate")) & "', " & _
                "'" & SqlText(frmParent.GlPostdisplay("ItemAmount")) & "','" & SqlText(TransDate) & "','" & SqlText(frmParent.GlPostdisplay("CustomerCode")) & "', " & _
                "'" & SqlText(frmParent.GlPostdisplay("ItemDesc")) & "', '" & SqlText(frmParent.UID) & "','" & SqlText(frmParent.GlPostdisplay("PreparedBy")) & "', " & _
                "'" & SqlText(frmParent.GlPostdisplay("TransType")) & "','" & SqlText(Beneficiary) & "')")
            Else
                ' Item lines are copied with their serial and GL account, but without currency,
                ' date or customer.
                DBGLPostTransQuery("insert into DebitCreditNote(CompanyCode,AcctYear,VoucherNumber,SerialNo,ItemDesc,ItemGlAccount, " & _
                "ItemAmount,TransType) values('" & SqlText(frmParent.CoyCode) & "','" & SqlText(frmParent.AcctYear) & "', " & _
                "'" & SqlText(frmParent.GlPostdisplay("VoucherNumber")) & "','" & SqlText(frmParent.GlPostdisplay("SerialNo")) & "', " & _
                "'" & SqlText(frmParent.GlPostdisplay("ItemDesc")) & "','" & SqlText(frmParent.GlPostdisplay("ItemGlAccount")) & "', " & _
                "'" & SqlText(frmParent.GlPostdisplay("ItemAmount")) & "','" & SqlText(frmParent.GlPostdisplay("TransType")) & "')")

                row = ds.Tables("DBCRNote").Rows.Add()
                row("SN") = frmParent.GlPostdisplay("SerialNo")
                ' ItemDesc goes through SqlText before it is stored in the table, while the other
                ' columns are stored as read.
                row("ItemDesc") = SqlText(frmParent.GlPostdisplay("ItemDesc"))
                row("GLAccount") = frmParent.GlPostdisplay("ItemGlAccount")
                row("ItemAmount") = frmParent.GlPostdisplay("ItemAmount")
            End If
        End While
        frmParent.GLSelectConn.Close()

        Dim ErrorMsg1 As Object = ""
        ' ErrorMsg1 receives the text shown to the user when DBCRNote sets ErrorInd to "Y".
        DBCRNote(TransType, "ADD", ErrorMsg1, ErrorInd, VoucherNumber, ItemAmount, TransDate, ItemDesc, CurrencyCode, ExchangeRate, CustomerCode, Beneficiary, "Yes", ReceiptsDbtrCode)

        ' On this branch nothing is deleted or committed, so the note remains in DebitCreditNote2.
        If ErrorInd = "Y" Then
            MsgBox(ErrorMsg1, 64, Me.Text)
        Else
            ' The pending copy is deleted inside the GL transaction, so it goes only when that
            ' transaction commits.
            DBGLPostTransQuery("delete from DebitCreditNote2 where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & _
            "and AcctYear='" & SqlText(frmParent.AcctYear) & "' and VoucherNumber='" & SqlText(VoucherNumber) & "' and TransType='" & SqlText(TransType) & "'")
            ' Each commit is a separate transaction, done in the order GL, stock, class and then
            ' audit, after which the four posting connections are closed.
            frmParent.GLTx.Commit()
            frmParent.StockTx.Commit()
            frmParent.ClassTx.Commit()
            frmParent.AudTx.Commit()
            frmParent.GLPostConn.Close()
            frmParent.StockPostConn.Close()
            frmParent.ClassConn.Close()
            frmParent.AudConn.Close()

        End If
    End Sub

End Class
