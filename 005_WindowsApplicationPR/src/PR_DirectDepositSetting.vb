' Keeps eight check boxes and one combo box choice on this form per company in the PR screen XML
' file. On load the combo box is filled and defaulted to its first entry, then saved values from
' the DirectDepositSetting element replace those defaults. OK writes the current control values
' back to the same file before closing.
Imports WindowsApplication_PR.Utility

Friend Class PR_DirectDepositSetting


    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub PR_DirectDepositSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Visualstyle = g_ProgramVisualStyle

        Call GetListStateDeposit(Combobox1)
        ' Index 0 is the default when nothing is saved; the XML read runs afterwards so a saved
        ' index overrides it, and the list must already be filled for that index to be valid.
        Combobox1.SelectedIndex = 0

        Call GetScreenXMLInformation()

    End Sub

    Private Sub GetScreenXMLInformation()
        Dim iml As XDocument

        If IO.File.Exists(g_strDatabasePath & g_strMyCompanyID & "\PR\PRScreen.xml") Then
            iml = XDocument.Load(g_strDatabasePath & g_strMyCompanyID & "\PR\PRScreen.xml")
            Dim ParentMember = From p In iml.Descendants("DirectDepositSetting")
            For Each Member In ParentMember
                ' Only the exact text Checked ticks a box; Unchecked, any other text or a missing
                ' element leaves it cleared.
                Me.CheckBox1.Checked = IIf(ParentMember.<Checked1>.Value = "Checked", True, False)
                Me.CheckBox2.Checked = IIf(ParentMember.<Checked2>.Value = "Checked", True, False)
                Me.CheckBox3.Checked = IIf(ParentMember.<Checked3>.Value = "Checked", True, False)
                Me.CheckBox4.Checked = IIf(ParentMember.<Checked4>.Value = "Checked", True, False)
                Me.CheckBox5.Checked = IIf(ParentMember.<Checked5>.Value = "Checked", True, False)
                Me.CheckBox6.Checked = IIf(ParentMember.<Checked6>.Value = "Checked", True, False)
                Me.CheckBox7.Checked = IIf(ParentMember.<Checked7>.Value = "Checked", True, False)
                Me.CheckBox8.Checked = IIf(ParentMember.<Checked8>.Value = "Checked", True, False)

                ' The stored text is converted implicitly to an integer, so "3" selects the fourth
                ' entry.
                Me.Combobox1.SelectedIndex = ParentMember.<SelectedIndex>.Value
            Next
        End If

    End Sub

    Private Sub SaveScreenXMLInformation()
        ' The file is only updated, never created, so settings are dropped without notice when it
        ' is missing.
        If Not IO.File.Exists(g_strDatabasePath & g_strMyCompanyID & "\PR\PRScreen.xml") Then Exit Sub
        Dim iml As XDocument = XDocument.Load(g_strDatabasePath & g_strMyCompanyID & "\PR\PRScreen.xml")
        Dim ParentMember = From p In iml.Descendants("DirectDepositSetting")
        For Each Member In ParentMember
            ' Written as Checked or Unchecked, the same text the loader compares against.
            ParentMember.<Checked1>.Value = IIf(Me.CheckBox1.Checked, "Checked", "Unchecked")
            ParentMember.<Checked2>.Value = IIf(Me.CheckBox2.Checked, "Checked", "Unchecked")
            ParentMember.<Checked3>.Value = IIf(Me.CheckBox3.Checked, "Checked", "Unchecked")
            ParentMember.<Checked4>.Value = IIf(Me.CheckBox4.Checked, "Checked", "Unchecked")
            ParentMember.<Checked5>.Value = IIf(Me.CheckBox5.Checked, "Checked", "Unchecked")
            ParentMember.<Checked6>.Value = IIf(Me.CheckBox6.Checked, "Checked", "Unchecked")
            ParentMember.<Checked7>.Value = IIf(Me.CheckBox7.Checked, "Checked", "Unchecked")
            ParentMember.<Checked8>.Value = IIf(Me.CheckBox8.Checked, "Checked", "Unchecked")
            ParentMember.<SelectedIndex>.Value = Me.Combobox1.SelectedIndex
        Next
        ' The whole document is saved, so other elements in the file are written back as loaded.
        iml.Save(g_strDatabasePath & g_strMyCompanyID & "\PR\PRScreen.xml")
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        ' Saving runs before Close so the control values are still read from the open form.
        Call SaveScreenXMLInformation()
        Me.Close()
    End Sub
End Class
