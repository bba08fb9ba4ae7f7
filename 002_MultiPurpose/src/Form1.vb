' A utility form with three buttons. Button1_Click drops every base table in the InventoryDb
' database except dtproperties. Button2_Click rewrites each stock item's opening balance in the
' main location for the current company and year, running all deletes and inserts through
' frmParent's stock-posting transaction and committing them together. SqlText escapes every value
' placed in that SQL. Button3_Click only computes local values.
Imports MultiPurpose.DBCONN
Imports System
Imports System.Security.Cryptography
Imports MultiPurpose.commonCode
Imports System.Drawing.Printing


Public Class Form1
    Dim da As SqlClient.SqlDataAdapter
    Dim da2, da3
    ''' <summary>
    ''' Button1_Click replaces Trans and Command for each table it drops, so every drop is committed
    ''' before the next one starts.
    ''' </summary>
    Dim Trans As SqlClient.SqlTransaction
    Dim Command As SqlClient.SqlCommand


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim SQLCon As String
        ' The server is the InventoryDbServer setting of App.config.
        SQLCon = "Data Source=" & System.Configuration.ConfigurationManager.AppSettings("InventoryDbServer") & ";Initial Catalog=InventoryDb;Persist Security Info=True;User ID=your_user;Pwd=your_password"
        Dim Conn As New SqlClient.SqlConnection(SQLCon)
        Dim SQL As SqlClient.SqlCommand
        Dim da As SqlClient.SqlDataAdapter

        Dim Connection2 As New SqlClient.SqlConnection(SQLCon)

        Conn.Open()
        Dim sQuery As String = _
         "SELECT table_name FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_TYPE = 'BASE TABLE' order by table_name asc"
        da = New SqlClient.SqlDataAdapter(sQuery, Conn)
        Dim dss As New DataSet
        Dim SqlCB6 As SqlClient.SqlCommandBuilder = New SqlClient.SqlCommandBuilder(da)
        da.Fill(dss, "table_name")
        Conn.Close()

        Dim ItemsNotDeleted As String
        Dim ChkConn As New SqlClient.SqlConnection(SQLCon)

        ChkConn.Open()
        Try

        ProgressBar1.Visible = True
        ProgressBar1.Maximum = dss.Tables("table_name").Rows.Count

        ' The progress bar's maximum is the table count and its value is the zero-based index, so
        ' it ends one short of full before it is hidden.
        For x As Integer = 0 To dss.Tables("table_name").Rows.Count - 1
            Dim Row6 As DataRow = dss.Tables("table_name").Rows(x)

            ' The dtproperties table is left in place; all other tables are dropped.
            If Row6("table_name") = "dtproperties" Then

            Else
                Trans = ChkConn.BeginTransaction()
                Command = ChkConn.CreateCommand
                Command.Transaction = Trans
                ' Closing brackets in the name are doubled so the whole name stays a single
                ' bracketed identifier, e.g. a]b becomes [a]]b].
                Command.CommandText = "DROP TABLE [" & Replace("" & Row6("table_name"), "]", "]]") & "]"
                Command.ExecuteNonQuery()
                Trans.Commit()
            End If

            ProgressBar1.Value = x

        Next x

        Finally
            ChkConn.Close()
        End Try
        ProgressBar1.Visible = False
        MsgBox("Rows Deleted Successfully")

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim Coy As Object = " 03select * from StockItems where CompanyCode='" & SqlText(frmParent.CoyCode) & "'"
        Dim Ds As DataSet = Nothing
        Call LoadDataset(Coy, Ds, "", "M")

        frmParent.DBIndex = 3
        Call StockPostCx()

        frmParent.StockPostConn.Open()
        ' The transaction needs the connection opened on the line above.
        frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
        Call DBStockPostTransactions()


        For idr As Integer = 0 To Ds.Tables(0).Rows.Count - 1

            Dim CoyDr As DataRow = Ds.Tables(0).Rows(idr)

            Dim ItemStockLoc
            Dim Cost
            Dim bal
            Dim bal2

            ' The row key is the item code plus "main", e.g. A100 gives A100main.
            ItemStockLoc = CoyDr("ItemCode") & "main"
            bal = 0
            bal2 = 0
            bal = CoyDr("ReorderLevel")
            ' CInt rounds ReorderLevel to even on halves, so 2.5 becomes 2, and with BulkRetFactor
            ' 12 the cost is 24; bal2 is always 0 here.
            Cost = (CInt(bal) * CoyDr("BulkRetFactor")) + (CInt(bal2))

            ' Items whose computed value is zero get no opening balance row and keep any existing
            ' one.
            If Cost = 0 Then
                Continue For
            End If


            ' Removing the item's existing opening balance first means running this again replaces
            ' the row instead of adding a second one.
            Call DBStockPostTransQuery("delete from StockTransactions where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & _
                          "and AcctYear='" & SqlText(frmParent.AcctYear) & "' and TransSource='Opening Balance' " & _
                          "and ItemCode='" & SqlText(CoyDr("ItemCode")) & "' and StockLocations='main' ")

            ' The insert has no column list, so the values must follow the table's column order;
            ' StockTakeIndex is 2, as for the opening balances of frmStockOpenBalances.
            Call DBStockPostTransQuery("insert into StockTransactions values('" & SqlText(frmParent.CoyCode) & "', " & _
                                           "'" & SqlText(frmParent.AcctYear) & "','" & SqlText(ItemStockLoc) & "','main','Opening Balance', " & _
                                           "'" & SqlText(CoyDr("ItemCode")) & "','" & Cost & "','" & frmParent.StartYearDate & "','0','1','0','D','2')")

        Next

        ' Nothing from the loop is committed until this point.
        frmParent.StockTx.Commit()

        frmParent.StockPostConn.Close()

    End Sub

    Private Function SqlText(ByVal Value As Object) As String
        ' Doubles single quotes so the value stays inside its SQL string literal, e.g. O'Neil
        ' becomes O''Neil; Nothing becomes an empty string.
        Return Replace("" & Value, "'", "''")
    End Function

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Dim res As Object = 111.63
        ' 111.63 Mod 4 leaves 3.63 after 27 whole fours, so rounding to two places gives 3.63.
        Dim res2 As Object = Math.Round(res Mod 4, 2)
        Dim Round As Object = ""


    End Sub
End Class
