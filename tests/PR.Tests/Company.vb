Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports C1.Win.C1Ribbon
Imports WindowsApplication_PR

''' <summary>
''' A throw-away company with the payroll program started on it as its start does (the company
''' database made from the data model), and helpers that press the main window's ribbon buttons and
''' answer the modal windows a job opens.
''' </summary>
Public Class Company
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "prj-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly ConnectionString As String = "Data Source=" & Path.Combine(Folder, "CO1", "MyDatabase.sdf")
    Public ReadOnly Main As MainFormPR

    ''' <param name="states">The customer's states, as the screens that pick an employee's state list them.</param>
    Public Sub New(Optional ByVal states As String = "California,New York")
        Main = Module_Start.CreateMainForm({"CO1", ConnectionString, "0", Folder & Path.DirectorySeparatorChar, "2027-12-31",
                                            Utility.g_strMainDefaultAmeVersion, "CUST1", states, "NNNNNNNNNNNNN", "Sample Company", "1"})
        Module_Start.PrepareCompany(Main)
        Main.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Dispose()
        Next
        ' Fonts are let go here, on this thread, not by the finalizer while a later test draws.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Directory.Delete(Folder, True)
    End Sub

    Public Function Context() As MyDatabaseContext
        Return New MyDatabaseContext(ConnectionString)
    End Function

    ''' <summary>The company's own record, as the program that sets up companies keeps it.</summary>
    Public Sub AddBusiness()
        Using db = Context()
            Dim address As New Main_AddressInfo With {.Address1 = "100 Main St", .Address2 = "", .City = "Erie", .State = "PA", .Zip = "16501", .Phone = "(814) 555-0100", .Email = ""}
            db.Main_BusinessInfo.InsertOnSubmit(New Main_BusinessInfo With {.Id = 1, .BusinessID = "CO1", .BusinessName = "Sample Company", .FederalID = "12-3456789",
                                                                             .OwnerName = "Pat Owner", .Main_AddressInfo = address})
            db.SubmitChanges()
        End Using
    End Sub

    ''' <summary>
    ''' Runs a job that ends by showing a PDF in the program's viewer, and returns the text of that
    ''' PDF (copied before the job deletes it); answer handles the job's other windows.
    ''' </summary>
    Public Shared Function PrintedText(ByVal answer As Action(Of Form), ByVal job As Action) As String
        Dim copy As String = Path.GetTempFileName()
        Dim shown As Boolean = False
        Answering(Sub(f)
                      If TypeOf f Is PR_PdfView Then
                          File.Copy(DirectCast(f, PR_PdfView).fileName.Replace("\", "/"), copy, True)
                          shown = True
                          f.Close()
                      Else
                          answer(f)
                      End If
                  End Sub, job)
        Assert.True(shown)
        Try
            Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & copy & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim text = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return text
        Finally
            File.Delete(copy)
        End Try
    End Function

    ''' <summary>The texts a report document holds, its table cells included (" | " between cells), one a line.</summary>
    Public Shared Function DocumentText(ByVal doc As C1.C1Preview.C1PrintDocument) As String
        Dim lines As New List(Of String)
        Dim walk As Action(Of IEnumerable(Of C1.C1Preview.RenderObject)) = Nothing
        walk = Sub(items)
                   For Each o In items
                       If TypeOf o Is C1.C1Preview.RenderText Then lines.Add(DirectCast(o, C1.C1Preview.RenderText).Text)
                       If TypeOf o Is C1.C1Preview.RenderParagraph Then lines.Add(DirectCast(o, C1.C1Preview.RenderParagraph).Text)
                       If TypeOf o Is C1.C1Preview.RenderArea Then walk(DirectCast(o, C1.C1Preview.RenderArea).Children)
                       Dim table = TryCast(o, C1.C1Preview.RenderTable)
                       If table IsNot Nothing Then
                           For r = 0 To table.Rows.Count - 1
                               lines.Add(String.Join(" | ", Enumerable.Range(0, table.Cols.Count).Select(Function(c) table.Cells(r, c).Text)))
                           Next
                       End If
                   Next
               End Sub
        walk(doc.Body.Children)
        Return String.Join(vbLf, lines)
    End Function

    ''' <summary>
    ''' Runs a job that ends in the payroll report viewer and returns the text of the report it
    ''' shows (the viewer is closed); answer handles the job's other windows.
    ''' </summary>
    Public Shared Function ReportText(ByVal answer As Action(Of Form), ByVal job As Action) As String
        Dim text As String = Nothing
        Answering(Sub(f)
                      If TypeOf f Is PR_ReportC1PrintDocument Then
                          If text Is Nothing Then text = DocumentText(DirectCast(f, PR_ReportC1PrintDocument).C1PrintDocument1)
                          f.Close()
                      Else
                          answer(f)
                      End If
                  End Sub, job)
        Assert.NotNull(text)
        Return text
    End Function

    Public Function Checks() As List(Of Main_CheckRegister)
        Using db = Context()
            Return db.Main_CheckRegister.ToList
        End Using
    End Function

    ''' <summary>
    ''' A weekly, single employee as the employee screen saves one (federal, social security,
    ''' Medicare and state income tax; hired this year), paid the pay type "Regular Pay" by the
    ''' hour; the bank account other programs keep and the state's rates for 2026, which the
    ''' entry screens ask for.
    ''' </summary>
    Public Function AddEmployee(ByVal empID As String, ByVal lastName As String, ByVal state As String, ByVal rate As Decimal, ByVal hours As Integer) As Long
        Using db = Context()
            If Not db.Main_CheckingAccounts.Any Then
                db.Main_CheckingAccounts.InsertOnSubmit(New Main_CheckingAccounts With {.BankName = "First Bank", .AccountType = 1, .LastCheckNumber = 1000,
                                                                                          .RoutingNumber = "011000015", .AccountNumber = "987654"})
                db.PR_StateTaxes.InsertOnSubmit(New PR_StateTaxes With {.State = state, .Year = 2026, .PosID = 1, .Rate = 0})
            End If
            Dim address As New Main_AddressInfo With {.Address1 = "1 Main St", .Address2 = "", .City = "Erie", .State = state, .Zip = "16501", .Phone = "", .Email = ""}
            Dim emp As New PR_EmployeeInfo With {.EmpID = empID, .FName = "Ann", .LName = lastName, .MInitial = "", .Main_AddressInfo = address,
                .SSN = New WELSANOR.MainSecurityManager().StringEncrypt("123-456789", Module_MSG.g_MSGText), .EmpType = 0, .PayPeriod = 0,
                .FederalMaritalStatus = 1, .StateMaritalStatus = 1, .FedExempt = 0, .StateExempt = 0, .FWT = True, .FICA = True, .MED = True,
                .SWT = True, .FUTA = True, .SDI = False, .SUI = False, .Local = False, .OLocal = False, .WC = False, .EIC = False,
                .XFWT = False, .XSWT = False, .XLocal = False, .XOLocal = False, .FML = False, .BoxW4Step2 = False, .FWTFixedAmount = 0,
                .FWTType = 0, .FWTValue = 0, .SWTFixedAmount = 0, .SWTType = 0, .SWTValue = 0, .StateCode = state, .StateOtherCode = state,
                .SUICode = state, .DateHired = New Date(2026, 1, 5), .DirectDeposit = False, .Field14b_1Code = "", .Field14b_2Code = "", .CreateDate = Now}
            db.PR_EmployeeInfo.InsertOnSubmit(emp)
            db.SubmitChanges()
            db.PR_EmployeePayDefault.InsertOnSubmit(New PR_EmployeePayDefault With {.EmpID = emp.Id, .PayID = 1, .PayMethod = "0", .Rate = rate,
                                                                                     .RegHours = hours * 60, .OTHours = 0, .DTHours = 0, .DeptID = 1, .CreateDate = Now})
            db.SubmitChanges()
            Return emp.Id
        End Using
    End Function

    ''' <summary>Pays the employee a check of 11 December 2026 by the main window's gross-to-net entry, as the user does.</summary>
    Public Sub PayGrossToNet(ByVal id As Long)
        Dim before = Checks.Count
        Answering(Sub(f)
                      If AnswerYes(f) Then Return
                      If TypeOf f Is PR_GTNEntries AndAlso f.Tag Is Nothing Then
                          f.Tag = "typed"
                          Dim gtn = DirectCast(f, PR_GTNEntries)
                          gtn.C1DateEdit1.Value = New Date(2026, 12, 11)
                          gtn.C1DateEdit2.Value = New Date(2026, 12, 5)
                          gtn.C1DateEdit3.Value = New Date(2026, 12, 11)
                          gtn.C1FlexGrid6(0, 1) = id
                          gtn.ComboBox4.SelectedIndex = 0
                          Later(f, gtn.ActOk)
                      ElseIf TypeOf f Is PR_GTNEntries AndAlso Checks.Count > before Then
                          f.Close()
                      End If
                  End Sub, Sub() Press("ActGTN"))
    End Sub

    ''' <summary>Clicks the main window's ribbon button of this name, as a click on its view does.</summary>
    Public Sub Press(ByVal name As String)
        Dim item = DirectCast(GetType(MainFormPR).GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Main), RibbonItem)
        Assert.True(item.Enabled)
        GetType(RibbonItem).GetMethod("PerformClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(item, Nothing)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs a job while a timer hands each modal window it opens to the answer (a window left open
    ''' is handed over again on the next tick).
    ''' </summary>
    Public Shared Sub Answering(ByVal answer As Action(Of Form), ByVal job As Action)
        Dim timer As New Timer With {.Interval = 150}
        Dim failure As Exception = Nothing
        ' The windows handed over, disposed here once the job is over rather than by the finalizer
        ' (Mono's finalizer lays out a disposed owner and fails at the end of the run).
        Dim seen As New List(Of Form)
        Dim started = Date.Now
        AddHandler timer.Tick, Sub()
                                   Dim windows = Application.OpenForms.Cast(Of Form).Where(Function(w) w.Modal AndAlso w.Visible).ToList
                                   Try
                                       If failure IsNot Nothing OrElse (Date.Now - started).TotalSeconds > 60 Then
                                           If failure Is Nothing Then failure = New TimeoutException(String.Join(", ", windows.Select(AddressOf Describe)))
                                           windows.ForEach(Sub(w) w.Close())
                                           Return
                                       End If
                                       seen.AddRange(windows.Except(seen))
                                       windows.ForEach(answer)
                                   Catch ex As Exception
                                       failure = ex
                                   End Try
                               End Sub
        timer.Start()
        Try
            job()
        Finally
            timer.Stop()
            timer.Dispose()
            For Each w In seen.Where(Function(f) Not f.IsDisposed).Reverse
                w.Dispose()
            Next
        End Try
        If failure IsNot Nothing Then Throw New Exception("while answering: " & failure.Message, failure)
    End Sub

    ''' <summary>A window's kind and title, and the text of a message box.</summary>
    Public Shared Function Describe(ByVal w As Form) As String
        Dim text = w.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return w.GetType.Name & " " & w.Text & If(text Is Nothing, "", ": " & CStr(text.GetValue(w)))
    End Function

    ''' <summary>Clicks a button once the window's current event is over.</summary>
    Public Shared Sub Later(ByVal f As Form, ByVal button As Button)
        f.BeginInvoke(New Action(AddressOf button.PerformClick))
    End Sub

    ''' <summary>Types text into a grid cell through the grid's editor, as the user does (the edit events follow).</summary>
    Public Shared Sub Type(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal row As Integer, ByVal col As Integer, ByVal text As String)
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
        Assert.True(CBool(GetType(C1.Win.C1FlexGrid.C1FlexGrid).GetMethod("StartEditing", flags).Invoke(grid, {row, col, text, False})))
        GetType(C1.Win.C1FlexGrid.C1FlexGrid).GetMethod("FinishEditing", flags).Invoke(grid, {False})
    End Sub

    ''' <summary>Answers Yes to the program's question window.</summary>
    Public Shared Function AnswerYes(ByVal f As Form) As Boolean
        Dim yes As Button
        If f.GetType.Name = "ErrorForm" Then
            yes = f.Controls.Find("ActOK", True).OfType(Of Button).Single
        ElseIf f.GetType.Name = "MessageBoxForm" Then
            yes = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
            If yes Is Nothing Then Return False
        Else
            Return False
        End If
        Later(f, yes)
        Return True
    End Function
End Class
