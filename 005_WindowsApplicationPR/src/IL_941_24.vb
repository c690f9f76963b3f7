' Fills a year-specific payroll tax return form for the selected state and quarter, recomputes its
' totals, and prints it to a PDF. On load, the form picks the page images for g_Year, groups its
' text boxes into index arrays and ticks the quarter box. It then calls RetrieveInfomation, which
' fills company data, deposits and subject wages, and finishes with CalculateDailyTaxLiability and
' then Calculate. Calculate reads and writes only myTaxInfoTextBoxArray, so that array must exist
' before any retrieval runs. Printing renders two pages into C1PdfDocument1, saves and opens the
' file, then deletes it and disposes printResources.
Imports C1.C1Pdf
Imports System.IO
Imports System.Drawing.Printing
Imports C1.C1Report

Partial Class IL_941_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' TextBox28 to TextBox49 become slots 1 to 22 of myTextBoxArray1 in the Load handler.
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
    ''' <summary>
    ''' TextBox1 receives a fixed literal that IL_CheckDigit appends to the ID. TextBox19 receives
    ''' the string built by IL_CheckDigit. TextBox7 and TextBox20 receive company hashtable values.
    ''' </summary>
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents TextBox7 As TextBox
#Region "Menu & Routine Bar Code -- TEMPLATE"
#Region "Testing data"
    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Order matters here: the arrays are built before RetrieveInfomation runs, because the
    ''' calculation steps index myTaxInfoTextBoxArray.
    ''' </summary>
    Private Sub IL_941_24_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = Utility.g_ProgramVisualStyle
        ' A year other than 2024, 2025 or 2026 matches no case, so no background image is assigned
        ' to either picture box here.
        Select Case g_Year
            Case 2026
                C1PictureBox1.BackgroundImage = My.Resources.IL_941_26_1
                C1PictureBox2.BackgroundImage = My.Resources.IL_941_26_2
            Case 2025
                C1PictureBox1.BackgroundImage = My.Resources.IL_941_25_1
                C1PictureBox2.BackgroundImage = My.Resources.IL_941_25_2
            Case 2024
                C1PictureBox1.BackgroundImage = My.Resources.IL_941_24_1
                C1PictureBox2.BackgroundImage = My.Resources.IL_941_24_2
        End Select

        ' Upper bound 6 gives seven slots, TextBox11 to TextBox17 in order. Calculate relies on
        ' this mapping, so TextBox15 (set directly in RetrieveInfomation) is slot 4.
        Me.myTaxInfoTextBoxArray = New TextBox(6) {TextBox11, _
                                                   TextBox12, _
                                                   TextBox13, _
                                                   TextBox14, _
                                                   TextBox15, _
                                                   TextBox16, _
                                                   TextBox17}

        ' Upper bound 31 gives 32 slots: slot 0 is TextBox59 and slots 1 to 31 are TextBox28 to
        ' TextBox58.
        Me.myTextBoxArray1 = New TextBox(31) {TextBox59, _
                                              TextBox28, _
                                              TextBox29, _
                                              TextBox30, _
                                              TextBox31, _
                                              TextBox32, _
                                              TextBox33, _
                                              TextBox34, _
                                              TextBox35, _
                                              TextBox36, _
                                              TextBox37, _
                                              TextBox38, _
                                              TextBox39, _
                                              TextBox40, _
                                              TextBox41, _
                                              TextBox42, _
                                              TextBox43, _
                                              TextBox44, _
                                              TextBox45, _
                                              TextBox46, _
                                              TextBox47, _
                                              TextBox48, _
                                              TextBox49, _
                                              TextBox50, _
                                              TextBox51, _
                                              TextBox52, _
                                              TextBox53, _
                                              TextBox54, _
                                              TextBox55, _
                                              TextBox56, _
                                              TextBox57, _
                                              TextBox58}

        ' Same layout as myTextBoxArray1: slot 0 is TextBox91 and slots 1 to 31 are TextBox60 to
        ' TextBox90.
        Me.myTextBoxArray2 = New TextBox(31) {TextBox91, _
                                            TextBox60, _
                                            TextBox61, _
                                            TextBox62, _
                                            TextBox63, _
                                            TextBox64, _
                                            TextBox65, _
                                            TextBox66, _
                                            TextBox67, _
                                            TextBox68, _
                                            TextBox69, _
                                            TextBox70, _
                                            TextBox71, _
                                            TextBox72, _
                                            TextBox73, _
                                            TextBox74, _
                                            TextBox75, _
                                            TextBox76, _
                                            TextBox77, _
                                            TextBox78, _
                                            TextBox79, _
                                            TextBox80, _
                                            TextBox81, _
                                            TextBox82, _
                                            TextBox83, _
                                            TextBox84, _
                                            TextBox85, _
                                            TextBox86, _
                                            TextBox87, _
                                            TextBox88, _
                                            TextBox89, _
                                            TextBox90}

        ' Same layout again: slot 0 is TextBox123 and slots 1 to 31 are TextBox92 to TextBox122.
        Me.myTextBoxArray3 = New TextBox(31) {TextBox123, _
                                            TextBox92, _
                                            TextBox93, _
                                            TextBox94, _
                                            TextBox95, _
                                            TextBox96, _
                                            TextBox97, _
                                            TextBox98, _
                                            TextBox99, _
                                            TextBox100, _
                                            TextBox101, _
                                            TextBox102, _
                                            TextBox103, _
                                            TextBox104, _
                                            TextBox105, _
                                            TextBox106, _
                                            TextBox107, _
                                            TextBox108, _
                                            TextBox109, _
                                            TextBox110, _
                                            TextBox111, _
                                            TextBox112, _
                                            TextBox113, _
                                            TextBox114, _
                                            TextBox115, _
                                            TextBox116, _
                                            TextBox117, _
                                            TextBox118, _
                                            TextBox119, _
                                            TextBox120, _
                                            TextBox121, _
                                            TextBox122}

        ' A quarter outside 1 to 4 leaves all four boxes unchecked.
        Select Case g_Quarter
            Case Is = 1 : CheckBox1.Checked = True
            Case Is = 2 : CheckBox2.Checked = True
            Case Is = 3 : CheckBox3.Checked = True
            Case Is = 4 : CheckBox4.Checked = True
        End Select

        Call RetrieveInfomation()

    End Sub

