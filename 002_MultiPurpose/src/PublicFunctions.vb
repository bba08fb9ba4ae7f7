''' <summary>
''' Queries with parameters into a DataTable, on the connections DBCONN makes (OleDb for Access,
''' SqlClient for MSSQL).
''' </summary>
Module PublicFunctions

    ''' <summary>
    ''' A command on Conn for Sql whose ? marks take Values in order (DBCONN.NewCommand without a
    ''' transaction).
    ''' </summary>
    Public Function ParamCommand(ByVal Conn As Object, ByVal Sql As String, ByVal ParamArray Values() As Object) As Object
        Return DBCONN.NewCommand(Sql, Conn, Nothing, Values)
    End Function

    ''' <summary>
    ''' The rows of Sql on the open connection Conn, its ? marks taking Values in order.
    ''' </summary>
    Public Function ParamTable(ByVal Conn As Object, ByVal Sql As String, ByVal ParamArray Values() As Object) As DataTable
        Return ParamTableNamed("", Conn, Nothing, Sql, Values)
    End Function

    ''' <summary>
    ''' ParamTable inside the transaction Tx (when given), as a DataTable named TableName. For an
    ''' OleDb connection nothing is read from the forms, so a worker thread may use it.
    ''' </summary>
    Public Function ParamTableNamed(ByVal TableName As String, ByVal Conn As Object, ByVal Tx As Object, ByVal Sql As String, ByVal ParamArray Values() As Object) As DataTable
        Dim Table As New DataTable(TableName)
        Dim Cmd As Object = DBCONN.NewCommand(Sql, Conn, Tx, Values)
        Dim Adapter As Object
        If TypeOf Conn Is SqlClient.SqlConnection Then
            Adapter = New SqlClient.SqlDataAdapter(CType(Cmd, SqlClient.SqlCommand))
        Else
            Adapter = New OleDb.OleDbDataAdapter(CType(Cmd, OleDb.OleDbCommand))
        End If
        Adapter.Fill(Table)
        Return Table
    End Function
End Module
