Imports C1.Win.C1Report
Imports C1.C1Pdf
Imports System.Data.SqlServerCe


Partial Class PR_Employee_Template
    Inherits C1.Win.C1Ribbon.C1RibbonForm


    ''' <summary>
    ''' Writes the screen's current settings into the Employee section of the company's template XML
    ''' file, then saves the file back. Nothing is validated; whatever the controls hold is written.
    ''' </summary>
    Private Sub ActOk_Click(sender As Object, e As EventArgs) Handles ActOk.Click

        ' The file sits in a folder named after the current company ID. XDocument.Load throws if
        ' the file or folder is missing, and nothing here catches it, so the click fails before
        ' anything is written.
        Dim xmlDoc As XDocument = XDocument.Load(Utility.g_strDatabasePath + Utility.g_strMyCompanyID + "\" + MainForm.SummaryTemplateConfigFile + ".xml")

                ' Matches every Employee element anywhere in the document, not only direct
                ' children of the root.
                Dim Jitso = From lngFavProgs In xmlDoc.Descendants("Employee")

                                For Each Jits In Jitso
                                    ' Each write goes through the whole Employee sequence, so it
                                    ' sets the first child with that name found across all
                                    ' Employee elements. The loop repeats the same writes once per
                                    ' Employee. SelectedIndex is stored as text, "-1" when nothing
                                    ' is selected.
                                    Jitso.Elements("A").Value = ComboBox2.SelectedIndex
                                    Jitso.Elements("B").Value = TextBox7.Text & ""
                                    Jitso.Elements("C").Value = ComboBox1.Text & ""
                                    Jitso.Elements("D").Value = MaskedTextBox2.Text & ""
                                    Jitso.Elements("E").Value = TextBox9.Text & ""
                                    Jitso.Elements("F").Value = ComboBox3.SelectedIndex
                                    Jitso.Elements("G").Value = ComboBox16.SelectedIndex
                                    Jitso.Elements("H").Value = ComboBox4.SelectedIndex
                                    ' Flags are stored as the literal strings "True" and "False".
                                    Jitso.Elements("I").Value = IIf(CheckBox22.Checked = True, "True", "False")
                                    Jitso.Elements("J").Value = IIf(CheckBox2.Checked = True, "True", "False")
                                    Jitso.Elements("K").Value = IIf(CheckBox5.Checked = True, "True", "False")
                                    Jitso.Elements("L").Value = IIf(CheckBox3.Checked = True, "True", "False")
                                    Jitso.Elements("M").Value = IIf(CheckBox4.Checked = True, "True", "False")
                                    Jitso.Elements("N").Value = IIf(CheckBox7.Checked = True, "True", "False")
                                    Jitso.Elements("O").Value = IIf(CheckBox8.Checked = True, "True", "False")
                                    Jitso.Elements("P").Value = IIf(CheckBox6.Checked = True, "True", "False")
                                    Jitso.Elements("Q").Value = IIf(CheckBox9.Checked = True, "True", "False")
                                    Jitso.Elements("R").Value = IIf(CheckBox10.Checked = True, "True", "False")
                                    Jitso.Elements("S").Value = IIf(CheckBox11.Checked = True, "True", "False")
                                    Jitso.Elements("T").Value = IIf(CheckBox14.Checked = True, "True", "False")
                                    Jitso.Elements("U").Value = IIf(CheckBox12.Checked = True, "True", "False")
                                    Jitso.Elements("V").Value = IIf(CheckBox15.Checked = True, "True", "False")
                                    Jitso.Elements("W").Value = IIf(CheckBox13.Checked = True, "True", "False")
                                    Jitso.Elements("X").Value = TextBox13.Text & ""
                                    Jitso.Elements("Y").Value = IIf(CheckBox1.Checked = True, "True", "False")
                                    Jitso.Elements("Z").Value = ComboBox9.SelectedIndex
                                    Jitso.Elements("AA").Value = ComboBox10.SelectedIndex
                                    Jitso.Elements("AB").Value = ComboBox11.SelectedIndex
                                    ' Values come from row 1 of each grid, with columns counted
                                    ' from 1. Appending "" turns an empty cell (Nothing) into an
                                    ' empty string and any other cell value into its text.
                                    Jitso.Elements("AC").Value = C1FlexGrid4(1, 1) & ""
                                    Jitso.Elements("AD").Value = C1FlexGrid4(1, 2) & ""
                                    Jitso.Elements("AE").Value = C1FlexGrid4(1, 3) & ""
                                    Jitso.Elements("AF").Value = C1FlexGrid4(1, 4) & ""
                                    Jitso.Elements("AG").Value = C1FlexGrid4(1, 5) & ""
                                    Jitso.Elements("AH").Value = C1FlexGrid1(1, 1) & ""
                                    Jitso.Elements("AI").Value = C1FlexGrid1(1, 2) & ""
                                    Jitso.Elements("AJ").Value = C1FlexGrid1(1, 3) & ""
                                    Jitso.Elements("AK").Value = C1FlexGrid2(1, 1) & ""
                                    Jitso.Elements("AL").Value = C1FlexGrid2(1, 2) & ""
                                    Jitso.Elements("AM").Value = C1FlexGrid2(1, 3) & ""
                                    Jitso.Elements("AN").Value = C1FlexGrid2(1, 4) & ""
                                    Jitso.Elements("AO").Value = C1FlexGrid2(1, 5) & ""

                                Next

                                ' This path must match the one loaded above so the edited document
                                ' replaces the same file. The whole file is rewritten, and
                                ' elements this screen never set keep their loaded content.
                                xmlDoc.Save(Utility.g_strDatabasePath + Utility.g_strMyCompanyID + "\" + MainForm.SummaryTemplateConfigFile + ".xml")

    End Sub

End Class
