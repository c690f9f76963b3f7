' One base form carries all the logic, and each subclass only fixes the form name and the kind of
' state ID shown; every subclass here passes the withholding ID. The state, year and quarter come
' from globals, read in the constructor for the caption and again in Load for the figures. Load
' turns the quarter into a date range, gathers label and text pairs into m_Lines and copies them
' into the grid. Print draws that same list, so the PDF matches the screen without querying again.
Imports C1.C1Pdf

''' <summary>
''' The quarterly state returns that have no screen of their own (Colorado DR 1093/1094, Idaho
''' TAX020, North Carolina NC-3, Missouri W-3, Oregon STT-2, New York NYS-1): for the state and
''' quarter chosen on the main window it shows the company, the state ID, the employees paid, the
''' wages and the state tax withheld, computed from the payroll of the period, and Print writes them
''' to a PDF in the company folder and opens it.
''' </summary>
Friend Class PR_StateReturn
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' The form name serves as the caption, the PDF heading, the file name and the error prefix.
    ''' </summary>
    Private ReadOnly m_FormName As String
    Private ReadOnly m_StateIDType As PR_StateIDType
    ''' <summary>
    ''' Values are stored as finished text, formatted once in Load; Print only reads them.
    ''' </summary>
    Private ReadOnly m_Lines As New List(Of KeyValuePair(Of String, String))
    Private WithEvents ActPrint As New Button With {.Text = "Print", .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
    Private WithEvents ActCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
    ''' <summary>
    ''' Docked at the top and 300 high, the grid leaves the lower 60 pixels of the 360-high client
    ''' area for the buttons at y 320.
    ''' </summary>
    Private ReadOnly fgLines As New DataGridView With {.ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False,
                                                       .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill, .Dock = DockStyle.Top, .Height = 300}

    Friend Sub New(ByVal strFormName As String, ByVal stateIDType As PR_StateIDType)
        m_FormName = strFormName
        m_StateIDType = stateIDType
        Me.Text = strFormName & " - " & g_strState & " " & g_Year & " Q" & g_Quarter
        Me.ClientSize = New Size(520, 360)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.CancelButton = ActCancel
        fgLines.Columns.Add("Line", "Line")
        fgLines.Columns.Add("Amount", "Amount")
        ActPrint.SetBounds(330, 320, 80, 28)
        ActCancel.SetBounds(420, 320, 80, 28)
        Me.Controls.AddRange(New Control() {fgLines, ActPrint, ActCancel})
    End Sub

    Private Sub PR_StateReturn_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' The quarter's first month is (quarter - 1) * 3 + 1, so quarter 3 gives 1 July. A quarter
        ' outside 1 to 4 gives a month the Date constructor rejects, and Load has no handler for
        ' it.
        Dim datFirstDay As New Date(g_Year, (g_Quarter - 1) * 3 + 1, 1)
        ' Three months on, less one day, gives the quarter's last day: 1 July becomes 1 October,
        ' then 30 September.
        Dim datLastDay As Date = datFirstDay.AddMonths(3).AddDays(-1)
        Dim htCompany As New Hashtable
        RetrieveCompanyInfomation(htCompany)
        ' Appending empty text makes a missing company entry show as blank.
        m_Lines.Add(New KeyValuePair(Of String, String)("Employer", htCompany(eNumCompanyInfoColumns.eBusinessName) & ""))
        m_Lines.Add(New KeyValuePair(Of String, String)("Federal ID", htCompany(eNumCompanyInfoColumns.eFederalID) & ""))
        m_Lines.Add(New KeyValuePair(Of String, String)("State ID", GetStateID(g_strState, m_StateIDType)))
        m_Lines.Add(New KeyValuePair(Of String, String)("Period", datFirstDay.ToShortDateString & " - " & datLastDay.ToShortDateString))
        m_Lines.Add(New KeyValuePair(Of String, String)("Employees paid", GetNumberOfEmployeesSubjecttoSUIForState(datFirstDay, datLastDay, g_strState).ToString))
        m_Lines.Add(New KeyValuePair(Of String, String)("Wages subject to unemployment tax", FormatNumber(GetStateTotalSubjectWagesSUIPaid(datFirstDay, datLastDay, g_strState), 2)))
        m_Lines.Add(New KeyValuePair(Of String, String)("Wages subject to withholding", FormatNumber(GetStateTotalSubjectWagesSWTPaid(datFirstDay, datLastDay, g_strState), 2)))
        m_Lines.Add(New KeyValuePair(Of String, String)("State tax withheld", FormatNumber(GetTaxesDepositPaid(g_Year, datFirstDay, datLastDay, PR_Subject.State_Withholding, g_strState), 2)))
        For Each line In m_Lines
            fgLines.Rows.Add(line.Key, line.Value)
        Next
    End Sub

    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActPrint.Click
        Try
            Dim pdf As New C1PdfDocument
            Dim titleFont As New Font("Arial", 14, FontStyle.Bold)
            Dim textFont As New Font("Arial", 10)
            ' Positions are in points, 72 to an inch. Labels run from x 72 to 372 and values from
            ' 372 to 540. Each line moves down 18, so the eight lines after the title end at y
            ' 252.
            Dim y As Single = 72
            pdf.DrawString(m_FormName & "   " & g_strState & "   " & g_Year & " Q" & g_Quarter, titleFont, Brushes.Black, New RectangleF(72, y, 468, 24))
            y += 36
            For Each line In m_Lines
                pdf.DrawString(line.Key, textFont, Brushes.Black, New RectangleF(72, y, 300, 16))
                pdf.DrawString(line.Value, textFont, Brushes.Black, New RectangleF(372, y, 168, 16))
                y += 18
            Next
            ' Spaces in the form name become underscores, so CO DR 1093 for quarter 2 gives
            ' CO_DR_1093_, the year, then _Q2.pdf. Reprinting the same form and quarter replaces
            ' the file.
            Dim fName As String = g_strDatabasePath & g_strMyCompanyID & "\" & m_FormName.Replace(" ", "_") & "_" & g_Year & "_Q" & g_Quarter & ".pdf"
            pdf.Save(fName)
            StartAndWaitProcess(fName)
        Catch ex As Exception
            ' Any failure while drawing, saving or opening the file is shown here and not passed
            ' on.
            MsgBox("Error Print " & m_FormName & ": " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
End Class

' Colorado's quarterly withholding return for monthly filers and its annual transmittal.
Friend Class CO_DR_1093
    Inherits PR_StateReturn
    Public Sub New()
        ' Each subclass differs only in the name passed, which sets the caption, the heading and
        ' the file name.
        MyBase.New("CO DR 1093", PR_StateIDType._SWTID)
    End Sub
End Class
Friend Class CO_DR_1094
    Inherits PR_StateReturn
    Public Sub New()
        MyBase.New("CO DR 1094", PR_StateIDType._SWTID)
    End Sub
End Class
' Idaho's withholding reconciliation.
Friend Class ID_TAX020
    Inherits PR_StateReturn
    Public Sub New()
        MyBase.New("ID TAX020", PR_StateIDType._SWTID)
    End Sub
End Class
' North Carolina's annual withholding reconciliation.
Friend Class NC_3
    Inherits PR_StateReturn
    Public Sub New()
        MyBase.New("NC-3", PR_StateIDType._SWTID)
    End Sub
End Class
' Missouri's annual withholding transmittal.
Friend Class MO_W3
    Inherits PR_StateReturn
    Public Sub New()
        MyBase.New("MO W-3", PR_StateIDType._SWTID)
    End Sub
End Class
' Oregon's statewide transit tax return.
Friend Class OR_STT_2_19
    Inherits PR_StateReturn
    Public Sub New()
        MyBase.New("OR STT-2", PR_StateIDType._SWTID)
    End Sub
End Class
' New York's quarterly withholding return.
Friend Class NY_NYS_1_26
    Inherits PR_StateReturn
    Public Sub New()
        MyBase.New("NY NYS-1", PR_StateIDType._SWTID)
    End Sub
End Class
