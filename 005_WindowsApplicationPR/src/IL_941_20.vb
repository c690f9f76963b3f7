Partial Friend Class IL_941_20
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' TextBox28 to TextBox49 below are slots 1 to 22 of myTextBoxArray1, which Load builds from 32
    ''' boxes.
    ''' </summary>
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox

#Region "Form Events"

    Private Sub ActCancel_Click(sender As Object, e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub IL_941_20_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle

        ' Only 2021 to 2023 have page images. Any other year leaves both picture boxes with
        ' whatever image they already had.
        Select Case g_Year
            Case 2023
                C1PictureBox1.BackgroundImage = My.Resources.IL_941_23_1
                C1PictureBox2.BackgroundImage = My.Resources.IL_941_23_2
            Case 2022
                C1PictureBox1.BackgroundImage = My.Resources.IL_941_22_1
                C1PictureBox2.BackgroundImage = My.Resources.IL_941_22_2
            Case 2021
                C1PictureBox1.BackgroundImage = My.Resources.IL_941_21_1
                C1PictureBox2.BackgroundImage = My.Resources.IL_941_21_2
        End Select

        ' Index positions matter: Calculate reads slots 2 to 4 and writes slots 5 and 6, and
        ' RetrieveInfomation writes slot 0.
        myTaxInfoTextBoxArray = New TextBox() {TextBox11, TextBox12, TextBox13, TextBox14, TextBox15, TextBox16, TextBox17}


        ' Each grid array holds 32 boxes: one leading box, here TextBox59, followed by 31 boxes in
        ' sequence.
        myTextBoxArray1 = New TextBox() {TextBox59, TextBox28, TextBox29, TextBox30, TextBox31, TextBox32, TextBox33, TextBox34, TextBox35, TextBox36, TextBox37, TextBox38, TextBox39, TextBox40, TextBox41, TextBox42, TextBox43, TextBox44, TextBox45, TextBox46, TextBox47, TextBox48, TextBox49, TextBox50, TextBox51, TextBox52, TextBox53, TextBox54, TextBox55, TextBox56, TextBox57, TextBox58}
        myTextBoxArray2 = New TextBox() {TextBox91, TextBox60, TextBox61, TextBox62, TextBox63, TextBox64, TextBox65, TextBox66, TextBox67, TextBox68, TextBox69, TextBox70, TextBox71, TextBox72, TextBox73, TextBox74, TextBox75, TextBox76, TextBox77, TextBox78, TextBox79, TextBox80, TextBox81, TextBox82, TextBox83, TextBox84, TextBox85, TextBox86, TextBox87, TextBox88, TextBox89, TextBox90}
        myTextBoxArray3 = New TextBox() {TextBox123, TextBox92, TextBox93, TextBox94, TextBox95, TextBox96, TextBox97, TextBox98, TextBox99, TextBox100, TextBox101, TextBox102, TextBox103, TextBox104, TextBox105, TextBox106, TextBox107, TextBox108, TextBox109, TextBox110, TextBox111, TextBox112, TextBox113, TextBox114, TextBox115, TextBox116, TextBox117, TextBox118, TextBox119, TextBox120, TextBox121, TextBox122}

        ' A quarter outside 1 to 4 leaves every quarter box unticked.
        Select Case g_Quarter
            Case 1
                CheckBox1.Checked = True
            Case 2
                CheckBox2.Checked = True
            Case 3
                CheckBox3.Checked = True
            Case 4
                CheckBox4.Checked = True
        End Select

        RetrieveInfomation()

    End Sub

    Private Sub RetrieveInfomation()

        Dim strState As String = g_strState

        Dim strYear As String = g_Year
        Dim strQuarter As String = g_Quarter
        ' The first month of the quarter is 3 × quarter − 2. For quarter 2 this gives April 1. The
        ' to-date starts at June 1, and adding a month then subtracting a day gives June 30.
        Dim dtpFromDate As Date = New Date(Val(strYear), 3 * Val(strQuarter) - 2, 1)
        ' Month + 2 is at most 12, since the from-month is at most 10, so the constructor stays in
        ' range.
        Dim dtpToDate As Date = New Date(dtpFromDate.Year, dtpFromDate.Month + 2, 1)
        dtpToDate = dtpToDate.AddMonths(1).AddDays(-1)

        Dim intW2Total As Integer

        Dim sngW2State As Single
        Dim sngW2SWT As Single

        Dim myCompany As Hashtable = New Hashtable
        RetrieveCompanyInfomation(myCompany)

        TextBox1.Text = "PARTICIPANT'S COPY"
        ' Keys 0, 1 and 3 to 7 of the company table are used; key 2 is not shown here.
        TextBox2.Text = myCompany(0)
        TextBox3.Text = myCompany(1)
        TextBox4.Text = myCompany(3)
        TextBox5.Text = myCompany(4)
        TextBox6.Text = myCompany(5)
        TextBox7.Text = myCompany(6)
        TextBox20.Text = myCompany(7)


        ' The W-2 count is filled only in the fourth quarter. In other quarters TextBox8 keeps its
        ' previous text.
        If g_Quarter = 4 Then

            intW2Total = 0
            sngW2State = 0
            sngW2SWT = 0

            RetrieveStateW2Information(intW2Total, sngW2State, sngW2SWT, strYear, strState)

            TextBox8.Text = intW2Total.ToString

        End If

        myTaxInfoTextBoxArray(0).Text = FormatNumber(GetStateTotalSubjectWagesSWTPaid(dtpFromDate, dtpToDate, strState), 2)

        ' Calculate runs last because it reads the current text of tax slots 2 to 4.
        CalculateDailyTaxLiability()
        Calculate()

    End Sub

    Private Sub Calculate()
        ' The "$" and "," characters are stripped because Val stops at the first character it
        ' cannot parse, so "1,500" would read as 1. Slot 5 is the sum of slots 3 and 4.
        myTaxInfoTextBoxArray(5).Text = FormatNumber(Val(myTaxInfoTextBoxArray(3).Text.ToString.Replace("$", "").Replace(",", "")) + Val(myTaxInfoTextBoxArray(4).Text.ToString.Replace("$", "").Replace(",", "")), 2)
        ' Slot 6 gets slot 2 minus slot 5 only when slot 2 is strictly larger. For example, 1,500
        ' against 1,200 gives 300.00. An equal or smaller slot 2 shows the overpayment text
        ' instead.
        If Val(myTaxInfoTextBoxArray(2).Text.ToString.Replace("$", "").Replace(",", "")) > Val(myTaxInfoTextBoxArray(5).Text.ToString.Replace("$", "").Replace(",", "")) Then
            myTaxInfoTextBoxArray(6).Text = FormatNumber(Val(myTaxInfoTextBoxArray(2).Text.ToString.Replace("$", "").Replace(",", "")) - Val(myTaxInfoTextBoxArray(5).Text.ToString.Replace("$", "").Replace(",", "")), 2)
        Else
            myTaxInfoTextBoxArray(6).Text = "Overpayment Credit"
        End If
    End Sub

    Private Sub IL_CheckDigit()

        Dim strCheckDigit As String = String.Empty
        ' Val turns each non-digit character into 0, so letters in TextBox1 add nothing to the
        ' weighted sum.
        Dim strTempValue As String = TextBox2.Text.Replace("-", "") + TextBox1.Text

        Dim strTmp As String = String.Empty
        Dim intTotalValue As Integer = 0
        Dim intTempValue As Integer


        If Len(strTempValue) > 0 Then
            For i As Integer = 1 To Len(strTempValue)
                ' Positions are 1-based, so the odd positions (1, 3, 5, …) are doubled. A doubled
                ' digit of 10 or more adds its two digits, so 7 gives 14, which adds 1 + 4 = 5.
                If i Mod 2 = 0 Then
                    intTotalValue = intTotalValue + Val(Mid(strTempValue, i, 1))
                Else
                    intTempValue = 2 * Val(Mid(strTempValue, i, 1))
                    If intTempValue < 10 Then
                        intTotalValue = intTotalValue + intTempValue
                    Else
                        strTmp = intTempValue.ToString.Trim
                        intTotalValue = intTotalValue + Val(Strings.Left(strTmp, 1)) + Val(Strings.Right(strTmp, 1))
                    End If
                End If
            Next
            strTmp = intTotalValue.ToString.Trim
            ' The check digit is 10 minus the last digit of the total, so a total of 47 gives 3. A
            ' total ending in 0 gives 0.
            intTempValue = (10 - Val(Strings.Right(strTmp, 1))) Mod 10
            strCheckDigit = intTempValue.ToString.Trim
        End If

        ' The code is the two-digit year, then the quarter, then the stripped digits, then the
        ' check digit. For 2023 quarter 3 it starts with "233". An empty source value gives no
        ' check digit.
        TextBox19.Text = Strings.Right(CStr(g_Year), 2) & CStr(g_Quarter) & strTempValue & strCheckDigit

    End Sub

    Private Sub ActPrint_Click(sender As System.Object, e As System.EventArgs) Handles ActPrint.Click

        ' The document is cleared before drawing so that pages from an earlier print are not
        ' carried over.
        C1PdfDocument1.Clear()
        Dim strFolderPath As String = g_strDatabasePath & g_strMyCompanyID & "\92\"
        Dim SaveFilelocation As String = strFolderPath & "\IL-941_Report.pdf"
        Try
            PrintPage_1()
            PrintPage_2()

            ' The folder is created from everything before the last separator, so the save
            ' succeeds on a first print for the company.
            IO.Directory.CreateDirectory(SaveFilelocation.Substring(0, SaveFilelocation.LastIndexOfAny({"\"c, "/"c})))
            C1PdfDocument1.Save(SaveFilelocation)

            StartAndWaitProcess(SaveFilelocation)
        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The Finally block runs after StartAndWaitProcess returns or after any error, so the
            ' PDF never stays on disk between prints.
            If IO.File.Exists(SaveFilelocation) Then
                My.Computer.FileSystem.DeleteFile(SaveFilelocation)
            End If
            C1PdfDocument1.Clear()
            ' Items gathered in printResources during page drawing are disposed, and the list is
            ' emptied so the next print starts fresh.
            printResources.ForEach(Sub(r) r.Dispose())
            printResources.Clear()
        End Try
    End Sub
#End Region


End Class
