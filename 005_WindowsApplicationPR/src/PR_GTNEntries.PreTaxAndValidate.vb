' Validates this form's pay entry inputs, prunes grid rows that carry no amount, and adjusts the
' per-tax wage totals using the pre-tax deduction rows. ValidateEntries runs its checks in a fixed
' order and stops at the first failure, showing a numbered message through Module_MSG.
' CheckPayTypeEntries removes rows from C1FlexGrid4, C1FlexGrid2 and C1FlexGrid3 in place. When it
' runs before CalculateSubWagesForPreTaxDed, only the kept deduction rows reach the wage totals.
' CalculateSubWagesForPreTaxDed also writes each matched deduction's TaxMethod and FWT flag into
' columns 4 and 5 of C1FlexGrid2.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Ribbon
Imports AmeDataLayer
Imports C1.Win.C1Input
Partial Class PR_GTNEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "Functions"
    ''' <summary>
    ''' Folds each pre-tax deduction row's amount (column 3) into arrWages, one slot per tax in the
    ''' order FWT, MED, FICA, SDI, SUI, SWT, Local, OLocal, FML (slots 0..8). A taxable flag with a
    ''' handling (TaxMethod, column 4) other than 2 adds the amount; a cleared flag with a handling
    ''' of 2 (taken from the pay) subtracts it; any other pairing leaves the slot unchanged. For
    ''' example, with 100 in column 3, FWT True and TaxMethod 1 give arrWages(0) += 100, while FWT
    ''' False and TaxMethod 2 give arrWages(0) -= 100.
    ''' </summary>
    Private Sub CalculateSubWagesForPreTaxDed(ByRef arrWages As Decimal())
        ' Any exception, including a failed conversion or query, is passed up to the caller
        ' unchanged, and arrWages keeps whatever was already added to it.
        Try

            Dim _Db As New MyDatabaseContext(Utility.g_strConnectionString)
            ' Change tracking is turned off because this context is only read from, never written
            ' back.
            _Db.ObjectTrackingEnabled = False
            Dim strDedDescription As String
            strDedDescription = String.Empty
            ' A count of 1 is taken to mean only the header row, so there are no deductions to
            ' fold in.
            If C1FlexGrid2.Rows.Count > 1 Then
                For i As Integer = C1FlexGrid2.Rows.Fixed To C1FlexGrid2.Rows.Count - 1
                    strDedDescription = CStr(C1FlexGrid2(i, 0))
                    ' Column 0 must hold text that CDbl can convert, or the conversion throws.
                    ' When no pre-tax deduction matches, FirstOrDefault yields Nothing, and that
                    ' row leaves every slot and columns 4 and 5 untouched.
                    Dim objResult As Object = _Db.PR_PreTaxDeduction.Where(Function(o) o.IdDescription = CDbl(strDedDescription)).FirstOrDefault
                    If objResult IsNot Nothing Then
                        ' objResult is typed Object, so the member reads in this block bind late,
                        ' at run time.
                        With objResult
                            ' The deduction's handling and FWT flag are copied into the grid, so
                            ' they stay visible on the row.
                            C1FlexGrid2(i, 4) = .TaxMethod
                            C1FlexGrid2(i, 5) = .FWT

                            If .FWT Then
                                If .TaxMethod <> 2 Then
                                    arrWages(0) += ConvertCurrentToDouble(CStr(C1FlexGrid2(i, 3)))
                                End If
                            ElseIf .TaxMethod = 2 Then
                                arrWages(0) -= ConvertCurrentToDouble(CStr(C1FlexGrid2(i, 3)))
                            End If

                            If .MED Then
                                If .TaxMethod <> 2 Then
                                    arrWages(1) += ConvertCurrentToDouble(CStr(C1FlexGrid2(i, 3)))
                                End If
                            ElseIf .TaxMethod = 2 Then
                                arrWages(1) -= ConvertCurrentToDouble(CStr(C1FlexGrid2(i, 3)))
                            End If

                            If .FICA Then
                                If .TaxMethod <> 2 Then
                                    arrWages(2) += ConvertCurrentToDouble(CStr(C1FlexGrid2(i, 3)))
                                End If
                            ElseIf .TaxMethod = 2 Then
                                arrWages(2) -= ConvertCurrentToDouble(CStr(C1FlexGrid2(i, 3)))
                            End If

                            If .SDI Then
                                If .TaxMethod <> 2 Then
                                    arrWages(3) += ConvertCurrentToDouble(CStr(C1FlexGrid2(i, 3)))
                                End If
                            ElseIf .TaxMethod = 2 Then
                                arrWages(3) -= ConvertCurrentToDouble(CStr(C1FlexGrid2(i, 3)))
                            End If

                            If .SUI Then
                                If .TaxMethod <> 2 Then
                                    arrWages(4) += ConvertCurrentToDouble(CStr(C1FlexGrid2(i, 3)))
                                End If
                            ElseIf .TaxMethod = 2 Then
                                arrWages(4) -= ConvertCurrentToDouble(CStr(C1FlexGrid2(i, 3)))
                            End If

                            If .SWT Then
                                If .TaxMethod <> 2 Then
                                    arrWages(5) += ConvertCurrentToDouble(CStr(C1FlexGrid2(i, 3)))
                                End If
                            ElseIf .TaxMethod = 2 Then
                                arrWages(5) -= ConvertCurrentToDouble(CStr(C1FlexGrid2(i, 3)))
                            End If

                            If .Local Then
                                If .TaxMethod <> 2 Then
                                    arrWages(6) += ConvertCurrentToDouble(CStr(C1FlexGrid2(i, 3)))
                                End If
                            ElseIf .TaxMethod = 2 Then
                                arrWages(6) -= ConvertCurrentToDouble(CStr(C1FlexGrid2(i, 3)))
                            End If

                            If .OLocal Then
                                If .TaxMethod <> 2 Then
                                    arrWages(7) += ConvertCurrentToDouble(CStr(C1FlexGrid2(i, 3)))
                                End If
                            ElseIf .TaxMethod = 2 Then
                                arrWages(7) -= ConvertCurrentToDouble(CStr(C1FlexGrid2(i, 3)))
                            End If
                            ' FML may be Nothing, and then slot 8 is left alone whatever the
                            ' TaxMethod. The other flags have no such guard.
                            If .FML IsNot Nothing Then
                                If .FML Then
                                    If .TaxMethod <> 2 Then
                                        arrWages(8) += ConvertCurrentToDouble(CStr(C1FlexGrid2(i, 3)))
                                    End If
                                ElseIf .TaxMethod = 2 Then
                                    arrWages(8) -= ConvertCurrentToDouble(CStr(C1FlexGrid2(i, 3)))
                                End If
                            End If
                        End With
                    End If
                Next
            End If


        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Only the first failing check shows its message, and a True result means every check passed.
    ''' </summary>
    Private Function ValidateEntries() As Boolean

        If String.IsNullOrEmpty(ComboBox2.Text) Then
            Module_MSG.AMEMessageBoxShow(1)
            Return False

        ElseIf String.IsNullOrEmpty(CStr(C1FlexGrid6(0, 1))) Then
            Module_MSG.AMEMessageBoxShow(2)
            Return False

        ElseIf String.IsNullOrEmpty(ComboBox5.Text) Then
            Module_MSG.AMEMessageBoxShow(3)
            Return False

        ElseIf Not IsDate(C1DateEdit1.Text) Then
            Module_MSG.AMEMessageBoxShow(4)
            Return False

        ElseIf Not CheckExpiryDate(C1DateEdit1.Text) Then
            Module_MSG.AMEMessageBoxShow(20)
            Return False

        Else
            ' The date is parsed only after IsDate has accepted the editor's text. Its year picks
            ' the rates and limits setup checked next.
            Dim _date As Date = DateTime.Parse(C1DateEdit1.Value)
            If Not CheckRatesAndLimitSetup(_date.Year, ComboBox9.Text) Then
                Module_MSG.AMEMessageBoxShow(16)
                Return False
            ElseIf Not IsDate(C1DateEdit2.Text) Then
                Module_MSG.AMEMessageBoxShow(5)
                Return False

            ElseIf Not IsDate(C1DateEdit3.Text) Then
                Module_MSG.AMEMessageBoxShow(6)
                Return False

            ElseIf C1FlexGrid4.Rows.Count = 1 Then
                Module_MSG.AMEMessageBoxShow(22)
                Return False

            Else
                Return True
            End If

        End If

    End Function

    ''' <summary>
    ''' Each grid is walked from its first data row to its end. A row is kept only when column 0 is
    ''' filled and its amount passes the grid's test. Otherwise the row is removed.
    ''' </summary>
    Private Sub CheckPayTypeEntries()
        Dim i As Integer = C1FlexGrid4.Rows.Fixed
        ' Count is read again on every pass, so the loop ends correctly while rows are being
        ' removed.
        Do While i <> C1FlexGrid4.Rows.Count
            ' C1FlexGrid4 keeps any non-zero amount in column 7, negatives included. Because And
            ' does not short-circuit, the amount is converted even when column 0 is empty.
            If Not IsNothing(C1FlexGrid4(i, 0)) And ConvertCurrentToDouble(CStr(C1FlexGrid4(i, 7))) <> 0 Then
                i += 1
            Else
                ' Removing a row shifts the next one up into index i, so i is not advanced here.
                ' With amounts 5, 0 and 2 in rows 1 to 3, row 2 is removed and the old row 3 is
                ' then tested as row 2.
                C1FlexGrid4.Rows.Remove(i)
            End If
        Loop
        i = C1FlexGrid2.Rows.Fixed
        Do While i <> C1FlexGrid2.Rows.Count
            ' Deduction rows need a strictly positive amount in column 1, so zero and negative
            ' rows are dropped.
            If Not IsNothing(C1FlexGrid2(i, 0)) And ConvertCurrentToDouble(CStr(C1FlexGrid2(i, 1))) > 0 Then
                i += 1
            Else
                C1FlexGrid2.Rows.Remove(i)
            End If
        Loop

        i = C1FlexGrid3.Rows.Fixed
        Do While i <> C1FlexGrid3.Rows.Count
            ' C1FlexGrid3 applies the same rule: column 0 must be filled and column 1 must be
            ' above zero.
            If Not IsNothing(C1FlexGrid3(i, 0)) And ConvertCurrentToDouble(CStr(C1FlexGrid3(i, 1))) > 0 Then
                i += 1
            Else
                C1FlexGrid3.Rows.Remove(i)
            End If
        Loop
    End Sub
#End Region

End Class
