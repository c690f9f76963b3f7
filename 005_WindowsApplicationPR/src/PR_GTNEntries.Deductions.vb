' Computes per-row deduction amounts on the form's grids from the period's gross amount and hour
' totals, then derives wage totals from those rows. CalculatePreTaxEntries fills column 3 of
' C1FlexGrid2, capping each amount by a yearly limit less the year-to-date amount read from the
' database. CalculateMiscDeductionEntries fills column 3 of C1FlexGrid3, draws down a remaining
' balance in column 4 and drops rows whose column 1 is not positive. The two total functions read
' C1FlexGrid2 column 3, so they reflect new amounts only after CalculatePreTaxEntries has run, and
' the hour and gross totals must be set before either calculation.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Linq

Imports C1.Win.C1FlexGrid

Partial Friend Class PR_GTNEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Hour totals that multiply a row's per-hour rate; the rate branches use them cumulatively,
    ''' adding OT and then DT hours to the regular hours.
    ''' </summary>
    Private m_dblTotalRegHours As Single
    Private m_dblTotalOTHours As Single
    Private m_dblTotalDTHours As Single

    Friend WithEvents C1FlexGrid3 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1DateEdit4 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1FlexGrid2 As C1.Win.C1FlexGrid.C1FlexGrid

    ''' <summary>
    ''' Each row starts from a base amount; if a PR_PreTaxDeduction record is found with a limit,
    ''' the amount is cut so the year-to-date total does not pass it. Example: limit 1000,
    ''' year-to-date 900, base 200 gives 1000 - 900 = 100.
    ''' </summary>
    Private Sub CalculatePreTaxEntries() 'Qui calcule les pre-deductions et 401k
        Try
            Dim l_str_IdDescription As String
            Dim l_dbl_DeduLimit As Single
            Dim l_dbl_AmountYTD As Single
            Dim l_obj_Returned As Object
            Dim l_int_No As Integer
            Dim l_int_Year As Integer
            Dim l_dbl_ID_PayrollPreDeduction As String
            Dim l_bln_ExistSaved As Boolean
            Dim l_dbl_CalculatedAmount As Single
            Dim i As Integer

            ' The year of C1DateEdit1 selects both the limit table and the year-to-date total.
            l_int_Year = DateTime.Parse(C1DateEdit1.Value).Year

            l_dbl_DeduLimit = 0
            l_dbl_AmountYTD = 0

            ' Header cell (0,1) of C1FlexGrid6 supplies the number passed as a string to the
            ' year-to-date lookup.
            l_int_No = C1FlexGrid6(0, 1)
            l_bln_ExistSaved = False

            Dim db As New MyDatabaseContext(g_strConnectionString)
            l_str_IdDescription = String.Empty
            l_dbl_ID_PayrollPreDeduction = String.Empty
            l_dbl_CalculatedAmount = 0

            ' Only a non-empty C1DateEdit4 enables the age test below; otherwise the standard
            ' limit kind is used.
            If Not C1DateEdit4.Value Is Nothing Then
                If C1DateEdit4.Value.ToString.Length <> 0 Then
                    l_bln_ExistSaved = True
                End If
            End If

            For i = C1FlexGrid2.Rows.Fixed To C1FlexGrid2.Rows.Count - 1
                l_dbl_CalculatedAmount = 0

                ' With no method in column 2, column 1 is a flat amount; the percentage branch
                ' turns a gross of 2000 and a rate of 5 into 100.
                If C1FlexGrid2(i, 2) Is Nothing Then
                    l_dbl_CalculatedAmount = CSng(C1FlexGrid2(i, 1))
                Else
                    Select Case C1FlexGrid2(i, 2)
                        Case ""
                            l_dbl_CalculatedAmount = m_dblTotalGrossAmount * C1FlexGrid2(i, 1) / 100
                        Case ""
                            l_dbl_CalculatedAmount = m_dblTotalRegHours * C1FlexGrid2(i, 1)
                        Case ""
                            l_dbl_CalculatedAmount = (m_dblTotalRegHours + m_dblTotalOTHours) * C1FlexGrid2(i, 1)
                        Case ""
                            l_dbl_CalculatedAmount = (m_dblTotalRegHours + m_dblTotalOTHours + m_dblTotalDTHours) * C1FlexGrid2(i, 1)
                        Case Else
                            l_dbl_CalculatedAmount = CSng(C1FlexGrid2(i, 1))
                    End Select
                End If

                l_str_IdDescription = C1FlexGrid2(i, 0)
                ' Column 0 is converted to Double to match IdDescription, so a non-numeric cell
                ' throws; with no match the base amount is written uncapped.
                l_obj_Returned =
                    (From preDeduction In db.PR_PreTaxDeduction
                    Where CType(preDeduction.IdDescription, Double?) =
                    CType(CType(l_str_IdDescription, Double), Double?) Select preDeduction).FirstOrDefault

                If Not l_obj_Returned Is Nothing Then
                    l_dbl_DeduLimit = l_obj_Returned.Limit

                    ' For types other than the two handled cases, the record's own Limit remains
                    ' the cap.
                    If l_dbl_DeduLimit <> 0 Or l_obj_Returned.IsLimitRequired > 0 Then
                        Select Case l_obj_Returned.IsLimitRequired
                            Case enumPreDeduction._401K
                                If l_bln_ExistSaved = False Then
                                    l_dbl_DeduLimit = GetPreTaxLimit(l_int_Year, PreTaxTypeLimit._401K)
                                Else
                                    ' DateDiff by year counts calendar-year boundaries, not full
                                    ' years, so Dec 31 1970 to Jan 1 2020 already counts as 50.
                                    If DateDiff(DateInterval.Year, CDate(C1DateEdit4.Value), CDate(C1DateEdit1.Value)) >= 50 Then
                                        l_dbl_DeduLimit = GetPreTaxLimit(l_int_Year, PreTaxTypeLimit._401KOver50)
                                    Else
                                        l_dbl_DeduLimit = GetPreTaxLimit(l_int_Year, PreTaxTypeLimit._401K)
                                    End If
                                End If

                            Case enumPreDeduction._SimpleIRA

                                If l_bln_ExistSaved = False Then
                                    l_dbl_DeduLimit = GetPreTaxLimit(l_int_Year, PreTaxTypeLimit._SimpleIRA)
                                Else
                                    If DateDiff(DateInterval.Year, CDate(C1DateEdit4.Value), CDate(C1DateEdit1.Value)) >= 50 Then
                                        ' This over-50 branch uses the same limit kind as the 401K
                                        ' branch.
                                        l_dbl_DeduLimit = GetPreTaxLimit(l_int_Year, PreTaxTypeLimit._401KOver50)
                                    Else
                                        l_dbl_DeduLimit = GetPreTaxLimit(l_int_Year, PreTaxTypeLimit._SimpleIRA)
                                    End If
                                End If
                        End Select
                        ' The year-to-date amount is compared by absolute value, so a stored -900
                        ' counts as 900 toward the limit.
                        l_dbl_AmountYTD = CSng(RetrievePreTaxDeductionAmountByYear(l_int_Year, CStr(l_int_No), C1FlexGrid2(i, 0)))

                        If l_dbl_DeduLimit <= Abs(l_dbl_AmountYTD) Then
                            l_dbl_CalculatedAmount = 0
                        Else
                            l_dbl_CalculatedAmount = IIf(l_dbl_DeduLimit > Abs(l_dbl_AmountYTD) + l_dbl_CalculatedAmount,
                                                         l_dbl_CalculatedAmount, l_dbl_DeduLimit - Abs(l_dbl_AmountYTD))
                        End If
                    End If
                End If

                ' Column 3 holds the final amount that GetTotalGrossWages and
                ' GetTotalFamilyLeaveWages read.
                C1FlexGrid2(i, 3) = FormatNumber(l_dbl_CalculatedAmount, 2)
            Next

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Column 5 marks a row limited by a remaining balance in column 4, which each run reduces by
    ''' the amount taken.
    ''' </summary>
    Private Sub CalculateMiscDeductionEntries() 'Qui calcule les differents type de deduction
        Try
            Dim l_dblValue As Decimal = New Decimal
            Dim i As Integer = 0

            For i = C1FlexGrid3.Rows.Fixed To C1FlexGrid3.Rows.Count - 1
                l_dblValue = New Decimal
                If C1FlexGrid3(i, 2) Is Nothing Then
                    l_dblValue = C1FlexGrid3(i, 1)
                Else
                    Select Case C1FlexGrid3(i, 2)
                        Case ""
                            l_dblValue = (m_dblTotalGrossAmount * C1FlexGrid3(i, 1)) / 100
                        Case ""
                            ' The base is gross less GetTotalDeductionAmount(False), and a
                            ' negative result is clamped to zero.
                            l_dblValue = ((m_dblTotalGrossAmount - GetTotalDeductionAmount(False)) * C1FlexGrid3(i, 1)) / 100
                            If l_dblValue < 0 Then
                                l_dblValue = New Decimal
                            End If
                        Case ""
                            l_dblValue = m_dblTotalRegHours * C1FlexGrid3(i, 1)
                        Case ""
                            l_dblValue = (m_dblTotalRegHours + m_dblTotalOTHours) * C1FlexGrid3(i, 1)
                        Case ""
                            l_dblValue = (m_dblTotalRegHours + m_dblTotalOTHours + m_dblTotalDTHours) * C1FlexGrid3(i, 1)
                        Case Else
                            l_dblValue = C1FlexGrid3(i, 1)
                    End Select
                End If

                ' Rounds to two places through FormatNumber before comparing with the balance.
                l_dblValue = FormatNumber(l_dblValue, 2)

                ' Example: balance 30 and computed 50 takes 30 and leaves 0; balance 80 takes 50
                ' and leaves 30.
                If C1FlexGrid3(i, 5) Then
                    If C1FlexGrid3(i, 4) > 0 Then
                        C1FlexGrid3(i, 5) = True

                        If C1FlexGrid3(i, 4) < l_dblValue Then
                            C1FlexGrid3(i, 3) = C1FlexGrid3(i, 4)
                            C1FlexGrid3(i, 4) = 0
                        Else
                            C1FlexGrid3(i, 3) = l_dblValue
                            C1FlexGrid3(i, 4) -= l_dblValue
                        End If
                    Else
                        ' With the balance used up, column 1 is zeroed so the removal loop below
                        ' drops the row.
                        C1FlexGrid3(i, 1) = 0
                        C1FlexGrid3(i, 3) = 0
                        C1FlexGrid3(i, 5) = False
                    End If
                Else
                    C1FlexGrid3(i, 3) = l_dblValue
                    C1FlexGrid3(i, 5) = False
                End If
            Next

            i = C1FlexGrid3.Rows.Fixed

            ' A While loop is needed because Remove shifts later rows up; i advances only past a
            ' kept row.
            While i <> C1FlexGrid3.Rows.Count
                If Val(C1FlexGrid3(i, 1)) > 0 Then
                    i += 1
                Else
                    C1FlexGrid3.Rows.Remove(i)
                End If
            End While
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Starts from column 7 of C1FlexGrid4 and subtracts positive C1FlexGrid2 amounts whose column
    ''' 4 equals 2.
    ''' </summary>
    Private Function GetTotalFamilyLeaveWages() As Decimal
        GetTotalFamilyLeaveWages = New Decimal

        For i As Integer = C1FlexGrid4.Rows.Fixed To C1FlexGrid4.Rows.Count - 1
            GetTotalFamilyLeaveWages += C1FlexGrid4(i, 7)
        Next

        For i As Integer = C1FlexGrid2.Rows.Fixed To C1FlexGrid2.Rows.Count - 1
            If C1FlexGrid2(i, 3) > 0 Then
                If C1FlexGrid2(i, 4) = 2 Then
                    GetTotalFamilyLeaveWages -= C1FlexGrid2(i, 3)
                End If
            End If
        Next


        GetTotalFamilyLeaveWages = CDec(FormatNumber(GetTotalFamilyLeaveWages, 2))
    End Function

    ''' <summary>
    ''' Same base as GetTotalFamilyLeaveWages, but positive rows of any other column 4 value are
    ''' added; 1000 with a 50 row of type 2 and a 20 row of type 1 gives 970.
    ''' </summary>
    Private Function GetTotalGrossWages() As Decimal
        GetTotalGrossWages = 0

        For i As Integer = C1FlexGrid4.Rows.Fixed To C1FlexGrid4.Rows.Count - 1
            GetTotalGrossWages += C1FlexGrid4(i, 7)
        Next

        For i As Integer = C1FlexGrid2.Rows.Fixed To C1FlexGrid2.Rows.Count - 1
            If C1FlexGrid2(i, 3) > 0 Then
                Select Case C1FlexGrid2(i, 4)
                    Case 2
                        GetTotalGrossWages -= C1FlexGrid2(i, 3)
                    Case Else
                        GetTotalGrossWages += C1FlexGrid2(i, 3)
                End Select
            End If
        Next

        GetTotalGrossWages = CDec(FormatNumber(GetTotalGrossWages, 2))
    End Function
End Class
