' SQL Server stand-in (see Program.vb): splits a T-SQL batch into statements and translates what
' the programs send and SQLite lacks: TOP n, N'..' literals, dbo. prefixes, GETDATE(), ISNULL, LEN,
' @@IDENTITY / SCOPE_IDENTITY(), WITH (NOLOCK), INFORMATION_SCHEMA.TABLES, date texts (kept in the
' OleDb stand-in's sortable form, so that they compare as the dates SQL Server converts them to), and
' in CREATE TABLE and ALTER TABLE ... ADD: IDENTITY columns, (max), CLUSTERED, ON [PRIMARY], and
' case-insensitive text columns (SQL Server's default collation).
Friend Module TSql
    ' Kind: W word, Q quoted name, S string, N number, P punctuation, X space or comment.
    Friend Class Tok
        Public Kind As Char, Text As String, Pos As Integer
        Function Up() As String
            Return Text.Trim("["c, "]"c, """"c).ToUpperInvariant()
        End Function
    End Class

    Function Lex(ByVal sql As String) As List(Of Tok)
        Dim l As New List(Of Tok), i As Integer = 0
        While i < sql.Length
            Dim c = sql(i), j = i + 1, k As Char = "P"c
            Dim nx As Char = If(j < sql.Length, sql(j), ChrW(0))
            If Char.IsWhiteSpace(c) Then
                While j < sql.Length AndAlso Char.IsWhiteSpace(sql(j)) : j += 1 : End While
                k = "X"c
            ElseIf c = "-"c AndAlso nx = "-"c Then
                j = sql.IndexOf(ControlChars.Lf, i) : If j < 0 Then j = sql.Length
                k = "X"c
            ElseIf c = "/"c AndAlso nx = "*"c Then
                j = sql.IndexOf("*/", i + 2) : j = If(j < 0, sql.Length, j + 2)
                k = "X"c
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso nx = "'"c) Then
                j = sql.IndexOf("'"c, i) + 1
                Do
                    Dim e = sql.IndexOf("'"c, j)
                    If e < 0 Then j = sql.Length : Exit Do
                    j = e + 1
                    If j < sql.Length AndAlso sql(j) = "'"c Then j += 1 Else Exit Do
                Loop
                k = "S"c
            ElseIf c = "["c OrElse c = """"c Then
                j = sql.IndexOf(If(c = "["c, "]"c, """"c), i + 1) + 1 : If j = 0 Then j = sql.Length
                k = "Q"c
            ElseIf Char.IsLetter(c) OrElse "_@#".IndexOf(c) >= 0 Then
                While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse "_@#$".IndexOf(sql(j)) >= 0) : j += 1 : End While
                k = "W"c
            ElseIf Char.IsDigit(c) Then
                While j < sql.Length AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c) : j += 1 : End While
                k = "N"c
            End If
            Dim t = sql.Substring(i, j - i)
            If k = "S"c AndAlso t(0) <> "'"c Then t = t.Substring(1)
            If k = "X"c Then t = If(t.Contains(ControlChars.Lf), ControlChars.Lf, " ")
            l.Add(New Tok With {.Kind = k, .Text = t, .Pos = i})
            i = j
        End While
        Return l
    End Function

    ' The statements of a batch as written, split at semicolons outside strings, names and comments.
    Function Split(ByVal sql As String) As List(Of String)
        Dim res As New List(Of String), start As Integer = 0
        ' Statements are cut only at semicolons, so two statements written one after the other
        ' without a semicolon stay one statement here, although SQL Server accepts them that way.
        For Each x In Lex(sql).Where(Function(y) y.Kind = "P"c AndAlso y.Text = ";").Select(Function(y) y.Pos).Concat({sql.Length})
            Dim s = sql.Substring(start, x - start).Trim()
            If s <> "" Then res.Add(s)
            start = x + 1
        Next
        Return res
    End Function

    ' Index of the next token after i that is not space or comment (t.Count if none).
    Private Function NextSig(ByVal t As List(Of Tok), ByVal i As Integer) As Integer
        i += 1
        While i < t.Count AndAlso t(i).Kind = "X"c : i += 1 : End While
        Return i
    End Function

    Private Function IsP(ByVal t As List(Of Tok), ByVal i As Integer, ByVal p As String) As Boolean
        Return i < t.Count AndAlso t(i).Kind = "P"c AndAlso t(i).Text = p
    End Function

    ' Index of the ")" that closes the "(" at i.
    Private Function Closing(ByVal t As List(Of Tok), ByVal i As Integer) As Integer
        Dim depth As Integer = 0
        For j = i To t.Count - 1
            If IsP(t, j, "(") Then depth += 1
            If IsP(t, j, ")") Then depth -= 1 : If depth = 0 Then Return j
        Next
        Return t.Count - 1
    End Function

    Private Sub Blank(ByVal t As List(Of Tok), ByVal a As Integer, ByVal b As Integer)
        For j = a To Math.Min(b, t.Count - 1)
            t(j).Kind = "X"c : t(j).Text = ""
        Next
    End Sub

    Function Translate(ByVal stmt As String) As String
        Dim t = Lex(stmt)
        Dim i As Integer = 0
        While i < t.Count
            Dim nx = NextSig(t, i)
            If t(i).Kind = "W"c Then
                Select Case t(i).Up()
                    Case "GETDATE"
                        If IsP(t, nx, "(") Then Blank(t, nx, Closing(t, nx)) : t(i).Text = "(strftime('%Y-%m-%d %H:%M:%f','now','localtime'))"
                    Case "ISNULL" : If IsP(t, nx, "(") Then t(i).Text = "IFNULL"
                    ' SQL Server's LEN leaves out trailing spaces, but SQLite's LENGTH counts
                    ' them, so 'ab  ' gives 4 here where SQL Server gives 2.
                    Case "LEN" : If IsP(t, nx, "(") Then t(i).Text = "LENGTH"
                    ' In SQL Server, @@IDENTITY and SCOPE_IDENTITY() give NULL when the session or
                    ' scope has inserted no identity value, while last_insert_rowid() gives 0.
                    ' SCOPE_IDENTITY also ignores rows inserted by triggers, but here both forms
                    ' give the same value.
                    Case "@@IDENTITY" : t(i).Text = "last_insert_rowid()"
                    Case "SCOPE_IDENTITY" : t(i).Text = "last_insert_rowid"
                    Case "WITH"
                        If IsP(t, nx, "(") AndAlso NextSig(t, nx) < t.Count AndAlso t(NextSig(t, nx)).Up() = "NOLOCK" Then Blank(t, i, Closing(t, nx))
                    Case "SELECT" : Top(t, i)
                End Select
            End If
            If t(i).Kind = "S"c AndAlso t(i).Text.Length >= 2 Then
                Dim iso = OleDb.JetSql.DateText(t(i).Text.Substring(1, t(i).Text.Length - 2).Replace("''", "'"))
                If iso IsNot Nothing Then t(i).Text = "'" & iso & "'"
            End If
            If t(i).Kind = "W"c AndAlso t(i).Up() = "INFORMATION_SCHEMA" AndAlso IsP(t, i + 1, ".") AndAlso i + 2 < t.Count AndAlso t(i + 2).Up() = "TABLES" Then
                Blank(t, i + 1, i + 2)
                t(i).Text = "(SELECT name AS TABLE_NAME, 'dbo' AS TABLE_SCHEMA, 'BASE TABLE' AS TABLE_TYPE FROM sqlite_master WHERE type='table' AND name NOT LIKE 'sqlite%')"
            End If
            If (t(i).Kind = "W"c OrElse t(i).Kind = "Q"c) AndAlso t(i).Up() = "DBO" AndAlso IsP(t, i + 1, ".") Then
                Blank(t, i, i + 1)
                If i >= 2 AndAlso IsP(t, i - 1, ".") Then Blank(t, i - 2, i - 1) ' database.dbo.table
            End If
            i += 1
        End While
        Dim f = NextSig(t, -1)
        If f < t.Count AndAlso t(f).Up() = "CREATE" AndAlso NextSig(t, f) < t.Count AndAlso t(NextSig(t, f)).Up() = "TABLE" Then CreateTable(t)
        If f < t.Count AndAlso t(f).Up() = "ALTER" Then
            ' ALTER TABLE name ADD [COLUMN] definition: one column, as SQLite takes it.
            Dim a = t.FindIndex(Function(x) x.Kind = "W"c AndAlso x.Up() = "ADD")
            If a > 0 Then
                Dim c = NextSig(t, a)
                If c < t.Count AndAlso t(c).Up() = "COLUMN" Then c = NextSig(t, c)
                If c < t.Count Then Definition(t, c, t.Count - 1, False, c - 1)
            End If
        End If
        Return String.Concat(t.Select(Function(x) x.Text))
    End Function

    ' SELECT [DISTINCT|ALL] TOP n | TOP (n) [PERCENT] ...  ->  SELECT ... LIMIT n, at the end of that select.
    Private Sub Top(ByVal t As List(Of Tok), ByVal sel As Integer)
        Dim i = NextSig(t, sel)
        If i < t.Count AndAlso (t(i).Up() = "DISTINCT" OrElse t(i).Up() = "ALL") Then i = NextSig(t, i)
        If i >= t.Count OrElse t(i).Up() <> "TOP" Then Return
        Dim k = NextSig(t, i), n As String
        If IsP(t, k, "(") Then
            Dim e = Closing(t, k)
            n = String.Concat(t.Skip(k + 1).Take(e - k - 1).Select(Function(x) x.Text))
            k = e
        ElseIf k < t.Count Then
            n = t(k).Text
        Else
            Return
        End If
        Dim p = NextSig(t, k)
        ' The count is kept as a row count: TOP 10 PERCENT becomes LIMIT 10, while SQL Server
        ' returns ten percent of the rows.
        If p < t.Count AndAlso t(p).Up() = "PERCENT" Then k = p
        Blank(t, i, k)
        Dim depth As Integer = 0, j As Integer = k + 1
        While j < t.Count
            If IsP(t, j, "(") Then depth += 1
            If IsP(t, j, ")") Then
                If depth = 0 Then Exit While
                depth -= 1
            End If
            j += 1
        End While
        t.Insert(j, New Tok With {.Kind = "X"c, .Text = " LIMIT " & n & " "})
    End Sub

    ' Column definitions: IDENTITY -> INTEGER PRIMARY KEY AUTOINCREMENT (a separate primary key
    ' constraint is then dropped), (max) dropped, text columns COLLATE NOCASE; after the closing
    ' parenthesis (ON [PRIMARY] ...) everything is dropped.
    Private Sub CreateTable(ByVal t As List(Of Tok))
        Dim open = t.FindIndex(Function(x) x.Kind = "P"c AndAlso x.Text = "(")
        If open < 0 Then Return
        Dim close = Closing(t, open)
        Blank(t, close + 1, t.Count - 1)
        Dim hasIdentity = t.Any(Function(x) x.Kind = "W"c AndAlso x.Up() = "IDENTITY")
        Dim start = open + 1, depth As Integer = 0
        For j = open + 1 To close
            If IsP(t, j, "(") Then depth += 1
            If IsP(t, j, ")") AndAlso j < close Then depth -= 1
            If j = close OrElse (depth = 0 AndAlso IsP(t, j, ",")) Then
                Definition(t, start, j - 1, hasIdentity, If(j < close, j, start - 1))
                start = j + 1
            End If
        Next
    End Sub

    Private Sub Definition(ByVal t As List(Of Tok), ByVal a As Integer, ByVal b As Integer, ByVal hasIdentity As Boolean, ByVal comma As Integer)
        Dim first = NextSig(t, a - 1)
        If first > b Then Return
        For j = a To b
            If t(j).Kind = "W"c AndAlso (t(j).Up() = "CLUSTERED" OrElse t(j).Up() = "NONCLUSTERED") Then Blank(t, j, j)
            If t(j).Kind = "W"c AndAlso t(j).Up() = "WITH" AndAlso IsP(t, NextSig(t, j), "(") Then Blank(t, j, Closing(t, NextSig(t, j)))
        Next
        If "CONSTRAINT PRIMARY UNIQUE FOREIGN CHECK INDEX".Split(" "c).Contains(t(first).Up()) Then
            If hasIdentity AndAlso Enumerable.Range(a, b - a + 1).Any(Function(j) t(j).Up() = "PRIMARY") Then Blank(t, a, b) : Blank(t, comma, comma)
            Return
        End If
        Dim ty = NextSig(t, first)
        If ty > b Then Return
        Dim tyName = t(ty).Up()
        t(ty).Kind = "W"c : t(ty).Text = tyName.ToLowerInvariant()
        Dim after = ty
        Dim p = NextSig(t, ty)
        If IsP(t, p, "(") Then
            after = Closing(t, p)
            If NextSig(t, p) < t.Count AndAlso t(NextSig(t, p)).Up() = "MAX" Then Blank(t, p, after) : after = ty
        End If
        For j = after + 1 To b
            If t(j).Kind = "W"c AndAlso t(j).Up() = "IDENTITY" Then
                t(ty).Text = "INTEGER"
                For q = a To b
                    If t(q).Up() = "PRIMARY" OrElse (t(q).Up() = "KEY" AndAlso q > ty) Then Blank(t, q, q)
                Next
                ' The seed and increment are dropped, so numbering starts at 1 and steps by 1
                ' whatever IDENTITY(seed, increment) asks for.
                If IsP(t, NextSig(t, j), "(") Then Blank(t, NextSig(t, j), Closing(t, NextSig(t, j)))
                t(j).Text = "PRIMARY KEY AUTOINCREMENT"
            End If
            ' Any explicit collation becomes NOCASE, including a case-sensitive one, which SQL
            ' Server would keep case-sensitive.
            If t(j).Kind = "W"c AndAlso t(j).Up() = "COLLATE" AndAlso NextSig(t, j) <= b Then t(NextSig(t, j)).Text = "NOCASE" : Return
        Next
        ' SQLite's NOCASE folds only ASCII letters, so accented letters still compare
        ' case-sensitively here, unlike in SQL Server's case-insensitive collations.
        If "CHAR VARCHAR NCHAR NVARCHAR TEXT NTEXT SYSNAME".Split(" "c).Contains(tyName) Then t(after).Text &= " COLLATE NOCASE"
    End Sub
End Module
