' Prepares the 941 form when it opens and gives it a Cancel action. The load handler groups the
' daily boxes into Month_1 to Month_3, fills the depositor list and restores its saved choice from
' the company's per-year 941.xml, picks the page images for the tax year, builds four box arrays,
' and then runs RetrieveGeneralInfomation and Calculate941 for the current year and quarter. After
' that first calculation it clears blnFlagCalculation and gives the text boxes that sit directly
' in the four panels a light-yellow background. Create941InformationFile later walks the month
' collections built here to write the daily entries.
Partial Class PR_941_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' TextBox170 to TextBox183 are only placed into arrays by the load handler: 170-176 go into
    ''' myTextBoxArray2, 177-179 into myTextBoxArray3 and 180-183 into myTextBoxArray4.
    ''' </summary>
    Friend WithEvents TextBox170 As TextBox
    Friend WithEvents TextBox171 As TextBox
    Friend WithEvents TextBox172 As TextBox
    Friend WithEvents TextBox173 As TextBox
    Friend WithEvents TextBox174 As TextBox
    Friend WithEvents TextBox175 As TextBox
    Friend WithEvents TextBox176 As TextBox
    Friend WithEvents TextBox179 As TextBox
    Friend WithEvents TextBox178 As TextBox
    Friend WithEvents TextBox177 As TextBox
    Friend WithEvents TextBox183 As TextBox
    Friend WithEvents TextBox182 As TextBox
    Friend WithEvents TextBox181 As TextBox
    Friend WithEvents TextBox180 As TextBox
    Friend WithEvents TextBox184 As TextBox
    Friend WithEvents TextBox185 As TextBox
    Friend WithEvents TextBox186 As TextBox
    Friend WithEvents TextBox187 As TextBox
    Friend WithEvents TextBox188 As TextBox
    ''' <summary>
    ''' PrintPage_2 starts a new page in this document and draws the page image and each filled
    ''' field onto it.
    ''' </summary>
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument

    Private Sub PR_941_24_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = Utility.g_ProgramVisualStyle

        ' The boxes are appended and nothing here clears the lists first, so a second call would
        ' list every box twice. Each month gets 31 boxes: TextBox56-86, TextBox88-118 and
        ' TextBox120-150.
        GetMounthCollections()

        'Recuperando los depositantes.
        Call Module_Main.GetListDepositors(ComboBox1)
        ' Must run after the depositor list is loaded, because setting SelectedIndex beyond the
        ' loaded items throws ArgumentOutOfRangeException.
        Call GetScreenXMLInformation()

        '*************************************************************************************************************/
        Select Case CInt(Utility.g_Year)
            ' Only 2024 and 2025 have a branch. For any other year these picture boxes keep their
            ' current images, and a g_Year that is not numeric makes CInt throw before any image
            ' is set. PrintPage_2 uses the 2025 page image for every year after 2024.
            Case 2024
                C1PictureBox1.BackgroundImage = My.Resources.f941_1_24
                C1PictureBox2.BackgroundImage = My.Resources.f941_2_24
                C1PictureBox4.BackgroundImage = My.Resources.f941_v_24

            Case 2025
                C1PictureBox1.BackgroundImage = My.Resources.f941_1_25
                C1PictureBox2.BackgroundImage = My.Resources.f941_2_25
                C1PictureBox4.BackgroundImage = My.Resources.f941_V_25

        End Select
        '--------------------------------------------------------------------------------------------------------------


        myTextBoxArray1 = New TextBox() {TextBox1, TextBox161, TextBox162, TextBox163, TextBox164, TextBox165, TextBox166, TextBox167, TextBox168}
        ' Each array begins with one box from outside its run. TextBox1 plus 161-168 gives nine
        ' boxes, TextBox53 plus 169-176 gives nine, TextBox55 plus 177-179 gives four, and
        ' TextBox38 plus 180-183 gives five. All four are assigned before the two calls below run.
        myTextBoxArray2 = New TextBox() {TextBox53, TextBox169, TextBox170, TextBox171, TextBox172, TextBox173, TextBox174, TextBox175, TextBox176}
        myTextBoxArray3 = New TextBox() {TextBox55, TextBox177, TextBox178, TextBox179}
        myTextBoxArray4 = New TextBox() {TextBox38, TextBox180, TextBox181, TextBox182, TextBox183}
        Call RetrieveGeneralInfomation()

        ' This runs after the lists, the depositor choice and the arrays are all in place, so it
        ' works on the fully prepared screen.
        Call Calculate941(g_Year, g_Quarter)

        ' Reset only after the first calculation of the quarter has finished.
        blnFlagCalculation = False

        '*********************** Configuracion para solo lectura
        Dim c As Control
        ' Only direct children of the panel are visited, so boxes inside nested containers are not
        ' reached. The exact type match also skips classes derived from TextBox. The boxes are
        ' left enabled and only recoloured to mark them as entry boxes.
        For Each c In Panel1.Controls
            If c.GetType() Is GetType(System.Windows.Forms.TextBox) Then
                ' The exact-type test above ensures that this implicit conversion from Control
                ' succeeds.
                Dim t As TextBox = c
                t.BackColor = Color.LightYellow
                t.Enabled = True
            End If
        Next
        For Each c In Panel2.Controls
            If c.GetType() Is GetType(System.Windows.Forms.TextBox) Then
                Dim t As TextBox = c
                t.BackColor = Color.LightYellow
                t.Enabled = True
            End If
        Next
        '
        For Each c In Panel3.Controls
            If c.GetType() Is GetType(System.Windows.Forms.TextBox) Then
                Dim t As TextBox = c
                t.BackColor = Color.LightYellow
                t.Enabled = True
            End If
        Next
        ' InitializeComponentPart4 adds TextBox153-160 to Panel4, so the voucher boxes are
        ' recoloured here. The radio buttons in the same panel are skipped.
        For Each c In Panel4.Controls
            If c.GetType() Is GetType(System.Windows.Forms.TextBox) Then
                Dim t As TextBox = c
                t.BackColor = Color.LightYellow
                t.Enabled = True
            End If
        Next
        '
        '********************************************************

    End Sub

    ''' <summary>
    ''' The collections are read through 1-based Item, so item n of Month_1 is TextBox(55+n): item 1
    ''' is TextBox56 and item 31 is TextBox86. Month_2 item n is TextBox(87+n) and Month_3 item n is
    ''' TextBox(119+n). TextBox87, TextBox119 and TextBox151, which fall between the runs, are
    ''' written to the XML as balance-due fields rather than as daily entries.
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

    ''' <summary>
    ''' Unlike the quarterly file, this path has a year folder. For example, company "C1" and year
    ''' 2024 give g_strDatabasePath &amp; "C1\ScreenDetails\2024\941.xml". If the file is missing,
    ''' ComboBox1 keeps the selection it already has.
    ''' </summary>
    Private Sub GetScreenXMLInformation()

        '-------------------------------------------------------------------------------
        'Recuperando el pagador desde el archivo xml 
        '-------------------------------------------------------------------------------
        If (System.IO.File.Exists(g_strDatabasePath & g_strMyCompanyID & "\ScreenDetails\" & g_Year & "\941.xml")) Then

            ' Malformed XML makes Load throw, and the exception reaches the form's Load handler,
            ' so the steps after this call do not run.
            Dim docXMLDeclaration As XDocument = XDocument.Load(g_strDatabasePath & g_strMyCompanyID & "\ScreenDetails\" & g_Year & "\941.xml")

            ' Descendants finds Record elements at any depth, not only directly under the root.
            Dim variations = From key In docXMLDeclaration.Descendants("Record")

            ' If there is no Record element the loop body never runs. Depositor text that is not a
            ' whole number throws on the conversion to SelectedIndex.
            For Each el In variations

                ' Takes the text of the first Depositor element, converted to an integer index. If
                ' there are several Record elements, the last one wins.
                Me.ComboBox1.SelectedIndex = el.Elements("Depositor").Value

            Next

        End If

    End Sub

    ''' <summary>
    ''' Nothing is written here. The handler only closes the form, so it never calls
    ''' Create941InformationFile.
    ''' </summary>
    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click

        Me.Close()

    End Sub
End Class
