' Ribbon click handlers for the payroll main form open state and federal tax screens, reports and
' PDF files. Most handlers follow one pattern: set a wait cursor, copy the ribbon's year box
' (RibbonNumericBox1), quarter box (RibbonNumericBox2) and sometimes the state combo or a report
' index into the shared globals g_Year, g_Quarter, g_strState and g_ReportIndex, then create a
' dialog, show it modally and dispose it. The globals are always assigned before ShowDialog, so
' they hold the ribbon's values while the dialog is open. The dialog result is tested but never
' acted on, so every handler ends the same way whether the user confirms or cancels. Some handlers
' are shared by many ribbon buttons through a single Handles list, and a few only hand a file name
' to PrintPdfFileFromPayroll.
#Region "Imports"

Imports System.Windows.Forms
Imports C1.Win.C1Ribbon
Imports C1.Win.C1Command
Imports System
Imports Microsoft.VisualBasic
Imports C1.Win.C1FlexGrid
Imports System.Data.OleDb
Imports System.IO
Imports C1.Win.C1Input
Imports C1.Win.C1Input.C1DateEdit
Imports System.Data
Imports System.Data.SqlServerCe
#End Region

Partial Public NotInheritable Class MainFormPR
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "Screen Controls"

#Region "Federal Menu"

#Region "Processing"

    ''' <summary>
    ''' Opens the EFTPS screen modally. The OK branch is empty, so the outcome of the dialog changes
    ''' nothing here.
    ''' </summary>
    Private Sub RibbonButton38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton38.Click 'EFTPS
        ' The wait cursor covers the time spent constructing the dialog. It is not restored
        ' explicitly anywhere in this handler.
        Cursor.Current = Cursors.WaitCursor
        Dim f As New PR_EFTPS
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        ' A form shown with ShowDialog is not disposed when it closes, so every handler in this
        ' file calls Dispose itself once the dialog returns.
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the employee timesheet screen without setting any of the shared year or quarter
    ''' globals.
    ''' </summary>
    Private Sub RibbonButton39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton39.Click 'EMPLOYEE TIMESHEET
        Cursor.Current = Cursors.WaitCursor
        Dim f As New PR_EmployeeTimeSheet_New
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    Private Sub RibbonButton41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton41.Click 'MISC TAXES REPORT
        Cursor.Current = Cursors.WaitCursor
        Dim f As New PR_MiscDeductionReport
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the employer annual SUI report. No year is copied from the ribbon, unlike the state
    ''' report handlers further down.
    ''' </summary>
    Private Sub RibbonButton43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton43.Click 'Employer Annual SUI Report
        Cursor.Current = Cursors.WaitCursor
        Dim f As New PR_EmployerAnnualSUIReport
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    Private Sub RibbonButton44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton44.Click 'Employer Annual SWT Report
        Cursor.Current = Cursors.WaitCursor
        Dim f As New PR_EmployerAnnualSWTReport
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    Private Sub RibbonButton45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton45.Click 'LABOR CONTRACTORS REPORT
        Cursor.Current = Cursors.WaitCursor
        Dim f As New PR_LaborContractorsReport
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

#End Region

#Region "Printing"

#Region "STATE TAXES"

    ''' <summary>
    ''' Opens the Washington risk class screen when Washington is selected in the state combo, and
    ''' the local rates and limits setup screen for every other state.
    ''' </summary>
    Private Sub RibbonButton307_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton307.Click 'RISK CLASS OR LOCAL RATES
        Cursor.Current = Cursors.WaitCursor
        ' Copies the year box text as it stands, without Val, so any conversion depends on the
        ' type of g_Year.
        g_Year = RibbonNumericBox1.Text
        ' The comparison is an exact match on the full combo text, code and name together. Any
        ' other text, including a different spelling or case, falls through to the local rates
        ' screen.
        If StateComboBox.Text = "WA WASHINGTON" Then
            Module_WA.OpenWashingtonRiskClassScreen()
            ' Without this exit, the local rates screen would open after the Washington screen
            ' returns.
            Exit Sub
        End If
        OpenLocalRatesLimitsSetupScreen()
    End Sub

    Private Sub RibbonButton308_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton308.Click 'School District
        Cursor.Current = Cursors.WaitCursor
        Dim f As New OH_SchoolDistrictInformation
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' The Ohio school district tax report needs both the year and the quarter, so both ribbon
    ''' boxes are copied before the dialog opens.
    ''' </summary>
    Private Sub RibbonButton208_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton208.Click 'School District Tax Report
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        Dim f As New OH_SchoolDistrictTaxReport
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Same pattern as the school district tax report: year and quarter are copied, then the
    ''' Washington industrial insurance report opens.
    ''' </summary>
    Private Sub RibbonButton218_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton218.Click 'WA_IndustrialInsurance.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        Dim f As New WA_IndustrialInsuranceReport
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

