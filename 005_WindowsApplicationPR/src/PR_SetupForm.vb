' Shows a setup screen. On load it fills four combo boxes with their lists, then applies saved
' choices from the company's XML configuration file, whose path joins the database path, the
' company ID and the configuration extension. The PR_Info section's ScreenOption1 to
' ScreenOption17 children map to twelve check boxes and four combo boxes, stored as "True"/"False"
' text or as numeric indexes. On OK the same mapping is written back and saved. If loading found
' the section too short, the file is first replaced with the PR_Configs resource text.
Option Strict On
Option Explicit On

Imports C1.Win.C1Input
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlServerCe
Imports System.IO
Imports System.Xml.Linq
Imports C1.Win.C1Command

Friend Class PR_SetupForm
    ''' <summary>
    ''' Length threshold for the PR_Info text: a section whose combined text is this long or shorter
    ''' triggers the template rewrite on OK.
    ''' </summary>
    Const m_Lines As Integer = 14

    ''' <summary>
    ''' Set only while loading and read by ActOk_Click.
    ''' </summary>
    Dim m_blnUpdateXML As Boolean = False

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click

        ' Closes without saving, so the configuration file is left untouched.
        Me.Close()

    End Sub

	Private Sub PR_SetupForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.VisualStyle = CType(Utility.g_ProgramVisualStyle, C1.Win.C1Ribbon.VisualStyle)

		'Load the ComboBoxes
		GetListDepositors(ComboBox1)
		' Index 0 is the default that remains if no file exists; ComboBox4 alone is guarded
		' because its list may be empty.
		Me.ComboBox1.SelectedIndex = 0
		GetListCompanyTypeFile(Me.ComboBox2)
		Me.ComboBox2.SelectedIndex = 0
		GetCustomerStatesList(Me.ComboBox3)
		Me.ComboBox3.SelectedIndex = 0
        GetCheckingAccountList(Me.ComboBox4)

        If Me.ComboBox4.Items.Count > 0 Then
            Me.ComboBox4.SelectedIndex = 0
        End If

        ' Runs after the defaults are set, so saved choices override them.
        GetScreenXMLInformation()

	End Sub

    Private Sub GetScreenXMLInformation()

		Dim doc As XDocument

        ' With no file, the defaults stay and m_blnUpdateXML stays False.
        If File.Exists(Utility.g_strDatabasePath & Utility.g_strMyCompanyID & g_ConfigurationEXT) Then

            doc = XDocument.Load(Utility.g_strDatabasePath & Utility.g_strMyCompanyID & g_ConfigurationEXT)

            Dim info = From element In doc.Descendants(XName.Get("PR_Info"))
                       Select element

            ' Value joins the text of all descendants, so a section whose children are, for
            ' example, all empty has length 0 and sets the flag.
            If (info(0).Value.Length <= m_Lines) Then
                m_blnUpdateXML = True
            End If

            ' The body reads from info, not e; the Value extension property returns the first
            ' matching element's text, so each pass applies the same values.
            For Each e As XElement In info
                ' Only the exact text "True" checks a box; anything else, including a missing
                ' element, leaves it unchecked.
                Me.CheckBox8.Checked = CBool(IIf(info.Elements(XName.Get("ScreenOption1")).Value = "True", True, False))
                Me.CheckBox1.Checked = CBool(IIf(info.Elements(XName.Get("ScreenOption2")).Value = "True", True, False))
                Me.CheckBox2.Checked = CBool(IIf(info.Elements(XName.Get("ScreenOption3")).Value = "True", True, False))
                Me.CheckBox3.Checked = CBool(IIf(info.Elements(XName.Get("ScreenOption4")).Value = "True", True, False))
                Me.CheckBox4.Checked = CBool(IIf(info.Elements(XName.Get("ScreenOption5")).Value = "True", True, False))
                Me.CheckBox5.Checked = CBool(IIf(info.Elements(XName.Get("ScreenOption6")).Value = "True", True, False))
                Me.CheckBox6.Checked = CBool(IIf(info.Elements(XName.Get("ScreenOption7")).Value = "True", True, False))
                Me.CheckBox7.Checked = CBool(IIf(info.Elements(XName.Get("ScreenOption8")).Value = "True", True, False))
                Me.CheckBox9.Checked = CBool(IIf(info.Elements(XName.Get("ScreenOption9")).Value = "True", True, False))
                ' Stored indexes are applied as they are; empty or non-numeric text makes CInt
                ' throw.
                Me.ComboBox1.SelectedIndex = CInt(info.Elements(XName.Get("ScreenOption10")).Value)
                Me.ComboBox2.SelectedIndex = CInt(info.Elements(XName.Get("ScreenOption11")).Value)
                Me.ComboBox4.SelectedIndex = CInt(info.Elements(XName.Get("ScreenOption12")).Value)
                ' This selection is always replaced below: the first entry is forced when the
                ' ninth character of g_strCustomerModules is "A", otherwise ScreenOption14
                ' decides.
                Me.ComboBox3.SelectedIndex = GetCustomerStateIndex(CInt(info.Elements(XName.Get("ScreenOption13")).Value))
                If Mid(g_strCustomerModules, 9, 1) = "A" Then
                    Me.ComboBox3.SelectedIndex = 0
                Else
                    Me.ComboBox3.SelectedIndex = GetCustomerStateIndex(CInt(info.Elements(XName.Get("ScreenOption14")).Value))
                End If
                Me.CheckBox10.Checked = CBool(IIf(info.Elements(XName.Get("ScreenOption15")).Value = "True", True, False))
                Me.CheckBox11.Checked = CBool(IIf(info.Elements(XName.Get("ScreenOption16")).Value = "True", True, False))
                Me.CheckBox12.Checked = CBool(IIf(info.Elements(XName.Get("ScreenOption17")).Value = "True", True, False))

            Next

        End If

    End Sub

    Private Sub SaveScreenXMLInformation()

        Dim doc As XDocument

        ' Reads the file from disk on each call, so after ActOk_Click rewrites it this loads the
        ' template.
        doc = XDocument.Load(Utility.g_strDatabasePath & Utility.g_strMyCompanyID & g_ConfigurationEXT)

        Dim info = From element In doc.Descendants(XName.Get("PR_Info"))
                   Select element

        For Each e As XElement In info
            ' Setting Value through the extension property writes to the first matching element;
            ' if the key is absent, nothing is written.
            info.Elements(XName.Get("ScreenOption1")).Value = CStr(IIf(Me.CheckBox8.Checked = True, "True", "False"))
            info.Elements(XName.Get("ScreenOption2")).Value = CStr(IIf(Me.CheckBox1.Checked = True, "True", "False"))
            info.Elements(XName.Get("ScreenOption3")).Value = CStr(IIf(Me.CheckBox2.Checked = True, "True", "False"))
            info.Elements(XName.Get("ScreenOption4")).Value = CStr(IIf(Me.CheckBox3.Checked = True, "True", "False"))
            info.Elements(XName.Get("ScreenOption5")).Value = CStr(IIf(Me.CheckBox4.Checked = True, "True", "False"))
            info.Elements(XName.Get("ScreenOption6")).Value = CStr(IIf(Me.CheckBox5.Checked = True, "True", "False"))
            info.Elements(XName.Get("ScreenOption7")).Value = CStr(IIf(Me.CheckBox6.Checked = True, "True", "False"))
            info.Elements(XName.Get("ScreenOption8")).Value = CStr(IIf(Me.CheckBox7.Checked = True, "True", "False"))
            info.Elements(XName.Get("ScreenOption9")).Value = CStr(IIf(Me.CheckBox9.Checked = True, "True", "False"))
            info.Elements(XName.Get("ScreenOption10")).Value = CStr(Me.ComboBox1.SelectedIndex)
            info.Elements(XName.Get("ScreenOption11")).Value = CStr(Me.ComboBox2.SelectedIndex)
            info.Elements(XName.Get("ScreenOption12")).Value = CStr(Me.ComboBox4.SelectedIndex)
            ' Both state keys get the same index, derived from the displayed text, which the
            ' loader turns back with GetCustomerStateIndex.
            info.Elements(XName.Get("ScreenOption13")).Value = CStr(GetStateIndex(Me.ComboBox3.Text))
            info.Elements(XName.Get("ScreenOption14")).Value = CStr(GetStateIndex(Me.ComboBox3.Text))
            info.Elements(XName.Get("ScreenOption15")).Value = CStr(IIf(Me.CheckBox10.Checked = True, "True", "False"))
            info.Elements(XName.Get("ScreenOption16")).Value = CStr(IIf(Me.CheckBox11.Checked = True, "True", "False"))
            info.Elements(XName.Get("ScreenOption17")).Value = CStr(IIf(Me.CheckBox12.Checked = True, "True", "False"))
        Next

        ' Writes the whole edited document over the file.
        doc.Save(Utility.g_strDatabasePath & Utility.g_strMyCompanyID & g_ConfigurationEXT)

    End Sub

    Private Sub ActOk_Click(sender As Object, e As EventArgs) Handles ActOk.Click

        If (m_blnUpdateXML) Then

            Dim strFilePath As String = g_strDatabasePath & g_strMyCompanyID & g_ConfigurationEXT

            ' Replacing the file before the save means the save edits the template's PR_Info
            ' rather than the short section.
            File.WriteAllText(strFilePath, My.Resources.PR_Configs)

        End If

        SaveScreenXMLInformation()

        ' Called only after the file has been saved.
        GetCompanySetupInformation()

        Me.Close()

    End Sub

End Class
