' Prepares this form when it opens. The Load handler fills ComboBox1 through GetListDepositors and
' restores its saved selection from the company's _PR.XML file. It then builds the four text-box
' arrays and the Month_1 to Month_3 collections, fills the header fields from the company and
' preparer records, and finally calls Calculate_941 with the global year and quarter. These steps
' share form-level state: the arrays must exist before RetrieveGeneralInfomation writes through
' them, so the order of calls in Load matters. Cancel only closes the form.
Partial Class PR_941_21_Q2
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents TextBox204 As TextBox
    Friend WithEvents TextBox210 As TextBox
    Friend WithEvents TextBox209 As TextBox
    Friend WithEvents TextBox211 As TextBox
    Friend WithEvents TextBox212 As TextBox
    Friend WithEvents TextBox213 As TextBox
    Friend WithEvents CheckBox12 As CheckBox
    Friend WithEvents TextBox218 As TextBox
    Friend WithEvents TextBox217 As TextBox
    Friend WithEvents TextBox216 As TextBox
    Friend WithEvents TextBox215 As TextBox
    Friend WithEvents TextBox214 As TextBox

    Private Sub PR_941_21_Q2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle

        ' The list must be filled before GetScreenXMLInformation sets SelectedIndex, because an
        ' index at or beyond the item count throws ArgumentOutOfRangeException.
        GetListDepositors(Me.ComboBox1)

        Call GetScreenXMLInformation()

        'Load TIN and PhoneNumber Textbox contans into array for sequence
        myTextBoxArray1 = New TextBox(8) {Me.TextBox1, Me.TextBox161, Me.TextBox162, Me.TextBox163, Me.TextBox164, Me.TextBox165,
            Me.TextBox166, Me.TextBox167, Me.TextBox168}
        ' New TextBox(8) declares an upper bound of 8, so each of these two arrays holds nine
        ' boxes, one for each digit of a dashless EIN.
        myTextBoxArray2 = New TextBox(8) {Me.TextBox53, Me.TextBox169, Me.TextBox170, Me.TextBox171, Me.TextBox172, Me.TextBox173,
            Me.TextBox174, Me.TextBox175, Me.TextBox176}
        ' Four boxes take the year one digit at a time, and the five boxes below take the PTIN;
        ' RetrieveGeneralInfomation indexes into both.
        myTextBoxArray3 = New TextBox(3) {Me.TextBox55, Me.TextBox177, Me.TextBox178, Me.TextBox179}
        myTextBoxArray4 = New TextBox(4) {Me.TextBox38, Me.TextBox180, Me.TextBox181, Me.TextBox182, Me.TextBox183}

        ' The month collections are built before Calculate_941 is called, so they are already
        ' filled when it runs.
        Call GetMounthCollections()
        Call RetrieveGeneralInfomation()
        ' Called last, once the header fields and the month collections are in place.
        Call Calculate_941(g_Year, g_Quarter)

    End Sub
    ''' <summary>
    ''' Adds 31 boxes to each collection in ascending box number, so a box's position in its
    ''' collection follows its number, e.g. TextBox56 is first in Month_1 and TextBox86 is 31st.
    ''' Each call appends again, so it is meant to run once per Load.
    ''' </summary>
    Private Sub GetMounthCollections()

        Month_1.Add(Me.TextBox56)
        Month_1.Add(Me.TextBox57)
        Month_1.Add(Me.TextBox58)
        Month_1.Add(Me.TextBox59)
        Month_1.Add(Me.TextBox60)
        Month_1.Add(Me.TextBox61)
        Month_1.Add(Me.TextBox62)
        Month_1.Add(Me.TextBox63)
        Month_1.Add(Me.TextBox64)
        Month_1.Add(Me.TextBox65)
        Month_1.Add(Me.TextBox66)
        Month_1.Add(Me.TextBox67)
        Month_1.Add(Me.TextBox68)
        Month_1.Add(Me.TextBox69)
        Month_1.Add(Me.TextBox70)
        Month_1.Add(Me.TextBox71)
        Month_1.Add(Me.TextBox72)
        Month_1.Add(Me.TextBox73)
        Month_1.Add(Me.TextBox74)
        Month_1.Add(Me.TextBox75)
        Month_1.Add(Me.TextBox76)
        Month_1.Add(Me.TextBox77)
        Month_1.Add(Me.TextBox78)
        Month_1.Add(Me.TextBox79)
        Month_1.Add(Me.TextBox80)
        Month_1.Add(Me.TextBox81)
        Month_1.Add(Me.TextBox82)
        Month_1.Add(Me.TextBox83)
        Month_1.Add(Me.TextBox84)
        Month_1.Add(Me.TextBox85)
        Month_1.Add(Me.TextBox86)

        ' Month_2 runs from TextBox88 to TextBox118, 31 boxes in all, which skips TextBox87
        ' between the two ranges.
        Month_2.Add(Me.TextBox88)
        Month_2.Add(Me.TextBox89)
        Month_2.Add(Me.TextBox90)

        Month_2.Add(Me.TextBox91)
        Month_2.Add(Me.TextBox92)
        Month_2.Add(Me.TextBox93)
        Month_2.Add(Me.TextBox94)
        Month_2.Add(Me.TextBox95)
        Month_2.Add(Me.TextBox96)
        Month_2.Add(Me.TextBox97)
        Month_2.Add(Me.TextBox98)
        Month_2.Add(Me.TextBox99)
        Month_2.Add(Me.TextBox100)
        Month_2.Add(Me.TextBox101)
        Month_2.Add(Me.TextBox102)
        Month_2.Add(Me.TextBox103)
        Month_2.Add(Me.TextBox104)
        Month_2.Add(Me.TextBox105)
        Month_2.Add(Me.TextBox106)
        Month_2.Add(Me.TextBox107)
        Month_2.Add(Me.TextBox108)
        Month_2.Add(Me.TextBox109)
        Month_2.Add(Me.TextBox110)
        Month_2.Add(Me.TextBox111)
        Month_2.Add(Me.TextBox112)
        Month_2.Add(Me.TextBox113)
        Month_2.Add(Me.TextBox114)
        Month_2.Add(Me.TextBox115)
        Month_2.Add(Me.TextBox116)
        Month_2.Add(Me.TextBox117)
        Month_2.Add(Me.TextBox118)

        ' Month_3 runs from TextBox120 to TextBox150, again 31 boxes, skipping TextBox119.
        Month_3.Add(Me.TextBox120)
        Month_3.Add(Me.TextBox121)
        Month_3.Add(Me.TextBox122)
        Month_3.Add(Me.TextBox123)
        Month_3.Add(Me.TextBox124)
        Month_3.Add(Me.TextBox125)
        Month_3.Add(Me.TextBox126)
        Month_3.Add(Me.TextBox127)
        Month_3.Add(Me.TextBox128)
        Month_3.Add(Me.TextBox129)
        Month_3.Add(Me.TextBox130)
        Month_3.Add(Me.TextBox131)
        Month_3.Add(Me.TextBox132)
        Month_3.Add(Me.TextBox133)
        Month_3.Add(Me.TextBox134)
        Month_3.Add(Me.TextBox135)
        Month_3.Add(Me.TextBox136)
        Month_3.Add(Me.TextBox137)
        Month_3.Add(Me.TextBox138)
        Month_3.Add(Me.TextBox139)
        Month_3.Add(Me.TextBox140)
        Month_3.Add(Me.TextBox141)
        Month_3.Add(Me.TextBox142)
        Month_3.Add(Me.TextBox143)
        Month_3.Add(Me.TextBox144)
        Month_3.Add(Me.TextBox145)
        Month_3.Add(Me.TextBox146)
        Month_3.Add(Me.TextBox147)
        Month_3.Add(Me.TextBox148)
        Month_3.Add(Me.TextBox149)
        Month_3.Add(Me.TextBox150)

    End Sub
    Private Sub GetScreenXMLInformation()

        ' When the file is missing, ComboBox1 keeps whatever selection GetListDepositors left.
        If IO.File.Exists(g_strDatabasePath & g_strMyCompanyID & "_PR.XML") Then

            Dim xmlDoc As XDocument = XDocument.Load(g_strDatabasePath & g_strMyCompanyID & "_PR.XML")
            ' Every PR_941_21_Q2 element anywhere in the file matches, and because each match is
            ' applied in turn, the last one wins.
            Dim IDepositorInformation = From el In xmlDoc.Descendants(XName.Get("PR_941_21_Q2")) Select el

            For Each el As XElement In IDepositorInformation

                ' The VB axis .Value reads the first ComboBox1 child, and the text is converted
                ' implicitly to an integer index; non-numeric text throws a conversion error that
                ' nothing in Load catches.
                Me.ComboBox1.SelectedIndex = el.Elements(XName.Get("ComboBox1")).Value

            Next

        End If

    End Sub
    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies company and preparer records into the form's header boxes, reading each Hashtable by
    ''' integer key. A missing key yields Nothing, and the CType to String leaves the box empty.
    ''' </summary>
    Private Sub RetrieveGeneralInfomation()
        Dim i As Integer
        Try
            Dim myCompanyInfo As Hashtable = New Hashtable()
            Call RetrieveCompanyInfomation(myCompanyInfo)

            Dim strTemp_EIN As String = CType(myCompanyInfo(0), String)

            ' Len of Nothing is 0, so a missing EIN skips the digit boxes entirely.
            If Len(strTemp_EIN) <> 0 Then
                strTemp_EIN = Trim(strTemp_EIN)
                strTemp_EIN = Replace(strTemp_EIN, "-", "")

                ' After dashes are removed the EIN fills the nine boxes, e.g. "12-3456789" gives
                ' nine digits, one per box. Characters past the ninth box are left out.
                For i = 0 To Math.Min(strTemp_EIN.Length, myTextBoxArray1.Length) - 1

                    myTextBoxArray1(i).Text = strTemp_EIN(i).ToString()
                    ' Both EIN arrays are nine long, so the bound taken from the first array also
                    ' holds for the second.
                    myTextBoxArray2(i).Text = strTemp_EIN(i).ToString()

                Next
            End If


            ' A setting of 1 swaps keys 1 and 2 between TextBox2 and TextBox3; any other value
            ' keeps key 1 in TextBox2.
            If g_intDefaultPrintOwnerNameFirst_Setup = 1 Then

                Me.TextBox2.Text = CType(myCompanyInfo(2), String)
                Me.TextBox3.Text = CType(myCompanyInfo(1), String)

            Else

                Me.TextBox2.Text = CType(myCompanyInfo(1), String)
                Me.TextBox3.Text = CType(myCompanyInfo(2), String)

            End If

            Me.TextBox4.Text = CType(myCompanyInfo(3), String)  '--address
            Me.TextBox5.Text = CType(myCompanyInfo(5), String) '--city
            Me.TextBox6.Text = CType(myCompanyInfo(6), String) '--state
            Me.TextBox7.Text = CType(myCompanyInfo(7), String) '--zip

            Me.TextBox203.Text = CType(myCompanyInfo(1), String)
            Me.TextBox202.Text = CType(myCompanyInfo(0), String)

            Me.TextBox29.Text = CType(myCompanyInfo(1), String)
            Me.TextBox30.Text = CType(myCompanyInfo(0), String)

            Me.TextBox54.Text = CType(myCompanyInfo(1), String)

            ' Each year digit goes into its own box, e.g. 2021 fills "2","0","2","1". The loop
            ' assumes the year has at most four digits, since a longer string would overrun the
            ' four-box array and end in the Catch.
            Dim strTemp As String = g_Year.ToString()

            For i = 0 To (strTemp.Length - 1)

                myTextBoxArray3(i).Text = strTemp(i).ToString()

            Next

            Me.TextBox160.Text = CType(myCompanyInfo(0), String)
            Me.TextBox159.Text = CType(myCompanyInfo(1), String)
            Me.TextBox158.Text = CType(myCompanyInfo(2), String)
            Me.TextBox157.Text = CType(myCompanyInfo(3), String)
            Me.TextBox156.Text = CType(myCompanyInfo(5), String)
            Me.TextBox155.Text = CType(myCompanyInfo(6), String) '--state
            Me.TextBox154.Text = CType(myCompanyInfo(7), String) '--zipcode

            '**************************************************************
            'Retrieve Preparer Information
            Dim myPreparerInfo As Hashtable = New Hashtable()
            Call RetrievePreparerInformation(myPreparerInfo)

            Me.TextBox36.Text = CType(myPreparerInfo(17), String) '---Preparer's SSN Number

            Me.TextBox37.Text = CType(myPreparerInfo(18), String) '---Preparer's PTIN Number
            Dim tmpPTIN As String = CType(myPreparerInfo(19), String)

            ' Trim turns Nothing into an empty string, so a missing PTIN fills no boxes instead of
            ' throwing on Length.
            tmpPTIN = Trim(tmpPTIN)

            ' A PTIN longer than five characters is put whole into the first box. Five or fewer
            ' are spread one per box, e.g. "P1234" fills all five boxes and "123" fills the first
            ' three.
            If tmpPTIN.Length > 5 Then
                myTextBoxArray4(0).Text = tmpPTIN
            Else
                For i = 0 To (tmpPTIN.Length - 1)

                    myTextBoxArray4(i).Text = tmpPTIN(i).ToString()

                Next
            End If


            '** Get Company Preparer or Preparer Information
            If g_blnDefaultUseCompanyPreparerInformationForSigner_Setup = True Then
                Me.TextBox39.Text = CType(myCompanyInfo(12), String) '---Preperer's BusinessName
                Me.TextBox40.Text = CType(myCompanyInfo(13), String) '---EIN
                Me.TextBox41.Text = CType(myCompanyInfo(14), String) '---PhoneNumber
            Else
                Me.TextBox39.Text = CType(myPreparerInfo(20), String) '---Preperer's BusinessName
                Me.TextBox40.Text = CType(myPreparerInfo(21), String) '---EIN
                Me.TextBox41.Text = CType(myPreparerInfo(22), String) '---PhoneNumber
            End If

            Me.TextBox43.Text = CType(myPreparerInfo(1), String)
            Me.TextBox44.Text = CType(myPreparerInfo(0), String)

            Me.TextBox45.Text = CType(myPreparerInfo(3), String)
            Me.TextBox46.Text = CType(myPreparerInfo(5), String) '--address

            Me.TextBox47.Text = CType(myPreparerInfo(23), String) '--city
            Me.TextBox48.Text = CType(myPreparerInfo(24), String) '--state
            Me.TextBox49.Text = CType(myPreparerInfo(7), String) '--zipcode

            Me.TextBox50.Text = CType(myPreparerInfo(10), String) '--Preparer's TIN

            Me.TextBox52.Text = CType(myPreparerInfo(6), String) '---Preparer's Firm Name

        Catch ex As Exception

            MsgBox("【QR_941_21-Q2】Retrieve Screen Header Error:" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Exit Sub

        End Try

    End Sub
End Class
