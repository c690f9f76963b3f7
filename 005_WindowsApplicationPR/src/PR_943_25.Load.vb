' A Windows form that shows a year's tax return pages for agricultural employees, fills them from
' company, preparer and payroll data, and computes the totals and the balance or overpayment. The
' Load handler runs everything in a fixed order. It restores the depositor choice, picks the page
' images for the year, and builds the per-character box arrays. It then fills the names and
' numbers, runs the calculation, and makes the text boxes in two panels editable. The arrays must
' exist before the general information is filled, and the restored combo selection must be in
' place before Calculate943 reads it.
Imports C1.Win.C1Input


Partial Friend Class PR_943_25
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
    Friend WithEvents TextBox455 As System.Windows.Forms.TextBox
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
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox460 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox443 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox442 As System.Windows.Forms.TextBox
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
    Friend WithEvents C1PictureBox2 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox450 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox451 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox445 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox446 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox447 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox448 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox449 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox452 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox456 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox454 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox453 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox441 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox457 As TextBox
    Friend WithEvents TextBox458 As TextBox

    ''' <summary>
    ''' Groups of single-character boxes filled one character per box: myTextBoxArray0 takes the
    ''' nine EIN digits, myTextBoxArray1 the preparer middle name in five boxes, and myTextBoxArray2
    ''' the four year digits.
    ''' </summary>
    Private myTextBoxArray0() As TextBox
    Private myTextBoxArray1() As TextBox
    Private myTextBoxArray2() As TextBox


    Private Sub PR_943_25_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The visual style is applied before any content is loaded.
        Me.VisualStyle = g_ProgramVisualStyle

        Module_Main.GetListDepositors(ComboBox1)
        ' Runs after the depositor list is loaded, so the saved index refers to items that already
        ' exist in ComboBox1.
        GetScreenXMLInformation()

        ' Only 2025 and 2026 have page images. For any other year the picture boxes keep their
        ' designer images. Both years reuse the same two images for C1PictureBox5 and
        ' C1PictureBox6.
        Select Case g_Year
            Case 2026
                Me.C1PictureBox1.BackgroundImage = My.Resources._26_f943_1
                Me.C1PictureBox2.BackgroundImage = My.Resources._26_f943_2
                Me.C1PictureBox4.BackgroundImage = My.Resources._26_f943_v
                Me.C1PictureBox5.BackgroundImage = My.Resources._24_f943a_1
                Me.C1PictureBox6.BackgroundImage = My.Resources._24_f943a_2
            Case 2025
                Me.C1PictureBox1.BackgroundImage = My.Resources._25_f943_1
                Me.C1PictureBox2.BackgroundImage = My.Resources._25_f943_2
                Me.C1PictureBox4.BackgroundImage = My.Resources._25_f943_3
                Me.C1PictureBox5.BackgroundImage = My.Resources._24_f943a_1
                Me.C1PictureBox6.BackgroundImage = My.Resources._24_f943a_2
        End Select
        ' The arrays are built here because RetrieveGeneralInfomation indexes them. Calling it
        ' earlier would fail on a Nothing array.
        myTextBoxArray0 = New TextBox() {TextBox1, TextBox445, TextBox446, TextBox447, TextBox448, _
                                         TextBox449, TextBox450, TextBox451, TextBox452}
        myTextBoxArray1 = New TextBox() {TextBox36, TextBox37, TextBox38, TextBox39, TextBox40}
        myTextBoxArray2 = New TextBox() {TextBox50, TextBox51, TextBox52, TextBox53}

        Get943Collections()

        ' Calculate943 comes after this call, so the calculation runs on a form that already shows
        ' the company and preparer details.
        RetrieveGeneralInfomation()
        Calculate943()
        ' The exact type test matches plain TextBox controls only, not derived types. Only direct
        ' children of the panel are visited, not boxes nested in inner containers.
        For Each ctl As Object In Panel5.Controls
            If (ctl.GetType() Is GetType(TextBox)) Then
                With DirectCast(ctl, TextBox)
                    .BackColor = Color.LightYellow
                    .Enabled = True
                End With
            End If
        Next

        For Each ctl As Object In Panel6.Controls
            If (ctl.GetType() Is GetType(TextBox)) Then
                With DirectCast(ctl, TextBox)
                    .BackColor = Color.LightYellow
                    .Enabled = True
                End With
            End If
        Next

    End Sub
    Private Sub GetScreenXMLInformation()
        ' The file name is the database path plus the company ID. If the file does not exist, the
        ' combo keeps its default selection.
        If System.IO.File.Exists(g_strDatabasePath + g_strMyCompanyID + "-ScreenValue.xml") Then
            Dim xmlDoc = System.Xml.Linq.XDocument.Load(g_strDatabasePath + g_strMyCompanyID + "-ScreenValue.xml")
            Dim xmlItems = From c In xmlDoc.Descendants("ScreenValue")
            For Each xmlImportedFile In xmlItems
                ' Every ScreenValue element is visited in turn, so the last one in the file
                ' decides the selection. Val returns 0 for non-numeric text, which selects the
                ' first depositor.
                ComboBox1.SelectedIndex = Microsoft.VisualBasic.Val(xmlImportedFile.<Responsible_Person_ComboBox>.Value)
            Next
        End If

    End Sub


    ''' <summary>
    ''' Closes the form without writing any of the displayed values anywhere.
    ''' </summary>
    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()

    End Sub
    Private Sub RetrieveGeneralInfomation()
        Dim strInfo As String = String.Empty
        Try
            Dim hsCompanyTable As New Hashtable
            RetrieveCompanyInfomation(hsCompanyTable)
            ' The Federal ID is read once for the split boxes. It is read again below for the
            ' boxes that show it whole.
            strInfo = hsCompanyTable(eNumCompanyInfoColumns.eFederalID)
            ' Len returns a number that converts to a Boolean here, so any non-empty ID enters the
            ' branch. For example, a ten-character ID containing one hyphen becomes nine digits,
            ' one per box.
            If Len(strInfo) Then
                strInfo = Trim(strInfo)
                strInfo = Replace(strInfo, "-", "")
                ' With hyphens removed, each EIN character goes into one of the nine boxes;
                ' characters beyond the ninth are not shown.
                For i As Integer = 0 To Math.Min(strInfo.Length, myTextBoxArray0.Length) - 1
                    myTextBoxArray0(i).Text = strInfo.Chars(i).ToString
                Next
            End If

            ' These boxes get the raw ID as stored, hyphens included, unlike the split boxes
            ' above.
            TextBox456.Text = hsCompanyTable(eNumCompanyInfoColumns.eFederalID)
            TextBox454.Text = hsCompanyTable(eNumCompanyInfoColumns.eBusinessName)
            TextBox2.Text = hsCompanyTable(eNumCompanyInfoColumns.eBusinessName)
            TextBox3.Text = hsCompanyTable(eNumCompanyInfoColumns.eOwnerName)
            TextBox4.Text = hsCompanyTable(eNumCompanyInfoColumns.eAddress1)
            TextBox5.Text = hsCompanyTable(eNumCompanyInfoColumns.eCity)
            TextBox6.Text = hsCompanyTable(eNumCompanyInfoColumns.eState)
            TextBox7.Text = hsCompanyTable(eNumCompanyInfoColumns.eZip)
            ' Each digit of the year goes into one of the four boxes, for example 2025 gives "2",
            ' "0", "2", "5". The loop assumes the year has at most four digits, because
            ' myTextBoxArray2 holds four boxes.
            strInfo = g_Year.ToString
            For i As Integer = 0 To strInfo.Length - 1
                myTextBoxArray2(i).Text = strInfo.Chars(i).ToString
            Next
            TextBox48.Text = hsCompanyTable(eNumCompanyInfoColumns.eBusinessName)
            TextBox49.Text = hsCompanyTable(eNumCompanyInfoColumns.eFederalID)

            TextBox160.Text = hsCompanyTable(eNumCompanyInfoColumns.eFederalID)
            TextBox159.Text = hsCompanyTable(eNumCompanyInfoColumns.eBusinessName)
            TextBox158.Text = hsCompanyTable(eNumCompanyInfoColumns.eOwnerName)
            TextBox157.Text = hsCompanyTable(eNumCompanyInfoColumns.eAddress1)
            TextBox156.Text = hsCompanyTable(eNumCompanyInfoColumns.eCity)
            TextBox155.Text = hsCompanyTable(eNumCompanyInfoColumns.eState)
            TextBox154.Text = hsCompanyTable(eNumCompanyInfoColumns.eZip)

            Dim _hsPreparerInformation As New Hashtable
            RetrievePreparerInformation(_hsPreparerInformation)

            TextBox34.Text = _hsPreparerInformation(PreparerInfoType.Preparer_FirstName)
            TextBox35.Text = _hsPreparerInformation(PreparerInfoType.Preparer_LastName)
            strInfo = _hsPreparerInformation(PreparerInfoType.Preparer_MiddleName)
            ' VB's Trim turns a missing name into an empty string, so the length checks below see
            ' zero and fill nothing.
            strInfo = Trim(strInfo)
            ' One longer than the five boxes goes whole into the first.
            If strInfo.Length > 5 Then
                Me.myTextBoxArray1(0).Text = strInfo
            Else
                For i As Integer = 0 To strInfo.Length - 1
                    Me.myTextBoxArray1(i).Text = strInfo.Chars(i).ToString
                Next
            End If
            TextBox443.Text = _hsPreparerInformation(PreparerInfoType.Preparer_SSN)
            TextBox43.Text = _hsPreparerInformation(PreparerInfoType.Preparer_PTIN)
            ' A setup flag decides what TextBox41 shows: the company's signer title, or the
            ' preparer's firm name.
            If g_blnDefaultUseCompanyPreparerInformationForSigner_Setup Then
                TextBox41.Text = hsCompanyTable(eNumCompanyInfoColumns.eSignerTitle)
            Else
                TextBox41.Text = _hsPreparerInformation(PreparerInfoType.Preparer_FirmName)
            End If

            TextBox44.Text = _hsPreparerInformation(PreparerInfoType.Preparer_EIN)
            TextBox19.Text = _hsPreparerInformation(PreparerInfoType.Preparer_PhoneNo)
            TextBox441.Text = _hsPreparerInformation(PreparerInfoType.Preparer_EMail)
            TextBox453.Text = _hsPreparerInformation(PreparerInfoType.Preparer_FirmFaxNo)
            TextBox46.Text = _hsPreparerInformation(PreparerInfoType.Preparer_Address)
            TextBox442.Text = _hsPreparerInformation(PreparerInfoType.Preparer_City)

        Catch ex As Exception
            ' Any exception stops the filling at the point it occurred. Fields already set keep
            ' their values, and the error is reported in a message box.
            MsgBox(g_MSGText + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    Private Sub Calculate943()
        ' The wage, withholding and deposit lookups all cover the whole calendar year of g_Year.
        Dim dtmStartDate As New Date(g_Year, 1, 1)
        Dim dtmEndDate As New Date(g_Year, 12, 31)
        Dim decSubjectWages As Decimal = New Decimal
        Dim decSSMedSubjectWages As Decimal = New Decimal
        Dim decMedicareSubjectWages As Decimal = New Decimal
        Dim tmpStartDate As New Date(g_Year, 1, 1)
        Dim tmpEndDate As New Date(g_Year, 3, 31)

        ' The employee count covers only the first quarter, January 1 to March 31, unlike the
        ' full-year figures below.
        TextBox8.Text = GetNumberOfEmployeesForPayPeriod(tmpStartDate, tmpEndDate, 2)
        ' The three decimals start at zero and are displayed right after this call, so they carry
        ' the year's subject wage totals back from it.
        Get943SubjestWagesInfo(dtmStartDate, dtmEndDate, decSubjectWages, decSSMedSubjectWages, decMedicareSubjectWages)

        TextBox9.Text = FormatNumber(decSubjectWages, 2)
        TextBox11.Text = FormatNumber(decSSMedSubjectWages, 2)
        TextBox13.Text = FormatNumber(decMedicareSubjectWages, 2)

        ' Each tax is computed by re-parsing the formatted, two-decimal text, so it uses the
        ' displayed amount. For example, wages of 1,000.00 at a rate of 0.1 give 100.00.
        ' Decimal.Parse accepts the thousands separators that FormatNumber inserts.
        TextBox10.Text = FormatNumber(Decimal.Parse(TextBox9.Text) * g_dblRateSS, 2)
        TextBox12.Text = FormatNumber(Decimal.Parse(TextBox11.Text) * g_dblRateMed, 2)
        TextBox14.Text = FormatNumber(Decimal.Parse(TextBox13.Text) * g_dblRateAddHiMed, 2)
        TextBox15.Text = FormatNumber(GetFederalDeductionAmount(dtmStartDate, dtmEndDate, PR_DeductionDefault._FederalWT, PR_EmployeeType._943), 2)
        ' The total is the sum of the three computed taxes and the federal withholding, each taken
        ' from its already-rounded box.
        TextBox16.Text = FormatNumber(Decimal.Parse(TextBox10.Text) + Decimal.Parse(TextBox12.Text) + Decimal.Parse(TextBox14.Text) + Decimal.Parse(TextBox15.Text), 2)

        GetTaxLiability(dtmStartDate, dtmEndDate, decSubjectWages, decSSMedSubjectWages, decMedicareSubjectWages)
        TextBox18.Text = TextBox16.Text
        ' If TextBox440 is larger than the computed total, the difference goes into TextBox17 and
        ' TextBox440 replaces the total. For example, 1,050.00 against 1,000.00 gives 50.00.
        ' Otherwise TextBox17 is left unchanged.
        If ToDecimal(TextBox440.Text) > ToDecimal(TextBox18.Text) Then
            TextBox17.Text = FormatNumber(ToDecimal(TextBox440.Text) - ToDecimal(TextBox18.Text), 2)
            TextBox18.Text = TextBox440.Text
        End If

        ' TextBox455 repeats the final total so it can be compared with the deposits.
        TextBox455.Text = TextBox18.Text
        ' Deposits are looked up for the same year range with the agricultural subject. The empty
        ' string and 0L are passed unchanged.
        TextBox460.Text = FormatNumber(GetTaxesDepositPaid(g_Year, dtmStartDate, dtmEndDate, PR_Subject._Agricultural, "", 0L), 2)
        ' For example, a total of 500.00 with 300.00 deposited gives a balance of 200.00, and the
        ' overpayment options are cleared and disabled. With 600.00 deposited, TextBox47 shows
        ' 100.00, the balance is 0.00, and CheckBox3 is preselected. An equal total and deposit
        ' takes the overpayment branch with 0.00.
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

        ' Below the limit, the depositor checkboxes are left untouched. At or above it, one of
        ' them is checked, but neither is ever unchecked here.
        If Decimal.Parse(TextBox455.Text) < g_dblAmount943LimitBox_11 Then
            Exit Sub
        End If
        ' Index 0 of the depositor list checks CheckBox5. Any other selection, including none
        ' (-1), checks CheckBox4.
        If ComboBox1.SelectedIndex = 0 Then
            CheckBox5.Checked = True
        Else
            CheckBox4.Checked = True
        End If
    End Sub

End Class
