' Runs a timer-driven one-way replication from a local SQL Server queue table to a remote SQL
' Server, and reports progress and failures through tray balloon tips. Each tick pings a public
' host to check connectivity. It then reads the remote server, database and credentials from the
' first row of SyncParameters in a password-protected Access file, and test-opens the remote
' connection. Next it loads up to 1000 queued rows from FlexSyncTbl and replays them in batches:
' plain SQL text rows are joined into one command of up to 50 statements, while a row carrying
' image data is sent alone as a parameterised command. Each batch runs in a remote transaction,
' and its rows are deleted from the local table in a local transaction built through
' PrepareLocalDBDeleteQuery.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Every tick hides the form to the tray before working, and each balloon wait uses
    ''' Thread.Sleep, which holds the UI thread for 15 seconds.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.ShowInTaskbar = False
        Me.WindowState = FormWindowState.Minimized

        Try
            ' Only an exception ends the tick here; a False result just shows no balloon and
            ' syncing goes on.
            Dim CheckConn As Boolean = My.Computer.Network.Ping("www.Google.com")
            If CheckConn = True Then
                NotifyIcon1.BalloonTipTitle = "Flex+ Synchronization Process - Connected to Internet Successfully "
                NotifyIcon1.BalloonTipText = "Your Internet Connection is active"
                Me.NotifyIcon1.ShowBalloonTip(15000)
                System.Threading.Thread.Sleep(15000)
            End If
        Catch ex2 As Exception
            Me.NotifyIcon1.BalloonTipTitle = "Flex+ Synchronization Process - Error connecting to Internet"
            NotifyIcon1.BalloonTipText = "Your Computer is not connected to the internet, please check your internet connection"
            Me.NotifyIcon1.ShowBalloonTip(15000)
            System.Threading.Thread.Sleep(15000)
            Return
        End Try

        Try
            Dim Conn As OleDb.OleDbConnection
            Dim ConnString As String
            Dim rsVal As Object, CommandText As Object, cmdVal As Object
            ' Held as Object with "" so that, when SyncParameters has no row, they are
            ' concatenated into the remote connection string as empty values.
            Dim RemoteSQLServer As Object = ""
            Dim RemoteDB As Object = ""
            Dim RemoteUser As Object = ""
            Dim RemotePassword As Object = ""

            'Read synchronization parameters
            ConnString = "provider=microsoft.jet.OLEDB.4.0;" & _
            "Data Source=" & "|DataDirectory|\logs\DBSystem.mdb" & ";jet OLEDB:Database Password=YOUR_ACCESS_DB_PASSWORD;"
            Conn = New OleDb.OleDbConnection(ConnString)
            Conn.Open()
            Try

            CommandText = "select * from SyncParameters"
            cmdVal = New OleDb.OleDbCommand(CommandText, Conn)
            rsVal = cmdVal.ExecuteReader
            ' Only the first row of SyncParameters is used; any further rows are ignored.
            If rsVal.Read = True Then
                RemoteSQLServer = rsVal("DataSource")
                RemoteDB = rsVal("DBName")
                RemoteUser = rsVal("DBUser")
                RemotePassword = rsVal("DBPassword")
            End If
            Finally
            'close connection
            Conn.Close()
            End Try

            Dim DamRemote As SqlClient.SqlDataAdapter
            Dim cb As SqlClient.SqlCommandBuilder
            Dim connRemoteStr As String
            Dim conn1 As Object

            connRemoteStr = "Data Source=" & RemoteSQLServer & ";Initial Catalog=" & RemoteDB & ";Persist Security Info=True;User ID=" & RemoteUser & ";Pwd=" & RemotePassword
            ' A test open, so a wrong server or credential ends the tick with the driver's message
            ' before any queued row is read.
            Try
                Dim connRemote As Object = New SqlConnection(connRemoteStr)
                connRemote.Open()
                ' Closed again at once, or every tick would keep one pooled connection busy.
                connRemote.Close()

            Catch exp3 As Exception
                Me.NotifyIcon1.BalloonTipTitle = "Flex+ Synchronization Process- Error connecting to Remote Server"
                NotifyIcon1.BalloonTipText = exp3.Message
                Me.NotifyIcon1.ShowBalloonTip(15000)
                System.Threading.Thread.Sleep(15000)
                Exit Sub
            End Try


            Dim StartRow As Integer = 0
            ' Data Source "." is the local default SQL Server instance that holds the queue table.
            Dim ConnStr As String = "Data Source=.;Initial Catalog=DBFlexOPeration;Persist Security Info=True;User ID=flex;Pwd=YOUR_DB_PASSWORD"
            Dim LocalConn As SqlConnection = New SqlConnection(ConnStr)

            ' Ordering by ascending rowid replays queued statements in queue order; the cap of
            ' 1000 leaves any further rows for later ticks.
            CommandText = "SELECT TOP 1000 [rowid],[SqlQuery],[ImageStr1],[Image1],[ImageStr2],[Image2],[ImageStr3],[Image3],[ImageStr4],[Image4] FROM FlexSyncTbl order by rowid asc"
            DamRemote = New SqlClient.SqlDataAdapter(CommandText, LocalConn)
            LocalConn.Open()
            Dim ds As DataSet = New DataSet()
            cb = New SqlClient.SqlCommandBuilder(DamRemote)
            ' Table 0 of ds is a snapshot; StartRow walks through it and it is never refreshed
            ' during the tick.
            DamRemote.Fill(ds)
            LocalConn.Close()

            Dim rw As DataRow
            Dim i As Integer
            Dim SQLQuery As String
            Dim ImageSQL1 As String
            Dim RowIDsToDeleteCollection As String
            Dim ConcatenatedQuery As Object
            Dim PreviousConcatenatedQuery As String
            Dim Image1 As Byte()
            Dim Image2 As Byte()
            Dim Image3 As Byte()
            Dim Image4 As Byte()
            Dim ImgStr1 As String
            Dim ImgStr2 As String
            Dim ImgStr3 As String
            Dim ImgStr4 As String
            Dim TempSQLQuery1 As String
            ' Each pass sends one batch starting at StartRow and moves StartRow past the rows
            ' sent. Example: for rows 0 to 3 where only row 2 holds images, the passes are rows 0
            ' and 1 joined, then row 2 alone, then row 3 alone, and the fourth pass exits.
            Do
                SQLQuery = ""
                ImageSQL1 = ""
                RowIDsToDeleteCollection = ""

                ' PreviousConcatenatedQuery is "Yes" only while the batch's first row is examined,
                ' which decides whether an image row may be taken.
                PreviousConcatenatedQuery = "Yes"
                ConcatenatedQuery = "No"
                Image1 = Nothing
                Image2 = Nothing
                Image3 = Nothing
                Image4 = Nothing

                ImgStr1 = ""
                ImgStr2 = ""
                ImgStr3 = ""
                ImgStr4 = ""
                ' Normal exit of the loop, and of the tick, once every loaded row has been sent.
                If ds.Tables(0).Rows.Count = 0 OrElse StartRow > ds.Tables(0).Rows.Count - 1 Then
                    Exit Sub
                End If
                ' At most 50 rows per batch; the bounds are fixed when the loop starts, so i stays
                ' equal to StartRow while plain rows are consumed.
                For i = StartRow To StartRow + 49
                    rw = ds.Tables(0).Rows(i)

                    'If Concatenated query was the previous then concatenate the previous image name with the new one
                    'check also if the Image String is not null, if it is null then skip and download it on the next batch query
                    If PreviousConcatenatedQuery = "Yes" And IsDBNull(rw("ImageStr1")) = False Then
                        Image1 = rw("Image1")
                        ImgStr1 = rw("ImageStr1")
                        ImageSQL1 = rw("SqlQuery")
                        RowIDsToDeleteCollection = rw("rowid")

                        ' Slots 2 to 4 are optional; an empty ImgStr later means no parameter is
                        ' added for that slot.
                        If IsDBNull(rw("ImageStr2")) = False Then
                            Image2 = rw("Image2")
                            ImgStr2 = rw("ImageStr2")
                        End If

                        If IsDBNull(rw("ImageStr3")) = False Then
                            Image3 = rw("Image3")
                            ImgStr3 = rw("ImageStr3")
                        End If

                        If IsDBNull(rw("ImageStr4")) = False Then
                            Image4 = rw("Image4")
                            ImgStr4 = rw("ImageStr4")
                        End If

                        'Increase the deleted row counter that will be deleted from the local database
                        StartRow = StartRow + 1
                        ConcatenatedQuery = "Yes"
                        GoTo ConcatenatedQueryPerform
                    ElseIf PreviousConcatenatedQuery = "No" And IsDBNull(rw("ImageStr1")) = False Then
                        GoTo ConcatenatedQueryPerform

                    ElseIf IsDBNull(rw("ImageStr1")) Then

                        ' Statements are joined with ";" into one batch text and sent in a single
                        ' ExecuteNonQuery.
                        SQLQuery = SQLQuery & rw("SqlQuery") & ";"

                        If RowIDsToDeleteCollection = "" Then
                            RowIDsToDeleteCollection = rw("rowid")
                        Else
                            ' Row ids are joined with "=" as the separator, which
                            ' PrepareLocalDBDeleteQuery splits on.
                            RowIDsToDeleteCollection = RowIDsToDeleteCollection & "=" & rw("rowid")
                        End If


                        StartRow = StartRow + 1

                    End If

                    PreviousConcatenatedQuery = "No"

                    ' The last loaded row was consumed before reaching 50, so what was gathered is
                    ' sent now.
                    If StartRow > ds.Tables(0).Rows.Count - 1 Then
                        GoTo ConcatenatedQueryPerform
                    End If

                Next


ConcatenatedQueryPerform:
                ' Despite its name, connRemoteTrans opens ConnStr, the local database, and carries
                ' the delete of the sent rows.
                Dim TransRemote As SqlTransaction, commRemote As Object
                Dim connRemoteTrans As Object
                connRemoteTrans = New SqlConnection(ConnStr)
                Try
                connRemoteTrans.Open()
                ' Start a local transaction.
                TransRemote = connRemoteTrans.BeginTransaction()
                ' Enlist a command in the current transaction.
                commRemote = connRemoteTrans.CreateCommand()
                commRemote.Transaction = TransRemote

                connRemoteStr = "Data Source=" & RemoteSQLServer & ";Initial Catalog=" & RemoteDB & ";Persist Security Info=True;User ID=" & RemoteUser & ";Pwd=" & RemotePassword

                ' conn1 is the remote database, where the queued statements are run.
                conn1 = New SqlConnection(connRemoteStr)
                conn1.Open()
                ' Start a local transaction.
                Dim Trans1 As SqlTransaction, comm As Object
                Trans1 = conn1.BeginTransaction()
                ' Enlist a command in the current transaction.
                comm = conn1.CreateCommand()
                comm.Transaction = Trans1
                If ConcatenatedQuery = "Yes" Then

                    comm.CommandText = ImageSQL1

                    ' Parameter names come from the ImageStr columns, so each stored query must
                    ' reference parameters with exactly those names; the byte arrays are bound as
                    ' SqlDbType.Image.
                    comm.Parameters.Add(New SqlParameter(ImgStr1, SqlDbType.Image)).Value = Image1

                    If ImgStr2 <> "" Then
                        comm.Parameters.Add(New SqlParameter(ImgStr2, SqlDbType.Image)).Value = Image2
                    End If
                    If ImgStr3 <> "" Then
                        comm.Parameters.Add(New SqlParameter(ImgStr3, SqlDbType.Image)).Value = Image3
                    End If
                    If ImgStr4 <> "" Then
                        comm.Parameters.Add(New SqlParameter(ImgStr4, SqlDbType.Image)).Value = Image4
                    End If

                    comm.ExecuteNonQuery()

                Else
                    comm.CommandText = SQLQuery
                    comm.ExecuteNonQuery()

                End If
                TempSQLQuery1 = ""
                'Perform Delete Query
                PrepareLocalDBDeleteQuery(TempSQLQuery1, RowIDsToDeleteCollection)
                commRemote.CommandText = TempSQLQuery1
                commRemote.ExecuteNonQuery()

                'commit transaction
                Trans1.Commit()
                TransRemote.Commit()

                Finally
                ' An exception still propagates after both closes, which ends the loop and shows
                ' its message through the outer Catch.
                If conn1 IsNot Nothing Then conn1.Close()
                connRemoteTrans.Close()
                End Try

            Loop

        Catch e1 As Exception
            NotifyIcon1.BalloonTipTitle = "Flex+ Synchronization Process"
            NotifyIcon1.BalloonTipText = e1.Message
            Me.NotifyIcon1.ShowBalloonTip(15000)
            System.Threading.Thread.Sleep(15000)
        End Try
    End Sub
    ''' <summary>
    ''' Turns an "="-separated id list into a DELETE with OR-joined rowid tests and returns it
    ''' through the ByRef DeleteQuery. Each id passes through CInt, so only integers are written
    ''' into the SQL text.
    ''' </summary>
    Private Sub PrepareLocalDBDeleteQuery(ByRef DeleteQuery As String, ByVal RowIDToDelete As String)
        Dim ids() = RowIDToDelete.Split("=")
        Dim DeleteCommand = ""
        For n As Integer = 0 To ids.Length - 1
            If DeleteCommand = "" Then
                DeleteCommand = "rowid=" & CInt(ids(n).ToString)
            Else
                DeleteCommand = DeleteCommand & " or rowid=" & CInt(ids(n).ToString)
            End If
        Next
        ' DeleteQuery keeps the value the caller passed when no condition was built.
        If DeleteCommand <> "" Then
            DeleteQuery = "delete from FlexSyncTbl where " & DeleteCommand
        End If
    End Sub


End Class
