' Computes City of Eugene withholding for one pay period's subject wages, with one function per
' rate year that differ only in their wage minimums and tiers. Each function first loads company
' information into a Hashtable and proceeds only when the entry under key 5 names the City of
' Eugene; otherwise it returns 0. The pay period string picks a minimum, and zero wages, wages
' under that minimum or an unmatched period leave the rate at 0. The 2021–2024 functions use two
' tiers (0.003, then 0.0044), while the 2025 onward functions use a single 0.0044 rate; the chosen
' rate always multiplies the whole wage amount, rounded to two decimals.
Imports System.Data.Linq.SqlClient

Partial Module Module_OR

#Region ""

    'https://www.oregon.gov/dor/pages/city-of-eugene-municipal-withholding-tax.aspx

#End Region

#Region "City of Eugene Municipal Withholding Tax"
    ''' <summary>
    ''' Returns the full subject wages times 0.0044 once they reach the pay period's minimum, else
    ''' 0. For example a Monthly payment of 3000 meets 2609 and yields 3000 × 0.0044 = 13.20, while
    ''' 2600 yields 0.
    ''' </summary>
    Friend Function Calculate_OR_CityOfEugeneTax_2025_2026(strPayPeriod As String, dblSubjectLocalWages As Decimal) As Decimal
        ' Stays 0 when the company is not in Eugene or wages are zero, so those paths return 0
        ' without computing anything.
        Dim RT As Decimal = 0
        ' A Decimal starts at 0, so a period not matched below, or wages under its minimum, gives
        ' zero tax.
        Dim TaxRate As Decimal

        Dim CompanyInfomation As New Hashtable
        ' Fills the table in place; the check below needs an entry under integer key 5, because
        ' ToString is called on it directly.
        RetrieveCompanyInfomation(CompanyInfomation)
        ' Both sides are upper-cased, so the match ignores case; only the stored value is trimmed
        ' of surrounding spaces.
        If CompanyInfomation.Item(5).ToString.ToUpper.Trim = "City Of Eugene, OR".ToUpper.Trim Then
            ' Zero wages skip the calculation; negative wages pass this test but meet no minimum,
            ' so the rate stays 0.
            If dblSubjectLocalWages <> 0 Then
                ' Periods are matched against the enum member names as strings, so the caller must
                ' pass exactly those names.
                Select Case strPayPeriod
                    Case PayPeriodEnum.Annually.ToString
                        If dblSubjectLocalWages >= 602 Then TaxRate = 0.0044
                    Case PayPeriodEnum.SemiAnnually.ToString
                        If dblSubjectLocalWages >= 1204 Then TaxRate = 0.0044
                    ' BiMonthly and SemiMonthly share one minimum, as Daily and Miscellaneous do
                    ' below.
                    Case PayPeriodEnum.BiMonthly.ToString, PayPeriodEnum.SemiMonthly.ToString
                        If dblSubjectLocalWages >= 1304 Then TaxRate = 0.0044
                    Case PayPeriodEnum.Monthly.ToString
                        If dblSubjectLocalWages >= 2609 Then TaxRate = 0.0044
                    Case PayPeriodEnum.BiWeekly.ToString
                        If dblSubjectLocalWages >= 7826 Then TaxRate = 0.0044
                    Case PayPeriodEnum.Weekly.ToString
                        If dblSubjectLocalWages >= 15652 Then TaxRate = 0.0044
                    Case PayPeriodEnum.Daily.ToString, PayPeriodEnum.Miscellaneous.ToString
                        If dblSubjectLocalWages >= 31304 Then TaxRate = 0.0044
                End Select
                ' FormatNumber rounds to two decimals and returns text, which is converted back to
                ' Decimal on assignment; the whole wage amount is taxed, not only the part above
                ' the minimum.
                RT = FormatNumber(dblSubjectLocalWages * TaxRate, 2)
            End If
        End If

        Return RT
    End Function
    ''' <summary>
    ''' Same flow as the 2025–2026 function with higher minimums; Weekly 16000 is below 16172 and
    ''' returns 0, while 16172 returns 16172 × 0.0044 = 71.1568, rounded to 71.16.
    ''' </summary>
    Friend Function Calculate_OR_CityOfEugeneTax_2026_2027(strPayPeriod As String, dblSubjectLocalWages As Decimal) As Decimal
        Dim RT As Decimal = 0
        Dim TaxRate As Decimal

        Dim CompanyInfomation As New Hashtable
        RetrieveCompanyInfomation(CompanyInfomation)
        If CompanyInfomation.Item(5).ToString.ToUpper.Trim = "City Of Eugene, OR".ToUpper.Trim Then
            If dblSubjectLocalWages <> 0 Then
                Select Case strPayPeriod
                    Case PayPeriodEnum.Annually.ToString
                        If dblSubjectLocalWages >= 622 Then TaxRate = 0.0044
                    Case PayPeriodEnum.SemiAnnually.ToString
                        If dblSubjectLocalWages >= 1244 Then TaxRate = 0.0044
                    Case PayPeriodEnum.BiMonthly.ToString, PayPeriodEnum.SemiMonthly.ToString
                        If dblSubjectLocalWages >= 1348 Then TaxRate = 0.0044
                    Case PayPeriodEnum.Monthly.ToString
                        If dblSubjectLocalWages >= 2695 Then TaxRate = 0.0044
                    Case PayPeriodEnum.BiWeekly.ToString
                        If dblSubjectLocalWages >= 8086 Then TaxRate = 0.0044
                    Case PayPeriodEnum.Weekly.ToString
                        If dblSubjectLocalWages >= 16172 Then TaxRate = 0.0044
                    Case PayPeriodEnum.Daily.ToString, PayPeriodEnum.Miscellaneous.ToString
                        If dblSubjectLocalWages >= 32344 Then TaxRate = 0.0044
                End Select
                ' Annually 700 passes 622 and gives 700 × 0.0044 = 3.08.
                RT = FormatNumber(dblSubjectLocalWages * TaxRate, 2)
            End If
        End If

        Return RT
    End Function
    ''' <summary>
    ''' Two-tier rule: wages from the lower minimum up to but not including the upper bound use
    ''' 0.003, and wages at or above the upper bound use 0.0044, each applied to the full amount.
    ''' </summary>
    Friend Function Calculate_OR_CityOfEugeneTax_2023_2024(strPayPeriod As String, dblSubjectLocalWages As Decimal) As Decimal
        Dim RT As Decimal = 0
        Dim TaxRate As Decimal

        Dim CompanyInfomation As New Hashtable
        RetrieveCompanyInfomation(CompanyInfomation)
        If CompanyInfomation.Item(5).ToString.ToUpper.Trim = "City Of Eugene, OR".ToUpper.Trim Then
            If dblSubjectLocalWages <> 0 Then
                Select Case strPayPeriod
                    Case PayPeriodEnum.Annually.ToString
                        If dblSubjectLocalWages >= 569 Then
                            If dblSubjectLocalWages < 601 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                    Case PayPeriodEnum.SemiAnnually.ToString
                        If dblSubjectLocalWages >= 1137 Then
                            If dblSubjectLocalWages < 1201 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                    Case PayPeriodEnum.BiMonthly.ToString, PayPeriodEnum.SemiMonthly.ToString
                        If dblSubjectLocalWages >= 1232 Then
                            If dblSubjectLocalWages < 1301 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                    Case PayPeriodEnum.Monthly.ToString
                        ' Monthly 2500 falls in [2463, 2602) and gives 2500 × 0.003 = 7.50; 2602
                        ' gives 2602 × 0.0044 = 11.4488, rounded to 11.45.
                        If dblSubjectLocalWages >= 2463 Then
                            If dblSubjectLocalWages < 2602 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                    Case PayPeriodEnum.BiWeekly.ToString
                        If dblSubjectLocalWages >= 7390 Then
                            If dblSubjectLocalWages < 7806 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                    Case PayPeriodEnum.Weekly.ToString
                        If dblSubjectLocalWages >= 14778 Then
                            If dblSubjectLocalWages < 15611 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                    Case PayPeriodEnum.Daily.ToString, PayPeriodEnum.Miscellaneous.ToString
                        If dblSubjectLocalWages >= 29557 Then
                            If dblSubjectLocalWages < 31221 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                End Select
                ' Because the rate applies to the whole amount, tax jumps at each upper bound
                ' rather than rising smoothly.
                RT = FormatNumber(dblSubjectLocalWages * TaxRate, 2)
            End If
        End If

        Return RT
    End Function
    ''' <summary>
    ''' Same two-tier rule as the 2023–2024 function with lower entry minimums; the upper bounds
    ''' (601, 1201, 1301, 2602, 7806, 15611, 31221) are identical in the 2021–2022, 2022–2023 and
    ''' 2023–2024 functions.
    ''' </summary>
    Friend Function Calculate_OR_CityOfEugeneTax_2021_2022(strPayPeriod As String, dblSubjectLocalWages As Decimal) As Decimal
        Dim RT As Decimal = 0
        Dim TaxRate As Decimal

        Dim CompanyInfomation As New Hashtable
        RetrieveCompanyInfomation(CompanyInfomation)
        If CompanyInfomation.Item(5).ToString.ToUpper.Trim = "City Of Eugene, OR".ToUpper.Trim Then
            If dblSubjectLocalWages <> 0 Then
                Select Case strPayPeriod
                    Case PayPeriodEnum.Annually.ToString
                        If dblSubjectLocalWages >= 511 Then
                            If dblSubjectLocalWages < 601 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                    Case PayPeriodEnum.SemiAnnually.ToString
                        If dblSubjectLocalWages >= 1021 Then
                            If dblSubjectLocalWages < 1201 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                    Case PayPeriodEnum.BiMonthly.ToString, PayPeriodEnum.SemiMonthly.ToString
                        If dblSubjectLocalWages >= 1106 Then
                            If dblSubjectLocalWages < 1301 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                    Case PayPeriodEnum.Monthly.ToString
                        If dblSubjectLocalWages >= 2212 Then
                            If dblSubjectLocalWages < 2602 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                    Case PayPeriodEnum.BiWeekly.ToString
                        If dblSubjectLocalWages >= 6635 Then
                            If dblSubjectLocalWages < 7806 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                    Case PayPeriodEnum.Weekly.ToString
                        If dblSubjectLocalWages >= 13271 Then
                            If dblSubjectLocalWages < 15611 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                    Case PayPeriodEnum.Daily.ToString, PayPeriodEnum.Miscellaneous.ToString
                        ' Daily 30000 lies in [26541, 31221), so the tax is 30000 × 0.003 = 90.00.
                        If dblSubjectLocalWages >= 26541 Then
                            If dblSubjectLocalWages < 31221 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                End Select
                RT = FormatNumber(dblSubjectLocalWages * TaxRate, 2)
            End If
        End If

        Return RT
    End Function
    ''' <summary>
    ''' Entry minimums sit between the 2021–2022 and 2023–2024 values; upper bounds and both rates
    ''' match those functions.
    ''' </summary>
    Friend Function Calculate_OR_CityOfEugeneTax_2022_2023(strPayPeriod As String, dblSubjectLocalWages As Decimal) As Decimal
        Dim RT As Decimal = 0
        Dim TaxRate As Decimal

        Dim CompanyInfomation As New Hashtable
        RetrieveCompanyInfomation(CompanyInfomation)
        If CompanyInfomation.Item(5).ToString.ToUpper.Trim = "City Of Eugene, OR".ToUpper.Trim Then
            If dblSubjectLocalWages <> 0 Then
                Select Case strPayPeriod
                    Case PayPeriodEnum.Annually.ToString
                        If dblSubjectLocalWages >= 540 Then
                            ' Annually 600 gives 600 × 0.003 = 1.80, but 601 moves to the higher
                            ' tier and gives 601 × 0.0044 = 2.6444, rounded to 2.64.
                            If dblSubjectLocalWages < 601 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                    Case PayPeriodEnum.SemiAnnually.ToString
                        If dblSubjectLocalWages >= 1081 Then
                            If dblSubjectLocalWages < 1201 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                    Case PayPeriodEnum.BiMonthly.ToString, PayPeriodEnum.SemiMonthly.ToString
                        If dblSubjectLocalWages >= 1171 Then
                            If dblSubjectLocalWages < 1301 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                    Case PayPeriodEnum.Monthly.ToString
                        If dblSubjectLocalWages >= 2342 Then
                            If dblSubjectLocalWages < 2602 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                    Case PayPeriodEnum.BiWeekly.ToString
                        If dblSubjectLocalWages >= 7025 Then
                            If dblSubjectLocalWages < 7806 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                    Case PayPeriodEnum.Weekly.ToString
                        If dblSubjectLocalWages >= 14050 Then
                            If dblSubjectLocalWages < 15611 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                    Case PayPeriodEnum.Daily.ToString, PayPeriodEnum.Miscellaneous.ToString
                        If dblSubjectLocalWages >= 28101 Then
                            If dblSubjectLocalWages < 31221 Then TaxRate = 0.003 Else TaxRate = 0.0044
                        End If
                End Select
                ' Wages below the entry minimum, such as Weekly 14000 against 14050, reach here
                ' with a rate of 0 and return 0.
                RT = FormatNumber(dblSubjectLocalWages * TaxRate, 2)
            End If
        End If

        Return RT
    End Function
#End Region

End Module
