' Sets up the form when it opens. The load handler first gathers 31 text boxes into each of three
' month lists and fills the depositor combo box. It then selects the saved depositor from the
' company payroll XML file, swaps in the 2026 background images and groups further text boxes into
' four arrays. Next it loads general information and runs Calculate941 for the global year and
' quarter. The combo box must be filled before the XML index is applied. Last, every direct
' TextBox child of the four panels is enabled and tinted light yellow.
Imports C1.Win.C1FlexGrid
Imports System.Data
Imports System.Data.SqlServerCe
Imports C1.Win.C1Input
Imports System.IO
Imports System.Xml.XPath
Imports Microsoft.SqlServer.Server
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Linq
Imports System.Xml.Linq
Imports System.Collections.Generic
Imports C1.C1Pdf
Imports System.Drawing.Printing
Imports System.Drawing.Imaging

Partial Class PR_941_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' TextBox170 to TextBox183 are placed into myTextBoxArray2, 3 and 4 during load; WithEvents
    ''' lets Handles clauses in this class attach to their events.
    ''' </summary>
    Friend WithEvents TextBox170 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox171 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox172 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox173 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox174 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox175 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox176 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox179 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox178 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox177 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox183 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox182 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox181 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox180 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox184 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox185 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox186 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox187 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox188 As System.Windows.Forms.TextBox
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox249 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox248 As System.Windows.Forms.TextBox

#Region "Form Control"

    ''' <summary>
    ''' Closing here goes through the normal Close path, so the form's closing events still fire.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub PR_941_26_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The global style value is cast to the ribbon VisualStyle enum, so it must hold a value
        ' that enum can represent.
        Me.VisualStyle = CType(g_ProgramVisualStyle, C1.Win.C1Ribbon.VisualStyle)
        ' Runs first and only once per load; the month lists are appended to, so calling it again
        ' would add every box a second time.
        GetMounthCollections()
        'get the list of the depositors
        Call GetListDepositors(ComboBox1)
        '
        GetScreenXMLInformation()
        'Update the background images of form 941
        If g_Year = 2026 Then
            ' The backgrounds change only when g_Year is exactly 2026; for any other year the
            ' picture boxes keep whatever image they already had.
            Dim img1 As Image = My.Resources._26_f941_1
            C1PictureBox1.BackgroundImage = img1
            '
            Dim img2 As Image = My.Resources._26_f941_2
            C1PictureBox2.BackgroundImage = img2
            '
            Dim img4 As Image = My.Resources._26_f941_v
            C1PictureBox4.BackgroundImage = img4
        End If

        ' Arrays one and two hold 9 boxes each, array three holds 4 and array four holds 5. They
        ' are assigned before RetrieveGeneralInfomation and Calculate941 run.
        myTextBoxArray1 = New TextBox() {TextBox1, TextBox161, TextBox162, TextBox163, TextBox164, TextBox165, TextBox166, TextBox167, TextBox168}
        myTextBoxArray2 = New TextBox() {TextBox53, TextBox169, TextBox170, TextBox171, TextBox172, TextBox173, TextBox174, TextBox175, TextBox176}
        myTextBoxArray3 = New TextBox() {TextBox55, TextBox177, TextBox178, TextBox179}
        myTextBoxArray4 = New TextBox() {TextBox38, TextBox180, TextBox181, TextBox182, TextBox183}

        RetrieveGeneralInfomation()

        ' Year and quarter are passed as text, e.g. year 2026 and quarter 1 become "2026" and "1".
        Calculate941(CStr(g_Year), CStr(g_Quarter))

        ' Cleared only after the first calculation, so the flag is False when loading ends,
        ' whatever Calculate941 left in it.
        blnFlagCalculation = False

        Dim objControl As Control
        Dim objTextBox As TextBox

        ' Runs after the data load and calculation, so any box those steps disabled is enabled
        ' again here.
        For Each objControl In Me.Panel1.Controls
            ' GetType Is compares the exact type, so controls derived from TextBox are skipped.
            ' Only direct children of the panel are visited, not controls inside nested
            ' containers.
            If objControl.GetType Is GetType(System.Windows.Forms.TextBox) Then
                objTextBox = objControl
                objTextBox.BackColor = Color.LightYellow
                objTextBox.Enabled = True
            End If
        Next objControl

        For Each objControl In Me.Panel2.Controls
            If objControl.GetType Is GetType(System.Windows.Forms.TextBox) Then
                objTextBox = objControl
                objTextBox.BackColor = Color.LightYellow
                objTextBox.Enabled = True
            End If
        Next objControl

        For Each objControl In Me.Panel3.Controls
            If objControl.GetType Is GetType(System.Windows.Forms.TextBox) Then
                objTextBox = objControl
                objTextBox.BackColor = Color.LightYellow
                objTextBox.Enabled = True
            End If
        Next objControl

        For Each objControl In Me.Panel4.Controls
            If objControl.GetType Is GetType(System.Windows.Forms.TextBox) Then
                objTextBox = objControl
                objTextBox.BackColor = Color.LightYellow
                objTextBox.Enabled = True
            End If
        Next objControl

    End Sub
#End Region


#Region "Collection Mounth"

    ''' <summary>
    ''' Each list gets 31 boxes added in ascending order of their numbers, so list index 0 is the
    ''' lowest-numbered box and index 30 the highest.
    ''' </summary>
    Private Sub GetMounthCollections()
        'dtNgayTra_01
        Month_1.Add(TextBox56)
        ' Month_1 takes TextBox56 through TextBox86; TextBox87 is not added to any list.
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

        ' Last of the 31 boxes for Month_1.
        Month_1.Add(TextBox86)

        'Ngay tra

        Month_2.Add(TextBox88)
        ' Month_2 takes TextBox88 through TextBox118, again 31 boxes.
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

        ' Last Month_2 box; TextBox119 is skipped before Month_3 starts.
        Month_2.Add(TextBox118)

        'Ngay tra
        '######################################
        Month_3.Add(TextBox120)
        ' Month_3 takes TextBox120 through TextBox150.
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

        ' Final box of Month_3, giving each month list the same length of 31.
        Month_3.Add(TextBox150)

        'Ngay tra

    End Sub

#End Region

    ''' <summary>
    ''' Restores the depositor selection saved in the company's payroll header XML file.
    ''' </summary>
    Private Sub GetScreenXMLInformation()

        ' The path joins the database folder, the company ID and the file name. If the file does
        ' not exist, the combo box selection is left as it was.
        If System.IO.File.Exists(g_strDatabasePath & g_strMyCompanyID & xmlFilePayrollH) Then
            ' The query below is lazy. It makes one element per xmlPayrollHD descendant and copies
            ' that element's depositor child value. If the child is missing or CInt cannot parse
            ' the value, an exception is thrown when the loop enumerates the query. With no header
            ' elements, the loop body never runs.
            Dim doc As XDocument = XDocument.Load(g_strDatabasePath & g_strMyCompanyID & xmlFilePayrollH)
            'Period Setup
            Dim p6 = From item In doc.Descendants(xmlPayrollHD)
                     Select New XElement("p0" & xmlDepositorVal2017, item.Element(xmlDepositorVal2017).Value)
            ' --------------------
            For Each itemUs In p6
                ' ComboBox1 must already hold the depositor list, so GetListDepositors has to run
                ' before this; an index outside its items throws ArgumentOutOfRangeException. Every
                ' pass of the loop assigns the same first value, so with several header elements
                ' the first one wins.
                ComboBox1.SelectedIndex = CInt(p6.Select(Function(x) x.Value).FirstOrDefault())
            Next
            ' --------------------

        End If

    End Sub

End Class
