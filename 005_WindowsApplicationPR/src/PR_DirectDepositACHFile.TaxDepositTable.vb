' Fills the second grid on the payroll direct deposit form with the tax deposit lines whose check
' date falls between the two date editors. It reads tax records with their check register, payee
' and description, and groups them by PostID. Within each group, codes 27 to 30, 38 and 39 each
' get their own row. The two NY codes for the state and the two for the city are each merged into
' one combined row per group, whose amount column holds their sum. All work runs in one method,
' which clears the grid first.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Command
Imports C1.Win.C1Input
Imports System.ComponentModel
Partial Class PR_DirectDepositACHFile
    Inherits C1.Win.C1Ribbon.C1RibbonForm


    Private Sub FillInTaxDepositTable()

        ' Cutting the row count to 1 drops every data row but keeps row 0. Row 0 is never a data
        ' row, so 0 can mark "no combined row yet" in the two index variables.
        C1FlexGrid2.Rows.Count = 1
        Dim bln_EnterTitle As Boolean = False

        ' Each variable holds the grid row of the current group's combined NYC or NYS line, or 0
        ' before that line exists.
        Dim row_NYCTitle As Integer
        Dim row_NYSTitle As Integer = 0
        row_NYCTitle = 0

        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
            ' The query only runs when the loop below walks it, so any database or date conversion
            ' error is raised there and caught below.
            Dim dt_Check = (From p In db.PR_TaxInformation
                            Where p.Main_CheckRegister.CheckDate >= C1DateEdit2.Text _
                                And p.Main_CheckRegister.CheckDate <= C1DateEdit3.Text
                            Order By p.Main_CheckRegister.CheckDate Descending, p.IdDescription
                            Group By PostID = p.PostID Into Group
                            Select PostID, CheckGroup = Group)

            Me.Cursor = Cursors.Default

            For Each GR In dt_Check
                ' Both indexes are reset for each PostID group. Each group can therefore get at
                ' most one NYS and one NYC combined row, and amounts never merge across groups.
                row_NYSTitle = 0
                row_NYCTitle = 0
                For Each C In GR.CheckGroup
                    Select Case C.IdDescription
                        ' These codes are not merged: every record adds its own row using the
                        ' stored description, and the state column is left blank.
                        Case 27 To 30, 38, 39 ' NYC Taxes
                            C1FlexGrid2.AddItem("")
                            C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 1) = 0
                            C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 2) = C.Main_CheckRegister.CheckDate
                            C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 3) = C.Main_CheckRegister.CheckNumber & ""
                            C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 4) = C.PR_TaxDepositPayeeInformation.PayeeName & ""
                            C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 5) = C.PR_Descriptions.Description
                            C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 6) = C.Year
                            C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 7) = C.Quarter
                            C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 8) = ""
                            C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 9) = C.TaxAmount
                            C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 10) = C.IdDescription

                        ' Records for codes 31 to 34 are skipped unless State is "NY".
                        Case 31, 32 'NYS Taxes
                            If C.State = "NY" Then
                                ' The first NY 31 or 32 record in a group creates the combined
                                ' row, and later ones add to it. For example, a 31 of 100 and then
                                ' a 32 of 40 give column 9 = 140, column 11 = 100 and column 12 =
                                ' 40.
                                If row_NYSTitle = 0 Then
                                    C1FlexGrid2.AddItem("")
                                    C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 1) = 0
                                    C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 2) = C.Main_CheckRegister.CheckDate
                                    C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 3) = C.Main_CheckRegister.CheckNumber & ""
                                    C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 4) = C.PR_TaxDepositPayeeInformation.PayeeName & ""
                                    C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 5) = "NY Combined PIT & UBT"
                                    C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 6) = C.Year
                                    C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 7) = C.Quarter
                                    C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 8) = C.State
                                    C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 9) = C.TaxAmount
                                    C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 10) = C.IdDescription

                                    ' Code 31 goes to column 11 and the other code to column 12,
                                    ' so the two parts stay visible beside the total in column 9.
                                    If C.IdDescription = 31 Then
                                        C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 11) = C.TaxAmount
                                    Else
                                        C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 12) = C.TaxAmount
                                    End If

                                    row_NYSTitle = C1FlexGrid2.Rows.Count - 1
                                Else
                                    ' The running total in column 9 uses the cell's current value,
                                    ' so it depends on the first record having written a number
                                    ' there.
                                    C1FlexGrid2(row_NYSTitle, 9) = C1FlexGrid2(row_NYSTitle, 9) + C.TaxAmount

                                    If C.IdDescription = 31 Then
                                        ' These columns are assigned, not added. A second record
                                        ' with the same code in one group replaces the earlier
                                        ' value, while column 9 still sums both.
                                        C1FlexGrid2(row_NYSTitle, 11) = C.TaxAmount
                                    Else
                                        C1FlexGrid2(row_NYSTitle, 12) = C.TaxAmount
                                    End If

                                End If
                            End If
                        ' This follows the NYS case, using codes 33 and 34 and the NYC
                        ' description. Code 33 goes to column 11 and code 34 to column 12.
                        Case 33, 34 'NYC Taxes
                            If C.State = "NY" Then
                                If row_NYCTitle = 0 Then
                                    C1FlexGrid2.AddItem("")
                                    C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 1) = 0
                                    C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 2) = C.Main_CheckRegister.CheckDate
                                    C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 3) = C.Main_CheckRegister.CheckNumber & ""
                                    C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 4) = C.PR_TaxDepositPayeeInformation.PayeeName & ""
                                    C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 5) = "NYC Combined PIT & UBT"
                                    C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 6) = C.Year
                                    C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 7) = C.Quarter
                                    C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 8) = C.State
                                    C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 9) = C.TaxAmount
                                    C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 10) = C.IdDescription

                                    If C.IdDescription = 33 Then
                                        C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 11) = C.TaxAmount
                                    Else
                                        C1FlexGrid2(C1FlexGrid2.Rows.Count - 1, 12) = C.TaxAmount
                                    End If

                                    ' The row just added is remembered so later 33 or 34 records
                                    ' in this PostID group add to it.
                                    row_NYCTitle = C1FlexGrid2.Rows.Count - 1
                                Else
                                    C1FlexGrid2(row_NYCTitle, 9) = C1FlexGrid2(row_NYCTitle, 9) + C.TaxAmount

                                    If C.IdDescription = 33 Then
                                        C1FlexGrid2(row_NYCTitle, 11) = C.TaxAmount
                                    Else
                                        C1FlexGrid2(row_NYCTitle, 12) = C.TaxAmount
                                    End If

                                End If
                            End If
                    End Select
                Next
            Next
            End Using

            ' Columns are sized only after all rows are filled, so their widths fit the final
            ' content.
            C1FlexGrid2.AutoSizeCols()
            C1FlexGrid2.AllowResizing = AllowResizingEnum.Columns
            C1FlexGrid2.SelectionMode = SelectionModeEnum.Cell
            C1FlexGrid2.DrawMode = DrawModeEnum.OwnerDraw

        Catch ex As Exception
            ' On any exception, the message is shown and the grid keeps whatever rows were added
            ' before the failure.
            AMEMessageBoxShow(0, ex.Message)
        End Try
    End Sub


End Class
