Imports C1.Win.C1FlexGrid
Imports WindowsApplication_PR.WindowsApplication_PR
Partial Friend Class PR_NTGEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm
#Region " Windows Form Designer Variables "
#End Region
    ''' <summary>
    ''' Adds each deduction row's Value to the caller's running totals passed ByRef, without
    ''' resetting them first. Callers must pass starting bases, usually gross wages. Each wage base
    ''' changes only when the matching record's Include flag is set.
    ''' </summary>
    Private Sub CalculateSubWagesForPreTaxDed(ByRef dblFedWHWages As Decimal, ByRef dblSSWages As Decimal, ByRef dblMedWages As Decimal, _
                                               ByRef dblStateWHWages As Decimal, ByRef dblStateOtherWages As Decimal, ByRef dblLocalWages As Decimal, ByRef dblLcalOtherWages As Decimal, _
                                               ByRef dblPreTaxType1 As Decimal, ByRef dblPreTaxType2 As Decimal, ByRef dblPreTaxType3 As Decimal)
        Try
            Dim intRowIndex As Integer
            Dim strObjId As String
            Dim objch As MyDatabaseContext
            objch = New MyDatabaseContext(g_strConnectionString)

            ' Enhance performance by disabling object tracking
            objch.ObjectTrackingEnabled = False
            strObjId = String.Empty
            For intRowIndex = C1FlexGrid2.Rows.Fixed To C1FlexGrid2.Rows.Count
                strObjId = C1FlexGrid2.Item(intRowIndex, PR_Id.Description.Index)
                ' Rows are matched to records by the description text in the grid. If several
                ' records share an IdDescription, First uses whichever the query returns first.
                Dim varPreTaxDedRecord As Object = objch.PR_PreTaxDeduction.Where(Function(PR_PreTaxDeduction) PR_PreTaxDeduction.IdDescription = strObjId).First()
                If Not varPreTaxDedRecord Is Nothing Then

                    ' PreTaxDedType 0, 1 and 2 feed the three type totals. Any other value adds to
                    ' no type total, but the row still adjusts the wage bases below.
                    If varPreTaxDedRecord.PreTaxDedType = 0 Then
                        ' Val reads the leading number from the cell text, so a blank or
                        ' non-numeric cell counts as 0 and changes nothing.
                        dblPreTaxType1 = dblPreTaxType1 + Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                    ElseIf varPreTaxDedRecord.PreTaxDedType = 1 Then
                        dblPreTaxType2 = dblPreTaxType2 + Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                    ElseIf varPreTaxDedRecord.PreTaxDedType = 2 Then
                        dblPreTaxType3 = dblPreTaxType3 + Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                    End If
                    If varPreTaxDedRecord.IncludeFedWHWages Then
                        ' A sign setting of 2 subtracts the row's amount; any other value adds it.
                        ' For example, a federal base of 1000 with a 50 row gives 950 when the
                        ' sign is 2 and 1050 otherwise.
                        If varPreTaxDedRecord.FedWHWagesPlusMinus <> 2 Then
                            dblFedWHWages = dblFedWHWages + Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                        Else
                            If varPreTaxDedRecord.FedWHWagesPlusMinus = 2 Then
                                dblFedWHWages = dblFedWHWages - Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                            End If
                        End If
                    End If

                    If varPreTaxDedRecord.IncludeSocSecWages Then
                        If varPreTaxDedRecord.SocSecWagesPlusMinus <> 2 Then
                            dblSSWages = dblSSWages + Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                        Else
                            If varPreTaxDedRecord.SocSecWagesPlusMinus = 2 Then
                                dblSSWages = dblSSWages - Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                            End If
                        End If
                    End If

                    If varPreTaxDedRecord.IncludeMedWage Then
                        If varPreTaxDedRecord.MedWagePlusMinus <> 2 Then
                            dblMedWages = dblMedWages + Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                        Else
                            If varPreTaxDedRecord.MedWagePlusMinus = 2 Then
                                dblMedWages = dblMedWages - Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                            End If
                        End If
                    End If
                    If varPreTaxDedRecord.IncludeStateWHWage Then
                        If varPreTaxDedRecord.StateWHWagePlusMinus <> 2 Then
                            dblStateWHWages = dblStateWHWages + Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                        Else
                            If varPreTaxDedRecord.StateWHWagePlusMinus = 2 Then
                                dblStateWHWages = dblStateWHWages - Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                            End If
                        End If
                    End If

                    If varPreTaxDedRecord.IncludeStateOthWage Then
                        If varPreTaxDedRecord.StateOthWagePlusMinus <> 2 Then
                            dblStateOtherWages = dblStateOtherWages + Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                        Else
                            If varPreTaxDedRecord.StateOthWagePlusMinus = 2 Then
                                dblStateOtherWages = dblStateOtherWages - Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                            End If
                        End If
                    End If

                    If varPreTaxDedRecord.IncludeLocalWage Then
                        If varPreTaxDedRecord.LocalWagePlusMinus <> 2 Then
                            dblLocalWages = dblLocalWages + Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                        Else
                            If varPreTaxDedRecord.LocalWagePlusMinus = 2 Then
                                dblLocalWages = dblLocalWages - Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                            End If
                        End If
                    End If

                    If varPreTaxDedRecord.IncludeLocalOthWage Then
                        If varPreTaxDedRecord.LocalOthWagePlusMinus <> 2 Then
                            dblLcalOtherWages = dblLcalOtherWages + Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                        Else
                            If varPreTaxDedRecord.LocalOthWagePlusMinus = 2 Then
                                dblLcalOtherWages = dblLcalOtherWages - Val(C1FlexGrid2.Item(intRowIndex, PR_Id.Value.Index))
                            End If
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Pay types only ever add to the bases; there is no sign setting as there is for pre-tax
    ''' deductions. This is the only one of the two routines that builds the state SUI base.
    ''' </summary>
    Private Sub CalculateSubWagesForPayType(ByRef dblFedWHWages As Decimal, ByRef dblSSWages As Decimal, ByRef dblMedWages As Decimal, _
                                              ByRef dblStateWHWages As Decimal, ByRef dblStateOtherWages As Decimal, ByRef dblStateSUIWages As Decimal, ByRef dblLocalWages As Decimal, ByRef dblLcalOtherWages As Decimal)
        Try
            Dim intRowIndex As Integer
            Dim strObjId As String
            Dim objch As MyDatabaseContext
            objch = New MyDatabaseContext(g_strConnectionString)

            ' Enhance performance by disabling object tracking
            objch.ObjectTrackingEnabled = False
            strObjId = String.Empty
            ' Only data rows are read; fixed header rows are skipped.
            For intRowIndex = C1FlexGrid4.Rows.Fixed To C1FlexGrid4.Rows.Count - 1
                strObjId = C1FlexGrid4.Item(intRowIndex, PR_Id.Description.Index)
                Dim varPayTypeRecord As Object = objch.PR_PayType.Where(Function(PR_PayType) PR_PayType.IdDescription = strObjId).First()
                If Not varPayTypeRecord Is Nothing Then
                    ' This also writes the matched record's IdDescription into the PayType column,
                    ' so the grid is changed while totals are computed.
                    C1FlexGrid4.Item(intRowIndex, WagePayType.PayType.Index) = varPayTypeRecord.IdDescription
                    If varPayTypeRecord.IncludeFedWHWages Then
                        ' For example, pay rows of 800 and 200 that both include federal wages
                        ' raise the federal base by 1000.
                        dblFedWHWages = dblFedWHWages + Val(C1FlexGrid4.Item(intRowIndex, WagePayType.Value.Index))
                    End If
                    If varPayTypeRecord.IncludeSocSecWages Then
                        dblSSWages = dblSSWages + Val(C1FlexGrid4.Item(intRowIndex, WagePayType.Value.Index))
                    End If
                    If varPayTypeRecord.IncludeMedWage Then
                        dblMedWages = dblMedWages + Val(C1FlexGrid4.Item(intRowIndex, WagePayType.Value.Index))
                    End If
                    If varPayTypeRecord.IncludeStateWHWage Then
                        dblStateWHWages = dblStateWHWages + Val(C1FlexGrid4.Item(intRowIndex, WagePayType.Value.Index))
                    End If
                    If varPayTypeRecord.IncludeStateSUIWage Then
                        dblStateSUIWages = dblStateSUIWages + Val(C1FlexGrid4.Item(intRowIndex, WagePayType.Value.Index))
                    End If
                    If varPayTypeRecord.IncludeStateOthWage Then
                        dblStateOtherWages = dblStateOtherWages + Val(C1FlexGrid4.Item(intRowIndex, WagePayType.Value.Index))
                    End If
                    If varPayTypeRecord.IncludeLocalWage Then
                        dblLocalWages = dblLocalWages + Val(C1FlexGrid4.Item(intRowIndex, WagePayType.Value.Index))
                    End If
                    If varPayTypeRecord.IncludeLocalOthWage Then
                        dblLcalOtherWages = dblLcalOtherWages + Val(C1FlexGrid4.Item(intRowIndex, WagePayType.Value.Index))
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

End Class
