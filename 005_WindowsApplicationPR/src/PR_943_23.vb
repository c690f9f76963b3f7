' Fills an annual payroll tax return screen for agricultural wages when the form loads. Load first
' fills the depositor list and restores its saved selection from an XML settings file, then fills
' company, preparer and signer fields, then runs the tax calculation. Calculate943 totals the
' year's wages and taxes, compares the liability with deposits already paid to show a balance due
' or an overpayment, and ticks one depositor checkbox once the liability reaches a limit. The two
' text-box arrays are built in Load and must exist before RetrieveGeneralInfomation writes into
' them character by character.
Imports C1.Win.C1FlexGrid
Imports System.IO
Imports System.Resources
Imports System.IO.IsolatedStorage
Imports System.Data.SqlServerCe

Partial Class PR_943_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents C1PictureBox5 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TextBox154 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox155 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox156 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox157 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox158 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox159 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox160 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox153 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox443 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox442 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox441 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox455 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox445 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox465 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox463 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox461 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox460 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox472 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox471 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox470 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox469 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox468 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox450 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Five boxes that show the trimmed preparer value stored under key 19, one character per box.
    ''' </summary>
    Dim myTextBoxArray1 As TextBox()
    ''' <summary>
    ''' Four boxes that show the digits of g_Year, one per box.
    ''' </summary>
    Dim myTextBoxArray2 As TextBox()
    ''' <summary>
    ''' The order of calls matters: the list is filled before a saved index is applied to it, the
    ''' arrays are built before they are written, and Calculate943 runs last because it reads
    ''' ComboBox1.SelectedIndex.
    ''' </summary>
    Private Sub PR_943_22_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        Call GetListDepositors(Me.ComboBox1)
        Call GetScreenXMLInformation()
        ' Only when g_Year is 2023 do the six picture boxes get backgrounds from resources; any
        ' other year leaves them unchanged.
        If g_Year = 2023 Then
            Me.C1PictureBox1.BackgroundImage = My.Resources._23_f943_1
            Me.C1PictureBox2.BackgroundImage = My.Resources._23_f943_2
            Me.C1PictureBox3.BackgroundImage = My.Resources._23_f943_3
            Me.C1PictureBox4.BackgroundImage = My.Resources._23_f943_v
            Me.C1PictureBox5.BackgroundImage = My.Resources._20_f943a_1
            Me.C1PictureBox6.BackgroundImage = My.Resources._20_f943a_2
        End If

        myTextBoxArray1 = New TextBox() {Me.TextBox36, Me.TextBox37, Me.TextBox38, Me.TextBox39, Me.TextBox40}
        myTextBoxArray2 = New TextBox() {Me.TextBox50, Me.TextBox51, Me.TextBox52, Me.TextBox53}

        Call Get943Collections()
        Call RetrieveGeneralInfomation()
        Call Calculate943()
    End Sub

    ''' <summary>
    ''' Restores the depositor selection from the company's screen settings file and does nothing if
    ''' that file does not exist.
    ''' </summary>
    Private Sub GetScreenXMLInformation()
        If IO.File.Exists(g_strDatabasePath + g_strMyCompanyID + CONST_SCREEN_PR_INFO_XML) = True Then
            Dim doc = XDocument.Load(g_strDatabasePath + g_strMyCompanyID + CONST_SCREEN_PR_INFO_XML)
            Dim result = From detail In doc...<Settings> Select detail
            For Each el In result
                ' Each pass assigns the text of the first _ComboBoxValue1 found under the matched
                ' Settings elements, converted to an index, so the combo box needs its items
                ' before this runs.
                Me.ComboBox1.SelectedIndex = result.<_ComboBoxValue1>.Value
            Next
        End If
    End Sub

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies company and preparer details from two hashtables into the form's boxes. Any exception
    ''' shows a message and stops, and boxes filled before the failure keep their values.
    ''' </summary>
    Private Sub RetrieveGeneralInfomation()
        Dim strState As String = String.Empty

        Try
            Dim hashCompanyInformation As New Hashtable
            Call RetrieveCompanyInfomation(hashCompanyInformation)
            ' Company keys 0 to 7 fill the header boxes, and key 4 is skipped. A key missing from
            ' a Hashtable reads as Nothing, which leaves the box empty.
            Me.TextBox1.Text = hashCompanyInformation(0)
            Me.TextBox2.Text = hashCompanyInformation(1)
            Me.TextBox3.Text = hashCompanyInformation(2)
            Me.TextBox4.Text = hashCompanyInformation(3)
            Me.TextBox5.Text = hashCompanyInformation(5)
            Me.TextBox6.Text = hashCompanyInformation(6)
            Me.TextBox7.Text = hashCompanyInformation(7)

            ' A four-digit year fills exactly the four boxes, for example 2023 gives 2, 0, 2 and
            ' 3.
            strState = g_Year.ToString
            For i As Integer = 0 To strState.Length - 1
                Me.myTextBoxArray2(i).Text = strState(i).ToString
            Next

            ' These two boxes take keys 1 and 0, the reverse of the order used for TextBox1 and
            ' TextBox2.
            Me.TextBox48.Text = hashCompanyInformation(1)
            Me.TextBox49.Text = hashCompanyInformation(0)

            ' A second copy of the same company fields, written into the other page's boxes.
            Me.TextBox160.Text = hashCompanyInformation(0)
            Me.TextBox159.Text = hashCompanyInformation(1)
            Me.TextBox158.Text = hashCompanyInformation(2)
            Me.TextBox157.Text = hashCompanyInformation(3)
            Me.TextBox156.Text = hashCompanyInformation(5)
            Me.TextBox155.Text = hashCompanyInformation(6)
            Me.TextBox154.Text = hashCompanyInformation(7)

            Dim hashPreparerInformation As New Hashtable
            Call RetrievePreparerInformation(hashPreparerInformation)
            Me.TextBox34.Text = hashPreparerInformation(17)
            Me.TextBox35.Text = hashPreparerInformation(18)
            ' The trimmed value fills the five boxes; one longer than the five boxes goes whole
            ' into the first.
            strState = hashPreparerInformation(19)
            ' Trim turns a missing value (Nothing) into an empty string, so the loop below then
            ' writes nothing and the five boxes stay as they were.
            strState = Trim(strState)
            If strState.Length > 5 Then
                Me.myTextBoxArray1(0).Text = strState
            Else
                For i As Integer = 0 To strState.Length - 1
                    Me.myTextBoxArray1(i).Text = strState(i).ToString
                Next
            End If
            Me.TextBox443.Text = hashPreparerInformation(0)
            Me.TextBox43.Text = hashPreparerInformation(2)
            ' The setup flag decides whether signer name and title come from company keys 12 and
            ' 13 or preparer keys 20 and 21.
            If g_blnDefaultUseCompanyPreparerInformationForSigner_Setup = True Then
                Me.TextBox441.Text = hashCompanyInformation(12)
                Me.TextBox41.Text = hashCompanyInformation(13)
            Else
                Me.TextBox441.Text = hashPreparerInformation(20)
                Me.TextBox41.Text = hashPreparerInformation(21)
            End If
            ' Four preparer parts, keys 3, 5, 23 and 24, are joined into one line with
            ' CONST_SprCharacter between each pair.
            Me.TextBox44.Text = hashPreparerInformation(3) & CONST_SprCharacter & hashPreparerInformation(5) & CONST_SprCharacter & hashPreparerInformation(23) & CONST_SprCharacter & hashPreparerInformation(24)
            Me.TextBox46.Text = hashPreparerInformation(7)
            Me.TextBox442.Text = hashPreparerInformation(6)
        Catch Excep As System.Exception
            ' The Exit Sub also leaves the rest of the preparer fields unfilled after an error.
            MsgBox(CONST_ErrorWhenRetrivingInfo + Excep.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Computes the year's figures over 1 January to 31 December, writing each result into a text
    ''' box and reading later steps back from those boxes.
    ''' </summary>
    Private Sub Calculate943()
        Dim dtpFirstDateOfQuarter As DateTime = New DateTime(g_Year, 1, 1)
        Dim dtpLastDateOfQuarter As DateTime = New DateTime(g_Year, 12, 31)

        ' The totals start at zero, so wages the lookup does not change show as 0.00.
        Dim curCashWage As Decimal = 0
        Dim curNoneCashWage As Decimal = 0
        Dim curTipWage As Decimal = 0

        ' The employee count alone uses only the first quarter, 1 January to 31 March, with 2 as
        ' its last argument.
        Dim payStartDateOfQuarter As DateTime = New Date(g_Year, 1, 1)
        Dim payEndDateOfQuarter As DateTime = New Date(g_Year, 3, 31)
        TextBox8.Text = GetNumberOfEmployeesForPayPeriod(payStartDateOfQuarter, payEndDateOfQuarter, 2)

        Get943SubjestWagesInfo(dtpFirstDateOfQuarter, dtpLastDateOfQuarter, curCashWage, curNoneCashWage, curTipWage)


        TextBox9.Text = FormatNumber(curCashWage, 2)
        TextBox11.Text = FormatNumber(curNoneCashWage, 2)
        TextBox13.Text = FormatNumber(curTipWage, 2)


        ' Each tax is computed from the displayed text, so it uses the wage already rounded to two
        ' decimals; Decimal.Parse accepts the group separators FormatNumber adds.
        TextBox10.Text = FormatNumber(Decimal.Parse(TextBox9.Text) * g_dblRateSS, 2)
        TextBox12.Text = FormatNumber(Decimal.Parse(TextBox11.Text) * g_dblRateMed, 2)
        TextBox14.Text = FormatNumber(Decimal.Parse(TextBox13.Text) * g_dblRateAddHiMed, 2)

        TextBox15.Text = FormatNumber(GetFederalDeductionAmount(dtpFirstDateOfQuarter, dtpLastDateOfQuarter, PR_DeductionDefault._FederalWT, PR_EmployeeType._943), 2)


        ' The total is the sum of the four displayed amounts, for example 100.00 + 20.00 + 0.00 +
        ' 50.00 gives 170.00.
        TextBox16.Text = FormatNumber(Decimal.Parse(TextBox10.Text) + Decimal.Parse(TextBox12.Text) + Decimal.Parse(TextBox14.Text) + Decimal.Parse(TextBox15.Text), 2)

        ' This runs before TextBox440 is read below, so TextBox440 holds the liability computed
        ' for this period.
        Call GetTaxLiability(dtpFirstDateOfQuarter, dtpLastDateOfQuarter, curCashWage, curNoneCashWage, curTipWage)


        TextBox18.Text = TextBox16.Text
        ' When TextBox440 exceeds the total, the difference goes into TextBox17 and TextBox440
        ' becomes the figure used: a total of 170.00 against 175.00 gives 5.00 and 175.00.
        ' Otherwise TextBox17 is left untouched.
        If ToDecimal(TextBox440.Text) > ToDecimal(TextBox18.Text) Then
            TextBox17.Text = FormatNumber(ToDecimal(TextBox440.Text) - ToDecimal(TextBox18.Text), 2)
            TextBox18.Text = TextBox440.Text
        End If

        ' Both boxes repeat the final liability; TextBox455 drives the balance and the limit test
        ' below.
        TextBox445.Text = TextBox18.Text
        TextBox455.Text = TextBox18.Text
        ' Deposits paid are totalled for the agricultural subject over the whole year, with an
        ' empty string and 0 as the remaining arguments.
        TextBox460.Text = FormatNumber(GetTaxesDepositPaid(g_Year, dtpFirstDateOfQuarter, dtpLastDateOfQuarter, PR_Subject._Agricultural, "", 0), 2)
        ' A liability of 175.00 against 100.00 deposited gives 75.00 due in TextBox20 and
        ' TextBox153, and the refund checkboxes are cleared and disabled.
        If Decimal.Parse(TextBox455.Text) > Decimal.Parse(TextBox460.Text) Then
            TextBox20.Text = FormatNumber(Decimal.Parse(TextBox455.Text) - Decimal.Parse(TextBox460.Text), 2)
            TextBox153.Text = TextBox20.Text
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox2.Enabled = False
            CheckBox3.Enabled = False
        Else
            ' Reached when deposits equal or exceed the liability, so equal amounts give 0.00;
            ' 175.00 against 200.00 gives 25.00. CheckBox3 is ticked by default and both options
            ' can be changed.
            TextBox47.Text = FormatNumber(Decimal.Parse(TextBox460.Text) - Decimal.Parse(TextBox455.Text), 2)
            TextBox153.Text = "0"
            CheckBox3.Checked = True
            CheckBox2.Enabled = True
            CheckBox3.Enabled = True
        End If

        ' Below the limit the method ends here and neither depositor checkbox is ticked.
        If Decimal.Parse(TextBox455.Text) < g_dblAmount943LimitBox_11 Then
            Exit Sub
        End If

        ' Index 0 ticks CheckBox5, and any other index, including -1 when nothing is selected,
        ' ticks CheckBox4. Neither branch clears the other box.
        If ComboBox1.SelectedIndex = 0 Then
            CheckBox5.Checked = True
        Else
            CheckBox4.Checked = True
        End If
    End Sub
End Class
