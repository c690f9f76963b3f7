' Turns a dollar amount string into check wording such as "one thousand two hundred thirty four
' dollars and seven/100". ConvertNumberToStringInfo strips "$", splits off the cents, then reads
' the whole dollars three digits at a time from the right. Each group goes to GetHundreds, which
' spells it with GetTens and GetDigit. Every helper calls Integer.Parse, so each digit piece must
' be plain numerals.
Partial Module Module_PrintChecks
    Private Function ConvertNumberToStringInfo(ByVal amount As String) As String
        Dim decimalLocation As Integer, i As Integer
        Dim cents As String = String.Empty
        Dim strInfo As String = String.Empty
        Dim strDigits(9) As String
        Dim strWriteOut As String = String.Empty
        decimalLocation = 0
        i = 0
        ' Scale words are indexed by group count from the right. Index 1 stays unset, so the
        ' lowest group gets no scale word.
        strDigits(2) = " thousand "
        strDigits(3) = " million "
        strDigits(4) = " billion "
        strDigits(5) = " trillion "

        amount = amount.Trim()
        amount = amount.Replace("$", "")
        decimalLocation = amount.IndexOf(".")
        If decimalLocation >= 0 Then
            ' Cents are padded and cut to two digits, not rounded: "12.5" gives "50" and "12.349"
            ' gives "34".
            Dim strCents As String = amount.Substring(decimalLocation + 1).PadRight(2, "0"c).Substring(0, 2)
            cents = GetTens(strCents)
            amount = amount.Substring(0, decimalLocation).Trim()
        End If
        i = 1

        While amount <> ""
            ' Reads the last three digits, or all of them when fewer remain. For "1234", the first
            ' pass reads "234" and the second reads "1", giving "one thousand two hundred thirty
            ' four".
            strInfo = GetHundreds(amount.Substring(Math.Max(amount.Length, 3) - 3))
            ' An all-zero group returns an empty string and is skipped with its scale word, so
            ' "1000000" becomes "one million".
            If strInfo <> "" Then strWriteOut = strInfo & strDigits(i) & strWriteOut
            If amount.Length > 3 Then
                amount = amount.Substring(0, amount.Length - 3)
            Else
                amount = ""
            End If
            i += 1
        End While

        Select Case strWriteOut
            Case ""
                strWriteOut = "no dollars"
            Case "one"
                strWriteOut = "one dollar"
            Case Else
                strWriteOut = strWriteOut.Trim() & " dollars"
        End Select

        ' GetTens returns an empty string for "00", so zero cents print as 00/100. Other
        ' single-digit cents come out as words, for example ".07" gives "seven/100".
        Select Case cents
            Case ""
                cents = " and 00/100"
            Case "one"
                cents = " and 01/100"
            Case Else
                cents = " and " & cents & "/100"
        End Select
        Return strWriteOut & cents
    End Function
    Private Function GetHundreds(ByVal amount As String) As String
        Dim strInfo As String = String.Empty
        If Integer.Parse(amount) <> 0 Then
            ' Short leftmost groups are left-padded so that "5" reads as "005".
            amount = amount.PadLeft(3, "0"c)
            If amount.Substring(0, 1) <> "0" Then
                strInfo = GetDigit(amount.Substring(0, 1)) & " hundred "
            End If

            ' A nonzero tens digit lets GetTens spell both the tens and the units. Otherwise only
            ' the units digit is spelled.
            If amount.Substring(1, 1) <> "0" Then
                strInfo = strInfo & GetTens(amount.Substring(1))
            Else
                strInfo = strInfo & GetDigit(amount.Substring(2))
            End If

        End If

        Return strInfo.TrimEnd()
    End Function

    ''' <summary>
    ''' Needs at least two characters. A leading "1" picks a teen word from the whole value.
    ''' Otherwise the tens word, which may be empty for "0", is followed by the units word.
    ''' </summary>
    Private Function GetTens(ByRef TensText As String) As String
        Dim result As String = String.Empty

        If TensText.StartsWith("1") Then
            Select Case Integer.Parse(TensText)
                Case 10 : result = "ten"
                Case 11 : result = "eleven"
                Case 12 : result = "twelve"
                Case 13 : result = "thirteen"
                Case 14 : result = "fourteen"
                Case 15 : result = "fifteen"
                Case 16 : result = "sixteen"
                Case 17 : result = "seventeen"
                Case 18 : result = "eighteen"
                Case 19 : result = "nineteen"
            End Select
        Else
            Select Case Integer.Parse(TensText.Substring(0, 1))
                Case 2 : result = "twenty "
                Case 3 : result = "thirty "
                Case 4 : result = "forty "
                Case 5 : result = "fifty "
                Case 6 : result = "sixty "
                Case 7 : result = "seventy "
                Case 8 : result = "eighty "
                Case 9 : result = "ninety "
            End Select
            result = result & GetDigit(TensText.Substring(1, 1))
        End If
        Return result
    End Function

    Private Function GetDigit(ByRef Digit As String) As String
        ' Zero yields an empty string, which lets callers drop zero digits.
        Select Case Integer.Parse(Digit)
            Case 1 : Return "one"
            Case 2 : Return "two"
            Case 3 : Return "three"
            Case 4 : Return "four"
            Case 5 : Return "five"
            Case 6 : Return "six"
            Case 7 : Return "seven"
            Case 8 : Return "eight"
            Case 9 : Return "nine"
            Case Else : Return ""
        End Select

    End Function
End Module
