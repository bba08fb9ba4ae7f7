' Stand-in for Jet (MS Access) OleDb, handing on to SQLite through Mono.Data.Sqlite.
' This part turns the Jet SQL the programs send into SQLite SQL: "?" placeholders become @p1, @p2...
' (bound by position), the date texts the code writes ('dd/MMM/yyyy', 'yyyy/MM/dd', with or without a
' time, and #...# literals) become one sortable text 'yyyy-MM-dd HH:mm:ss', "..." strings become '...',
' + next to a string becomes ||, TOP n becomes LIMIT n, and Jet column types in CREATE TABLE and
' ALTER TABLE ... ADD become SQLite ones (text columns COLLATE NOCASE, as Jet compares text).
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetSql

        Private Const TimePart As String = "(?:[ T]+(\d{1,2}):(\d{2})(?::(\d{2}))?(?:\.\d+)?\s*([AaPp][Mm])?)?\s*$"
        Private Shared ReadOnly DayMonthName As New Regex("^\s*(\d{1,2})[-/. ]([A-Za-z]{3,9})[-/. ](\d{4})" & TimePart)
        Private Shared ReadOnly YearFirst As New Regex("^\s*(\d{4})[-/.](\d{1,2})[-/.](\d{1,2})" & TimePart)
        Private Shared ReadOnly YearLast As New Regex("^\s*(\d{1,2})[-/.](\d{1,2})[-/.](\d{4})" & TimePart)
        Private Shared ReadOnly ColumnDef As New Regex("^\s*(\[[^\]]*\]|\S+)\s+([A-Za-z]+)\s*(\([^)]*\))?(.*)$", RegexOptions.Singleline)
        Private Shared ReadOnly AlterAdd As New Regex("^(\s*ALTER\s+TABLE\s+(?:\[[^\]]*\]|\S+)\s+ADD\s+)(?:COLUMN\s+)?(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)

        ''' <summary>The sortable form of a date the code wrote as text, or Nothing when the text is no date.</summary>
        Friend Shared Function DateText(ByVal s As String) As String
            Dim y, mo, d As Integer
            Dim m As Match = DayMonthName.Match(s)
            If m.Success Then
                mo = MonthOf(m.Groups(2).Value)
                d = CInt(m.Groups(1).Value) : y = CInt(m.Groups(3).Value)
            Else
                m = YearFirst.Match(s)
                If m.Success Then
                    y = CInt(m.Groups(1).Value) : mo = CInt(m.Groups(2).Value) : d = CInt(m.Groups(3).Value)
                Else
                    m = YearLast.Match(s)
                    If Not m.Success Then Return Nothing
                    ' A numeric date came from the current culture (CStr of a Date); Jet reads month first.
                    Dim a As Integer = CInt(m.Groups(1).Value), b As Integer = CInt(m.Groups(2).Value)
                    Dim dayFirst As Boolean = CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern.TrimStart().StartsWith("d", StringComparison.OrdinalIgnoreCase)
                    If a > 12 Then dayFirst = True
                    If b > 12 Then dayFirst = False
                    y = CInt(m.Groups(3).Value)
                    If dayFirst Then d = a : mo = b Else mo = a : d = b
                End If
            End If
            Dim h As Integer = 0, mi As Integer = 0, se As Integer = 0
            If m.Groups(4).Success Then
                h = CInt(m.Groups(4).Value) : mi = CInt(m.Groups(5).Value)
                If m.Groups(6).Success Then se = CInt(m.Groups(6).Value)
                If m.Groups(7).Success Then
                    If h = 12 Then h = 0
                    If m.Groups(7).Value.ToUpperInvariant() = "PM" Then h += 12
                End If
            End If
            If mo < 1 OrElse mo > 12 OrElse d < 1 OrElse d > DateTime.DaysInMonth(Math.Max(1, y), mo) OrElse h > 23 OrElse mi > 59 OrElse se > 59 Then Return Nothing
            Return New DateTime(y, mo, d, h, mi, se).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        Private Shared Function MonthOf(ByVal name As String) As Integer
            For Each f As DateTimeFormatInfo In {CultureInfo.InvariantCulture.DateTimeFormat, CultureInfo.CurrentCulture.DateTimeFormat}
                For i As Integer = 0 To 11
                    If String.Equals(f.AbbreviatedMonthNames(i), name, StringComparison.OrdinalIgnoreCase) OrElse
                       String.Equals(f.MonthNames(i), name, StringComparison.OrdinalIgnoreCase) Then Return i + 1
                Next
            Next
            Return 0
        End Function

        ''' <summary>A parameter value as SQLite gets it: dates (and date texts) in the sortable form.</summary>
        Friend Shared Function DbValue(ByVal v As Object) As Object
            If v Is Nothing Then Return DBNull.Value
            If TypeOf v Is DateTime Then Return DirectCast(v, DateTime).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            ' Decimal values are bound as Double here, so digits beyond what a Double holds (about
            ' 15 significant) are lost, where OleDb binds the Decimal itself.
            If TypeOf v Is Decimal Then Return CDbl(v)
            If TypeOf v Is Char Then Return v.ToString()
            If TypeOf v Is String Then
                ' A string parameter that reads as a date is sent in the sortable form even when
                ' its column is text, so '05/Mar/2020' is stored as '2020-03-05 00:00:00'; OleDb
                ' binds the string as given.
                Dim iso As String = DateText(DirectCast(v, String))
                If iso IsNot Nothing Then Return iso
            End If
            Return v
        End Function

        ''' <summary>Jet SQL to SQLite SQL; paramCount gets the number of "?" (and @name) placeholders.</summary>
        Friend Shared Function Translate(ByVal sql As String, ByRef paramCount As Integer) As String
            Dim statements As New List(Of String)
            Dim sb As New StringBuilder()
            Dim n As Integer = sql.Length, i As Integer = 0
            Dim afterString As Boolean = False, topN As String = Nothing
            Dim word1 As String = "", word2 As String = ""
            paramCount = 0
            While i < n
                Dim c As Char = sql(i)
                If c = "'"c OrElse c = """"c Then
                    Dim v As New StringBuilder()
                    Dim j As Integer = i + 1
                    While j < n
                        If sql(j) = c Then
                            If j + 1 < n AndAlso sql(j + 1) = c Then
                                v.Append(c) : j += 2 : Continue While
                            End If
                            Exit While
                        End If
                        v.Append(sql(j)) : j += 1
                    End While
                    Dim text As String = v.ToString()
                    ' A quoted literal that reads as a date is rewritten wherever it appears, not
                    ' only where a date column is compared or set, so a text column gets the
                    ' sortable form rather than the text written; Jet keeps the literal as it is.
                    Dim iso As String = DateText(text)
                    If iso IsNot Nothing Then text = iso
                    If PlusBefore(sb) Then ReplacePlus(sb)
                    sb.Append("'"c).Append(text.Replace("'", "''")).Append("'"c)
                    afterString = True : i = j + 1 : Continue While
                ElseIf c = "#"c Then
                    Dim j As Integer = sql.IndexOf("#"c, i + 1)
                    If j < 0 Then j = n
                    Dim text As String = sql.Substring(i + 1, Math.Max(0, j - i - 1))
                    Dim iso As String = DateText(text)
                    sb.Append("'"c).Append(If(iso, text).Replace("'", "''")).Append("'"c)
                    afterString = True : i = j + 1 : Continue While
                ElseIf c = "["c Then
                    Dim j As Integer = sql.IndexOf("]"c, i + 1)
                    If j < 0 Then j = n - 1
                    sb.Append(sql, i, j - i + 1) : i = j + 1
                ElseIf c = "?"c Then
                    paramCount += 1 : sb.Append("@p").Append(paramCount) : i += 1
                ElseIf c = "@"c AndAlso i + 1 < n AndAlso Char.IsLetter(sql(i + 1)) Then
                    ' Jet takes a name it doesn't know, such as @Picture, as a parameter bound by position.
                    Dim j As Integer = i + 1
                    While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                        j += 1
                    End While
                    paramCount += 1 : sb.Append("@p").Append(paramCount) : i = j
                ElseIf c = "+"c AndAlso afterString Then
                    sb.Append("||") : i += 1
                ElseIf c = ";"c Then
                    If topN IsNot Nothing Then sb.Append(" LIMIT ").Append(topN) : topN = Nothing
                    statements.Add(sb.ToString()) : sb.Clear() : word1 = "" : word2 = "" : i += 1
                ElseIf Char.IsLetter(c) OrElse c = "_"c Then
                    Dim j As Integer = i
                    While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                        j += 1
                    End While
                    Dim w As String = sql.Substring(i, j - i)
                    Dim k As Integer = j
                    While k < n AndAlso Char.IsWhiteSpace(sql(k))
                        k += 1
                    End While
                    Dim digits As Integer = k
                    While digits < n AndAlso Char.IsDigit(sql(digits))
                        digits += 1
                    End While
                    If w.ToUpperInvariant() = "TOP" AndAlso digits > k AndAlso
                       (word1.ToUpperInvariant() = "SELECT" OrElse (word1.ToUpperInvariant() = "DISTINCT" AndAlso word2.ToUpperInvariant() = "SELECT")) Then
                        ' Jet's TOP n with ORDER BY also returns every row tied with the n-th one,
                        ' while the LIMIT written here stops at exactly n rows.
                        topN = sql.Substring(k, digits - k) : i = digits
                    Else
                        sb.Append(w) : i = j
                    End If
                    word2 = word1 : word1 = w
                Else
                    sb.Append(c) : i += 1
                End If
                If Not Char.IsWhiteSpace(c) Then afterString = False
            End While
            If topN IsNot Nothing Then sb.Append(" LIMIT ").Append(topN)
            statements.Add(sb.ToString())
            For s As Integer = 0 To statements.Count - 1
                statements(s) = Ddl(statements(s))
            Next
            Return String.Join(";", statements)
        End Function

        ' True when the last thing written (spaces aside) is a "+", which then joins strings.
        Private Shared Function PlusBefore(ByVal sb As StringBuilder) As Boolean
            Dim k As Integer = sb.Length - 1
            While k >= 0 AndAlso Char.IsWhiteSpace(sb(k))
                k -= 1
            End While
            Return k >= 0 AndAlso sb(k) = "+"c
        End Function

        Private Shared Sub ReplacePlus(ByVal sb As StringBuilder)
            Dim k As Integer = sb.Length - 1
            While Char.IsWhiteSpace(sb(k))
                k -= 1
            End While
            sb.Remove(k, 1).Insert(k, "||")
        End Sub

        ' CREATE TABLE and ALTER TABLE ... ADD: Jet column types to SQLite ones.
        Private Shared Function Ddl(ByVal st As String) As String
            Dim t As String = st.TrimStart()
            If Regex.IsMatch(t, "^CREATE\s+TABLE\b", RegexOptions.IgnoreCase) Then
                Dim open As Integer = st.IndexOf("("c), close As Integer = st.LastIndexOf(")"c)
                If open < 0 OrElse close < open Then Return st
                Dim defs As List(Of String) = SplitTop(st.Substring(open + 1, close - open - 1))
                Dim hasKey As Boolean = defs.Exists(Function(x) Regex.IsMatch(x, "PRIMARY\s+KEY", RegexOptions.IgnoreCase))
                Return st.Substring(0, open + 1) & String.Join(",", defs.ConvertAll(Function(x) Column(x, hasKey))) & st.Substring(close)
            End If
            Dim m As Match = AlterAdd.Match(st)
            If m.Success AndAlso Not Regex.IsMatch(m.Groups(2).Value, "^\s*(CONSTRAINT|PRIMARY|UNIQUE|FOREIGN)\b", RegexOptions.IgnoreCase) Then
                Return m.Groups(1).Value & "COLUMN " & Column(m.Groups(2).Value, True)
            End If
            Return st
        End Function

        Private Shared Function SplitTop(ByVal body As String) As List(Of String)
            Dim parts As New List(Of String), depth As Integer = 0, start As Integer = 0, quoted As Boolean = False
            For k As Integer = 0 To body.Length - 1
                Select Case body(k)
                    Case "'"c : quoted = Not quoted
                    Case "("c : If Not quoted Then depth += 1
                    Case ")"c : If Not quoted Then depth -= 1
                    Case ","c
                        If depth = 0 AndAlso Not quoted Then parts.Add(body.Substring(start, k - start)) : start = k + 1
                End Select
            Next
            parts.Add(body.Substring(start))
            Return parts
        End Function

        Private Shared Function Column(ByVal def As String, ByVal tableHasKey As Boolean) As String
            Dim m As Match = ColumnDef.Match(def)
            If Not m.Success Then Return def
            Dim name As String = m.Groups(1).Value, rest As String = m.Groups(4).Value
            If Regex.IsMatch(name, "^(CONSTRAINT|PRIMARY|UNIQUE|FOREIGN|CHECK|KEY|INDEX)$", RegexOptions.IgnoreCase) Then Return def
            Dim type As String
            Select Case m.Groups(2).Value.ToUpperInvariant()
                Case "TEXT", "VARCHAR", "CHAR", "NVARCHAR", "NCHAR", "STRING", "MEMO", "LONGTEXT", "LONGCHAR", "NTEXT", "NOTE", "CHARACTER"
                    ' SQLite's NOCASE folds only the ASCII letters A to Z, so accented capitals
                    ' still compare unequal to their lower-case forms, where Jet's comparison
                    ' treats them as equal.
                    type = "TEXT COLLATE NOCASE"
                Case "DATETIME", "DATE", "TIME", "SMALLDATETIME", "TIMESTAMP", "DATETIME2"
                    ' Jet takes only dates here; the check keeps other text out, as Jet's type mismatch does.
                    type = "DATETIME CHECK(" & name & " IS NULL OR " & name & " GLOB '[0-9][0-9][0-9][0-9]-[0-9][0-9]-[0-9][0-9]*')"
                Case "COUNTER", "AUTOINCREMENT", "IDENTITY"
                    If tableHasKey AndAlso Not Regex.IsMatch(rest, "PRIMARY\s+KEY", RegexOptions.IgnoreCase) Then
                        type = "INTEGER"
                    Else
                        type = "INTEGER PRIMARY KEY AUTOINCREMENT"
                        rest = Regex.Replace(rest, "PRIMARY\s+KEY", "", RegexOptions.IgnoreCase)
                    End If
                Case "INTEGER", "INT", "LONG", "SHORT", "SMALLINT", "BYTE", "TINYINT", "BIGINT", "INTEGER2", "INTEGER4"
                    type = "INTEGER"
                Case "DOUBLE", "FLOAT", "REAL", "SINGLE", "NUMBER", "FLOAT4", "FLOAT8"
                    type = "DOUBLE"
                Case "CURRENCY", "MONEY", "SMALLMONEY"
                    ' SQLite has no CURRENCY, DECIMAL or BIT storage. These names give the column
                    ' numeric affinity, so values are kept as integers or 8-byte reals, not as
                    ' Jet's fixed-point Currency or Decimal.
                    type = "CURRENCY"
                Case "DECIMAL", "NUMERIC"
                    type = "DECIMAL"
                Case "YESNO", "BIT", "LOGICAL", "BOOLEAN"
                    type = "BIT"
                Case "IMAGE", "LONGBINARY", "OLEOBJECT", "GENERAL", "BINARY", "VARBINARY", "BLOB"
                    type = "BLOB"
                Case Else
                    Return def
            End Select
            Return " " & name & " " & type & rest
        End Function

    End Class

End Namespace
