' SQL Server stand-in (see Program.vb): TDS token writing, parameter reading and the result
' column types (int, bigint, float, decimal, money, datetime, bit, nvarchar, varbinary).
Imports System.Globalization
Imports System.IO
Imports System.Text

Friend Class TokenWriter
    Private ReadOnly Ms As New MemoryStream
    Private ReadOnly W As New BinaryWriter(Ms)
    Private Shared ReadOnly Collation() As Byte = {9, 4, &HD0, 0, &H34}

    Function ToArray() As Byte()
        W.Flush()
        Return Ms.ToArray()
    End Function
    Sub U8(ByVal v As Integer)
        W.Write(CByte(v And 255))
    End Sub
    Sub U16(ByVal v As Integer)
        W.Write(CUShort(v And &HFFFF))
    End Sub
    Sub I32(ByVal v As Integer)
        W.Write(v)
    End Sub
    Sub I64(ByVal v As Long)
        W.Write(v)
    End Sub
    Sub Raw(ByVal b() As Byte)
        W.Write(b)
    End Sub
    Sub BStr(ByVal s As String)
        U8(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub
    Sub UsStr(ByVal s As String)
        U16(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub
    Sub Token(ByVal id As Integer, ByVal body() As Byte)
        U8(id) : U16(body.Length) : Raw(body)
    End Sub

    Sub EnvChange(ByVal type As Integer, ByVal newValue As String, ByVal oldValue As String)
        Dim t As New TokenWriter
        t.U8(type) : t.BStr(newValue) : t.BStr(oldValue)
        Token(&HE3, t.ToArray())
    End Sub

    ' ENVCHANGE 8 (begin), 9 (commit), 10 (rollback): 8-byte transaction descriptors, 0 = none.
    Sub EnvTran(ByVal type As Integer, ByVal newId As Long, ByVal oldId As Long)
        Dim t As New TokenWriter
        t.U8(type)
        For Each id In {newId, oldId}
            If id = 0 Then t.U8(0) Else t.U8(8) : t.I64(id)
        Next
        Token(&HE3, t.ToArray())
    End Sub

    Sub ErrorToken(ByVal number As Integer, ByVal state As Integer, ByVal cls As Integer, ByVal msg As String)
        Dim t As New TokenWriter
        t.I32(number) : t.U8(state) : t.U8(cls) : t.UsStr(msg) : t.BStr("SQLSTANDIN") : t.BStr("") : t.I32(1)
        Token(&HAA, t.ToArray())
    End Sub

    ' DONE (FD), DONEPROC (FE), DONEINPROC (FF): status 1 more, 2 error, 0x10 count valid, 0x20 attention.
    Sub Done(ByVal tok As Integer, ByVal status As Integer, ByVal curCmd As Integer, ByVal count As Long)
        U8(tok) : U16(status) : U16(curCmd) : I64(count)
    End Sub

    Sub ColMetadata(ByVal cols As List(Of Column))
        U8(&H81) : U16(cols.Count)
        For Each c In cols
            ' Every column is reported as nullable, including NOT NULL columns, which SQL Server
            ' reports as not nullable.
            I32(0) : U16(1) ' user type; flags: nullable
            Select Case c.Kind
                Case "bit" : U8(&H68) : U8(1)
                Case "int1", "int2", "int4", "int8" : U8(&H26) : U8(c.Size)
                Case "float" : U8(&H6D) : U8(8)
                Case "decimal" : U8(&H6A) : U8(17) : U8(c.Prec) : U8(c.Scale)
                Case "money" : U8(&H6E) : U8(8)
                Case "datetime" : U8(&H6F) : U8(8)
                Case "binary" : U8(&HA5) : U16(&HFFFF)
                Case Else : U8(&HE7) : U16(c.Size) : Raw(Collation)
            End Select
            BStr(If(c.Name.Length > 128, c.Name.Substring(0, 128), c.Name))
        Next
    End Sub

    ' One ROW value in the column's type; a value that does not convert goes as NULL.
    Sub Value(ByVal c As Column, ByVal v As Object)
        v = c.Convert(v)
        Select Case c.Kind
            Case "bit", "int1", "int2", "int4", "int8"
                If v Is Nothing Then U8(0) : Return
                U8(c.Size)
                Dim n = CLng(v)
                For i = 0 To c.Size - 1
                    U8(CInt((n >> (8 * i)) And 255))
                Next
            Case "float"
                If v Is Nothing Then U8(0) Else U8(8) : W.Write(CDbl(v))
            Case "decimal"
                If v Is Nothing Then U8(0) : Return
                Dim d = Decimal.Round(CDec(v), Math.Min(c.Scale, 28))
                Dim bits = Decimal.GetBits(Decimal.Truncate(Math.Abs(d) * CDec(10 ^ c.Scale)))
                U8(17) : U8(If(d < 0, 0, 1)) : I32(bits(0)) : I32(bits(1)) : I32(bits(2)) : I32(0)
            Case "money"
                If v Is Nothing Then U8(0) : Return
                Dim m = CLng(Decimal.Round(CDec(v) * 10000D))
                U8(8) : I32(CInt(m >> 32)) : W.Write(CUInt(m And &HFFFFFFFFL))
            Case "datetime"
                If v Is Nothing Then U8(0) : Return
                Dim dt = CDate(v)
                Dim days = CInt((dt.Date - New DateTime(1900, 1, 1)).TotalDays)
                Dim ticks = CLng(Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3))
                If ticks >= 25920000 Then days += 1 : ticks = 0
                U8(8) : I32(days) : I32(CInt(ticks))
            Case "binary"
                Plp(CType(v, Byte()))
            Case Else
                Dim b = If(v Is Nothing, Nothing, Encoding.Unicode.GetBytes(CStr(v)))
                If c.Size = &HFFFF Then
                    Plp(b)
                ElseIf b Is Nothing Then
                    U16(&HFFFF)
                Else
                    U16(b.Length) : Raw(b)
                End If
        End Select
    End Sub

    ' Partially length-prefixed value: total length, one chunk, terminator.
    Private Sub Plp(ByVal b() As Byte)
        If b Is Nothing Then I64(-1) : Return
        I64(b.Length)
        If b.Length > 0 Then I32(b.Length) : Raw(b)
        I32(0)
    End Sub
End Class

' A result column: its SQL Server type comes from the SQLite declared type, or from the values
' for expressions (which have none).
Friend Class Column
    Public Name As String, Decl As String, Kind As String = "text"
    Public Size As Integer, Prec As Integer = 18, Scale As Integer

    Sub Fit(ByVal rows As List(Of Object()), ByVal i As Integer)
        Dim d = Decl.ToLowerInvariant()
        Dim p = d.IndexOf("(")
        Dim baseType = If(p >= 0, d.Substring(0, p), d).Trim()
        If p >= 0 Then
            Dim nums = d.Substring(p + 1).TrimEnd(")"c, " "c).Split(","c)
            Integer.TryParse(nums(0), Prec)
            If nums.Length > 1 Then Integer.TryParse(nums(1), Scale)
        End If
        Select Case baseType
            Case "bit", "bool", "boolean", "yesno", "logical" : Kind = "bit"
            Case "tinyint" : Kind = "int1"
            Case "smallint" : Kind = "int2"
            Case "int", "integer", "counter", "autoincrement" : Kind = "int4"
            Case "bigint" : Kind = "int8"
            Case "float", "double", "real" : Kind = "float"
            Case "decimal", "numeric" : Kind = "decimal"
            Case "money", "smallmoney", "currency" : Kind = "money"
            Case "datetime", "smalldatetime", "date", "datetime2", "time" : Kind = "datetime"
            Case "image", "varbinary", "binary", "blob", "timestamp", "rowversion" : Kind = "binary"
            Case "" : Kind = Infer(rows, i)
            Case Else : Kind = "text"
        End Select
        If Kind = "decimal" AndAlso (Prec < 1 OrElse Prec > 38) Then Prec = 18
        ' Scale is capped at 20 here, although SQL Server allows a decimal scale up to 38.
        Scale = Math.Max(0, Math.Min(Scale, Math.Min(Prec, 20)))
        Select Case Kind
            Case "bit", "int1" : Size = 1
            Case "int2" : Size = 2
            Case "int4" : Size = 4
            Case "int8" : Size = 8
            Case "text"
                Size = 8000
                For Each r In rows
                    If Convert(r(i)) IsNot Nothing AndAlso CStr(Convert(r(i))).Length > 4000 Then Size = &HFFFF : Exit For
                Next
        End Select
    End Sub

    Private Shared Function Infer(ByVal rows As List(Of Object()), ByVal i As Integer) As String
        ' If there are no rows and no declared type, the column goes out as int, where SQL Server
        ' would report the expression's actual type.
        Dim kind As String = "int4"
        For Each r In rows
            Dim v = r(i)
            If TypeOf v Is String Then Return "text"
            If TypeOf v Is Byte() Then Return "binary"
            If TypeOf v Is Double OrElse TypeOf v Is Decimal Then kind = "float"
            If TypeOf v Is DateTime AndAlso kind = "int4" Then kind = "datetime"
            If TypeOf v Is Long AndAlso kind = "int4" AndAlso (CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue) Then kind = "int8"
        Next
        Return kind
    End Function

    ' The value in the column's .NET type, or Nothing for NULL and for values that do not convert.
    Function Convert(ByVal v As Object) As Object
        If v Is Nothing OrElse IsDBNull(v) Then Return Nothing
        Dim inv = CultureInfo.InvariantCulture
        Try
            Select Case Kind
                Case "bit"
                    If TypeOf v Is String Then Return If("1 -1 true yes on".Split(" "c).Contains(CStr(v).Trim().ToLowerInvariant()), 1L, 0L)
                    Return If(System.Convert.ToDouble(v, inv) <> 0, 1L, 0L)
                Case "int1", "int2", "int4", "int8"
                    Return System.Convert.ToInt64(System.Convert.ToDecimal(v, inv))
                Case "float"
                    Return System.Convert.ToDouble(v, inv)
                Case "decimal", "money"
                    Return System.Convert.ToDecimal(v, inv)
                Case "datetime"
                    If TypeOf v Is DateTime Then Return v
                    Dim dt As DateTime
                    If DateTime.TryParse(CStr(v), inv, DateTimeStyles.None, dt) OrElse DateTime.TryParse(CStr(v), dt) Then Return dt
                    Return Nothing
                Case "binary"
                    If TypeOf v Is Byte() Then Return v
                    Return Encoding.UTF8.GetBytes(System.Convert.ToString(v, inv))
                Case Else
                    If TypeOf v Is DateTime Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", inv)
                    If TypeOf v Is Double Then Return CDbl(v).ToString("R", inv)
                    If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(CType(v, Byte()))
                    Return System.Convert.ToString(v, inv)
            End Select
        Catch
            Return Nothing
        End Try
    End Function
End Class

' Reads a request's little-endian fields, and RPC parameter values with their TYPE_INFO.
Friend Class PReader
    Private ReadOnly B() As Byte
    Public Pos As Integer

    Sub New(ByVal buf() As Byte, ByVal start As Integer)
        B = buf : Pos = start
    End Sub
    Function U8() As Integer
        Pos += 1
        Return B(Pos - 1)
    End Function
    Function U16() As Integer
        Pos += 2
        Return BitConverter.ToUInt16(B, Pos - 2)
    End Function
    Function I32() As Integer
        Pos += 4
        Return BitConverter.ToInt32(B, Pos - 4)
    End Function
    Function I64() As Long
        Pos += 8
        Return BitConverter.ToInt64(B, Pos - 8)
    End Function
    Function Bytes(ByVal n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Buffer.BlockCopy(B, Pos, r, 0, n)
        Pos += n
        Return r
    End Function
    Function Unicode(ByVal chars As Integer) As String
        Return Encoding.Unicode.GetString(Bytes(chars * 2))
    End Function

    Private Function DateTime8() As DateTime
        Dim days = I32(), ticks = I32()
        Return New DateTime(1900, 1, 1).AddDays(days).AddMilliseconds(Math.Round(ticks / 0.3))
    End Function
    Private Function Money8() As Decimal
        Dim hi = CLng(I32()), lo = CLng(CUInt(I32() And &HFFFFFFFFL))
        Return CDec((hi << 32) Or lo) / 10000D
    End Function
    Private Function SmallDate() As DateTime
        Dim days = U16(), mins = U16()
        Return New DateTime(1900, 1, 1).AddDays(days).AddMinutes(mins)
    End Function
    Private Function DateBytes() As DateTime
        Dim d = Bytes(3)
        Return New DateTime(1, 1, 1).AddDays(d(0) Or (CInt(d(1)) << 8) Or (CInt(d(2)) << 16))
    End Function

    Function TypedValue() As Object
        Dim t = U8(), n As Integer
        Select Case t
            Case &H1F : Return DBNull.Value
            Case &H30 : Return U8()
            Case &H32 : Return U8() <> 0
            Case &H34 : Return BitConverter.ToInt16(Bytes(2), 0)
            Case &H38 : Return I32()
            Case &H7F : Return I64()
            Case &H3B : Return CDbl(BitConverter.ToSingle(Bytes(4), 0))
            Case &H3E : Return BitConverter.ToDouble(Bytes(8), 0)
            Case &H3D : Return DateTime8()
            Case &H3A : Return SmallDate()
            Case &H3C : Return Money8()
            Case &H7A : Return CDec(I32()) / 10000D
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                U8()
                n = U8()
                If n = 0 Then Return DBNull.Value
                Select Case t
                    Case &H26 : Return If(n = 1, U8(), If(n = 2, CInt(BitConverter.ToInt16(Bytes(2), 0)), If(n = 4, I32(), I64())))
                    Case &H68 : Return U8() <> 0
                    Case &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(Bytes(4), 0)), BitConverter.ToDouble(Bytes(8), 0))
                    Case &H6E : Return If(n = 4, CDec(I32()) / 10000D, Money8())
                    Case &H6F : Return If(n = 4, SmallDate(), DateTime8())
                    Case Else : Return New Guid(Bytes(16))
                End Select
            Case &H6A, &H6C
                U8() : U8()
                Dim scale = U8()
                n = U8()
                If n = 0 Then Return DBNull.Value
                Dim sign = U8()
                Dim m = Bytes(n - 1)
                ReDim Preserve m(11)
                Return New Decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), sign = 0, CByte(scale))
            Case &H28
                If U8() = 0 Then Return DBNull.Value
                Return DateBytes()
            Case &H2A
                Dim scale = U8()
                n = U8()
                If n = 0 Then Return DBNull.Value
                Dim tb = Bytes(n - 3)
                ReDim Preserve tb(7)
                Dim ticks = BitConverter.ToInt64(tb, 0) * CLng(10 ^ (7 - scale))
                Return DateBytes().AddTicks(ticks)
            Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD
                Dim max = U16()
                If t <> &HA5 AndAlso t <> &HAD Then Pos += 5
                Dim data() As Byte
                If max = &HFFFF Then
                    data = Plp()
                Else
                    n = U16()
                    data = If(n = &HFFFF, Nothing, Bytes(n))
                End If
                Return Decode(t, data)
            Case &H22, &H23, &H63
                I32()
                If t <> &H22 Then Pos += 5
                n = I32()
                Return Decode(t, If(n = -1, Nothing, Bytes(n)))
            Case Else
                ' Parameter types not listed above throw here, though SQL Server accepts them.
                ' Examples are time, datetimeoffset, xml, sql_variant and table-valued parameters.
                Throw New NotSupportedException("parameter type 0x" & Hex(t))
        End Select
    End Function

    Private Function Plp() As Byte()
        Dim total = I64()
        If total = -1 Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = I32()
            If n = 0 Then Exit Do
            ms.Write(Bytes(n), 0, n)
        Loop
        Return ms.ToArray()
    End Function

    Private Shared Function Decode(ByVal t As Integer, ByVal data() As Byte) As Object
        If data Is Nothing Then Return DBNull.Value
        If t = &HE7 OrElse t = &HEF OrElse t = &H63 Then Return Encoding.Unicode.GetString(data)
        ' varchar and char parameters are always decoded as Latin-1, whatever collation came with
        ' them; SQL Server uses the code page of that collation.
        If t = &HA7 OrElse t = &HAF OrElse t = &H23 Then Return Encoding.GetEncoding(28591).GetString(data)
        Return data
    End Function
End Class
