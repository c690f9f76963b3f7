' Looks up the next check number for a checking account and parses currency text into a Decimal.
' GetNextCheckNumber returns 0 on any exception, and ConvertCurrentToDouble returns 0 for missing
' or empty text.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Imports System.Data.Linq
Imports System.Linq
Imports C1.C1Report
Imports C1.Win.C1FlexGrid

Partial Module Module_Main

    Friend Function GetNextCheckNumber(ByVal lngAccountID As Long) As Integer

        Dim _ReturnValue As Integer = 1

        Try
            Dim _dcDataContext As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is off because the row is only read here, never updated.
            _dcDataContext.ObjectTrackingEnabled = False

            ' First throws when no account matches, so a missing account ends in the Catch and
            ' yields 0, not 1.
            Dim _Result = (From _Row In _dcDataContext.Main_CheckingAccounts
                           Where _Row.Id = lngAccountID).First

            If Not _Result Is Nothing Then
                ' A stored LastCheckNumber of 1041 gives 1042.
                _ReturnValue = (_Result.LastCheckNumber + 1)
            End If

            Return _ReturnValue

        Catch ex As Exception
            ' A 0 result tells callers the lookup failed, whether from a missing row or a database
            ' error.
            Return 0
        End Try


    End Function


    Friend Function ConvertCurrentToDouble(ByVal value As String) As Decimal
        Dim result As Decimal = 0
        If value IsNot Nothing Then
            If value.Length > 0 Then
                Dim InputStyle As System.Globalization.NumberStyles = System.Globalization.NumberStyles.AllowLeadingWhite Or _
                                                          System.Globalization.NumberStyles.AllowTrailingWhite Or _
                                                          System.Globalization.NumberStyles.AllowLeadingSign Or _
                                                          System.Globalization.NumberStyles.AllowTrailingSign Or _
                                                          System.Globalization.NumberStyles.AllowDecimalPoint Or _
                                                          System.Globalization.NumberStyles.AllowThousands Or _
                                                          System.Globalization.NumberStyles.AllowCurrencySymbol
                ' Fixing en-US makes "$1,234.50" parse to 1234.50 and "12.50-" to -12.50, whatever
                ' the machine's culture.
                Dim formatProvider As System.IFormatProvider = System.Globalization.CultureInfo.CreateSpecificCulture("en-US")
                If Decimal.TryParse(value, InputStyle, formatProvider, result) Then
                    Return result
                Else
                    ' The fallback uses the current culture and throws when the text still isn't a
                    ' number.
                    Return CType(value, Decimal)
                End If
            Else
                Return result
            End If
        Else
            Return result
        End If
    End Function

End Module
