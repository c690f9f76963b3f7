' Fills in and calculates the 943 return form. On load it applies the shared visual style, lists
' depositors in ComboBox1, restores that list's saved selection from an XML file, sets the page
' images for the year, fills the company, preparer and signer fields, and then runs Calculate943.
' Calculate943 takes the wages, withholding and deposits for all of g_Year from helper routines.
' It works out the taxes as wages times global rates and carries totals from box to box as
' formatted text. Later boxes are parsed back from earlier ones, so the order of the assignments
' matters.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Xml.Linq

Imports WindowsApplication_PR.Utility

Partial Friend Class PR_943_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to these controls' events.
    ''' </summary>
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox467 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox466 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox465 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox464 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox463 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox462 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox461 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox460 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox474 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox473 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox472 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox471 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox470 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox469 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox468 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox450 As System.Windows.Forms.TextBox

    Private Sub PR_943_21_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' The depositor list must be filled before GetScreenXMLInformation sets SelectedIndex, or
        ' the restored index would have no items to point at.
        Call GetListDepositors(ComboBox1)
        Call GetScreenXMLInformation()
        ' Only 2021 has a case, so for any other g_Year the six picture boxes keep whatever
        ' background they already have.
        Select Case g_Year
            Case 2021
                C1PictureBox1.BackgroundImage = My.Resources._21_f943_1
                C1PictureBox2.BackgroundImage = My.Resources._21_f943_2
                C1PictureBox3.BackgroundImage = My.Resources._21_f943_3
                C1PictureBox4.BackgroundImage = My.Resources._21_f943_v

                C1PictureBox5.BackgroundImage = My.Resources._20_f943a_1
                C1PictureBox6.BackgroundImage = My.Resources._20_f943a_2
        End Select
        ' Both arrays must exist before RetrieveGeneralInfomation, which writes into them by
        ' index.
        myTextBoxArray1 = New TextBox() {TextBox36, TextBox37, TextBox38, TextBox39, TextBox40}
        myTextBoxArray2 = New TextBox() {TextBox50, TextBox51, TextBox52, TextBox53}

        Call Get943Collections()
        Call RetrieveGeneralInfomation()

        ' Runs last because it reads ComboBox1.SelectedIndex and the boxes filled above.
        Call Calculate943()
    End Sub

    Private Sub GetScreenXMLInformation()
        ' Nothing happens when the file is missing, so the list keeps its default selection.
        If File.Exists(g_strDatabasePath & g_strMyCompanyID & ToStr(649594)) Then
            Dim myXDoc As XDocument = XDocument.Load(g_strDatabasePath & g_strMyCompanyID & ToStr(649628))
            Dim setupElement = From myXEle In myXDoc.Descendants(ToStr(649662))
                               Select myXEle

            For Each MyXRRows As XElement In setupElement
                ' The axis Value is the value of the first matching child element, converted to an
                ' index under Option Strict Off, so every pass of the loop sets the same index.
                Me.ComboBox1.SelectedIndex = setupElement.Elements(ToStr(649680)).Value
            Next
            setupElement = Nothing
            myXDoc = Nothing
        End If
    End Sub

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    Private Sub RetrieveGeneralInfomation()
        Dim strTempData As String = String.Empty
        Try
            Dim hstTbl As New Hashtable
            ' The table is keyed by integers; key 4 is never read here.
            Call RetrieveCompanyInfomation(hstTbl)

            TextBox1.Text = hstTbl(0)
            TextBox2.Text = hstTbl(1)
            TextBox3.Text = hstTbl(2)
            TextBox4.Text = hstTbl(3)
            TextBox5.Text = hstTbl(5)
            TextBox6.Text = hstTbl(6)
            TextBox7.Text = hstTbl(7)

            strTempData = g_Year.ToString
            ' Each digit goes into its own box: a g_Year of 2021 puts "2", "0", "2" and "1" into
            ' the four boxes of myTextBoxArray2.
            For i As Integer = 0 To strTempData.Length - 1
                myTextBoxArray2(i).Text = strTempData(i).ToString
            Next
            TextBox48.Text = hstTbl(1)
            TextBox49.Text = hstTbl(0)

            TextBox160.Text = hstTbl(0)
            TextBox159.Text = hstTbl(1)
            TextBox158.Text = hstTbl(2)
            TextBox157.Text = hstTbl(3)
            TextBox156.Text = hstTbl(5)
            TextBox155.Text = hstTbl(6)
            TextBox154.Text = hstTbl(7)

            Dim hstTblPreparer As New Hashtable
            Call RetrievePreparerInformation(hstTblPreparer)
            TextBox34.Text = hstTblPreparer(17)
            TextBox35.Text = hstTblPreparer(18)

            strTempData = hstTblPreparer(19)
            strTempData = Trim(strTempData)
            ' The trimmed value fills the five boxes one character each; one longer than the
            ' five boxes goes whole into the first.
            If strTempData.Length > 5 Then
                myTextBoxArray1(0).Text = strTempData
            Else
                For i As Integer = 0 To strTempData.Length - 1
                    myTextBoxArray1(i).Text = strTempData(i).ToString
                Next
            End If

            TextBox443.Text = hstTblPreparer(0)

            TextBox43.Text = hstTblPreparer(2)

            ' The setup flag chooses whether the signer fields come from company keys 12 and 13 or
            ' from preparer keys 20 and 21.
            If g_blnDefaultUseCompanyPreparerInformationForSigner_Setup Then
                TextBox441.Text = hstTbl(12)
                TextBox41.Text = hstTbl(13)
            Else
                TextBox441.Text = hstTblPreparer(20)
                TextBox41.Text = hstTblPreparer(21)

            End If

            ' Joins preparer keys 3, 5, 23 and 24 into one line, with a fixed separator between
            ' each pair.
            TextBox44.Text = hstTblPreparer(3) & CStr(ToStr(649698)) & hstTblPreparer(5) & CStr(ToStr(649704)) & hstTblPreparer(23) & CStr(ToStr(649710)) & hstTblPreparer(24)

            TextBox46.Text = hstTblPreparer(7)
            TextBox442.Text = hstTblPreparer(6)

        Catch ex As Exception
            MsgBox(ToStr(649716) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Sub Calculate943()
        Dim dtpStart As DateTime = New DateTime(g_Year, 1, 1)
        Dim dtpEnd As DateTime = New DateTime(g_Year, 12, 31)
        Dim dblCurrentWages As Decimal = 0
        Dim dblCurrentWagesHi As Decimal = 0
        Dim dblCumWagesHi As Decimal = 0

        ' The employee count covers only January 1 to March 31, while every other figure uses the
        ' whole year.
        Dim tmpdtpStart = New DateTime(g_Year, 1, 1)
        Dim tmpdtpEnd = New DateTime(g_Year, 3, 31)
        TextBox8.Text = GetNumberOfEmployeesForPayPeriod(tmpdtpStart, tmpdtpEnd, 2)

        Call Get943SubjestWagesInfo(dtpStart, dtpEnd, dblCurrentWages, dblCurrentWagesHi, dblCumWagesHi)
        TextBox9.Text = FormatNumber(dblCurrentWages, 2)
        TextBox11.Text = FormatNumber(dblCurrentWagesHi, 2)
        TextBox13.Text = FormatNumber(dblCumWagesHi, 2)
        ' Each tax is worked out from the rounded text of its wage box, not from the raw decimal,
        ' so it matches what the form shows.
        TextBox10.Text = FormatNumber(Decimal.Parse(TextBox9.Text) * g_dblRateSS, 2)
        TextBox12.Text = FormatNumber(Decimal.Parse(TextBox11.Text) * g_dblRateMed, 2)
        TextBox14.Text = FormatNumber(Decimal.Parse(TextBox13.Text) * g_dblRateAddHiMed, 2)
        TextBox15.Text = FormatNumber(GetFederalDeductionAmount(dtpStart, dtpEnd, PR_DeductionDefault._FederalWT, PR_EmployeeType._943), 2)
        TextBox16.Text = FormatNumber(Decimal.Parse(TextBox10.Text) + Decimal.Parse(TextBox12.Text) + Decimal.Parse(TextBox14.Text) + Decimal.Parse(TextBox15.Text), 2)
        Call GetTaxLiability(dtpStart, dtpEnd, dblCurrentWages, dblCurrentWagesHi, dblCumWagesHi)
        TextBox18.Text = TextBox16.Text

        ' When TextBox440 is larger, the difference goes to TextBox17 and TextBox440's amount
        ' replaces the total. For example, 1,200.00 against 1,000.00 gives 200.00, and TextBox18
        ' becomes 1,200.00.
        If ToDecimal(TextBox440.Text) > ToDecimal(TextBox18.Text) Then
            TextBox17.Text = FormatNumber(ToDecimal(TextBox440.Text) - ToDecimal(TextBox18.Text), 2)
            TextBox18.Text = TextBox440.Text
        End If

        TextBox445.Text = TextBox18.Text
        TextBox455.Text = TextBox18.Text

        ' Deposits are taken for agricultural subjects over the whole year, with an empty string
        ' and zero for the last two arguments.
        TextBox460.Text = FormatNumber(GetTaxesDepositPaid(g_Year, dtpStart, dtpEnd, PR_Subject._Agricultural, "", 0L), 2)

        ' A total above deposits is a balance due, so the two overpayment check boxes are cleared
        ' and locked. Otherwise the excess is an overpayment. For example, a 1,000.00 total with
        ' 1,250.00 deposited gives 250.00 in TextBox47, a fixed text in TextBox153, and CheckBox3
        ' ticked.
        If Decimal.Parse(TextBox455.Text) > Decimal.Parse(TextBox460.Text) Then
            TextBox20.Text = FormatNumber(Decimal.Parse(TextBox455.Text) - Decimal.Parse(TextBox460.Text), 2)
            TextBox153.Text = TextBox20.Text
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox2.Enabled = False
            CheckBox3.Enabled = False

        Else
            TextBox47.Text = FormatNumber(Decimal.Parse(TextBox460.Text) - Decimal.Parse(TextBox455.Text), 2)
            TextBox153.Text = ToStr(649820)
            CheckBox3.Checked = True
            CheckBox2.Enabled = True
            CheckBox3.Enabled = True
        End If
        ' Below the limit the depositor boxes are left as they are. Neither CheckBox4 nor
        ' CheckBox5 is cleared first, so one ticked by an earlier run stays ticked.
        If Decimal.Parse(TextBox455.Text) < g_dblAmount943LimitBox_11 Then Exit Sub
        ' Index 0 of the depositor list ticks CheckBox5, and any other index ticks CheckBox4.
        If Me.ComboBox1.SelectedIndex = 0 Then
            CheckBox5.Checked = True
        Else
            CheckBox4.Checked = True
        End If

    End Sub
End Class
