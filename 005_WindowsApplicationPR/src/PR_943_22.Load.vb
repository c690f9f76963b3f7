' Fills the annual employer tax form screen when it opens, using the agricultural payroll subject
' for wages, withholding and deposits. The load handler runs a fixed sequence: it fills the
' depositor list and restores its saved choice from the company XML file, sets the page images,
' fills company and preparer fields, then runs the tax calculation. The calculation passes each
' figure through formatted text boxes, so later steps parse earlier boxes back to Decimal rather
' than keeping running totals. The depositor choice in ComboBox1 is read again at the end of the
' calculation to pick a checkbox.
Imports System.IO
Imports System.Xml
Imports System.Xml.Linq

Partial Class PR_943_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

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

    ''' <summary>
    ''' The order matters: ComboBox1 must be filled before its saved index is applied, and the
    ''' digit-box arrays must exist before RetrieveGeneralInfomation indexes them.
    ''' </summary>
    Private Sub PR_943_22_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Call GetListDepositors(ComboBox1)
        Call GetScreenXMLInformation()
        ' Only 2022 has a case, so for any other year the picture boxes keep whatever images they
        ' already had.
        Select Case g_Year
            Case 2022
                C1PictureBox1.BackgroundImage = My.Resources._22_f943_1
                C1PictureBox2.BackgroundImage = My.Resources._22_f943_2
                C1PictureBox3.BackgroundImage = My.Resources._22_f943_3
                C1PictureBox4.BackgroundImage = My.Resources._22_f943_v
                C1PictureBox5.BackgroundImage = My.Resources._20_f943a_1
                C1PictureBox6.BackgroundImage = My.Resources._20_f943a_2
        End Select

        myTextBoxArray1 = New TextBox() {TextBox36, TextBox37, TextBox38, TextBox39, TextBox40}
        myTextBoxArray2 = New TextBox() {TextBox50, TextBox51, TextBox52, TextBox53}

        ' Calculate943 runs last because it reads ComboBox1.SelectedIndex, which
        ' GetScreenXMLInformation may have changed.
        Call Get943Collections()
        Call RetrieveGeneralInfomation()
        Call Calculate943()
    End Sub
    Private Sub GetScreenXMLInformation()
        ' The settings file is named after the company ID in the database folder; if it is absent
        ' the depositor selection is left as GetListDepositors set it.
        If System.IO.File.Exists(g_strDatabasePath & g_strMyCompanyID & ".xml") Then
            Dim companyDetails As XDocument = XDocument.Load(g_strDatabasePath & g_strMyCompanyID & ".xml")
            Dim selectedDepositor = From depositor In companyDetails.Descendants("Depositors")
                                    Select depositorIndex = depositor.<ComboBox1>
            For Each SD In selectedDepositor
                ' SD holds the ComboBox1 children of one Depositors element, and Value yields the
                ' first child's text, converted to an index; with several Depositors elements the
                ' last one wins.
                ComboBox1.SelectedIndex = SD.Value
            Next

        End If
    End Sub
    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    Private Sub RetrieveGeneralInfomation()
        Dim strAccountNumber As String = String.Empty
        Try
            Dim CompanyInfoHashTable As New Hashtable
            Call RetrieveCompanyInfomation(CompanyInfoHashTable)
            TextBox1.Text = CompanyInfoHashTable.Item(eNumCompanyInfoColumns.eFederalID)
            TextBox2.Text = CompanyInfoHashTable.Item(eNumCompanyInfoColumns.eBusinessName)
            TextBox3.Text = CompanyInfoHashTable.Item(eNumCompanyInfoColumns.eAddress1)
            TextBox4.Text = CompanyInfoHashTable.Item(eNumCompanyInfoColumns.eAddress2)
            TextBox5.Text = CompanyInfoHashTable.Item(eNumCompanyInfoColumns.eCity)
            TextBox6.Text = CompanyInfoHashTable.Item(eNumCompanyInfoColumns.eState)
            TextBox7.Text = CompanyInfoHashTable.Item(eNumCompanyInfoColumns.eZip)

            ' The year is spread one digit per box, so 2022 puts "2", "0", "2", "2" into TextBox50
            ' to TextBox53.
            strAccountNumber = g_Year.ToString
            For index = 0 To strAccountNumber.Length - 1
                myTextBoxArray2(index).Text = strAccountNumber(index).ToString
            Next
            ' The same company values are written into a second set of boxes on another page of
            ' the form.
            TextBox48.Text = CompanyInfoHashTable.Item(eNumCompanyInfoColumns.eBusinessName)
            TextBox49.Text = CompanyInfoHashTable.Item(eNumCompanyInfoColumns.eFederalID)
            TextBox160.Text = CompanyInfoHashTable.Item(eNumCompanyInfoColumns.eFederalID)
            TextBox159.Text = CompanyInfoHashTable.Item(eNumCompanyInfoColumns.eBusinessName)
            TextBox158.Text = CompanyInfoHashTable.Item(eNumCompanyInfoColumns.eAddress1)
            TextBox157.Text = CompanyInfoHashTable.Item(eNumCompanyInfoColumns.eAddress2)
            TextBox156.Text = CompanyInfoHashTable.Item(eNumCompanyInfoColumns.eCity)
            TextBox155.Text = CompanyInfoHashTable.Item(eNumCompanyInfoColumns.eState)
            TextBox154.Text = CompanyInfoHashTable.Item(eNumCompanyInfoColumns.eZip)
            ''preparer Information Section
            Dim PreparerInforHashTable As New Hashtable
            Call RetrievePreparerInformation(PreparerInforHashTable)
            ' The preparer table is keyed by plain integers, not by the company enum.
            TextBox34.Text = PreparerInforHashTable.Item(17)
            TextBox35.Text = PreparerInforHashTable.Item(18)
            strAccountNumber = PreparerInforHashTable.Item(19)
            strAccountNumber = Trim(strAccountNumber)
            ' Math.Min keeps the loop inside the five boxes, so a trimmed number "12345678" fills
            ' them with "1" to "5" and drops the rest.
            For index = 0 To Math.Min(strAccountNumber.Length, myTextBoxArray1.Length) - 1
                myTextBoxArray1(index).Text = strAccountNumber(index).ToString
            Next
            TextBox443.Text = PreparerInforHashTable.Item(0)
            TextBox43.Text = PreparerInforHashTable.Item(2)
            ' The setup flag decides whether the signer name and title come from the company
            ' record or from preparer keys 20 and 21.
            If g_blnDefaultUseCompanyPreparerInformationForSigner_Setup = True Then
                TextBox441.Text = CompanyInfoHashTable.Item(eNumCompanyInfoColumns.eSignerName)
                TextBox41.Text = CompanyInfoHashTable.Item(eNumCompanyInfoColumns.eSignerTitle)
            Else
                TextBox441.Text = PreparerInforHashTable.Item(20)
                TextBox41.Text = PreparerInforHashTable.Item(21)
            End If

            ' Four preparer values are joined with single spaces into one line.
            TextBox44.Text = PreparerInforHashTable.Item(3) & " " & PreparerInforHashTable.Item(5) & " " & PreparerInforHashTable.Item(23) & " " & PreparerInforHashTable.Item(24)
            TextBox46.Text = PreparerInforHashTable.Item(7)
            TextBox442.Text = PreparerInforHashTable.Item(6)

        Catch ex As Exception
            ' Any failure stops filling at that point; boxes already set keep their values.
            MsgBox("Error on retrieving Company Infomation" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub
    Private Sub Calculate943()
        Dim dtStartDate As DateTime = New DateTime(g_Year, 1, 1)
        Dim dtEndDate As DateTime = New DateTime(g_Year, 12, 31)
        Dim dtFirst As Date
        Dim dtSecond As Date

        Dim decAmount941_1 = 0D
        Dim decAmount941_2 = 0D
        Dim decAmount941_3 = 0D
        ' The employee count uses only January 1 to March 31, while wages and deductions use the
        ' whole year.
        dtFirst = New Date(g_Year, 1, 1)
        dtSecond = New Date(g_Year, 3, 31)

        TextBox8.Text = GetNumberOfEmployeesForPayPeriod(dtFirst, dtSecond, SUBJECT_941_S)
        Call Get943SubjestWagesInfo(dtStartDate, dtEndDate, decAmount941_1, decAmount941_2, decAmount941_3)
        TextBox9.Text = FormatNumber(decAmount941_1, 2)
        TextBox11.Text = FormatNumber(decAmount941_2, 2)
        TextBox13.Text = FormatNumber(decAmount941_3, 2)
        ' Each tax is computed from the already formatted wage text, so it works on wages rounded
        ' to two places, and the product is rounded again by FormatNumber.
        TextBox10.Text = FormatNumber(Decimal.Parse(TextBox9.Text) * g_dblRateSS, 2)
        TextBox12.Text = FormatNumber(Decimal.Parse(TextBox11.Text) * g_dblRateMed, 2)
        TextBox14.Text = FormatNumber(Decimal.Parse(TextBox13.Text) * g_dblRateAddHiMed, 2)
        TextBox15.Text = FormatNumber(GetFederalDeductionAmount(dtStartDate, dtEndDate, PR_DeductionDefault._FederalWT, PR_EmployeeType._943), 2)

        ' Total is the three computed taxes plus federal withholding, re-parsed from their boxes.
        TextBox16.Text = FormatNumber(Decimal.Parse(TextBox10.Text) + Decimal.Parse(TextBox12.Text) + Decimal.Parse(TextBox14.Text) + Decimal.Parse(TextBox15.Text), 2)

        ' The three wage variables are handed to GetTaxLiability as well, so anything it writes
        ' into them replaces the wage figures.
        Call GetTaxLiability(dtStartDate, dtEndDate, decAmount941_1, decAmount941_2, decAmount941_3)
        TextBox18.Text = TextBox16.Text
        ' When TextBox440 exceeds the total, the excess goes to TextBox17 and TextBox440 becomes
        ' the figure used: total 1,000.00 and TextBox440 1,050.00 give 50.00 and 1,050.00.
        If ToDecimal(TextBox440.Text) > ToDecimal(TextBox18.Text) Then
            TextBox17.Text = FormatNumber(ToDecimal(TextBox440.Text) - ToDecimal(TextBox18.Text), 2)
            TextBox18.Text = TextBox440.Text
        End If

        TextBox445.Text = TextBox18.Text
        TextBox455.Text = TextBox18.Text

        ' Deposits are fetched for the agricultural subject over the whole year.
        TextBox460.Text = FormatNumber(GetTaxesDepositPaid(g_Year, dtStartDate, dtEndDate, PR_Subject._Agricultural, "", 0L), 2)
        ' A balance due disables the two checkboxes; equal amounts take the Else branch, giving an
        ' overpayment of 0.00 with CheckBox3 checked.
        If Decimal.Parse(TextBox455.Text) > Decimal.Parse(TextBox460.Text) Then
            TextBox20.Text = FormatNumber(Decimal.Parse(TextBox455.Text) - Decimal.Parse(TextBox460.Text), 2)
            TextBox153.Text = TextBox20.Text
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox2.Enabled = False
            CheckBox3.Enabled = False
        Else
            TextBox47.Text = FormatNumber(Decimal.Parse(TextBox460.Text) - Decimal.Parse(TextBox455.Text), 2)
            TextBox153.Text = "0.00"
            CheckBox3.Checked = True
            CheckBox2.Enabled = True
            CheckBox3.Enabled = True
        End If
        ' Below the configured limit the deposit-schedule checkboxes are left untouched.
        If Decimal.Parse(TextBox455.Text) < g_dblAmount943LimitBox_11 Then
            Exit Sub
        End If
        ' Index 0 in the depositor list selects CheckBox5, any other index CheckBox4; neither is
        ' cleared here, so only one is ever set by this code.
        If (ComboBox1.SelectedIndex = 0) Then
            CheckBox5.Checked = True
        Else
            CheckBox4.Checked = True
        End If
    End Sub

End Class
