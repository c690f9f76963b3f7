' Computes per-tax wage bases for the payroll entry form by walking two grids and looking up each
' row's description in the database. Each method runs one query per grid row, skips rows whose
' description matches no record, and folds the row's Value cell into ByRef totals owned by the
' caller. Neither method resets those totals, so the results are the caller's starting values plus
' these adjustments, and calling both methods on the same variables combines their effects. Tax
' flags on each looked-up record decide which wage bases a row touches.
Imports C1.Win.C1FlexGrid
Partial Friend Class PR_NTGEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm
#Region " Windows Form Designer Variables "
#End Region
    ''' <summary>
    ''' Adds each deduction row's Value to the caller's running totals passed ByRef, without
    ''' resetting them first. Callers must pass starting bases, usually gross wages. Each wage base
    ''' changes only when the matching record's flag for that tax (FWT, FICA...) is set.
    ''' </summary>
    Private Sub CalculateSubWagesForPreTaxDed(ByRef dblFedWHWages As Decimal, ByRef dblSSWages As Decimal, ByRef dblMedWages As Decimal, _
                                               ByRef dblStateWHWages As Decimal, ByRef dblStateOtherWages As Decimal, ByRef dblLocalWages As Decimal, ByRef dblLcalOtherWages As Decimal, _
                                               ByRef dblPreTaxType1 As Decimal, ByRef dblPreTaxType2 As Decimal, ByRef dblPreTaxType3 As Decimal)
        Try
            Dim intRowIndex As Integer
            Dim strObjId As String
            ' A fresh context is opened for each call and disposed after the loop; records are
            ' only read, so nothing is submitted back.
            Using objch As New MyDatabaseContext(g_strConnectionString)

            ' Enhance performance by disabling object tracking
            objch.ObjectTrackingEnabled = False
            strObjId = String.Empty
            ' Starting at Rows.Fixed skips the header rows; with no data rows the loop does
            ' nothing and every total comes back unchanged.
            For intRowIndex = C1FlexGrid2.Rows.Fixed To C1FlexGrid2.Rows.Count - 1
                strObjId = C1FlexGrid2.Item(intRowIndex, PR_Id.Description.Index)
                ' One query runs per row, and FirstOrDefault takes the first match or Nothing. The
                ' result is typed Object, so FWT, TaxMethod and the other members are resolved by
                ' late binding at run time, and a record lacking one raises an error.
                Dim varPreTaxDedRecord As Object = objch.PR_PreTaxDeduction.Where(Function(PR_PreTaxDeduction) PR_PreTaxDeduction.IdDescription = strObjId).FirstOrDefault()
                ' A row whose description matches no deduction record is ignored entirely,
                ' touching neither the type totals nor the wage bases.
                If Not varPreTaxDedRecord Is Nothing Then

                    ' The handling (TaxMethod) 0, 1 and 2 feeds the three type totals. Any other value adds to
                    ' no type total, but the row still adjusts the wage bases below.
                    If varPreTaxDedRecord.TaxMethod = 0 Then
                        ' Val reads the leading number of the cell text, so an empty or
                        ' non-numeric Value counts as 0, and its Double result is converted into
                        ' the Decimal total.
                        dblPreTaxType1 = dblPreTaxType1 + Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                    ElseIf varPreTaxDedRecord.TaxMethod = 1 Then
                        dblPreTaxType2 = dblPreTaxType2 + Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                    ElseIf varPreTaxDedRecord.TaxMethod = 2 Then
                        dblPreTaxType3 = dblPreTaxType3 + Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                    End If
                    ' The tax flags are independent, so one row can adjust several bases; a 100
                    ' row with handling 2 flagged both FWT and FICA takes bases of 2000 down to
                    ' 1900 each.
                    If varPreTaxDedRecord.FWT Then
                        ' A handling of 2 (taken from the pay) subtracts the row's amount; any other
                        ' value adds it.
                        ' For example, a federal base of 1000 with a 50 row gives 950 when the
                        ' sign is 2 and 1050 otherwise.
                        If varPreTaxDedRecord.TaxMethod <> 2 Then
                            dblFedWHWages = dblFedWHWages + Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                        Else
                            If varPreTaxDedRecord.TaxMethod = 2 Then
                                dblFedWHWages = dblFedWHWages - Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                            End If
                        End If
                    End If

                    If varPreTaxDedRecord.FICA Then
                        If varPreTaxDedRecord.TaxMethod <> 2 Then
                            dblSSWages = dblSSWages + Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                        Else
                            If varPreTaxDedRecord.TaxMethod = 2 Then
                                dblSSWages = dblSSWages - Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                            End If
                        End If
                    End If

                    If varPreTaxDedRecord.MED Then
                        If varPreTaxDedRecord.TaxMethod <> 2 Then
                            dblMedWages = dblMedWages + Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                        Else
                            If varPreTaxDedRecord.TaxMethod = 2 Then
                                dblMedWages = dblMedWages - Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                            End If
                        End If
                    End If
                    If varPreTaxDedRecord.SWT Then
                        If varPreTaxDedRecord.TaxMethod <> 2 Then
                            dblStateWHWages = dblStateWHWages + Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                        Else
                            If varPreTaxDedRecord.TaxMethod = 2 Then
                                dblStateWHWages = dblStateWHWages - Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                            End If
                        End If
                    End If

                    If varPreTaxDedRecord.SDI Then
                        If varPreTaxDedRecord.TaxMethod <> 2 Then
                            dblStateOtherWages = dblStateOtherWages + Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                        Else
                            If varPreTaxDedRecord.TaxMethod = 2 Then
                                dblStateOtherWages = dblStateOtherWages - Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                            End If
                        End If
                    End If

                    If varPreTaxDedRecord.Local Then
                        If varPreTaxDedRecord.TaxMethod <> 2 Then
                            dblLocalWages = dblLocalWages + Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                        Else
                            If varPreTaxDedRecord.TaxMethod = 2 Then
                                dblLocalWages = dblLocalWages - Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                            End If
                        End If
                    End If

                    If varPreTaxDedRecord.OLocal Then
                        If varPreTaxDedRecord.TaxMethod <> 2 Then
                            dblLcalOtherWages = dblLcalOtherWages + Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                        Else
                            If varPreTaxDedRecord.TaxMethod = 2 Then
                                dblLcalOtherWages = dblLcalOtherWages - Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                            End If
                        End If
                    End If
                End If
            Next
            End Using
        Catch ex As Exception
            ' A bare Throw keeps the original stack trace, so any lookup or conversion error
            ' reaches the caller, and totals already adjusted for earlier rows may be left partly
            ' updated.
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Adds each pay-type row's Value to the wage bases whose flags are set on its pay-type record;
    ''' unlike the pre-tax pass it only ever adds, and it alone fills a SUI base. For example, a
    ''' starting federal base of 0 with an 800 row flagged FWT and a 200 row without that flag ends
    ''' at 800.
    ''' </summary>
    Private Sub CalculateSubWagesForPayType(ByRef dblFedWHWages As Decimal, ByRef dblSSWages As Decimal, ByRef dblMedWages As Decimal, _
                                              ByRef dblStateWHWages As Decimal, ByRef dblStateOtherWages As Decimal, ByRef dblStateSUIWages As Decimal, ByRef dblLocalWages As Decimal, ByRef dblLcalOtherWages As Decimal)
        Try
            Dim intRowIndex As Integer
            Dim strObjId As String
            Using objch As New MyDatabaseContext(g_strConnectionString)

            ' Enhance performance by disabling object tracking
            objch.ObjectTrackingEnabled = False
            strObjId = String.Empty
            ' Reads the pay-type grid from its first non-fixed row, using each row's description
            ' cell as the lookup key against PR_PayType.
            For intRowIndex = C1FlexGrid4.Rows.Fixed To C1FlexGrid4.Rows.Count - 1
                strObjId = C1FlexGrid4.Item(intRowIndex, PR_Id.Description.Index)
                ' This is the same per-row lookup as in the deduction pass; unmatched rows are
                ' skipped and leave both the grid and the totals untouched.
                Dim varPayTypeRecord As Object = objch.PR_PayType.Where(Function(PR_PayType) PR_PayType.IdDescription = strObjId).FirstOrDefault()
                If Not varPayTypeRecord Is Nothing Then
                    ' The matched record's IdDescription is written into the row's PayType cell,
                    ' so each call also changes the grid rather than only returning totals.
                    C1FlexGrid4.Item(intRowIndex, WagePayType.PayType.Index) = varPayTypeRecord.IdDescription
                    If varPayTypeRecord.FWT Then
                        dblFedWHWages = dblFedWHWages + Val(C1FlexGrid4.Item(intRowIndex, WagePayType.Value.Index))
                    End If
                    If varPayTypeRecord.FICA Then
                        dblSSWages = dblSSWages + Val(C1FlexGrid4.Item(intRowIndex, WagePayType.Value.Index))
                    End If
                    If varPayTypeRecord.MED Then
                        dblMedWages = dblMedWages + Val(C1FlexGrid4.Item(intRowIndex, WagePayType.Value.Index))
                    End If
                    If varPayTypeRecord.SWT Then
                        dblStateWHWages = dblStateWHWages + Val(C1FlexGrid4.Item(intRowIndex, WagePayType.Value.Index))
                    End If
                    ' SUI has no counterpart in the pre-tax deduction pass, so this base is driven
                    ' only by pay-type rows.
                    If varPayTypeRecord.SUI Then
                        dblStateSUIWages = dblStateSUIWages + Val(C1FlexGrid4.Item(intRowIndex, WagePayType.Value.Index))
                    End If
                    If varPayTypeRecord.SDI Then
                        dblStateOtherWages = dblStateOtherWages + Val(C1FlexGrid4.Item(intRowIndex, WagePayType.Value.Index))
                    End If
                    If varPayTypeRecord.Local Then
                        dblLocalWages = dblLocalWages + Val(C1FlexGrid4.Item(intRowIndex, WagePayType.Value.Index))
                    End If
                    If varPayTypeRecord.OLocal Then
                        dblLcalOtherWages = dblLcalOtherWages + Val(C1FlexGrid4.Item(intRowIndex, WagePayType.Value.Index))
                    End If
                End If
            Next
            End Using
        Catch ex As Exception
            ' The exception is rethrown unchanged, and rows before the failing one have already
            ' been added to the totals.
            Throw
        End Try
    End Sub

End Class
