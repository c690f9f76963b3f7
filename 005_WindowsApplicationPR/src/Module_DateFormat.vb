' Derives quarter boundary dates from the globals g_Year and g_Quarter, maps a date to its
' quarter, and validates date text typed into C1DateEdit controls against g_datCustomerExpDate.
' Both NewValidationPayrollDate overloads rely on CheckExpiryDate, and they clear a rejected
' control by setting ValueIsDbNull.
Option Explicit On
Option Strict On

Imports C1.Win.C1Input

Module Module_DateFormat
    Enum TelmeTec
        _QuarterFirstDay
        _QuarterLastDay
        _QuarterDueDay
        _QuarterDelinquentDay
    End Enum

    Friend Function GetDateForReport(ByVal _SelectDate As TelmeTec) As Date

        ' The quarter's first month is 3*q-2, so quarter 2 gives month 4, the first of April. A
        ' g_Quarter outside 1 to 4 makes the constructor throw.
        Dim _Date As Date = New Date(g_Year, (3 * g_Quarter) - 2, 1)
        Dim _DateSelect As Date

        Select Case _SelectDate
            Case TelmeTec._QuarterFirstDay
                GetDateForReport = _Date
            Case TelmeTec._QuarterLastDay
                ' For quarter 4, _Date is October 1 and month+2 gives December 1. Moving one month
                ' on and back a day then gives December 31.
                _DateSelect = New Date(_Date.Year, _Date.Month + 2, 1)
                GetDateForReport = _DateSelect.AddMonths(1).AddDays(-1)
            Case TelmeTec._QuarterDueDay
                _DateSelect = New Date(g_Year, (3 * g_Quarter) - 2, 1)
                GetDateForReport = _DateSelect.AddMonths(3)
            Case TelmeTec._QuarterDelinquentDay
                ' Takes the quarter's third month, adds two months and subtracts a day. Quarter 1
                ' goes from March 1 to May 1 and ends at April 30.
                _DateSelect = New Date(_Date.Year, _Date.Month + 2, 1)
                GetDateForReport = _DateSelect.AddMonths(2).AddDays(-1)
        End Select
    End Function

    Friend Function NewValidationPayrollDate(ByRef datDate1 As C1.Win.C1Input.C1DateEdit) As Boolean

        NewValidationPayrollDate = False

        ' IsDate is tested first because CheckExpiryDate calls Date.Parse, which throws on text
        ' that is not a date.
        If IsDate(datDate1.Text) AndAlso CheckExpiryDate(datDate1.Text) Then
            NewValidationPayrollDate = True
        Else
            datDate1.ValueIsDbNull = True
        End If

    End Function

    Friend Function NewValidationPayrollDate(ByRef datDate1 As C1.Win.C1Input.C1DateEdit, ByRef datDate2 As C1.Win.C1Input.C1DateEdit, Optional ByVal blnCrossYear As Boolean = False) As Boolean
        NewValidationPayrollDate = False

        ' Only datDate2 is ever cleared. It is rejected when it is not a date, is past the expiry
        ' limit, or comes before a valid datDate1.
        If Not IsDate(datDate1.Text) Then
            If IsDate(datDate2.Text) AndAlso CheckExpiryDate(datDate2.Text) Then

            Else
                datDate2.ValueIsDbNull = True
            End If
        Else
            If IsDate(datDate2.Text) AndAlso CheckExpiryDate(datDate2.Text) Then

                If CType(datDate1.Text, Date) <= CType(datDate2.Text, Date) Then


                Else
                    datDate2.ValueIsDbNull = True
                End If

            Else
                datDate2.ValueIsDbNull = True
            End If

        End If

        ' The result is True only when datDate1 is a date, datDate2 still has text, and the years
        ' fit the mode. With blnCrossYear the start year must be at most the end year; without it
        ' the years must be equal.
        If blnCrossYear Then
            If IsDate(datDate1.Text) AndAlso datDate2.Text.Length > 0 Then
                If CType(datDate1.Text, Date).Year <= CType(datDate2.Text, Date).Year Then
                    NewValidationPayrollDate = True
                Else
                    datDate2.ValueIsDbNull = True
                End If
            End If
        Else
            If IsDate(datDate1.Text) AndAlso datDate2.Text.Length > 0 Then
                If CType(datDate1.Text, Date).Year = CType(datDate2.Text, Date).Year Then
                    NewValidationPayrollDate = True
                Else

                End If
            End If
        End If

    End Function

    Friend Function CheckExpiryDate(ByVal strDate As String) As Boolean
        CheckExpiryDate = False

        Dim datFieldDate As Date = CType(Date.Parse(strDate), Date)
        ' A day is added so that a date on the expiry day itself passes, because the field date
        ' must be strictly earlier than midnight of the following day.
        Dim datToday As Date = Date.Parse(CType(g_datCustomerExpDate, String)).AddDays(1)

        If datFieldDate < datToday Then
            CheckExpiryDate = True
        End If
    End Function

    Friend Function GetQuarterByDate(ByVal dateValue As DateTime) As Integer
        Dim _quarter As Integer = 0
        ' Months map in groups of three, so month 8 falls in quarter 3.
        Dim monthNumber As Integer = dateValue.Month

        Select Case monthNumber
            Case 1, 2, 3
                _quarter = 1
            Case 4, 5, 6
                _quarter = 2
            Case 7, 8, 9
                _quarter = 3
            Case 10, 11, 12
                _quarter = 4
            Case Else
                Throw New ArgumentOutOfRangeException("Месецът трябва да е между 1 и 12.")
        End Select

        Return _quarter
    End Function

End Module
