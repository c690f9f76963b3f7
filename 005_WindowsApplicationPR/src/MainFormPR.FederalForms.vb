' Routes ribbon clicks on the main form either to modal dialogs or to PrintPdfFileFromPayroll with
' a fixed or derived name string. Handlers that depend on a period first pass the year and quarter
' text of two ribbon numeric boxes to SelectedYearAndQuarter and do nothing when it returns False.
' Boxes 1 and 2 feed the three CA_ dialogs, and boxes 5 and 6 feed the rest. The chosen period
' reaches a dialog only through the shared g_Year and g_Quarter, which are set before ShowDialog,
' so code that runs while the dialog is shown sees it. In every handler that tests the year, a
' year above 2026 sends a fixed name to PrintPdfFileFromPayroll instead of opening a dialog, and
' lower years select which dialog class opens.
Imports AxAcroPDFLib
Partial Public NotInheritable Class MainFormPR
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' The Handles clause binds two controls, so ActPR_Journal and RibbonButton33 both open
    ''' PR_Journal. No period is assigned, so the dialog sees whatever g_Year and g_Quarter already
    ''' hold.
    ''' </summary>
    Private Sub ActPR_Journal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPR_Journal.Click, RibbonButton33.Click
        Cursor.Current = Cursors.WaitCursor

        Dim myForm As New PR_Journal
        If myForm.ShowDialog() = DialogResult.OK Then

        End If
        ' A form shown with ShowDialog is not disposed when it closes, so this call frees it
        ' whatever result the dialog returned; the same pattern follows every ShowDialog in this
        ' class.
        myForm.Dispose()
    End Sub

    Private Sub RibbonButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton6.Click

        ' This handler reads boxes 1 and 2 rather than 5 and 6. When SelectedYearAndQuarter
        ' returns False, nothing opens and the shared period is left unchanged.
        If SelectedYearAndQuarter(RibbonNumericBox1.Text, RibbonNumericBox2.Text) Then
            Cursor.Current = Cursors.WaitCursor
            Dim myForm As New CA_DE9
            ' The dialog object already exists at this point, so its constructor ran with the old
            ' period and only code running during ShowDialog sees these values. Val reads leading
            ' digits and returns 0 for non-numeric text instead of throwing, so "2024" gives 2024
            ' and "" gives 0.
            g_Year = Val(RibbonNumericBox1.Text)
            g_Quarter = Val(RibbonNumericBox2.Text)
            If myForm.ShowDialog() = DialogResult.OK Then

            End If
            myForm.Dispose()
        End If
    End Sub

    Private Sub RibbonButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton7.Click

        If SelectedYearAndQuarter(RibbonNumericBox1.Text, RibbonNumericBox2.Text) Then
            Cursor.Current = Cursors.WaitCursor
            ' This handler follows the same flow as the CA_DE9 handler, differing only in the
            ' dialog class it opens.
            Dim myForm As New CA_DE88
            g_Year = Val(RibbonNumericBox1.Text)
            g_Quarter = Val(RibbonNumericBox2.Text)
            If myForm.ShowDialog() = DialogResult.OK Then

            End If
            myForm.Dispose()
        End If
    End Sub

    Private Sub RibbonButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton8.Click

        If SelectedYearAndQuarter(RibbonNumericBox1.Text, RibbonNumericBox2.Text) Then
            Cursor.Current = Cursors.WaitCursor
            Dim myForm As New CA_DE9C
            g_Year = Val(RibbonNumericBox1.Text)
            g_Quarter = Val(RibbonNumericBox2.Text)
            If myForm.ShowDialog() = DialogResult.OK Then

            End If
            myForm.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' No period is set before this dialog opens.
    ''' </summary>
    Private Sub ActPrintCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrintCheck.Click
        Cursor.Current = Cursors.WaitCursor
        Dim myForm As New PR_PrintChecks
        If myForm.ShowDialog() = DialogResult.OK Then

        End If
        myForm.Dispose()
    End Sub

    Private Sub RibbonButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton9.Click
        ' The name is passed unchanged; how it is turned into a document is decided inside
        ' PrintPdfFileFromPayroll.
        PrintPdfFileFromPayroll("Forms.ChangeWCrate")
    End Sub

    Private Sub RibbonButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton12.Click
        PrintPdfFileFromPayroll("Forms.PR_DE3")
    End Sub

    Private Sub RibbonButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton14.Click
        Dim strDisplayFormName As String = String.Empty
        ' Mid takes two characters starting at position 3 of the year text, so "2025" yields
        ' "25.PR_DE6". Text shorter than three characters yields ".PR_DE6". No
        ' SelectedYearAndQuarter check runs before this.
        strDisplayFormName = Mid(RibbonNumericBox5.Text, 3, 2) & ".PR_DE6"
        PrintPdfFileFromPayroll(strDisplayFormName)
    End Sub

    Private Sub RibbonButton238_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton238.Click
        Dim strDisplayFormName As String = String.Empty
        ' The name is built the same way as in the previous handler, so a year of "2024" gives
        ' "24.PR_DE6A".
        strDisplayFormName = Mid(RibbonNumericBox5.Text, 3, 2) & ".PR_DE6A"
        PrintPdfFileFromPayroll(strDisplayFormName)
    End Sub

    Private Sub RibbonButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton20.Click
        Dim strDisplayFormName As String = String.Empty
        strDisplayFormName = "Forms.DE_Baskup_2020"
        PrintPdfFileFromPayroll(strDisplayFormName)
    End Sub

    Private Sub RibbonButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton16.Click
        If SelectedYearAndQuarter(RibbonNumericBox5.Text, RibbonNumericBox6.Text) Then
            Cursor.Current = Cursors.WaitCursor
            If Val(RibbonNumericBox5.Text) > 2026 Then
                PrintPdfFileFromPayroll("Forms.FL_UI50_Ther_Fraud")
            Else
                ' The period is stored only on the dialog path; the PDF branch leaves g_Year and
                ' g_Quarter as they were.
                g_Year = Val(RibbonNumericBox5.Text)
                g_Quarter = Val(RibbonNumericBox6.Text)

                ' The limits are tested from newest to oldest, so each year falls into exactly one
                ' branch. 2026 goes to OpenForm_940_26, 2025 to OpenForm_940_25, and 2023 or 2024
                ' to OpenForm_940. 2022 and everything lower, including the 0 that Val gives for
                ' non-numeric text, goes to OpenOldForm_940.
                If Val(RibbonNumericBox5.Text) > 2025 Then
                    OpenForm_940_26()
                ElseIf Val(RibbonNumericBox5.Text) > 2024 Then
                    OpenForm_940_25()
                ElseIf Val(RibbonNumericBox5.Text) > 2022 Then
                    OpenForm_940()
                Else
                    OpenOldForm_940()
                End If

            End If
        End If
    End Sub

    Private Sub RibbonButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton17.Click
        If SelectedYearAndQuarter(RibbonNumericBox5.Text, RibbonNumericBox6.Text) Then
            Cursor.Current = Cursors.WaitCursor

            If Val(RibbonNumericBox5.Text) > 2026 Then
                PrintPdfFileFromPayroll("Forms.FORM_RT6_QuarterlyReturnAndJobsReport")
            Else

                ' Each year from 2020 through 2026 has a case, and 2025 and 2026 share
                ' OpenForm_943_25. A year below 2020 matches no case, so only the wait cursor
                ' changes. This handler does not set g_Year or g_Quarter; each OpenForm_943_
                ' method does.
                Select Case Val(RibbonNumericBox5.Text)
                    Case 2025, 2026
                        Call OpenForm_943_25()
                    Case 2024
                        Call OpenForm_943_24()
                    Case 2023
                        Call OpenForm_943_23()
                    Case 2022
                        Call OpenForm_943_22()
                    Case 2021
                        Call OpenForm_943_21()
                    Case 2020
                        Call OpenForm_943_20()
                End Select
            End If
        End If
    End Sub

    Private Sub RibbonButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton13.Click
        If SelectedYearAndQuarter(RibbonNumericBox5.Text, RibbonNumericBox6.Text) Then
            Cursor.Current = Cursors.WaitCursor

            If Val(RibbonNumericBox5.Text) > 2026 Then
                PrintPdfFileFromPayroll("Forms.Item_9_10_Form")
            Else
                ' 2021, 2022 and 2023 all open PR_944_21, and 2020 reaches the same form through
                ' OpenForm_944_20. A year below 2020 matches no case and opens nothing.
                Select Case Val(RibbonNumericBox5.Text)
                    Case 2026
                        Call OpenForm_944_26()
                    Case 2025
                        Call OpenForm_944_25()
                    Case 2024
                        Call OpenForm_944_24()
                    Case 2021, 2022, 2023
                        Call OpenForm_944_21()
                    Case 2020
                        Call OpenForm_944_20()
                End Select
            End If
        End If
    End Sub

    Private Sub RibbonButton27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton27.Click
        PrintPdfFileFromPayroll("Forms.FL_UC_3_informationItem")
    End Sub

    Private Sub RibbonButton28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton28.Click
        PrintPdfFileFromPayroll("Forms.FL_DOR_ReEmployee")
    End Sub

    Private Sub RibbonButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton3.Click
        Cursor.Current = Cursors.WaitCursor

        ' Both properties are assigned before ShowDialog, so they are already in place when the
        ' form loads.
        Dim activitiespersonnel As New PR_ActivitiesForm
        activitiespersonnel.m_MyForm = AME_Form._PR_Employee
        activitiespersonnel.Text = "Employee"
        If activitiespersonnel.ShowDialog() = DialogResult.OK Then

        End If
        activitiespersonnel.Dispose()
    End Sub

    Private Sub RibbonButton31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton31.Click
        Cursor.Current = Cursors.WaitCursor

        Dim myForm As New PR_WorkerCompensation
        If myForm.ShowDialog() = DialogResult.OK Then

        End If
        myForm.Dispose()
    End Sub

    Private Sub RibbonButton30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton30.Click
        Cursor.Current = Cursors.WaitCursor
        Dim myform As New PR_NewEmployeeReport
        If myform.ShowDialog = DialogResult.OK Then
        End If
        myform.Dispose()
    End Sub

    Private Sub RibbonButton40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton40.Click
        Cursor.Current = Cursors.WaitCursor
        Dim myform As New PR_VacationAndSickReport
        If myform.ShowDialog = DialogResult.OK Then
        End If
        myform.Dispose()
    End Sub

    Private Sub RibbonButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton15.Click
        If SelectedYearAndQuarter(RibbonNumericBox5.Text, RibbonNumericBox6.Text) Then
            Cursor.Current = Cursors.WaitCursor

            If Val(RibbonNumericBox5.Text) > 2026 Then
                PrintPdfFileFromPayroll("Forms.Form941_Employers")
            Else

                ' Unlike Val, CInt throws InvalidCastException on non-numeric text. It also rounds
                ' a fractional value to the nearest even integer, so "2024.5" gives 2024.
                g_Year = CInt(RibbonNumericBox5.Text)
                g_Quarter = CInt(RibbonNumericBox6.Text)

                ' 2024 and 2025 share OpenForm_941_24. 2021 is split by quarter: 1 opens
                ' OpenForm_941_21, and any quarter above 1 opens OpenForm_941_21_Q2. A year below
                ' 2020 matches no case and opens nothing.
                Select Case Val(RibbonNumericBox5.Text)
                    Case 2026
                        Call OpenForm_941_26()
                    Case 2025, 2024
                        Call OpenForm_941_24()
                    Case 2023
                        Call OpenForm_941_23()
                    Case 2022
                        Call OpenForm_941_22()
                    Case 2021
                        If Val(RibbonNumericBox6.Text) > 1 Then
                            Call OpenForm_941_21_Q2()
                        Else
                            Call OpenForm_941_21()
                        End If
                    Case 2020
                        Call OpenForm_941_20()
                End Select
            End If
        End If
    End Sub

    Private Sub OpenForm_943_20()
        ' The 2020 return has no form of its own: the 2021 one serves it.
        Call OpenForm_943_21()
    End Sub

    ''' <summary>
    ''' Each OpenForm_943_ and OpenForm_944_ method sets the shared period itself, because the
    ''' handlers that call them do not. The dialog is created first and the period is assigned
    ''' before ShowDialog.
    ''' </summary>
    Private Sub OpenForm_943_21()
        Cursor.Current = Cursors.WaitCursor
        Dim myForm As New PR_943_21
        g_Year = CInt(RibbonNumericBox5.Text)
        g_Quarter = CInt(RibbonNumericBox6.Text)
        If myForm.ShowDialog() = DialogResult.OK Then
        End If
        myForm.Dispose()
    End Sub

    Private Sub OpenForm_943_22()
        Cursor.Current = Cursors.WaitCursor
        Dim myForm As New PR_943_22
        g_Year = CInt(RibbonNumericBox5.Text)
        g_Quarter = CInt(RibbonNumericBox6.Text)
        If myForm.ShowDialog() = DialogResult.OK Then
        End If
        myForm.Dispose()
    End Sub

    Private Sub OpenForm_943_23()
        Cursor.Current = Cursors.WaitCursor
        Dim myForm As New PR_943_23
        g_Year = CInt(RibbonNumericBox5.Text)
        g_Quarter = CInt(RibbonNumericBox6.Text)
        If myForm.ShowDialog() = DialogResult.OK Then
        End If
        myForm.Dispose()
    End Sub

    Private Sub OpenForm_943_24()
        Cursor.Current = Cursors.WaitCursor
        Dim myForm As New PR_943_24
        g_Year = CInt(RibbonNumericBox5.Text)
        g_Quarter = CInt(RibbonNumericBox6.Text)
        If myForm.ShowDialog() = DialogResult.OK Then
        End If
        myForm.Dispose()
    End Sub

    Private Sub OpenForm_943_25()
        Cursor.Current = Cursors.WaitCursor
        Dim myForm As New PR_943_25
        g_Year = CInt(RibbonNumericBox5.Text)
        g_Quarter = CInt(RibbonNumericBox6.Text)
        If myForm.ShowDialog() = DialogResult.OK Then
        End If
        myForm.Dispose()
    End Sub

    Private Sub OpenForm_944_20()
        ' The 2020 return has no form of its own: the 2021 one serves it.
        Call OpenForm_944_21()
    End Sub

    ''' <summary>
    ''' OpenForm_944_20 and the 2021 to 2023 cases of the 944 handler all end here.
    ''' </summary>
    Private Sub OpenForm_944_21()
        Cursor.Current = Cursors.WaitCursor
        Dim myForm As New PR_944_21
        g_Year = CInt(RibbonNumericBox5.Text)
        g_Quarter = CInt(RibbonNumericBox6.Text)
        If myForm.ShowDialog() = DialogResult.OK Then
        End If
        myForm.Dispose()
    End Sub

    Private Sub OpenForm_944_24()
        Cursor.Current = Cursors.WaitCursor
        Dim myForm As New PR_944_24
        g_Year = CInt(RibbonNumericBox5.Text)
        g_Quarter = CInt(RibbonNumericBox6.Text)
        If myForm.ShowDialog() = DialogResult.OK Then
        End If
        myForm.Dispose()
    End Sub

    Private Sub OpenForm_944_25()
        Cursor.Current = Cursors.WaitCursor
        Dim myForm As New PR_944_25
        g_Year = CInt(RibbonNumericBox5.Text)
        g_Quarter = CInt(RibbonNumericBox6.Text)
        If myForm.ShowDialog() = DialogResult.OK Then
        End If
        myForm.Dispose()
    End Sub

    Private Sub OpenForm_944_26()
        Cursor.Current = Cursors.WaitCursor
        Dim myForm As New PR_944_26
        g_Year = CInt(RibbonNumericBox5.Text)
        g_Quarter = CInt(RibbonNumericBox6.Text)
        If myForm.ShowDialog() = DialogResult.OK Then
        End If
        myForm.Dispose()
    End Sub

    Private Sub RibbonButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton19.Click

        If SelectedYearAndQuarter(RibbonNumericBox5.Text, RibbonNumericBox6.Text) Then
            ' Unlike most handlers, this one sets the wait cursor only on the dialog branch.
            If Val(RibbonNumericBox5.Text) > 2026 Then
                PrintPdfFileFromPayroll("Forms.Form_W2_Employee_Wage")
            Else
                Cursor.Current = Cursors.WaitCursor
                Dim Report As New PR_W2Report
                ' Only g_Year is assigned, so PR_W2Report sees whatever quarter an earlier handler
                ' last stored in g_Quarter.
                g_Year = Val(RibbonNumericBox5.Text)
                If Report.ShowDialog() = DialogResult.OK Then

                End If
                Report.Dispose()
            End If
        End If
    End Sub

    Private Sub RibbonButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strDisplayFormName As String = String.Empty
        ' The name is built from the last two digits of the year, so "2023" gives
        ' "23.PR_W2_Verif". Like the PR_DE6 handlers, this runs no SelectedYearAndQuarter check.
        strDisplayFormName = Mid(RibbonNumericBox5.Text, 3, 2) & ".PR_W2_Verif"
        PrintPdfFileFromPayroll(strDisplayFormName)
    End Sub

    Private Sub RibbonButton49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton49.Click
        Dim strDisplayFormName As String = String.Empty
        strDisplayFormName = "Forms.UReporter"
        PrintPdfFileFromPayroll(strDisplayFormName)
    End Sub

    Private Sub RibbonButton21_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton21.Click

        If SelectedYearAndQuarter(RibbonNumericBox5.Text, RibbonNumericBox6.Text) Then
            If Val(RibbonNumericBox5.Text) > 2026 Then
                PrintPdfFileFromPayroll("Forms.Form_W3_Employee_Wage")
            Else
                Cursor.Current = Cursors.WaitCursor
                Dim Report As New PR_W3Report

                ' As with PR_W2Report, g_Quarter is not touched here.
                g_Year = Val(RibbonNumericBox5.Text)
                If Report.ShowDialog() = DialogResult.OK Then

                End If
                Report.Dispose()
            End If
        End If
    End Sub

    Private Sub RibbonButton24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton24.Click
        If SelectedYearAndQuarter(RibbonNumericBox5.Text, RibbonNumericBox6.Text) Then
            ' 2026 opens PR_W2c_26, and 2023 to 2025 open PR_W2c_23. 2022 and every lower value
            ' open PR_W2c.
            If Val(RibbonNumericBox5.Text) > 2026 Then
                PrintPdfFileFromPayroll("Forms.W2c")
            ElseIf Val(RibbonNumericBox5.Text) > 2025 Then
                OpenForm_PR_W2c_26()
            ElseIf Val(RibbonNumericBox5.Text) > 2022 Then
                OpenForm_PR_W2c_23()
            Else
                OpenForm_PR_W2c()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The three PR_W2c openers differ only in the class they create. Each sets g_Year but never
    ''' g_Quarter.
    ''' </summary>
    Private Sub OpenForm_PR_W2c()
        Cursor.Current = Cursors.WaitCursor
        Dim Report As New PR_W2c
        g_Year = Val(RibbonNumericBox5.Text)
        If Report.ShowDialog() = DialogResult.OK Then

        End If
        Report.Dispose()
    End Sub

    Private Sub OpenForm_PR_W2c_26()
        Cursor.Current = Cursors.WaitCursor
        Dim Report As New PR_W2c_26
        g_Year = Val(RibbonNumericBox5.Text)
        If Report.ShowDialog() = DialogResult.OK Then

        End If
        Report.Dispose()
    End Sub

    Private Sub OpenForm_PR_W2c_23()
        Cursor.Current = Cursors.WaitCursor
        Dim Report As New PR_W2c_23
        g_Year = Val(RibbonNumericBox5.Text)
        If Report.ShowDialog() = DialogResult.OK Then

        End If
        Report.Dispose()
    End Sub

    Private Sub RibbonButton326_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton326.Click
        Dim strDisplayFormName As String = String.Empty
        ' The name uses the same two-digit derivation as the other year-prefixed names, so "2026"
        ' gives "26.PR_W2_verif_XX".
        strDisplayFormName = Mid(RibbonNumericBox5.Text, 3, 2) & ".PR_W2_verif_XX"
        PrintPdfFileFromPayroll(strDisplayFormName)
    End Sub

    Private Sub RibbonButton25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton25.Click
        If SelectedYearAndQuarter(RibbonNumericBox5.Text, RibbonNumericBox6.Text) Then
            ' 2024 through 2026 open PR_W3c_24. 2023 and everything lower, with no lower bound,
            ' open PR_W3c_23.
            If Val(RibbonNumericBox5.Text) > 2026 Then
                PrintPdfFileFromPayroll("Forms.W3_Form_Totals")
            ElseIf Val(RibbonNumericBox5.Text) > 2023 Then
                OpenForm_PR_W3c_24()
            Else
                OpenForm_PR_W3c_23()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Like the PR_W2c openers, both PR_W3c openers set only g_Year before showing the dialog.
    ''' </summary>
    Private Sub OpenForm_PR_W3c_24()
        Cursor.Current = Cursors.WaitCursor
        Dim myForm As New PR_W3c_24
        g_Year = Val(RibbonNumericBox5.Text)
        If myForm.ShowDialog() = DialogResult.OK Then

        End If
        myForm.Dispose()
    End Sub

    Private Sub OpenForm_PR_W3c_23()
        Cursor.Current = Cursors.WaitCursor
        Dim myForm As New PR_W3c_23
        g_Year = Val(RibbonNumericBox5.Text)
        If myForm.ShowDialog() = DialogResult.OK Then

        End If
        myForm.Dispose()
    End Sub

    Private Sub RibbonButton46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton46.Click
        Cursor.Current = Cursors.WaitCursor

        ' Unlike the dialogs chosen by year, this one opens with no period assigned, as do the
        ' journal, check, worker compensation and other report dialogs above.
        Dim myform As New PR_ChangeWCRate
        If myform.ShowDialog = DialogResult.OK Then
        End If
        myform.Dispose()
    End Sub

End Class
