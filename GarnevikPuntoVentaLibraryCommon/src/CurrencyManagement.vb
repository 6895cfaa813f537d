''' <summary>
''' Class to manage currency format
''' </summary>
''' <remarks></remarks>
Public Class CurrencyManagement
    ''' <summary>
    ''' Spells a string of one to three digits as Spanish words, each word followed by a space;
    ''' Sexteta calls it once for the thousands half and once for the units half of a six-digit
    ''' group.
    ''' </summary>
    Private Shared Function Tripleta(ByVal expression As String) As String

        ' Input longer than three characters or empty yields "". One- and two-digit input is
        ' left-padded to three digits, so "7" becomes "007" and "45" becomes "045".
        If expression.Length > 3 Or expression.Length = 0 Then
            Return ""
        Else
            If expression.Length = 2 Then
                expression = "0" & expression
            ElseIf expression.Length = 1 Then
                expression = "00" & expression
            ElseIf CInt(expression) = 0 Then
                Return ""
            End If
        End If

        Dim Centena As String
        Dim Decena As String
        Dim Unidad As String
        Dim strExpression As String = ""

        Centena = expression.Substring(0, 1)
        Decena = expression.Substring(1, 1)
        Unidad = expression.Substring(2, 1)

        Select Case Centena
            Case "1"
                ' Exactly 100 is "Cien", while 101 to 199 take "Ciento" followed by the rest, e.g.
                ' "115" gives "Ciento Quince ".
                If Decena = "0" And Unidad = "0" Then
                    strExpression = "Cien "
                Else
                    strExpression = "Ciento "
                End If
            Case "2"
                strExpression = "Doscientos "
            Case "3"
                strExpression = "Trescientos "
            Case "4"
                strExpression = "Cuatrocientos "
            Case "5"
                strExpression = "Quinientos "
            Case "6"
                strExpression = "Seiscientos "
            Case "7"
                strExpression = "Setecientos "
            Case "8"
                strExpression = "Ochocientos "
            Case "9"
                strExpression = "Novecientos "
        End Select

        ' The numbers 11 to 19 and 21 to 29 are single words written by the Unidad block. For
        ' those tens digits this block adds a word only when the ones digit is 0 ("Diez",
        ' "Veinte").
        Select Case Decena
            Case "1"
                If Unidad = "0" Then
                    strExpression = strExpression & "Diez "
                End If
            Case "2"
                If Unidad = "0" Then
                    strExpression = strExpression & "Veinte "
                End If
            Case "3"
                strExpression = strExpression & "Treinta "
            Case "4"
                strExpression = strExpression & "Cuarenta "
            Case "5"
                strExpression = strExpression & "Cincuenta "
            Case "6"
                strExpression = strExpression & "Sesenta "
            Case "7"
                strExpression = strExpression & "Setenta "
            Case "8"
                strExpression = strExpression & "Ochenta "
            Case "9"
                strExpression = strExpression & "Noventa "
        End Select

        ' The ones word depends on the tens digit: 0 gives the bare word, 1 a teen, 2 a "Veinti"
        ' compound, and 3 to 9 "y" plus the word. For example, "345" gives "Trescientos Cuarenta y
        ' Cinco ".
        Select Case Unidad
            Case "1"
                If Decena = "0" Then
                    strExpression = strExpression & "Un "
                ElseIf Decena = "1" Then
                    strExpression = strExpression & "Once "
                ElseIf Decena = "2" Then
                    strExpression = strExpression & "Veintiun "
                Else
                    strExpression = strExpression & "y Un "
                End If
            Case "2"
                If Decena = "0" Then
                    strExpression = strExpression & "Dos "
                ElseIf Decena = "1" Then
                    strExpression = strExpression & "Doce "
                ElseIf Decena = "2" Then
                    strExpression = strExpression & "Veintidos "
                Else
                    strExpression = strExpression & "y Dos "
                End If
            Case "3"
                If Decena = "0" Then
                    strExpression = strExpression & "Tres "
                ElseIf Decena = "1" Then
                    strExpression = strExpression & "Trece "
                ElseIf Decena = "2" Then
                    strExpression = strExpression & "Veintitres "
                Else
                    strExpression = strExpression & "y Tres "
                End If
            Case "4"
                If Decena = "0" Then
                    strExpression = strExpression & "Cuatro "
                ElseIf Decena = "1" Then
                    strExpression = strExpression & "Catorce "
                ElseIf Decena = "2" Then
                    strExpression = strExpression & "Veinticuatro "
                Else
                    strExpression = strExpression & "y Cuatro "
                End If
            Case "5"
                If Decena = "0" Then
                    strExpression = strExpression & "Cinco "
                ElseIf Decena = "1" Then
                    strExpression = strExpression & "Quince "
                ElseIf Decena = "2" Then
                    strExpression = strExpression & "Veinticinco "
                Else
                    strExpression = strExpression & "y Cinco "
                End If
            Case "6"
                If Decena = "0" Then
                    strExpression = strExpression & "Seis "
                ElseIf Decena = "1" Then
                    strExpression = strExpression & "Dieciséis "
                ElseIf Decena = "2" Then
                    strExpression = strExpression & "Veintiseis "
                Else
                    strExpression = strExpression & "y Seis "
                End If
            Case "7"
                If Decena = "0" Then
                    strExpression = strExpression & "Siete "
                ElseIf Decena = "1" Then
                    strExpression = strExpression & "Diecisiete "
                ElseIf Decena = "2" Then
                    strExpression = strExpression & "Veintisiete "
                Else
                    strExpression = strExpression & "y Siete "
                End If
            Case "8"
                If Decena = "0" Then
                    strExpression = strExpression & "Ocho "
                ElseIf Decena = "1" Then
                    strExpression = strExpression & "Dieciocho "
                ElseIf Decena = "2" Then
                    strExpression = strExpression & "Veintiocho "
                Else
                    strExpression = strExpression & "y Ocho "
                End If
            Case "9"
                If Decena = "0" Then
                    strExpression = strExpression & "Nueve "
                ElseIf Decena = "1" Then
                    strExpression = strExpression & "Diecinueve "
                ElseIf Decena = "2" Then
                    strExpression = strExpression & "Veintinueve "
                Else
                    strExpression = strExpression & "y Nueve "
                End If
        End Select

        ' The trailing space lets Sexteta append "Mil " or a scale suffix directly without adding
        ' a separator.
        Return strExpression

    End Function

    ''' <summary>
    ''' Spells a group of up to six digits as a thousands part and a units part, then appends
    ''' suffix, the scale word chosen by ImporteLetra ("Millones " and so on, or " " for the lowest
    ''' group).
    ''' </summary>
    Private Shared Function Sexteta(ByVal expression As String, ByVal suffix As String) As String

        If expression.Length > 6 Or expression.Length = 0 Then
            Return ""
        Else
            ' A group equal to exactly 1 uses the singular: the last three characters are cut from
            ' the suffix. "Millones " (9 characters) becomes "Millon", giving "Un Millon ". A
            ' blank suffix gives just "Un ".
            If CInt(expression) = 1 Then

                If suffix.Trim = "" Then
                    Return "Un "
                Else
                    Return "Un " + suffix.Substring(0, suffix.Length - 3) + " "
                End If
            ElseIf CInt(expression) = 0 Then
                Return ""
            End If
        End If

        Dim I As Integer

        ' Left-pads to six digits by adding 6 − length zeros. "1234" runs the loop for 4 and 5,
        ' giving "001234".
        For I = expression.Length To 5
            expression = "0" & expression
        Next I

        Dim strBuffer As New System.Text.StringBuilder
        Dim strFirstThree As String
        Dim strSecondThree As String

        strFirstThree = expression.Substring(0, 3)
        strSecondThree = expression.Substring(3, 3)

        ' A nonzero integer converts to True, so a zero thousands half such as "000" adds nothing
        ' and does not write "Mil ". "250000" gives "Doscientos Cincuenta Mil ".
        If CInt(strFirstThree) Then
            strBuffer.Append(Tripleta(strFirstThree) & "Mil ")
        End If

        If CInt(strSecondThree) Then
            strBuffer.Append(Tripleta(strSecondThree))
        End If

        ' An all-zero group returns "" with no suffix, so "000000" in a million position adds no
        ' "Millones".
        If strBuffer.Length > 0 Then
            Return strBuffer.ToString & suffix
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Writes an amount in Spanish words inside parentheses, ending with the cents as digits over
    ''' 100 and "M.N.". The integer part is split into six-digit groups from the right, and each
    ''' group goes through Sexteta with its scale suffix.
    ''' </summary>
    Public Shared Function ImporteLetra(ByVal expression As Double) As String

        Dim strExpression As String
        Dim Val As String
        Dim Cents As String
        Dim Counter As Double

        ' The index is the group's position counted from the right. Index 0 is the units group, 1
        ' is millions, and so on up to 5.
        Dim Sufijos() As String = {" ", "Millones ", "Billones ", "Trillones ", "Cuatrillones ", "Quintillones "}
        Dim Result As New System.Text.StringBuilder

        Result.Append("(")
        ' The Double is converted to text so the cents can be read from the digits after the last
        ' dot.
        strExpression = expression
        If strExpression.LastIndexOf(".") < 0 Then
            Cents = "00"
        Else
            ' The fraction digits are padded with "00" and cut to two. For 12.5 this gives "5" →
            ' "500" → "50". Digits past the second are dropped, not rounded.
            Cents = strExpression.Substring(strExpression.LastIndexOf(".") + 1)
            Cents = Cents & "00"
            Cents = Cents.Substring(0, 2)
        End If
        ' Flooring removes the fraction before grouping. Any commas are stripped so that CDec
        ' reads a plain digit string.
        Val = Math.Floor(expression).ToString.Replace(",", "")
        strExpression = CDec(Val).ToString
        ' NumGrupos counts the full six-digit groups. Any shorter remainder at the left is handled
        ' first as the highest group, with suffix Sufijos(NumGrupos).
        Dim NumGrupos As Double = Math.Floor(strExpression.Length / 6)
        If strExpression.Length Mod 6 > 0 Then
            Dim FirstGroup As String = strExpression.Substring(0, strExpression.Length Mod 6)
            ' For 1234567, the length is 7 and NumGrupos is 1, so "1" with "Millones " gives "Un
            ' Millon ". The remaining "234567" is then spelled by the loop.
            Result.Append(Sexteta(FirstGroup, Sufijos(NumGrupos)))
            strExpression = strExpression.Remove(0, strExpression.Length Mod 6)
        End If

        ' The groups are walked from left to right while the suffix index counts down to 0. For
        ' example, "234567" with " " gives "Doscientos Treinta y Cuatro Mil Quinientos Sesenta y
        ' Siete  ".
        For Counter = 0 To NumGrupos - 1
            Result.Append(Sexteta(strExpression.Substring(Counter * 6, 6), Sufijos(NumGrupos - 1 - Counter)))
        Next

        ' For 0, every group is "", so the result is "(Pesos 00/100 M.N.)".
        Result.Append("Pesos " & Cents & "/100 M.N.)")
        Return Result.ToString

    End Function

    Public Shared Function ImporteLetraEn(ByVal expression As Double) As String

        ' Format "N2" fixes two decimals and adds comma group separators. Removing the commas
        ' leaves digits, a dot and two cents digits for SpellNumber.
        Return SpellNumber(Format(expression, "N2").Replace(",", ""))

    End Function

    ''' <summary>
    ''' Spells the amount in English. Cents come from the two digits after the dot. The integer part
    ''' is cut into three-digit groups from the right, and Place(Count) is the scale word for each
    ''' group.
    ''' </summary>
    Private Shared Function SpellNumber(ByVal MyNumber As String) As String

        Dim Dollars, Cents, Temp As String
        Dim DecimalPlace, Count As Object
        Dim Place(9) As String

        Place(2) = " Thousand "
        Place(3) = " Million "
        Place(4) = " Billion "
        Place(5) = " Trillion "
        ' String representation of amount.
        MyNumber = Convert.ToString(MyNumber)
        ' Position of decimal place 0 if none.
        DecimalPlace = InStr(MyNumber, ".")
        ' Convert cents and set MyNumber to dollar amount.
        If DecimalPlace > 0 Then
            ' The fraction is padded with "00" and its first two digits are spelled by GetTens.
            ' For "1234.50", "50" gives "Fifty ".
            Cents = GetTens(Left(Mid(MyNumber, DecimalPlace + 1) & "00", 2))
            MyNumber = Trim(Left(MyNumber, DecimalPlace - 1))
        End If
        ' Count starts at 1 because the lowest group has no scale word. Place(1) is unset and
        ' appends nothing.
        Count = 1
        Do While MyNumber <> ""
            Temp = GetHundreds(Right(MyNumber, 3))
            ' A zero group returns "" from GetHundreds, so its scale word is skipped. 1000000
            ' gives "One Million" without "Thousand".
            If Temp <> "" Then Dollars = Temp & Place(Count) & Dollars
            If Len(MyNumber) > 3 Then
                MyNumber = Left(MyNumber, Len(MyNumber) - 3)
            Else
                MyNumber = ""
            End If
            Count = Count + 1
        Loop
        ' "1234.50" ends as "One Thousand Two Hundred Thirty Four Dollars". A whole part of
        ' exactly one gives the singular "One Dollar".
        Select Case Dollars
            Case ""
                Dollars = "zero Dollars"
            Case "One"
                Dollars = "One Dollar"
            Case Else
                Dollars = Dollars & " Dollars"
        End Select

        ' Cents "00" spell to "", which becomes " and zero Cents". "01" gives "One" and the
        ' singular " and One Cent".
        Select Case Cents
            Case ""
                Cents = " and zero Cents"
            Case "One"
                Cents = " and One Cent"
            Case Else
                Cents = " and " & Cents & " Cents"
        End Select

        SpellNumber = Dollars & Cents

    End Function

    ' Converts a number from 100-999 into text 
    Private Shared Function GetHundreds(ByVal MyNumber As String) As String

        ' Handles any group of up to three digits, not only 100 to 999, since shorter input is
        ' padded.
        Dim Result As String = ""

        ' A zero group returns "" so the caller can leave out its scale word.
        If Val(MyNumber) = 0 Then Return Result
        ' "1" becomes "001", so the hundreds and tens tests see "0" and only GetDigit("1") runs.
        MyNumber = Right("000" & MyNumber, 3)
        ' Convert the hundreds place.
        If Mid(MyNumber, 1, 1) <> "0" Then
            Result = GetDigit(Mid(MyNumber, 1, 1)) & " Hundred "
        End If
        ' Convert the tens and ones place.
        If Mid(MyNumber, 2, 1) <> "0" Then
            ' A nonzero tens digit sends the last two digits to GetTens. Otherwise only the ones
            ' digit is spelled, so "305" gives "Three Hundred Five".
            Result = Result & GetTens(Mid(MyNumber, 2))
        Else
            Result = Result & GetDigit(Mid(MyNumber, 3))
        End If
        Return Result

    End Function

    ' Converts a number from 10 to 99 into text. 
    Private Shared Function GetTens(ByVal TensText As String) As String

        Dim Result As String

        Result = ""           ' Null out the temporary function value.
        ' A leading 1 means a teen, looked up by its full two-digit value. Any other leading digit
        ' builds a tens word plus a ones word.
        If Val(Left(TensText, 1)) = 1 Then   ' If value between 10-19...
            Select Case Val(TensText)
                Case 10 : Result = "Ten"
                Case 11 : Result = "Eleven"
                Case 12 : Result = "Twelve"
                Case 13 : Result = "Thirteen"
                Case 14 : Result = "Fourteen"
                Case 15 : Result = "Fifteen"
                Case 16 : Result = "Sixteen"
                Case 17 : Result = "Seventeen"
                Case 18 : Result = "Eighteen"
                Case 19 : Result = "Nineteen"
                Case Else
            End Select
        Else                                 ' If value between 20-99...
            ' A leading 0 matches no case and leaves Result empty, so "07" gives just "Seven". The
            ' trailing space in the tens words separates them from the ones word, and "20" leaves
            ' "Twenty " with a trailing space.
            Select Case Val(Left(TensText, 1))
                Case 2 : Result = "Twenty "
                Case 3 : Result = "Thirty "
                Case 4 : Result = "Forty "
                Case 5 : Result = "Fifty "
                Case 6 : Result = "Sixty "
                Case 7 : Result = "Seventy "
                Case 8 : Result = "Eighty "
                Case 9 : Result = "Ninety "
                Case Else
            End Select
            Result = Result & GetDigit(Right(TensText, 1))  ' Retrieve ones place.
        End If
        Return Result

    End Function

    ' Converts a number from 1 to 9 into text.
    Private Shared Function GetDigit(ByVal Digit As String) As String

        ' Any value outside 1 to 9, including "0", yields "". This is how zero digits vanish from
        ' GetHundreds and GetTens.
        Select Case Val(Digit)
            Case 1 : GetDigit = "One"
            Case 2 : GetDigit = "Two"
            Case 3 : GetDigit = "Three"
            Case 4 : GetDigit = "Four"
            Case 5 : GetDigit = "Five"
            Case 6 : GetDigit = "Six"
            Case 7 : GetDigit = "Seven"
            Case 8 : GetDigit = "Eight"
            Case 9 : GetDigit = "Nine"
            Case Else : GetDigit = ""
        End Select

    End Function

End Class