#End Region
#Region "Retrieve Infomation"
    Private Sub RetrieveInfomation()
        Dim strState As String = g_strState
        Dim strYear As String = CStr(g_Year)
        Dim strQuarter As String = CStr(g_Quarter)
        Dim BeginDate As Date = GetBeginDate(strYear, strQuarter)
        ' Builds the first day of the month two months after BeginDate's month, e.g. a quarter
        ' starting in April gives June 1. It then passes that date through GetEndDateOfMonth and
        ' GetEndDate to get the quarter's end.
        Dim EndDateOfQuarter As Date = GetEndDate(GetEndDateOfMonth(New Date(BeginDate.Year, BeginDate.Month + 2, 1)))
        Dim hashtable = New Hashtable()

        ' FEDERAL IDENTIFICATION NUMBER
        Call RetrieveCompanyInfomation(hashtable)
        TextBox1.Text = "03.0360B60"
        ' Hashtable keys are integers. Keys 2 and 4 are not read here.
        TextBox2.Text = hashtable(0)
        TextBox3.Text = hashtable(1)

        TextBox5.Text = hashtable(3)
        TextBox6.Text = hashtable(5) 'STATE OF INCORPORATION

        TextBox7.Text = hashtable(6)

        TextBox20.Text = hashtable(7)

        Dim num As Integer
        Dim totChrisWage As Single
        Dim totChrisTax As Single
        ' Only the fourth quarter shows the value of num in TextBox8. In other quarters TextBox8
        ' is not touched by this method.
        If g_Quarter = 4 Then
            Call RetrieveStateW2Information(num, totChrisWage, totChrisTax, strYear, strState)
            TextBox8.Text = num.ToString
        End If

        ' TextBox15 is myTaxInfoTextBoxArray(4), which Calculate adds into slot 5.
        TextBox15.Text = GetTaxesDepositPaid(g_Year, BeginDate, EndDateOfQuarter, PR_Subject._SWT, strState, 0)

        myTaxInfoTextBoxArray(0).Text = FormatNumber(GetStateTotalSubjectWagesSWTPaid(BeginDate, EndDateOfQuarter, strState), 2)

        ' These two calls run in this order, so that Calculate sees the values written by
        ' CalculateDailyTaxLiability.
        Call CalculateDailyTaxLiability()  'Tax Amount Withheld 
        Call Calculate()  ' 2 &3 days and 4 /tax withheld

    End Sub
