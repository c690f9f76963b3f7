' Totals the tax deposits recorded for one year across a span of quarters, for one tax subject
' and, for state-level subjects, one state. GetTaxesDepositPaid reads every PR_TaxInformation row
' of the year through a read-only database context. It adds a row's TaxAmount when its
' IdDescription is a deposit type of the chosen subject and its Quarter lies between the quarters
' of the two dates. State-level subjects also need a non-null State that IsSameState pairs with
' strState. Any failure shows a message and yields 0.
Imports System.Data.Linq.SqlClient

Partial Module Module_Calculation

    ''' <summary>
    ''' intYear alone chooses the year; the two dates only supply quarters, so their day and year
    ''' parts are ignored. strState is read only by the state-level subjects, and lngState_PFL_ID
    ''' only by State_Family_Leave.
    ''' </summary>
    Friend Function GetTaxesDepositPaid(intYear As Integer, datFirstDay As Date, datLastDay As Date, taxType As PR_Subject, Optional strState As String = "", Optional lngState_PFL_ID As Long = 0) As Decimal
        Dim decDepositPaid As Decimal = 0

        Dim db As New MyDatabaseContext(g_strConnectionString)
        Dim cls As Object = Nothing

        ' With object tracking off, LINQ to SQL keeps no change-tracking state for the rows read,
        ' which is enough because nothing is written back.
        db.ObjectTrackingEnabled = False

        ' Example: datFirstDay in February gives quarter 1 and datLastDay in August gives quarter
        ' 3, so rows with Quarter 1, 2 or 3 count. If the first quarter is later than the second,
        ' no row passes the range test and the total is 0.
        Dim intQuarter1 As Integer = DatePart(DateInterval.Quarter, datFirstDay)
        Dim intQuarter2 As Integer = DatePart(DateInterval.Quarter, datLastDay)

        Try

            ' The query is deferred and runs when the For Each enumerates it, so a database error
            ' is raised inside the loop and caught below. Because cls is typed Object, recitem's
            ' members are resolved at run time.
            cls = (From tips In db.PR_TaxInformation
                   Where tips.Year = intYear
                   Select New With {Key .IdDescription = tips.IdDescription _
                , Key .TaxAmount = tips.TaxAmount, Key .Quarter = tips.Quarter, tips.State})

            If cls IsNot Nothing Then
                For Each recitem In cls
                    ' Only the Case for taxType is applied to each row; a subject with no Case
                    ' here adds nothing, so the result is 0.
                    Select Case taxType
                        Case PR_Subject.All
                            ' All sums only the federal tax deposits, regular and electronic;
                            ' state-level deposits are not included.
                            If recitem.IdDescription = PR_TaxDepositTypeDefault._Federal_Tax Or recitem.IdDescription = PR_TaxDepositTypeDefault._Federal_Electronic_Deposit Then
                                If recitem.Quarter >= intQuarter1 And recitem.Quarter <= intQuarter2 Then
                                    decDepositPaid += recitem.TaxAmount
                                End If
                            End If
                        Case PR_Subject.FUTA
                            If recitem.IdDescription = PR_TaxDepositTypeDefault._FUTA Or recitem.IdDescription = PR_TaxDepositTypeDefault._FUTA_Electronic_Deposit Then
                                If recitem.Quarter >= intQuarter1 And recitem.Quarter <= intQuarter2 Then
                                    decDepositPaid += recitem.TaxAmount
                                End If
                            End If
                        Case PR_Subject.FICA
                            If recitem.IdDescription = PR_TaxDepositTypeDefault._FICA Then
                                If recitem.Quarter >= intQuarter1 And recitem.Quarter <= intQuarter2 Then
                                    decDepositPaid += recitem.TaxAmount
                                End If
                            End If
                        Case PR_Subject.State_Withholding
                            ' State is checked for Nothing before it is compared with strState. The deposit
                            ' screen keeps the state's code and a form may ask by its name: either matches
                            ' (an empty strState matches no state's deposit).
                            If Not IsNothing(recitem.State) AndAlso IsSameState(strState, recitem.State) Then
                                ' Both regular and electronic state withholding deposits count
                                ' toward the same total.
                                If recitem.IdDescription = PR_TaxDepositTypeDefault._State_Withholding Or recitem.IdDescription = PR_TaxDepositTypeDefault._State_Electronic_Deposit Then
                                    If recitem.Quarter >= intQuarter1 And recitem.Quarter <= intQuarter2 Then
                                        decDepositPaid += recitem.TaxAmount
                                    End If
                                End If
                            End If
                        Case PR_Subject.State_Unemployment
                            If Not IsNothing(recitem.State) AndAlso IsSameState(strState, recitem.State) Then
                                If recitem.IdDescription = PR_TaxDepositTypeDefault._SUI Then
                                    If recitem.Quarter >= intQuarter1 And recitem.Quarter <= intQuarter2 Then
                                        decDepositPaid += recitem.TaxAmount
                                    End If
                                End If
                            End If
                        Case PR_Subject.State_Other  'MISCSIT, MISCSUI, PFML, 
                            If Not IsNothing(recitem.State) AndAlso IsSameState(strState, recitem.State) Then
                                If recitem.IdDescription = PR_TaxDepositTypeDefault._State_Other Then
                                    If recitem.Quarter >= intQuarter1 And recitem.Quarter <= intQuarter2 Then
                                        decDepositPaid += recitem.TaxAmount
                                    End If
                                End If
                            End If
                        Case PR_Subject.State_Local
                            If Not IsNothing(recitem.State) AndAlso IsSameState(strState, recitem.State) Then
                                If recitem.IdDescription = PR_TaxDepositTypeDefault._State_Local Then
                                    If recitem.Quarter >= intQuarter1 And recitem.Quarter <= intQuarter2 Then
                                        decDepositPaid += recitem.TaxAmount
                                    End If
                                End If
                            End If
                        Case PR_Subject.State_OtherLocal
                            If Not IsNothing(recitem.State) AndAlso IsSameState(strState, recitem.State) Then
                                If recitem.IdDescription = PR_TaxDepositTypeDefault._State_OtherLocal Then
                                    If recitem.Quarter >= intQuarter1 And recitem.Quarter <= intQuarter2 Then
                                        decDepositPaid += recitem.TaxAmount
                                    End If
                                End If
                            End If
                        Case PR_Subject.Other_Employment_Tax
                            If Not IsNothing(recitem.State) AndAlso IsSameState(strState, recitem.State) Then
                                If recitem.IdDescription = PR_TaxDepositTypeDefault._OtherEmploymentTax Then
                                    If recitem.Quarter >= intQuarter1 And recitem.Quarter <= intQuarter2 Then
                                        decDepositPaid += recitem.TaxAmount
                                    End If
                                End If
                            End If
                        ' Neither quarter nor state is tested here, so every agricultural deposit
                        ' of intYear counts whatever dates or state are passed.
                        Case PR_Subject.Agricultural_Tax
                            If recitem.IdDescription = PR_TaxDepositTypeDefault._Agricultural Then
                                decDepositPaid += recitem.TaxAmount
                            End If
                        Case PR_Subject.State_Family_Leave
                            If Not IsNothing(recitem.State) AndAlso IsSameState(strState, recitem.State) Then
                                ' A caller passing 0 leaves the lookup to the first row whose
                                ' state matches; the parameter is then overwritten, so later rows
                                ' reuse the retrieved ID instead of looking it up again, unless
                                ' the lookup itself returned 0.
                                If lngState_PFL_ID = 0 Then lngState_PFL_ID = RetrieveStateFamilyLeaveTaxID()

                                ' The family leave deposit type is matched against an ID number
                                ' obtained at run time, not against a fixed
                                ' PR_TaxDepositTypeDefault member.
                                If recitem.IdDescription = lngState_PFL_ID Then
                                    If recitem.Quarter >= intQuarter1 And recitem.Quarter <= intQuarter2 Then
                                        decDepositPaid += recitem.TaxAmount
                                    End If
                                End If
                            End If
                    End Select
                Next
            End If

            ' With no matching rows the sum stays at its starting value of 0, the same value
            ' returned on failure.
            Return decDepositPaid

        Catch ex As Exception
            ' Any exception during the query or the loop is shown, and 0 is returned. It is not
            ' thrown: several return screens call this from their Load with no handler.
            MsgBox(ex.Message)
            Return 0
        End Try

    End Function

End Module
