' Handles ribbon clicks on the payroll main form for Oregon quarterly and annual filings, direct
' deposit, 1099/1096 forms and several payroll reports. Most handlers follow one pattern: show the
' wait cursor, copy the selected year and quarter from ribbon numeric boxes into the shared
' globals g_Year and g_Quarter (and, for PR_ReportC1PrintDocument, a number in g_ReportIndex),
' open a modal form, then dispose it. No constructor here takes arguments, so these globals are
' the only values these handlers hand to the forms. A handler that skips one of them leaves the
' value from an earlier click in place. Some handlers choose a form class by year, and others
' build a path and pass a fixed PDF file to PrintPdfFileFromPayroll.
Imports System.Windows.Forms

Partial Public NotInheritable Class MainFormPR
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Opens the shared print-document form with g_ReportIndex 53 and the year and quarter from
    ''' RibbonNumericBox1 and RibbonNumericBox2.
    ''' </summary>
    Private Sub RibbonButton276_Click(sender As Object, e As EventArgs) Handles RibbonButton276.Click
        Cursor.Current = Cursors.WaitCursor
        ' The form is constructed before g_ReportIndex, g_Year and g_Quarter are assigned, so its
        ' constructor still sees the previous click's values. Only code that runs once ShowDialog
        ' starts sees the new ones.
        Dim g_form As New PR_ReportC1PrintDocument

        g_ReportIndex = 53
        ' Val parses the leading numeric part of the text, so "2024" gives 2024 and an empty box
        ' gives 0 instead of raising a conversion error.
        g_Year = Val(RibbonNumericBox1.Text)

        ' The quarter is assigned as raw text without Val, so any conversion is left to the
        ' declared type of g_Quarter.
        g_Quarter = RibbonNumericBox2.Text

        ' The dialog result is not used: OK and Cancel both just return, and this handler does no
        ' further work on either beyond releasing the form.
        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here
        ' explicitly. Each dialog handler below does the same.
        g_form.Dispose()
    End Sub

    ''' <summary>
    ''' This handler and those down to RibbonButton295 repeat the one above line for line. Only the
    ''' number stored in g_ReportIndex differs, running 54, 55, 56 and so on up to 64 across
    ''' RibbonButton277, 278, 280 and the rest in order.
    ''' </summary>
    Private Sub RibbonButton277_Click(sender As Object, e As EventArgs) Handles RibbonButton277.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_ReportC1PrintDocument

        g_ReportIndex = 54
        g_Year = Val(RibbonNumericBox1.Text)

        g_Quarter = RibbonNumericBox2.Text

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton278_Click(sender As Object, e As EventArgs) Handles RibbonButton278.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_ReportC1PrintDocument

        g_ReportIndex = 55
        g_Year = Val(RibbonNumericBox1.Text)

        g_Quarter = RibbonNumericBox2.Text

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton280_Click(sender As Object, e As EventArgs) Handles RibbonButton280.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_ReportC1PrintDocument

        g_ReportIndex = 56
        g_Year = Val(RibbonNumericBox1.Text)

        g_Quarter = RibbonNumericBox2.Text

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton282_Click(sender As Object, e As EventArgs) Handles RibbonButton282.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_ReportC1PrintDocument

        g_ReportIndex = 57
        g_Year = Val(RibbonNumericBox1.Text)

        g_Quarter = RibbonNumericBox2.Text

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton284_Click(sender As Object, e As EventArgs) Handles RibbonButton284.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_ReportC1PrintDocument

        g_ReportIndex = 58
        g_Year = Val(RibbonNumericBox1.Text)

        g_Quarter = RibbonNumericBox2.Text

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton286_Click(sender As Object, e As EventArgs) Handles RibbonButton286.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_ReportC1PrintDocument

        g_ReportIndex = 59
        g_Year = Val(RibbonNumericBox1.Text)

        g_Quarter = RibbonNumericBox2.Text

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton288_Click(sender As Object, e As EventArgs) Handles RibbonButton288.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_ReportC1PrintDocument

        g_ReportIndex = 60
        g_Year = Val(RibbonNumericBox1.Text)

        g_Quarter = RibbonNumericBox2.Text

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton290_Click(sender As Object, e As EventArgs) Handles RibbonButton290.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_ReportC1PrintDocument

        g_ReportIndex = 61
        g_Year = Val(RibbonNumericBox1.Text)

        g_Quarter = RibbonNumericBox2.Text

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton292_Click(sender As Object, e As EventArgs) Handles RibbonButton292.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_ReportC1PrintDocument

        g_ReportIndex = 62
        g_Year = Val(RibbonNumericBox1.Text)

        g_Quarter = RibbonNumericBox2.Text

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton294_Click(sender As Object, e As EventArgs) Handles RibbonButton294.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_ReportC1PrintDocument

        g_ReportIndex = 63
        g_Year = Val(RibbonNumericBox1.Text)

        g_Quarter = RibbonNumericBox2.Text

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton295_Click(sender As Object, e As EventArgs) Handles RibbonButton295.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_ReportC1PrintDocument

        g_ReportIndex = 64
        g_Year = Val(RibbonNumericBox1.Text)

        g_Quarter = RibbonNumericBox2.Text

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton140_Click(sender As Object, e As EventArgs) Handles RibbonButton140.Click
        Dim g_FilePath As String = String.Empty

        ' The path is built by plain string concatenation, so any directory separator must already
        ' be at the end of RootPath and ReportPath. The file name is fixed and does not depend on
        ' the selected year.
        g_FilePath = Module_Main.g_Print_PDFForm.RootPath + Module_Main.g_Print_PDFForm.ReportPath + "OR_CT1B_" + "0308.pdf"
        PrintPdfFileFromPayroll(g_FilePath)
    End Sub

    Private Sub RibbonButton137_Click(sender As Object, e As EventArgs) Handles RibbonButton137.Click
        ' From here on the year is assigned straight from the box text rather than through Val. A
        ' blank or non-numeric box then depends on the implicit conversion to g_Year's type, not
        ' on Val's lenient parse.
        Dim g_form As MI_UIA_1028

        Cursor.Current = Cursors.WaitCursor
        g_form = New MI_UIA_1028

        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton296_Click(sender As Object, e As EventArgs) Handles RibbonButton296.Click
        Dim g_FilePath As String = String.Empty

        g_FilePath = Module_Main.g_Print_PDFForm.RootPath + Module_Main.g_Print_PDFForm.ReportPath + "OR-WR-21.pdf"
        PrintPdfFileFromPayroll(g_FilePath)
    End Sub

    Private Sub RibbonButton190_Click(sender As Object, e As EventArgs) Handles RibbonButton190.Click

        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        ' The form class is chosen by year. For example, 2022 opens OR_OQ, while 2023 and any
        ' later year open OR_OQ_23.
        If g_Year < 2023 Then
            Dim g_form As New OR_OQ

            If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
            End If
            g_form.Dispose()
        Else
            Dim g_form As New OR_OQ_23

            If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
            End If
            g_form.Dispose()

        End If
    End Sub

    Private Sub RibbonButton191_Click(sender As Object, e As EventArgs) Handles RibbonButton191.Click

        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text

        ' Same year split as the handler above: years before 2023 get OR_Schedule_B and 2023
        ' onward get OR_Schedule_B_23.
        If g_Year < 2023 Then
            Dim g_form As New OR_Schedule_B

            If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
            End If
            g_form.Dispose()
        Else
            Dim g_form As New OR_Schedule_B_23

            If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
            End If
            g_form.Dispose()
        End If
    End Sub

    Private Sub RibbonButton192_Click(sender As Object, e As EventArgs) Handles RibbonButton192.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text

        ' Years before 2023 open OR_132, and 2023 or later open OR_132_23.
        If g_Year < 2023 Then
            Dim g_form As New OR_132

            If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
            End If
            g_form.Dispose()
        Else
            Dim g_form As New OR_132_23

            If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
            End If
            g_form.Dispose()
        End If
    End Sub

    Private Sub RibbonButton193_Click(sender As Object, e As EventArgs) Handles RibbonButton193.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text

        ' No year check here, so OR_WR_18 opens for any selected year.
        Dim g_form As New OR_WR_18

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton194_Click(sender As Object, e As EventArgs) Handles RibbonButton194.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New OR_WA

        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton316_Click(sender As Object, e As EventArgs) Handles RibbonButton316.Click

        Cursor.Current = Cursors.WaitCursor

        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text

        ' Only 2020 and 2021 open a form. For 2022, for instance, no case matches, so the handler
        ' updates the globals and sets the wait cursor but shows nothing.
        Select Case g_Year
            Case 2021, 2020
                Dim g_form As New OR_STT_1_20

                If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
                End If
                g_form.Dispose()
        End Select

    End Sub

    Private Sub RibbonButton317_Click(sender As Object, e As EventArgs) Handles RibbonButton317.Click
        Cursor.Current = Cursors.WaitCursor
        ' As in the report handlers, the form exists before g_Year and g_Quarter are updated, so
        ' its constructor sees the earlier values.
        Dim g_form As New OR_STT_2_19

        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton318_Click(sender As Object, e As EventArgs) Handles RibbonButton318.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New OR_STT_A_19

        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton319_Click(sender As Object, e As EventArgs) Handles RibbonButton319.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New OR_STT_V_19

        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton196_Click(sender As Object, e As EventArgs) Handles RibbonButton196.Click
        Dim g_FilePath As String = String.Empty

        ' Prints one fixed PDF whatever year is selected in the ribbon.
        g_FilePath = Module_Main.g_Print_PDFForm.RootPath + Module_Main.g_Print_PDFForm.ReportPath + "OR-132-20.pdf"
        PrintPdfFileFromPayroll(g_FilePath)
    End Sub

    Private Sub RibbonButton195_Click(sender As Object, e As EventArgs) Handles RibbonButton195.Click
        Dim g_FilePath As String = String.Empty

        ' The file name contains a space and a year but is used as given. No year from the ribbon
        ' goes into it.
        g_FilePath = Module_Main.g_Print_PDFForm.RootPath + Module_Main.g_Print_PDFForm.ReportPath + "OR-ScheduleB-INC 2019.pdf"
        PrintPdfFileFromPayroll(g_FilePath)
    End Sub

    Private Sub RibbonButton297_Click(sender As Object, e As EventArgs) Handles RibbonButton297.Click
        Cursor.Current = Cursors.WaitCursor
        ' The direct deposit handlers from here to RibbonButton302 set no globals. Their forms get
        ' nothing from the ribbon's year and quarter boxes.
        Dim g_form As New PR_DirectDepositCompanyInfo

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton298_Click(sender As Object, e As EventArgs) Handles RibbonButton298.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_DirectDepositEmploeeInfo

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton299_Click(sender As Object, e As EventArgs) Handles RibbonButton299.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_DirectDepositACHFile

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton300_Click(sender As Object, e As EventArgs) Handles RibbonButton300.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_ReportC1PrintDocument

        ' Only g_ReportIndex is set. g_Year and g_Quarter keep whatever an earlier handler left in
        ' them when this report form opens.
        g_ReportIndex = 65

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton301_Click(sender As Object, e As EventArgs) Handles RibbonButton301.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_DirectDepositSetting

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton302_Click(sender As Object, e As EventArgs) Handles RibbonButton302.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_DirectDepositPrenote

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton305_Click(sender As Object, e As EventArgs) Handles RibbonButton305.Click
        ' The 1099 handlers read RibbonNumericBox5 and RibbonNumericBox6 rather than the boxes
        ' used above. They open nothing unless SelectedYearAndQuarter returns True for that text.
        If SelectedYearAndQuarter(RibbonNumericBox5.Text, RibbonNumericBox6.Text) = True Then
            Dim g_form As PR_1099_Process

            Cursor.Current = Cursors.WaitCursor
            g_form = New PR_1099_Process

            ' Only the year is stored; g_Quarter is not updated by any of the 1099/1096 handlers.
            g_Year = Val(RibbonNumericBox5.Text)

            If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
            End If
            g_form.Dispose()
        End If
    End Sub

    Private Sub RibbonButton303_Click(sender As Object, e As EventArgs) Handles RibbonButton303.Click

        If SelectedYearAndQuarter(RibbonNumericBox5.Text, RibbonNumericBox6.Text) = True Then

            Cursor.Current = Cursors.WaitCursor

            g_Year = Val(RibbonNumericBox5.Text)
            ' The form class is chosen by year. For example, 2026 opens PR_1096_26, 2024 opens
            ' PR_1096_23 and 2021 opens PR_1096_20.
            Select Case g_Year
                Case 2026
                    Dim g_form As New PR_1096_26
                    If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
                    End If
                    g_form.Dispose()
                Case 2023, 2024, 2025

                    Dim g_form As New PR_1096_23
                    If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
                    End If
                    g_form.Dispose()
                Case 2020, 2021, 2022

                    Dim g_form As New PR_1096_20
                    If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
                    End If
                    g_form.Dispose()
                Case Else
                    ' Any year outside 2020 to 2026 prints a fixed PDF instead of opening a form.
                    ' Both 2019 and 2027, for example, land here.
                    PrintPdfFileFromPayroll(Module_Main.g_Print_PDFForm.RootPath + Module_Main.g_Print_PDFForm.ReportPath + "OR_1096_19.pdf")
            End Select


        End If
    End Sub

    Private Sub RibbonButton304_Click(sender As Object, e As EventArgs) Handles RibbonButton304.Click
        If SelectedYearAndQuarter(RibbonNumericBox5.Text, RibbonNumericBox6.Text) = True Then
            Dim g_form As PR_1099_Print

            Cursor.Current = Cursors.WaitCursor
            g_form = New PR_1099_Print

            ' Set after the form is constructed, so only code that runs during ShowDialog sees the
            ' new year.
            g_Year = Val(RibbonNumericBox5.Text)

            If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
            End If
            g_form.Dispose()
        End If
    End Sub

    Private Sub RibbonButton306_Click(sender As Object, e As EventArgs) Handles RibbonButton306.Click
        ' Unlike the other handlers, construction and display of the report form are wrapped, so
        ' an exception from either becomes a message box instead of propagating out of the click
        ' handler.
        Try
            Dim g_form As New PR_ReportC1PrintDocument

            ' Only g_ReportIndex and g_Year are set here. The quarter keeps its previous value,
            ' and the year comes from RibbonNumericBox5, the same box the 1099 handlers use.
            g_ReportIndex = 67
            g_Year = Val(RibbonNumericBox5.Text)

            If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
            End If
            g_form.Dispose()
        Catch ex As Exception
            ' g_MSGText supplies the message box title, and the exception text is appended
            ' directly to the fixed message.
            MsgBox("Error in printing report" + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' From here to the end, each handler opens one payroll form with no globals assigned. Any
    ''' period the form uses must come from its own inputs or from values left by earlier clicks.
    ''' </summary>
    Private Sub RibbonButton63_Click(sender As Object, e As EventArgs) Handles RibbonButton63.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_Posting_GL_Accounts

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton51_Click(sender As Object, e As EventArgs) Handles RibbonButton51.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_VacationAndSickUpdate

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub
    Private Sub RibbonButton2_Click(sender As Object, e As EventArgs) Handles RibbonButton2.Click
        Cursor.Current = Cursors.WaitCursor
        ' Same pattern as the handlers above: wait cursor, modal form, then an explicit Dispose
        ' once the dialog returns.
        Dim g_form As New PR_SummaryReport

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton11_Click(sender As Object, e As EventArgs) Handles RibbonButton11.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_TipsCreditReport

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton34_Click(sender As Object, e As EventArgs) Handles RibbonButton34.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_EarningsReport

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton35_Click(sender As Object, e As EventArgs) Handles RibbonButton35.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_CheckRegisterInformaton

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

    Private Sub RibbonButton36_Click(sender As Object, e As EventArgs) Handles RibbonButton36.Click
        Cursor.Current = Cursors.WaitCursor
        ' The last two handlers open report forms the same way, with no year or quarter copied
        ' from the ribbon.
        Dim g_form As New PR_401KReport

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub
    Private Sub RibbonButton37_Click(sender As Object, e As EventArgs) Handles RibbonButton37.Click
        Cursor.Current = Cursors.WaitCursor
        Dim g_form As New PR_SimpleIRAReport

        If g_form.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
        g_form.Dispose()
    End Sub

End Class
