' Adds up the tax deposit amounts paid in a date window for one tax year and one tax subject. The
' function opens a data context with tracking off and joins check register rows to tax information
' rows on PostID. It keeps check type 3 within the window, then matches each row's description id
' against the deposit types chosen by taxType. Most state-level subjects also require the row's
' State to equal strState. The context is released in Finally however the function exits.
Imports WELSANOR.WindowsApplication_PR
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlServerCe
Imports C1.Win.C1Input
Imports C1.Win.C1Command
Imports C1.Win.C1Report
Imports System.Reflection

Partial Module Module_Calculation


#Region "Filter PR_TaxDeducWage"
    ''' <summary>
    ''' Sums TaxAmount of deposit checks (CheckType 3) dated from datFirstDay to datLastDay
    ''' inclusive whose tax Year equals intYear. Only the deposit descriptions that belong to
    ''' taxType are counted. Any error is shown and returns 0.
    ''' </summary>
    Friend Function GetTaxesDepositPaidByMonth(intYear As Integer,
                           datFirstDay As Date,
                           datLastDay As Date,
                            taxType As PR_Subject,
                           Optional strState As String = "",
                           Optional lngState_PFL_ID As Long = 0) As Decimal
        ' Created before the Try so Finally can dispose it; if the constructor throws, the
        ' exception reaches the caller instead of being shown in a message box.
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Turn off object tracking for faster query performance!
        db.ObjectTrackingEnabled = False
        Dim result As Decimal = 0
        ' Declared without a type, so query and row are Object and members such as row.Year are
        ' bound late at run time.
        Dim query
        Dim row
        query = Nothing

        Try
            ' Add filters to the query
            query = (From checkRow In db.Main_CheckRegister
                     Join taxInfor In db.PR_TaxInformation On taxInfor.PostID Equals checkRow.Id
                     Where checkRow.CheckDate >= datFirstDay _
                     And checkRow.CheckDate <= datLastDay _
                     AndAlso checkRow.CheckType.Equals(3)
                     Order By checkRow.CheckDate
                     Select taxInfor.IdDescription, taxInfor.TaxAmount, taxInfor.Year, taxInfor.State)
            If Not query Is Nothing Then
                For Each row In query
                    ' The year is tested here in memory rather than in the query, so the Year
                    ' stored on the tax record decides inclusion: a deposit dated in the window
                    ' but recorded for another year is skipped.
                    If row.Year = intYear Then
                        Select Case taxType

                            ' Federal withholding counts both the paper and the electronic
                            ' description and ignores State.
                            Case PR_Subject.tbl_PR_StandardTaxWithHold
                                If row.IdDescription = PR_TaxDepositTypeDefault._Federal_Tax Or
                                    row.IdDescription = PR_TaxDepositTypeDefault._Federal_Electronic_Deposit Then
                                    result += row.TaxAmount
                                End If

                            Case PR_Subject.tbl_PR_S_FUTA
                                If row.IdDescription = PR_TaxDepositTypeDefault._FUTA Or
                                    row.IdDescription = PR_TaxDepositTypeDefault._FUTA_Electronic_Deposit Then
                                    result += row.TaxAmount
                                End If

                            ' Only the single FICA description counts; no electronic variant is
                            ' tested.
                            Case PR_Subject.tbl_PR_S_FICA ' Social Security
                                If row.IdDescription = PR_TaxDepositTypeDefault._FICA Then
                                    result += row.TaxAmount
                                End If

                            Case PR_Subject.tbl_PR_S_State
                                ' The row's State must equal strState, so a call that leaves
                                ' strState at its empty default matches no named state.
                                If row.State = strState AndAlso Not IsNothing(row.State) AndAlso row.State = strState Then
                                    If row.IdDescription = PR_TaxDepositTypeDefault._State_Withholding Or
                                    row.IdDescription = PR_TaxDepositTypeDefault._State_Electronic_Deposit Then
                                        result += row.TaxAmount
                                    End If

                                End If

                            ' This and the following state-level cases share one pattern: the
                            ' state must match, then one description id decides.
                            Case PR_Subject.tbl_PR_S_SUI
                                If Not IsNothing(row.State) AndAlso row.State = strState Then
                                    If row.IdDescription = PR_TaxDepositTypeDefault._SUI Then
                                        result += row.TaxAmount
                                    End If
                                End If
                            Case PR_Subject.tbl_PR_S_Other
                                If Not IsNothing(row.State) AndAlso row.State = strState Then
                                    If row.IdDescription = PR_TaxDepositTypeDefault._State_Other Then
                                        result += row.TaxAmount
                                    End If
                                End If

                            Case PR_Subject.tbl_PR_S_Local
                                If Not IsNothing(row.State) AndAlso row.State = strState Then
                                    If row.IdDescription = PR_TaxDepositTypeDefault._State_Local Then
                                        result += row.TaxAmount
                                    End If
                                End If

                            Case PR_Subject.tbl_PR_S_OtherLocal
                                If Not IsNothing(row.State) AndAlso row.State = strState Then
                                    If row.IdDescription = PR_TaxDepositTypeDefault._State_OtherLocal Then
                                        result += row.TaxAmount
                                    End If
                                End If
                            Case PR_Subject.tbl_PR_S_OtherEmploymentTax
                                If Not IsNothing(row.State) AndAlso row.State = strState Then
                                    If row.IdDescription = PR_TaxDepositTypeDefault._OtherEmploymentTax Then
                                        result += row.TaxAmount
                                    End If
                                End If

                            ' Agricultural ignores State, like the federal subjects.
                            Case PR_Subject.tbl_PR_S_Agricultural
                                If row.IdDescription = PR_TaxDepositTypeDefault._Agricultural Then
                                    result += row.TaxAmount
                                End If
                            Case PR_Subject.tbl_PR_S_FamLeaveTax
                                If Not IsNothing(row.State) AndAlso row.State = strState Then
                                    ' lngState_PFL_ID is passed ByVal, so the looked-up id is kept
                                    ' only for the rest of this loop and is not returned. It is
                                    ' fetched only when a row of the matching state is reached,
                                    ' and at most once per call.
                                    If lngState_PFL_ID = 0 Then
                                        lngState_PFL_ID = RetrieveStateFamilyLeaveTaxID()
                                    End If
                                    ' For example, with taxType FUTA, rows of FUTA 100, FUTA
                                    ' electronic 50 and Federal 200 in the right year return 150.
                                    If row.IdDescription = lngState_PFL_ID Then
                                        result += row.TaxAmount
                                    End If

                                End If
                        End Select
                    End If
                Next
            End If
            Return result
        Catch ex As Exception
            ' Shown, not thrown: VA_6 calls this from its Load with no handler.
            MsgBox(ex.Message)
            ' An error returns 0, which the caller cannot tell apart from a month with no
            ' deposits.
            Return 0
        Finally
            ' Runs after the Return value has been computed, on success and on error alike.
            db.Dispose()
        End Try
    End Function

#End Region


End Module
