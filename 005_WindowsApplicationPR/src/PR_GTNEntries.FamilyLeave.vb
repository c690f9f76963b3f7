' Computes a capped family-leave deduction for one of several states and writes it into a payroll
' entry grid. Each routine gets a deduction ID, a rate in percent and an annual cap, multiplies
' the subject wages by the rate, and trims the result so the year-to-date amount from
' RetrieveDeductionAmount plus this amount does not pass the cap. The cap is hard-coded per year,
' read from state setup, or derived from the FICA wage maximum. The NY, CT, ME and CO routines
' update or append rows in C1FlexGrid3, while the NJ routine appends to C1FlexGrid5. Nothing is
' written when the ID is zero or the trimmed amount is not positive.
Imports C1.Win.C1FlexGrid
Imports NewDALTest
Imports AMERDLL
Imports System.Data.SqlServerCe
Imports System.Math
Imports System.Security
Partial Class PR_GTNEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Uses a fixed dollar cap and rate chosen by year, applied directly to the subject wages.
    ''' </summary>
    Private Sub CalculateNewYorkFamilyLeave(ByVal dblFMLSubjectWages As Double, ByVal EmployeeID As Integer, ByVal strYear As String)

        Dim intRow As Integer
        Dim intNewRow As Integer
        Dim bolInsert As Boolean = True
        Dim ID As Long = 0
        Dim dblAmt As Double
        Dim dblFMLLimit As Double
        Dim dblFMLRate As Double
        Dim dblPreviousDeduction As Double

        Dim dblYear As Double

        intNewRow = 0

        bolInsert = True

        'get ID
        Call Module_NY.GetNY_IDForFML(ID)
        ' A zero ID means no deduction is set up, so the grid is left untouched.
        If ID <> 0 Then

            ' Years of 2028 and later skip this block, leaving the limit and rate at zero, so the
            ' amount computes to zero and no row is written.
            If Val(strYear) < 2028 Then

                dblYear = Val(strYear)

                If dblYear = 2027 Then
                    dblFMLLimit = 451.81
                    dblFMLRate = 0.452
                ElseIf dblYear = 2026 Then
                    dblFMLLimit = 411.91
                    dblFMLRate = 0.432
                ElseIf dblYear = 2025 Then
                    dblFMLLimit = 354.53
                    dblFMLRate = 0.388
                ElseIf dblYear = 2024 Then
                    dblFMLLimit = 333.25
                    dblFMLRate = 0.373
                ElseIf dblYear = 2023 Then
                    dblFMLLimit = 399.43
                    dblFMLRate = 0.455
                ElseIf dblYear = 2022 Then
                    dblFMLLimit = 423.71
                    dblFMLRate = 0.511
                ElseIf dblYear = 2021 Then
                    dblFMLLimit = 385.34
                    dblFMLRate = 0.511
                ElseIf dblYear = 2020 Then
                    dblFMLLimit = 196.72
                    dblFMLRate = 0.27
                Else
                    ' Reached by any year below 2020, including a non-numeric year, for which Val
                    ' returns 0.
                    dblFMLLimit = 107.97
                    dblFMLRate = 0.153
                End If

            End If

            ' The rate is a percent and the amount is rounded to cents before the cap check; for
            ' 2025, wages of 1000.00 give 1000 * 0.388 / 100 = 3.88.
            dblAmt = FormatNumber(dblFMLSubjectWages * dblFMLRate / 100, 2)

            ' Year-to-date amount already deducted under this ID, used to keep the running total
            ' within the cap.
            dblPreviousDeduction = RetrieveDeductionAmount(strYear, EmployeeID, ID, "PLACEHOLDER")

            'check for limits
            If dblFMLLimit >= dblPreviousDeduction + dblAmt Then

            ElseIf dblFMLLimit > dblPreviousDeduction Then

                ' Only the room left under the cap is taken; for 2025 with 352.00 already
                ' deducted, 352.00 + 3.88 = 355.88 exceeds 354.53, so the amount becomes 2.53.
                dblAmt = FormatNumber(dblFMLLimit - dblPreviousDeduction, 2)

            Else

                ' The cap is already reached or passed, so nothing more is deducted.
                dblAmt = 0

            End If

            'insert the row
            If dblAmt > 0 Then

                ' check if already used
                For intRow = C1FlexGrid3.Rows.Fixed To C1FlexGrid3.Rows.Count - 1

                    ' Matches by substring of the displayed text in column 0; the loop does not
                    ' exit early, so every matching row gets the new amount.
                    If C1FlexGrid3.GetDataDisplay(intRow, 0).Contains(g_str_NY_PFL) Then

                        bolInsert = False
                        C1FlexGrid3.Item(intRow, 1) = FormatNumber(dblAmt, 2)

                    End If

                Next

                ' No existing row matched, so a new row is appended with the ID in column 0 and
                ' the amount in column 1.
                If bolInsert = True Then

                    C1FlexGrid3.Rows.Add()
                    intNewRow = C1FlexGrid3.Rows.Count - 1
                    C1FlexGrid3.Item(intNewRow, 0) = ID
                    C1FlexGrid3.Item(intNewRow, 1) = FormatNumber(dblAmt, 2)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Reads the cap and rate from state setup and converts the wage limit into a dollar cap before
    ''' trimming.
    ''' </summary>
    Private Sub CalculateNewJerseyFamilyLeave(ByVal dblFMLSubjectWages As Double, ByVal EmployeeID As Integer, ByVal strYear As String)

        Dim ID As Long = 0
        Dim X As Integer
        Dim dblAmt As Double
        Dim dblPreviousDeduction As Double
        Dim bolInsert As Boolean = True
        Dim intCounter As Integer
        Dim dblFMLLimit As Decimal
        Dim dblSDIRate As Double


        ' Setup column 14 gives a wage limit, not a dollar amount; it becomes a dollar cap further
        ' down.
        dblFMLLimit = GetStateSetupInfo(strYear, g_strState, 14) ' SDI wage limit
        dblSDIRate = GetStateSetupInfo(strYear, g_strState, 13) 'sdi rate, also applied as the fml rate
        intCounter = 0
        bolInsert = True

        'get ID
        ID = RetrieveNJ_DescriptionID(g_str_NJ_PFL)

        If ID <> 0 Then

            ' Here dblAmt holds the dollar cap, the wage limit times the rate percent; for example
            ' a 100000 limit at 0.5 gives 500.00.
            dblAmt = FormatNumber((dblFMLLimit * dblSDIRate / 100), 2)

            ' check if we need to adjust the total SDI (paid by the employer) wage 
            dblFMLSubjectWages = FormatNumber(dblFMLSubjectWages * dblSDIRate / 100, 2)
            ' From here dblFMLSubjectWages holds this period's deduction rather than wages, and it
            ' is the value trimmed against the cap.
            dblPreviousDeduction = RetrieveDeductionAmount(strYear, EmployeeID, ID, "")

            'check for limits
            If dblAmt >= dblPreviousDeduction + dblFMLSubjectWages Then

            ElseIf dblAmt > dblPreviousDeduction Then

                dblFMLSubjectWages = FormatNumber((dblAmt - dblPreviousDeduction), 2)

            Else

                dblFMLSubjectWages = 0

            End If

            ' No existing rows are scanned, so each call with a positive amount appends a new row,
            ' storing the ID in column 5, the amount in column 6 and g_str_NJ_FLI in column 7.
            If dblFMLSubjectWages > 0 Then

                C1FlexGrid5.Rows.Add()
                X = C1FlexGrid5.Rows.Count - 1
                C1FlexGrid5.Item(X, 5) = ID
                C1FlexGrid5.Item(X, 6) = FormatNumber(dblFMLSubjectWages, 2)
                C1FlexGrid5.Item(X, 7) = g_str_NJ_FLI

            End If

        End If

    End Sub

    ''' <summary>
    ''' Applies a fixed 0.5 percent rate, capped at that same rate applied to the FICA wage maximum
    ''' for the year.
    ''' </summary>
    Private Sub CalculateConnecticutFamilyLeave(ByVal dblFMLSubjectWages As Double, ByVal EmployeeID As Integer, ByVal strYear As String)

        Dim ID As Long = 0
        Dim intRow As Integer
        Dim dblAmt As Double
        Dim dblFMLLimit As Decimal
        Dim dblFMLRate As Double
        Dim dblPreviousDeduction As Double
        Dim intNewRow As Integer
        Dim bolInsert As Boolean = True

        ' The dollar cap is computed below as this wage maximum times 0.5 percent; a 100000
        ' maximum gives 500.00.
        dblFMLLimit = GetMaxLimitInformation(enumTypeMaxWages.Max_FICA, strYear, "")
        dblFMLRate = 0.5
        intNewRow = 0
        bolInsert = True

        'get ID
        Call Module_CT.GetCT_IDForPFML(ID)
        If ID <> 0 Then

            dblAmt = FormatNumber((dblFMLLimit * dblFMLRate / 100), 2)

            ' check if we need to adjust the total SDI (paid by the employer) wage 
            dblFMLSubjectWages = FormatNumber(dblFMLSubjectWages * dblFMLRate / 100, 2)
            ' As in the NJ routine, dblAmt holds the cap and dblFMLSubjectWages holds this
            ' period's deduction from here on.
            dblPreviousDeduction = RetrieveDeductionAmount(strYear, EmployeeID, ID, "")

            'check for limits
            If dblAmt >= dblPreviousDeduction + dblFMLSubjectWages Then

            ElseIf dblAmt > dblPreviousDeduction Then

                ' For example, with a 500.00 cap, 495.00 already deducted and 10.00 computed, only
                ' 5.00 is taken.
                dblFMLSubjectWages = FormatNumber(dblAmt - dblPreviousDeduction, 2)

            Else

                dblFMLSubjectWages = 0

            End If

            'insert the row
            If dblFMLSubjectWages > 0 Then

                ' check if already used
                For intRow = C1FlexGrid3.Rows.Fixed To C1FlexGrid3.Rows.Count - 1
                    ' Every row whose displayed column 0 contains the label is updated, and no new
                    ' row is added afterwards.
                    If C1FlexGrid3.GetDataDisplay(intRow, 0).Contains(g_str_CT_PFML) Then

                        bolInsert = False
                        C1FlexGrid3.Item(intRow, 1) = FormatNumber(dblFMLSubjectWages, 2)

                    End If
                Next

                If bolInsert = True Then

                    C1FlexGrid3.Rows.Add()
                    intNewRow = C1FlexGrid3.Rows.Count - 1
                    C1FlexGrid3.Item(intNewRow, 0) = ID
                    C1FlexGrid3.Item(intNewRow, 1) = FormatNumber(dblFMLSubjectWages, 2)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Same cap-and-trim flow as the Connecticut routine, but with the rate read from state tax
    ''' data.
    ''' </summary>
    Private Sub CalculateMaineFamilyLeave(ByVal dblFMLSubjectWages As Double, ByVal EmployeeID As Integer, ByVal strYear As String)

        Dim intRow As Integer
        Dim dblAmt As Double
        Dim dblFMLLimit As Decimal
        Dim dblFMLRate As Double
        Dim ID As Long = 0
        Dim dblPreviousDeduction As Double
        Dim intNewRow As Integer
        Dim bolInsert As Boolean = True

        dblFMLLimit = GetMaxLimitInformation(enumTypeMaxWages.Max_FICA, strYear, "")
        intNewRow = 0
        bolInsert = True

        'get ID
        Call Module_ME.GetME_IDForPFML(ID)
        If ID <> 0 Then

            ' The rate is read with g_strState and g_Year, not the strYear argument, and is
            ' rounded to two decimals before it is used.
            dblFMLRate = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 9), 2)

            dblAmt = FormatNumber((dblFMLLimit * dblFMLRate / 100), 2)

            ' check if we need to adjust the total SDI (paid by the employer) wage 
            dblFMLSubjectWages = FormatNumber(dblFMLSubjectWages * dblFMLRate / 100, 2)
            ' Year-to-date amount under this ID; a cap already reached yields zero and no grid
            ' change.
            dblPreviousDeduction = RetrieveDeductionAmount(strYear, EmployeeID, ID, "")

            'check for limits
            If dblAmt >= dblPreviousDeduction + dblFMLSubjectWages Then

            ElseIf dblAmt > dblPreviousDeduction Then

                dblFMLSubjectWages = FormatNumber(dblAmt - dblPreviousDeduction, 2)

            Else

                dblFMLSubjectWages = 0

            End If

            'insert the row
            If dblFMLSubjectWages > 0 Then

                ' check if already used
                For intRow = C1FlexGrid3.Rows.Fixed To C1FlexGrid3.Rows.Count - 1
                    ' Matching rows are overwritten in place, so running the calculation again
                    ' does not add duplicate rows.
                    If C1FlexGrid3.GetDataDisplay(intRow, 0).Contains(g_str_ME_PFML) Then

                        bolInsert = False
                        C1FlexGrid3.Item(intRow, 1) = FormatNumber(dblFMLSubjectWages, 2)

                    End If
                Next

                If bolInsert = True Then

                    C1FlexGrid3.Rows.Add()
                    intNewRow = C1FlexGrid3.Rows.Count - 1
                    C1FlexGrid3.Item(intNewRow, 0) = ID
                    C1FlexGrid3.Item(intNewRow, 1) = FormatNumber(dblFMLSubjectWages, 2)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Uses a hard-coded cap and rate for two year bands, applied to the subject wages as in the
    ''' New York routine.
    ''' </summary>
    Private Sub CalculateColoradoFamilyLeave(ByVal dblFMLSubjectWages As Double, ByVal EmployeeID As Integer, ByVal strYear As String)

        Dim intRow As Integer
        Dim intNewRow As Integer
        Dim bolInsert As Boolean = True
        Dim ID As Long = 0
        Dim dblAmt As Double
        Dim dblFMLLimit As Double
        Dim dblFMLRate As Double
        Dim dblPreviousDeduction As Double


        intNewRow = 0
        bolInsert = True

        'get ID
        Call Module_CO.GetCO_IDForFML(ID)
        If ID <> 0 Then

            ' Years after 2025 use the first pair, 2023 through 2025 the second, and earlier years
            ' fall through to zero.
            If Val(strYear) > 2025 Then

                dblFMLLimit = 811.8
                dblFMLRate = 0.44

            ElseIf Val(strYear) > 2022 Then

                dblFMLLimit = 720.9
                dblFMLRate = 0.45

            Else

                ' With a zero rate the computed amount is zero, so for a non-negative prior
                ' deduction no row is written.
                dblFMLLimit = 0
                dblFMLRate = 0

            End If

            dblAmt = FormatNumber(dblFMLSubjectWages * dblFMLRate / 100, 2)

            dblPreviousDeduction = RetrieveDeductionAmount(strYear, EmployeeID, ID, "PLACEHOLDER")

            'check for limits
            If dblFMLLimit >= dblPreviousDeduction + dblAmt Then

            ElseIf dblFMLLimit > dblPreviousDeduction Then

                ' For example, in 2024 with 2000.00 wages (9.00 at 0.45 percent) and 715.00
                ' already deducted, the total 724.00 exceeds 720.90, so 5.90 is taken.
                dblAmt = FormatNumber(dblFMLLimit - dblPreviousDeduction, 2)

            Else
                dblAmt = 0

            End If

            'insert the row
            If dblAmt > 0 Then

                ' check if already used
                For intRow = C1FlexGrid3.Rows.Fixed To C1FlexGrid3.Rows.Count - 1

                    ' Updates every row whose displayed column 0 contains g_str_CO_PFML and sets
                    ' the flag that stops a new row being appended.
                    If C1FlexGrid3.GetDataDisplay(intRow, 0).Contains(g_str_CO_PFML) Then
                        bolInsert = False
                        C1FlexGrid3.Item(intRow, 1) = FormatNumber(dblAmt, 2)

                    End If

                Next

                ' No existing row matched, so a new row is appended with the ID in column 0 and
                ' the amount in column 1.
                If bolInsert = True Then

                    C1FlexGrid3.Rows.Add()
                    intNewRow = C1FlexGrid3.Rows.Count - 1
                    C1FlexGrid3.Item(intNewRow, 0) = ID
                    C1FlexGrid3.Item(intNewRow, 1) = FormatNumber(dblAmt, 2)

                End If

            End If

        End If

    End Sub

End Class
