Imports MultiPurpose

' DBCONN over the Jet OleDb stand-in, called as the forms call it, on the business database that
' TableCreation makes in the program folder (a scratch folder, see ProgramFixture.Run).
<Collection("Program")>
Public Class DataLayerTests

    ' Statements run in one transaction on frmParent.Conn and committed, as the forms post.
    Private Shared Sub Post(ByVal Index As Integer, ByVal ParamArray Sql As String())
        With Forms.frmParent
            ' The order is fixed: DBIndex is set before Cx builds the connection, and Tx is
            ' assigned before DBTransactions is called, which is the order the forms use.
            .DBIndex = Index : DBCONN.Cx() : .Conn.Open() : .Tx = .Conn.BeginTransaction : DBCONN.DBTransactions()
            For Each s In Sql
                DBCONN.DBTransQuery(s)
            Next
            ' A statement that throws skips both Commit and Close, so the exception reaches the
            ' test with nothing committed by this call.
            .Tx.Commit() : .Conn.Close()
        End With
    End Sub

    ' GL lines dated in the forms the code writes: 'dd/MMM/yyyy', 'yyyy/MM/dd' with and without a time, #...#.
    Private Shared Sub PostJournal()
        ' JV1 and JV2 fall in January 2024, JV3 in February and JV0 in 2023, so the range and year
        ' filters below each leave out different rows.
        Post(2, "insert into GLTransactions values('01','2024',1,'1000','JV1',1,'','03/Jan/2024','2024/01/03 14:05:09','D',100,'first','JV','NGN',1,'Admin')",
                "insert into GLTransactions values('01','2024',1,'1000','JV2',2,'',#2024/01/31 23:59:59#,'31/Jan/2024','C',50.5,'second','JV','NGN',1,'Admin')",
                "insert into GLTransactions values('01','2024',2,'1000','JV3',1,'','2024/02/01','01/Feb/2024','D',7,'third','JV','NGN',1,'Admin')",
                "insert into GLTransactions values('01','2023',12,'1000','JV0',1,'','31/Dec/2023','31/Dec/2023','D',1,'old','JV','NGN',1,'Admin')")
    End Sub

    <Fact>
    Public Sub RowsComeBackWithTheirDatesAndSelectByDateRange()
        Run(Sub()
                Database()
                PostJournal()
                With Forms.frmParent
                    .DBIndex = 2 : DBCONN.Cx() : .Conn.Open()
                    DBCONN.DBSelect("select * from GLTransactions where VoucherNo='JV1'")
                    Assert.True(.display.Read())
                    ' TransDate given as '03/Jan/2024' reads back at midnight, while PostedDate
                    ' keeps its 14:05:09 time. The amount comes back as the Double 100.0.
                    Assert.Equal({#1/3/2024#, #1/3/2024 2:05:09 PM#, 100.0, "first"}, { .display("TransDate"), .display("PostedDate"), .display("TransAmount"), .display("ItemDesc")})
                    ' The bounds are inclusive. JV2 at 23:59:59 on 31 January passes the <= test
                    ' only because the upper bound carries that time. JV3 on 1 February and JV0 in
                    ' 2023 fall outside, and the descending order puts JV2 before JV1.
                    DBCONN.DBSelect("select VoucherNo from GLTransactions where TransDate>=" & AutoVoucherNo.ConvertDate("2024/01/01") &
                                    " and TransDate<=" & AutoVoucherNo.ConvertDate("2024/01/31 23:59:59") & " order by TransDate desc")
                    Dim Found As New List(Of Object)
                    While .display.Read()
                        Found.Add(.display("VoucherNo"))
                    End While
                    ' The connection is closed before the assertion, so a failing comparison does
                    ' not leave it open.
                    .Conn.Close()
                    Assert.Equal({"JV2", "JV1"}, Found)
                End With
            End Sub)
    End Sub

    <Fact>
    Public Sub TextMatchesWithoutCaseAndValuesBindByPosition()
        Run(Sub()
                Database()
                Post(1, "insert into Entries values('01','Stock Locations','MAIN','Main Store','','','')")
                Dim Count As Object = 0
                ' GetDbScalar takes no index, so DBIndex must be set before the call.
                Forms.frmParent.DBIndex = 1
                ' The stored values are 'Stock Locations' and 'MAIN', so a count of 1 shows the
                ' comparison ignores case. Count starts at 0 and is read after the call, so the
                ' result comes back through the argument.
                DBCONN.GetDbScalar("select count(*) from Entries where EntryType='stock locations' and EntryCode='main'", Count)
                Assert.Equal(1, CInt(Count))
                With Forms.frmParent
                    DBCONN.Cx() : .Conn.Open()
                    ' The values after Nothing bind to the ? marks in order. The apostrophes and
                    ' double quotes in the memo are stored as given, with no escaping, because
                    ' they go in as parameters.
                    DBCONN.NewCommand("insert into GlStatement values(?,?,?,?,?,?,?)", .Conn, Nothing, "01", "Admin", "Entries", "ADD", "O'Brien's ""memo""", "PC1", #3/5/2024 10:00:00 AM#).ExecuteNonQuery()
                    ' The @ names given to AddWithValue below do not match anything in the SQL.
                    ' Only their order lines them up with the four ? marks.
                    Dim Cmd = DBCONN.NewCommand("select TransMemo, OpDate from GlStatement where UserId=? and OpDate>=? and OpDate<=? and OpMode=?", .Conn, Nothing)
                    Cmd.Parameters.AddWithValue("@UserId", "admin")
                    ' The string bounds 01/Mar/2024 and 10/Mar/2024 bracket the 5 March 10:00 row.
                    ' UserId 'admin' matches the stored 'Admin'.
                    Cmd.Parameters.AddWithValue("@StartDate", "01/Mar/2024")
                    Cmd.Parameters.AddWithValue("@EndDate", "10/Mar/2024")
                    Cmd.Parameters.AddWithValue("@OpMode", "ADD")
                    Dim Reader = Cmd.ExecuteReader()
                    Assert.True(Reader.Read())
                    Assert.Equal({"O'Brien's ""memo""", #3/5/2024 10:00:00 AM#}, {Reader("TransMemo"), Reader("OpDate")})
                    .Conn.Close()
                End With
            End Sub)
    End Sub

    ' A save that fails part-way rolls back what its transactions wrote, as the forms' Catch blocks do.
    <Fact>
    Public Sub ARolledBackSaveLeavesNothing()
        Run(Sub()
                Database()
                With Forms.frmParent
                    .DBIndex = 1
                    DBCONN.Cx() : .Conn.Open() : .Tx = .Conn.BeginTransaction : DBCONN.DBTransactions()
                    ' The audit connection is opened while DBIndex is still 1. DBIndex changes to
                    ' 2 only for the GL posting connection.
                    DBCONN.AudCx() : .AudConn.Open() : .AudTx = .AudConn.BeginTransaction : DBCONN.DBAudTransactions()
                    .DBIndex = 2
                    DBCONN.GLPostCx() : .GLPostConn.Open() : .GLTx = .GLPostConn.BeginTransaction : DBCONN.DBGLPostTransactions()
                    DBCONN.DBTransQuery("insert into Entries values('01','Currency','USD','DOLLAR','Cent','','')")
                    DBCONN.DBAudTransQuery("insert into GlStatement values('01','Admin','Entries','ADD','USD','PC1','2024/03/05')")
                    DBCONN.DBGLPostTransQuery("insert into GLAccounts values('01','1000','Cash','','NGN','Assets','N')")
                    ' The failing statement runs on Tx after all three inserts, so each of the
                    ' three transactions holds an uncommitted row when the rollback runs.
                    Assert.ThrowsAny(Of Exception)(Sub() DBCONN.DBTransQuery("insert into NoSuchTable values(1)"))
                    .Tx.Rollback() : .AudTx.Rollback() : .GLTx.Rollback()
                    .Conn.Close() : .AudConn.Close() : .GLPostConn.Close()
                End With
                For Each Table In {"Entries", "GlStatement", "GLAccounts"}
                    ' count(*) comes back as a Long, so the expected value is written 0L.
                    Assert.Equal(0L, Rows("logs/DBAdmin.mdb", "select count(*) from " & Table).Rows(0)(0))
                Next
            End Sub)
    End Sub

    ' LoadDataset fills a typed dataset's table ("S") or one table per prefixed statement ("M").
    <Fact>
    Public Sub LoadDatasetFillsATypedTableAndOneTablePerStatement()
        Run(Sub()
                Database()
                PostJournal()
                Post(1, "insert into Entries values('01','Currency','NGN','NAIRA','Kobo','','')")
                Dim ds As DataSet = New GLDataset
                Forms.frmParent.DBIndex = 2
                ' AcctYear '2024' drops JV0. Ordering by TransDate gives 3 Jan, 31 Jan and 1 Feb,
                ' with SerialNumber 1, 2, 1. The aliases SN and Debits are the names the typed row
                ' reads.
                DBCONN.LoadDataset("select TransDate, VoucherNo, SerialNumber as SN, TransAmount as Debits from GLTransactions " &
                                   "where CompanyCode='01' and AcctYear='2024' order by TransDate", ds, "GlTransactions", "S")
                Dim Typed = DirectCast(ds, GLDataset).GlTransactions
                ' Assert.Same shows that "S" fills the dataset's existing typed table rather than
                ' adding a new one.
                Assert.Same(Typed, ds.Tables("GlTransactions"))
                Assert.Equal({#1/3/2024#, #1/31/2024 11:59:59 PM#, #2/1/2024#}, Typed.Rows.Cast(Of GLDataset.GlTransactionsRow)().Select(Function(r) r.TransDate))
                Assert.Equal({100.0, 50.5, 7.0}, Typed.Rows.Cast(Of GLDataset.GlTransactionsRow)().Select(Function(r) r.Debits))
                Assert.Equal({1L, 2L, 1L}, Typed.Rows.Cast(Of GLDataset.GlTransactionsRow)().Select(Function(r) r.SN))
                ' Multi starts as Nothing and holds tables after the call, so LoadDataset sets the
                ' dataset through this argument.
                Dim Multi As DataSet = Nothing
                Forms.frmParent.DBIndex = 3
                ' Each statement is separated by ';' and carries a two-digit prefix. The text also
                ' starts with a space.
                DBCONN.LoadDataset(" 01select EntryCode from Entries where EntryType='Currency'; 02select VoucherNo from GLTransactions order by VoucherNo", Multi, "", "M")
                Assert.Equal({"Table", "Table1"}, Multi.Tables.Cast(Of DataTable).Select(Function(t) t.TableName))
                Assert.Equal("NGN", Multi.Tables(0).Rows(0)(0))
                ' This query has no year filter, so JV0 from 2023 appears here, sorted first by
                ' VoucherNo.
                Assert.Equal({"JV0", "JV1", "JV2", "JV3"}, Multi.Tables(1).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
            End Sub)
    End Sub

End Class
