' Tests the setup screens reached from the ribbon: the lists of pay types, misc. deductions and
' tax deposit payees, the company setup options, the state rates table and the posting GL accounts
' screen. xUnit builds a new instance per test, so each test gets its own Company in co, and
' Dispose releases it afterwards. The three list tests share AddThroughList. It presses a ribbon
' button, clicks the list's Add, lets the test fill the add window, and closes the list once that
' window has gone. Results are checked in the database or in the company's configuration file.
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports System.Xml.Linq
Imports WindowsApplication_PR

''' <summary>The setup jobs of the ribbon: the lists of pay types, deductions and payees, the company's options, the state's rates.</summary>
<Collection("PR")>
Public Class JobsSetupTests
    Implements IDisposable

    ''' <summary>
    ''' The company starts with Pennsylvania and California. The field is not ReadOnly because the
    ''' state rates test replaces it.
    ''' </summary>
    Private co As New Company("PA,CA")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>Clicks the list's Add once, then hands the add window to fill.</summary>
    Private Sub AddThroughList(ByVal button As String, ByVal fill As Action(Of Form), ByVal isAddWindow As Func(Of Form, Boolean))
        ' added holds the add window once it is found. The list is closed only after that window
        ' is hidden, never while the add is still open.
        Dim added As Form = Nothing
        Company.Answering(Sub(f)
                              ' CanSelect waits for a list whose Add button can take focus; the
                              ' Tag then prevents a second Add click.
                              If TypeOf f Is PR_ActivitiesForm AndAlso f.Tag Is Nothing AndAlso DirectCast(f, PR_ActivitiesForm).ActAdd.CanSelect Then
                                  f.Tag = "adding"
                                  Company.Later(f, DirectCast(f, PR_ActivitiesForm).ActAdd)
                              ElseIf TypeOf f Is PR_ActivitiesForm AndAlso added IsNot Nothing AndAlso Not added.Visible Then
                                  f.Close()
                              ElseIf f.GetType.Name = "MessageBoxForm" Then
                                  ' The misc. deduction list first runs a start-time repair whose
                                  ' query names another version's columns: its error is shown.
                                  Assert.Contains("syntax error", Company.Describe(f))
                                  Company.Later(f, f.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "OK"))
                              ElseIf isAddWindow(f) AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  added = f
                                  fill(f)
                              End If
                          End Sub, Sub() co.Press(button))
    End Sub

    <Fact>
    Public Sub PayType_AddedFromTheList_IsSavedWithItsTaxes()
        ' Checks 2 to 4 are the ones read back below as FWT, FICA and MED.
        AddThroughList("RibbonButton56", Sub(f)
                                             Dim t = DirectCast(f, PR_TypeActivities)
                                             t.txtName.Text = "Night Shift"
                                             t.CheckBox2.Checked = True
                                             t.CheckBox3.Checked = True
                                             t.CheckBox4.Checked = True
                                             Company.Later(f, t.ActOk)
                                         End Sub, Function(f) TypeOf f Is PR_TypeActivities)
        Using db = co.Context()
            Dim d = db.PR_Descriptions.Single(Function(x) x.Description = "Night Shift")
            ' Pay types and deductions share the descriptions table and are told apart by CodeID:
            ' 1 here, 4 in the misc. deduction test.
            Assert.Equal(1, CInt(d.CodeID))
            ' The pay type row is linked to its description through the description's Id.
            Dim p = db.PR_PayType.Single(Function(x) x.IdDescription = d.Id)
            Assert.True(p.FWT.Value AndAlso p.FICA.Value AndAlso p.MED.Value)
        End Using
    End Sub

    <Fact>
    Public Sub MiscDeduction_AddedFromTheList_IsSaved()
        AddThroughList("RibbonButton58", Sub(f)
                                             Dim t = DirectCast(f, PR_PrintBlankCheck)
                                             t.txtName.Text = "Uniforms"
                                             Company.Later(f, t.ActOk)
                                         End Sub, Function(f) TypeOf f Is PR_PrintBlankCheck)
        Using db = co.Context()
            Dim d = db.PR_Descriptions.Single(Function(x) x.Description = "Uniforms")
            Assert.Equal(4, CInt(d.CodeID))
            ' Any: the deduction row only has to exist for the new description.
            Assert.True(db.PR_MiscDeduction.Any(Function(x) x.IdDescription = d.Id))
        End Using
    End Sub

    <Fact>
    Public Sub TaxDepositPayee_AddedFromTheList_IsSaved()
        AddThroughList("RibbonButton251", Sub(f)
                                              Dim t = DirectCast(f, PR_AddNewTaxDepositPayee)
                                              t.TextBox1.Text = "Pennsylvania Department of Revenue"
                                              t.TextBox5.Text = "PO Box 280904"
                                              t.TextBox6.Text = "Harrisburg, PA 17128"
                                              Company.Later(f, t.ActOK)
                                          End Sub, Function(f) TypeOf f Is PR_AddNewTaxDepositPayee)
        Using db = co.Context()
            ' Single: the company starts with no payee, so the one row found is the one added.
            Dim p = db.PR_TaxDepositPayeeInformation.Single
            Assert.Equal("Pennsylvania Department of Revenue", p.PayeeName)
            ' TextBox6's city line is kept as AddressLine2.
            Assert.Equal("Harrisburg, PA 17128", p.AddressLine2)
        End Using
    End Sub

    <Fact>
    Public Sub CompanySetup_SavesTheOptionsIntoTheCompanysFile_AndShowsThemAgain()
        ' The company's file, CO1 plus the configuration extension, must already exist before the
        ' setup saves into it.
        Dim file = Path.Combine(co.Folder, "CO1" & HiddenNames.g_ConfigurationEXT)
        Assert.True(IO.File.Exists(file))
        Company.Answering(Sub(f)
                              If TypeOf f Is PR_SetupForm AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim s = DirectCast(f, PR_SetupForm)
                                  s.CheckBox8.Checked = True
                                  ' Index 1 of the company's states "PA,CA" is CA, the text
                                  ' checked when the form is opened again.
                                  s.ComboBox3.SelectedIndex = 1
                                  Company.Later(f, s.ActOk)
                              End If
                          End Sub, Sub() co.Press("RibbonButton62"))
        Dim info = XDocument.Load(file).Descendants("PR_Info").Single
        ' CheckBox8 is saved as ScreenOption1. ScreenOption2 must read False.
        Assert.Equal("True", info.Element("ScreenOption1").Value)
        Assert.Equal("False", info.Element("ScreenOption2").Value)

        Dim shown As Boolean = False
        Company.Answering(Sub(f)
                              ' There is no Tag here, so every call for the setup form reads it
                              ' and closes it.
                              If TypeOf f Is PR_SetupForm Then
                                  Dim s = DirectCast(f, PR_SetupForm)
                                  shown = s.CheckBox8.Checked
                                  Assert.Equal("CA", s.ComboBox3.Text)
                                  f.Close()
                              End If
                          End Sub, Sub() co.Press("RibbonButton62"))
        Assert.True(shown)
    End Sub

    <Fact>
    Public Sub StateRates_OfTheStateAndYearChosen_AreSaved()
        ' The state tab picks a state's returns by its name; the rates and IDs are kept under its postal code.
        co.Dispose()
        ' The company from the constructor is disposed first; Dispose will later dispose this
        ' replacement, which is named with full state names.
        co = New Company("Pennsylvania,California")
        ' The state tab's state and year.
        Dim combo = DirectCast(GetType(MainFormPR).GetField("_StateComboBox", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(co.Main), C1.Win.C1Ribbon.RibbonComboBox)
        combo.SelectedIndex = 0
        ' The year box is fetched as a property whether it is public or not. Its text sets the
        ' year whose rates are edited.
        Dim year = DirectCast(GetType(MainFormPR).GetProperty("RibbonNumericBox1", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(co.Main), C1.Win.C1Ribbon.RibbonNumericBox)
        year.Text = "2026"
        Company.Answering(Sub(f)
                              If TypeOf f Is PR_StateRatesLimitsSetup AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim s = DirectCast(f, PR_StateRatesLimitsSetup)
                                  Dim grid = DirectCast(s.Controls.Find("C1FlexGrid1", True).Single, C1.Win.C1FlexGrid.C1FlexGrid)
                                  ' Row 1, column 4 of the rates grid is typed as 3.07, which must
                                  ' be saved as the rate with PosID 1.
                                  Company.Type(grid, 1, 4, "3.07")
                                  ' TextBox1 must be saved as Pennsylvania's SUIID.
                                  s.TextBox1.Text = "1234567"
                                  Company.Later(f, s.ActOk)
                              End If
                          End Sub, Sub() co.Press("RibbonButton90"))
        Using db = co.Context()
            Dim rates = db.PR_StateTaxes.Where(Function(r) r.State = "PA" AndAlso r.Year = 2026).ToList
            ' Pennsylvania's own table of five rows.
            Assert.Equal(5, rates.Count)
            Assert.Equal(3.07D, rates.Single(Function(r) r.PosID = 1).Rate.Value)
            Assert.Equal("1234567", db.PR_StateID.Single(Function(r) r.StateCode = "PA").SUIID)
        End Using
    End Sub

    <Fact>
    Public Sub PostingGLAccounts_OpensWithAndWithoutDepartments()
        ' The posting codes it lists are another version's tables (PR_ResAccountCode), whose messages are answered.
        Dim opened As New List(Of String)
        ' open presses the button once. It records the department combo's text the first time each
        ' screen is seen, and closes both the screen and any message window.
        Dim open = Sub()
                       Company.Answering(Sub(f)
                                             If TypeOf f Is PR_Posting_GL_Accounts Then
                                                 If f.Tag Is Nothing Then opened.Add(DirectCast(f, PR_Posting_GL_Accounts).cmbDepartment.Text)
                                                 ' The Tag is set after the text is read, so a
                                                 ' repeated call for the same screen adds nothing.
                                                 f.Tag = "seen"
                                                 f.Close()
                                             ElseIf f.GetType.Name = "MessageBoxForm" Then
                                                 f.Close()
                                             End If
                                         End Sub, Sub() co.Press("RibbonButton63"))
                   End Sub
        ' On the first open there are no departments, so the combo's text is empty.
        open()
        Using db = co.Context()
            ' One department is added between the two opens, and the second open must show its
            ' name.
            db.Main_Departments.InsertOnSubmit(New Main_Departments With {.DepartmentID = "10", .DepartmentName = "Shop"})
            db.SubmitChanges()
        End Using
        open()
        Assert.Equal({"", "Shop"}, opened)
    End Sub
End Class
