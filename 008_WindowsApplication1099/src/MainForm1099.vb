' The main ribbon window of the 1099 program copies the startup values its caller hands in into
' shared globals, checks them, and then opens each feature form from a ribbon button. Load has to
' run before any button does, because it sets the company, connection, user and year globals that
' the other forms read. It also exits when the version does not match, when no customer ID is set,
' or when the expiry date has passed. Each button handler first calls SelectedCompany, then opens
' its form either as a modal dialog that is disposed after closing or as a modeless window.
Imports C1.C1Report
Imports C1.Win.C1List
Imports C1.Win.C1Ribbon
Imports C1.Win.C1FlexGrid

Public Class MainForm1099
    ''' <summary>
    ''' The caller fills these public fields before showing the form, and Load copies them into the
    ''' matching globals, so values set after Load are not seen by the other forms.
    ''' </summary>
    Public m_strCustomerID As String = Nothing
    Public m_strMyCompanyID As String = Nothing
    Public m_strMyCompanyName As String = Nothing
    Public m_strDatabasePath As String = Nothing
    Public m_strConnectionString As String = Nothing
    Public m_strMainAmeVersion As String = Nothing
    Public m_datCustomerExpDate As DateTime = Nothing
    ''' <summary>
    ''' Kept as numeric text: Load assigns it to VisualStyle as it stands and converts it with Int
    ''' for g_ProgramVisualStyle.
    ''' </summary>
    Public m_strVisualStyle As String = "0"
    Public m_UserID As Long = 0


    Private Sub MainRibbonForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = AMEPROGRAMNAME
        g_strCustomerID = m_strCustomerID
        g_strMyCompanyID = m_strMyCompanyID
        g_strMyCompanyName = m_strMyCompanyName
        g_datCustomerExpDate = m_datCustomerExpDate
        g_strDatabasePath = m_strDatabasePath
        g_strConnectionString = m_strConnectionString
        g_UserID = m_UserID
        Me.VisualStyle = m_strVisualStyle
        g_ProgramVisualStyle = Int(m_strVisualStyle)

        ' Application.Exit only asks the message loops to close and then returns, so the steps
        ' after each of these checks still run to the end of Load.
        If g_strMainDefaultAmeVersion <> m_strMainAmeVersion Then
            Application.Exit()
        End If

        If IsNothing(g_strCustomerID) Then
            Application.Exit()
        End If

        GetAdobeReaderSetup()

        Me.RibbonLabel2.Text = g_strMyCompanyName & " ID: " & g_strMyCompanyID & " "

        ' Caps the selectable year at the expiry year. For example, a maximum of 2026 with an
        ' expiry in 2025 becomes 2025. The box then opens on that highest allowed year.
        If g_YearNumericBoxMaximum > g_datCustomerExpDate.Year Then
            g_YearNumericBoxMaximum = g_datCustomerExpDate.Year
        End If

        Me.RibbonNumericBox1.Maximum = g_YearNumericBoxMaximum
        Me.RibbonNumericBox1.Minimum = g_YearNumericBoxMinimum
        Me.RibbonNumericBox1.Value = g_YearNumericBoxMaximum
        ' Val reads the leading digits of the box text, so empty text gives 0 for g_strYear.
        g_strYear = CInt(Val(Me.RibbonNumericBox1.Text))

        ' The path goes two folders up from the startup folder and ends with a separator; forward
        ' slashes, since the images are loaded by the native image library, which maps no Windows paths.
        g_strReportingImagePath = Application.StartupPath + "/../../Reporting/"

        ' Compares the date and time down to the moment: once the expiry instant has passed, the
        ' ribbon group is disabled and the message is shown before the exit request.
        If Now >= g_datCustomerExpDate Then
            RibbonGroup2.Enabled = False
            AMEMessageBoxShow(8, "PROGRAM HAS EXPIRED!")
            Application.Exit()
        End If
    End Sub

    Private Sub RibbonButton23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton23.Click
        If Not SelectedCompany() Then
            Exit Sub
        End If

        Dim form As New Module1099_ReportC1PrintDocument
        ' Both globals are set before ShowDialog, so the report form has the current year and
        ' report index 3 by the time it is displayed.
        g_ReportParameters = CStr(g_strYear)
        g_ReportIndex = 3
        If form.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        form.Dispose()
    End Sub

    ''' <summary>
    ''' Has no Handles clause, and its body matches RibbonButton1_Click: the Vendors view of
    ''' ActivitiesForm opened as a modal dialog.
    ''' </summary>
    Private Sub ActVendorsForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not SelectedCompany() Then
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor

        Dim form As New ActivitiesForm
        form.m_MyForm = AME_Form._Vendors
        form.Text = "Vendors"
        If form.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        form.Dispose()
    End Sub

    Private Sub ActExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub ActNew1099_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActNew1099.Click
        If Not SelectedCompany() Then
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        Dim form As New AddNewForm1099
        If form.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        form.Dispose()
    End Sub

    Private Sub ActPrint1096_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint1096.Click
        If SelectedCompany() = False Then
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor

        ' The selected year chooses the 1096 routine: 2026 goes to Show_1096_26, 2023 to 2025 go
        ' to Show_1096_23, and 2020 to 2022 go to Show_1096_20. Any other year, such as 2019,
        ' prints the PDF at g_1096PdfFilePath instead.
        Select Case g_strYear
            Case 2026
                Show_1096_26()
            Case 2023, 2024, 2025
                Show_1096_23()
            Case 2020, 2021, 2022
                Show_1096_20()
            Case Else
                PrintPdfFileFrom1099(g_1096PdfFilePath)
        End Select
    End Sub

    Private Sub ActPrint1099_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint1099.Click
        If Not SelectedCompany() Then
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor

        Dim form As New Form_Print1099
        If form.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        form.Dispose()
    End Sub

    Private Function SelectedCompany() As Boolean
        ' Len gives 0 for Nothing or an empty ID, and 0 converts to False. Any nonzero length
        ' counts as True, so every handler that calls this stops with a message until a company ID
        ' is set.
        If Len(g_strMyCompanyID) Then
            Return True
        Else
            MsgBox(MsgText20, MsgBoxStyle.Exclamation, g_MSGText)
            Return False
        End If
    End Function


    ''' <summary>
    ''' Only tests that the year text is not empty. No quarter value is examined, even though the
    ''' message asks for one.
    ''' </summary>
    Private Function SelectedYearAndQuarter(ByVal strYear As String) As Boolean
        Dim strMsg As String = String.Empty
        If strYear.Length > 0 Then
            Return True
        Else
            strMsg = "No Year Selected"
            MsgBox(strMsg + ", please selet Year and Quarter.", MsgBoxStyle.Exclamation, g_MSGText)
            Return False
        End If
    End Function

    Private Sub ActQuick1099Entry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActQuick1099Entry.Click
        If Not SelectedCompany() Then
            Exit Sub
        End If

        If SelectedYearAndQuarter(RibbonNumericBox1.Text) = False Then
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        ' Shown modeless and not disposed here, so the main window stays usable while quick entry
        ' is open.
        Dim form As New Form_QuickEntry1099()
        form.Show()
    End Sub

    Private Sub RibbonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton1.Click
        If Not SelectedCompany() Then
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor

        Dim form As New ActivitiesForm
        form.m_MyForm = AME_Form._Vendors
        form.Text = "Vendors"
        If form.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        form.Dispose()
    End Sub

    Private Sub RibbonButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton2.Click
        Me.Close()
    End Sub

    Private Sub RibbonButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton3.Click
        If Not SelectedCompany() Then
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor

        ' The Entries view opens modeless, unlike the modal Vendors view, so it is not disposed in
        ' this handler.
        Dim form As New ActivitiesForm
        form.m_MyForm = AME_Form._Entries
        form.Text = "Entries"
        form.Show()
    End Sub

    Private Sub RibbonNumericBox1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RibbonNumericBox1.ValueChanged
        ' Re-reads the box on every change, so the print and report handlers always use the year
        ' currently shown.
        g_strYear = CInt(Val(Me.RibbonNumericBox1.Text))
    End Sub

    Private Sub RibbonButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton4.Click

        If Not SelectedCompany() Then
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        Dim form As New Form_ProcessFromGL
        If form.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        form.Dispose()
    End Sub

    Private Sub RibbonButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton5.Click
        If Not SelectedCompany() Then
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        Dim form As New Form_ProcessFromPR
        If form.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        form.Dispose()
    End Sub

    Private Sub RibbonButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton6.Click
        If Not SelectedCompany() Then
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        Dim form As New Form_ImportOldAME
        If form.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
        form.Dispose()
    End Sub

    Private Sub RibbonButton25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton25.Click
        If Not SelectedCompany() Then
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        Dim form As New Form_Adjust
        If form.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        form.Dispose()
    End Sub

    Private Sub helpConfigButton_Click(sender As Object, e As EventArgs) Handles helpConfigButton.Click
        ' Looks for the manual in the Resources folder under the application directory. If the
        ' file is missing nothing happens; otherwise Process.Start opens it with whatever viewer
        ' the system has associated with PDF files.
        Dim pdfFilePath As String = My.Application.Info.DirectoryPath & "\Resources\1099_Manual.pdf"
        If IO.File.Exists(pdfFilePath) Then Process.Start(pdfFilePath)
    End Sub
End Class
