' Sets up the form screen when it opens. The Load handler fills the depositor list and selects the
' saved depositor, then groups text boxes into four index arrays and three month collections. It
' sets the four page images and greys out three boxes. RetrieveGeneralInfomation then copies
' company and preparer data from two hashtables into the form, spreading some values one character
' per box, and Calculate_941 runs last for g_Year and g_Quarter. The arrays must exist before
' RetrieveGeneralInfomation, because it writes through them by position.
Imports VB = Microsoft.VisualBasic
Imports C1.C1Pdf
Imports System.Drawing.Printing
Imports C1.Util.Win
Imports System.IO
Imports System.Xml
Imports System.Xml.Linq
Imports System.Net.Mail
Imports C1.Win.C1FlexGrid

Partial Class PR_941_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' TextBox218 and TextBox214 are disabled and greyed in the Load handler, so users cannot type
    ''' into them.
    ''' </summary>
    Friend WithEvents TextBox209 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox211 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox212 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox213 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox218 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox217 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox216 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox215 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox214 As System.Windows.Forms.TextBox
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument

    Private Sub PR_941_23_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' The list must be filled first, because GetScreenXMLInformation sets
        ' ComboBox1.SelectedIndex and that index has to fall within the loaded items.
        Call Module_Main.GetListDepositors(ComboBox1)
        Call GetScreenXMLInformation()


        ' Arrays 1 and 2 hold nine boxes each and receive the same characters, one per box. Array
        ' 3 takes the digits of g_Year and array 4 takes up to five characters of a preparer
        ' value.
        myTextBoxArray1 = New TextBox() {TextBox1, TextBox161, TextBox162, TextBox163, TextBox164, TextBox165, TextBox166, TextBox167, TextBox168}
        myTextBoxArray2 = New TextBox() {TextBox53, TextBox169, TextBox170, TextBox171, TextBox172, TextBox173, TextBox174, TextBox175, TextBox176}
        myTextBoxArray3 = New System.Windows.Forms.TextBox() {TextBox55, TextBox177, TextBox178, TextBox179}
        myTextBoxArray4 = New System.Windows.Forms.TextBox() {TextBox38, TextBox180, TextBox181, TextBox182, TextBox183}

        ' The three month collections are filled here, before Calculate_941 runs at the end of
        ' this handler.
        Call GetMounthCollections()

        C1PictureBox1.BackgroundImage = My.Resources.f941_1_23
        C1PictureBox5.BackgroundImage = My.Resources.f941_2_23
        C1PictureBox2.BackgroundImage = My.Resources.f941_3_23
        C1PictureBox4.BackgroundImage = My.Resources.f941_v_23

        ' Setting Enabled to False blocks typing but leaves Text writable from code. LightGray
        ' marks these three boxes as not for input.
        TextBox187.Enabled = False
        TextBox187.BackColor = Color.LightGray

        TextBox218.Enabled = False
        TextBox218.BackColor = Color.LightGray

        TextBox214.Enabled = False
        TextBox214.BackColor = Color.LightGray

        ' General information is loaded before the calculation, so the arrays and collections
        ' built above must already be in place.
        Call RetrieveGeneralInfomation()
        Call Calculate_941(g_Year, g_Quarter)

    End Sub


    ''' <summary>
    ''' Each collection receives 31 boxes in ascending order, so a box's position in its collection
    ''' follows its place in that run. TextBox87 and TextBox119 fall between the runs and belong to
    ''' none.
    ''' </summary>
    Private Sub GetMounthCollections()

        Month_1.Add(TextBox56)
        Month_1.Add(TextBox57)
        Month_1.Add(TextBox58)
        Month_1.Add(TextBox59)
        Month_1.Add(TextBox60)
        Month_1.Add(TextBox61)
        Month_1.Add(TextBox62)
        Month_1.Add(TextBox63)
        Month_1.Add(TextBox64)
        Month_1.Add(TextBox65)
        Month_1.Add(TextBox66)
        Month_1.Add(TextBox67)
        Month_1.Add(TextBox68)
        Month_1.Add(TextBox69)
        Month_1.Add(TextBox70)
        Month_1.Add(TextBox71)
        Month_1.Add(TextBox72)
        Month_1.Add(TextBox73)
        Month_1.Add(TextBox74)
        Month_1.Add(TextBox75)
        Month_1.Add(TextBox76)
        Month_1.Add(TextBox77)
        Month_1.Add(TextBox78)
        Month_1.Add(TextBox79)
        Month_1.Add(TextBox80)
        Month_1.Add(TextBox81)
        Month_1.Add(TextBox82)
        Month_1.Add(TextBox83)
        Month_1.Add(TextBox84)
        Month_1.Add(TextBox85)
        Month_1.Add(TextBox86)


        Month_2.Add(TextBox88)
        Month_2.Add(TextBox89)
        Month_2.Add(TextBox90)
        Month_2.Add(TextBox91)
        Month_2.Add(TextBox92)
        Month_2.Add(TextBox93)
        Month_2.Add(TextBox94)
        Month_2.Add(TextBox95)
        Month_2.Add(TextBox96)
        Month_2.Add(TextBox97)
        Month_2.Add(TextBox98)
        Month_2.Add(TextBox99)
        Month_2.Add(TextBox100)
        Month_2.Add(TextBox101)
        Month_2.Add(TextBox102)
        Month_2.Add(TextBox103)
        Month_2.Add(TextBox104)
        Month_2.Add(TextBox105)
        Month_2.Add(TextBox106)
        Month_2.Add(TextBox107)
        Month_2.Add(TextBox108)
        Month_2.Add(TextBox109)
        Month_2.Add(TextBox110)
        Month_2.Add(TextBox111)
        Month_2.Add(TextBox112)
        Month_2.Add(TextBox113)
        Month_2.Add(TextBox114)
        Month_2.Add(TextBox115)
        Month_2.Add(TextBox116)
        Month_2.Add(TextBox117)
        Month_2.Add(TextBox118)


        Month_3.Add(TextBox120)
        Month_3.Add(TextBox121)
        Month_3.Add(TextBox122)
        Month_3.Add(TextBox123)
        Month_3.Add(TextBox124)
        Month_3.Add(TextBox125)
        Month_3.Add(TextBox126)
        Month_3.Add(TextBox127)
        Month_3.Add(TextBox128)
        Month_3.Add(TextBox129)
        Month_3.Add(TextBox130)
        Month_3.Add(TextBox131)
        Month_3.Add(TextBox132)
        Month_3.Add(TextBox133)
        Month_3.Add(TextBox134)
        Month_3.Add(TextBox135)
        Month_3.Add(TextBox136)
        Month_3.Add(TextBox137)
        Month_3.Add(TextBox138)
        Month_3.Add(TextBox139)
        Month_3.Add(TextBox140)
        Month_3.Add(TextBox141)
        Month_3.Add(TextBox142)
        Month_3.Add(TextBox143)
        Month_3.Add(TextBox144)
        Month_3.Add(TextBox145)
        Month_3.Add(TextBox146)
        Month_3.Add(TextBox147)
        Month_3.Add(TextBox148)
        Month_3.Add(TextBox149)
        Month_3.Add(TextBox150)
    End Sub

    Private Sub GetScreenXMLInformation()
        ' The path is plain concatenation of the database path, company ID and "_Setup.xml". If no
        ' file exists, ComboBox1 keeps whatever selection GetListDepositors left.
        If System.IO.File.Exists(g_strDatabasePath & g_strMyCompanyID & "_Setup.xml") Then

            Dim l_DOMDoc As XDocument = XDocument.Load(g_strDatabasePath & g_strMyCompanyID & "_Setup.xml")
            ' The descendant axis finds every depositors_and_filers element at any depth. If there
            ' are several, the loop below leaves the last one's value selected.
            Dim l_currentItem = From l_Item In l_DOMDoc...<depositors_and_filers>
            For Each i In l_currentItem
                ' The element text is converted implicitly to an Integer index. Text that is not a
                ' number, or a number outside the list, throws. No Try surrounds this, so the
                ' exception reaches the Load handler.
                ComboBox1.SelectedIndex = (i.Elements("current_depositor").Value)
            Next
        End If

    End Sub

    Private Sub ActCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the header, signer and preparer boxes from two hashtables keyed by integers. Company
    ''' data comes from RetrieveCompanyInfomation and preparer data from
    ''' RetrievePreparerInformation. Any exception stops the filling at that point and shows a
    ''' message, and boxes filled before it keep their values.
    ''' </summary>
    Private Sub RetrieveGeneralInfomation()

        Dim l_hash_table As Hashtable
        Dim vLegal_name As String
        Try

            Dim i As Integer
            l_hash_table = New Hashtable
            Call RetrieveCompanyInfomation(l_hash_table)
            ' Item(0) is the value split across the nine-box arrays and also copied whole into
            ' TextBox202, TextBox30 and TextBox160.
            vLegal_name = l_hash_table.Item(0)

            ' Len returns 0 for an empty or missing value, which skips the box filling.
            If Len(vLegal_name) Then
                vLegal_name = Trim(vLegal_name)
                ' Periods and hyphens are dropped before splitting, so they take no box. For
                ' example, "12-3456789" fills the nine boxes; characters past the ninth are left out.
                vLegal_name = Replace(vLegal_name, ".", "")
                vLegal_name = Replace(vLegal_name, "-", "")
                ' Math.Min bounds the loop by the shorter of the text and the nine boxes, so short
                ' values leave the trailing boxes unchanged.
                For i = 0 To Math.Min(vLegal_name.Length, myTextBoxArray1.Length) - 1
                    myTextBoxArray1(i).Text = vLegal_name.Chars(i).ToString
                    myTextBoxArray2(i).Text = vLegal_name.Chars(i).ToString
                Next
            End If
            ' When the setting is 1, Items 1 and 2 swap places between TextBox2 and TextBox3.
            ' Otherwise Item 1 goes to TextBox2.
            If g_intDefaultPrintOwnerNameFirst_Setup = 1 Then
                TextBox2.Text = l_hash_table.Item(2)
                TextBox3.Text = l_hash_table.Item(1)
            Else
                TextBox2.Text = l_hash_table.Item(1)
                TextBox3.Text = l_hash_table.Item(2)
            End If
            ' Item 4 is not shown on this screen. Items 5 to 7 follow directly.
            TextBox4.Text = l_hash_table.Item(3)

            TextBox5.Text = l_hash_table.Item(5)
            TextBox6.Text = l_hash_table.Item(6)
            TextBox7.Text = l_hash_table.Item(7)

            TextBox203.Text = l_hash_table.Item(1)
            ' Here only hyphens are removed and periods stay, unlike the split boxes above, and
            ' the value is written whole.
            TextBox202.Text = l_hash_table.Item(0).ToString.Replace("-", "")

            TextBox29.Text = l_hash_table.Item(1)
            TextBox30.Text = l_hash_table.Item(0).ToString.Replace("-", "")


            TextBox54.Text = l_hash_table.Item(1)


            ' The year text reuses the same variable. A four-digit year such as 2023 fills the
            ' four boxes of myTextBoxArray3 as "2", "0", "2", "3". The loop has no bound on the
            ' array length.
            vLegal_name = g_Year.ToString
            For i = 0 To vLegal_name.Length - 1
                myTextBoxArray3(i).Text = vLegal_name.Chars(i).ToString
            Next


            TextBox160.Text = l_hash_table.Item(0)
            TextBox159.Text = l_hash_table.Item(1)
            TextBox158.Text = l_hash_table.Item(2)
            TextBox157.Text = l_hash_table.Item(3)

            TextBox156.Text = l_hash_table.Item(5)
            TextBox155.Text = l_hash_table.Item(6)
            TextBox154.Text = l_hash_table.Item(7)


            ' Preparer data uses its own key set; for example, Items 23 and 24 hold city and
            ' state.
            Dim l_hashPreparer As Hashtable = New Hashtable
            Call RetrievePreparerInformation(l_hashPreparer)
            TextBox36.Text = l_hashPreparer.Item(17)
            TextBox37.Text = l_hashPreparer.Item(18)
            vLegal_name = l_hashPreparer.Item(19)
            vLegal_name = Trim(vLegal_name)
            ' A value longer than five characters is written whole into the first box. Otherwise it
            ' is spread one character per box across the five boxes of myTextBoxArray4.
            If vLegal_name.Length > 5 Then
                myTextBoxArray4(0).Text = vLegal_name
            Else
                For i = 0 To vLegal_name.Length - 1
                    myTextBoxArray4(i).Text = vLegal_name.Chars(i).ToString
                Next
            End If

            ' The signer boxes take Items 12 to 14 from the company table when the setting is
            ' True, and Items 20 to 22 from the preparer table otherwise.
            If g_blnDefaultUseCompanyPreparerInformationForSigner_Setup = True Then
                TextBox39.Text = l_hash_table.Item(12)
                TextBox40.Text = l_hash_table.Item(13)
                TextBox41.Text = l_hash_table.Item(14)
            Else
                TextBox39.Text = l_hashPreparer.Item(20)
                TextBox40.Text = l_hashPreparer.Item(21)
                TextBox41.Text = l_hashPreparer.Item(22)
            End If
            ' The preparer's own fields always come from l_hashPreparer, whatever the signer
            ' setting.
            TextBox43.Text = l_hashPreparer.Item(1)
            TextBox44.Text = l_hashPreparer.Item(0)
            TextBox45.Text = l_hashPreparer.Item(3)
            TextBox46.Text = l_hashPreparer.Item(5)
            TextBox47.Text = l_hashPreparer.Item(23) 'City 
            TextBox48.Text = l_hashPreparer.Item(24) 'State 
            TextBox49.Text = l_hashPreparer.Item(7)
            TextBox50.Text = l_hashPreparer.Item(10)
            TextBox52.Text = l_hashPreparer.Item(6)

        Catch ex As Exception
            ' The message shows only ex.Message, and the form stays open with whatever was filled
            ' before the failure.
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

End Class
