''' <summary>
''' Helpers for printed text: they substitute layout placeholders according to a chosen format,
''' parse decimals with a zero fallback, and reformat amount strings for printing.
''' </summary>
Module Module_StringFormat
    Public Enum AME_PrintFormatString
        _FormatOne
        _FormatTwo
    End Enum
    Friend Function UpdateStringField(ByVal strTemp As String, ByVal _NewStringFormat As AME_PrintFormatString) As String
        UpdateStringField = String.Empty
        Select Case _NewStringFormat
            Case AME_PrintFormatString._FormatOne
                ' _FormatOne draws a dashed divider and a bar followed by a space, while
                ' _FormatTwo removes the divider and uses a bare bar.
                UpdateStringField = strTemp.Replace("[DivideLine]", "-------------------------------------------").Replace("[ConnectionLine]", "| ")
            Case AME_PrintFormatString._FormatTwo
                UpdateStringField = strTemp.Replace("[DivideLine]", "").Replace("[ConnectionLine]", "|")
        End Select
    End Function
    Friend Function ToDecimal(ByVal strValue As String) As Decimal
        Dim decTemp As Decimal
        ' Unparsable or empty input yields 0 rather than an error.
        If Decimal.TryParse(strValue, decTemp) Then
            Return decTemp
        Else
            Return 0D
        End If
    End Function
    Friend Function ConvertPrintingAmount(ByVal strText As String, Optional ByVal intSpace As Integer = 2, Optional ByVal blnFlagDontPrintZero As Boolean = False) As String
        ConvertPrintingAmount = String.Empty
        Dim strTemp As String = Space(intSpace)
        If strText.Length > 0 Then
            ' Each ".00" is removed and any remaining decimal point becomes intSpace spaces, so
            ' "12.50" becomes "12  50" and "12.00" becomes "12". With blnFlagDontPrintZero, "0.00"
            ' becomes empty.
            ConvertPrintingAmount = Replace(strText, ".00", "")
            If blnFlagDontPrintZero AndAlso Val(ConvertPrintingAmount) = 0.0 Then
                ConvertPrintingAmount = ""
            Else
                ConvertPrintingAmount = Replace(ConvertPrintingAmount, ".", strTemp)
            End If
        End If
    End Function
End Module
