' Prepares the Form 943 entry window when it loads. It applies the program-wide visual style,
' fills the depositor combo box, restores the saved depositor choice from the company's XML file,
' and shows the form page images when the year is 2024. It then fills two text box arrays before
' calling Get943Collections, RetrieveGeneralInfomation and Calculate943 in that order. Last, it
' enables and highlights the text boxes inside Panel5 and Panel6.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports System.Xml
Imports System.Data.SqlClient

Partial Friend Class PR_943_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents TextBox47 As TextBox
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents TextBox460 As TextBox
    Friend WithEvents TextBox443 As TextBox
    Friend WithEvents TextBox442 As TextBox
    Friend WithEvents TextBox46 As TextBox
    Friend WithEvents TextBox45 As TextBox
    Friend WithEvents TextBox44 As TextBox
    Friend WithEvents TextBox43 As TextBox
    Friend WithEvents TextBox42 As TextBox
    Friend WithEvents TextBox41 As TextBox
    Friend WithEvents TextBox40 As TextBox
    Friend WithEvents TextBox39 As TextBox
    Friend WithEvents TextBox38 As TextBox
    Friend WithEvents TextBox37 As TextBox
    Friend WithEvents TextBox36 As TextBox
    Friend WithEvents TextBox35 As TextBox
    Friend WithEvents TextBox34 As TextBox
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents CheckBox7 As CheckBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents TextBox33 As TextBox
    Friend WithEvents TextBox32 As TextBox
    Friend WithEvents TextBox31 As TextBox
    Friend WithEvents TextBox30 As TextBox
    Friend WithEvents TextBox29 As TextBox
    Friend WithEvents TextBox28 As TextBox
    Friend WithEvents TextBox27 As TextBox
    Friend WithEvents TextBox26 As TextBox
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents TextBox23 As TextBox
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents TextBox21 As TextBox

#Region "Load Form"
    Private Sub PR_943_24_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Apply Theme
        Me.VisualStyle = g_ProgramVisualStyle

        'Load ComboBox UCA Depositor
        Call Module_Main.GetListDepositors(Me.ComboBox1)

        ' Get screen information from xml
        Call GetScreenXMLInformation()

        ' Only 2024 sets the page images; for any other g_Year the picture boxes keep whatever
        ' image they had at design time.
        If g_Year = 2024 Then
            ' Insert Image For Form 943
            Me.C1PictureBox1.BackgroundImage = CType(My.Resources._24_f943_1, Global.System.Drawing.Image)
            Me.C1PictureBox4.BackgroundImage = CType(My.Resources._24_f943_v, Global.System.Drawing.Image)
            Me.C1PictureBox5.BackgroundImage = CType(My.Resources._24_f943a_1, Global.System.Drawing.Image)
            Me.C1PictureBox6.BackgroundImage = CType(My.Resources._24_f943a_2, Global.System.Drawing.Image)
        End If

        ' Get Form's Collections
        Me.myTextBoxArray1 = {Me.TextBox36, Me.TextBox37, Me.TextBox38, Me.TextBox39, Me.TextBox40}
        Me.myTextBoxArray2 = {Me.TextBox50, Me.TextBox51, Me.TextBox52, Me.TextBox53}
        Call Get943Collections()
        Call RetrieveGeneralInfomation()

        Call Calculate943()

        ' Enabled Input
        For Each item As Object In Me.Panel5.Controls
            ' The exact type is compared, so controls derived from TextBox are skipped. Only the
            ' panel's direct children are visited, so text boxes inside nested containers stay as
            ' they were.
            If item.GetType() Is GetType(TextBox) Then
                Dim tbox As TextBox = CType(item, TextBox)
                tbox.BackColor = Color.LightYellow
                tbox.Enabled = True
            End If
        Next
        For Each item As Object In Me.Panel6.Controls
            If item.GetType() Is GetType(TextBox) Then
                Dim tbox As TextBox = CType(item, TextBox)
                tbox.BackColor = Color.LightYellow
                tbox.Enabled = True
            End If
        Next
    End Sub
    Private Sub GetScreenXMLInformation()
        ' The path is built by joining the database folder, company ID and file name directly, so
        ' any separator must already be part of those values. When the file is missing, the combo
        ' box keeps the selection that GetListDepositors left.
        If System.IO.File.Exists(g_strDatabasePath & g_strMyCompanyID & FilePR_Name) Then
            Dim XML_File As XDocument = XDocument.Load(g_strDatabasePath & g_strMyCompanyID & FilePR_Name)
            Dim items = From item In XML_File.Descendants("items")
                        Select item

            ' If only one item found.
            For Each li In items
                ' Employer_id is read from the whole item set, not from li, so each pass applies
                ' the first Employer_id found. CInt turns it into a list index, so text that is
                ' not a number, or an index outside the depositor list, raises an exception.
                ComboBox1.SelectedIndex = CInt(items.<Employer_id>.Value)
            Next
        End If
    End Sub

#End Region

#Region "Button Action"
    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
#End Region

End Class
