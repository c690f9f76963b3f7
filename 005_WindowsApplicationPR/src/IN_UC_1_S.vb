' Fills a quarterly state unemployment-insurance wage report from the global state, year and
' quarter settings, then prints its values onto a form image as a PDF. On load, RetrieveInfomation
' works out the quarter's dates, total, excess and net taxable wages, tax due and monthly employee
' counts, and writes them into numbered text boxes. Printing reads those boxes back and places
' each value at its box's on-screen position, scaled to page coordinates. It saves a temporary
' PDF, passes it to StartAndWaitProcess and deletes it afterwards, so printing depends on the
' boxes already holding parseable values.
Imports System.Math
Imports System.IO
Imports System.Data.SqlServerCe
Imports WELSANOR.GeneralFunctions
Imports WELSANOR.DBQueries
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports C1.C1Pdf
Imports C1.Win.C1Report

Partial Class IN_UC_1_S

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub IN_UC_1_S_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()
    End Sub
    Private Sub RetrieveInfomation()
        Dim VStateID As String = g_strState
        Dim VYear As String = g_Year
        Dim VQuarter As String = g_Quarter
        ' Quarter start month is 3*Q-2, so quarter 3 gives July 1; a quarter outside 1 to 4 makes
        ' the Date constructor throw.
        Dim VQuarterStartDate As Date = New Date(Val(VYear), 3 * Val(VQuarter) - 2, 1)
        ' Moves to the quarter's last month, adds one month and steps back a day, so quarter 3
        ' gives Sep 1, then Oct 1, then Sep 30; for quarter 4 the month is 12, which the
        ' constructor still accepts.
        Dim VQuarterEndDate As Date = New Date(VQuarterStartDate.Year, VQuarterStartDate.Month + 2, 1).AddMonths(1).AddDays(-1)
        Dim VSUIRate As Single = GetStateSetupInfo(g_Year, VStateID, StateSetupItems._EmployerRateConstructionEquipment) ' this is the rate for this state for this year (Construction Equipment rate)
        ' The rate is a percentage rounded to three decimals and is divided by 100 when the tax
        ' due is computed below.
        Dim VUnempTax As Single = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 1), 3)
        Dim VCompanyInfo As Hashtable = New Hashtable
        RetrieveCompanyInfomation(VCompanyInfo)

        TextBox1.Text = GetStateID(VStateID, PR_StateIDType._SUIID)
        TextBox2.Text = VQuarter
        ' Takes the last two digits of a four-digit year string, so "2023" shows as "23".
        TextBox3.Text = Mid(VYear, 3, 2)
        ' Reads the entry stored under the integer key 0 by RetrieveCompanyInfomation.
        TextBox4.Text = VCompanyInfo.Item(0)
        TextBox5.Text = VQuarterStartDate.ToShortDateString
        TextBox6.Text = VQuarterEndDate.ToShortDateString

        Dim VTotalSubjectWagesSUIPaid As Decimal = GetStateTotalSubjectWagesSUIPaid(VQuarterStartDate, VQuarterEndDate, VStateID)
        Dim VNetSubjectWagesSUIPaid As Decimal = GetStateTaxableWagesForSUI(VQuarterStartDate, VQuarterEndDate, VStateID, VSUIRate, Nothing)

        TextBox7.Text = FormatNumber(VTotalSubjectWagesSUIPaid, 2)   ' total subject wages
        ' Excess is total minus taxable wages, so 50,000.00 total with 42,000.00 taxable gives
        ' 8,000.00.
        TextBox8.Text = FormatNumber(VTotalSubjectWagesSUIPaid - VNetSubjectWagesSUIPaid, 2)  ' excess wage
        TextBox9.Text = FormatNumber(VNetSubjectWagesSUIPaid, 2) ' net subject wage
        ' For example, 42,000.00 taxable at a 2.7 rate gives 1,134.00 due.
        TextBox10.Text = FormatNumber(VNetSubjectWagesSUIPaid * VUnempTax / 100, 2)  ' state tax due
        ' The two adjustment lines are fixed at zero, so the total due copied below always equals
        ' the tax due.
        TextBox11.Text = "0.00"
        TextBox12.Text = "0.00"
        TextBox13.Text = TextBox10.Text
        Dim VAStartDate, VAEndDate As Date
        VAStartDate = VQuarterStartDate
        ' The first month ends the day before the second month starts, so a quarter starting
        ' January 1 covers January 1 to January 31.
        VAEndDate = New Date(VQuarterStartDate.Year, VQuarterStartDate.Month + 1, 1).AddDays(-1)
        TextBox14.Text = GetNumberOfEmployeesSubjecttoSUIForState(VAStartDate, VAEndDate, VStateID, 0)
        ' The start and end dates are both derived from the quarter start, so the order in which
        ' they are set does not matter.
        VAEndDate = New Date(VQuarterStartDate.Year, VQuarterStartDate.Month + 2, 1).AddDays(-1)
        VAStartDate = New Date(VQuarterStartDate.Year, VQuarterStartDate.Month + 1, 1)
        TextBox15.Text = GetNumberOfEmployeesSubjecttoSUIForState(VAStartDate, VAEndDate, VStateID, 0)
        ' The third month ends on the quarter end date worked out above.
        VAEndDate = VQuarterEndDate
        VAStartDate = New Date(VQuarterStartDate.Year, VQuarterStartDate.Month + 2, 1)
        TextBox16.Text = GetNumberOfEmployeesSubjecttoSUIForState(VAStartDate, VAEndDate, VStateID, 0)
        TextBox19.Text = Now.ToShortDateString
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Call PrintReport()
    End Sub

    Private Sub PrintReport()
        ' The progress bar is closed after the Try block, and because the Catch absorbs errors it
        ' is closed even when printing fails.
        PR_Show_ProgressBar("PRINTING REPORT...")
        Dim rfont = New Font("Arial", 11)
        C1PictureBox1.Focus()
        C1PdfDocument1.Clear()
        Dim VPDFFileNameSuffix As String = ".pdf"
        ' The file name is fixed for each company, so every print overwrites the same temporary
        ' file.
        Dim VPDFFile As String = g_strDatabasePath + g_strMyCompanyID + "Temp1"
        Dim VPDFFileName = VPDFFile + VPDFFileNameSuffix
        Dim intLeft As Integer = 0
        Dim intTop As Integer = 0
        ' These factors scale the form's control positions to PDF page coordinates, so moving a
        ' text box in the designer also moves its printed value.
        Dim VCorrectionXAxis As Single = 0.725
        Dim VCorrectionYAxis As Single = 0.715

        Dim sf = New StringFormat()
        Dim rect = C1PdfDocument1.PageRectangle

        sf = New StringFormat()
        Dim img = My.Resources.IN_UC_1_S
        Try
            ' The form image is drawn first so that the text drawn afterwards appears on top of
            ' it.
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            ' A wide rectangle holds each left-aligned field, with the text vertically centred on
            ' the control's scaled Y position.
            Dim rectf As New RectangleF(intLeft, intTop, 1000, 25)

            ' TextBox14 to TextBox16 share one row, so Y is set once for all three.
            rectf.Y = intTop + TextBox14.Location.Y * VCorrectionYAxis
            rectf.X = intLeft + TextBox14.Location.X * VCorrectionXAxis
            C1PdfDocument1.DrawString(TextBox14.Text, rfont, Brushes.Black, rectf, sf)

            rectf.X = intLeft + TextBox15.Location.X * VCorrectionXAxis
            C1PdfDocument1.DrawString(TextBox15.Text, rfont, Brushes.Black, rectf, sf)

            rectf.X = intLeft + TextBox16.Location.X * VCorrectionXAxis
            C1PdfDocument1.DrawString(TextBox16.Text, rfont, Brushes.Black, rectf, sf)

            rectf.Y = intTop + TextBox1.Location.Y * VCorrectionYAxis
            rectf.X = intLeft + TextBox1.Location.X * VCorrectionXAxis
            C1PdfDocument1.DrawString(TextBox1.Text, rfont, Brushes.Black, rectf, sf)

            rectf.X = intLeft + TextBox2.Location.X * VCorrectionXAxis
            C1PdfDocument1.DrawString(TextBox2.Text, rfont, Brushes.Black, rectf, sf)

            rectf.X = intLeft + TextBox3.Location.X * VCorrectionXAxis
            C1PdfDocument1.DrawString(TextBox3.Text, rfont, Brushes.Black, rectf, sf)

            rectf.X = intLeft + TextBox4.Location.X * VCorrectionXAxis
            C1PdfDocument1.DrawString(TextBox4.Text, rfont, Brushes.Black, rectf, sf)

            rectf.Y = intTop + TextBox5.Location.Y * VCorrectionYAxis
            rectf.X = intLeft + TextBox5.Location.X * VCorrectionXAxis
            C1PdfDocument1.DrawString(TextBox5.Text, rfont, Brushes.Black, rectf, sf)

            rectf.X = intLeft + TextBox6.Location.X * VCorrectionXAxis
            C1PdfDocument1.DrawString(TextBox6.Text, rfont, Brushes.Black, rectf, sf)

            rectf.X = intLeft + TextBox17.Location.X * VCorrectionXAxis
            rectf.Y = intTop + TextBox17.Location.Y * VCorrectionYAxis
            C1PdfDocument1.DrawString(TextBox17.Text, rfont, Brushes.Black, rectf, sf)

            rectf.Y = intTop + TextBox18.Location.Y * VCorrectionYAxis
            rectf.X = intLeft + TextBox18.Location.X * VCorrectionXAxis
            C1PdfDocument1.DrawString(TextBox18.Text, rfont, Brushes.Black, rectf, sf)

            rectf.X = intLeft + TextBox19.Location.X * VCorrectionXAxis
            C1PdfDocument1.DrawString(TextBox19.Text, rfont, Brushes.Black, rectf, sf)

            rectf.X = intLeft + TextBox20.Location.X * VCorrectionXAxis
            C1PdfDocument1.DrawString(TextBox20.Text, rfont, Brushes.Black, rectf, sf)

            ' Money fields use a narrower, right-aligned box whose X comes from TextBox7, so all
            ' amounts line up at one right edge.
            rectf = New RectangleF(intLeft, intTop, 135, 25)
            sf.Alignment = StringAlignment.Far
            rectf.X = intLeft + TextBox7.Location.X * VCorrectionXAxis
            rectf.Y = intTop + TextBox7.Location.Y * VCorrectionYAxis
            ' Empty boxes are skipped. Text that is not numeric makes Double.Parse throw, which
            ' ends the whole PDF through the Catch below.
            If TextBox7.TextLength > 0 Then
                ' Parsing and re-formatting keeps two decimals, so "1,134.00" prints as 1,134.00,
                ' with any dollar sign removed.
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox7.Text), 2).ToString.Replace("$", ""), rfont, Brushes.Black, rectf, sf)
            End If

            rectf.Y = intTop + TextBox8.Location.Y * VCorrectionYAxis
            If TextBox8.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox8.Text), 2).ToString.Replace("$", ""), rfont, Brushes.Black, rectf, sf)
            End If

            rectf.Y = intTop + TextBox9.Location.Y * VCorrectionYAxis
            If TextBox9.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox9.Text), 2).ToString.Replace("$", ""), rfont, Brushes.Black, rectf, sf)
            End If

            rectf.Y = intTop + TextBox10.Location.Y * VCorrectionYAxis
            If TextBox10.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox10.Text), 2).ToString.Replace("$", ""), rfont, Brushes.Black, rectf, sf)
            End If

            rectf.Y = intTop + TextBox11.Location.Y * VCorrectionYAxis
            If TextBox11.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox11.Text), 2).ToString.Replace("$", ""), rfont, Brushes.Black, rectf, sf)
            End If

            rectf.Y = intTop + TextBox12.Location.Y * VCorrectionYAxis
            If TextBox12.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox12.Text), 2).ToString.Replace("$", ""), rfont, Brushes.Black, rectf, sf)
            End If

            rectf.Y = intTop + TextBox13.Location.Y * VCorrectionYAxis
            If TextBox13.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox13.Text), 2).ToString.Replace("$", ""), rfont, Brushes.Black, rectf, sf)
            End If
            ' The file must be saved before it is handed to StartAndWaitProcess, which is given
            ' the file path.
            C1PdfDocument1.Save(VPDFFileName)
            StartAndWaitProcess(VPDFFileName)
        Catch ex As Exception
            MsgBox("Error During Printing: " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs whether or not printing succeeded, so the temporary PDF is removed after
            ' StartAndWaitProcess returns or after an error.
            If File.Exists(VPDFFileName) = True Then My.Computer.FileSystem.DeleteFile(VPDFFileName)
        End Try
        ' '' this is the end of the report creating process
        PR_Close_ProgressBar()
    End Sub
End Class
