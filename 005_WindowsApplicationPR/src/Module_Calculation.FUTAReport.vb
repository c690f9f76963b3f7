' For one employee and calendar year, adds up the amounts on that employee's non-void checks of
' type 2 into two ByRef totals, dblTemp1 and dblTemp2. Each pay line is checked against either the
' pay-type table or the pre-tax deduction table, chosen by its PayType flag. That table's FUTA
' flag then decides which total the amount goes to.
Imports C1.C1Report
Imports C1.C1Excel
Imports C1.C1Pdf
Imports System.Data
Imports System.Data.Linq.SqlClient
Imports System.Globalization.CultureInfo
Imports System.Data.SqlClient

Partial Module Module_Calculation


    '04/22/2020
    Friend Sub GetFUTAReportInformation(ByVal lngID As Long, ByVal strYear As String, ByRef dblTemp1 As Decimal, ByRef dblTemp2 As Decimal)
        Try
            ' Both totals are reset first, so the caller's variables hold only this call's sums.
            dblTemp1 = 0
            dblTemp2 = 0

            Dim db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False

            Dim CheckTypes As Object = Nothing


            ' Each check is joined to its pay-information rows through PostID, so one check can
            ' add several amounts.
            Dim PR_CheckRegister = (From c In db.Main_CheckRegister
                                    Join p In db.PR_PayInformation
                                On c.Id Equals p.PostID
                                    Where c.IdEmployee.Equals(lngID) AndAlso CType(c.CheckDate, Date).Year = CDbl(strYear) AndAlso Not c.CheckVoid AndAlso c.CheckType.Equals(2)
                                    Select p.TotalAmount, p.TaxMethod, p.PayType, p.IdDescription).ToList

            ' Both lookup tables are loaded whole, once, so the loop matches descriptions in
            ' memory instead of querying once per row.
            Dim PR_PayTypes = (From PT In db.PR_PayType
                               Select PT.IdDescription, PT.FUTA).ToList

            Dim PR_PreTaxDeduction = (From PT In db.PR_PreTaxDeduction
                               Select PT.IdDescription, PT.FUTA).ToList

            For CountTemp1 As Integer = 0 To PR_CheckRegister.Count - 1

                With PR_CheckRegister(CountTemp1)


                    If .PayType Then
                        ' Lines with PayType set look up the pay-type table; only the first
                        ' match's FUTA flag is used.
                        CheckTypes = PR_PayTypes.Where(Function(C) C.IdDescription = CType(.IdDescription, Long)).ToList
                        ' A line whose description has no match adds to neither total.
                        If CheckTypes.Count = 0 Then Continue For
                        If CheckTypes(0).FUTA Then
                            dblTemp1 += .TotalAmount
                        Else
                            dblTemp2 += .TotalAmount

                        End If
                    Else

                        CheckTypes = PR_PreTaxDeduction.Where(Function(C) C.IdDescription = CType(.IdDescription, Long)).ToList
                        If CheckTypes.Count = 0 Then Continue For
                        ' With TaxMethod 2 the FUTA flag is read the other way round: a
                        ' FUTA-flagged deduction of 100 goes to dblTemp2, not dblTemp1.
                        If (.TaxMethod = 2) Then
                            If Not CheckTypes(0).FUTA Then
                                dblTemp1 += .TotalAmount
                            Else
                                dblTemp2 += .TotalAmount

                            End If
                        Else
                            If CheckTypes(0).FUTA Then
                                dblTemp1 += .TotalAmount
                            Else
                                dblTemp2 += .TotalAmount

                            End If

                        End If

                    End If

                End With

            Next

        Catch ex As Exception

        End Try

    End Sub


End Module
