''' <summary>
''' Each routine appends words to the ByRef string, looking them up by index in frmParent.Words, and
''' hands the leftover to the routine for the smaller group.
''' </summary>
Public Class NumberToWords
    ''' <summary>
    ''' Appends the currency name, the spelled fractional part and then Only.
    ''' </summary>
    Public Shared Sub Currencyfloatvalue(ByVal kobo As Integer, ByRef Word As String, ByVal CurrencyCode As String)
        Dim CurrencyDesc As String = ""
        Dim KoboDesc As Object = ""

        Dim CurrencyRows As DataRow() = Nothing
        CurrencyRows = frmParent.CurrencyDs.Tables("Currencies").Select("EntryCode='" & CurrencyCode & "'")

        ' Only the first matching row is used; with no match the loop body never runs and the
        ' currency name stays empty.
        For i As Integer = 0 To CurrencyRows.GetUpperBound(0)
            CurrencyDesc = CurrencyRows(i)("Description")
            KoboDesc = CurrencyRows(i)("ExtraInfo1")
            Exit For
        Next

        Word = Word & " " & StrConv(CurrencyDesc, VbStrConv.ProperCase)
        ' A zero fractional part adds nothing between the currency name and Only; 12.50 passes 50,
        ' spelled by Digit2kobo and followed by ExtraInfo1.
        If kobo <> 0 Then
            Digit2kobo(kobo, Word)
            Word = Word & " " & KoboDesc
        End If
        Word = Word & " Only"
    End Sub

    ' figures in the thousands
    ' (3 digit 6 figures or less)
    Public Shared Sub Digit6(ByVal Figures6 As Long, ByRef AmountInWords As String)
        Dim Figures6Val As String
        Dim StartDigit As Object
        Dim Remain As Integer
        Dim FigLen As Object
        Dim Thousands As Long

        ' get the number of thousands
        Thousands = Int(Figures6 / 1000)
        ' this is the thousandth value. (only 3 little digits)
        Figures6Val = CStr(Thousands)
        ' The digit count of the thousands picks the routine; 45678 gives Thousands 45, two
        ' digits, so Digit2 is used.
        FigLen = Len(Figures6Val)

        If FigLen < 4 And FigLen > 2 Then
            '3 digit thousands
            'print all the hundreds

            StartDigit = Int(Thousands)
            Digit3(StartDigit, AmountInWords)

        ElseIf FigLen < 3 And FigLen > 1 Then
            '2 digit thousands
            'print all the ten, tens and the
            'units

            StartDigit = Int(Thousands)
            Digit2(StartDigit, AmountInWords)

        ElseIf FigLen > 0 And FigLen = 1 Then
            '1 digit thousands
            'print the unit

            StartDigit = Int(Thousands)
            Digit1(StartDigit, AmountInWords)

        End If

        ' print the word thousand
        AmountInWords = AmountInWords & " Thousand"

        ' now print the units
        Dim UnitDigit As Long
        UnitDigit = Thousands * 1000
        ' Remain is the last three digits: 45678 - 45000 = 678.
        Remain = Figures6 - UnitDigit

        ' print the units if not equal to zero
        If Remain <> 0 Then
            ' get the unit value in string
            Figures6Val = CStr(Remain)
            FigLen = Len(Figures6Val)

            ' A leftover below 100 skips Digit3, so 45007 is written as the thousands, then
            ' Thousand, then only the unit word, with no Hundred.
            If FigLen < 4 And FigLen > 2 Then
                '3 digit leftover
                'print all the hundreds

                StartDigit = Int(Remain)
                Digit3(StartDigit, AmountInWords)

            ElseIf FigLen < 3 And FigLen > 1 Then
                '2 digit leftover
                'print all the ten, tens and the
                'units

                AmountInWords = AmountInWords
                StartDigit = Int(Remain)
                Digit2(StartDigit, AmountInWords)

            ElseIf FigLen > 0 And FigLen = 1 Then
                '1 digit leftover
                'print the unit

                AmountInWords = AmountInWords
                StartDigit = Int(Remain)
                Digit1(StartDigit, AmountInWords)

            End If

        End If
    End Sub
    ' figures in the millions
    ' (1-3 digit and 7 - 9 figures) 
    Public Shared Sub Digit9(ByVal Figures9 As Double, ByRef AmountInWords As String)
        Dim Figures9Val As String
        Dim StartDigit As Object
        Dim FigLen As Object
        Dim Millions As Long
        Dim Millions2 As Long

        ' get the number of millions
        Millions = Int(Figures9 / 1000000)
        ' this is the millionth value. 
        ' (only 3 little digits ex 888 million)
        Figures9Val = CStr(Millions)
        ' 12345678 gives Millions 12, written by Digit2 before Million.
        FigLen = Len(Figures9Val)
        If FigLen < 4 And FigLen > 2 Then
            '3 digit millions
            'print all the hundreds
            StartDigit = Int(Millions)
            Digit3(StartDigit, AmountInWords)

        ElseIf FigLen < 3 And FigLen > 1 Then
            '2 digit millions
            'print all the ten, tens and the
            'units
            StartDigit = Int(Millions)
            Digit2(StartDigit, AmountInWords)

        ElseIf FigLen > 0 And FigLen = 1 Then
            '1 digit millions
            'print the unit
            StartDigit = Int(Millions)
            Digit1(StartDigit, AmountInWords)

        End If

        Dim UnitDigit As Long
        ' print the millions
        UnitDigit = Millions * 1000000
        AmountInWords = AmountInWords & " Million"

        ' now print the rest of the figures if not equal to zero
        Millions2 = Figures9 - UnitDigit
        ' Millions2 is the part below one million; 12345678 leaves 345678, six digits, which goes
        ' to Digit6.
        If (Millions2 <> 0) Then
            ' get the rest of the figures in string
            Figures9Val = CStr(Millions2)
            FigLen = Len(Figures9Val)

            If FigLen < 7 And FigLen > 3 Then
                '4 to 6 digit leftover
                'print all the leftover
                StartDigit = Millions2
                Digit6(StartDigit, AmountInWords)

            ElseIf FigLen < 4 And FigLen > 2 Then
                '3 digit leftover
                'print all the hundreds
                StartDigit = Int(Millions2)
                Digit3(StartDigit, AmountInWords)

            ElseIf FigLen < 3 And FigLen > 1 Then
                '2 digit leftover
                'print all the ten, tens and the units
                StartDigit = Int(Millions2)
                Digit2(StartDigit, AmountInWords)

                AmountInWords = AmountInWords
            ElseIf FigLen > 0 And FigLen = 1 Then
                '1 digit leftover
                'print the unit
                StartDigit = Int(Millions2)
                Digit1(StartDigit, AmountInWords)

                AmountInWords = AmountInWords
            End If
        End If
    End Sub
    ' start calculation for unit figures (1 digit)
    Public Shared Sub Digit1(ByVal Figure1 As Integer, ByRef AmountInWords As String)
        Dim valuw As String = " "
        Dim valuw1 As String = ""
        ' An empty entry in Words appends nothing, not even the separating space.
        If frmParent.Words(Figure1).ToString <> "" Then
            valuw1 = frmParent.Words(Figure1).ToString
            AmountInWords = AmountInWords & valuw & valuw1
        End If

    End Sub
    ' start calculation for tens figure (2 digit)
    Public Shared Sub Digit2(ByVal Figures2 As Integer, ByRef AmountInWords As String)
        Dim Remain As Integer
        Dim Remain10 As Integer
        Dim Remain102 As Integer
        Dim valuw As String
        Dim valuw1 As String = ""
        valuw = " "
        ' A value with its own non-empty entry is written as one word; otherwise it is split, so
        ' 45 becomes Words(40) followed by Digit1(5).
        If frmParent.Words(Figures2).ToString <> "" Then
            valuw1 = frmParent.Words(Figures2).ToString
            AmountInWords = AmountInWords & valuw & valuw1
        Else
            Remain10 = Int(Figures2 / 10)
            Remain102 = Remain10 * 10
            ' If the tens entry is also empty, neither the tens nor the units are appended.
            If frmParent.Words(Remain102).ToString <> "" Then
                valuw1 = frmParent.Words(Remain102).ToString
                AmountInWords = AmountInWords & valuw & valuw1
                Remain = Figures2 - Remain102
                Digit1(Remain, AmountInWords)
            End If

        End If
    End Sub
    ' start calculation for tens kobo figure (2 digit)
    Public Shared Sub Digit2kobo(ByVal koboUnit As Integer, ByRef Word As String)
        Dim Remain As Integer
        Dim Remain10 As Integer
        Dim Remain102 As Integer
        Dim valuw As Object
        Dim valuw1 As String = ""
        valuw = " "

        ' Same split as Digit2, applied to the fractional amount.
        If frmParent.Words(koboUnit).ToString <> "" Then
            valuw1 = frmParent.Words(koboUnit).ToString
            Word = Word & valuw & valuw1
        Else
            Remain10 = Int(koboUnit / 10)
            Remain102 = Remain10 * 10
            If frmParent.Words(Remain102).ToString <> "" Then
                valuw1 = frmParent.Words(Remain102).ToString
                Word = Word & valuw & valuw1
                Remain = koboUnit - Remain102
                Digit1(Remain, Word)
            End If

        End If
    End Sub
    ' start calculation for hundred figure (3 digit)
    Public Shared Sub Digit3(ByVal Figures3 As Integer, ByRef AmountInWords As String)
        Dim Figures3Val As String
        Dim StartDigit As Integer
        Dim Remain2 As Integer
        Dim Remain As Integer
        Dim FigLen As Object

        StartDigit = 0
        ' Hundreds digit: 345 gives 3, written by Digit1 before the word Hundred.
        Remain2 = Int(Figures3 / 100)
        StartDigit = Remain2 * 100

        Digit1(Remain2, AmountInWords)
        Remain = Figures3 - StartDigit
        Figures3Val = CStr(Remain)
        FigLen = Len(Figures3Val)

        ' The word and is added only when there is a leftover, so 300 ends in Hundred while 305
        ' ends in Hundred and plus the unit word.
        If Remain <> 0 Then
            AmountInWords = AmountInWords & " Hundred and"

            ' FigLen is the length of the leftover, so 2 picks Digit2 and 1 picks Digit1.
            If FigLen < 3 And FigLen > 1 Then
                '2 digit leftover
                ' print all the ten, tens and the
                ' units
                Digit2(Remain, AmountInWords)
            Else
                '1 digit leftover
                'print the unit
                Digit1(Remain, AmountInWords)
            End If
        Else
            AmountInWords = AmountInWords & " Hundred"
        End If
    End Sub
    ' figures in the billions
    ' (1-3 digit and 10 - 12 figures)

    Public Shared Sub Digit12(ByVal Figures12 As Double, ByRef AmountInWords As String)
        Dim Figures12Val As String
        Dim StartDigit As Object
        Dim FigLen As Object
        Dim Billions As Double
        Dim Billions2 As Long

        ' get the number of billions
        Billions = Int(Figures12 / 1000000000)
        ' this is the billionth value. 
        ' (only 3 little digits ex 888 billion)
        Figures12Val = CStr(Billions)
        ' 12345678901 gives Billions 12, written by Digit2 before Billion.
        FigLen = Len(Figures12Val)

        If FigLen < 4 And FigLen > 2 Then
            '3 digit billions
            'print all the hundreds
            StartDigit = Int(Billions)
            Digit3(StartDigit, AmountInWords)
        ElseIf FigLen < 3 And FigLen > 1 Then
            '2 digit billions
            'print all the ten, tens and the
            'units
            StartDigit = Int(Billions)
            Digit2(StartDigit, AmountInWords)

        ElseIf FigLen > 0 And FigLen = 1 Then
            '1 digit billions
            'print the unit
            StartDigit = Int(Billions)
            Digit1(StartDigit, AmountInWords)
        End If

        ' print billions
        AmountInWords = AmountInWords & " Billion"
        Dim UnitDigit As Double
        UnitDigit = Billions * 1000000000

        ' now print the rest of the figures if not equal to zero
        Billions2 = Figures12 - UnitDigit
        ' Billions2 is the part below one billion; its digit count picks Digit9, Digit6, Digit3,
        ' Digit2 or Digit1.
        If (Billions2 <> 0) Then
            Figures12Val = CStr(Billions2)
            FigLen = Len(Figures12Val)

            If FigLen < 10 And FigLen > 6 Then
                '7 to 9 digit leftover
                'print all the leftover
                Digit9(Billions2, AmountInWords)

            ElseIf FigLen < 7 And FigLen > 3 Then
                '4 to 6 digit leftover
                'print all the leftover

                StartDigit = Billions2
                Digit6(StartDigit, AmountInWords)

            ElseIf FigLen < 4 And FigLen > 2 Then
                '3 digit leftover
                'print all the hundreds
                StartDigit = Int(Billions2)
                Digit3(StartDigit, AmountInWords)

            ElseIf FigLen < 3 And FigLen > 1 Then
                '2 digit leftover
                'print all the ten, tens and the units
                StartDigit = Int(Billions2)
                AmountInWords = AmountInWords
                Digit2(StartDigit, AmountInWords)

            ElseIf FigLen > 0 And FigLen = 1 Then
                '1 digit leftover
                'print the unit
                StartDigit = Int(Billions2)
                AmountInWords = AmountInWords
                Digit1(StartDigit, AmountInWords)
            End If
        End If
    End Sub
    'start calculation to convert to words for the
    'AmountInWords variable. 
    Public Shared Sub Convert(ByVal Number As Double, ByRef AmountInWords As String, ByVal CurrencyCode As String)
        Dim x As Integer = 0
        Dim IntegerFigure As Double
        Dim DecimalFigure As Single
        Dim Figures As String
        Dim FigLen As Object
        Dim FigVal As Double
        Dim Thousands As Object

        IntegerFigure = Int(Number)
        ' The fractional part is scaled to hundredths, so 12.5 gives 50; CInt later rounds rather
        ' than truncates this value.
        DecimalFigure = Number - IntegerFigure
        DecimalFigure = DecimalFigure * 100

        Figures = CStr(IntegerFigure)
        ' The digit count of the whole part picks the entry routine; 1234567.25 has 7 digits and
        ' goes to Digit9.
        FigLen = Len(Figures)
        FigVal = Val(Figures)

        ' Only whole parts of 1 to 12 digits are spelled; any other length appends nothing, not
        ' even the currency name.
        If FigLen < 13 And FigLen > 9 Then
            '10 to 12 digit number
            Digit12(FigVal, AmountInWords)
            Currencyfloatvalue(CInt(DecimalFigure), AmountInWords, CurrencyCode)

        ElseIf FigLen < 10 And FigLen > 6 Then
            '7 to 9 digit number
            Digit9(FigVal, AmountInWords)

            Currencyfloatvalue(CInt(DecimalFigure), AmountInWords, CurrencyCode)

        ElseIf FigLen < 7 And FigLen > 3 Then
            '4 to 6 digit number
            Thousands = CLng(FigVal)
            Digit6(Thousands, AmountInWords)

            Currencyfloatvalue(CInt(DecimalFigure), AmountInWords, CurrencyCode)

        ElseIf FigLen < 4 And FigLen > 2 Then
            '3 digit numbers
            'needs the hundreds, dozens and units places

            Thousands = Int(FigVal)
            Digit3(Thousands, AmountInWords)

            Currencyfloatvalue(CInt(DecimalFigure), AmountInWords, CurrencyCode)

        ElseIf FigLen < 3 And FigLen > 1 Then
            '2 digit numbers
            'needs the dozens and
            'the units place
            Thousands = Int(FigVal)
            Digit2(Thousands, AmountInWords)

            Currencyfloatvalue(CInt(DecimalFigure), AmountInWords, CurrencyCode)

        ElseIf FigLen > 0 And FigLen = 1 Then
            '1 digit number
            'needs the units place
            Thousands = Int(FigVal)
            Digit1(Thousands, AmountInWords)

            Currencyfloatvalue(CInt(DecimalFigure), AmountInWords, CurrencyCode)

        Else
        End If
    End Sub


End Class
