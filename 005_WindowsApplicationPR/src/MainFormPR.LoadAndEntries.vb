' Runs the startup of the main payroll ribbon form and handles its ribbon buttons. Load copies
' values set on the form's fields into shared globals, then checks version, customer ID and
' licence expiry, and runs company, state and table setup. When the licence is still valid, it
' sets the year ranges and SetScreenSettings enables or disables ribbon items from
' single-character flags in the module string. Most click handlers build a dialog form, show it
' modally and dispose it; the selection helpers show a message and return False when a required
' company, year or quarter is missing.
Imports System.Data.SqlServerCe
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient

Imports System.IO

Partial Public NotInheritable Class MainFormPR
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Numeric text of a C1 ribbon visual style, set before the form loads; Load converts it with
    ''' Int and CInt and casts the number to VisualStyle.
    ''' </summary>
    Public m_strVisualStyle As String = ""
    ''' <summary>
    ''' Copied into g_UserID during Load.
    ''' </summary>
    Public m_UserID As Long = 0


    ''' <summary>
    ''' The steps run in a fixed order: globals are filled first, then the identity checks, then the
    ''' setup and table routines, and only a valid licence reaches the year and screen settings.
    ''' </summary>
    Private Sub MainRibbonForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim strDefaultAmeVersion As String = g_strMainDefaultAmeVersion
        Me.Text = "Payroll 2016"

        ' The checks below test g_strCustomerID and g_strMainDefaultAmeVersion, so these copies
        ' have to come before them.
        g_strCustomerID = m_strCustomerID
        g_strMyCompanyID = m_strMyCompanyID
        g_strMyCompanyName = m_strMyCompanyName
        g_strDatabasePath = m_strDatabasePath
        g_strConnectionString = m_strConnectionString
        g_datCustomerExpDate = m_datCustomerExpDate
        g_UserID = m_UserID
        g_ProgramVisualStyle = CInt(Int((m_strVisualStyle)))
        g_strCustomerStates = m_strCustomerStates
        g_strCustomerModules = m_strCustomerModules
        Me.VisualStyle = CType(g_ProgramVisualStyle, C1.Win.C1Ribbon.VisualStyle)

        ' Exits when the version held globally differs from the one handed to this form.
        If g_strMainDefaultAmeVersion <> m_strMainAmeVersion Then Application.Exit()

        If IsNothing(g_strCustomerID) Then
            Application.Exit()
        End If

        Me.RibbonLabel2.Text = g_strMyCompanyName & " ( ID:" & g_strMyCompanyID & " )"
        InitializeStateComboBox()

        Call GetCompanySetupInformation()

        Call StateOR_CheckSTTInformation()
        Call StateOR_CheckFLInformation()
        Call StateNJ_State_Unemploymet_Information()

        Call GetAdobeReaderSetup()         'Get Adobe Reader Setup
        Call Update_Payroll_Tables()       'Update Payroll Tables
        ' Ends with a directory separator, so file names can be appended to it directly.
        g_strPayrollImagePath = IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "PayrollImages") & IO.Path.DirectorySeparatorChar


        ' Today has no time part, so on the expiry day itself the test is False and access
        ' continues through that day.
        If Today > g_datCustomerExpDate Then
            Me.windowGroup.Enabled = False
            Me.RibbonTab1.Enabled = False
            AMEMessageBoxShow(20, "License Expired")
            Application.Exit()
        Else

            ' The selectable year runs from the global minimum up to the licence's expiry year,
            ' and both year boxes start on the current year.
            g_YearNumericBoxMaximum = g_datCustomerExpDate.Year
            Me.RibbonNumericBox1.Maximum = g_YearNumericBoxMaximum
            Me.RibbonNumericBox1.Minimum = g_YearNumericBoxMinimum
            Me.RibbonNumericBox1.Value = Now.Year
            Me.RibbonNumericBox5.Maximum = g_YearNumericBoxMaximum
            Me.RibbonNumericBox5.Minimum = g_YearNumericBoxMinimum
            Me.RibbonNumericBox5.Value = Now.Year
            ' Reads the year back from the box's text after Value is set, so g_Year matches the
            ' displayed year.
            g_Year = CType(Val(Me.RibbonNumericBox1.Text), Integer)

            If IsNothing(g_strCustomerModules) Then
                Application.Exit()
            Else

                SetScreenSettings()
                Call UpdateEmployeeTable()
                Call UpdatePayTypeTable()
                Call UpdatePreTaxDeductionTable()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Mid$ is 1-based and returns an empty string past the end. A flag position beyond the
    ''' string's length therefore reads as not "Y"; with an 8-character string, position 9 is "", so
    ''' the Else branch runs.
    ''' </summary>
    Private Sub SetScreenSettings()

        ' When position 9 is "Y", a fixed set of ribbon items is turned off, including ActNTG,
        ' RibbonMenu4 and RibbonMenu1.
        If Mid$(g_strCustomerModules, 9, 1) = "Y" Then
            Me.ActNTG.Enabled = False 'NTG
            Me.RibbonMenu4.Enabled = False

            RibbonButton315.Enabled = False
            RibbonButton314.Enabled = False
            RibbonButton5.Enabled = False
            RibbonButton46.Enabled = False
            RibbonButton47.Enabled = False
            RibbonButton51.Enabled = False
            RibbonButton48.Enabled = False
            RibbonButton320.Enabled = False
            RibbonButton34.Enabled = False
            RibbonButton2.Enabled = False
            RibbonButton11.Enabled = False
            RibbonButton36.Enabled = False
            RibbonButton37.Enabled = False
            RibbonButton41.Enabled = False
            RibbonButton42.Enabled = False
            RibbonButton45.Enabled = False
            RibbonButton17.Enabled = False
            RibbonButton24.Enabled = False
            RibbonButton25.Enabled = False
            RibbonMenu1.Enabled = False

            ' Inside this branch, position 10 sets buttons 310, 311 and 63 explicitly, both on and
            ' off.
            If Mid$(g_strCustomerModules, 10, 1) = "Y" Then
                RibbonButton310.Enabled = True
                RibbonButton311.Enabled = True
                RibbonButton63.Enabled = True
            Else
                RibbonButton310.Enabled = False
                RibbonButton311.Enabled = False
                RibbonButton63.Enabled = False
            End If
        Else


            ' Here position 1 can only disable buttons 310, 311 and 63; when it is not "Y" they
            ' keep their designer state.
            If Mid$(g_strCustomerModules, 1, 1) = "Y" Then
                RibbonButton310.Enabled = False
                RibbonButton311.Enabled = False
                RibbonButton63.Enabled = False
            End If


            ' Position 11 only affects button 315 when position 9 is not "Y"; in the other branch
            ' 315 is always disabled.
            If Mid$(g_strCustomerModules, 11, 1) = "Y" Then
                RibbonButton315.Enabled = False
            End If

        End If

        ' Position 6 is checked after both branches, so it disables direct deposit whatever
        ' positions 9, 10, 1 and 11 hold.
        If Mid$(g_strCustomerModules, 6, 1) = "Y" Then
            Me.ActPR_DirectDeposit.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Reads the "savevalue" registry entry into m_strCustomerID, with "" as the default when the
    ''' value is absent. Returns True when the read completes and False if it raises any exception.
    ''' </summary>
    Private Function LoadSystem() As Boolean
        Dim subKey As String = "Software\ZendaRix\Payroll2000"

        Try

            m_strCustomerID = CStr(My.Computer.Registry.GetValue(subKey, "savevalue", ""))
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub ActExit_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Len treats both Nothing and "" as 0, so either one fails. The error form is shown modelessly
    ''' with Show, so the caller gets False straight away without waiting for the user.
    ''' </summary>
    Private Function SelectedCompany() As Boolean
        If Len(g_strMyCompanyID) = 0 Then
            Dim ShowError As ErrorForm = New ErrorForm
            ShowError.g_strTextMSG = " <<< Current Company must be selected to proceed with reports. >>>"
            ShowError.Show()

            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Both arguments must be non-Nothing, because .Length is read directly and And evaluates both
    ''' sides. When both are empty, only "Year" is named in the message, since the year test comes
    ''' first.
    ''' </summary>
    Private Function SelectedYearAndQuarter(ByVal strYear As String, ByVal strQuarter As String) As Boolean

        Dim strMyErrMsg As String = String.Empty

        If strYear.Length > 0 And strQuarter.Length > 0 Then
            Return True
        Else

            If strYear.Length = 0 Then
                strMyErrMsg = "Year" + vbCrLf
            Else
                strMyErrMsg = "Quarter" + vbCrLf
            End If

            MsgBox(strMyErrMsg + "<<< SELECTION INVALID >>>", MsgBoxStyle.Exclamation, g_MSGText)
            Return False
        End If

    End Function

    ''' <summary>
    ''' Same pattern as SelectedYearAndQuarter but for the year alone; an empty string shows the
    ''' message and returns False.
    ''' </summary>
    Private Function SelectedYear(ByVal strYear As String) As Boolean

        Dim strMyErrMsg As String = String.Empty

        If strYear.Length > 0 Then
            Return True
        Else

            strMyErrMsg = "Year" + vbCrLf

            MsgBox(strMyErrMsg + "<<< SELECTION INVALID >>>", MsgBoxStyle.Exclamation, g_MSGText)
            Return False
        End If

    End Function

    ''' <summary>
    ''' PR_ActivitiesForm serves several ribbon buttons, and m_MyForm, set before ShowDialog, picks
    ''' what it edits; here it is pay types. The dialog is disposed explicitly because a form shown
    ''' with ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub RibbonButton56_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton56.Click

        Cursor.Current = Cursors.WaitCursor

        Dim ShowForm As PR_ActivitiesForm = New PR_ActivitiesForm
        ShowForm.m_MyForm = AME_Form._PR_PayTypes

        ShowForm.Text = ""
        Dim ShowDialogResults As DialogResult = ShowForm.ShowDialog()
        ShowForm.Dispose()

        If ShowDialogResults = Windows.Forms.DialogResult.OK Then

        End If

    End Sub

    ''' <summary>
    ''' Same activities dialog, opened for pre-tax deductions.
    ''' </summary>
    Private Sub RibbonButton57_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton57.Click

        Cursor.Current = Cursors.WaitCursor

        Dim ShowForm As PR_ActivitiesForm = New PR_ActivitiesForm
        ShowForm.m_MyForm = AME_Form._PR_PreTaxDed

        ShowForm.Text = ""
        Dim ShowDialogResults As DialogResult = ShowForm.ShowDialog()
        ShowForm.Dispose()

        If ShowDialogResults = Windows.Forms.DialogResult.OK Then

        End If

    End Sub

    ''' <summary>
    ''' Same activities dialog, opened for miscellaneous deductions.
    ''' </summary>
    Private Sub RibbonButton58_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton58.Click

        Cursor.Current = Cursors.WaitCursor

        Dim ShowForm As PR_ActivitiesForm = New PR_ActivitiesForm
        ShowForm.m_MyForm = AME_Form._PR_MiscDed

        ShowForm.Text = ""
        Dim ShowDialogResults As DialogResult = ShowForm.ShowDialog()
        ShowForm.Dispose()

        If ShowDialogResults = Windows.Forms.DialogResult.OK Then

        End If

    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to ActGTN.Click through the Handles clause, not to
    ''' RibbonButton42.
    ''' </summary>
    Private Sub RibbonButton42_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActGTN.Click

        Cursor.Current = Cursors.WaitCursor

        Dim ShowForm As PR_GTNEntries = New PR_GTNEntries
        Dim ShowDialogResults As DialogResult = ShowForm.ShowDialog()
        ShowForm.Dispose()

        If ShowDialogResults = Windows.Forms.DialogResult.OK Then

        End If

    End Sub

    ''' <summary>
    ''' The result is compared with Cancel rather than OK, but the branch takes no action either
    ''' way.
    ''' </summary>
    Private Sub ActListEntries_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActListEntries.Click

        Cursor.Current = Cursors.WaitCursor

        Dim ShowForm As PR_ListEntries = New PR_ListEntries
        Dim ShowDialogResults As DialogResult = ShowForm.ShowDialog()
        ShowForm.Dispose()

        If ShowDialogResults = Windows.Forms.DialogResult.Cancel Then

        End If
    End Sub

    Private Sub ActPR_TaxDeposit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActPR_TaxDeposit.Click

        Cursor.Current = Cursors.WaitCursor

        Dim ShowForm As PR_TaxDeposit = New PR_TaxDeposit
        Dim ShowDialogResults As DialogResult = ShowForm.ShowDialog()
        ShowForm.Dispose()

        If ShowDialogResults = Windows.Forms.DialogResult.OK Then

        End If

    End Sub

    ''' <summary>
    ''' Closes the main form, which ends its message loop.
    ''' </summary>
    Private Sub RibbonButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the database maintenance dialog and disposes it when it closes.
    ''' </summary>
    Private Sub RibbonButton324_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton324.Click

        Cursor.Current = Cursors.WaitCursor

        Dim ShowForm As PR_DateBaseMaintenance = New PR_DateBaseMaintenance
        Dim ShowDialogResults As DialogResult = ShowForm.ShowDialog()
        ShowForm.Dispose()

        If ShowDialogResults = Windows.Forms.DialogResult.OK Then

        End If

    End Sub

    Private Sub RibbonButton237_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton237.Click

        Cursor.Current = Cursors.WaitCursor

        Dim ShowForm As PR_PrintBlankChecks = New PR_PrintBlankChecks
        Dim ShowDialogResults As DialogResult = ShowForm.ShowDialog()
        ShowForm.Dispose()

        If ShowDialogResults = Windows.Forms.DialogResult.OK Then

        End If

    End Sub

    ''' <summary>
    ''' Opens the setup dialog modally; the wait cursor set first lasts only until the dialog starts
    ''' processing messages.
    ''' </summary>
    Private Sub RibbonButton62_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton62.Click

        Cursor.Current = Cursors.WaitCursor
        Dim ShowForm As PR_SetupForm = New PR_SetupForm
        Dim ShowDialogResults As DialogResult = ShowForm.ShowDialog()
        ShowForm.Dispose()
        If ShowDialogResults = Windows.Forms.DialogResult.OK Then

        End If

    End Sub


    ''' <summary>
    ''' Same activities dialog, opened for tax deposit payees.
    ''' </summary>
    Private Sub RibbonButton251_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton251.Click

        Cursor.Current = Cursors.WaitCursor

        Dim ShowForm As PR_ActivitiesForm = New PR_ActivitiesForm
        ShowForm.m_MyForm = AME_Form._PR_TaxDepositPayee

        ShowForm.Text = ""
        Dim ShowDialogResults As DialogResult = ShowForm.ShowDialog()
        ShowForm.Dispose()

        If ShowDialogResults = Windows.Forms.DialogResult.OK Then

        End If

    End Sub

    Private Sub ActATF_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActATF.Click

        Cursor.Current = Cursors.WaitCursor

        Dim ShowForm As PR_ATFEntriesNew = New PR_ATFEntriesNew
        Dim ShowDialogResults As DialogResult = ShowForm.ShowDialog()
        ShowForm.Dispose()

        If ShowDialogResults = Windows.Forms.DialogResult.OK Then

        End If

    End Sub

    Private Sub ActNTG_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActNTG.Click

        Cursor.Current = Cursors.WaitCursor

        Dim ShowForm As PR_NTGEntries = New PR_NTGEntries
        Dim ShowDialogResults As DialogResult = ShowForm.ShowDialog()
        ShowForm.Dispose()

        If ShowDialogResults = Windows.Forms.DialogResult.OK Then

        End If

    End Sub

    ''' <summary>
    ''' Opens Payroll.pdf from the application directory with the program the shell associates with
    ''' PDF files. Nothing happens if the file is missing.
    ''' </summary>
    Private Sub helpConfigButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles helpConfigButton.Click

        Dim helpDocPath As String

        helpDocPath = My.Application.Info.DirectoryPath & "\Payroll.pdf"

        If System.IO.File.Exists(helpDocPath) = True Then
            System.Diagnostics.Process.Start(helpDocPath)
        End If

    End Sub


    ''' <summary>
    ''' Bound to two controls, ActPR_Register and RibbonButton32, so both open the same register
    ''' dialog.
    ''' </summary>
    Private Sub ActPR_Register_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActPR_Register.Click, RibbonButton32.Click

        Cursor.Current = Cursors.WaitCursor

        Dim ShowForm As PR_Register = New PR_Register
        Dim ShowDialogResults As DialogResult = ShowForm.ShowDialog()
        ShowForm.Dispose()

        If ShowDialogResults = Windows.Forms.DialogResult.OK Then

        End If

    End Sub

End Class
