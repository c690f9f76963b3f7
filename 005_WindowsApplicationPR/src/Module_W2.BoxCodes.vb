' Fills W-2 box fields on an EmployeeW2Info record and maps state codes to display names. The Box
' 12 and Box 14 helpers put an upper-cased code and a two-decimal amount into the first of four
' slots whose code is still Nothing. AddNewState fills the record's two state slots first. After
' that it sets blnAUX and totals later states in three parallel arrays, which the caller keeps
' between calls. Those arrays share indexes, so entry i of the wages and taxes arrays always
' belongs to arrStates(i).
Partial Module Module_W2

#Region "W2 Box 15"
    ''' <summary>
    ''' Matching is case-sensitive, so "ar" falls to Case Else and comes back as "AR" rather than
    ''' "Arkansas"; any unlisted code is returned upper-cased.
    ''' </summary>
    Private Function GetStateSDIDescription(ByVal strCode As String) As String
        Dim strDescription As String = String.Empty
        Select Case strCode
            Case Is = "AR"
                strDescription = "Arkansas"
            Case Is = "CT"
                strDescription = "Connecticut"
            Case Is = "DE"
                strDescription = "Delaware"
            Case Is = "GA"
                strDescription = "Georgia"
            Case Is = "KY"
                strDescription = "Kentucky"
            Case Is = "NJ"
                strDescription = "New Jersey"
            Case Is = "NY"
                strDescription = "New York"
            Case Is = "OR"
                strDescription = "Oregon"
            Case Is = "PA"
                strDescription = "Pennsylvania"
            Case Is = "RI"
                strDescription = "Rhode Island"
            Case Is = "WA"
                strDescription = "Washington"
            Case Is = "WV"
                strDescription = "West Virginia"
            Case Else
                strDescription = strCode.ToUpper
        End Select
        Return strDescription
    End Function
#End Region

#Region "W2 Box 12"
    ''' <summary>
    ''' Slots are tried in the order A, B, C, D. The IsNothing test means a slot holding an empty
    ''' string still counts as taken. When all four are filled, the call changes nothing. The amount
    ''' is stored as FormatNumber text rounded to two places, so 1234.5 becomes "1,234.50" under US
    ''' regional settings.
    ''' </summary>
    Friend Sub AddNewCodeForBox12(ByRef myEmployeeW2Info As EmployeeW2Info, ByVal strCode As String, ByVal decAmount As Decimal)
        If IsNothing(myEmployeeW2Info.Box12_Code_A) = True Then
            myEmployeeW2Info.Box12_Code_A = strCode.ToUpper
            myEmployeeW2Info.Box12_A = FormatNumber(decAmount, 2)
        ElseIf IsNothing(myEmployeeW2Info.Box12_Code_B) = True Then
            myEmployeeW2Info.Box12_Code_B = strCode.ToUpper
            myEmployeeW2Info.Box12_B = FormatNumber(decAmount, 2)
        ElseIf IsNothing(myEmployeeW2Info.Box12_Code_C) = True Then
            myEmployeeW2Info.Box12_Code_C = strCode.ToUpper
            myEmployeeW2Info.Box12_C = FormatNumber(decAmount, 2)
        ElseIf IsNothing(myEmployeeW2Info.Box12_Code_D) = True Then
            myEmployeeW2Info.Box12_Code_D = strCode.ToUpper
            myEmployeeW2Info.Box12_D = FormatNumber(decAmount, 2)
        End If
    End Sub
#End Region

