' Converts text to a Decimal, returning zero when the text is empty, Nothing or unparsable.
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Partial Module Module_PrintForms

    Friend Function ToDecimal(strValue As String) As Decimal

        Dim Result As Decimal
        ' Parsing follows the current culture's number format.
        If (Decimal.TryParse(strValue, Result)) Then
            Return Result
        Else
            Return 0
        End If
    End Function

End Module