#End Region

#End Region

#Region "Reports"

#Region "Federal"

    ''' <summary>
    ''' Each time the tab is selected, the quarter box is reset to the current calendar quarter,
    ''' which overwrites any value the user typed earlier.
    ''' </summary>
    Private Sub RibbonTab4_Select(ByVal sender As Object, ByVal e As System.EventArgs) Handles RibbonTab4.Select
        ' DatePart with DateInterval.Quarter returns 1 to 4. For example, a date in August gives
        ' 3, which becomes the box's text.
        RibbonNumericBox6.Text = DateAndTime.DatePart(DateInterval.Quarter, Now)
    End Sub

#End Region

#End Region

#End Region

#Region "Payroll Menu"

#Region "Processing"

    Private Sub RibbonButton309_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton309.Click 'TAX TABLES
        ' Builds the path from the application's install directory rather than the working
        ' directory.
        Dim strPDFFileName As String = My.Application.Info.DirectoryPath & "\PayrollFinTaxTables.pdf"
        ' If the PDF is missing, the click does nothing and shows no message.
        If System.IO.File.Exists(strPDFFileName) = True Then
            ' Process.Start passes the path to the shell, so the PDF opens in whatever viewer is
            ' associated with that file type.
            System.Diagnostics.Process.Start(strPDFFileName)
        End If
    End Sub

    ''' <summary>
    ''' Opens the post-to-GL screen. The unpost screen below follows the same pattern and also reads
    ''' nothing from the ribbon.
    ''' </summary>
    Private Sub RibbonButton310_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton310.Click 'POST TO GL
        Cursor.Current = Cursors.WaitCursor
        Dim f As New PR_PostToGL
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    Private Sub RibbonButton311_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton311.Click 'UnPostToGL
        Cursor.Current = Cursors.WaitCursor
        Dim f As New PR_UnPostingFromGL
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

#End Region

#Region "Tools"

    ''' <summary>
    ''' The three timecard handlers in this region open their screens without copying any ribbon
    ''' values into the globals.
    ''' </summary>
    Private Sub RibbonButton60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton60.Click 'Timecard Window
        Cursor.Current = Cursors.WaitCursor
        Dim f As New PR_TimecardReport
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    Private Sub RibbonButton312_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton312.Click 'Timecard Activities
        Cursor.Current = Cursors.WaitCursor
        Dim f As New PR_TimecardActivities
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    Private Sub RibbonButton313_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton313.Click 'Timecard Setup
        Cursor.Current = Cursors.WaitCursor
        Dim f As New PR_TimecardSettings
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

#End Region

#Region "Printing"

    Private Sub RibbonButton66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton66.Click
        ' This is the only call here whose name starts with a backslash. The year-based names
        ' below have no separator.
        Call PrintPdfFileFromPayroll("\strCountyInfo.pdf")
    End Sub

    Private Sub RibbonButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton5.Click 'PR_Report Template
        Dim f As New PR_ReportC1Report
        ' The report index is set on the instance before ShowDialog, unlike the report handlers
        ' further down that use the global g_ReportIndex.
        f.m_ReportIndex = 0
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' The email and client entries template handlers show no wait cursor before opening their
    ''' dialogs.
    ''' </summary>
    Private Sub RibbonButton314_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton314.Click 'Email
        Dim f As New PR_Email
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    Private Sub RibbonButton315_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton315.Click 'Client Entries Template
        Dim f As New PR_ClientEntriesTemplate
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

#End Region

#Region "Reports"

    ''' <summary>
    ''' Opens the screen for changing the state "other" description, again without any ribbon
    ''' values.
    ''' </summary>
    Private Sub RibbonButton61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton61.Click
        Dim f As New PR_ChangeStateOtherDescription
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub


    ''' <summary>
    ''' One activities form serves several purposes. Here its m_MyForm value and caption are set
    ''' before it is shown, so it runs in custom-report mode.
    ''' </summary>
    Private Sub RibbonButton320_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton320.Click
        Cursor.Current = Cursors.WaitCursor
        Dim f As New PR_ActivitiesForm
        ' Must be assigned before ShowDialog, because the form can only read it while it is being
        ' loaded or shown.
        f.m_MyForm = AME_Form._PR_CustomReport
        f.Text = "Printing Custom Reports"
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

