' Restores an employee screen's saved defaults from an XML template file whose path joins the
' database folder, the company ID and a fixed file name. GetScreenXMLInformation loads the file,
' selects every Sections element and copies child element values into text boxes, combo box
' indexes, check boxes and the first data row of three grids.
Imports System.Data.SqlClient
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Xml.Linq
Partial Class PR_Employee_Template
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents MaskedTextBox2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox

    Private Sub GetScreenXMLInformation()
        Dim doc As XDocument = XDocument.Load(g_strDatabasePath & g_strMyCompanyID & "01_ScreenTemplate.xml")
        ' Descendants matches Sections elements at any depth, and the query runs again each time
        ' it is enumerated.
        Dim sections = From section In doc.Descendants("Sections")

        ' The loop body reads through the whole sections query rather than rec. Each pass
        ' therefore takes the first matching child across all Sections elements, so every pass
        ' writes the same values.
        For Each rec In sections
            ' Value on an element collection gives the first element's text, or Nothing when none
            ' exists. Assigning it to SelectedIndex relies on implicit string-to-Integer
            ' conversion: missing gives 0, non-numeric text throws, and an index outside the list
            ' throws too.
            ComboBox2.SelectedIndex = sections.Elements("cboStatus").Value
            TextBox7.Text = sections.Elements("txtStartEmpID").Value
            ComboBox1.Text = sections.Elements("txtFname").Value
            MaskedTextBox2.Text = sections.Elements("txtDateImport").Value
            TextBox9.Text = sections.Elements("txtMI").Value
            ComboBox3.SelectedIndex = sections.Elements("cboMStatus").Value
            ComboBox16.SelectedIndex = sections.Elements("cboSex").Value
            ComboBox4.SelectedIndex = sections.Elements("cboAcademic").Value
            ' Only the exact string "True" checks a box. A missing element yields Nothing, which
            ' compares unequal and leaves the box unchecked.
            CheckBox22.Checked = IIf(sections.Elements("chkActive").Value = "True", True, False)
            CheckBox2.Checked = IIf(sections.Elements("chkActivatePayroll").Value = "True", True, False)

            CheckBox5.Checked = IIf(sections.Elements("chkBenefits").Value = "True", True, False)
            CheckBox3.Checked = IIf(sections.Elements("chkCertificateofConferment").Value = "True", True, False)
            CheckBox4.Checked = IIf(sections.Elements("chkCertificateofRegistration").Value = "True", True, False)
            CheckBox7.Checked = IIf(sections.Elements("chkContract").Value = "True", True, False)
            CheckBox8.Checked = IIf(sections.Elements("chkCopyofDiploma").Value = "True", True, False)
            CheckBox6.Checked = IIf(sections.Elements("chkDailyRecords").Value = "True", True, False)

            CheckBox9.Checked = IIf(sections.Elements("chkdental").Value = "True", True, False)
            CheckBox10.Checked = IIf(sections.Elements("chkeducAttad").Value = "True", True, False)
            CheckBox11.Checked = IIf(sections.Elements("chkHMO").Value = "True", True, False)

            CheckBox14.Checked = IIf(sections.Elements("chkReference").Value = "True", True, False)
            CheckBox12.Checked = IIf(sections.Elements("chkResume").Value = "True", True, False)
            CheckBox15.Checked = IIf(sections.Elements("chkSSS").Value = "True", True, False)
            CheckBox13.Checked = IIf(sections.Elements("chkTranscriptofRecord").Value = "True", True, False)
            TextBox13.Text = sections.Elements("txtCertOfReg").Value
            CheckBox1.Checked = IIf(sections.Elements("ChkBM").Value = "True", True, False)

            ' Position, area and department are restored by saved list position, so they depend on
            ' the combo lists being loaded in the same order as when saved.
            ComboBox9.SelectedIndex = sections.Elements("PosName").Value
            ComboBox10.SelectedIndex = sections.Elements("AreaName").Value
            ComboBox11.SelectedIndex = sections.Elements("DeptName").Value

            ' Values go into grid row 1, columns 1 to 5, as raw strings.
            C1FlexGrid4.Item(1, 1) = sections.Elements("cboMCFrom").Value
            C1FlexGrid4.Item(1, 2) = sections.Elements("cboMCTo").Value
            C1FlexGrid4.Item(1, 3) = sections.Elements("cboMCLink").Value
            C1FlexGrid4.Item(1, 4) = sections.Elements("cboMCBP").Value
            C1FlexGrid4.Item(1, 5) = sections.Elements("cboMCCBP").Value


            C1FlexGrid1.Item(1, 1) = sections.Elements("cboEducFrom").Value
            C1FlexGrid1.Item(1, 2) = sections.Elements("cboEducTo").Value
            C1FlexGrid1.Item(1, 3) = sections.Elements("cboEducLink").Value

            ' The work history grid also takes row 1, with the company name and address in columns
            ' 4 and 5.
            C1FlexGrid2.Item(1, 1) = sections.Elements("cboWorkFrom").Value
            C1FlexGrid2.Item(1, 2) = sections.Elements("cboWorkTo").Value
            C1FlexGrid2.Item(1, 3) = sections.Elements("cboWorkLink").Value
            C1FlexGrid2.Item(1, 4) = sections.Elements("cboCompName").Value
            C1FlexGrid2.Item(1, 5) = sections.Elements("cboCompAdd").Value
        Next
    End Sub

End Class
