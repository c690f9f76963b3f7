' Checks the Module_1099 and Module_XML rules the jobs rely on, each against a fresh company.
' These cover the form type and box lists, the field each quick-entry box is stored in, how
' returns are matched by vendor, year and type, the vendor and company detail tables, address and
' zip parsing, and the amount thresholds that the print list and the 1096 apply. Most tests add
' vendors and returns directly through co and Module_1099, then read the stored rows, or the grids
' and boxes the screens fill, back.
Imports System.IO

''' <summary>The rules the 1099 jobs rest on: form types and boxes, the returns' keys, the company and vendor details, the print lists.</summary>
<Collection("1099")>
Public Class RuleTests
    Implements IDisposable

    Private ReadOnly co As New Company

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    <Fact>
    Public Sub TheFormTypeListHoldsTheSeventeenTypesInTheOrderOfThe1096Buttons()
        Dim combo As New ComboBox
        Module_1099.Get1099FormList(combo)
        Assert.Equal({"1098", "1098-E", "1098-T", "1099-A", "1099-B", "1099-C", "1099-DIV", "1099-INT", "1099-K", "1099-MISC",
                      "1099-NEC", "1099-OID", "1099-PATR", "1099-Q", "1099-R", "1099-S", "1099-SA"}, combo.Items.Cast(Of String).ToArray)
    End Sub

    <Fact>
    Public Sub TheNecBoxesChangeWithTheYearsScreen()
        Dim combo As New ComboBox
        Utility.g_strYear = 2026
        ' The box list follows Utility.g_strYear: 2026 gives 1, 2, 3 and 2024 gives 1, 3, 4. The
        ' second assert shows the combo is refilled, not appended to.
        Module_1099.Get1099BoxNumberList(combo, "1099-NEC")
        Assert.Equal({"1", "2", "3"}, combo.Items.Cast(Of String).ToArray)
        Utility.g_strYear = 2024
        Module_1099.Get1099BoxNumberList(combo, "1099-NEC")
        Assert.Equal({"1", "3", "4"}, combo.Items.Cast(Of String).ToArray)
    End Sub

    ''' <summary>
    ''' Each row gives a form type, a box, the Main_1099 property the amount should land in, and
    ''' whether that box also counts as federal withholding; only NEC box 3 does.
    ''' </summary>
    <Theory>
    <InlineData("1099-MISC", "10", "Field11", False)>
    <InlineData("1099-NEC", "3", "Field3", True)>
    <InlineData("1099-INT", "1", "Field3", False)>
    <InlineData("1099-R", "9B", "Field14", False)>
    Public Sub AQuickEntryIsReadBackFromTheBoxItWasWrittenTo(ByVal type1099 As String, ByVal box As String, ByVal field As String, ByVal withholding As Boolean)
        Module_1099.AddQuickEntry1099(co.AddVendor("V100", "Acme", type1099, box), type1099, box, 640.25D)
        Dim row = co.Returns.Single
        ' CallByName reads the property named by the data row at run time, so a box stored in
        ' another field fails here. Get1099BoxValue takes the return id as a string.
        Assert.Equal("640.25", CallByName(row, field, CallType.Get))
        Assert.Equal(640.25D, Module_1099.Get1099BoxValue(CStr(row.Id), box))
        Assert.Equal(If(withholding, 640.25D, 0D), row.FederalAmount.Value)
    End Sub

    <Fact>
    Public Sub AReturnExistsOnlyForTheSameVendorYearAndType()
        Dim vendor = co.AddVendor("V100", "Acme", "1099-NEC", "1")
        Module_1099.AddQuickEntry1099(vendor, "1099-NEC", "1", 10D)
        ' Worked through: the same vendor, type and year give True, another type gives False, and
        ' the same type in 2025 gives False.
        Utility.g_MyVendorID = CStr(vendor)
        Utility.g_My1099Form = "1099-NEC"
        Assert.True(Module_1099.FormAlreadyExists())
        Utility.g_My1099Form = "1099-MISC"
        Assert.False(Module_1099.FormAlreadyExists())
        Utility.g_My1099Form = "1099-NEC"
        Utility.g_strYear = 2025
        Assert.False(Module_1099.FormAlreadyExists())
    End Sub

    <Fact>
    Public Sub ReprocessingRemovesOnlyThatVendorsReturnOfTheTypeAndYear()
        Dim acme = co.AddVendor("V100", "Acme", "1099-NEC", "1")
        Dim birch = co.AddVendor("V200", "Birch", "1099-NEC", "1")
        Module_1099.AddQuickEntry1099(acme, "1099-NEC", "1", 10D)
        Module_1099.AddQuickEntry1099(acme, "1099-MISC", "1", 20D)
        Module_1099.AddQuickEntry1099(birch, "1099-NEC", "1", 30D)
        ' Only the first vendor's NEC return (10) is removed. Its MISC return (20) and the second
        ' vendor's NEC return (30) remain.
        Assert.True(Module_1099.PassProcess1099(acme, "1099-NEC"))
        Assert.Equal({20D, 30D}, co.Returns.Select(Function(r) r.TotalAmount.Value).OrderBy(Function(a) a).ToArray)
    End Sub

    <Fact>
    Public Sub TheVendorsDetailsCarryTheDecryptedFederalIdAndTheVendorsTypeAndBox()
        Utility.g_MyVendorID = CStr(co.AddVendor("V100", "Acme", "1099-MISC", "3"))
        Dim details As New Hashtable
        Module_1099.RetrieveVendorInfomation(details)
        ' The keys are integer positions: for the vendor, 0 id, 1 name, 2 federal id in plain
        ' form, 3 street, 12 form type, 13 box; for the company, 0 federal id, 1 name, 5 city, 7
        ' zip.
        Assert.Equal({"V100", "Acme", "98-7654321", "200 Oak Ave", "1099-MISC", "3"}, {details(0), details(1), details(2), details(3), details(12), details(13)})
        Dim company As New Hashtable
        Module_1099.RetrieveCompanyInfomation(company)
        Assert.Equal({"12-3456789", "Test Company", "Springfield", "62701"}, {company(0), company(1), company(5), company(7)})
    End Sub

    <Fact>
    Public Sub AddressesSplitIntoStreetAndRoom_ZipsKeepTheirPlusFourOnly()
        Dim street As String = Nothing, room As String = Nothing
        ' A room written first on the first line is split off from the street. A blank first line
        ' takes the street from the second, with an empty room.
        Module_1099.RetrieveRoomFromAddressLine(street, room, "Apt 4 100 Main St", "")
        Assert.Equal(("100 Main St", "Apt 4"), (street, room))
        Module_1099.RetrieveRoomFromAddressLine(street, room, "", "200 Oak Ave")
        Assert.Equal(("200 Oak Ave", ""), (street, room))
        ' A zip with a dashed plus-four is kept whole, while nine digits with no dash are cut to
        ' the first five.
        Assert.Equal("62701-1234", Module_1099.RetrieveZipCode("62701-1234"))
        Assert.Equal("62701", Module_1099.RetrieveZipCode("627011234"))
    End Sub

    <Fact>
    Public Sub AnOffsetNameTheFileLacksLeavesTheOffsetsAsTheyWere()
        Dim before = Environment.CurrentDirectory
        ' The test binaries' folder becomes the current directory for the lookup. An unknown form
        ' name leaves the ByRef offsets at the 4 and 5 set before the call.
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Try
            Dim x As Integer = 4, y As Integer = 5
            Module_XML.GetAdjustFormInformation("1099-XYZ", x, y)
            Assert.Equal((4, 5), (x, y))
        Finally
            Environment.CurrentDirectory = before
        End Try
    End Sub

    <Fact>
    Public Sub ThePrintListLeavesOutInterestReturnsOf600OrLess_UnlessAskedFor()
        ' Exactly 600 falls below the limit and 600.01 passes it. CheckBox1 brings back the 600
        ' return.
        Module_1099.AddQuickEntry1099(co.AddVendor("V100", "Acme", "1099-INT", "1"), "1099-INT", "1", 600D)
        Module_1099.AddQuickEntry1099(co.AddVendor("V200", "Birch", "1099-INT", "1"), "1099-INT", "1", 600.01D)
        Dim print = Company.Opened(New Form_Print1099)
        print.cmb1099Form.SelectedItem = "1099-INT"
        Assert.Equal({"Birch"}, Names(print.C1FlexGrid1))
        print.CheckBox1.Checked = True
        Assert.Equal({"Acme", "Birch"}, Names(print.C1FlexGrid1).OrderBy(Function(n) n).ToArray)
    End Sub

    Private Shared Function Names(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid) As String()
        ' Column 5 holds the vendor name in the print grid; data rows start at Rows.Fixed.
        Return Enumerable.Range(grid.Rows.Fixed, grid.Rows.Count - grid.Rows.Fixed).Select(Function(r) CStr(grid(r, 5))).ToArray
    End Function

    <Fact>
    Public Sub The1096CountsOnlyReturnsReaching600_UnlessAllAreAskedFor()
        Module_1099.AddQuickEntry1099(co.AddVendor("V100", "Acme", "1099-NEC", "1"), "1099-NEC", "1", 700D)
        Module_1099.AddQuickEntry1099(co.AddVendor("V200", "Birch", "1099-NEC", "1"), "1099-NEC", "1", 300D)
        Dim form1096 = Company.Opened(New Form_1096_26)
        form1096.RadioButton17.Checked = True
        ' CheckBox1 starts ticked, so both returns count: 2 returns totalling 700 + 300 =
        ' 1,000.00. Unticking it leaves only the 700 return, giving 1 and 700.00.
        Assert.Equal(("2", "1,000.00"), (form1096.TextBox5.Text, form1096.TextBox7.Text))
        form1096.CheckBox1.Checked = False
        Assert.Equal(("1", "700.00"), (form1096.TextBox5.Text, form1096.TextBox7.Text))
    End Sub

    <Fact>
    Public Sub TheEntriesListLeavesOutPayrollReturns()
        Dim vendor = co.AddVendor("V100", "Acme", "1099-NEC", "1")
        Module_1099.AddQuickEntry1099(vendor, "1099-NEC", "1", 10D)
        Module_1099.AddQuickEntry1099(vendor, "1099-MISC", "1", 20D)
        Using db = co.Context()
            ' Marking the MISC return as payroll is what the entries list must leave out.
            db.Main_1099.Single(Function(r) r.Type1099 = "1099-MISC").Payroll = True
            db.SubmitChanges()
        End Using
        ' m_MyForm is set before the form opens, so the list it fills is the entries list. Column
        ' 5 holds the form type.
        Dim entries As New ActivitiesForm With {.m_MyForm = AME_Form._Entries}
        Company.Opened(entries)
        Dim grid = entries.C1FlexGrid
        Assert.Equal({"1099-NEC"}, Enumerable.Range(grid.Rows.Fixed, grid.Rows.Count - grid.Rows.Fixed).Select(Function(r) CStr(grid(r, 5))).ToArray)
    End Sub
End Class
