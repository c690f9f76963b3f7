' Copies the state of this form's controls into a per-company XML settings file when the OK action
' is clicked. The click handler loads the file and finds the Employee elements. It writes each
' control's value into a child element named A through AO, then saves the document back to the
' same path. Combo boxes supply their selected index, check boxes the text "True" or "False", and
' text boxes, a masked box and row 1 of three grids supply their text.
Imports C1.Win.C1Report
Imports C1.C1Pdf
Imports System.Data.SqlServerCe


Partial Class PR_Employee_Template
    Inherits C1.Win.C1Ribbon.C1RibbonForm


    ''' <summary>
    ''' Does its whole job in one pass (load, write, save), so no other method has to run first. An
    ''' exception from loading or saving leaves the file as it was before the click.
    ''' </summary>
    Private Sub ActOk_Click(sender As Object, e As EventArgs) Handles ActOk.Click

        ' The path is the database folder, then the company ID, a backslash, and the config name
        ' with ".xml". The same expression is repeated at the save step, so a change here must be
        ' made there too. XDocument.Load throws if the file is missing.
        Dim xmlDoc As XDocument = XDocument.Load(Utility.g_strDatabasePath + Utility.g_strMyCompanyID + "\" + MainForm.SummaryTemplateConfigFile + ".xml")

                Dim employeeElements = From employee In xmlDoc.Descendants("Employee")

                                ' The body runs once per Employee element. With none, no values
                                ' are written, but the file is still saved.
                                For Each employeeElement In employeeElements
                                    ' Value on a sequence of elements sets only the first matching
                                    ' child among all Employee elements, and does nothing when no
                                    ' such child exists. A combo box with no selection stores
                                    ' "-1".
                                    employeeElements.Elements("A").Value = ComboBox2.SelectedIndex
                                    ' Appending "" turns a Nothing text into an empty string, so
                                    ' the element gets "" rather than failing on a null.
                                    employeeElements.Elements("B").Value = TextBox7.Text & ""
                                    employeeElements.Elements("C").Value = ComboBox1.Text & ""
                                    employeeElements.Elements("D").Value = MaskedTextBox2.Text & ""
                                    employeeElements.Elements("E").Value = TextBox9.Text & ""
                                    employeeElements.Elements("F").Value = ComboBox3.SelectedIndex
                                    employeeElements.Elements("G").Value = ComboBox16.SelectedIndex
                                    employeeElements.Elements("H").Value = ComboBox4.SelectedIndex
                                    ' IIf always yields the literal text "True" or "False", so the
                                    ' file holds those words rather than a localized boolean
                                    ' string.
                                    employeeElements.Elements("I").Value = IIf(CheckBox22.Checked = True, "True", "False")
                                    employeeElements.Elements("J").Value = IIf(CheckBox2.Checked = True, "True", "False")
                                    employeeElements.Elements("K").Value = IIf(CheckBox5.Checked = True, "True", "False")
                                    employeeElements.Elements("L").Value = IIf(CheckBox3.Checked = True, "True", "False")
                                    employeeElements.Elements("M").Value = IIf(CheckBox4.Checked = True, "True", "False")
                                    employeeElements.Elements("N").Value = IIf(CheckBox7.Checked = True, "True", "False")
                                    employeeElements.Elements("O").Value = IIf(CheckBox8.Checked = True, "True", "False")
                                    employeeElements.Elements("P").Value = IIf(CheckBox6.Checked = True, "True", "False")
                                    employeeElements.Elements("Q").Value = IIf(CheckBox9.Checked = True, "True", "False")
                                    employeeElements.Elements("R").Value = IIf(CheckBox10.Checked = True, "True", "False")
                                    employeeElements.Elements("S").Value = IIf(CheckBox11.Checked = True, "True", "False")
                                    employeeElements.Elements("T").Value = IIf(CheckBox14.Checked = True, "True", "False")
                                    employeeElements.Elements("U").Value = IIf(CheckBox12.Checked = True, "True", "False")
                                    employeeElements.Elements("V").Value = IIf(CheckBox15.Checked = True, "True", "False")
                                    employeeElements.Elements("W").Value = IIf(CheckBox13.Checked = True, "True", "False")
                                    employeeElements.Elements("X").Value = TextBox13.Text & ""
                                    employeeElements.Elements("Y").Value = IIf(CheckBox1.Checked = True, "True", "False")
                                    employeeElements.Elements("Z").Value = ComboBox9.SelectedIndex
                                    employeeElements.Elements("AA").Value = ComboBox10.SelectedIndex
                                    employeeElements.Elements("AB").Value = ComboBox11.SelectedIndex
                                    ' Grid cells are read from row 1, columns 1 to 5. An empty
                                    ' (Nothing) cell is written as "".
                                    employeeElements.Elements("AC").Value = C1FlexGrid4(1, 1) & ""
                                    employeeElements.Elements("AD").Value = C1FlexGrid4(1, 2) & ""
                                    employeeElements.Elements("AE").Value = C1FlexGrid4(1, 3) & ""
                                    employeeElements.Elements("AF").Value = C1FlexGrid4(1, 4) & ""
                                    employeeElements.Elements("AG").Value = C1FlexGrid4(1, 5) & ""
                                    ' This grid is read only for columns 1 to 3, giving elements
                                    ' AH to AJ.
                                    employeeElements.Elements("AH").Value = C1FlexGrid1(1, 1) & ""
                                    employeeElements.Elements("AI").Value = C1FlexGrid1(1, 2) & ""
                                    employeeElements.Elements("AJ").Value = C1FlexGrid1(1, 3) & ""
                                    employeeElements.Elements("AK").Value = C1FlexGrid2(1, 1) & ""
                                    employeeElements.Elements("AL").Value = C1FlexGrid2(1, 2) & ""
                                    employeeElements.Elements("AM").Value = C1FlexGrid2(1, 3) & ""
                                    employeeElements.Elements("AN").Value = C1FlexGrid2(1, 4) & ""
                                    employeeElements.Elements("AO").Value = C1FlexGrid2(1, 5) & ""

                                Next

                                ' Save overwrites the file that was loaded, so nothing from the
                                ' loop is on disk until this line succeeds.
                                xmlDoc.Save(Utility.g_strDatabasePath + Utility.g_strMyCompanyID + "\" + MainForm.SummaryTemplateConfigFile + ".xml")

    End Sub

End Class
