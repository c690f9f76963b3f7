' Ribbon click handlers for state payroll forms, each doing one of three things. Some pass a
' stored PDF file name to PrintPdfFileFromPayroll. Some copy the year and quarter boxes into the
' shared globals g_Year and g_Quarter, then open a form-specific dialog. The rest set
' g_ReportIndex as well and open the shared PR_ReportC1PrintDocument, which tells reports apart
' only by that index. In every dialog path the globals are written after the dialog is constructed
' but before ShowDialog, and the dialog is disposed once it closes, so each click builds a fresh
' window. A few handlers check the year first and may then open nothing or leave the globals
' untouched.
Imports WindowsApplication_PR.Module_Main
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports C1.C1Pdf
Imports System.Reflection.Emit

Partial Public NotInheritable Class MainFormPR
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Prints the stored blank 5681 form for the year in RibbonNumericBox5, not the year in
    ''' RibbonNumericBox1.
    ''' </summary>
    Private Sub RibbonButton232_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton232.Click
        ' The empty starting value is replaced on the next line before any use, so the print call
        ' always gets the built name.
        Dim filename As String = String.Empty
        ' Mid is 1-based and takes characters 3 and 4, so "2024" gives "24-5681.PDF". Text
        ' shorter than three characters yields "", and the name becomes "-5681.PDF".
        filename = Mid(RibbonNumericBox5.Text, 3, 2) & "-5681.PDF"
        ' No RootPath or ReportPath is put in front of the name here, unlike the Oregon blank-form
        ' buttons, so the string passed is exactly the year digits plus the fixed suffix.
        Call PrintPdfFileFromPayroll(filename)
    End Sub

    ''' <summary>
    ''' Opens AK_TQ01C modally for the selected year and quarter. A form shown with ShowDialog is
    ''' not disposed when it closes, so the explicit Dispose below is what releases it.
    ''' </summary>
    Private Sub RibbonButton22_Click(sender As Object, e As EventArgs) Handles RibbonButton22.Click
        ' The wait cursor lasts only until a message loop runs again, here the modal loop
        ' inside ShowDialog. It covers building the dialog, not the time it stays open.
        Cursor.Current = Cursors.WaitCursor
        ' The dialog is built before the globals change, so anything its constructor reads from
        ' g_Year or g_Quarter is still the previous click's selection. Only code that runs once
        ' the dialog is shown sees the new values.
        Dim nObj As New AK_TQ01C
        ' g_Year and g_Quarter are shared globals and take the raw box text here. They are
        ' assigned before ShowDialog, so the selection is in place while the dialog runs;
        ' every screen below follows this order.
        g_Year = RibbonNumericBox1.Text
        ' Box 2 supplies the quarter to every dialog in this file that takes one, and nothing here
        ' checks its range.
        g_Quarter = RibbonNumericBox2.Text
        ' The dialog result is not acted on, so OK and Cancel leave this window in the same
        ' state.
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        ' Dispose is reached only if ShowDialog returns normally. No Try block surrounds the call,
        ' so an exception from the dialog leaves the handler before this line.
        nObj.Dispose()

    End Sub

    ''' <summary>
    ''' Prints one fixed PDF whatever the boxes hold. Unlike the dialog buttons, it does not set the
    ''' wait cursor.
    ''' </summary>
    Private Sub RibbonButton233_Click(sender As Object, e As EventArgs) Handles RibbonButton233.Click
        Dim filename As String = String.Empty
        ' Fixed file name: the same PDF prints whatever year is selected.
        filename = "AK_MH_EG_TVW_SNAP_NC_AS.PDF"
        Call PrintPdfFileFromPayroll(filename)
    End Sub

    ''' <summary>
    ''' Same fixed-name pattern as RibbonButton233, but with a different stored PDF, and neither box
    ''' is read.
    ''' </summary>
    Private Sub RibbonButton52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton52.Click
        Dim filename As String = String.Empty
        filename = "AR_AR3MAR.PDF"
        Call PrintPdfFileFromPayroll(filename)
    End Sub

    ''' <summary>
    ''' One report class serves many buttons, and g_ReportIndex alone tells them apart. This
    ''' button shows report 19.
    ''' </summary>
    Private Sub RibbonButton235_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton235.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New PR_ReportC1PrintDocument
        ' The index is set after the report form is constructed, so PR_ReportC1PrintDocument has
        ' to read it once shown, just as it does g_Year.
        g_ReportIndex = 19
        ' Val reads the leading number of the text and gives 0 when there is none, so an empty
        ' year box yields year 0 rather than a conversion error.
        g_Year = Val(RibbonNumericBox1.Text)
        ' The quarter is not passed through Val, unlike the year on the line above, so an empty
        ' quarter box reaches g_Quarter as empty text.
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()

    End Sub

    ''' <summary>
    ''' Fixed-name print. The year box is not read, so the same file prints for any selection.
    ''' </summary>
    Private Sub RibbonButton64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton64.Click
        Dim filename As String = String.Empty
        filename = "AR_DWS_ARK_304.PDF"
        Call PrintPdfFileFromPayroll(filename)
    End Sub

    ''' <summary>
    ''' Opens AR_DWS_ARK_209B with the raw box text as year and quarter.
    ''' </summary>
    Private Sub RibbonButton53_Click(sender As Object, e As EventArgs) Handles RibbonButton53.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New AR_DWS_ARK_209B
        ' The year goes in as raw text, not through Val. How an empty or non-numeric box is
        ' handled therefore depends on g_Year's declared type, not on this handler.
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    ''' <summary>
    ''' Same raw-text pattern as RibbonButton53, opening AR_AR941M instead.
    ''' </summary>
    Private Sub RibbonButton54_Click(sender As Object, e As EventArgs) Handles RibbonButton54.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New AR_AR941M
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    ''' <summary>
    ''' Same pattern again, opening AR_AR3MAR. A fixed PDF with the same base name is printed by
    ''' RibbonButton52.
    ''' </summary>
    Private Sub RibbonButton55_Click(sender As Object, e As EventArgs) Handles RibbonButton55.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New AR_AR3MAR
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    ''' <summary>
    ''' Chooses between two dialogs by year. The globals are set before the choice, so whichever
    ''' dialog opens sees the same selection.
    ''' </summary>
    Private Sub RibbonButton67_Click(sender As Object, e As EventArgs) Handles RibbonButton67.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        ' Years before 2023 open AZ_UC018; 2023 and later open AZ_UC018_23. g_Year is compared
        ' as a number here, so the box text must convert to one.
        If g_Year < 2023 Then
            ' Worked case: box 1 "2022" gives 2022 < 2023 and opens this older dialog, while
            ' "2023" or "2030" takes the Else branch. Each branch declares its own nObj.
            Dim nObj As New AZ_UC018()
            If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
            End If
            nObj.Dispose()
        Else
            Dim nObj As New AZ_UC018_23()
            If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
            End If
            nObj.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' No year check: AZ_A1_QRT opens for every year, after the globals are set.
    ''' </summary>
    Private Sub RibbonButton68_Click(sender As Object, e As EventArgs) Handles RibbonButton68.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text

        Dim nObj As New AZ_A1_QRT
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()

    End Sub

    Private Sub RibbonButton69_Click(sender As Object, e As EventArgs) Handles RibbonButton69.Click
        Cursor.Current = Cursors.WaitCursor

        ' From 2026 on this button does nothing. The globals are not updated and no screen
        ' opens, so a later screen still sees the previous selection.
        If Val(RibbonNumericBox1.Text) < 2026 Then
            ' Val is used only for the gate, and g_Year still gets the raw text. An empty box
            ' passes the gate as 0 and then stores the empty text.
            g_Year = RibbonNumericBox1.Text
            g_Quarter = RibbonNumericBox2.Text
            ' Worked case: "2025" gives 2025 < 2026 and opens AZ_A1_R_18, while "2026" skips the
            ' whole block.
            Dim nObj As New AZ_A1_R_18
            If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
            End If
            nObj.Dispose()
        End If
    End Sub

    Private Sub RibbonButton70_Click(sender As Object, e As EventArgs) Handles RibbonButton70.Click
        Cursor.Current = Cursors.WaitCursor
        ' Only years below 2019 update the globals. Of those, only 2018 opens a screen; other
        ' years fall through the Select Case with no dialog.
        If Val(RibbonNumericBox1.Text) < 2019 Then
            ' The gate and the stored value read the same text in two ways: Val for the test, the
            ' plain assignment for g_Year. The Case match below depends on the second.
            g_Year = RibbonNumericBox1.Text
            g_Quarter = RibbonNumericBox2.Text
            Select Case g_Year
                ' Worked case: "2018" passes the gate and matches here, "2017" passes the gate but
                ' matches no Case, and "2019" never reaches the Select.
                Case 2018
                    Dim nObj As New AZ_A1_APR_18
                    If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    End If
                    nObj.Dispose()
            End Select
        End If
    End Sub

    Private Sub RibbonButton71_Click(sender As Object, e As EventArgs) Handles RibbonButton71.Click
        Dim filename As String = String.Empty
        ' Same two-digit rule as form 5681 but read from RibbonNumericBox1: "2023" gives
        ' "23-ACC.PDF".
        filename = Mid(RibbonNumericBox1.Text, 3, 2) & "-ACC.PDF"
        ' Worked case: "2023" becomes "23-ACC.PDF". A two-character box such as "23" gives Mid's
        ' empty result and the name "-ACC.PDF".
        Call PrintPdfFileFromPayroll(filename)
    End Sub

    ''' <summary>
    ''' Fixed-name print of AZ_TAB_10-602.PDF, independent of both boxes.
    ''' </summary>
    Private Sub RibbonButton236_Click(sender As Object, e As EventArgs) Handles RibbonButton236.Click
        Dim filename As String = String.Empty
        filename = "AZ_TAB_10-602.PDF"
        Call PrintPdfFileFromPayroll(filename)
    End Sub

    ''' <summary>
    ''' Opens WA_5208A. RibbonButton217 below opens the companion WA_5208B with identical setup.
    ''' </summary>
    Private Sub RibbonButton216_Click(sender As Object, e As EventArgs) Handles RibbonButton216.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New WA_5208A
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()

    End Sub

    Private Sub RibbonButton217_Click(sender As Object, e As EventArgs) Handles RibbonButton217.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New WA_5208B
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()

    End Sub

    Private Sub RibbonButton72_Click(sender As Object, e As EventArgs) Handles RibbonButton72.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New PR_ReportC1PrintDocument
        ' Report 24; the index must match the one PR_ReportC1PrintDocument expects for this
        ' button.
        g_ReportIndex = 24
        ' Val gives the report a number even for an empty box, year 0, whereas the dialog buttons
        ' hand over the raw text.
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    ''' <summary>
    ''' Opens CO_DR_1094 with the raw year and quarter text. RibbonButton75 does the same for
    ''' CO_DR_1093.
    ''' </summary>
    Private Sub RibbonButton74_Click(sender As Object, e As EventArgs) Handles RibbonButton74.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New CO_DR_1094
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()

    End Sub

    Private Sub RibbonButton75_Click(sender As Object, e As EventArgs) Handles RibbonButton75.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New CO_DR_1093
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    ''' <summary>
    ''' Opens NV_NUCS_4073. RibbonButton172 below opens NV_NUCS_4072 with the same setup.
    ''' </summary>
    Private Sub RibbonButton173_Click(sender As Object, e As EventArgs) Handles RibbonButton173.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New NV_NUCS_4073
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    Private Sub RibbonButton172_Click(sender As Object, e As EventArgs) Handles RibbonButton172.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New NV_NUCS_4072
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    Private Sub RibbonButton89_Click(sender As Object, e As EventArgs) Handles RibbonButton89.Click

    End Sub

    Private Sub RibbonButton90_Click(sender As Object, e As EventArgs) Handles RibbonButton90.Click
        Cursor.Current = Cursors.WaitCursor
        ' The setup form is built before g_Year is assigned, following the same
        ' construct-then-assign order as the other dialog buttons.
        Dim nObj As New PR_StateRatesLimitsSetup
        ' Rates and limits are set up per year, so only g_Year is assigned. g_Quarter keeps
        ' whatever an earlier button stored.
        g_Year = RibbonNumericBox1.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    ''' <summary>
    ''' Buttons 210, 240, 182 and 180 open reports 20, 21, 22 and 23 in that order. The index, not
    ''' the button number, selects the report content.
    ''' </summary>
    Private Sub RibbonButton210_Click(sender As Object, e As EventArgs) Handles RibbonButton210.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New PR_ReportC1PrintDocument
        g_ReportIndex = 20
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    Private Sub RibbonButton240_Click(sender As Object, e As EventArgs) Handles RibbonButton240.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New PR_ReportC1PrintDocument
        g_ReportIndex = 21
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    Private Sub RibbonButton182_Click(sender As Object, e As EventArgs) Handles RibbonButton182.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New PR_ReportC1PrintDocument
        g_ReportIndex = 22
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    Private Sub RibbonButton180_Click(sender As Object, e As EventArgs) Handles RibbonButton180.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New PR_ReportC1PrintDocument
        g_ReportIndex = 23
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    Private Sub RibbonButton82_Click(sender As Object, e As EventArgs) Handles RibbonButton82.Click
        Dim filename As String = String.Empty
        ' Name built from the selected year's last two digits: "2025" prints "25-7528.PDF".
        filename = Mid(RibbonNumericBox1.Text, 3, 2) & "-7528.PDF"
        ' Worked case: "2025" gives "25-7528.PDF", and an empty box gives "-7528.PDF".
        Call PrintPdfFileFromPayroll(filename)
    End Sub

    ''' <summary>
    ''' Report 25, with the same Val year and raw quarter as the other report buttons.
    ''' </summary>
    Private Sub RibbonButton78_Click(sender As Object, e As EventArgs) Handles RibbonButton78.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New PR_ReportC1PrintDocument
        g_ReportIndex = 25
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    Private Sub RibbonButton80_Click(sender As Object, e As EventArgs) Handles RibbonButton80.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text

        ' CT_CT_941_20 opens for every year; no year check is made here, unlike the Arizona
        ' buttons.
        Dim nObj As New CT_CT_941_20
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()

    End Sub

    ''' <summary>
    ''' Report 26. RibbonButton83 below opens report 27 with identical setup.
    ''' </summary>
    Private Sub RibbonButton85_Click(sender As Object, e As EventArgs) Handles RibbonButton85.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New PR_ReportC1PrintDocument
        g_ReportIndex = 26
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    Private Sub RibbonButton83_Click(sender As Object, e As EventArgs) Handles RibbonButton83.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New PR_ReportC1PrintDocument
        g_ReportIndex = 27
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    ''' <summary>
    ''' Opens GA_G_1003 with the raw year and quarter text.
    ''' </summary>
    Private Sub RibbonButton92_Click(sender As Object, e As EventArgs) Handles RibbonButton92.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New GA_G_1003
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()

    End Sub

    ''' <summary>
    ''' Fixed-name print of GA_OPT_U.PDF. Neither box is read.
    ''' </summary>
    Private Sub RibbonButton91_Click(sender As Object, e As EventArgs) Handles RibbonButton91.Click
        Dim filename As String = String.Empty
        filename = "GA_OPT_U.PDF"
        Call PrintPdfFileFromPayroll(filename)
    End Sub

    ''' <summary>
    ''' Report 28. RibbonButton97 below opens report 29.
    ''' </summary>
    Private Sub RibbonButton242_Click(sender As Object, e As EventArgs) Handles RibbonButton242.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New PR_ReportC1PrintDocument
        g_ReportIndex = 28
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    Private Sub RibbonButton97_Click(sender As Object, e As EventArgs) Handles RibbonButton97.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New PR_ReportC1PrintDocument
        g_ReportIndex = 29
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    ''' <summary>
    ''' Opens HI_HW_14_19 for any selected year. No year check picks a different dialog.
    ''' </summary>
    Private Sub RibbonButton98_Click(sender As Object, e As EventArgs) Handles RibbonButton98.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New HI_HW_14_19
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    ''' <summary>
    ''' Opens HI_HW_30 with the same raw-text setup.
    ''' </summary>
    Private Sub RibbonButton99_Click(sender As Object, e As EventArgs) Handles RibbonButton99.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New HI_HW_30
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    ''' <summary>
    ''' Report 30, with the Val year and raw quarter.
    ''' </summary>
    Private Sub RibbonButton100_Click(sender As Object, e As EventArgs) Handles RibbonButton100.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New PR_ReportC1PrintDocument
        g_ReportIndex = 30
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    ''' <summary>
    ''' Two buttons share this handler, so both open report 31 with the same year and quarter.
    ''' </summary>
    Private Sub RibbonButton245_Click(sender As Object, e As EventArgs) Handles RibbonButton245.Click, RibbonButton275.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New PR_ReportC1PrintDocument
        ' The handler never reads sender, so nothing distinguishes which of its two buttons was
        ' clicked.
        g_ReportIndex = 31
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    ''' <summary>
    ''' Report 32. Button 248 below opens report 34.
    ''' </summary>
    Private Sub RibbonButton246_Click(sender As Object, e As EventArgs) Handles RibbonButton246.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New PR_ReportC1PrintDocument
        g_ReportIndex = 32
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    Private Sub RibbonButton248_Click(sender As Object, e As EventArgs) Handles RibbonButton248.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New PR_ReportC1PrintDocument
        g_ReportIndex = 34
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

    ''' <summary>
    ''' Opens ID_TAX020 with the raw year and quarter text, following the same construct, assign,
    ''' show and dispose order as every dialog button in this file.
    ''' </summary>
    Private Sub RibbonButton101_Click(sender As Object, e As EventArgs) Handles RibbonButton101.Click
        Cursor.Current = Cursors.WaitCursor
        Dim nObj As New ID_TAX020
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        If nObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        nObj.Dispose()
    End Sub

End Class