#End Region
#Region "Calculation"
    Private Sub Calculate()
        ' Each amount is read by stripping "$" and "," and applying Val. Val returns 0 for empty
        ' text and stops at the first non-numeric character, so blank boxes count as zero.
        ' Example: slot 3 = "200.00" and slot 4 = "$500.00" give slot 5 = "700.00".
        myTaxInfoTextBoxArray(5).Text = FormatNumber(Val(myTaxInfoTextBoxArray(3).Text.ToString.Replace("$", "").Replace(",", "")) + Val(myTaxInfoTextBoxArray(4).Text.ToString.Replace("$", "").Replace(",", "")), 2)
        ' When box 2 does not exceed box 5, box 6 is filled with a row of 65 dots
        ' instead of an amount.
        If Val(myTaxInfoTextBoxArray(2).Text.ToString.Replace("$", "").Replace(",", "")) > Val(myTaxInfoTextBoxArray(5).Text.ToString.Replace("$", "").Replace(",", "")) Then
            ' Continuing the example, slot 2 = "1,000.00" minus slot 5 = 700 gives slot 6 =
            ' "300.00". Equal amounts fall to the Else branch.
            myTaxInfoTextBoxArray(6).Text = FormatNumber(Val(myTaxInfoTextBoxArray(2).Text.ToString.Replace("$", "").Replace(",", "")) - Val(myTaxInfoTextBoxArray(5).Text.ToString.Replace("$", "").Replace(",", "")), 2)
        Else
            myTaxInfoTextBoxArray(6).Text = StrDup(65, ".")  'Insufficicent deposit
        End If

    End Sub
#End Region
#Region "CHECK DIGIT"
    ''' <summary>
    ''' Appends a check digit to the hyphen-free TextBox2 text followed by TextBox1. Walking the
    ''' string from the left, digits at odd 1-based positions are doubled and those at even
    ''' positions are added as they are.
    ''' </summary>
    Private Sub IL_CheckDigit()
        Dim I, J, K As Integer
        Dim CheckDigit As String = String.Empty
        Dim checkedString As String = TextBox2.Text.Replace("-", "") + TextBox1.Text
        Dim wkStr As String = String.Empty
        Dim totl As Integer = 0

        If Len(checkedString) <> 0 Then
            For I = 1 To Len(checkedString)
                If I Mod 2 = 0 Then
                    ' Val of a single non-digit character, such as a letter or dot, is 0, so such
                    ' characters add nothing to the total.
                    totl += Val(Mid(checkedString, I, 1))
                Else
                    J = Val(Mid(checkedString, I, 1)) * 2
                    If J < 10 Then
                        totl += J
                    Else
                        ' A doubled digit is at most 18, so it has exactly two digits. Their sum
                        ' is added, e.g. 7 doubled is 14, which adds 1 + 4 = 5.
                        wkStr = J.ToString.Trim()
                        totl += (Val(Microsoft.VisualBasic.Left(wkStr, 1))) + (Val(Microsoft.VisualBasic.Right(wkStr, 1)))
                    End If
                End If

            Next
            wkStr = totl.ToString.Trim()
            ' Example for "1234": the doubled 1 gives 2, then 2, the doubled 3 gives 6, then 4,
            ' for a total of 14. The last digit 4 gives (10 - 4) Mod 10 = 6. The Mod maps a last
            ' digit of 0 to 0 rather than 10.
            K = (10 - Val(Microsoft.VisualBasic.Right(wkStr, 1))) Mod 10
            CheckDigit = K.ToString.Trim()
        End If
        ' The output is the last two characters of g_Year, then the quarter, the checked string
        ' and the digit. For 2024, quarter 3 and "1234", this gives "2431234" followed by "6". An
        ' empty checked string leaves the check digit empty.
        TextBox19.Text = Microsoft.VisualBasic.Right(g_Year, 2) & g_Quarter & checkedString + CheckDigit
    End Sub

#End Region
#Region "PRINT IN FORMAT"
    Private Sub ActPrint_Click(sender As System.Object, e As EventArgs) Handles ActPrint.Click
        ' Clearing first keeps pages from an earlier run out of this document.
        Me.C1PdfDocument1.Clear()
        Dim mySaveDoc As String
        Dim myFolder As String = g_strDatabasePath + g_strMyCompanyID + "\"
        mySaveDoc = myFolder + "IL_941.pdf"
        Try
            Call PrintPage_1()
            Call PrintPage_2()
            ' The file is saved before StartAndWaitProcess opens it, and it is deleted in Finally
            ' only after that call returns.
            Call Me.C1PdfDocument1.Save(mySaveDoc)
            Call StartAndWaitProcess(mySaveDoc)

        Catch ex As Exception
            ' Any failure in rendering, saving or launching ends here, and the cleanup in Finally
            ' still runs.
            MsgBox("Failed to create PDF file." & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The PDF is removed whether or not printing succeeded, so each print writes a fresh
            ' file.
            If File.Exists(mySaveDoc) Then
                My.Computer.FileSystem.DeleteFile(mySaveDoc)
            End If
            Me.C1PdfDocument1.Clear()
            ' Every resource gathered in printResources is disposed and the list is emptied, so
            ' the next print starts with no leftovers.
            printResources.ForEach(Sub(r) r.Dispose())
            printResources.Clear()
        End Try

    End Sub

#End Region

#End Region
End Class 'IL_941_24
