
' Sets up one state's payroll values: a rates grid whose rows depend on g_strState, plus text
' boxes for the state's SUIID, SWTID and, for NV, AuxNumber. On load, the column headers get the
' prior and current year, the saved PR_StateID row fills the text boxes and sets NewStateID, and
' StateMinimumWage can fill blank minimum-wage cells in the grid's last row. PrepareTableForState
' clears the grid and calls one layout builder, which sets intLines, the count of data rows that
' AddNewRates later reads back. On OK the ID row is inserted or updated according to NewStateID,
' the grid rows are saved as PR_StateTaxes rows for the state and g_Year, follow-ups run for OR
' and NJ, and the form closes.
Partial Friend Class PR_StateRatesLimitsSetup
    ''' <summary>
    ''' Number of data rows added by the layout builder that ran last. AddNewRates loops from 1 to
    ''' this value, so it must match the rows on screen; a value larger than the grid's data rows
    ''' would index past the last row.
    ''' </summary>
    Dim intLines As Integer
    ''' <summary>
    ''' Stays True unless StateIdRetrieveInfomation finds a saved PR_StateID row. ActOk_Click reads
    ''' it to choose between inserting a new ID row and updating the existing one.
    ''' </summary>
    Dim NewStateID As Boolean = True
    ''' <summary>
    ''' Chooses which date AddNewRates stamps (CreateDate when True, ChangedDate when False). When
    ''' it is False, the state's saved rates for the year are also deleted before the new rows are
    ''' submitted.
    ''' </summary>
    Dim NewStateRates As Boolean = True
    ''' <summary>
    ''' The state tab's state by its postal code ("CA"): the screen picks the state's table, and
    ''' keeps its rates and IDs, under the code, the form the entries and the tax forms read.
    ''' </summary>
    Private ReadOnly g_strState As String = GetStateCode(Utility.g_strState)

    ''' <summary>
    ''' Rebuilds the grid's data rows for the current state. Each builder adds rows to an emptied
    ''' grid and sets intLines, so this method must run before any builder and before AddNewRates
    ''' reads the rows.
    ''' </summary>
    Private Sub PrepareTableForState()

        ' Keeps only the header row so the builder's Rows.Add starts at row 1. Without this, a
        ' second call would append a second layout below the first, and the row indexes the
        ' builders write to would be wrong.
        C1FlexGrid1.Rows.Count = 1
        ' Right-aligns the prior-year column (3) only. Column 4 keeps the grid's default
        ' alignment.
        C1FlexGrid1.Cols(3).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
        ' Each listed state has its own layout. Any code not listed falls through to the generic
        ' MU layout.
        Select Case g_strState
            Case "CA" : CA_RatesTable()
            Case "AK" : AK_RatesTable()
            Case "AL" : AL_RatesTable()
            Case "AZ" : AZ_RatesTable()
            Case "DC" : DC_RatesTable()
            Case "GA" : GA_RatesTable()
            Case "HI" : HI_RatesTable()
            Case "IA" : IA_RatesTable()
            Case "ID" : ID_RatesTable()
            Case "IL" : IL_RatesTable()
            Case "KY" : KY_RatesTable()
            Case "MA" : MA_RatesTable()
            Case "ME" : ME_RatesTable()
            Case "MI" : MI_RatesTable()
            Case "MN" : MN_RatesTable()
            Case "MS" : MS_RatesTable()
            Case "MT" : MT_RatesTable()
            Case "NJ" : NJ_RatesTable()
            Case "NM" : NM_RatesTable()
            Case "NV" : NV_RatesTable()
            Case "NY" : NY_RatesTable()
            Case "OH" : OH_RatesTable()
            ' Oregon uses the 11-row layout with its added text rows, not the 8-row OR_RatesTable.
            Case "OR" : OR_NewRatesTable()
            Case "PA" : PA_RatesTable()
            Case "RI" : RI_RatesTable()
            Case "SC" : SC_RatesTable()
            Case "SD" : SD_RatesTable()
            Case "TX" : TX_RatesTable()
            Case "WA" : WA_RatesTable()

            ' Arkansas and Connecticut share the two-row layout, which has no Name_1 or Name_3
            ' rows.
            Case "AR", "CT" : GU_PR_RatesTable()
            Case Else : MU_RatesTable()
        End Select
    End Sub


#Region "Rates Table"


    ''' <summary>
    ''' Pattern shared by the builders: add intLines rows, write each row's number as text in column
    ''' 1 (AddNewRates saves it as PosID), put a resource label in column 2, and place Name_5 in
    ''' column 4 on one row. The rows here are Name_1, Name_2, Name_3, Name_4 and the Name_63 row
    ''' last.
    ''' </summary>
    Private Sub AK_RatesTable()
        intLines = 5
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            ' Str puts a leading space before a positive number, so row 3 holds " 3"; AddNewRates
            ' turns this back into the byte 3 with CByte.
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_2
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(4, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        ' Name_63 is the last row here. StateMinimumWage looks for this label only in the grid's
        ' last row.
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Same five-row shape as AK, with Name_3 second and Name_6 third in place of Name_2 and
    ''' Name_3.
    ''' </summary>
    Private Sub AL_RatesTable()
        intLines = 5
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_6
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(4, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Six rows: Name_64 and Name_7 are added around the Name_4 row, and Name_63 moves to row 6.
    ''' </summary>
    Private Sub AZ_RatesTable()
        intLines = 6
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_64
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(4, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_7
        C1FlexGrid1(6, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Five rows, with Name_9 as the second row.
    ''' </summary>
    Private Sub DC_RatesTable()
        intLines = 5
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_9
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(4, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Seven rows. California is the only layout here that also fills current-year rates in column
    ''' 4, and it does so for specific values of g_Year.
    ''' </summary>
    Private Sub CA_RatesTable()

        intLines = 7
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next

        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_10
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_11
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_12

        C1FlexGrid1(6, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        ' Only years 2027 and 2026 get column 4 values. For any other g_Year, rows 2 to 5 keep
        ' whatever column 4 already holds; after the reset in PrepareTableForState that is empty,
        ' and an empty cell is saved as rate 0.
        Select Case g_Year
            Case 2027
                C1FlexGrid1(2, 4) = "7.0"
                C1FlexGrid1(3, 4) = "0.25"
                C1FlexGrid1(4, 4) = "0.1"
                C1FlexGrid1(5, 4) = "0.1"
            Case 2026
                C1FlexGrid1(2, 4) = "6.8"
                C1FlexGrid1(3, 4) = "0.25"
                C1FlexGrid1(4, 4) = "0.1"
                C1FlexGrid1(5, 4) = "0.1"
        End Select
        ' The Name_4 row is row 6 here, so Name_5 goes into row 6 of column 4. Row 7 holds
        ' Name_63, which keeps it as the last row.
        C1FlexGrid1(6, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(7, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Five rows, with Name_8 as the third row.
    ''' </summary>
    Private Sub GA_RatesTable()
        intLines = 5
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next

        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_8
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(4, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_63

    End Sub

    ''' <summary>
    ''' Two rows only: the default-rate row with Name_5 in column 4, and the Name_63 row.
    ''' AddNewRates therefore saves PosID 1 and 2 for AR and CT.
    ''' </summary>
    Private Sub GU_PR_RatesTable()
        intLines = 2
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_4 'default rate
        C1FlexGrid1(1, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Seven rows, like CA but with Name_13 and Name_14 and no year-specific column 4 values.
    ''' </summary>
    Private Sub HI_RatesTable()

        intLines = 7
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next

        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_13
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_11
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_14


        C1FlexGrid1(6, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(6, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(7, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Six rows. The Name_4 row is row 5, so Name_5 goes into row 5 of column 4.
    ''' </summary>
    Private Sub IA_RatesTable()
        intLines = 6
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_15
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_16
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(5, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(6, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Six rows. Name_17 comes after the Name_4 row, and Name_63 is row 6.
    ''' </summary>
    Private Sub ID_RatesTable()
        intLines = 6
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_8
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(4, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_17
        C1FlexGrid1(6, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Five rows, with Name_18 as the second row.
    ''' </summary>
    Private Sub IL_RatesTable()
        intLines = 5
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_18
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(4, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub


    ''' <summary>
    ''' Five rows, with Name_19 as the second row.
    ''' </summary>
    Private Sub KY_RatesTable()
        intLines = 5
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_19
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(4, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Ten rows. Name_66, Name_67 and Name_68 sit between the Name_4 row and the Name_63 row, which
    ''' stays last at row 10.
    ''' </summary>
    Private Sub MA_RatesTable()
        intLines = 10
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_21
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_22
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_23
        C1FlexGrid1(6, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(6, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(7, 2) = My.Resources.PR_StateRatesAndLimits_Name_66

        C1FlexGrid1(8, 2) = My.Resources.PR_StateRatesAndLimits_Name_67
        C1FlexGrid1(9, 2) = My.Resources.PR_StateRatesAndLimits_Name_68

        C1FlexGrid1(10, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub


    ''' <summary>
    ''' Ten rows. The Name_63 row is row 6, and rows 7 to 10 hold bracket text in column 2 only. The
    ''' last row is therefore not Name_63, so StateMinimumWage makes no change for this layout.
    ''' </summary>
    Private Sub ME_RatesTable()
        intLines = 10
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_24
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_8
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(5, 4) = My.Resources.PR_StateRatesAndLimits_Name_5

        C1FlexGrid1(6, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
        ' These bracket rows have nothing in column 4 unless something fills it later, so
        ' AddNewRates saves them with rate 0 and PosID 7 to 10.
        C1FlexGrid1(7, 2) = "0.0, 0 to 23,150"
        C1FlexGrid1(8, 2) = "3.5, 23,150.01 to 54,700"
        C1FlexGrid1(9, 2) = "5.0, 54,700.01 to 89,050"
        C1FlexGrid1(10, 2) = "6.75 on $ more than 89,050.01"
    End Sub

    ''' <summary>
    ''' Five rows. The Name_4 row is row 3, and Name_60 is the fourth row.
    ''' </summary>
    Private Sub MI_RatesTable()
        intLines = 5
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(3, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_60
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Eight rows. Name_61 and Name_62 sit between the Name_4 row and the Name_63 row at row 8.
    ''' </summary>
    Private Sub MN_RatesTable()
        intLines = 8
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_25
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_26
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(5, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(6, 2) = My.Resources.PR_StateRatesAndLimits_Name_61
        C1FlexGrid1(7, 2) = My.Resources.PR_StateRatesAndLimits_Name_62
        C1FlexGrid1(8, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Five rows, with Name_27 as the second row.
    ''' </summary>
    Private Sub MS_RatesTable()
        intLines = 5
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_27
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(4, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Seven rows. Name_29 and Name_30 sit before the Name_4 row at row 6.
    ''' </summary>
    Private Sub MT_RatesTable()
        intLines = 7
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_28
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_29
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_30
        C1FlexGrid1(6, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(6, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(7, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Fifteen rows, the largest layout. It starts with Name_3 rather than Name_1, and rows 5 to 14
    ''' hold Name_51 to Name_59 and Name_69 before Name_63.
    ''' </summary>
    Private Sub NJ_RatesTable()
        intLines = 15
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_49
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_50
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(4, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_51
        C1FlexGrid1(6, 2) = My.Resources.PR_StateRatesAndLimits_Name_52
        C1FlexGrid1(7, 2) = My.Resources.PR_StateRatesAndLimits_Name_53
        C1FlexGrid1(8, 2) = My.Resources.PR_StateRatesAndLimits_Name_54
        C1FlexGrid1(9, 2) = My.Resources.PR_StateRatesAndLimits_Name_55
        C1FlexGrid1(10, 2) = My.Resources.PR_StateRatesAndLimits_Name_56
        C1FlexGrid1(11, 2) = My.Resources.PR_StateRatesAndLimits_Name_57
        C1FlexGrid1(12, 2) = My.Resources.PR_StateRatesAndLimits_Name_58
        C1FlexGrid1(13, 2) = My.Resources.PR_StateRatesAndLimits_Name_59
        C1FlexGrid1(14, 2) = My.Resources.PR_StateRatesAndLimits_Name_69
        C1FlexGrid1(15, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Six rows, with Name_31 and Name_32 before the Name_4 row at row 5.
    ''' </summary>
    Private Sub NM_RatesTable()
        intLines = 6
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_31
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_32
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(5, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(6, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Six rows, with Name_33 and Name_34 before the Name_4 row at row 5.
    ''' </summary>
    Private Sub NV_RatesTable()
        intLines = 6
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_33
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_34
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(5, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(6, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Seven rows, with Name_35 second and Name_11 and Name_36 before the Name_4 row at row 6.
    ''' </summary>
    Private Sub NY_RatesTable()
        intLines = 7
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next

        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_35
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_11
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_36

        C1FlexGrid1(6, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(6, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(7, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Seven rows. Name_5 is placed on row 6 (Name_39), not on the Name_4 row at row 5.
    ''' </summary>
    Private Sub OH_RatesTable()
        intLines = 7
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_37

        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_38
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(6, 2) = My.Resources.PR_StateRatesAndLimits_Name_39
        C1FlexGrid1(6, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(7, 2) = My.Resources.PR_StateRatesAndLimits_Name_63

    End Sub


    ''' <summary>
    ''' Eight-row Oregon layout. PrepareTableForState calls OR_NewRatesTable for Oregon instead.
    ''' </summary>
    Private Sub OR_RatesTable()


        intLines = 8
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_40
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_41
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_42
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_43
        C1FlexGrid1(6, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(6, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(7, 2) = My.Resources.PR_StateRatesAndLimits_Name_65
        C1FlexGrid1(8, 2) = My.Resources.PR_StateRatesAndLimits_Name_63

    End Sub
    ''' <summary>
    ''' Same first eight rows as OR_RatesTable, then three rows of reference text in column 2.
    ''' Because those text rows come after Name_63, the last row is not Name_63 and StateMinimumWage
    ''' makes no change for Oregon.
    ''' </summary>
    Private Sub OR_NewRatesTable()


        intLines = 11
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_40
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_41
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_42
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_43
        C1FlexGrid1(6, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(6, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(7, 2) = My.Resources.PR_StateRatesAndLimits_Name_65
        C1FlexGrid1(8, 2) = My.Resources.PR_StateRatesAndLimits_Name_63

        ' A single cell holding a multi-line string. Rows 9 to 11 carry only column 2 text, so
        ' AddNewRates saves them with rate 0 unless column 4 is filled.
        C1FlexGrid1(9, 2) = "0 - $9,999 : 0.00
$10,000 - $39,999: 13.76 for over $10,000
$40,000 - $79,999: 55.52 + 6.32% for over $40,000
$80,000 - $124,999: $298.08 + 8.25% for over $80,000
$125,000 - $249,999: $667.58 + 9.875% for over $125,000
$250,000 and More: $1,911.58 + 9.9% for over $250,000"

        C1FlexGrid1(10, 2) = "* Job Training Rate Reduction Components of 2002 Law:

    Employer UI Cost     Training Surcharge    Net Rebate
Rate                        (Rebate).              to Employer (Annual Revenue)

.0200% 0.0675% (0.05%)   $30.2 million
.0400% 0.0675% (0.03%)   $18.1 million
.0600% 0.0675% (0.01%)    $6.0 million
.0630% 0.0675% (0.00%)        zero
1.100% (0.0675%)      0.0325%    $47.5 million
1.200% (0.0675%)      0.0325%     $4.9 million"

        C1FlexGrid1(11, 2) = "For comparison:  the affected rates consisted of past-year's 1.0% and lower, 1.6% and lower, 1.7% and lower, and 1.800% for all the rest. (2003)
For 2002 purposes the affected rates consisted of the former 1.0% and lower, 1.7% and lower, 2.5% and lower, and 2.6% and lower for all the rest.  "

    End Sub

    ''' <summary>
    ''' Five rows, with Name_44 as the third row.
    ''' </summary>
    Private Sub PA_RatesTable()
        intLines = 5
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_44
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(4, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Eight rows. Name_46 sits between the Name_4 row at row 6 and the Name_63 row.
    ''' </summary>
    Private Sub RI_RatesTable()
        intLines = 8
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_45
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_11
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_12
        C1FlexGrid1(6, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(6, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(7, 2) = My.Resources.PR_StateRatesAndLimits_Name_46
        C1FlexGrid1(8, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Six rows, with Name_47 second and Name_8 fourth.
    ''' </summary>
    Private Sub SC_RatesTable()
        intLines = 6
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_47
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_8
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(5, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(6, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Five rows, with Name_48 as the third row.
    ''' </summary>
    Private Sub SD_RatesTable()
        intLines = 5
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_48
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(4, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Five rows, with Name_20 as the second row.
    ''' </summary>
    Private Sub TX_RatesTable()
        intLines = 5
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_20
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(4, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(5, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Four rows and the only layout here without a Name_4 row, so no cell in column 4 is set.
    ''' </summary>
    Private Sub WA_RatesTable()
        intLines = 4
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_21
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

    ''' <summary>
    ''' Generic four-row layout for any state code not listed in PrepareTableForState.
    ''' </summary>
    Private Sub MU_RatesTable()
        intLines = 4
        C1FlexGrid1.Rows.Add(intLines)
        For i As Integer = 1 To intLines
            C1FlexGrid1(i, 1) = Str(i)
        Next
        C1FlexGrid1(1, 2) = My.Resources.PR_StateRatesAndLimits_Name_1
        C1FlexGrid1(2, 2) = My.Resources.PR_StateRatesAndLimits_Name_3
        C1FlexGrid1(3, 2) = My.Resources.PR_StateRatesAndLimits_Name_4
        C1FlexGrid1(3, 4) = My.Resources.PR_StateRatesAndLimits_Name_5
        C1FlexGrid1(4, 2) = My.Resources.PR_StateRatesAndLimits_Name_63
    End Sub

#End Region

    ''' <summary>
    ''' Fills the minimum-wage cells of the grid's last row when that row's label is Name_63. Column
    ''' 3 gets the prior year's value and column 4 the current year's, matching the headers set in
    ''' the Load handler.
    ''' </summary>
    Private Sub StateMinimumWage()
        Dim State As String = g_strState
        Dim strMinimumYear As String = String.Empty
        Dim strRateType As String = String.Empty
        Dim intIndex As Integer

        ' The last row is used because the builders put the Name_63 row last. If the grid holds
        ' only its header row, intIndex is 0 and the header's column 2 is read instead.
        intIndex = C1FlexGrid1.Rows.Count - 1
        strRateType = C1FlexGrid1(intIndex, 2)

        ' The prior year is derived from g_Year; for example, g_Year 2026 gives "2025" for column
        ' 3.
        strMinimumYear = (Val(g_Year) - 1).ToString()
        Select Case strRateType
            Case My.Resources.PR_StateRatesAndLimits_Name_63

                ' The comparison is made loosely, so an empty cell counts as 0 and gets filled. A
                ' cell that already holds a nonzero value is kept.
                If C1FlexGrid1(intIndex, 3) = 0 Then
                    C1FlexGrid1(intIndex, 3) = GetMinimumWage(strMinimumYear, g_strState)
                End If
                If C1FlexGrid1(intIndex, 4) = 0 Then
                    C1FlexGrid1(intIndex, 4) = GetMinimumWage(g_Year, g_strState)
                End If


        End Select

    End Sub

    ''' <summary>
    ''' Draws the running row number in the last fixed column for each data row.
    ''' </summary>
    Private Sub C1FlexGrid_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles C1FlexGrid1.OwnerDrawCell
        If e.Row >= C1FlexGrid1.Rows.Fixed And e.Col = C1FlexGrid1.Cols.Fixed - 1 Then

            ' Converts the grid row to a 1-based data row number; with one fixed row, grid row 3
            ' shows "3".
            Dim r As Integer = e.Row - C1FlexGrid1.Rows.Fixed + 1
            e.Text = r.ToString()
        End If
    End Sub

    ''' <summary>
    ''' Loads the state's saved ID row into the text boxes. It also clears NewStateID when a row is
    ''' found, which is what makes OK update instead of insert.
    ''' </summary>
    Private Sub StateIdRetrieveInfomation()
        Dim State As String = g_strState

        ' Cleared first, so the boxes are blank when no saved row is found.
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        Try

            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is turned off because this context only reads. UpdateStateID opens its own
            ' tracked context to write.
            db.ObjectTrackingEnabled = False
            Dim PR_StateIDResult = From PR_StateID In db.PR_StateID Where PR_StateID.StateCode.Equals(State) Select PR_StateID
            ' When no row matches the state, First throws. The empty Catch absorbs it, so the
            ' boxes stay blank and NewStateID stays True.
            Dim ModifyPRStateIDResults As PR_StateID = PR_StateIDResult.First()

            If Not ModifyPRStateIDResults Is Nothing Then
                TextBox1.Text = ModifyPRStateIDResults.SUIID
                TextBox2.Text = ModifyPRStateIDResults.SWTID

                ' Only Nevada shows the AuxNumber. Appending "" turns a null value into an empty
                ' string.
                If g_strState = "NV" Then TextBox3.Text = ModifyPRStateIDResults.AuxNumber & ""

                NewStateID = False

            End If

        Catch ex As Exception

        End Try

    End Sub


    '-------------------------------------------------------------------------------
    Private Sub PR_StateRatesLimitsSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' The header row gets the prior year in column 3 and the current year in column 4; for
        ' example, g_Year 2026 gives 2025 and 2026.
        Me.VisualStyle = g_ProgramVisualStyle
        C1FlexGrid1(0, 3) = Val(g_Year - 1).ToString
        C1FlexGrid1(0, 4) = g_Year.ToString

        ' TextBox3 holds Nevada's AuxNumber and is enabled only for NV.
        If g_strState = "NV" Then TextBox3.Enabled = True

        ' StateMinimumWage runs last because it reads the grid's last row, so the rows have to
        ' exist by then.
        StateIdRetrieveInfomation()
        StateRatesRetrieveInfomationFromDB()
        StateMinimumWage()

    End Sub

    ''' <summary>
    ''' Closes without saving anything.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves in a fixed order: ID row, then rates, then the OR or NJ follow-up. Each step reports
    ''' its own errors, so the form still closes after a failed step.
    ''' </summary>
    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        If NewStateID = True Then
            AddNewStateID()
        Else
            UpdateStateID()
        End If

        ' Existing rates are replaced, not edited in place. AddNewRates marks every saved row for
        ' this state and year for deletion and submits that together with the new rows.
        AddNewRates()

        ' Only Oregon and Nevada-style extras are handled per state here: OR and NJ each get an
        ' extra step after the rates are saved.
        Select Case g_strState
            Case "OR"
                StateOR_CheckSTTInformation()
            Case "NJ"
                StateNJ_State_Unemploymet_Information()
        End Select

        Me.Close()
    End Sub

    '-------------------------------------
    'Add new rates
    '------------------------------------
    Private Sub AddNewRates()
        ' One context collects every insert and, when needed, the delete of the old rows. A single
        ' SubmitChanges then writes them all.
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Rows are read by index from 1 to intLines, so the grid must still hold the layout the
        ' builder made.
        For i As Integer = 1 To intLines
            Dim rate As New PR_StateTaxes

            rate.State = g_strState
            rate.Year = g_Year
            ' Every saved row is flagged Percent = True, whatever the row holds.
            rate.Percent = True
            If NewStateRates = True Then
                rate.CreateDate = Date.Today
            Else
                rate.ChangedDate = Date.Today
            End If

            ' Column 1 holds the row number as text (" 3" from Str), and CByte turns it into the
            ' PosID byte 3.
            rate.PosID = CByte((C1FlexGrid1(i, 1)).ToString)

            ' An empty cell becomes rate 0. Otherwise Val reads the leading number from the text,
            ' so "0.25" gives 0.25 and text without a leading number gives 0.
            If C1FlexGrid1(i, 4) Is Nothing = False Then
                rate.Rate = Val((C1FlexGrid1(i, 4)).ToString)
            Else
                rate.Rate = 0
            End If
            db.PR_StateTaxes.InsertOnSubmit(rate)
        Next

        'Submit the changes to the database. 
        Try
            ' The delete query runs against the database, so it finds only previously saved rows
            ' and not the inserts still pending in this context.
            If NewStateRates = False Then DeleteStateRates(db)
            db.SubmitChanges()

        Catch ex As Exception
            ' One message covers a failure in either the delete query or the submit.
            MsgBox(My.Resources.PR_Class_Status_Table_SQLMessage + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    ''' <summary>
    ''' Inserts the state's first PR_StateID row from the text boxes, stamped with today's
    ''' CreateDate.
    ''' </summary>
    Private Sub AddNewStateID()


        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim ID As New PR_StateID
            ID.StateCode = g_strState
            ' Appending "" makes sure a String is stored.
            ID.SUIID = TextBox1.Text & ""
            ID.SWTID = TextBox2.Text & ""
            ID.CreateDate = Date.Today

            '----Nevada's Special Auxilliary Number
            If g_strState = "NV" Then ID.AuxNumber = TextBox3.Text & ""

            ' Nothing is written until SubmitChanges. A failure there goes to the message box, and
            ' the form still closes afterwards.
            db.PR_StateID.InsertOnSubmit(ID)
            db.SubmitChanges()

        Catch ex As Exception
            MsgBox(My.Resources.PR_StateRatesLimitsSetup_SUTA_SQLMessage & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        End Try


    End Sub

    ''' <summary>
    ''' Rewrites SUIID, SWTID and, for Nevada, AuxNumber on the saved ID row, and stamps
    ''' ChangedDate.
    ''' </summary>
    Private Sub UpdateStateID()
        Dim State As String = g_strState

        Try

            ' This context keeps object tracking on, because SubmitChanges can only write changes
            ' it has tracked.
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim PR_StateIDResult = From PR_StateID In db.PR_StateID Where PR_StateID.StateCode.Equals(State) Select PR_StateID
            ' If the row has gone since load, First throws and the Catch shows the message.
            Dim ModifyPRStateIDResults As PR_StateID = PR_StateIDResult.First()

            ModifyPRStateIDResults.SUIID = TextBox1.Text & ""
            ModifyPRStateIDResults.SWTID = TextBox2.Text & ""

            ModifyPRStateIDResults.ChangedDate = Date.Today

            '----Nevada's Special Auxilliary Number
            If g_strState = "NV" Then ModifyPRStateIDResults.AuxNumber = TextBox3.Text & ""
            ' Writes only the changed columns of the tracked row.
            db.SubmitChanges()

        Catch ex As Exception
            MsgBox(My.Resources.PR_StateRatesLimitsSetup_Rate_SQLMessage & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    '----------------------------------------------------
    'Delete Rates
    '-----------------------------------------------------
    Private Sub DeleteStateRates(ByVal db As MyDatabaseContext)

        ' Local copies of the state and year are used in the query that selects the rows to
        ' delete.
        Dim state As String = g_strState
        Dim year As Integer = g_Year


        ' Selects every saved row for this state and year, whatever its PosID, so rows left over
        ' from a longer earlier layout are removed too.
        Dim DeleteRates = From PR_StateTaxes In db.PR_StateTaxes Where (PR_StateTaxes.State = state) And (PR_StateTaxes.Year = year) Select PR_StateTaxes

        ' Each row is only marked for deletion here; nothing is removed until the caller's
        ' SubmitChanges, which also inserts the new rows.
        For Each del In DeleteRates
            db.PR_StateTaxes.DeleteOnSubmit(del)
        Next
    End Sub

End Class
