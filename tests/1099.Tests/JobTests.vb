' Drives each job of the 1099 program through its main window, much as a user would, on a fresh
' company for each test. The constructor builds and shows the main form from positional start
' arguments. Press clicks a ribbon or menu item by its caption, found by walking every ToolStrip
' under the window recursively. The handlers passed to Company.Answering react to each form they
' receive, and Later defers clicks through BeginInvoke so that a form has finished appearing
' before it is driven. Results are read back from the company database through co, or from the
' text of the printed output.
Imports System.IO
Imports C1.Win.C1FlexGrid

''' <summary>
''' Each job of the 1099 program once, started from its main window as the start opens it, on a
''' throw-away company: typed input in, the company database or the printed PDF read back.
''' </summary>
<Collection("1099")>
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' Field initialisers run before the constructor body, so the company folder and connection
    ''' string already exist when CreateMainForm receives them.
    ''' </summary>
    Private ReadOnly co As New Company
    Private ReadOnly main As MainForm1099

    Public Sub New()
        ' The start values are read by position, so their order must stay as it is. The first test
        ' checks that the first value names the database subfolder, and that the company name and
        ' id appear in the ribbon label.
        main = Module_Start.CreateMainForm({"C01", co.ConnectionString, "0", co.Folder & Path.DirectorySeparatorChar, "2027-12-31", "AME1099", "CUST1", "Test Company", "1"})
        main.Show()
        ' DoEvents lets the shown form process its pending messages before any test presses a
        ' button.
        Application.DoEvents()
        ' The image path is built from the test binaries' folder with forward slashes and relative
        ' segments, and is used exactly as written.
        Utility.g_strReportingImagePath = AppDomain.CurrentDomain.BaseDirectory & "/../../Reporting/"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>Clicks the main window's ribbon button (or menu item) that shows this text.</summary>
    Private Sub Press(ByVal text As String)
        ' The caption must match exactly, and only Available items count, so a hidden item with
        ' the same text is skipped. First throws when nothing matches, which fails the test at
        ' once instead of letting it hang.
        Dim item = Strips(main).SelectMany(Function(s) Items(s.Items)).First(Function(i) i.Text = text AndAlso i.Available)
        item.PerformClick()
        ' Pumping messages after the click lets a form opened by the job be shown before the
        ' caller looks for it in OpenForms.
        Application.DoEvents()
    End Sub

    Private Shared Function Strips(ByVal c As Control) As IEnumerable(Of ToolStrip)
        ' The search is depth-first over the control tree. A ToolStrip is yielded ahead of any
        ' strips nested inside it, and other controls are only searched through, never yielded.
        Return c.Controls.Cast(Of Control).SelectMany(Function(child) If(TypeOf child Is ToolStrip, {DirectCast(child, ToolStrip)}.Concat(Strips(child)), Strips(child)))
    End Function

    Private Shared Function Items(ByVal collection As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        ' Each item comes before its drop-down children, and the recursion reaches any depth, so
        ' entries nested in ribbon groups or submenus can still be pressed.
        Return collection.Cast(Of ToolStripItem).SelectMany(Function(i) {i}.Concat(If(TypeOf i Is ToolStripDropDownItem, Items(DirectCast(i, ToolStripDropDownItem).DropDownItems), Enumerable.Empty(Of ToolStripItem))))
    End Function

    Private Shared Sub Later(ByVal f As Form, ByVal action As Action)
        ' BeginInvoke queues the action on the form's message loop instead of running it inside
        ' the handler. The click therefore happens after the handler returns and the form has
        ' finished showing.
        f.BeginInvoke(action)
    End Sub

    <Fact>
    Public Sub Start_OpensTheMainWindowOnTheCompanyDatabase_WithTheLatestYearTheLicenceAllows()
        Assert.True(File.Exists(Path.Combine(co.Folder, "C01", "MyDatabase.sdf")))
        Assert.True(main.Visible)
        Assert.Equal("AME 1099", main.Text)
        ' The expected label is the company name, then " ID: ", then the id, with a trailing
        ' space.
        Assert.Equal("Test Company ID: C01 ", main.RibbonLabel2.Text)
        Assert.Equal(2026, Utility.g_strYear)
    End Sub

    <Fact>
    Public Sub Vendors_AddThenEdit_KeepsTheFederalIdEncryptedAndShowsItDecrypted()
        Dim shownId As String = Nothing
        Dim listed As New List(Of String)
        Dim stepNo As Integer = 0
        ' stepNo runs a fixed script: the list opens and Add is clicked (0 to 1), the new vendor
        ' is filled in (1 to 2), the list comes back and is read (2 to 3), the vendor is edited (3
        ' to 4), and the list is closed. Each branch checks the step as well as the form type,
        ' because the same list form appears three times.
        Company.Answering(Sub(f)
                              If TypeOf f Is ActivitiesForm AndAlso stepNo = 0 Then
                                  stepNo = 1
                                  Later(f, Sub() DirectCast(f, ActivitiesForm).ActAdd.PerformClick())
                              ElseIf TypeOf f Is Form_VendorInfo AndAlso stepNo = 1 Then
                                  stepNo = 2
                                  Dim v = DirectCast(f, Form_VendorInfo)
                                  v.txtID.Text = "V200"
                                  v.txtName.Text = "Birch Design LLC"
                                  v.txtFederalID.Text = "45-6789012"
                                  v.txtStreet1.Text = "9 Elm St"
                                  v.txtCity.Text = "Peoria"
                                  v.cmbState.SelectedItem = "IL"
                                  v.cmb1099.SelectedItem = "1099-MISC"
                                  v.cmbBoxNumber.SelectedItem = "3"
                                  Later(f, Sub() v.ActOk.PerformClick())
                              ElseIf TypeOf f Is ActivitiesForm AndAlso stepNo = 2 Then
                                  stepNo = 3
                                  Dim grid = DirectCast(f, ActivitiesForm).C1FlexGrid
                                  ' The data rows start at Rows.Fixed; column 3 is the column the
                                  ' assert compares with the vendor name.
                                  For r = grid.Rows.Fixed To grid.Rows.Count - 1
                                      listed.Add(CStr(grid(r, 3)))
                                  Next
                                  ' The first data row is selected and the global vendor id is
                                  ' cleared, so the id left behind by the add step is not what
                                  ' opens the vendor screen.
                                  grid.Row = grid.Rows.Fixed
                                  Utility.g_MyVendorID = Nothing
                                  Later(f, Sub() UpdateByDoubleClick(DirectCast(f, ActivitiesForm)))
                              ElseIf TypeOf f Is Form_VendorInfo AndAlso stepNo = 3 Then
                                  stepNo = 4
                                  Dim v = DirectCast(f, Form_VendorInfo)
                                  ' The screen must show the federal id in plain form, although
                                  ' the stored value is encrypted, as the asserts below check.
                                  shownId = v.txtFederalID.Text
                                  v.txtName.Text = "Birch Design Inc"
                                  Later(f, Sub() v.ActOk.PerformClick())
                              ElseIf TypeOf f Is ActivitiesForm AndAlso stepNo = 4 Then
                                  f.Close()
                              End If
                          End Sub, Sub() Press("Vendors"))

        Assert.Equal({"Birch Design LLC"}, listed)
        Assert.Equal("45-6789012", shownId)
        Using db = co.Context()
            Dim vendor = db.Main_Vendors.Single
            Assert.Equal("Birch Design Inc", vendor.VendorName)
            Assert.Equal("1099-MISC", vendor.Type1099)
            Assert.Equal("3", vendor.BoxNumber1099)
            ' The stored id differs from the typed one, yet it decrypts back to the typed one with
            ' MainSecurityManager and the key held in Module_MSG. So the text is encrypted on save
            ' and decrypted again when the screen loads.
            Assert.NotEqual("45-6789012", vendor.FederalID)
            Assert.Equal("45-6789012", New WELSANOR.MainSecurityManager().StringDecrypt(vendor.FederalID, Module_MSG.g_MSGText))
            Assert.Equal("9 Elm St", vendor.Main_AddressInfo.Address1)
        End Using
    End Sub

    ''' <summary>The vendor list's update button stays off; a double-click on the row opens the vendor.</summary>
    Private Shared Sub UpdateByDoubleClick(ByVal frm As ActivitiesForm)
        ' If the vendor screen is already open, no second double-click is raised.
        If Application.OpenForms.OfType(Of Form_VendorInfo).Any Then Return
        ' OnMouseDoubleClick is protected on Control, so reflection raises the grid's double-click
        ' directly: left button, two clicks, at a point inside the grid.
        Dim raise = GetType(Control).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        raise.Invoke(frm.C1FlexGrid, {New MouseEventArgs(MouseButtons.Left, 2, 10, 30, 0)})
    End Sub

    <Fact>
    Public Sub QuickEntry_StoresTheBoxAmountInTheFieldTheFormsEntryScreenUses()
        co.AddVendor("V100", "Acme Consulting LLC", "1099-MISC", "1")
        Press("Quick 1099 Entry")
        Application.DoEvents()
        Dim quick = Application.OpenForms.OfType(Of Form_QuickEntry1099).Single
        ' Moving the focus into the combo and then to the amount, followed by DoEvents, lets the
        ' screen react to the chosen vendor. The asserts then expect the vendor's form type and
        ' box.
        quick.C1Combo1.Focus()
        quick.C1Combo1.SelectedIndex = 0
        quick.txtAmount.Focus()
        Application.DoEvents()
        Assert.Equal("1099-MISC", quick.cmb1099Form.Text)
        Assert.Equal("1", quick.cmbBoxNumber.Text)
        quick.txtAmount.Text = "2400.50"
        quick.ActOk.PerformClick()

        Dim row = co.Returns.Single
        Assert.Equal("1099-MISC", row.Type1099)
        Assert.Equal("1", row.BoxNumber)
        ' The typed amount is kept twice: as text in Field2, and as a number in TotalAmount.
        ' Typing 2400.50 gives the text "2400.50" and the decimal 2400.5.
        Assert.Equal("2400.50", row.Field2)
        Assert.Equal(2400.5D, row.TotalAmount.Value)
        Assert.Equal(2026, row.Year)
    End Sub

    <Fact>
    Public Sub Entries_ListsTheYearsReturns_AndDeletesTheChosenOneAfterTwoConfirmations()
        Dim vendor = co.AddVendor("V100", "Acme Consulting LLC", "1099-NEC", "1")
        ' The year is set before the returns are added, and both returns are stored under it.
        Utility.g_strYear = 2026
        Module_1099.AddQuickEntry1099(vendor, "1099-NEC", "1", 900D)
        Module_1099.AddQuickEntry1099(vendor, "1099-MISC", "2", 80D)
        Press("Entries")
        Application.DoEvents()
        Dim entries = Application.OpenForms.OfType(Of ActivitiesForm).Single
        Dim grid = entries.C1FlexGrid
        ' Two data rows are expected, with the MISC return first. Column 5 holds the form type.
        Assert.Equal(2, grid.Rows.Count - grid.Rows.Fixed)
        Assert.Equal("1099-MISC", grid(grid.Rows.Fixed, 5))
        grid.Row = grid.Rows.Fixed

        Dim asked As Integer = 0
        Company.Answering(Sub(f)
                              ' Every ErrorForm is answered Yes. Exactly two are expected before
                              ' the chosen return is gone from both the table and the grid.
                              If TypeOf f Is ErrorForm Then asked += 1 : f.DialogResult = DialogResult.Yes
                          End Sub, Sub() entries.ActDelete.PerformClick())

        Assert.Equal(2, asked)
        Assert.Equal({"1099-NEC"}, co.Returns.Select(Function(r) r.Type1099).ToArray)
        Assert.Equal(1, grid.Rows.Count - grid.Rows.Fixed)
    End Sub

    <Fact>
    Public Sub EntriesReport_ListsEachReturnsVendorAddressAndItsAmountUnderItsFormsColumn()
        Module_1099.AddQuickEntry1099(co.AddVendor("V100", "Acme Consulting LLC", "1099-NEC", "1"), "1099-NEC", "1", 2400.5D)
        Module_1099.AddQuickEntry1099(co.AddVendor("V200", "Birch Design LLC", "1099-MISC", "3"), "1099-MISC", "3", 800D)
        Press("Entries")
        Dim entries = Application.OpenForms.OfType(Of ActivitiesForm).Single
        Dim rows As New List(Of String)
        Company.Answering(Sub(f)
                              ' Only the report preview is handled. Its document sits behind a
                              ' non-public property read by reflection, and the first table inside
                              ' the single render area holds the rows, with row 0 as the header.
                              If Not TypeOf f Is Module1099_ReportC1PrintDocument Then Return
                              Dim doc = DirectCast(f.GetType().GetProperty("C1PrintDocument1", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), C1.C1Preview.C1PrintDocument)
                              Dim table = doc.Body.Children.OfType(Of C1.C1Preview.RenderArea).Single.Children.OfType(Of C1.C1Preview.RenderTable).First
                              For r = 1 To table.Rows.Count - 1
                                  ' Each row is joined from six cells: vendor id, name, address,
                                  ' box, then one amount column per form type. The regexes below
                                  ' show the NEC amount in column 4 and the MISC amount in column
                                  ' 5, with the other column empty. \D* allows non-digit text,
                                  ' such as a currency sign, before an amount.
                                  rows.Add(String.Join("|", Enumerable.Range(0, 6).Select(Function(c) table.Cells(r, c).Text)))
                              Next
                              f.Close()
                          End Sub, Sub() entries.ActPrint.PerformClick())

        ' The grid lists the MISC return first (by form type); the address is the vendor's street.
        Assert.Equal(2, rows.Count)
        ' Both rows carry "200 Oak Ave", the street the vendors receive from AddVendor, as
        ' RuleTests also shows.
        Assert.Matches("^V200\|Birch Design LLC\|200 Oak Ave\|3\|\|\D*800\.00$", rows(0))
        Assert.Matches("^V100\|Acme Consulting LLC\|200 Oak Ave\|1\|\D*2,400\.50\|$", rows(1))
    End Sub

    <Fact>
    Public Sub NewReturn_TheNecEntryScreenSavesItsBoxesIntoTheFieldsTheE_FileAndPrintRead()
        ' The vendor id, the form type, the add-new flag and an empty entry id, all set before the
        ' screen opens, make it open as a new return for that vendor.
        Utility.g_MyVendorID = co.AddVendor("V100", "Acme Consulting LLC", "1099-NEC", "1")
        Utility.g_My1099Form = "1099-NEC"
        Utility.g_blnAddNewInformation = True
        Utility.g_My1099EntriesID = Nothing
        Dim screen = Company.Opened(New Form_1099_NEC_26)
        Assert.Equal("Acme Consulting LLC", screen.txtVendorName.Text)
        Assert.Equal("98-7654321", screen.txtVendorTIN.Text)
        screen.txtField1a.Text = "1,500.00"
        screen.txtField4.Text = "150.00"
        screen.txtField5_1.Text = "30.00"
        screen.ActOk.PerformClick()

        Dim row = co.Returns.Single
        ' Box 1a lands in Field2, box 4 in Field3, and box 5 in Field5, each as the typed text
        ' with its thousands separator. The numeric columns hold the parsed values: "1,500.00"
        ' becomes 1500 in both TotalAmount and VendorBoxAmount, and box 4's 150 becomes
        ' FederalAmount.
        Assert.Equal(("1099-NEC", "1,500.00", "150.00", "30.00"), (row.Type1099, row.Field2, row.Field3, row.Field5))
        Assert.Equal(1500D, row.TotalAmount.Value)
        Assert.Equal(150D, row.FederalAmount.Value)
        Assert.Equal(1500D, row.VendorBoxAmount.Value)
    End Sub

    <Fact>
    Public Sub ProcessFromGeneralLedger_AddsTheVendorsYearOnTheTickedAccounts()
        Dim vendor = co.AddVendor("V100", "Acme Consulting LLC", "1099-NEC", "1")
        Using db = co.Context()
            Dim fees As New GL_ChartOfAccounts With {.IdGroup = 3, .AccountNumber = 6100, .AccountName = "Consulting Fees"}
            Dim rent As New GL_ChartOfAccounts With {.IdGroup = 3, .AccountNumber = 6200, .AccountName = "Rent"}
            db.GL_ChartOfAccounts.InsertAllOnSubmit({fees, rent})
            db.SubmitChanges()
            ' Four ledger lines: 4000 debit and 300 credit on the fees account in the current
            ' year, 700 on rent, and 999 on fees in the year before. SubmitChanges after each
            ' ledger gives it an Id before its detail row refers to it.
            For Each entry In {(New Date(2026, 3, 10), fees.Id, 4000D, False), (New Date(2026, 7, 1), fees.Id, 300D, True),
                               (New Date(2026, 7, 1), rent.Id, 700D, False), (New Date(2025, 12, 1), fees.Id, 999D, False)}
                Dim ledger As New GL_Ledger With {.EntryDate = entry.Item1, .IdVendor = vendor}
                db.GL_Ledger.InsertOnSubmit(ledger)
                db.SubmitChanges()
                db.GL_LedgerDetails.InsertOnSubmit(New GL_LedgerDetails With {.IdLedger = ledger.Id, .IdAccount = entry.Item2, .Amount = entry.Item3, .Credit = entry.Item4})
            Next
            db.SubmitChanges()
        End Using

        Company.Answering(Sub(f)
                              If TypeOf f Is Form_ProcessFromGL Then
                                  Dim frm = DirectCast(f, Form_ProcessFromGL)
                                  ' Column 3 holds the account name and column 1 the tick. Ticking
                                  ' only an unticked fees row keeps the handler from ticking and
                                  ' pressing Ok a second time. Worked through: only ticked fees
                                  ' lines of the current year count, 4000 minus the 300 credit,
                                  ' giving 3700; the rent line and the 999 line are left out.
                                  If CStr(frm.C1FlexGrid(frm.C1FlexGrid.Rows.Fixed, 3)) = "Consulting Fees" AndAlso Not CBool(frm.C1FlexGrid(frm.C1FlexGrid.Rows.Fixed, 1)) Then
                                      frm.C1FlexGrid(frm.C1FlexGrid.Rows.Fixed, 1) = True
                                      Later(f, Sub() frm.ActOk.PerformClick())
                                  End If
                              ElseIf TypeOf f Is ErrorForm Then
                                  f.Close()
                              End If
                          End Sub, Sub() Press("Process Documents from General Ledger"))

        Dim row = co.Returns.Single
        Assert.Equal(("1099-NEC", "1", "3700.00"), (row.Type1099, row.BoxNumber, row.Field2))
        Assert.Equal(3700D, row.TotalAmount.Value)
    End Sub

    <Fact>
    Public Sub Print1099_WritesEachTickedReturnOntoTheChosenCopy()
        Dim vendor = co.AddVendor("V100", "Acme Consulting LLC", "1099-NEC", "1")
        Module_1099.AddQuickEntry1099(vendor, "1099-NEC", "1", 12500.5D)
        ' PrintedText wraps the whole job so that the produced document's text can be returned.
        ' The handler acts only while no copy is ticked, so once it has ticked a copy, later calls
        ' do nothing.
        Dim text = Company.PrintedText(Sub()
                                           Company.Answering(Sub(f)
                                                                 Dim frm = TryCast(f, Form_Print1099)
                                                                 If frm Is Nothing OrElse frm.CheckedListBox1.CheckedItems.Count > 0 Then Return
                                                                 frm.cmb1099Form.SelectedItem = "1099-NEC"
                                                                 ' The copy is located by its caption, so the order
                                                                 ' of the list does not matter.
                                                                 frm.CheckedListBox1.SetItemChecked(frm.CheckedListBox1.Items.IndexOf("For Recipient"), True)
                                                                 Later(f, Sub()
                                                                              frm.ActPrint.PerformClick()
                                                                              frm.Close()
                                                                          End Sub)
                                                             End Sub, Sub() Press("1099"))
                                       End Sub)
        Assert.Contains("Acme Consulting LLC", text)
        Assert.Contains("12500.50", text)
        Assert.Contains("98-7654321", text)
        Assert.Contains("12-3456789", text)
        Assert.Contains("Test Company", text)
        ' The temporary PDF in the company folder must not remain after printing.
        Assert.False(File.Exists(Path.Combine(co.Folder, "C01", "1099Temp.pdf")))
    End Sub
    ''' <summary>
    ''' Each row pairs a form type with the name of the non-public Module_1099 routine that the test
    ''' invokes to show its entry screen.
    ''' </summary>
    <Theory>
    <InlineData("1098", "Show_1098")>
    <InlineData("1098-E", "Show_1098_E_26")>
    <InlineData("1098-T", "Show_1098_T_26")>
    <InlineData("1099-A", "Show_1099_A")>
    <InlineData("1099-B", "Show_1099_B_26")>
    <InlineData("1099-C", "Show_1099_C")>
    <InlineData("1099-DIV", "Show_1099_DIV")>
    <InlineData("1099-INT", "Show_1099_INT")>
    <InlineData("1099-K", "Show_1099_K_26")>
    <InlineData("1099-MISC", "Show_1099_MISC_26")>
    <InlineData("1099-NEC", "Show_1099_NEC_26")>
    <InlineData("1099-OID", "Show_1099_OID")>
    <InlineData("1099-PATR", "Show_1099_PATR")>
    <InlineData("1099-Q", "Show_1099_Q_25")>
    <InlineData("1099-R", "Show_1099_R_26")>
    <InlineData("1099-S", "Show_1099_S_26")>
    <InlineData("1099-SA", "Show_1099_SA")>
    Public Sub NewReturn_EachFormTypesEntryScreenOfTheYearSavesAReturnOfItsType(ByVal type1099 As String, ByVal show As String)
        Utility.g_MyVendorID = co.AddVendor("V100", "Acme Consulting LLC", type1099, "1")
        Utility.g_My1099Form = type1099
        Utility.g_blnAddNewInformation = True
        Dim messages As New List(Of String)
        Company.Answering(Sub(f)
                              ' Entry screens are told apart by having an ActOk property, matched
                              ' ignoring case. Any form without one is recorded and closed, so any
                              ' message fails the test.
                              Dim ok = f.GetType().GetProperty("ActOk", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.IgnoreCase)
                              If ok Is Nothing Then
                                  messages.Add(f.Text)
                                  f.Close()
                              ElseIf Not f.IsDisposed Then
                                  Later(f, Sub() DirectCast(Company.Part(f, "ActOk"), Button).PerformClick())
                              End If
                          End Sub, Sub() GetType(MainForm1099).Assembly.GetType("WindowsApplication_1099.Module_1099").GetMethod(show, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, Nothing))
        Assert.Empty(messages)
        Assert.Equal({type1099}, co.Returns.Select(Function(r) r.Type1099).ToArray)
    End Sub

    <Fact>
    Public Sub Print1096_SumsTheYearsReturnsOfTheChosenTypeOntoTheForm()
        Dim vendor = co.AddVendor("V100", "Acme Consulting LLC", "1099-NEC", "1")
        Module_1099.AddQuickEntry1099(vendor, "1099-NEC", "1", 12500.5D)
        Module_1099.AddQuickEntry1099(co.AddVendor("V200", "Birch Design LLC", "1099-NEC", "1"), "1099-NEC", "1", 700D)
        Module_1099.AddQuickEntry1099(vendor, "1099-MISC", "1", 55D)
        Dim text = Company.PrintedText(Sub()
                                           Company.Answering(Sub(f)
                                                                 Dim frm = TryCast(f, Form_1096_26)
                                                                 ' Returning once RadioButton17 is checked keeps the
                                                                 ' form from being printed twice.
                                                                 If frm Is Nothing OrElse frm.RadioButton17.Checked Then Return
                                                                 frm.RadioButton17.Checked = True
                                                                 Later(f, Sub()
                                                                              frm.ActPrint.PerformClick()
                                                                              frm.Close()
                                                                          End Sub)
                                                             End Sub, Sub() Press("1096"))
                                       End Sub)
        Assert.Contains("Test Company", text)
        Assert.Contains("12-3456789", text)
        ' The two NEC returns are counted: 12500.50 + 700 = 13,200.50, printed with a thousands
        ' separator. The 55 MISC return is not part of this sum. A standalone 2 must be followed
        ' by 0.00.
        Assert.Matches("\b2\b\s+0\.00", text)
        Assert.Contains("13,200.50", text)
    End Sub

    <Fact>
    Public Sub Adjustment_KeepsTheOffsetsUnderTheNameThePrintCodeReads()
        ' The offsets file is copied into a work folder that becomes the current directory, so the
        ' adjustment saved by the form and read back by GetAdjustFormInformation uses the copy,
        ' not the file beside the test binaries.
        Dim work = Path.Combine(co.Folder, "work")
        Directory.CreateDirectory(work)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CreditsUpdate.xml"), Path.Combine(work, "CreditsUpdate.xml"))
        Dim before = Environment.CurrentDirectory
        Environment.CurrentDirectory = work
        Try
            Company.Answering(Sub(f)
                                  Dim frm = TryCast(f, Form_Adjust)
                                  ' Returning once the value is 7 makes the handler fill in and
                                  ' submit the form only once.
                                  If frm Is Nothing OrElse frm.NumericUpDown1.Value = 7 Then Return
                                  frm.cmb1099Form.SelectedItem = "1099-NEC"
                                  frm.NumericUpDown1.Value = 7
                                  frm.NumericUpDown2.Value = 3
                                  Later(f, Sub() frm.ActOk.PerformClick())
                              End Sub, Sub() Press("Adjustment"))
            Dim x, y As Integer
            Module_XML.GetAdjustFormInformation("1099-NEC", x, y)
            Assert.Equal((7, 3), (x, y))
        Finally
            ' The current directory is shared by the whole process, so it is restored even when an
            ' assert fails.
            Environment.CurrentDirectory = before
        End Try
    End Sub

End Class
