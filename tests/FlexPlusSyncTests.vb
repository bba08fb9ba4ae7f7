Imports System.IO
Imports System.Reflection
Imports System.Data.SqlClient
Imports Mono.Data.Sqlite

''' <summary>
''' Tests that reach non-public members of FlexPlusSync.Form1 through reflection, one of them
''' against a SQL Server process the test starts itself and an SQLite parameters file.
''' </summary>
Public Class FlexPlusSyncTests

    ' The rows sent in one batch are deleted from the local queue with one statement.
    <Fact>
    Public Sub DeleteQueryCoversEverySentRow()
        Using form As New FlexPlusSync.Form1()
            ' Reflection copies ByRef arguments back into the array, so args(0) holds the built
            ' query after the call; each rowid in "5=6=9" becomes "rowid=N", joined by " or ".
            Dim args As Object() = {"", "5=6=9"}
            ' NonPublic Or Instance is needed because the method is not public; without these
            ' flags GetMethod returns Nothing.
            GetType(FlexPlusSync.Form1).GetMethod("PrepareLocalDBDeleteQuery", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, args)
            Assert.Equal("delete from FlexSyncTbl where rowid=5 or rowid=6 or rowid=9", args(0))
        End Using
    End Sub

    ''' <summary>
    ''' Each call builds a fresh form, runs its timer's Tick handler once with the form as sender,
    ''' then disposes the form, so one call is one sync pass.
    ''' </summary>
    Private Shared Sub Tick()
        Using form As New FlexPlusSync.Form1()
            GetType(FlexPlusSync.Form1).GetMethod("Timer1_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {form, EventArgs.Empty})
        End Using
    End Sub

    ''' <summary>
    ''' Runs one statement on an already open connection; callers ignore the returned row count.
    ''' </summary>
    Private Shared Function Exec(ByVal conn As SqlConnection, ByVal sql As String) As Integer
        Using cmd As New SqlCommand(sql, conn)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ' While the remote server named by SyncParameters can't be reached a tick leaves the queue as
    ' it is; once it can, a tick replays the queued statements (plain and with an image) there, then
    ' empties the local queue.
    <Fact>
    Public Sub TickReplaysQueueOnRemoteServer()
        Dim bin = AppDomain.CurrentDomain.BaseDirectory
        ' A GUID-named directory under the temp folder keeps each run's server data apart.
        Dim data = Path.Combine(Path.GetTempPath(), "sqlsrv-" & Guid.NewGuid().ToString("N"))
        Dim server = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(bin, "SqlServer.exe") & """ 1433 """ & data & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            ' ReadLine blocks until the process writes its first line, so no connection is tried
            ' before that.
            server.StandardOutput.ReadLine()
            Using master As New SqlConnection("Data Source=.;Initial Catalog=master;User ID=flex;Pwd=x")
                master.Open()
                Exec(master, "CREATE DATABASE DBFlexOPeration")
                Exec(master, "CREATE DATABASE FlexRemote")
            End Using
            ' The local and remote connections both point at this machine and differ only in
            ' catalog and login.
            Using remote As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=FlexRemote;User ID=sa;Pwd=x")
                remote.Open()
                Exec(remote, "CREATE TABLE Customers(id int, name nvarchar(50)); CREATE TABLE Pics(id int, pic image)")
            End Using
            Using local As New SqlConnection("Data Source=.;Initial Catalog=DBFlexOPeration;User ID=flex;Pwd=x")
                local.Open()
                ' The rowid identity starts at 1, so the three rows queued below get rowids 1, 2
                ' and 3.
                Exec(local, "CREATE TABLE FlexSyncTbl([rowid] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY, [SqlQuery] [nvarchar](max), [ImageStr1] [nvarchar](50), [Image1] [image], [ImageStr2] [nvarchar](50), [Image2] [image], [ImageStr3] [nvarchar](50), [Image3] [image], [ImageStr4] [nvarchar](50), [Image4] [image])")
                ' The doubled quotes escape inside the literal, so the stored statement has single
                ' quotes around the name.
                Exec(local, "INSERT INTO FlexSyncTbl(SqlQuery) VALUES('insert into Customers values(1,''Ann'')')")
                Exec(local, "INSERT INTO FlexSyncTbl(SqlQuery) VALUES('insert into Customers values(2,''Ben'')')")
                ' The queued statement names @Img1; ImageStr1 stores that name and Image1 the
                ' bytes {1,2,3}, which the final assertions expect in Pics row 10.
                Using cmd As New SqlCommand("INSERT INTO FlexSyncTbl(SqlQuery,ImageStr1,Image1) VALUES('insert into Pics values(10,@Img1)','@Img1',@img)", local)
                    cmd.Parameters.Add("@img", SqlDbType.Image).Value = New Byte() {1, 2, 3}
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Directory.CreateDirectory(Path.Combine(bin, "logs"))
            Dim mdb = Path.Combine(bin, "logs", "DBSystem.mdb")
            ' File.Delete ignores a missing file; deleting first keeps a previous run's
            ' SyncParameters row from carrying over.
            File.Delete(mdb)
            Using c As New SqliteConnection("Data Source=" & mdb)
                c.Open()
                Using cmd As New SqliteCommand("CREATE TABLE SyncParameters(DataSource text, DBName text, DBUser text, DBPassword text); INSERT INTO SyncParameters VALUES('127.0.0.1,1','FlexRemote','sa','x')", c)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Tick()
            Using local As New SqlConnection("Data Source=.;Initial Catalog=DBFlexOPeration;User ID=flex;Pwd=x")
                local.Open()
                ' All three queued rows are still there after the failed attempt.
                Assert.Equal(3, CInt(New SqlCommand("select count(*) from FlexSyncTbl", local).ExecuteScalar()))
            End Using

            Using c As New SqliteConnection("Data Source=" & mdb)
                c.Open()
                ' Without a port the data source falls back to 1433, where the server process was
                ' started.
                Using cmd As New SqliteCommand("UPDATE SyncParameters SET DataSource='127.0.0.1'", c)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Tick()

            Using remote As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=FlexRemote;User ID=sa;Pwd=x")
                remote.Open()
                Assert.Equal(2, CInt(New SqlCommand("select count(*) from Customers", remote).ExecuteScalar()))
                ' The bytes bound to @Img1 arrived unchanged.
                Assert.Equal(New Byte() {1, 2, 3}, CType(New SqlCommand("select pic from Pics where id=10", remote).ExecuteScalar(), Byte()))
            End Using
            Using local As New SqlConnection("Data Source=.;Initial Catalog=DBFlexOPeration;User ID=flex;Pwd=x")
                local.Open()
                Assert.Equal(0, CInt(New SqlCommand("select count(*) from FlexSyncTbl", local).ExecuteScalar()))
            End Using
        Finally
            ' Kill sits in Finally so the server process ends even when an assertion fails.
            server.Kill()
        End Try
    End Sub

End Class
