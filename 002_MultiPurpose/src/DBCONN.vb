Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

''' <summary>
''' Connections, readers and transaction commands for the business data, kept on frmParent's
''' fields. The callers set frmParent.DBIndex (1 system/admin, 2 GL, 3 operations, 4 payroll,
''' 5 church, 6 school) before a connect call, open the connection themselves, begin their
''' transactions on it and close it when done.
''' frmParent.DBType picks the host: "MSSQL" goes through SqlClient to ServerNameOrLocation,
''' "Access" (and "PDA") through Jet OleDb to an .mdb file under LocalAccessDBLoc, or under
''' NetworkAccessDBLoc when DBSource is "Network".
''' </summary>
Module DBCONN

    ''' <summary>
    ''' All six indexes live in one database: CreateDatabase makes only DBAdmin.mdb, frmFirstUse
    ''' checks only for that file, and MergeDatabase copies the former DBAIF.mdb (operations)
    ''' and DBGL.mdb (GL) tables into it. PDA mode keeps its own DBPDA.mdb. On SQL Server the one
    ''' catalog is DBFlexOPeration, the local database FlexPlusSync reads.
    ''' </summary>
    Public Function DatabaseName(ByVal Index As Object, Optional ByVal DBType As Object = Nothing) As String
        If DBType Is Nothing Then DBType = frmParent.DBType
        If DBType = "MSSQL" Then Return "DBFlexOPeration"
        If DBType = "PDA" Then Return "DBPDA"
        Return "DBAdmin"
    End Function

    ''' <summary>The folder of the Access databases, ending in a separator.</summary>
    Public Function AccessFolder() As String
        Dim Folder As String = Convert.ToString(frmParent.LocalAccessDBLoc)
        If frmParent.DBType <> "PDA" AndAlso frmParent.DBSource = "Network" Then Folder = Convert.ToString(frmParent.NetworkAccessDBLoc)
        If Not Folder.EndsWith("/") AndAlso Not Folder.EndsWith("\") Then Folder = Folder & "/"
        Return Folder
    End Function

    Public Function AccessConnectionString(ByVal FilePath As String) As String
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FilePath & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
    End Function

    ''' <summary>
    ''' Server and login of a SQL Server connection string: the RemUserId/RemPass of DBSettings
    ''' (frmManageDatasource sets them) when a user is given; else, as first use stores none, the
    ''' login FlexPlusSync reaches the local DBFlexOPeration with.
    ''' </summary>
    Public Function SqlLogin(ByVal ServerName As Object) As String
        If Convert.ToString(frmParent.RemUserId) = "" Then Return "Data Source=" & ServerName & ";User ID=flex;Password=YOUR_DB_PASSWORD"
        Return "Data Source=" & ServerName & ";User ID=" & frmParent.RemUserId & ";Password=" & frmParent.RemPass
    End Function

    Public Function ConnectionString(ByVal Index As Object) As String
        If frmParent.DBType = "MSSQL" Then Return SqlLogin(frmParent.ServerNameOrLocation) & ";Initial Catalog=" & DatabaseName(Index)
        Return AccessConnectionString(AccessFolder() & DatabaseName(Index) & ".mdb")
    End Function

    ''' <summary>A new, unopened connection to the database of Index.</summary>
    Public Function NewConnection(ByVal Index As Object) As Object
        If frmParent.DBType = "MSSQL" Then Return New SqlConnection(ConnectionString(Index))
        Return New OleDbConnection(ConnectionString(Index))
    End Function

    ''' <summary>
    ''' A command on Conn (and Tx when given) with Values bound in order to the "?" marks of SQL;
    ''' for SqlClient the marks become @p1, @p2...
    ''' </summary>
    Public Function NewCommand(ByVal SQL As String, ByVal Conn As Object, ByVal Tx As Object, ByVal ParamArray Values() As Object) As Object
        If TypeOf Conn Is SqlConnection Then
            If Values.Length > 0 Then
                Dim n As Integer = 0
                SQL = Regex.Replace(SQL, "\?", Function(m As Match)
                                                    n += 1
                                                    Return "@p" & n
                                                End Function)
            End If
            Dim Cmd As New SqlCommand(SQL, DirectCast(Conn, SqlConnection))
            If Tx IsNot Nothing Then Cmd.Transaction = DirectCast(Tx, SqlTransaction)
            For i As Integer = 0 To Values.Length - 1
                Cmd.Parameters.AddWithValue("@p" & (i + 1), If(Values(i), DBNull.Value))
            Next
            Return Cmd
        End If
        Dim OleCmd As New OleDbCommand(SQL, DirectCast(Conn, OleDbConnection))
        If Tx IsNot Nothing Then OleCmd.Transaction = DirectCast(Tx, OleDbTransaction)
        For i As Integer = 0 To Values.Length - 1
            OleCmd.Parameters.AddWithValue("@p" & (i + 1), If(Values(i), DBNull.Value))
        Next
        Return OleCmd
    End Function

    '------------------------------------------------------------------------------------------
    ' Connection factories: a new, unopened connection for frmParent.DBIndex.
    '------------------------------------------------------------------------------------------
    Public Sub Cx()
        frmParent.Conn = NewConnection(frmParent.DBIndex)
    End Sub

    Public Sub Cx2()
        frmParent.Conn2 = NewConnection(frmParent.DBIndex)
    End Sub

    Public Sub Cx3()
        frmParent.Conn3 = NewConnection(frmParent.DBIndex)
    End Sub

    Public Sub Cx4()
        frmParent.Conn4 = NewConnection(frmParent.DBIndex)
    End Sub

    Public Sub AudCx()
        frmParent.AudConn = NewConnection(frmParent.DBIndex)
    End Sub

    Public Sub ClassCx()
        frmParent.ClassConn = NewConnection(frmParent.DBIndex)
    End Sub

    Public Sub ClassSelectCx()
        frmParent.ClassSelectConn = NewConnection(frmParent.DBIndex)
    End Sub

    Public Sub GLPostCx()
        frmParent.GLPostConn = NewConnection(frmParent.DBIndex)
    End Sub

    Public Sub GLSelectCx()
        frmParent.GLSelectConn = NewConnection(frmParent.DBIndex)
    End Sub

    Public Sub StockPostCx()
        frmParent.StockPostConn = NewConnection(frmParent.DBIndex)
    End Sub

    Public Sub StockSelectCx()
        frmParent.StockSelectConn = NewConnection(frmParent.DBIndex)
    End Sub

    '------------------------------------------------------------------------------------------
    ' Readers on an opened connection. A reader still open from the previous select on the same
    ' field is closed first, as a connection takes one open reader at a time.
    '------------------------------------------------------------------------------------------
    Private Function OpenReader(ByVal SQL As Object, ByVal Conn As Object, ByVal Previous As Object) As Object
        If Previous IsNot Nothing Then Previous.Close()
        Return NewCommand(Convert.ToString(SQL), Conn, Nothing).ExecuteReader()
    End Function

    Public Sub DBSelect(ByVal SQL As Object)
        frmParent.display = OpenReader(SQL, frmParent.Conn, frmParent.display)
    End Sub

    Public Sub DBSelect2(ByVal SQL As Object)
        frmParent.display2 = OpenReader(SQL, frmParent.Conn2, frmParent.display2)
    End Sub

    Public Sub DBSelect3(ByVal SQL As Object)
        frmParent.display3 = OpenReader(SQL, frmParent.Conn3, frmParent.display3)
    End Sub

    Public Sub DBSelect4(ByVal SQL As Object)
        frmParent.display4 = OpenReader(SQL, frmParent.Conn4, frmParent.display4)
    End Sub

    Public Sub DBStockPostSelect(ByVal SQL As Object)
        frmParent.StockPostdisplay = OpenReader(SQL, frmParent.StockSelectConn, frmParent.StockPostdisplay)
    End Sub

    Public Sub DBGlPostSelect(ByVal SQL As Object)
        frmParent.GlPostdisplay = OpenReader(SQL, frmParent.GLSelectConn, frmParent.GlPostdisplay)
    End Sub

    '------------------------------------------------------------------------------------------
    ' Transaction commands: called after <conn>.Open and <tx> = <conn>.BeginTransaction, each
    ' binds a command to that connection and transaction; the *TransQuery subs run statements
    ' on it, and a failing statement throws to the caller, which rolls back.
    '------------------------------------------------------------------------------------------
    Public Sub DBTransactions()
        frmParent.tabledata = NewCommand("", frmParent.Conn, frmParent.Tx)
    End Sub

    Public Sub DBTransactions2()
        frmParent.tabledata2 = NewCommand("", frmParent.Conn2, frmParent.Tx2)
    End Sub

    Public Sub DBAudTransactions()
        frmParent.Audtabledata = NewCommand("", frmParent.AudConn, frmParent.AudTx)
    End Sub

    Public Sub DBClassTransactions()
        frmParent.ClassTabledata = NewCommand("", frmParent.ClassConn, frmParent.ClassTx)
    End Sub

    Public Sub DBGLPostTransactions()
        frmParent.GLTabledata = NewCommand("", frmParent.GLPostConn, frmParent.GLTx)
    End Sub

    Public Sub DBStockPostTransactions()
        frmParent.StockTabledata = NewCommand("", frmParent.StockPostConn, frmParent.StockTx)
    End Sub

    ''' <summary>
    ''' Ends a save that stops before its commits: rolls back frmParent's transactions (Tx, StockTx,
    ''' GLTx, ClassTx, AudTx) and closes their connections and StockSelectConn. A transaction
    ''' already committed, rolled back or never begun throws on Rollback (or is Nothing), and a
    ''' connection never made is Nothing; those are passed over.
    ''' </summary>
    Public Sub RollbackOpen()
        For Each Tx As Object In New Object() {frmParent.StockTx, frmParent.GLTx, frmParent.Tx, frmParent.ClassTx, frmParent.AudTx}
            Try
                Tx.Rollback()
            Catch
            End Try
        Next
        For Each Conn As Object In New Object() {frmParent.StockPostConn, frmParent.GLPostConn, frmParent.Conn, frmParent.ClassConn, frmParent.AudConn, frmParent.StockSelectConn}
            Try
                Conn.Close()
            Catch
            End Try
        Next
    End Sub

    Private Sub RunOn(ByVal Command As Object, ByVal SQL As Object)
        Command.CommandText = Convert.ToString(SQL)
        Command.ExecuteNonQuery()
    End Sub

    Public Sub DBTransQuery(ByVal SQL As Object)
        RunOn(frmParent.tabledata, SQL)
    End Sub

    Public Sub DBTransQuery2(ByVal SQL As Object)
        RunOn(frmParent.tabledata2, SQL)
    End Sub

    Public Sub DBAudTransQuery(ByVal SQL As Object)
        RunOn(frmParent.Audtabledata, SQL)
    End Sub

    Public Sub DBGLPostTransQuery(ByVal SQL As Object)
        RunOn(frmParent.GLTabledata, SQL)
    End Sub

    Public Sub DBStockPostTransQuery(ByVal SQL As Object)
        RunOn(frmParent.StockTabledata, SQL)
    End Sub

    '------------------------------------------------------------------------------------------
    ' Self-contained reads: each opens and closes its own connection.
    '------------------------------------------------------------------------------------------

    ''' <summary>
    ''' Runs SQL's ExecuteScalar on frmParent.DBIndex's database. Result keeps the caller's value
    ''' when the query yields no row or NULL (a SUM over no rows).
    ''' </summary>
    Public Sub GetDbScalar(ByVal SQL As Object, ByRef Result As Object)
        Dim Conn As Object = NewConnection(frmParent.DBIndex)
        Conn.Open()
        Try
            Dim Value As Object = NewCommand(Convert.ToString(SQL), Conn, Nothing).ExecuteScalar()
            If Value IsNot Nothing AndAlso Not IsDBNull(Value) Then Result = Value
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Mode "S": fills ds.Tables(TableName) from SQL on frmParent.DBIndex's database (a leading
    ''' two-digit index, if present, is dropped).
    ''' Mode "M": ds becomes a new DataSet with one table per statement of SQL, in order (Table,
    ''' Table1, Table2...). Statements are separated by ";" and each starts with its database
    ''' index as two digits, as in " 01select ...; 03select ...".
    ''' </summary>
    Public Sub LoadDataset(ByVal SQL As Object, ByRef ds As DataSet, Optional ByVal TableName As Object = "", Optional ByVal Mode As Object = "M")
        If Convert.ToString(Mode).ToUpper() = "S" Then
            If ds Is Nothing Then ds = New DataSet
            Dim Name As String = Convert.ToString(TableName)
            If ds.Tables.Contains(Name) Then ds.Tables(Name).Clear()
            Dim Index As Object = frmParent.DBIndex
            Dim Text As String = Convert.ToString(SQL)
            Dim m As Match = Regex.Match(Text, "^\s*(0[1-6])(?=\s*[A-Za-z])")
            If m.Success Then Index = CInt(m.Groups(1).Value) : Text = Text.Substring(m.Length)
            FillTable(Text, Index, ds, Name)
        Else
            ds = New DataSet
            Dim Text As String = Convert.ToString(SQL)
            Dim Cuts As MatchCollection = Regex.Matches(Text, "(?:^|;)\s*(0[1-6])(?=\s*[A-Za-z])")
            Dim Starts As New List(Of Integer), Indexes As New List(Of Object)
            If Cuts.Count = 0 OrElse Text.Substring(0, Cuts(0).Index).Trim() <> "" Then Starts.Add(0) : Indexes.Add(frmParent.DBIndex)
            For Each c As Match In Cuts
                Starts.Add(c.Index + c.Length) : Indexes.Add(CInt(c.Groups(1).Value))
            Next
            Dim n As Integer = 0
            For k As Integer = 0 To Starts.Count - 1
                Dim Finish As Integer = Text.Length
                For Each c As Match In Cuts
                    If c.Index >= Starts(k) Then Finish = c.Index : Exit For
                Next
                Dim Statement As String = Text.Substring(Starts(k), Finish - Starts(k)).Trim().TrimEnd(";"c)
                If Statement = "" Then Continue For
                FillTable(Statement, Indexes(k), ds, If(n = 0, "Table", "Table" & n))
                n += 1
            Next
        End If
    End Sub

    Private Sub FillTable(ByVal SQL As String, ByVal Index As Object, ByVal ds As DataSet, ByVal TableName As String)
        Dim Conn As Object = NewConnection(Index)
        Conn.Open()
        Try
            Dim Adapter As Object
            If TypeOf Conn Is SqlConnection Then
                Adapter = New SqlDataAdapter(DirectCast(NewCommand(SQL, Conn, Nothing), SqlCommand))
            Else
                Adapter = New OleDbDataAdapter(DirectCast(NewCommand(SQL, Conn, Nothing), OleDbCommand))
            End If
            Adapter.Fill(ds, TableName)
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills frmParent.ConnStringInd1..6, the OleDb connection strings the background thread
    ''' (frmParent.8) opens for each database index.
    ''' </summary>
    Public Sub SpecialOledbConnectionString()
        Dim Strings(5) As String
        For i As Integer = 1 To 6
            If frmParent.DBType = "MSSQL" Then
                Strings(i - 1) = "Provider=SQLOLEDB;" & ConnectionString(i)
            Else
                Strings(i - 1) = ConnectionString(i)
            End If
        Next
        frmParent.ConnStringInd1 = Strings(0) : frmParent.ConnStringInd2 = Strings(1) : frmParent.ConnStringInd3 = Strings(2)
        frmParent.ConnStringInd4 = Strings(3) : frmParent.ConnStringInd5 = Strings(4) : frmParent.ConnStringInd6 = Strings(5)
    End Sub

End Module