#Region "W2 Box 14"
    ''' <summary>
    ''' Works the same way as Box 12, over slots 1 to 4.
    ''' </summary>
    Friend Sub AddNewCodeForBox14(ByRef myEmployeeW2Info As EmployeeW2Info, ByVal strCode As String, ByVal decAmount As Decimal, Optional strOHSDTCode As String = "")
        If IsNothing(myEmployeeW2Info.Box14_Code_1) = True Then
            myEmployeeW2Info.Box14_Code_1 = strCode.ToUpper
            myEmployeeW2Info.Box14_1 = FormatNumber(decAmount, 2)
        ElseIf IsNothing(myEmployeeW2Info.Box14_Code_2) = True Then
            myEmployeeW2Info.Box14_Code_2 = strCode.ToUpper
            myEmployeeW2Info.Box14_2 = FormatNumber(decAmount, 2)
        ElseIf IsNothing(myEmployeeW2Info.Box14_Code_3) = True Then
            myEmployeeW2Info.Box14_Code_3 = strCode.ToUpper
            myEmployeeW2Info.Box14_3 = FormatNumber(decAmount, 2)
        ElseIf IsNothing(myEmployeeW2Info.Box14_Code_4) = True Then
            myEmployeeW2Info.Box14_Code_4 = strCode.ToUpper
            myEmployeeW2Info.Box14_4 = FormatNumber(decAmount, 2)
        End If
    End Sub
#End Region

#Region "Add New State"
    Friend Sub AddNewState(ByRef myEmployeeW2Info As EmployeeW2Info, ByRef arrStates() As String, ByRef arrWages() As Decimal, ByRef arrTaxes() As Decimal, _
                           ByVal strCode As String, ByVal decAmount As Decimal, _
                           Optional ByVal blnWages As Boolean = True)

        ' The first two states go into the record whatever blnWages says, and the amount always
        ' lands in the Box16 field. Each call then returns, so the arrays are left untouched.
        If IsNothing(myEmployeeW2Info.Box15_1_State) = True Then
            myEmployeeW2Info.Box15_1_State = strCode.ToUpper
            myEmployeeW2Info.Box16_1_Amount = FormatNumber(decAmount, 2)
            Return
        ElseIf IsNothing(myEmployeeW2Info.Box15_2_State) = True Then
            myEmployeeW2Info.Box15_2_State = strCode.ToUpper
            myEmployeeW2Info.Box16_2_Amount = FormatNumber(decAmount, 2)
            Return
        End If

        ' From the third state onward, states live only in the arrays, stored with their code as
        ' passed and not upper-cased.
        myEmployeeW2Info.blnAUX = True

        ' A one-element array with an empty slot 0 is taken as the starting list. ReDim to index 0 keeps its length and
        ' value, slot 0 gets this code, and the amount is added to what that slot already holds.
        If arrStates.Length = 1 AndAlso String.IsNullOrEmpty(arrStates(0)) Then
            ReDim Preserve arrStates(0)
            ReDim Preserve arrWages(0)
            ReDim Preserve arrTaxes(0)
            arrStates(0) = strCode
            If blnWages = True Then
                ' The amount is formatted to two decimals, and the text is converted back to
                ' Decimal before it is added.
                arrWages(0) += FormatNumber(decAmount, 2)
                Return
            End If
            arrTaxes(0) += FormatNumber(decAmount, 2)
            Return
        End If

        Dim blnNew As Boolean = True
        Dim idx As Integer
        ' A linear, case-sensitive search, so "oh" and "OH" become separate entries. The first
        ' match takes the amount, into wages or taxes by blnWages.
        For idx = 0 To arrStates.Length - 1
            If arrStates(idx) = strCode Then
                If blnWages = True Then
                    arrWages(idx) += FormatNumber(decAmount, 2)
                Else
                    arrTaxes(idx) += FormatNumber(decAmount, 2)
                End If
                blnNew = False
                Exit For
            End If
        Next

        ' All three arrays grow together by one. For example, length 3 becomes length 4, and the
        ' new state sits at index 3 with wages and taxes starting from 0 before the amount is
        ' added.
        If blnNew = True Then
            Dim intCount As Integer = arrStates.Length
            ReDim Preserve arrStates(intCount)
            ReDim Preserve arrWages(intCount)
            ReDim Preserve arrTaxes(intCount)
            arrStates(intCount) = strCode
            If blnWages = True Then
                arrWages(intCount) += FormatNumber(decAmount, 2)
            Else
                arrTaxes(intCount) += FormatNumber(decAmount, 2)
            End If
        End If

    End Sub
#End Region

End Module
