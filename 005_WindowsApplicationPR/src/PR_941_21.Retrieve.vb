' Loads data into a multi-page ribbon form made of many text boxes. Two helpers group boxes into
' the Worksheet_1 and Month_1 to Month_3 collections, in a fixed order. GetScreenXMLInformation
' restores a combo box choice from a per-company XML file. RetrieveGeneralInfomation fills
' employer, year, third-party, preparer and signer boxes from two Hashtables keyed by number, and
' splits some values into one character per box. The Cancel button only closes the form.
Partial Class PR_941_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Adds 39 boxes in this order. Boxes 245 to 248 come right after 216, not in numeric order, so
    ''' anything that reads the collection by position sees them in that place.
    ''' </summary>
    Private Sub GetWorksheetCollections()

        Worksheet_1.Add(Me.TextBox211)
        Worksheet_1.Add(Me.TextBox212)
        Worksheet_1.Add(Me.TextBox213)
        Worksheet_1.Add(Me.TextBox214)
        Worksheet_1.Add(Me.TextBox215)
        Worksheet_1.Add(Me.TextBox216)
        Worksheet_1.Add(Me.TextBox245)
        Worksheet_1.Add(Me.TextBox246)
        Worksheet_1.Add(Me.TextBox247)
        Worksheet_1.Add(Me.TextBox248)
        Worksheet_1.Add(Me.TextBox217)
        Worksheet_1.Add(Me.TextBox218)
        Worksheet_1.Add(Me.TextBox219)
        Worksheet_1.Add(Me.TextBox220)
        Worksheet_1.Add(Me.TextBox221)
        Worksheet_1.Add(Me.TextBox222)
        Worksheet_1.Add(Me.TextBox223)
        Worksheet_1.Add(Me.TextBox224)
        Worksheet_1.Add(Me.TextBox225)
        Worksheet_1.Add(Me.TextBox226)
        Worksheet_1.Add(Me.TextBox227)
        Worksheet_1.Add(Me.TextBox228)
        Worksheet_1.Add(Me.TextBox229)
        Worksheet_1.Add(Me.TextBox230)
        Worksheet_1.Add(Me.TextBox231)
        Worksheet_1.Add(Me.TextBox232)
        Worksheet_1.Add(Me.TextBox233)
        Worksheet_1.Add(Me.TextBox234)
        Worksheet_1.Add(Me.TextBox235)
        Worksheet_1.Add(Me.TextBox236)
        Worksheet_1.Add(Me.TextBox237)
        Worksheet_1.Add(Me.TextBox238)
        Worksheet_1.Add(Me.TextBox239)
        Worksheet_1.Add(Me.TextBox240)
        Worksheet_1.Add(Me.TextBox241)
        Worksheet_1.Add(Me.TextBox242)
        Worksheet_1.Add(Me.TextBox243)
        Worksheet_1.Add(Me.TextBox244)
        ' TextBox249 is appended last, after 244, so it is the final entry.
        Worksheet_1.Add(Me.TextBox249)

    End Sub


    ''' <summary>
    ''' Each month gets 31 boxes in numeric order: 56 to 86, 88 to 118 and 120 to 150. Boxes 87 and
    ''' 119 are skipped between the groups.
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

    ''' <summary>
    ''' The file name is the database path plus the company ID plus ".XML". When no such file
    ''' exists, ComboBox1 keeps whatever selection it already had.
    ''' </summary>
    Private Sub GetScreenXMLInformation()
        If System.IO.File.Exists(g_strDatabasePath & g_strMyCompanyID & ".XML") = True Then
            Dim ComboBoxDoc As XDocument = XDocument.Load(g_strDatabasePath & g_strMyCompanyID & ".XML")

            ' Matches every ComboBoxA element at any depth. The loop then reads the ComboBoxA
            ' child of each match, not the element's own text.
            Dim items = From it In ComboBoxDoc.Descendants("ComboBoxA")
            For Each it In items
                ' The string value is converted to an Integer when assigned. If several elements
                ' match, each one overwrites the last, so the final match decides the selection.
                ComboBox1.SelectedIndex = it.<ComboBoxA>.Value
            Next
            items = Nothing

        End If
    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub


    Private Sub RetrieveGeneralInfomation()
        Try
            'Ok, set Employer information
            Dim arrInfor As New Hashtable
            Dim arrPreparerInfor As Hashtable
            Dim i, ii As Integer
            Dim strDBNumber As String
            ' arrInfor is filled by this call. Keys 0 to 3, 5 to 7 and 12 to 14 are read below.
            Call RetrieveCompanyInfomation(arrInfor)

            ' Key 0 holds the ID number. It is trimmed, the dashes are removed, and each character
            ' goes into its own box. For example, 12-3456789 fills nine boxes in both arrays.
            ' Characters past the ninth box are left out.
            strDBNumber = CStr(arrInfor.Item(0))
            ' The empty check runs before Trim. A value of only spaces passes the check, trims to
            ' an empty string and fills no boxes.
            If Len(strDBNumber) <> 0 Then
                strDBNumber = Trim(strDBNumber)
                strDBNumber = Replace(strDBNumber, "-", "")
                For i = 0 To Math.Min(strDBNumber.Length, myTextBoxArray1.Length) - 1
                    myTextBoxArray1(i).Text = strDBNumber.Chars(i).ToString
                    myTextBoxArray2(i).Text = strDBNumber.Chars(i).ToString
                Next
            End If

            ' When the setting is 1, keys 1 and 2 swap places between TextBox2 and TextBox3. Every
            ' other box below uses the same key whatever this setting is.
            If g_intDefaultPrintOwnerNameFirst_Setup = 1 Then
                TextBox2.Text = arrInfor.Item(2)
                TextBox3.Text = arrInfor.Item(1)  ''CompanyName/3rd Party Name

            Else
                TextBox2.Text = arrInfor.Item(1)
                TextBox3.Text = arrInfor.Item(2)  ''CompanyName/3rd Party Name
            End If

            TextBox4.Text = arrInfor.Item(3) ''Trade Name
            TextBox5.Text = arrInfor.Item(5) ''Address
            TextBox6.Text = arrInfor.Item(6) ''City
            TextBox7.Text = arrInfor.Item(7) ''State
            TextBox203.Text = arrInfor.Item(1)
            TextBox202.Text = arrInfor.Item(0) ''EIN
            TextBox29.Text = arrInfor.Item(1)
            TextBox30.Text = arrInfor.Item(0)
            TextBox54.Text = arrInfor.Item(1)

            ' Spreads the year's digits one per box. For example, a year of 2024 puts "2", "0",
            ' "2" and "4" into the first four boxes of myTextBoxArray3.
            strDBNumber = g_Year.ToString
            For i = 0 To strDBNumber.Length - 1
                myTextBoxArray3(i).Text = strDBNumber.Chars(i).ToString
            Next


            ' A second page repeats the same company keys 0 to 3 and 5 to 7 in its own boxes.
            TextBox160.Text = arrInfor.Item(0)
            TextBox159.Text = arrInfor.Item(1)
            TextBox158.Text = arrInfor.Item(2) ''CompanyName
            TextBox157.Text = arrInfor.Item(3) ''TradeName
            TextBox156.Text = arrInfor.Item(5) ''Address
            TextBox155.Text = arrInfor.Item(6) ''City
            TextBox154.Text = arrInfor.Item(7) ''State

            arrPreparerInfor = New Hashtable   '' array for Thirdparty and Prepare information
            ' This fills a separate Hashtable. Its keys have their own meanings, so key 1 here is
            ' unrelated to key 1 in arrInfor.
            Call RetrievePreparerInformation(arrPreparerInfor)
            TextBox36.Text = arrPreparerInfor.Item(17)
            TextBox37.Text = arrPreparerInfor.Item(18)
            strDBNumber = arrPreparerInfor.Item(19)
            ' Trim turns a missing value into an empty string, so the loop below then fills
            ' nothing.
            strDBNumber = Trim(strDBNumber)
            ' A value of up to five characters is split one per box; for example, "12345" fills
            ' boxes 0 to 4. A longer value such as "123456" goes whole into box 0.
            If strDBNumber.Length > 5 Then
                myTextBoxArray4(0).Text = strDBNumber
            Else
                For ii = 0 To strDBNumber.Length - 1
                    myTextBoxArray4(ii).Text = strDBNumber.Chars(ii).ToString
                Next
            End If
            ' The flag chooses where the signer's title, email and phone come from. When set, they
            ' come from company keys 12 to 14; otherwise from preparer keys 20 to 22.
            If g_blnDefaultUseCompanyPreparerInformationForSigner_Setup = True Then
                TextBox39.Text = arrInfor.Item(12)
                TextBox40.Text = arrInfor.Item(13)
                TextBox41.Text = arrInfor.Item(14)
            Else
                TextBox39.Text = arrPreparerInfor.Item(20)  ''title
                TextBox40.Text = arrPreparerInfor.Item(21)  ''email address
                TextBox41.Text = arrPreparerInfor.Item(22)  ''phone & ext
            End If

            ' The preparer keys are not in box order. For example, key 1 goes to TextBox43 and key
            ' 0 to TextBox44.
            TextBox43.Text = arrPreparerInfor.Item(1)
            TextBox44.Text = arrPreparerInfor.Item(0)
            TextBox45.Text = arrPreparerInfor.Item(3)
            TextBox46.Text = arrPreparerInfor.Item(5)
            TextBox47.Text = arrPreparerInfor.Item(23)
            TextBox48.Text = arrPreparerInfor.Item(24)
            TextBox49.Text = arrPreparerInfor.Item(7)
            TextBox50.Text = arrPreparerInfor.Item(10)
            TextBox52.Text = arrPreparerInfor.Item(6)

        Catch Excep As Exception
            ' All the assignments share one Try block. An exception at any step shows this message
            ' and leaves every box after that step unfilled.
            MsgBox("RetrieveGeneralInfo module error " & Excep.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

End Class
