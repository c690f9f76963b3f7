' Handles ribbon button clicks on the main form by opening modal state forms, report previews or
' PDF documents. Most handlers first copy the period typed in the first two numeric boxes into the
' shared globals g_Year and g_Quarter, and report handlers also set g_Reportindex, before showing
' a dialog that can read them. Where one button serves several years, the year is compared against
' fixed cutoffs to choose a form variant, or a stored PDF path passed to PrintPdfFileFromPayroll.
' Dialog results are never acted on; each dialog is disposed once it closes.
Imports System.Windows
Partial Public NotInheritable Class MainFormPR
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "Form Events"
    ''' <summary>
    ''' Stores the ribbon's year and quarter in the shared globals before the dialog opens, so the
    ''' form shown works on the period currently typed in the first two numeric boxes. Most handlers
    ''' below repeat this sequence: set the globals, show the dialog, then dispose it.
    ''' </summary>
    Private Sub RibbonButton152_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton152.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' CInt throws on text that is not a number, such as an empty box, so the handler stops
        ' here with an exception; Val on the next line instead yields 0 for such text, e.g.
        ' Val("3") is 3 and Val("") is 0.
        g_Year = CInt(RibbonNumericBox1.Text)
        g_Quarter = Val(RibbonNumericBox2.Text)
        Dim frm As New MT_UI_5
        ' The dialog result is ignored; OK and any other way of closing both fall through to
        ' Dispose.
        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
        End If
        ' A form shown with ShowDialog is only hidden when it closes, not disposed, so it is
        ' released explicitly here.
        frm.Dispose()
    End Sub
    ''' <summary>
    ''' Passes a path held in a class-level field to the shared PDF routine. No year or quarter is
    ''' read, so every period gets the same document.
    ''' </summary>
    Private Sub RibbonButton153_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton153.Click
        Dim strPdfFilePath As String = String.Empty
        strPdfFilePath = strCA_MinimumWageStatement
        PrintPdfFileFromPayroll(strPdfFilePath)
    End Sub

    Private Sub RibbonButton154_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton154.Click
        Dim strPdfFilePath As String = String.Empty
        strPdfFilePath = strCA_ProRecords23
        PrintPdfFileFromPayroll(strPdfFilePath)
    End Sub

    Private Sub RibbonButton155_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

#End Region

    Private Sub RibbonButton213_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton213.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        g_Year = CInt(RibbonNumericBox1.Text)
        g_Quarter = Val(RibbonNumericBox2.Text)
        Dim frm As New WI_UC101
        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton215_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton215.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        g_Year = CInt(RibbonNumericBox1.Text)
        g_Quarter = Val(RibbonNumericBox2.Text)
        Dim frm As New WI_WT_7
        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton198_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton198.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        g_Year = CInt(RibbonNumericBox1.Text)
        g_Quarter = Val(RibbonNumericBox2.Text)
        Dim frm As New OK_WTH10001

        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton197_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton197.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        g_Year = CInt(RibbonNumericBox1.Text)
        g_Quarter = Val(RibbonNumericBox2.Text)
        Dim frm As New OK_WTH10004
        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton139_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton139.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        g_Year = CInt(RibbonNumericBox1.Text)
        g_Quarter = Val(RibbonNumericBox2.Text)
        ' Opens the form only for year 2020 with quarter 1. For any other period, e.g. 2021
        ' quarter 1 or 2020 quarter 2, the handler ends without showing anything. The quarter is
        ' read again from the box with Val rather than taken from g_Quarter.
        If (g_Year = 2020 And Val(RibbonNumericBox2.Text) = 1) Then
            Dim frm As New LA_1201
            If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            End If
            frm.Dispose()
        End If
    End Sub

    Private Sub RibbonButton186_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton186.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        g_Year = CInt(RibbonNumericBox1.Text)
        g_Quarter = Val(RibbonNumericBox2.Text)
        ' Years after 2026 open nothing. This check comes first, so the branches below only ever
        ' see 2026 or earlier.
        If (g_Year > 2026) Then Exit Sub

        ' Picks the variant by year: 2025 or 2026 gives RI_TX17_25, 2024 gives RI_TX17_24, and
        ' 2023 or earlier gives RI_TX17.
        If (g_Year > 2024) Then
            Dim frm As New RI_TX17_25
            If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

            End If
            frm.Dispose()
        ElseIf (g_Year > 2023) Then
            Dim frm As New RI_TX17_24
            If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

            End If
            frm.Dispose()
        Else
            Dim frm As New RI_TX17
            If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

            End If
            frm.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' This is the method wired to RibbonButton155's Click event; it prints the PDF whose path is
    ''' stored in the class-level field.
    ''' </summary>
    Private Sub RibbonButton155_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton155.Click
        Dim strPdfFilePath As String = String.Empty
        strPdfFilePath = strCA_MultiTenantResidentialRent
        PrintPdfFileFromPayroll(strPdfFilePath)
    End Sub

    Private Sub RibbonButton159_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton159.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        g_Year = CInt(RibbonNumericBox1.Text)
        g_Quarter = Val(RibbonNumericBox2.Text)
        Dim frm As New SD_21
        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton160_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton160.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        g_Year = CInt(RibbonNumericBox1.Text)
        g_Quarter = Val(RibbonNumericBox2.Text)
        Dim frm As New ND_306
        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton214_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton214.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        g_Year = CInt(RibbonNumericBox1.Text)
        g_Quarter = Val(RibbonNumericBox2.Text)
        Dim frm As New NH_NHES
        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton161_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton161.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        g_Year = CInt(RibbonNumericBox1.Text)
        g_Quarter = Val(RibbonNumericBox2.Text)
        Dim frm As New NE_UI11T
        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton162_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton162.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        g_Year = CInt(RibbonNumericBox1.Text)
        g_Quarter = Val(RibbonNumericBox2.Text)
        Dim frm As New NE_UI11W
        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton163_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton163.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        g_Year = CInt(RibbonNumericBox1.Text)
        g_Quarter = Val(RibbonNumericBox2.Text)
        Dim frm As New NE_941N
        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton164_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton164.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        g_Year = CInt(RibbonNumericBox1.Text)
        g_Quarter = Val(RibbonNumericBox2.Text)
        Dim frm As New NE_W_3N
        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton230_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton230.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        g_Year = CInt(RibbonNumericBox1.Text)
        g_Quarter = Val(RibbonNumericBox2.Text)
        ' Thresholds are tested from the highest down, so each ElseIf only sees years below the
        ' previous cutoff. 2027 or later prints the stored PDF and returns, 2024 to 2026 opens the
        ' _24 variant, 2021 to 2023 opens the _21 variant, and 2020 or earlier opens the base one.
        If (Val(RibbonNumericBox1.Text) > 2026) Then
            PrintPdfFileFromPayroll(strIL_Schedule_P_27)
            Exit Sub
        End If
        If (Val(RibbonNumericBox1.Text) > 2023) Then
            OpenForm_IL_Schedule_P_24()
        ElseIf (Val(RibbonNumericBox1.Text) > 2020) Then
            OpenForm_IL_Schedule_P_21()
        Else
            OpenForm_IL_Schedule_P()
        End If

    End Sub

    Private Sub RibbonButton199_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton199.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' The report document is constructed before g_ReportIndex and g_Year are set, but both
        ' hold their new values before ShowDialog. This handler does not touch g_Quarter, so the
        ' report sees whatever quarter an earlier handler stored.
        Dim PR_Report As New PR_ReportC1PrintDocument
        g_ReportIndex = 94
        g_Year = CInt(Val(RibbonNumericBox1.Text))
        If (PR_Report.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
        End If
        PR_Report.Dispose()
    End Sub

    Private Sub RibbonButton239_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton239.Click
        Dim strPdfFilePath As String = String.Empty
        strPdfFilePath = strMO_C_3364
        PrintPdfFileFromPayroll(strPdfFilePath)
    End Sub

    Private Sub RibbonButton250_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton250.Click
        ' No globals are set before this dialog, so it sees the year and quarter stored last, or
        ' their initial values if no handler has run yet.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim frm As New PR_AdjustForm

        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then


        End If
        frm.Dispose()

    End Sub

    Private Sub RibbonButton121_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton121.Click

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Box text is assigned straight to the globals without CInt or Val, so any conversion is
        ' the implicit one for their declared types.
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text

        Dim frm As New KY_42A801_18

        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
        End If
        frm.Dispose()

    End Sub

    Private Sub RibbonButton271_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton271.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim frm As New PR_QuickEntry

        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

        End If
        frm.Dispose()
    End Sub



    Private Sub RibbonButton321_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton321.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text

        Dim frm As New OH_IT_3

        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton225_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton225.Click

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text

        Dim frm As New UT_33H

        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then


        End If
        frm.Dispose()

    End Sub

    Private Sub RibbonButton227_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton227.Click
        ' The PDF is looked for beside the running executable. Process.Start on a document path
        ' opens it with the program associated with .pdf files. If the file is absent, the click
        ' does nothing and no message is shown.
        Dim AccessInstruction As String = (My.Application.Info.DirectoryPath + "\PR_908_10.pdf")

        If System.IO.File.Exists(AccessInstruction) = True Then
            System.Diagnostics.Process.Start(AccessInstruction)
        End If
    End Sub

    Private Sub RibbonButton228_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton228.Click
        Dim AccessInstruction As String = (My.Application.Info.DirectoryPath + "\PR_SCI_433.pdf")

        If System.IO.File.Exists(AccessInstruction) = True Then
            System.Diagnostics.Process.Start(AccessInstruction)
        End If
    End Sub

    Private Sub RibbonButton226_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton226.Click

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim PR_Report As New PR_ReportC1PrintDocument
        g_ReportIndex = 21
        g_Year = CInt(Val(RibbonNumericBox1.Text))
        ' Unlike the year, which is converted with Val and CInt, the quarter is stored as the raw
        ' box text.
        g_Quarter = RibbonNumericBox2.Text
        If (PR_Report.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
        End If
        PR_Report.Dispose()

    End Sub

    ''' <summary>
    ''' Wired to both RibbonButton322 and RibbonButton243, so the two buttons show the same report
    ''' with the same index.
    ''' </summary>
    Private Sub RibbonButton322_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton322.Click, RibbonButton243.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim PR_Report As New PR_ReportC1PrintDocument
        g_ReportIndex = 100
        g_Year = CInt(Val(RibbonNumericBox1.Text))
        g_Quarter = RibbonNumericBox2.Text
        If (PR_Report.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
        End If
        PR_Report.Dispose()
    End Sub

    Private Sub RibbonButton134_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton134.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text

        ' From 2026 on, the stored PDF is printed and the form is skipped; e.g. 2026 prints and
        ' 2025 opens MD_MW508. The globals have already been updated in either case.
        If (Val(RibbonNumericBox1.Text) > 2025) Then
            PrintPdfFileFromPayroll(strMD_MW508_25)
            Exit Sub
        End If

        Dim frm As New MD_MW508
        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
        End If
        frm.Dispose()

    End Sub

    Private Sub RibbonButton130_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton130.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim PR_Report As New PR_ReportC1PrintDocument
        ' Apart from the index value, this handler and the two after it are identical. Year and
        ' quarter go in as raw text, as in the handlers above that skip CInt.
        g_ReportIndex = 103
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If (PR_Report.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
        End If
        PR_Report.Dispose()
    End Sub

    Private Sub RibbonButton131_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton131.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim PR_Report As New PR_ReportC1PrintDocument
        g_ReportIndex = 36
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If (PR_Report.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
        End If
        PR_Report.Dispose()
    End Sub

    Private Sub RibbonButton273_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton273.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim PR_Report As New PR_ReportC1PrintDocument
        g_ReportIndex = 107
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If (PR_Report.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
        End If
        PR_Report.Dispose()
    End Sub

    Private Sub RibbonButton144_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton144.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text

        Dim frm As New MN_MDES_1D

        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
        End If
        frm.Dispose()
    End Sub


    Private Sub RibbonButton323_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton323.Click
        Dim strPdfFilePath As String = String.Empty
        strPdfFilePath = strNC_MC_63
        PrintPdfFileFromPayroll(strPdfFilePath)
    End Sub

    Private Sub RibbonButton325_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton325.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' The year passes through Val before CInt, so text without leading digits becomes 0
        ' instead of throwing. Here the report index is set before the document is constructed,
        ' while most report handlers set it after construction.
        g_Year = CInt(Val(RibbonNumericBox1.Text))
        g_Quarter = RibbonNumericBox2.Text
        g_ReportIndex = 105
        Dim PR_Report As New PR_ReportC1PrintDocument
        If (PR_Report.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
        End If
        PR_Report.Dispose()
    End Sub

    Private Sub RibbonButton93_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton93.Click
        ' The gate checks the values in boxes 5 and 6. The year tested below and stored in g_Year
        ' comes from box 1, so the two can differ.
        If SelectedYearAndQuarter(RibbonNumericBox5.Text, RibbonNumericBox6.Text) = False Then Exit Sub
        ' For 2027 or later, the stored PDF is printed and the method returns before g_Year is set
        ' or the wait cursor is shown.
        If (Val(RibbonNumericBox1.Text) > 2026) Then
            PrintPdfFileFromPayroll(strForm_W2_2025)
            Exit Sub
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim frm As New PR_W2GUReport
        g_Year = CInt(Val(RibbonNumericBox1.Text))
        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton94_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton94.Click
        ' Same gate and year cutoff as the handler above, with a different report form and
        ' fallback PDF path.
        If SelectedYearAndQuarter(RibbonNumericBox5.Text, RibbonNumericBox6.Text) = False Then Exit Sub
        If (Val(RibbonNumericBox1.Text) > 2026) Then
            PrintPdfFileFromPayroll(strW3SS_2025_PR)
            Exit Sub
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim frm As New PR_W3SSReport
        g_Year = CInt(Val(RibbonNumericBox1.Text))
        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
        End If
        frm.Dispose()
    End Sub

    Private Sub RibbonButton95_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton95.Click
        Dim AccessInstruction As String = (My.Application.Info.DirectoryPath + "\PR_AnnualInstruction.pdf")

        If System.IO.File.Exists(AccessInstruction) = True Then
            System.Diagnostics.Process.Start(AccessInstruction)
        End If
    End Sub

    Private Sub RibbonButton96_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton96.Click
        ' Same lookup as the other instruction buttons: the file must sit in the application
        ' directory under exactly this name, or the click does nothing.
        Dim AccessInstruction As String = (My.Application.Info.DirectoryPath + "\PR_C-Instruction50.pdf")

        If System.IO.File.Exists(AccessInstruction) = True Then
            System.Diagnostics.Process.Start(AccessInstruction)
        End If
    End Sub

    Private Sub RibbonButton29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton29.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' Opens the dialog without setting any globals first, like the adjustment and quick-entry
        ' handlers.
        Dim frm As New PR_OvertimeCompensation
        If (frm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
        End If
        frm.Dispose()
    End Sub

End Class
