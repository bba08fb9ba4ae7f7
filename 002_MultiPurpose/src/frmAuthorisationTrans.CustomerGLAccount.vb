' Moves a pending record from a staging table into its live table: a customer from Customers2 into
' Customers, or a non-heading account from GLAccounts2 into GLAccounts. Each method opens a
' transaction on the audit connection and another on the posting connection, reads the staged row,
' writes it to the live table and deletes it from staging inside the posting transaction, and then
' commits audit before posting. DBIndex is set to 1 before the audit connection is built, and to 3
' or 2 before the stock or GL posting connection.
Imports System.Data.OleDb
Partial Public Class frmAuthorisationTrans
    Inherits System.Windows.Forms.Form

    Private Sub AuthoriseCustomer(ByVal VoucherNumber As String, ByRef ErrorInd As String)
        Dim SQL1, SQL3 As String

        frmParent.DBIndex = 1
        DBCONN.AudCx()
        frmParent.AudConn.Open()
        ' The transaction is begun before DBAudTransactions is called. It stays open until the
        ' Commit near the end of the method.
        frmParent.AudTx = frmParent.AudConn.BeginTransaction
        DBCONN.DBAudTransactions()

        frmParent.DBIndex = 3
        DBCONN.StockPostCx()
        frmParent.StockPostConn.Open()
        frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
        DBCONN.DBStockPostTransactions()
        DBCONN.StockSelectCx()
        frmParent.StockSelectConn.Open()

        DBCONN.DBStockPostSelect("select * from Customers2 where CompanyCode='" & frmParent.CoyCode & "' " _
                                 & "and CustomerNo='" & SqlLiteral(VoucherNumber) & "'")
        ' Only the first matching row is read. If nothing is staged under this number, the insert
        ' is skipped, but the delete and both commits still run, so the method finishes without an
        ' error.
        If frmParent.StockPostdisplay.Read() = True Then
            ' The insert names its columns; the sub-accounts, category and loyalty code follow in
            ' the update below.
            SQL1 = "insert into Customers(CompanyCode,CustomerNo,Title,Surname,FirstName,OtherName,DateOfBirth,Sex,MaritalStatus,Religion,Nationality,StateOfOrigin,LocalGovt," _
            & "WeddAniversary,ColourPref,PrefSizes,CustomerRating,CurrencyCode,OtherInfo,HomeAddress,OfficeAddress,ContactPhone,ContactPhone2,Email,Email2,Fax,BB,Facebook,Twitter,Authorise,Credtedby) values('" & frmParent.CoyCode & "','" & SqlLiteral(VoucherNumber) & "', " & "'" & SqlLiteral(frmParent.StockPostdisplay("Title")) & "','" & SqlLiteral(frmParent.StockPostdisplay("Surname")) & "', " _
            & "'" & SqlLiteral(frmParent.StockPostdisplay("FirstName")) & "', " _
            & "'" & SqlLiteral(frmParent.StockPostdisplay("OtherName")) & "', " _
            & "'" & Format(frmParent.StockPostdisplay("DateOfBirth"), "dd/MMM/yyyy") & "','" & SqlLiteral(frmParent.StockPostdisplay("Sex")) & "', " _
            & "'" & SqlLiteral(frmParent.StockPostdisplay("MaritalStatus")) & "','" & SqlLiteral(frmParent.StockPostdisplay("Religion")) & "', " _
            & "'" & SqlLiteral(frmParent.StockPostdisplay("Nationality")) & "', " _
            & "'" & SqlLiteral(frmParent.StockPostdisplay("StateOfOrigin")) & "','" & SqlLiteral(frmParent.StockPostdisplay("LocalGovt")) & "', " _
            & "'" & Format(frmParent.StockPostdisplay("WeddAniversary"), "dd/MMM/yyyy") & "','" & SqlLiteral(frmParent.StockPostdisplay("ColourPref")) & "', " _
            & "'" & SqlLiteral(frmParent.StockPostdisplay("PrefSizes")) & "','" & SqlLiteral(frmParent.StockPostdisplay("CustomerRating")) & "', " _
            & "'" & SqlLiteral(frmParent.StockPostdisplay("CurrencyCode")) & "','" & SqlLiteral(frmParent.StockPostdisplay("OtherInfo")) & "', " _
            & "'" & SqlLiteral(frmParent.StockPostdisplay("HomeAddress")) & "','" & SqlLiteral(frmParent.StockPostdisplay("OfficeAddress")) & "', " _
            & "'" & SqlLiteral(frmParent.StockPostdisplay("ContactPhone")) & "','" & SqlLiteral(frmParent.StockPostdisplay("ContactPhone2")) & "', " _
            & "'" & SqlLiteral(frmParent.StockPostdisplay("Email")) & "','" & SqlLiteral(frmParent.StockPostdisplay("Email2")) & "', " _
            & "'" & SqlLiteral(frmParent.StockPostdisplay("Fax")) & "','" & SqlLiteral(frmParent.StockPostdisplay("BB")) & "','" & SqlLiteral(frmParent.StockPostdisplay("Facebook")) & "','" & SqlLiteral(frmParent.StockPostdisplay("Twitter")) & "', " _
            & "'" & frmParent.UID & "','" & SqlLiteral(frmParent.StockPostdisplay("Credtedby")) & "')"

            ' The dates in SQL1 are written as day/abbreviated-month/year text. For example, 5
            ' March 1990 becomes '05/Mar/1990' under an English culture, because Format takes the
            ' month name from the current culture.
            DBCONN.DBStockPostTransQuery(SQL1)
            ' The OleDb parameters are positional, so the six values must follow the order of the
            ' question marks, with CompanyCode and CustomerNo last. Appending "" turns a DBNull
            ' field into an empty string before it is bound.
            PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "update Customers set SubAcct1=?,SubAcct2=?,CustomerCategory=?,LoyaltyCode=? where CompanyCode=? and CustomerNo=?", _
                                  frmParent.StockPostdisplay("SubAcct1") & "", frmParent.StockPostdisplay("SubAcct2") & "", frmParent.StockPostdisplay("CustomerCategory") & "", _
                                  frmParent.StockPostdisplay("LoyaltyCode") & "", frmParent.CoyCode & "", VoucherNumber)
        End If

        ' The select connection is closed once the staged values have been copied. The posting
        ' transaction is still open at this point.
        frmParent.StockSelectConn.Close()


        ' The staged row is deleted inside the same posting transaction as the insert, so both
        ' changes are committed together.
        SQL3 = "delete from Customers2 where CompanyCode='" & frmParent.CoyCode & "' " _
        & "and CustomerNo='" & SqlLiteral(VoucherNumber) & "'"
        DBCONN.DBStockPostTransQuery(SQL3)

        ' The audit and posting transactions are committed separately, audit first.
        frmParent.AudTx.Commit()
        frmParent.StockTx.Commit()
        frmParent.AudConn.Close()
        frmParent.StockPostConn.Close()
    End Sub

    ''' <summary>
    ''' Follows the same steps as AuthoriseCustomer, but uses DBIndex 2 and the GL connections and
    ''' transaction.
    ''' </summary>
    Private Sub AuthoriseGLAccount(ByVal VoucherNumber As String, ByRef ErrorInd As String)
        Dim SQL1, SQL3 As String
        frmParent.DBIndex = 1
        DBCONN.AudCx()
        frmParent.AudConn.Open()
        frmParent.AudTx = frmParent.AudConn.BeginTransaction
        DBCONN.DBAudTransactions()

        frmParent.DBIndex = 2
        DBCONN.GLPostCx()
        frmParent.GLPostConn.Open()
        frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
        DBCONN.DBGLPostTransactions()
        DBCONN.GLSelectCx()
        frmParent.GLSelectConn.Open()

        ' Both the select and the delete filter on AccountHead='N'. A staged heading account with
        ' the same code is therefore neither copied nor removed.
        DBCONN.DBGlPostSelect("select * from GLAccounts2 where CompanyCode='" & frmParent.CoyCode & "' " _
                               & "and AccountHead='N' and AcctCode='" & SqlLiteral(VoucherNumber) & "'")
        If frmParent.GlPostdisplay.Read() = True Then
            ' This insert is positional too, in the seven columns of GLAccounts (which, as
            ' frmGLAccounts writes it, keeps no Authorise or Credtedby). The literal 'N' matches
            ' the AccountHead filter used in the select.
            SQL1 = "insert into GLAccounts values('" & frmParent.CoyCode & "', " _
            & "'" & SqlLiteral(VoucherNumber) & "','" & SqlLiteral(frmParent.GlPostdisplay("AcctName")) & "', " _
            & "'" & SqlLiteral(frmParent.GlPostdisplay("SumAcct")) & "','" & SqlLiteral(frmParent.GlPostdisplay("CurrencyCode")) & "', " _
            & "'" & SqlLiteral(frmParent.GlPostdisplay("AccountGroup")) & "','N')"

            DBCONN.DBGLPostTransQuery(SQL1)
        End If

        frmParent.GLSelectConn.Close()


        SQL3 = "delete from GLAccounts2 where CompanyCode='" & frmParent.CoyCode & "' " _
        & "and AcctCode='" & SqlLiteral(VoucherNumber) & "' and AccountHead='N'"
        DBCONN.DBGLPostTransQuery(SQL3)

        ' As in AuthoriseCustomer, the audit transaction commits before the GL posting
        ' transaction, and both connections are closed afterwards.
        frmParent.AudTx.Commit()
        frmParent.GLTx.Commit()
        frmParent.AudConn.Close()
        frmParent.GLPostConn.Close()
    End Sub
End Class
