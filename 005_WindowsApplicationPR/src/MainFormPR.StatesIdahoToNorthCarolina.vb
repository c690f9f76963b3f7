' Ribbon click handlers on the main payroll form that open state tax and unemployment forms or
' print stored PDF forms. Most handlers copy the year and quarter from the two ribbon numeric
' boxes into the shared globals g_Year and g_Quarter, show a dialog modally, and then dispose it.
' Handlers that use PR_ReportC1PrintDocument also set g_ReportIndex, so one print-document form
' can render many different reports. A few handlers build a PDF file name and pass it to
' PrintPdfFileFromPayroll instead of opening a form, and one handler picks its form class by year.
' The dialogs are constructed without arguments, so the globals are the only input these handlers
' give them and must be set before ShowDialog.
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Command
Imports AMEDLL
Imports WELSANOR
Imports C1.C1Pdf

Partial Public NotInheritable Class MainFormPR
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Opens the ID_TAX026 dialog for the year and quarter currently in the ribbon boxes; the same
    ''' sequence of cursor, form, globals, show and dispose repeats in most handlers below.
    ''' </summary>
    Private Sub RibbonButton102_Click(sender As Object, e As EventArgs) Handles RibbonButton102.Click
        ' The wait cursor is set before the form is constructed, so it covers the time the form
        ' takes to be created.
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New ID_TAX026
        ' The year and quarter are assigned after the dialog is constructed but before ShowDialog,
        ' so the dialog sees them only if it reads g_Year and g_Quarter while it is being shown,
        ' not in its constructor.
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        ' ShowDialog blocks until the user closes the form. The returned result is not acted on,
        ' so any work happens inside the dialog itself.
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        ' A form shown with ShowDialog is hidden, not disposed, when it closes, so the explicit
        ' Dispose releases the form and its controls.
        frm.Dispose()
    End Sub

    Private Sub RibbonButton103_Click(sender As Object, e As EventArgs) Handles RibbonButton103.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New ID_967
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Same sequence as above; only the constructed form class differs.
    ''' </summary>
    Private Sub RibbonButton104_Click(sender As Object, e As EventArgs) Handles RibbonButton104.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New ID_910
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton105_Click(sender As Object, e As EventArgs) Handles RibbonButton105.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New IL_UI_340
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton106_Click(sender As Object, e As EventArgs) Handles RibbonButton106.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New IL_UI_40A
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Chooses how to produce the form by year. Year text above 2026 prints a stored PDF, 2020
    ''' through 2023 and 2024 through 2026 each open their own form class, and any other year does
    ''' nothing.
    ''' </summary>
    Private Sub RibbonButton107_Click(sender As Object, e As EventArgs) Handles RibbonButton107.Click
        Cursor.Current = Cursors.WaitCursor
        ' The globals are set before any branch, so they are updated even when the PDF path or the
        ' empty Case Else is taken.
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        ' Val reads the leading number of the year text, so "2027" gives 2027, takes the PDF path
        ' and returns before the Select. Text with no leading number gives 0 and falls through to
        ' the Select.
        If Val(RibbonNumericBox1.Text) > 2026 Then
            ' The file name is built from character codes plus a fixed suffix and handed to
            ' PrintPdfFileFromPayroll.
            PrintPdfFileFromPayroll(ChrW(51 - &H18) & ChrW(71) + "941_44.pdf")
            Exit Sub
        End If
        ' Example: year 2022 falls in the first range and opens IL_941_20, 2025 opens IL_941_24,
        ' and 2019 reaches Case Else, which is empty, so no form appears.
        Select Case g_Year
            Case 2020 To 2023
                Dim frm = New IL_941_20
                If frm.ShowDialog() = DialogResult.OK Then

                End If
                frm.Dispose()

            ' Each Case declares its own frm, which is allowed because every Case block is a
            ' separate scope.
            Case 2024, 2025, 2026
                Dim frm = New IL_941_24
                If frm.ShowDialog() = DialogResult.OK Then

                End If
                frm.Dispose()
            Case Else

        End Select

    End Sub
    Private Sub RibbonButton109_Click(sender As Object, e As EventArgs) Handles RibbonButton109.Click
        Dim pdf_FileName As String = String.Empty
        ' Mid(…, 3, 2) skips the first two characters of the year, so "2025" yields "25". That
        ' prefix is joined with a character built from its code and a fixed suffix to name a
        ' year-specific PDF.
        pdf_FileName = Mid(RibbonNumericBox1.Text, 3, 2) & ChrW(939) + "65_13.pdf"

        ' No wait cursor or globals are set on this path; it only prints the named file.
        PrintPdfFileFromPayroll(pdf_FileName)

    End Sub

    Private Sub RibbonButton252_Click(sender As Object, e As EventArgs) Handles RibbonButton252.Click
        Dim pdf_FileName As String = String.Empty
        ' Uses the same year-prefixed naming as RibbonButton109 and differs only in the character
        ' code after the two-digit year, so both buttons read the same year box and print sibling
        ' files.
        pdf_FileName = Mid(RibbonNumericBox1.Text, 3, 2) & ChrW(988) + "65_13.pdf"
        PrintPdfFileFromPayroll(pdf_FileName)
    End Sub

    Private Sub RibbonButton111_Click(sender As Object, e As EventArgs) Handles RibbonButton111.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New IN_UC_1_S
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton112_Click(sender As Object, e As EventArgs) Handles RibbonButton112.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New IN_UC_5A
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Opens KS_K_CNS_100 with the current year and quarter.
    ''' </summary>
    Private Sub RibbonButton116_Click(sender As Object, e As EventArgs) Handles RibbonButton116.Click
        Cursor.Current = Cursors.WaitCursor 'KS_K_CNS_100 KS_K_CNS_100
        Dim frm = New KS_K_CNS_100
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()

    End Sub

    Private Sub RibbonButton117_Click(sender As Object, e As EventArgs) Handles RibbonButton117.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New KS_KW_5
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()

    End Sub

    Private Sub RibbonButton118_Click(sender As Object, e As EventArgs) Handles RibbonButton118.Click
        Cursor.Current = Cursors.WaitCursor 'KS_KW_3
        Dim frm = New KS_KW_3
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Unlike the year-prefixed names above, this file name is fixed and does not depend on either
    ''' ribbon box.
    ''' </summary>
    Private Sub RibbonButton253_Click(sender As Object, e As EventArgs) Handles RibbonButton253.Click
        Dim pdf_FileName As String = String.Empty
        pdf_FileName = ChrW(52 - &H14) & "22.pdf"
        PrintPdfFileFromPayroll(pdf_FileName)
    End Sub

    Private Sub RibbonButton254_Click(sender As Object, e As EventArgs) Handles RibbonButton254.Click
        Dim pdf_FileName As String = String.Empty
        ' For character codes below 128, Chr and ChrW return the same character, so this fixed
        ' name is built the same way as the ChrW names elsewhere.
        pdf_FileName = Chr(83) + "30.pdf"
        PrintPdfFileFromPayroll(pdf_FileName)
    End Sub

    Private Sub RibbonButton119_Click(sender As Object, e As EventArgs) Handles RibbonButton119.Click
        Cursor.Current = Cursors.WaitCursor
        ' PR_ReportC1PrintDocument is shared by many buttons. g_ReportIndex tells it which report
        ' to render, so the index must be set before ShowDialog, and each button sets a different
        ' index.
        Dim frm = New PR_ReportC1PrintDocument
        g_ReportIndex = 35 'MI W-4P
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton255_Click(sender As Object, e As EventArgs) Handles RibbonButton255.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New PR_ReportC1PrintDocument
        g_ReportIndex = 36 'MO W-4R
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Here the globals are set before the form is constructed, so this form sees the year and
    ''' quarter even if it reads them in its constructor.
    ''' </summary>
    Private Sub RibbonButton120_Click(sender As Object, e As EventArgs) Handles RibbonButton120.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        Dim frm = New KY_42A806_18
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton123_Click(sender As Object, e As EventArgs) Handles RibbonButton123.Click 'Him mnr 2tp
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New PR_ReportC1PrintDocument
        g_ReportIndex = 37 'Him mnr 2tp
        ' Val converts the year text to a number before it is stored, so "2024" becomes 2024 and
        ' text with no leading number becomes 0. The quarter is still assigned as raw text.
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton125_Click(sender As Object, e As EventArgs) Handles RibbonButton125.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New LA_L1
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Selects report 40 in the shared print-document form for the current year and quarter.
    ''' </summary>
    Private Sub RibbonButton256_Click(sender As Object, e As EventArgs) Handles RibbonButton256.Click 'MI W-4VC
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New PR_ReportC1PrintDocument
        g_ReportIndex = 40 'MI W-4VC
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Indices 39, 38 and 41 in this handler and the next two each select a different report in the
    ''' same form. Only the index differs between them.
    ''' </summary>
    Private Sub RibbonButton257_Click(sender As Object, e As EventArgs) Handles RibbonButton257.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New PR_ReportC1PrintDocument
        g_ReportIndex = 39 'MI WH-346
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton258_Click(sender As Object, e As EventArgs) Handles RibbonButton258.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New PR_ReportC1PrintDocument
        g_ReportIndex = 38 'MI TR-20
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton259_Click(sender As Object, e As EventArgs) Handles RibbonButton259.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New PR_ReportC1PrintDocument
        g_ReportIndex = 41 'MI WH-347
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' The globals are set before construction, and index 42 is set after construction but still
    ''' before ShowDialog, which keeps the order used by the other report buttons.
    ''' </summary>
    Private Sub RibbonButton129_Click(sender As Object, e As EventArgs) Handles RibbonButton129.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        Dim frm = New PR_ReportC1PrintDocument
        g_ReportIndex = 42
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Opens MA_M_941. The next three handlers follow the same pattern for MA_M_3, MA_M_3M and
    ''' MA_M_942.
    ''' </summary>
    Private Sub RibbonButton127_Click(sender As Object, e As EventArgs) Handles RibbonButton127.Click 'MA_M_941
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New MA_M_941
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()

    End Sub

    Private Sub RibbonButton126_Click(sender As Object, e As EventArgs) Handles RibbonButton126.Click 'MA_M_3
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New MA_M_3
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()

    End Sub
    Private Sub RibbonButton128_Click(sender As Object, e As EventArgs) Handles RibbonButton128.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New MA_M_3M
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton260_Click(sender As Object, e As EventArgs) Handles RibbonButton260.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New MA_M_942
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Report index 43 in the shared print-document form, with the year converted through Val.
    ''' </summary>
    Private Sub RibbonButton150_Click(sender As Object, e As EventArgs) Handles RibbonButton150.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New PR_ReportC1PrintDocument
        g_ReportIndex = 43 'PA UC-1
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Prints a stored PDF whose name does not depend on the year or quarter. No cursor change or
    ''' globals are involved.
    ''' </summary>
    Private Sub RibbonButton157_Click(sender As Object, e As EventArgs) Handles RibbonButton157.Click
        Dim pdf_FileName As String = String.Empty
        ' The name is assembled from individual character codes joined with +, which concatenates
        ' them because every operand is a string.
        pdf_FileName = ChrW(49) + ChrW(54) + ChrW(51) + ChrW(45) + ChrW(65) + ChrW(46) + ChrW(112) + ChrW(100) + ChrW(102)
        PrintPdfFileFromPayroll(pdf_FileName)
    End Sub

    ''' <summary>
    ''' Opens NC_3 for the current year and quarter.
    ''' </summary>
    Private Sub RibbonButton158_Click(sender As Object, e As EventArgs) Handles RibbonButton158.Click 'NC_3
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New NC_3
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Opens NC_NCUI_101 for the current year and quarter.
    ''' </summary>
    Private Sub RibbonButton156_Click(sender As Object, e As EventArgs) Handles RibbonButton156.Click 'NC_NCUI_101
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New NC_NCUI_101
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Report index 44 in the shared print-document form. The handlers that follow set indices 45
    ''' through 52 in the same way.
    ''' </summary>
    Private Sub RibbonButton261_Click(sender As Object, e As EventArgs) Handles RibbonButton261.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New PR_ReportC1PrintDocument
        g_ReportIndex = 44 'NC-101 MI
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        ' The If body is empty, so the dialog result is discarded just as in the handlers above.
        If frm.ShowDialog() = DialogResult.OK Then
        End If
        frm.Dispose()

    End Sub

    Private Sub RibbonButton263_Click(sender As Object, e As EventArgs) Handles RibbonButton263.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New PR_ReportC1PrintDocument
        g_ReportIndex = 45 'NC-Q-3-1C MI
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton265_Click(sender As Object, e As EventArgs) Handles RibbonButton265.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New PR_ReportC1PrintDocument
        g_ReportIndex = 46 'NC-107 MI
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Report index 47 in the shared form. Only the index distinguishes this handler from its
    ''' neighbours.
    ''' </summary>
    Private Sub RibbonButton267_Click(sender As Object, e As EventArgs) Handles RibbonButton267.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New PR_ReportC1PrintDocument
        g_ReportIndex = 47 'Rep 2 MI
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then

        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton269_Click(sender As Object, e As EventArgs) Handles RibbonButton269.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New PR_ReportC1PrintDocument
        g_ReportIndex = 48 'Rep 2A MI
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then
        End If
        frm.Dispose()

    End Sub

    ''' <summary>
    ''' Report index 49, set through the same shared global before the dialog is shown.
    ''' </summary>
    Private Sub RibbonButton166_Click(sender As Object, e As EventArgs) Handles RibbonButton166.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New PR_ReportC1PrintDocument
        g_ReportIndex = 49 'Rep 2B MI
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Report index 51 in the shared print-document form, with the year converted through Val.
    ''' </summary>
    Private Sub RibbonButton272_Click(sender As Object, e As EventArgs) Handles RibbonButton272.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New PR_ReportC1PrintDocument
        g_ReportIndex = 51 'Rep 3LF MI
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Report index 52, the last index set in this class. The year and quarter handling matches the
    ''' other report buttons.
    ''' </summary>
    Private Sub RibbonButton274_Click(sender As Object, e As EventArgs) Handles RibbonButton274.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm = New PR_ReportC1PrintDocument
        g_ReportIndex = 52 'DH-563 MI
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If frm.ShowDialog() = DialogResult.OK Then
        End If
        frm.Dispose()
    End Sub
End Class
