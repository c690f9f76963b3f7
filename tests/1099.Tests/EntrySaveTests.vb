''' <summary>
''' The 1098/1099 entry screens: a new 2021 MISC entry saved, an amount with a decimal
''' comma saved with its cents, the totals of added and edited MISC entries, and an entry or vendor
''' that fails to load kept from being saved over.
''' </summary>
<Collection("1099")>
Public Class EntrySaveTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh Company is created for each test and deleted again in Dispose.
    ''' </summary>
    Private ReadOnly co As New Company

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>
    ''' This builds a screen from its type name in the program's assembly, so the theories can reach
    ''' each year's screen from a string. An unknown name makes GetType return Nothing, and
    ''' CreateInstance then throws ArgumentNullException.
    ''' </summary>
    Private Shared Function Screen(ByVal name As String) As Form
        Return DirectCast(Activator.CreateInstance(GetType(MainForm1099).Assembly.GetType("WindowsApplication_1099." & name)), Form)
    End Function

    ''' <summary>Presses OK, closing any message it shows.</summary>
    Private Shared Sub Ok(ByVal entry As Form)
        ' The click runs inside Answering, so any modal message raised by OK is closed on the next
        ' 150 ms tick instead of blocking the test. Every modal window is closed, whatever its
        ' kind.
        Company.Answering(Sub(f) f.Close(), Sub() DirectCast(Company.Part(entry, "ActOk"), Button).PerformClick())
    End Sub

    ''' <summary>A new entry of the given form type and year opened on its screen, its first box picked when none is.</summary>
    Private Function NewEntry(ByVal name As String, ByVal year As Integer, ByVal type1099 As String) As Form
        ' The globals are set before Opened shows the screen and pumps its load. The vendor added
        ' here is the one the new entry belongs to.
        Utility.g_strYear = year
        Utility.g_MyVendorID = co.AddVendor("V100", "Acme Consulting LLC", type1099, "1")
        Utility.g_My1099Form = type1099
        Utility.g_blnAddNewInformation = True
        Dim entry = Company.Opened(Screen(name))
        Dim boxes = DirectCast(Company.Part(entry, "cmbBoxNumber"), ComboBox)
        ' A screen that leaves no box selected (SelectedIndex -1) is given its first box. That way
        ' every screen saves against a chosen box.
        If boxes.SelectedIndex < 0 Then boxes.SelectedIndex = 0
        Return entry
    End Function

    <Fact>
    Public Sub Form1099Misc20_ANewEntry_IsSaved()
        Dim entry = NewEntry("Form_1099_MISC_20", 2021, "1099-MISC")
        Company.Part(entry, "txtField1").Text = "100.00"
        Ok(entry)
        ' Only box 1 holds an amount, so the stored total is its 100.
        Assert.Equal(100D, CDec(co.Returns.Single.TotalAmount))
    End Sub

    ''' <summary>
    ''' An amount the box shows with a decimal comma, as Leave writes it under a comma-decimal culture,
    ''' is saved with its cents. The box is the first of the screen's box list (the one a new entry
    ''' selects, or is given); total is what the screen adds into TotalAmount from that box (0 where
    ''' it keeps no total).
    ''' </summary>
    <Theory>
    <InlineData("Form_1098", 2025, "1098", "txtField1", 1234.56)>
    <InlineData("Form_1098_E_26", 2026, "1098-E", "txtField1", 1234.56)>
    <InlineData("Form_1098_T", 2025, "1098-T", "txtField1", 0)>
    <InlineData("Form_1098_T_26", 2026, "1098-T", "txtField1", 0)>
    <InlineData("Form_1099_A", 2025, "1099-A", "txtField2", 0)>
    <InlineData("Form_1099_B_26", 2026, "1099-B", "txtField1d", 1234.56)>
    <InlineData("Form_1099_C", 2025, "1099-C", "txtField2", 1234.56)>
    <InlineData("Form_1099_DIV", 2025, "1099-DIV", "txtField1a", 1234.56)>
    <InlineData("Form_1099_INT", 2025, "1099-INT", "txtField1", 1234.56)>
    <InlineData("Form_1099_K", 2025, "1099-K", "txtField1a", 1234.56)>
    <InlineData("Form_1099_K_26", 2026, "1099-K", "txtField1a", 1234.56)>
    <InlineData("Form_1099_OID", 2025, "1099-OID", "txtField1", 1234.56)>
    <InlineData("Form_1099_MISC_20", 2021, "1099-MISC", "txtField1", 1234.56)>
    <InlineData("Form_1099_MISC_22", 2022, "1099-MISC", "txtField1", 1234.56)>
    <InlineData("Form_1099_MISC_24", 2024, "1099-MISC", "txtField1", 1234.56)>
    <InlineData("Form_1099_MISC_26", 2026, "1099-MISC", "txtField1", 1234.56)>
    <InlineData("Form_1099_NEC", 2020, "1099-NEC", "txtField1", 1234.56)>
    <InlineData("Form_1099_NEC_21", 2021, "1099-NEC", "txtField1", 1234.56)>
    <InlineData("Form_1099_PATR", 2025, "1099-PATR", "txtField1", 1234.56)>
    <InlineData("Form_1099_R", 2025, "1099-R", "txtField1", 1234.56)>
    Public Sub AnAmountWithADecimalComma_IsSavedWithItsCents(ByVal name As String, ByVal year As Integer, ByVal type1099 As String, ByVal box As String, ByVal total As Double)
        ' The thread's culture is kept and put back in Finally. This stops a failure here from
        ' leaving de-DE in place for later tests on the same thread.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Try
            ' de-DE uses a comma as its decimal separator, so "1234,56" is the way this culture
            ' writes 1234.56.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            Dim entry = NewEntry(name, year, type1099)
            Company.Part(entry, box).Text = "1234,56"
            Ok(entry)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        ' The row is read after the culture is restored. For example, 1098-T and 1099-A must store
        ' 1234.56 as the box amount but keep a TotalAmount of 0.
        Dim saved = co.Returns.Single
        Assert.Equal(1234.56D, CDec(saved.VendorBoxAmount))
        Assert.Equal(CDec(total), CDec(saved.TotalAmount))
    End Sub

    <Fact>
    Public Sub Form1099Oid_AnAmountBoxLeft_KeepsItsAmount()
        Dim entry = DirectCast(NewEntry("Form_1099_OID", 2025, "1099-OID"), Form_1099_OID)
        entry.txtField1.Text = "1234.5"
        ' Setting Text does not raise Leave, so the non-public handler is invoked through
        ' reflection. The expected text is 1234.5 formatted as "0.00" in the current culture.
        GetType(Form_1099_OID).GetMethod("TextaAmountBox_Leave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
            .Invoke(entry, {entry.txtField1, EventArgs.Empty})
        Assert.Equal(1234.5D.ToString("0.00"), entry.txtField1.Text)
    End Sub

    <Fact>
    Public Sub Form1099Misc24_ANewEntry_CountsBox14InItsTotal()
        Dim entry = NewEntry("Form_1099_MISC_24", 2024, "1099-MISC")
        Company.Part(entry, "txtField1").Text = "100.00"
        Company.Part(entry, "TextBox1").Text = "500.00"
        Ok(entry)
        ' The total counts both boxes: 100 from txtField1 plus 500 from TextBox1 gives 600.
        Assert.Equal(600D, CDec(co.Returns.Single.TotalAmount))
    End Sub

    <Fact>
    Public Sub Form1099Misc26_AnEditedEntry_StoresItsNewTotal()
        Dim entry = NewEntry("Form_1099_MISC_26", 2026, "1099-MISC")
        Company.Part(entry, "txtField1").Text = "100.00"
        Ok(entry)

        ' The second screen opens on the stored row. Its OK must overwrite the total, giving 300
        ' rather than 100 or 400.
        Utility.g_My1099EntriesID = co.Returns.Single.Id
        Utility.g_blnAddNewInformation = False
        Dim edit = Company.Opened(Screen("Form_1099_MISC_26"))
        Company.Part(edit, "txtField1").Text = "300.00"
        Ok(edit)
        Assert.Equal(300D, CDec(co.Returns.Single.TotalAmount))
    End Sub

    ''' <summary>
    ''' The database cannot be reached while the stored entry opens for editing, and can again when
    ''' OK is pressed: the entry keeps what it stored.
    ''' </summary>
    <Theory>
    <InlineData("Form_1099_MISC_20", 2021, "1099-MISC")>
    <InlineData("Form_1099_MISC_22", 2022, "1099-MISC")>
    <InlineData("Form_1099_MISC_24", 2024, "1099-MISC")>
    <InlineData("Form_1099_MISC_26", 2026, "1099-MISC")>
    <InlineData("Form_1099_NEC_21", 2021, "1099-NEC")>
    <InlineData("Form_1099_NEC_26", 2026, "1099-NEC")>
    <InlineData("Form_1099_PATR", 2025, "1099-PATR")>
    <InlineData("Form_1098", 2025, "1098")>
    <InlineData("Form_1098_E", 2025, "1098-E")>
    <InlineData("Form_1098_E_26", 2026, "1098-E")>
    <InlineData("Form_1098_T", 2025, "1098-T")>
    <InlineData("Form_1098_T_26", 2026, "1098-T")>
    <InlineData("Form_1099_A", 2025, "1099-A")>
    <InlineData("Form_1099_B", 2025, "1099-B")>
    <InlineData("Form_1099_B_26", 2026, "1099-B")>
    <InlineData("Form_1099_C", 2025, "1099-C")>
    <InlineData("Form_1099_DIV", 2025, "1099-DIV")>
    <InlineData("Form_1099_INT", 2025, "1099-INT")>
    <InlineData("Form_1099_K", 2025, "1099-K")>
    <InlineData("Form_1099_K_26", 2026, "1099-K")>
    <InlineData("Form_1099_OID", 2025, "1099-OID")>
    <InlineData("Form_1099_NEC", 2020, "1099-NEC")>
    Public Sub AnEntryThatFailsToLoad_IsNotSavedOver(ByVal name As String, ByVal year As Integer, ByVal type1099 As String)
        Utility.g_strYear = year
        Utility.g_MyVendorID = co.AddVendor("V100", "Acme Consulting LLC", type1099, "1")
        Utility.g_My1099Form = type1099
        ' The stored entry is made directly with AddQuickEntry1099 at 800, so its amount is known
        ' without going through any screen.
        Module_1099.AddQuickEntry1099(CLng(Utility.g_MyVendorID), type1099, "1", 800D)
        Utility.g_My1099EntriesID = co.Returns.Single.Id
        Utility.g_blnAddNewInformation = False

        Dim entry As Form = Nothing
        ' This points the session at a database file in a folder that does not exist, only while
        ' the screen loads. Answering closes the error windows the load raises.
        Utility.g_strConnectionString = "Data Source=" & IO.Path.Combine(co.Folder, "gone", "MyDatabase.sdf")
        Try
            Company.Answering(Sub(f) f.Close(), Sub() entry = Company.Opened(Screen(name)))
        Finally
            ' The real connection is restored before OK, so a save at that point can reach the
            ' stored row. The 800 must survive it.
            Utility.g_strConnectionString = co.ConnectionString
        End Try
        Ok(entry)
        Assert.Equal(800D, CDec(co.Returns.Single.VendorBoxAmount))
    End Sub

    <Fact>
    Public Sub AVendorThatFailsToLoad_IsNotSavedOver()
        ' AddVendor stores the name and a Peoria address. The vendor screen then loads against the
        ' missing database and is saved afterwards.
        Utility.g_MyVendorID = co.AddVendor("V100", "Acme Consulting LLC", "1099-NEC", "1")
        Dim vendor As Form_VendorInfo = Nothing
        Utility.g_strConnectionString = "Data Source=" & IO.Path.Combine(co.Folder, "gone", "MyDatabase.sdf")
        Try
            Company.Answering(Sub(f) f.Close(), Sub() vendor = Company.Opened(New Form_VendorInfo))
        Finally
            Utility.g_strConnectionString = co.ConnectionString
        End Try
        ' OK runs on the vendor screen that failed to load. The stored name and address city must
        ' still be the ones AddVendor wrote.
        Company.Answering(Sub(f) f.Close(), Sub() vendor.ActOk.PerformClick())
        Using db = co.Context()
            Dim stored = db.Main_Vendors.Single
            Assert.Equal("Acme Consulting LLC", stored.VendorName)
            Assert.Equal("Peoria", stored.Main_AddressInfo.City)
        End Using
    End Sub
End Class
