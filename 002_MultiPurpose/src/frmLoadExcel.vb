''' <summary>
''' Loads rows from the first sheet of an Excel workbook (.xls or .xlsx, read with ExcelDataReader)
''' into the table that ProgramSource names: "Stock Item" StockItems, "Students Reg" Students,
''' "Students Score" Scores, "GL" GLAccounts. The first sheet row holds the table's column names;
''' CompanyCode is filled in when the sheet has no such column. The rows are previewed first and
''' written in one transaction.
''' </summary>
Public Class frmLoadExcel
    ''' <summary>
    ''' ProgramSource is set by the caller before the form is shown. It builds the title here and
    ''' picks the target table, database and permission in btnLoad.
    ''' </summary>
    Public ProgramSource As Object = ""
    ''' <summary>
    ''' Sheet is filled by btnBrowse and shown as the preview, and btnLoad inserts exactly these
    ''' rows.
    ''' </summary>
    Dim Sheet As DataTable

    Private Sub frmLoadExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
            Me.Text = "Load " & ProgramSource & " from Excel"
            ' Load stays disabled until a workbook with at least one data row has been read.
            btnLoad.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The first worksheet of the workbook at Path as a table: its first row gives the column
    ''' names and every later row that is not empty becomes a row.
    ''' </summary>
    Friend Shared Function ReadWorkbook(ByVal Path As String) As DataTable
        ' Blank or repeated headings become "Column" plus the 1-based position. For example, two
        ' "Name" headings in columns 2 and 3 give "Name" and "Column3". Every column is typed
        ' Object, so cells keep the types the reader returns.
        Dim Table As New DataTable("Sheet1")
        ' FileShare.ReadWrite lets the workbook be read even while another program holds it open
        ' for writing.
        Using Stream As IO.FileStream = IO.File.Open(Path, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
            ' CreateReader picks the .xls or .xlsx reader from the stream's content. Read walks
            ' only the first sheet, because the code never moves on to the next result.
            Using Reader As ExcelDataReader.IExcelDataReader = ExcelDataReader.ExcelReaderFactory.CreateReader(Stream)
                Dim Heading As Boolean = True
                While Reader.Read()
                    If Heading Then
                        For c As Integer = 0 To Reader.FieldCount - 1
                            Dim Name As String = Convert.ToString(Reader.GetValue(c)).Trim()
                            If Name = "" Or Table.Columns.Contains(Name) Then Name = "Column" & (c + 1)
                            Table.Columns.Add(Name, GetType(Object))
                        Next
                        Heading = False
                        Continue While
                    End If
                    Dim Row As DataRow = Table.NewRow()
                    Dim Empty As Boolean = True
                    ' Cells beyond the heading row's width are dropped. For example, with three
                    ' headings, a five-cell row keeps only its first three cells.
                    For c As Integer = 0 To Math.Min(Reader.FieldCount, Table.Columns.Count) - 1
                        Dim Value As Object = Reader.GetValue(c)
                        ' Cells that are Nothing or only whitespace stay DBNull, and a row with
                        ' only such cells is skipped.
                        If Value IsNot Nothing AndAlso Convert.ToString(Value).Trim() <> "" Then
                            Row(c) = Value
                            Empty = False
                        End If
                    Next
                    If Not Empty Then Table.Rows.Add(Row)
                End While
            End Using
        End Using
        Return Table
    End Function

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Try
            fdExcel.Title = "Select Excel File"
            fdExcel.Filter = "Excel Workbook|*.xls;*.xlsx|97-2003|*.xls|xlsx|*.xlsx"
            If fdExcel.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
            txtFile.Text = fdExcel.FileName
            Sheet = ReadWorkbook(fdExcel.FileName)
            dgvPreview.DataSource = Sheet
            btnLoad.Enabled = Sheet.Rows.Count > 0
            If Sheet.Rows.Count = 0 Then MsgBox("There are no rows to load in the first sheet of the workbook", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The target table, database index and permission flag all come from ProgramSource. An unknown
    ''' source, a missing permission or an empty sheet stops the load before any connection is
    ''' opened.
    ''' </summary>
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        Dim TableName As String = ""
        Dim DBIndex As Integer = 0
        Dim Allowed As Boolean = False
        Select Case ProgramSource & ""
            Case "Stock Item" : TableName = "StockItems" : DBIndex = 3 : Allowed = frmParent.INVStocksItMgtDAT = 1
            Case "Students Reg" : TableName = "Students" : DBIndex = 6 : Allowed = frmParent.SchoolSchoolStudMgtDAT = 1
            Case "Students Score" : TableName = "Scores" : DBIndex = 6 : Allowed = frmParent.SchoolSchoolScores = 1
            Case "GL" : TableName = "GLAccounts" : DBIndex = 2 : Allowed = frmParent.GLTrAcctMgtManGlAcctsDAT = 1
        End Select
        If TableName = "" Then
            MsgBox("Nothing to load for " & ProgramSource, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If Not Allowed Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If
        If Sheet Is Nothing OrElse Sheet.Rows.Count = 0 Then Exit Sub

        Dim Columns As New List(Of String)
        For Each Col As DataColumn In Sheet.Columns
            ' Headings are written into the SQL text as field names, and only the values are
            ' parameters. So each heading must look like an identifier, and a heading such as
            ' "Unit Price" stops the load.
            If Not System.Text.RegularExpressions.Regex.IsMatch(Col.ColumnName, "^[A-Za-z_][A-Za-z0-9_]*$") Then
                MsgBox("Column heading '" & Col.ColumnName & "' is not a field name of " & TableName, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            Columns.Add(Col.ColumnName)
        Next
        ' The heading check ignores case. When no CompanyCode column is present, CompanyCode is
        ' put first and each row is given the current company code.
        Dim AddCompany As Boolean = Not Columns.Exists(Function(c) String.Equals(c, "CompanyCode", StringComparison.OrdinalIgnoreCase))
        Dim FieldList As String = String.Join(",", Columns)
        If AddCompany Then FieldList = "CompanyCode," & FieldList
        ' For example, headings StockCode and Description with no CompanyCode give fields
        ' "CompanyCode,StockCode,Description" and marks "?,?,?".
        Dim Marks As String = String.Join(",", Enumerable.Repeat("?", Columns.Count + If(AddCompany, 1, 0)))
        Dim Sql As String = "insert into " & TableName & "(" & FieldList & ") values(" & Marks & ")"

        Dim Conn As Object = NewConnection(DBIndex)
        Dim Tx As Object = Nothing
        Dim Opened As Boolean = False
        Try
            Conn.Open()
            ' The plan's limit on stock items (0: none) holds for the items of the sheet too, as frmStockItem's does for one.
            If TableName = "StockItems" AndAlso frmParent.MaxStockNo <> 0 AndAlso NewCommand("select count(CompanyCode) from StockItems where CompanyCode=?", Conn, Nothing, frmParent.CoyCode & "").ExecuteScalar() + Sheet.Rows.Count > frmParent.MaxStockNo Then
                ' For example, with a limit of 100 and 95 items already stored, a 6-row sheet
                ' gives 101, so the load stops before any transaction begins.
                Throw New Exception("Maximum number of Stock Items allowed in the system for the PLAN purchased is " & frmParent.MaxStockNo & ". You cannot register more than " & frmParent.MaxStockNo & " Stock Items")
            End If
            Tx = Conn.BeginTransaction()
            frmParent.DBIndex = 1
            AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBAudTransactions()
            ' Opened records that the audit transaction exists, so the catch rolls it back only in
            ' that case.
            Opened = True
            ProgressBar1.Maximum = Sheet.Rows.Count
            ProgressBar1.Visible = True
            For i As Integer = 0 To Sheet.Rows.Count - 1
                Dim Values As New List(Of Object)
                If AddCompany Then Values.Add(frmParent.CoyCode & "")
                For Each Col As DataColumn In Sheet.Columns
                    ' DBNull cells are sent as empty strings, keeping the value count equal to the
                    ' marks.
                    Values.Add(If(IsDBNull(Sheet.Rows(i)(Col)), "", Sheet.Rows(i)(Col)))
                Next
                ' Every row goes through Tx, so one failing row rolls back the whole sheet.
                PostExec(Conn, Tx, Sql, Values.ToArray())
                ProgressBar1.Value = i
            Next
            ProgressBar1.Visible = False
            If TableName = "Students" Then
                ' The last student number moves past the numbers loaded (the prefix and a counter), as frmStudentMgt's save moves it.
                Dim Prefix As Object = "", NextNo As Object = ""
                NextNumber("LastStudentNo", "StudentPrefix", NextNo, Prefix)
                ' The first Len(Prefix) characters of NextNo are stripped and one is subtracted.
                ' For example, with Prefix "ST" and NextNo "ST42", LastNo starts at 41.
                Dim LastNo As Long = CLng(Mid(NextNo, Len(Prefix) + 1)) - 1
                For Each Row As DataRow In Sheet.Rows
                    Dim Counter As String = Mid(Row("StudentNo") & "", Len(Prefix) + 1)
                    ' Only numbers that start with the prefix and whose remainder is all digits
                    ' count. "ST57" raises LastNo to 57, while "ST5A" and "XY99" leave it
                    ' unchanged.
                    If (Row("StudentNo") & "").StartsWith(Prefix, StringComparison.OrdinalIgnoreCase) AndAlso Counter <> "" AndAlso Counter.All(AddressOf Char.IsDigit) Then LastNo = Math.Max(LastNo, CLng(Counter))
                Next
                ' The counter is written through the audit connection and transaction, so it
                ' commits or rolls back together with the audit entry.
                PostExec(frmParent.AudConn, frmParent.AudTx, "update SystemParameters set ParamValue=? where CompanyCode=? and FieldName='LastStudentNo'", CStr(LastNo), frmParent.CoyCode & "")
            End If
            AuditTransaction(ProgramSource & " Excel Load", "Loaded " & Sheet.Rows.Count & " rows into " & TableName, "File=" & txtFile.Text)
            Tx.Commit()
            frmParent.AudTx.Commit()
            Conn.Close()
            frmParent.AudConn.Close()
            MsgBox(Sheet.Rows.Count & " rows loaded into " & TableName & " successfully", MsgBoxStyle.Information, Me.Text)
            Me.Close()
        Catch ex As Exception
            ProgressBar1.Visible = False
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Try
                ' Tx is Nothing when the failure came before BeginTransaction, for example from
                ' the stock limit check.
                If Tx IsNot Nothing Then Tx.Rollback()
                If Opened Then frmParent.AudTx.Rollback()
                Conn.Close()
                frmParent.AudConn.Close()
            Catch ex2 As Exception
            End Try
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
