' Drives ribbon screens end to end through Company, checking what each screen shows, what it saves
' and where it places its controls. Most tests press a ribbon button inside Company.Answering,
' whose handler recognises forms by type, then fills, reads or closes them. Results are checked in
' the database, a saved XML file or the report text. In most handlers a form's Tag is set the
' first time a branch acts on it, so a later call for the same form takes another branch, usually
' one that closes it. OK and save buttons are handed to Company.Later instead of being clicked
' inside the handler.
Imports System.IO
Imports System.Windows.Forms
Imports System.Xml.Linq
Imports WindowsApplication_PR

''' <summary>
''' Screens of the ribbon that kept nothing or showed the wrong thing: the tax deposit screen's
''' labels, Oregon's family leave description at the start, the employer annual SUI and SWT reports'
''' year, the adjust forms' print positions and the quick entry grid.
''' </summary>
<Collection("PR")>
Public Class JobsRibbonScreensTests

    ''' <summary>
    ''' Opens the tax deposit list and adds a deposit. For Virginia and then California it reads the
    ''' two state-specific amount labels, then checks that each amount label sits on its text box's
    ''' row.
    ''' </summary>
    <Fact>
    Public Sub TaxDeposit_CombinedDeposit_LabelsItsAmountsByTheState()
        Using co As New Company("California,Virginia")
            co.AddEmployee("101", "Lee", "CA", 25D, 40)
            Dim labels As New List(Of String)
            Company.Answering(Sub(f)
                                  If TypeOf f Is PR_TaxDeposit AndAlso f.Tag Is Nothing Then
                                      f.Tag = "adding"
                                      ' The list's Add handler is private, so it is found by
                                      ' reflection. It is queued with BeginInvoke so that it runs
                                      ' after this handler returns rather than inside it.
                                      f.BeginInvoke(New Action(Sub() GetType(PR_TaxDeposit).GetMethod("ActAdd_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {f, EventArgs.Empty})))
                                  ElseIf TypeOf f Is PR_AddNewTaxDeposit AndAlso f.Tag Is Nothing Then
                                      f.Tag = "typed"
                                      Dim dep = DirectCast(f, PR_AddNewTaxDeposit)
                                      ' The deposit type is set before the states, so the labels
                                      ' read below are those shown under type index 1.
                                      dep.ComboBox1.SelectedIndex = 1
                                      ' Virginia is chosen before California, so labels(0) holds
                                      ' Virginia's pair and labels(1) California's, matching the
                                      ' expected array's order. Each entry is Label9's text, a
                                      ' space, then Label11's text.
                                      For Each state In {"VA", "CA"}
                                          dep.ComboBox5.SelectedItem = state
                                          labels.Add(dep.Label9.Text & " " & dep.Label11.Text)
                                      Next
                                      ' Each amount's label on its box's row.
                                      For Each pair In {Tuple.Create(Of Control, Control)(dep.Label8, dep.TextBox2), Tuple.Create(Of Control, Control)(dep.Label10, dep.TextBox3),
                                                        Tuple.Create(Of Control, Control)(dep.Label9, dep.TextBox4), Tuple.Create(Of Control, Control)(dep.Label11, dep.TextBox8)}
                                          ' The label's Top minus the box's Top must lie in
                                          ' -5..10. A label 4 px above its box gives -4 and
                                          ' passes; one 12 px below gives 12 and fails, which
                                          ' catches a label left on another row.
                                          Assert.InRange(pair.Item1.Top - pair.Item2.Top, -5, 10)
                                      Next
                                      ' After the add window closes, the list is already tagged,
                                      ' so the next call for it falls to the branch below and
                                      ' closes it, letting the press finish.
                                      f.Close()
                                  ElseIf TypeOf f Is PR_TaxDeposit Then
                                      f.Close()
                                  End If
                              End Sub, Sub() co.Press("ActPR_TaxDeposit"))
            Assert.Equal({"License&Reg Tax - Withheld: Bank Franchise Fee - Withheld:", "Tax - Withheld: Stamps - Withheld:"}, labels)
        End Using
    End Sub

    <Fact>
    Public Sub OregonFamilyLeave_TwoStarts_KeepOneDescription()
        ' A second main form is built over co's connection string and folder, as a second start of
        ' the program on the same company would be, so any start-up step that adds the family
        ' leave description runs twice.
        Using co As New Company()
            ' The program started a second time on the same company.
            Dim again = Module_Start.CreateMainForm({"CO1", co.ConnectionString, "0", co.Folder & Path.DirectorySeparatorChar, "2027-12-31",
                                                     Utility.g_strMainDefaultAmeVersion, "CUST1", "California,New York", "NNNNNNNNNNNNN", "Sample Company", "1"})
            Module_Start.PrepareCompany(again)
            ' Show followed by DoEvents lets the form's load, and any messages it posts, run
            ' before the database is read.
            again.Show()
            Application.DoEvents()
            Using db = co.Context()
                ' CodeID 3 with "Family Leave" in the text finds every copy of the description;
                ' Single fails if the two starts left two rows or none.
                Dim rows = db.PR_Descriptions.Where(Function(d) d.CodeID = 3 AndAlso d.Description.Contains("Family Leave")).ToList
                Assert.Single(rows)
                ' The one row kept must also be the ID that RetrieveStateFamilyLeaveTaxID returns,
                ' so lookups land on that row.
                Assert.Equal(rows(0).Id, RetrieveStateFamilyLeaveTaxID())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub EmployerAnnualReports_TheFirstStateChosen_ShowTheYearChosen()
        Using co As New Company("California,New York")
            co.AddBusiness()
            ' A rate of 25 for 40 hours pays 25 × 40 = 1,000, which is the 1,000.00 that both
            ' reports below assert.
            Dim id = co.AddEmployee("101", "Lee", "CA", 25D, 40)
            Using db = co.Context()
                ' Single holds because the company has just this one employee, so the SUI flag
                ' lands on Lee.
                db.PR_EmployeeInfo.Single.SUI = True
                db.SubmitChanges()
            End Using
            ' No California withholding table ships: the calculation's error is shown, the check is kept.
            Company.Answering(Sub(f)
                                  ' The error window is matched by its text rather than its type.
                                  ' The Tag makes the OK click happen once.
                                  If f.Tag Is Nothing AndAlso Company.Describe(f).Contains("Error in Calculate") Then
                                      f.Tag = "seen"
                                      Company.Later(f, f.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "OK"))
                                  End If
                              End Sub, Sub() co.PayGrossToNet(id))

            ' The state first (the year is still the licence's last), then the year.
            Dim swtReport = Company.ReportText(Sub(f)
                                                   If TypeOf f Is PR_EmployerAnnualSWTReport AndAlso f.Tag Is Nothing Then
                                                       f.Tag = "chosen"
                                                       Dim swt = DirectCast(f, PR_EmployerAnnualSWTReport)
                                                       swt.ComboBox2.SelectedItem = "CA"
                                                       swt.ComboBox1.SelectedItem = "2026"
                                                       Company.Later(f, swt.ActOk)
                                                   ElseIf TypeOf f Is PR_EmployerAnnualSWTReport Then
                                                       f.Close()
                                                   End If
                                               End Sub, Sub() co.Press("RibbonButton44"))
            ' The December row must show the 1,000 paid in both amount columns, read under the
            ' year chosen after the state.
            Assert.Contains("December | 1,000.00 | 1,000.00", swtReport)

            Dim suiReport = Company.ReportText(Sub(f)
                                                   If TypeOf f Is PR_EmployerAnnualSUIReport AndAlso f.Tag Is Nothing Then
                                                       f.Tag = "chosen"
                                                       Dim sui = DirectCast(f, PR_EmployerAnnualSUIReport)
                                                       ' The SUI report is chosen the same way, state first
                                                       ' and year second.
                                                       sui.ComboBox2.SelectedItem = "CA"
                                                       sui.ComboBox1.SelectedItem = "2026"
                                                       Company.Later(f, sui.ActOk)
                                                   ElseIf TypeOf f Is PR_EmployerAnnualSUIReport Then
                                                       f.Close()
                                                   End If
                                               End Sub, Sub() co.Press("RibbonButton43"))
            ' \S* lets any run of non-space characters join the last name and Ann, but a space
            ' between them does not match. The pipes and the 1000.00 must appear exactly as
            ' written.
            Assert.Matches("\| 101 \| Lee\S*Ann\S* \| 1000\.00 \|", suiReport)
        End Using
    End Sub

    <Fact>
    Public Sub AdjustForms_SavedPosition_IsKeptAndReadForTheW2()
        ' The program reads the file from its own folder; under the test runner that is the runner's.
        Dim beside = Path.Combine(Application.StartupPath, "AdjustForms.xml")
        ' The copy overwrites any file already there and is deleted in Finally, so the saved
        ' position does not carry over to later tests.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AdjustForms.xml"), beside, True)
        Try
            Using co As New Company()
                Dim shown As String = Nothing
                ' There are two passes. The first types a position and saves it; the second opens
                ' the window again and only reads what it shows.
                For Each typed In {True, False}
                    Company.Answering(Sub(f)
                                          If TypeOf f Is PR_AdjustForm AndAlso f.Tag Is Nothing Then
                                              f.Tag = "open"
                                              ' boxes(0) and boxes(1) are taken in the Controls
                                              ' collection's order; the XML check below pairs them
                                              ' with X_Position and Y_Position.
                                              Dim boxes = f.Controls.OfType(Of NumericUpDown).ToList
                                              ' The window opens on W2, so the values typed belong
                                              ' to W2's entry.
                                              Assert.Equal("W2", f.Controls.OfType(Of ComboBox).Single.Text)
                                              If typed Then
                                                  boxes(0).Value = 10
                                                  ' -5 checks that a negative offset survives the save
                                                  ' and the read.
                                                  boxes(1).Value = -5
                                                  Company.Later(f, f.Controls.OfType(Of Button).Single(Function(b) b.Text = "Save"))
                                              Else
                                                  shown = boxes(0).Value & " " & boxes(1).Value
                                                  f.Close()
                                              End If
                                          End If
                                      End Sub, Sub() co.Press("RibbonButton250"))
                Next
                ' Single requires exactly one Form element for W2, so a save that adds a second
                ' entry instead of updating the first fails here.
                Dim form = XDocument.Load(beside).Descendants("Form").Single(Function(e) e.Element("FormName").Value = "W2")
                Assert.Equal("10 -5", form.Element("X_Position").Value & " " & form.Element("Y_Position").Value)
                Assert.Equal("10 -5", shown)
                ' The W-2 overlay's print position.
                Dim x, y As Integer
                ' x and y are passed ByRef and filled from the same file that the window saved
                ' into.
                Module_XML.GetAdjustFormInformation("W2", x, y)
                Assert.Equal({10, -5}, {x, y})
            End Using
        Finally
            File.Delete(beside)
        End Try
    End Sub

    <Fact>
    Public Sub QuickEntry_TypedRateAndHours_AreSavedAndShownAgain()
        Using co As New Company()
            co.AddEmployee("101", "Lee", "CA", 25D, 40)
            co.AddEmployee("102", "Park", "CA", 25D, 40)
            ' The file name is the company code, the screen name and today's six-digit MMddyy
            ' stamp, so one file is kept per day.
            Dim file = Path.Combine(co.Folder, "CO1_PR_QuickEntry" & Format(Today, "MMddyy") & ".xml")
            ' col finds a column by its caption. Single throws if the caption is missing or
            ' repeated, so a renamed column fails at once.
            Dim col = Function(grid As C1.Win.C1FlexGrid.C1FlexGrid, caption As String) Enumerable.Range(0, grid.Cols.Count).Single(Function(c) grid.Cols(c).Caption = caption)
            Company.Answering(Sub(f)
                                  If TypeOf f Is PR_QuickEntry AndAlso f.Tag Is Nothing Then
                                      f.Tag = "typed"
                                      Dim grid = DirectCast(f, PR_QuickEntry).C1FlexGrid1
                                      ' Row 0 is the header, so row 1 is the first employee and
                                      ' row 2 the second.
                                      Assert.Equal("Lee, Ann", grid(1, col(grid, "Employee")))
                                      ' Into the grid (the date's Leave reads the date's entries first), as a click does.
                                      grid.Focus()
                                      Company.Type(grid, 1, col(grid, "Rate"), "25.00")
                                      Company.Type(grid, 1, col(grid, "Hours"), "32:30")
                                      Company.Type(grid, 1, col(grid, "OT"), "2:00")
                                      Company.Type(grid, 2, col(grid, "Hours"), "40:00")
                                      ' Non-time text typed into Park's OT cell, which the
                                      ' read-back expects to come back empty.
                                      Company.Type(grid, 2, col(grid, "OT"), "abc")
                                      Company.Later(f, DirectCast(f, PR_QuickEntry).ActSave)
                                  ElseIf f.GetType.Name = "MessageBoxForm" Then
                                      ' The message shown by the save is answered with OK.
                                      Company.Later(f, f.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "OK"))
                                  End If
                              End Sub, Sub() co.Press("RibbonButton271"))
            ' The file exists only if ActSave wrote today's file.
            Assert.True(IO.File.Exists(file))

            Dim shown As New List(Of String)
            Company.Answering(Sub(f)
                                  If TypeOf f Is PR_QuickEntry AndAlso f.Tag Is Nothing Then
                                      f.Tag = "read"
                                      Dim grid = DirectCast(f, PR_QuickEntry).C1FlexGrid1
                                      For r = 1 To 2
                                          ' Each row's four cells are joined with single spaces,
                                          ' and an empty cell still adds its space.
                                          shown.Add(String.Join(" ", {"Employee", "Rate", "Hours", "OT"}.Select(Function(c) CStr(grid(r, col(grid, c))))))
                                      Next
                                      f.Close()
                                  End If
                              End Sub, Sub() co.Press("RibbonButton271"))
            ' Park has no rate typed and the "abc" is not kept. Joined, the row reads "Park, Ann",
            ' two spaces, "40:00" and a trailing space.
            Assert.Equal({"Lee, Ann 25.00 32:30 2:00", "Park, Ann  40:00 "}, shown)
        End Using
    End Sub
End Class
