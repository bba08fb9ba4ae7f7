''' <summary>
''' Line-level posting: the accounting period of a date, one GL line (GLTransactions), one stock
''' line (StockTransactions) and the removal of a voucher's lines. The caller opens the posting
''' connections and transactions (GLPostConn/GLTx, StockPostConn/StockTx) and commits them.
''' Values go to the database as parameters: ? in the SQL, @pN for the MSSQL database type.
''' </summary>
Module PostVouchers

    Private PeriodTable As DataTable
    Private PeriodKey As String = ""

    ''' <summary>
    ''' Finds the period of the accounting year AcctYear that holds the date DateText. PeriodNo
    ''' comes back 0 and ErrorInd "Y" with ErrMsg set when no period of the year holds it.
    ''' </summary>
    Public Sub GetPeriodNo(ByVal AcctYear As Object, ByVal DateText As Object, ByRef PeriodNo As Object, ByRef ErrMsg As Object, ByRef ErrorInd As Object)
        PeriodNo = 0
        If Not IsDate(DateText) Then
            ErrMsg = "Transaction Date-> " & DateText & " is not a valid date"
            ErrorInd = "Y"
            Exit Sub
        End If
        LoadPeriods(AcctYear)
        PeriodNo = FindPeriod(CDate(DateText))
        If PeriodNo = 0 Then
            If PeriodTable.Rows.Count = 0 Then
                ErrMsg = "There are no accounting periods defined for year-> " & AcctYear & ", please define the periods first"
            Else
                ErrMsg = "Transaction Date-> " & Format(CDate(DateText), "dd/MMM/yyyy") & " is not within the periods of accounting year-> " & AcctYear
            End If
            ErrorInd = "Y"
        End If
    End Sub

    ''' <summary>
    ''' Reads the company's PeriodDefinition rows for the year from the system database.
    ''' </summary>
    Private Sub LoadPeriods(ByVal AcctYear As Object)
        Dim Conn As Object = NewConnection(1)
        Conn.Open()
        Try
            PeriodTable = ParamTable(Conn, "select * from PeriodDefinition where CompanyCode=? and AcctYear=?", frmParent.CoyCode & "", AcctYear & "")
        Finally
            Conn.Close()
        End Try
        PeriodKey = frmParent.CoyCode & "|" & AcctYear
    End Sub

    Private Function FindPeriod(ByVal TransDate As Date) As Integer
        For Each r As DataRow In PeriodTable.Rows
            If IsDate(r("PeriodStart")) AndAlso IsDate(r("PeriodEnd")) Then
                If TransDate.Date >= CDate(r("PeriodStart")).Date AndAlso TransDate.Date <= CDate(r("PeriodEnd")).Date Then
                    Return CInt(r("PeriodNo"))
                End If
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Writes one GLTransactions line on GLPostConn inside GLTx. A negative amount is posted on
    ''' the other side; a zero amount writes nothing. Opening balances carry period 0.
    ''' </summary>
    Public Sub GLDebitCredit(ByVal CoyCode As Object, ByVal AcctYear As Object, ByVal VoucherNo As Object, ByVal GLAccount As Object, _
                             ByVal SerialNo As Object, ByVal ChequeNo As Object, ByVal Amount As Object, ByVal TransDate As Object, _
                             ByVal DebitCredit As Object, ByVal ItemDesc As Object, ByVal TransSource As Object, ByVal CurrencyCode As Object, _
                             ByVal ExchangeRate As Object, ByRef ErrMsg As Object, ByRef ErrorInd As Object, ByVal PostedDate As Object)
        Dim TransAmount As Double = PostNum(Amount)
        If TransAmount = 0 Then Exit Sub
        If TransAmount < 0 Then
            TransAmount = -TransAmount
            If DebitCredit = "D" Then DebitCredit = "C" Else DebitCredit = "D"
        End If
        If Convert.ToString(GLAccount) = "" Then
            ErrMsg = "GL Account cannot be blank for " & TransSource & " Voucher-> " & VoucherNo
            ErrorInd = "Y"
            Exit Sub
        End If
        If Not IsDate(TransDate) Then
            ErrMsg = "Transaction Date-> " & TransDate & " is not a valid date"
            ErrorInd = "Y"
            Exit Sub
        End If

        Dim Acct As DataTable = PostRows(frmParent.GLPostConn, frmParent.GLTx, _
            "select AccountHead from GLAccounts where CompanyCode=? and AcctCode=?", CoyCode, GLAccount)
        If Acct.Rows.Count = 0 Then
            ErrMsg = "GL Account-> " & GLAccount & " does not exist, posting of " & TransSource & " Voucher-> " & VoucherNo & " cancelled"
            ErrorInd = "Y"
            Exit Sub
        End If
        If Convert.ToString(Acct.Rows(0)("AccountHead")) = "Y" Then
            ErrMsg = "GL Account-> " & GLAccount & " is an Account Head, transactions cannot be posted to it"
            ErrorInd = "Y"
            Exit Sub
        End If

        Dim PeriodNo As Integer = 0
        If TransSource <> "Opening Balance" Then
            If PeriodKey <> frmParent.CoyCode & "|" & AcctYear Or PeriodTable Is Nothing Then LoadPeriods(AcctYear)
            PeriodNo = FindPeriod(CDate(TransDate))
            If PeriodNo = 0 Then
                ErrMsg = "Transaction Date-> " & Format(CDate(TransDate), "dd/MMM/yyyy") & " is not within the periods of accounting year-> " & AcctYear
                ErrorInd = "Y"
                Exit Sub
            End If
        End If
        If PostNum(ExchangeRate) = 0 Then ExchangeRate = 1
        If Not IsDate(PostedDate) Then PostedDate = Now

        PostExec(frmParent.GLPostConn, frmParent.GLTx, _
            "insert into GLTransactions(CompanyCode,AcctYear,PeriodNo,AccountNumber,VoucherNo,SerialNumber,ChequeNumber," & _
            "TransDate,PostedDate,DebitCredit,TransAmount,ItemDesc,TransSource,CurrencyCode,ExchangeRate,UserID) " & _
            "values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", _
            CoyCode, AcctYear, PeriodNo, GLAccount, VoucherNo, CInt(PostNum(SerialNo)), ChequeNo, CDate(TransDate), CDate(PostedDate), _
            DebitCredit, TransAmount, Left(Convert.ToString(ItemDesc).Replace("''", "'"), 250), TransSource, CurrencyCode, PostNum(ExchangeRate), frmParent.UID)
    End Sub

    ''' <summary>
    ''' Removes the GLTransactions lines of one voucher of one source, inside GLTx.
    ''' </summary>
    Public Sub GLDebitCreditDelete(ByVal CoyCode As Object, ByVal AcctYear As Object, ByVal VoucherNo As Object, ByVal TransSource As Object)
        PostExec(frmParent.GLPostConn, frmParent.GLTx, _
            "delete from GLTransactions where CompanyCode=? and AcctYear=? and VoucherNo=? and TransSource=?", _
            CoyCode, AcctYear, VoucherNo, TransSource)
    End Sub

    ''' <summary>
    ''' Writes one StockTransactions line on StockPostConn inside StockTx. ItemQty is in the
    ''' smallest unit (whole units times BulkRetFact plus loose units); "D" adds to the location,
    ''' "C" takes from it.
    ''' </summary>
    Friend Sub StockDebitCredit(ByVal VoucherNo As Object, ByVal SerialNo As Object, ByVal ItemCode As Object, ByVal Location As Object, _
                                ByVal ItemQty As Object, ByVal BulkRetFact As Object, ByVal ItemAmount As Object, ByVal TransDate As Object, _
                                ByVal DebitCredit As Object, ByVal TransSource As Object, ByRef ErrMsg As Object, ByRef ErrorInd As Object)
        If PostNum(ItemQty) = 0 Then Exit Sub
        If Convert.ToString(ItemCode) = "" Or Convert.ToString(Location) = "" Then
            ErrMsg = "Stock Item and Stock Location cannot be blank on Row-> " & SerialNo & " of " & TransSource & " Voucher-> " & VoucherNo
            ErrorInd = "Y"
            Exit Sub
        End If
        If Not IsDate(TransDate) Then
            ErrMsg = "Transaction Date-> " & TransDate & " is not a valid date"
            ErrorInd = "Y"
            Exit Sub
        End If
        If PostNum(BulkRetFact) = 0 Then BulkRetFact = 1
        PostExec(frmParent.StockPostConn, frmParent.StockTx, _
            "insert into StockTransactions(CompanyCode,AcctYear,VoucherNumber,StockLocations,TransSource,ItemCode,ItemQty," & _
            "TransDate,SerialNo,BulkRetFact,ItemAmount,DebitCredit,StockTakeIndex) values(?,?,?,?,?,?,?,?,?,?,?,?,?)", _
            frmParent.CoyCode, frmParent.AcctYear, VoucherNo, Location, TransSource, ItemCode, PostNum(ItemQty), _
            CDate(TransDate), CInt(PostNum(SerialNo)), CInt(PostNum(BulkRetFact)), PostNum(ItemAmount), DebitCredit, 2)
    End Sub

    ''' <summary>
    ''' Removes the StockTransactions lines of one voucher of one source, inside StockTx.
    ''' </summary>
    Friend Sub StockDelete(ByVal VoucherNo As Object, ByVal TransSource As Object)
        PostExec(frmParent.StockPostConn, frmParent.StockTx, _
            "delete from StockTransactions where CompanyCode=? and AcctYear=? and VoucherNumber=? and TransSource=?", _
            frmParent.CoyCode, frmParent.AcctYear, VoucherNo, TransSource)
    End Sub

    ''' <summary>
    ''' A number from a cell or text; blank or non-numeric counts as 0.
    ''' </summary>
    Friend Function PostNum(ByVal Value As Object) As Double
        If Value Is Nothing OrElse IsDBNull(Value) OrElse Not IsNumeric(Value) Then Return 0
        Return CDbl(Value)
    End Function

    ''' <summary>
    ''' True when a posting connection was opened by the caller.
    ''' </summary>
    Friend Function PostConnOpen(ByVal Conn As Object) As Boolean
        If Conn Is Nothing Then Return False
        Try
            Return CInt(Conn.State) = CInt(ConnectionState.Open)
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A command on Conn inside Tx with Values bound in order to the ? marks.
    ''' </summary>
    Friend Function PostCommand(ByVal Conn As Object, ByVal Tx As Object, ByVal Sql As String, ByVal ParamArray Values() As Object) As Object
        Return DBCONN.NewCommand(Sql, Conn, Tx, Values)
    End Function

    ''' <summary>
    ''' The rows of a query on a connection of its own to database DBIndex (opened and closed here).
    ''' </summary>
    Friend Function PostQuery(ByVal DBIndex As Object, ByVal Sql As String, ByVal ParamArray Values() As Object) As DataTable
        Dim Conn As Object = NewConnection(DBIndex)
        Conn.Open()
        Try
            Return ParamTable(Conn, Sql, Values)
        Finally
            Conn.Close()
        End Try
    End Function

    Friend Sub PostExec(ByVal Conn As Object, ByVal Tx As Object, ByVal Sql As String, ByVal ParamArray Values() As Object)
        Dim cmd As Object = PostCommand(Conn, Tx, Sql, Values)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' The rows of a query run on Conn inside Tx.
    ''' </summary>
    Friend Function PostRows(ByVal Conn As Object, ByVal Tx As Object, ByVal Sql As String, ByVal ParamArray Values() As Object) As DataTable
        Return ParamTableNamed("", Conn, Tx, Sql, Values)
    End Function

    ''' <summary>
    ''' Opens the stock posting, class (system) and audit connections, each in its transaction, and
    ''' the stock and class select connections, for a stock voucher form's save.
    ''' </summary>
    Friend Sub PostOpenStock()
        frmParent.DBIndex = 3
        StockPostCx()
        frmParent.StockPostConn.Open()
        frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
        DBStockPostTransactions()
        StockSelectCx()
        ClassSelectCx()
        frmParent.DBIndex = 1
        ClassCx()
        frmParent.ClassConn.Open()
        frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
        DBClassTransactions()
        AudCx()
        frmParent.AudConn.Open()
        frmParent.AudTx = frmParent.AudConn.BeginTransaction
        DBAudTransactions()
    End Sub

    ''' <summary>
    ''' Opens the GL posting, class (system) and audit connections, with the stock posting one when
    ''' WithStock, each in its transaction, for a voucher form's save.
    ''' </summary>
    Friend Sub PostOpenAll(ByVal WithStock As Boolean)
        frmParent.DBIndex = 2
        GLPostCx()
        frmParent.GLPostConn.Open()
        frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
        DBGLPostTransactions()
        GLSelectCx()
        If WithStock Then
            frmParent.DBIndex = 3
            StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBStockPostTransactions()
        End If
        frmParent.DBIndex = 1
        ClassCx()
        frmParent.ClassConn.Open()
        frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
        DBClassTransactions()
        AudCx()
        frmParent.AudConn.Open()
        frmParent.AudTx = frmParent.AudConn.BeginTransaction
        DBAudTransactions()
    End Sub

    ''' <summary>
    ''' Commits and closes what PostOpenAll opened.
    ''' </summary>
    Friend Sub PostCommitAll(ByVal WithStock As Boolean)
        frmParent.GLTx.Commit()
        If WithStock Then frmParent.StockTx.Commit()
        frmParent.ClassTx.Commit()
        frmParent.AudTx.Commit()
        Dim Conns As New List(Of Object) From {frmParent.GLPostConn, frmParent.ClassConn, frmParent.AudConn}
        If WithStock Then Conns.Insert(1, frmParent.StockPostConn)
        For Each Conn As Object In Conns
            Try
                Conn.Close()
            Catch
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Shows the amount typed in a grid's clmAmount cell as a "Standard" number.
    ''' </summary>
    Friend Sub PostAmountCell(ByVal Grid As DataGridView, ByVal e As DataGridViewCellEventArgs)
        If Grid.Columns(e.ColumnIndex).Name = "clmAmount" And IsNumeric(Grid.Rows(e.RowIndex).Cells("clmAmount").Value) Then
            Grid.Rows(e.RowIndex).Cells("clmAmount").Value = Format(CDbl(Grid.Rows(e.RowIndex).Cells("clmAmount").Value), "Standard")
        End If
    End Sub

    ''' <summary>
    ''' False, after telling the user, when the form's VarAction allows no save.
    ''' </summary>
    Friend Function PostCanSave(ByVal VarAction As String) As Boolean
        If VarAction <> "" Then Return True
        MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Return False
    End Function

    ''' <summary>
    ''' True when a called-up voucher (VarAction MODIFY) is to be deleted and the user confirms.
    ''' </summary>
    Friend Function PostConfirmDelete(ByVal VarAction As String, ByVal Title As String) As Boolean
        If VarAction <> "MODIFY" Then
            MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Title)
            Return False
        End If
        Return MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Title) <> MsgBoxResult.Cancel
    End Function

    ''' <summary>
    ''' The rows of a voucher grid without its new (blank) row.
    ''' </summary>
    Friend Function PostGridRows(ByVal Grid As DataGridView) As List(Of DataGridViewRow)
        Dim Rows As New List(Of DataGridViewRow)
        For Each r As DataGridViewRow In Grid.Rows
            If Not r.IsNewRow Then Rows.Add(r)
        Next
        Return Rows
    End Function

    ''' <summary>
    ''' "Created New", "Modified Existing" or "Deleted Existing" DocLabel for the audit trail.
    ''' </summary>
    Friend Function PostAuditMessage(ByVal Action As String, ByVal DocLabel As String) As String
        If Action = "MODIFY" Then Return "Modified Existing " & DocLabel
        If Action = "DELETE" Then Return "Deleted Existing " & DocLabel
        Return "Created New " & DocLabel
    End Function

    Friend Sub PostDoneMessage(ByVal Action As String, ByVal DocLabel As String, ByVal VoucherNo As String, ByVal Title As String)
        If Action = "ADD" Then MsgBox(DocLabel & "-> " & VoucherNo & " Added Successfully", MsgBoxStyle.Information, Title)
        If Action = "MODIFY" Then MsgBox(DocLabel & "-> " & VoucherNo & " Modified Successfully", MsgBoxStyle.Information, Title)
        If Action = "DELETE" Then MsgBox(DocLabel & "-> " & VoucherNo & " Deleted Successfully", MsgBoxStyle.Information, Title)
    End Sub

End Module
