Imports System.Windows.Forms
Imports MelneRex.MelneRex
Imports System.IO
Imports WindowsApplication_PR

''' <summary>
''' A throw-away company for the tax forms: the main window made by the program's start over a new
''' company database, the business record, the payroll descriptions and pay types, and the
''' payroll checks of the period a form reports, stored as the entry screens store them.
''' </summary>
Public Class TaxFormCompany
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "prtax-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly ConnectionString As String
    Public ReadOnly Main As MainFormPR
    Private ReadOnly culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    ''' <summary>The forms write amounts as the machine's culture does; the tests' figures are US ones.</summary>
    Public Sub New(Optional ByVal states As String = "California,New York")
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Directory.CreateDirectory(Folder)
        ConnectionString = "Data Source=" & Path.Combine(Folder, "CO1", "MyDatabase.sdf")
        Main = Module_Start.CreateMainForm({"CO1", ConnectionString, "0", Folder & Path.DirectorySeparatorChar, "2030-12-31",
                                            Utility.g_strMainDefaultAmeVersion, "CUST1", states, "NNNNNNNNNNNNN", "Sample Payroll Co", "1"})
        Module_Start.CreateCompanyDatabase(ConnectionString)
        Using db = Context()
            Dim address As New Main_AddressInfo With {.Address1 = "100 Main St", .Address2 = "", .City = "Sacramento", .State = "CA", .Zip = "95814", .Phone = "(916) 555-0100"}
            db.Main_AddressInfo.InsertOnSubmit(address)
            db.SubmitChanges()
            db.Main_BusinessInfo.InsertOnSubmit(New Main_BusinessInfo With {.Id = 1, .BusinessID = "CO1", .BusinessName = "Sample Payroll Co", .FederalID = "123456789",
                                                                         .OwnerName = "Pat Owner", .IdAddressInfo = address.Id})
            ' The pay types and taxes the checks name (descriptions 1 regular pay, 15 to 23 the taxes).
            db.PR_Descriptions.InsertOnSubmit(New PR_Descriptions With {.Id = 1, .CodeID = 1, .Description = "Regular"})
            For Each t In {(15, "FWT"), (16, "Social Security"), (17, "Medicare"), (18, "FICA"), (19, "FUTA"), (20, "SWT"), (21, "State Other"), (22, "Local"), (23, "Other Local")}
                db.PR_Descriptions.InsertOnSubmit(New PR_Descriptions With {.Id = t.Item1, .CodeID = 2, .Description = t.Item2})
            Next
            db.PR_PayType.InsertOnSubmit(New PR_PayType With {.IdDescription = 1, .FWT = True, .FICA = True, .MED = True, .FUTA = True, .SWT = True, .SUI = True,
                                                              .SDI = True, .FML = True, .Local = True, .OLocal = True, .EFICA = True, .EMED = True, .WC = True})
            db.SubmitChanges()
        End Using
        Main.Show()
        Application.DoEvents()
        Utility.g_blnDefaultAdobeReader = False
        ' The form images are read from the PayrollImages folder beside the program, here the tests' folder.
        Utility.g_strPayrollImagePath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PayrollImages") & Path.DirectorySeparatorChar
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Dispose()
        Next
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Directory.Delete(Folder, True)
        Threading.Thread.CurrentThread.CurrentCulture = culture
    End Sub

    ''' <summary>The main window's ribbon tab of the federal returns and the one of the state returns.</summary>
    Public ReadOnly Property FederalTab As C1.Win.C1Ribbon.RibbonTab
        Get
            Return Main.c1Ribbon1.Tabs(3)
        End Get
    End Property

    Public ReadOnly Property StateTab As C1.Win.C1Ribbon.RibbonTab
        Get
            Return Main.c1Ribbon1.Tabs(4)
        End Get
    End Property

    ''' <summary>Shows a tab and types the year and quarter into the two numeric boxes at the front of its first group.</summary>
    Public Sub ChoosePeriod(ByVal tab As C1.Win.C1Ribbon.RibbonTab, ByVal year As Integer, ByVal quarter As Integer)
        ShowTab(tab)
        Dim boxes = tab.Groups(0).Items.OfType(Of C1.Win.C1Ribbon.RibbonNumericBox).ToList
        boxes(0).Value = year
        boxes(1).Value = quarter
    End Sub

    ''' <summary>Picks a state in the state tab's combo box, which shows that state's group of returns.</summary>
    Public Function ChooseState(ByVal state As String) As C1.Win.C1Ribbon.RibbonGroup
        Dim combo = StateTab.Groups(0).Items.OfType(Of C1.Win.C1Ribbon.RibbonComboBox).Single
        Dim shown = StateTab.Groups.Where(Function(g) g.Visible).ToList
        combo.SelectedIndex = combo.Items.Cast(Of C1.Win.C1Ribbon.RibbonItem).ToList.FindIndex(Function(i) i.Text = state)
        Return StateTab.Groups.Where(Function(g) g.Visible).Except(shown).Single
    End Function

    ''' <summary>
    ''' Clicks a ribbon button where the ribbon shows it: its tab is chosen first, then the button
    ''' (or menu entry) of that text on the shown tab is clicked.
    ''' </summary>
    Public Sub Press(ByVal tab As C1.Win.C1Ribbon.RibbonTab, ByVal button As C1.Win.C1Ribbon.RibbonItem)
        ShowTab(tab)
        Dim shown = Strips(Main).Where(Function(s) s.Visible).SelectMany(Function(s) Items(s.Items)).Where(Function(i) i.Text = button.Text).ToList
        ' Buttons of the same text in one group are shown in the group's order.
        Dim group = tab.Groups.First(Function(g) g.Visible AndAlso AllItems(g.Items).Contains(button))
        Dim twins = AllItems(group.Items).Where(Function(i) i.Text = button.Text).ToList
        shown(twins.IndexOf(button)).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks a tab's header in the ribbon.</summary>
    Private Sub ShowTab(ByVal tab As C1.Win.C1Ribbon.RibbonTab)
        Strips(Main).SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)).First(Function(i) i.Text = tab.Text).PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Function AllItems(ByVal items As C1.Win.C1Ribbon.RibbonItemCollection) As List(Of C1.Win.C1Ribbon.RibbonItem)
        Dim result As New List(Of C1.Win.C1Ribbon.RibbonItem)
        For Each i As C1.Win.C1Ribbon.RibbonItem In items
            result.Add(i)
            If TypeOf i Is C1.Win.C1Ribbon.RibbonMenu Then result.AddRange(AllItems(DirectCast(i, C1.Win.C1Ribbon.RibbonMenu).Items))
        Next
        Return result
    End Function

    Private Shared Function Strips(ByVal c As Control) As IEnumerable(Of ToolStrip)
        Return c.Controls.Cast(Of Control).SelectMany(Function(child) If(TypeOf child Is ToolStrip, {DirectCast(child, ToolStrip)}.Concat(Strips(child)), Strips(child)))
    End Function

    Private Shared Function Items(ByVal collection As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        Return collection.Cast(Of ToolStripItem).SelectMany(Function(i) {i}.Concat(If(TypeOf i Is ToolStripDropDownItem, Items(DirectCast(i, ToolStripDropDownItem).DropDownItems), Enumerable.Empty(Of ToolStripItem))))
    End Function

    ''' <summary>How many message boxes Answering has closed.</summary>
    Public Shared ClosedMessages As Integer

    ''' <summary>
    ''' Runs a job while a timer answers each modal window it opens (message boxes are closed); the
    ''' answer gets each other window once.
    ''' </summary>
    Public Shared Sub Answering(ByVal answer As Action(Of Form), ByVal job As Action)
        ' Windows left over from before the job are not its own.
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim timer As New Timer With {.Interval = 150}
        AddHandler timer.Tick, Sub()
                                   Dim open = Application.OpenForms.Cast(Of Form).Where(Function(w) w.Modal).ToList
                                   For Each f In open
                                       If f.GetType.Name.Contains("MessageBox") Then
                                           If seen.Add(f) Then ClosedMessages += 1
                                           f.Close()
                                       ElseIf f Is open.Last AndAlso seen.Add(f) Then
                                           ' Only the newest window is answered: one with a message box over it is still loading.
                                           answer(f)
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            job()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The text of the PDF printed while a job runs: the answer gets each form the job opens, and
    ''' the print is read from the program's PDF viewer (copied before the form deletes it).
    ''' </summary>
    Public Shared Function PrintedText(ByVal answer As Action(Of Form), ByVal job As Action) As String
        Dim copy As String = Path.GetTempFileName()
        Try
            Answering(Sub(f)
                          If TypeOf f Is PR_PdfView Then
                              File.Copy(DirectCast(f, PR_PdfView).fileName.Replace("\", "/"), copy, True)
                              f.BeginInvoke(Sub() f.Close())
                          Else
                              answer(f)
                          End If
                      End Sub, job)
            Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & copy & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim text = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return text
        Finally
            File.Delete(copy)
        End Try
    End Function

    ''' <summary>The text of the named boxes of a form, as it shows them.</summary>
    Public Shared Function Shown(ByVal form As Form, ByVal ParamArray names() As String) As String()
        Return names.Select(Function(n) Named(form, n).Text).ToArray
    End Function

    ''' <summary>Clicks one of a form's buttons (ActPrint, ActCancel...).</summary>
    Public Shared Sub Click(ByVal form As Form, ByVal button As String)
        DirectCast(Named(form, button), Button).PerformClick()
    End Sub

    Private Shared Function Named(ByVal form As Form, ByVal name As String) As Control
        Return DirectCast(form.GetType.GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).GetValue(form), Control)
    End Function

    ''' <summary>The company's rates and limits of a state for a year, by position, as the state's rates and limits screen saves them.</summary>
    Public Sub AddStateRates(ByVal state As String, ByVal year As Integer, ByVal ParamArray rates() As (Short, Single))
        Using db = Context()
            For Each r In rates
                db.PR_StateTaxes.InsertOnSubmit(New PR_StateTaxes With {.State = state, .Year = year, .PosID = r.Item1, .Rate = r.Item2, .Percent = True, .CreateDate = Date.Today})
            Next
            db.SubmitChanges()
        End Using
    End Sub

    Public Function Context() As MyDatabaseContext
        Return New MyDatabaseContext(ConnectionString)
    End Function

    ''' <summary>An employee of a kind (941, 943...) living and working in a state (postal code).</summary>
    Public Function AddEmployee(ByVal id As String, ByVal lastName As String, ByVal state As String, Optional ByVal type As PR_EmployeeType = PR_EmployeeType._941) As Long
        Using db = Context()
            Dim address As New Main_AddressInfo With {.Address1 = "5 Elm St", .Address2 = "", .City = "Fresno", .State = state, .Zip = "93701"}
            db.Main_AddressInfo.InsertOnSubmit(address)
            db.SubmitChanges()
            Dim emp As New PR_EmployeeInfo With {.EmpID = id, .EmpIDInt = CInt(Val(id)), .LName = lastName, .FName = "Alex", .MInitial = "",
                                                 .SSN = New WELSANOR.MainSecurityManager().StringEncrypt("123-45-6789", Module_MSG.g_MSGText),
                                                 .IdAddress = address.Id, .EmpType = CShort(type), .StateCode = state, .SUICode = state,
                                                 .FWT = True, .FICA = True, .MED = True, .FUTA = True, .SWT = True, .SUI = True, .SDI = True,
                                                 .DateHired = New Date(2020, 1, 6), .FederalMaritalStatus = 1, .StateMaritalStatus = 1, .Field14b_1Code = "", .Field14b_2Code = ""}
            db.PR_EmployeeInfo.InsertOnSubmit(emp)
            db.SubmitChanges()
            Return emp.Id
        End Using
    End Function

    ''' <summary>Twelve monthly checks of one gross with 10% federal, social security and Medicare withheld.</summary>
    Public Sub PayMonthly(ByVal employee As Long, ByVal year As Integer, ByVal gross As Decimal)
        For m = 1 To 12
            AddCheck(employee, New Date(year, m, 15), gross, "CA", (PR_DeductionDefault._FederalWT, gross / 10), (PR_DeductionDefault._SocialSecurity, gross * 0.062D), (PR_DeductionDefault._Medicare, gross * 0.0145D))
        Next
    End Sub

    ''' <summary>
    ''' A payroll check (type 2) of an employee: one regular pay line of the gross, worked in the
    ''' state, and the taxes withheld (deduction description, amount).
    ''' </summary>
    Public Function AddCheck(ByVal employee As Long, ByVal checkDate As Date, ByVal gross As Decimal, ByVal state As String,
                             ByVal ParamArray taxes() As (PR_DeductionDefault, Decimal)) As Long
        Using db = Context()
            Dim net As Decimal = gross - taxes.Sum(Function(t) t.Item2)
            Dim check As New Main_CheckRegister With {.CheckType = 2, .CheckDate = checkDate, .CheckNumber = CStr(1000 + db.Main_CheckRegister.Count),
                                                      .CheckTotalAmount = net, .CheckVoid = False, .IdEmployee = employee,
                                                      .PrBeginPeriodDate = checkDate.AddDays(-13), .PrEndPeriodDate = checkDate}
            db.Main_CheckRegister.InsertOnSubmit(check)
            db.SubmitChanges()
            db.PR_PayInformation.InsertOnSubmit(New PR_PayInformation With {.PostID = check.Id, .IdDescription = 1, .PayType = True, .RegAmount = gross,
                                                                            .TotalAmount = gross, .StateCode = state, .SUICode = state})
            For Each t In taxes
                db.PR_DeductionInformation.InsertOnSubmit(New PR_DeductionInformation With {.PostID = check.Id, .IdDescription = CLng(t.Item1),
                                                                                            .Amount = t.Item2, .StateCode = state})
            Next
            db.SubmitChanges()
            Return check.Id
        End Using
    End Function
End Class
