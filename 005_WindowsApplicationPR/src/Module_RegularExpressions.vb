' Regular-expression helpers split a room or unit off an address line, check email, ID and hour
' formats, and strip punctuation. The three validation patterns are module-level fields, and each
' one is read by one check function.
Imports System.Text.RegularExpressions

Module Module_RegularExpressions

    Dim patternEmail As String = ("^[.\-_+'a-zA-Z0-9]+@([a-zA-Z0-9][\-a-zA-Z0-9]+\.)+[a-zA-Z]{2,}$")
    Dim patternID As String = ("[0-9]{6}[A-Z]{9}")
    Dim patternHours As String = ("^(0?\d|1\d|2[0-3]):([0-5]\d)$")

    Friend Sub RetrieveRoomFromAddressLine(ByRef txtStreet As String, ByRef txtRoom As String, ByVal txtLine1 As String, ByVal txtLine2 As String)
        Dim workLine As String = String.Empty
        
        txtStreet = String.Empty
        txtRoom = String.Empty

        Try
            ' The first line is used unless it is empty, in which case the second line is used.
            workLine = IIf(txtLine1.Length <> 0, txtLine1, txtLine2)

            ' Each keyword alternative also takes the rest of the line, so "12 Main St Apt 4B"
            ' yields the room "Apt 4B".
            Dim pattern As String = ("\b(?:Apt.*|Ste.*|Rm.*|Bldg.*|Suite.*|Dept.*|Floor.*|Flr.*|Unit.*|RM.*|#.*)\b")
            Dim pattern1 As String = ("\b((PO BOX) (\#*(?! UNIT|SUITE))\s?([0-9]{1,15}))|P.O.BOX\s?([0-9]{1,10})\b")
            Dim regEx As New Regex(pattern, RegexOptions.IgnoreCase)
            Dim regEx1 As New Regex(pattern1, RegexOptions.IgnoreCase)
            Dim matchPattern As Match = regEx.Match(workLine)
            Dim matchPatternPOBox As Match = regEx1.Match(workLine)

            ' A room keyword with no PO box keeps the whole line as the street. Otherwise the
            ' street becomes the PO box text, or the whole line when there is no PO box.
            If matchPatternPOBox.Groups(0).Value.Length = 0 And matchPattern.Groups(0).Value.Length > 0 Then
                txtStreet = workLine
                txtRoom = ""
            Else
                txtStreet = If(matchPatternPOBox.Groups(0).Value.Length = 0, workLine, matchPatternPOBox.Groups(0).Value)
                txtRoom = matchPattern.Groups(0).Value
            End If
        Catch ex As System.Exception
            txtStreet = txtLine1
        End Try


    End Sub

    Friend Function GettingValidEmailAddress(ByVal emailaddress As String) As Boolean

        Return Regex.IsMatch(emailaddress, patternEmail)

    End Function

    Friend Function GettingValidValidID(ByRef value As String) As Boolean

        ' The ID pattern has no anchors, so six digits followed by nine capital letters anywhere
        ' in the value will pass.
        Return Regex.IsMatch(value, patternID)

    End Function

    Friend Function GettingValidHoursFormat(ByRef value As String) As Boolean

        ' Hours run from 0 to 23 with an optional leading zero, and minutes from 00 to 59. For
        ' example, "7:05" passes and "24:00" fails.
        Return Regex.IsMatch(value, patternHours)

    End Function

    Friend Function RemoveSpecialCharacters(ByVal strTemp As String, Optional ByVal blnAddSpace As Boolean = False) As String
        If blnAddSpace = True Then
            ' Each run of characters other than letters, digits, hyphen, slash, period and space
            ' becomes one space here, so "a&&b" gives "a b".
            Return Regex.Replace(strTemp, "[^-a-zA-Z0-9/. ]+", " ")
        Else
            Return Regex.Replace(strTemp, "[^-a-zA-Z0-9/. ]+", "")
        End If
    End Function

End Module
