' Prepares the 941 form screen when it loads. It applies the program's visual style, fills the
' depositor combo box and restores its saved selection from an XML settings file. It then groups
' text boxes into arrays and three month collections and picks page images by the global year and
' quarter. Last, it loads general information and runs Calculate_941. Every setup step runs before
' that calculation call.
Imports C1.Win.C1FlexGrid
Imports System.IO

Imports System.Xml
Imports System.Xml.XPath

Imports System.Data.SqlClient


Partial Friend Class PR_941_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' These boxes are declared WithEvents so Handles clauses can attach to them; TextBox218 and
    ''' TextBox214 are disabled and grayed at load for every period except the first quarter of
    ''' 2022.
    ''' </summary>
    Friend WithEvents TextBox209 As TextBox
    Friend WithEvents TextBox211 As TextBox
    Friend WithEvents TextBox212 As TextBox
    Friend WithEvents TextBox213 As TextBox
    Friend WithEvents TextBox218 As TextBox
    Friend WithEvents TextBox217 As TextBox
    Friend WithEvents TextBox216 As TextBox
    Friend WithEvents TextBox215 As TextBox
    Friend WithEvents TextBox214 As TextBox
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument

    Private Sub PR_941_22_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.VisualStyle = DirectCast(g_ProgramVisualStyle, C1.Win.C1Ribbon.VisualStyle)

        ' The combo box must be filled before GetScreenXMLInformation sets its SelectedIndex,
        ' because an index past the end of an empty list raises an out-of-range error.
        Call GetListDepositors(ComboBox1)

        Call GetScreenXMLInformation()


        ' Each array is a leading box followed by a run of consecutively numbered boxes; for
        ' example, array 3 holds TextBox55 and then TextBox177 through TextBox179, four boxes in
        ' all.
        myTextBoxArray1 = {TextBox1, TextBox161, TextBox162, TextBox163, TextBox164, TextBox165, TextBox166, TextBox167, TextBox168}
        myTextBoxArray2 = {TextBox53, TextBox169, TextBox170, TextBox171, TextBox172, TextBox173, TextBox174, TextBox175, TextBox176}
        myTextBoxArray3 = {TextBox55, TextBox177, TextBox178, TextBox179}
        myTextBoxArray4 = {TextBox38, TextBox180, TextBox181, TextBox182, TextBox183}


        GetMounthCollections()

        ' Only 2022 gets the 2022 images, and any other year takes the 2023 branch; for example,
        ' g_Year = 2021 also shows f941_1_23.
        If g_Year = 2022 Then

            Select Case g_Quarter
                Case 1

                    C1PictureBox1.BackgroundImage = My.Resources.f941_1_22
                    C1PictureBox5.BackgroundImage = My.Resources.f941_2_22
                    C1PictureBox2.BackgroundImage = My.Resources.f941_3_22
                    C1PictureBox4.BackgroundImage = My.Resources.f941_v_22
                ' Quarters 2, 3 and 4, and any other value except 1, use the q2 images and lock
                ' three boxes with a gray background.
                Case Else
                    C1PictureBox1.BackgroundImage = My.Resources.f941_1_22_q2
                    C1PictureBox5.BackgroundImage = My.Resources.f941_2_22_q2
                    C1PictureBox2.BackgroundImage = My.Resources.f941_3_22_q2
                    C1PictureBox4.BackgroundImage = My.Resources.f941_v_22_q2
                    TextBox187.Enabled = False
                    TextBox187.BackColor = Color.LightGray
                    TextBox218.Enabled = False
                    TextBox218.BackColor = Color.LightGray
                    TextBox214.Enabled = False
                    TextBox214.BackColor = Color.LightGray
            End Select

        Else 'From 2023
            C1PictureBox1.BackgroundImage = My.Resources.f941_1_23
            C1PictureBox5.BackgroundImage = My.Resources.f941_2_23
            C1PictureBox2.BackgroundImage = My.Resources.f941_3_23
            C1PictureBox4.BackgroundImage = My.Resources.f941_v_23

            TextBox187.Enabled = False
            TextBox187.BackColor = Color.LightGray
            TextBox218.Enabled = False
            TextBox218.BackColor = Color.LightGray
            TextBox214.Enabled = False
            TextBox214.BackColor = Color.LightGray


        End If


        ' This call and the calculation come after the images, enabled states, arrays and
        ' collections are all in place.
        RetrieveGeneralInfomation()

        Call Calculate_941(g_Year, g_Quarter)


    End Sub

    ''' <summary>
    ''' Adds 31 boxes to each month collection in ascending order, so position i in Month_1 is
    ''' TextBox(56 + i): index 0 is TextBox56 and index 30 is TextBox86. TextBox87 and TextBox119
    ''' fall between the runs and are skipped.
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
    ''' Builds the path by plain concatenation, so g_strDatabasePath must already end with a
    ''' separator. Nothing happens when the file is absent.
    ''' </summary>
    Private Sub GetScreenXMLInformation()

        If System.IO.File.Exists(g_strDatabasePath & g_strMyCompanyID & "_941_DataSetting.xml") Then

            Dim doc As XDocument = XDocument.Load(g_strDatabasePath & g_strMyCompanyID & "_941_DataSetting.xml")
            Dim elements = From el In doc.Descendants("panel941_22") Select el
            For Each e In elements
                ' elements.Elements queries the whole sequence rather than e, so every pass
                ' assigns the same value, the first FederalDepositList found. That text is
                ' implicitly converted to an Integer, so a non-numeric value raises a cast error.
                ComboBox1.SelectedIndex = elements.Elements("FederalDepositList").Value
            Next e


        End If


    End Sub

    ''' <summary>
    ''' Closes the form without writing back any settings or values.
    ''' </summary>
    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

End Class