#Region "State"

    ''' <summary>
    ''' Opens the New Jersey quarterly form with both year and quarter copied as text.
    ''' </summary>
    Private Sub RibbonButton167_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton167.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        Dim f As New NJ_927_20
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    Private Sub RibbonButton168_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton168.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        Dim f As New NJ_WR_30
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the New Jersey annual form, so only the year is copied. Any g_Quarter left by an
    ''' earlier handler stays unchanged.
    ''' </summary>
    Private Sub RibbonButton169_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton169.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        Dim f As New NJ_W_3M
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Builds a two-character name from the year box and passes it to PrintPdfFileFromPayroll. Four
    ''' handlers here do exactly the same thing.
    ''' </summary>
    Private Sub RibbonButton81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton81.Click
        Dim strFileName As String = String.Empty
        ' Mid takes the third and fourth characters of the year, for example "2023" gives "23". If
        ' the text has fewer than three characters, Mid returns an empty string. Appending "" does
        ' not change the result.
        strFileName = Mid(RibbonNumericBox1.Text, 3, 2) & ""
        Call PrintPdfFileFromPayroll(strFileName)
    End Sub

    Private Sub RibbonButton108_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton108.Click
        Dim strFileName As String = String.Empty
        strFileName = Mid(RibbonNumericBox1.Text, 3, 2) & ""
        Call PrintPdfFileFromPayroll(strFileName)
    End Sub

    Private Sub RibbonButton135_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton135.Click
        Dim strFileName As String = String.Empty
        strFileName = Mid(RibbonNumericBox1.Text, 3, 2) & ""
        Call PrintPdfFileFromPayroll(strFileName)
    End Sub

    Private Sub RibbonButton136_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton136.Click
        Dim strFileName As String = String.Empty
        strFileName = Mid(RibbonNumericBox1.Text, 3, 2) & ""
        Call PrintPdfFileFromPayroll(strFileName)
    End Sub

    ''' <summary>
    ''' Opens the MODES screen with year and quarter both copied as text.
    ''' </summary>
    Private Sub RibbonButton146_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton146.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        Dim f As New MODES
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    Private Sub RibbonButton147_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton147.Click
        Dim strFileName As String = String.Empty
        strFileName = ""
        Call PrintPdfFileFromPayroll(strFileName)
    End Sub

    ''' <summary>
    ''' Opens the Missouri W-3 screen as an annual form, copying only the year.
    ''' </summary>
    Private Sub RibbonButton148_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton148.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        Dim f As New MO_W3
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    Private Sub RibbonButton138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton138.Click
        Dim strFileName As String = String.Empty
        strFileName = ""
        Call PrintPdfFileFromPayroll(strFileName)
    End Sub

    ''' <summary>
    ''' The quarter goes through Val while the year stays text. Val returns the leading number, so
    ''' "3" gives 3, and empty or non-numeric text gives 0.
    ''' </summary>
    Private Sub RibbonButton220_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton220.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = Val(RibbonNumericBox2.Text)
        Dim f As New VA_FC_20
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    Private Sub RibbonButton221_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton221.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = Val(RibbonNumericBox2.Text)
        Dim f As New VA_FC_21
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    Private Sub RibbonButton222_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton222.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = Val(RibbonNumericBox2.Text)
        Dim f As New VA_5
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    Private Sub RibbonButton224_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton224.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = Val(RibbonNumericBox2.Text)
        Dim f As New VA_6
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the Virginia annual form VA_15 with only the year copied. The VA_16 handler below does
    ''' the same.
    ''' </summary>
    Private Sub RibbonButton223_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton223.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        Dim f As New VA_15
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    Private Sub RibbonButton18_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton18.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        Dim f As New VA_16
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Handles ten ribbon buttons with one method. The sender is never checked, so every one of
    ''' those buttons opens the same local report with the same globals.
    ''' </summary>
    Private Sub OpenLocalReport(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton42.Click, RibbonButton10.Click, _
        RibbonButton88.Click, RibbonButton87.Click, RibbonButton110.Click, RibbonButton115.Click, RibbonButton122.Click, _
        RibbonButton141.Click, RibbonButton149.Click, RibbonButton179.Click
        g_Year = RibbonNumericBox1.Text
        g_Quarter = RibbonNumericBox2.Text
        ' The state combo text is copied so the local report knows which state is selected. This
        ' is the only handler in the file that sets g_strState.
        g_strState = StateComboBox.Text
        ' Here the wait cursor is set after the globals are copied, unlike most handlers. Since
        ' copying text is quick, the order makes no visible difference.
        Cursor.Current = Cursors.WaitCursor
        Dim f As New PR_LocalReport
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Handles twenty-six ribbon buttons, each mapped to the same quarterly subject SUI wages
    ''' report. The button pressed does not affect which report is produced.
    ''' </summary>
    Private Sub OpenQuarterlySubjectSUIWagesReport(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton73.Click, _
        RibbonButton79.Click, RibbonButton84.Click, RibbonButton86.Click, RibbonButton124.Click, RibbonButton151.Click, _
        RibbonButton165.Click, RibbonButton181.Click, RibbonButton219.Click, RibbonButton234.Click, RibbonButton59.Click, _
        RibbonButton241.Click, RibbonButton244.Click, RibbonButton247.Click, RibbonButton249.Click, RibbonButton262.Click, _
        RibbonButton264.Click, RibbonButton266.Click, RibbonButton268.Click, RibbonButton270.Click, RibbonButton279.Click, _
        RibbonButton281.Click, RibbonButton283.Click, RibbonButton285.Click, RibbonButton289.Click, RibbonButton293.Click
        Cursor.Current = Cursors.WaitCursor
        ' The conversion is the reverse of the Virginia handlers: the year goes through Val and
        ' the quarter is copied as text.
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        ' Report index 18 is fixed for all of these buttons and is stored globally before the
        ' print document form is shown.
        g_ReportIndex = 18
        Dim f As New PR_ReportC1PrintDocument
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the Minnesota MDES-1D screen, with the quarter converted through Val.
    ''' </summary>
    Private Sub RibbonButton287_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton287.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = Val(RibbonNumericBox2.Text)
        Dim f As New MN_MDES_1D
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Uses the same print document form as the SUI wages handler but selects report index 64
    ''' instead.
    ''' </summary>
    Private Sub RibbonButton291_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton291.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        g_ReportIndex = 64
        Dim f As New PR_ReportC1PrintDocument
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the South Carolina UCE-120 screen. The UCE-120A handler below is identical apart from
    ''' the form it creates.
    ''' </summary>
    Private Sub RibbonButton183_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton183.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = Val(RibbonNumericBox2.Text)
        Dim f As New SC_UCE_120
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    Private Sub RibbonButton184_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton184.Click
        Cursor.Current = Cursors.WaitCursor
        g_Year = RibbonNumericBox1.Text
        g_Quarter = Val(RibbonNumericBox2.Text)
        Dim f As New SC_UCE_120A
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

    Private Sub RibbonButton185_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton185.Click
        ' The first three quarters open SC_WH_1605. A quarter of 4 or more does nothing and shows
        ' no message. Empty text counts as 0, so it still opens the form.
        If Val(RibbonNumericBox2.Text) < 4 Then
            Cursor.Current = Cursors.WaitCursor
            g_Year = RibbonNumericBox1.Text
            g_Quarter = Val(RibbonNumericBox2.Text)
            Dim f As New SC_WH_1605
            If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

            End If
            f.Dispose()
        End If
    End Sub

    Private Sub RibbonButton26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton26.Click
        ' Only quarter 4 opens SC_WH_1606. For example, "4" gives 4 and opens it, while "3" or ""
        ' does nothing, which is the complement of the check above for quarters up to 4.
        If Val(RibbonNumericBox2.Text) = 4 Then
            Cursor.Current = Cursors.WaitCursor
            g_Year = RibbonNumericBox1.Text
            g_Quarter = Val(RibbonNumericBox2.Text)
            Dim f As New SC_WH_1606
            If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

            End If
            f.Dispose()
        End If
    End Sub

    Private Sub RibbonButton171_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton171.Click
        Dim strFileName As String = String.Empty
        strFileName = ""
        Call PrintPdfFileFromPayroll(strFileName)
    End Sub

    Private Sub RibbonButton170_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton170.Click
        Dim strFileName As String = String.Empty
        strFileName = ""
        Call PrintPdfFileFromPayroll(strFileName)
    End Sub

    ''' <summary>
    ''' Opens the print document form with report index 93, using year and quarter from the ribbon.
    ''' </summary>
    Private Sub RibbonButton50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton50.Click
        Cursor.Current = Cursors.WaitCursor
        ' Unlike the other print document handlers, the form is created before the globals are
        ' assigned. The values are still in place before ShowDialog.
        Dim f As New PR_ReportC1PrintDocument
        ' Index 93 selects a different report than 18 or 64, even though the form class is the
        ' same.
        g_ReportIndex = 93
        g_Year = Val(RibbonNumericBox1.Text)
        g_Quarter = RibbonNumericBox2.Text
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        f.Dispose()
    End Sub

#End Region

#End Region

#End Region

#End Region

End Class
