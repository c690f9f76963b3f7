Imports System.IO

''' <summary>
''' The print routines read the boxes the entry screens write: a return saved through the form
''' type's entry screen of the year prints its amount on the form's page.
''' </summary>
<Collection("1099")>
Public Class PrintTests
    Implements IDisposable

    Private ReadOnly co As New Company

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    <Theory>
    <InlineData("1098", "Form_1098", "txtField1")>
    <InlineData("1098-E", "Form_1098_E_26", "txtField1")>
    <InlineData("1098-T", "Form_1098_T_26", "txtField1")>
    <InlineData("1099-A", "Form_1099_A", "txtField2")>
    <InlineData("1099-B", "Form_1099_B_26", "txtField1d")>
    <InlineData("1099-C", "Form_1099_C", "txtField2")>
    <InlineData("1099-DIV", "Form_1099_DIV", "txtField1a")>
    <InlineData("1099-INT", "Form_1099_INT", "txtField1")>
    <InlineData("1099-K", "Form_1099_K_26", "txtField1a")>
    <InlineData("1099-MISC", "Form_1099_MISC_26", "txtField1")>
    <InlineData("1099-NEC", "Form_1099_NEC_26", "txtField1a")>
    <InlineData("1099-OID", "Form_1099_OID", "txtField1")>
    <InlineData("1099-PATR", "Form_1099_PATR", "txtField1")>
    <InlineData("1099-Q", "Form_1099_Q_25", "txtField1")>
    <InlineData("1099-R", "Form_1099_R_26", "txtField1")>
    <InlineData("1099-S", "Form_1099_S_26", "txtField2a")>
    <InlineData("1099-SA", "Form_1099_SA", "txtField1")>
    Public Sub AReturnSavedByItsEntryScreenPrintsItsAmount(ByVal type1099 As String, ByVal screen As String, ByVal box As String)
        Utility.g_MyVendorID = co.AddVendor("V100", "Acme Consulting LLC", type1099, "1")
        Utility.g_My1099Form = type1099
        Utility.g_blnAddNewInformation = True
        Dim entry = Company.Opened(DirectCast(Activator.CreateInstance(GetType(MainForm1099).Assembly.GetType("WindowsApplication_1099." & screen)), Form))
        Company.Part(entry, box).Text = "4321.00"
        DirectCast(Company.Part(entry, "ActOk"), Button).PerformClick()
        Assert.Single(co.Returns)

        Dim print = Company.Opened(New Form_Print1099)
        print.cmb1099Form.SelectedItem = type1099
        print.CheckedListBox1.SetItemChecked(0, True)
        Dim text = Company.PrintedText(Sub() print.ActPrint.PerformClick())
        Assert.Contains("Acme Consulting LLC", text)
        Assert.Matches("4,?321", text)
    End Sub

    ''' <summary>
    ''' Birch's return is stored first, so its id is Acme's vendor id: the copy prints the payee
    ''' its return names (VendorID), with that payee's TIN, and no other vendor.
    ''' </summary>
    Private Function PrintedCopyOfBirch(ByVal type1099 As String, ByVal box As String, ByVal year As Integer, ByVal copy As String) As String
        Utility.g_strYear = year
        Dim acme = co.AddVendor("V100", "Acme Consulting LLC", "1099-NEC", "1")
        Dim birch = co.AddVendor("V200", "Birch Design LLC", type1099, box, "45-6789012")
        Module_1099.AddQuickEntry1099(birch, type1099, box, 800D)
        Module_1099.AddQuickEntry1099(acme, "1099-NEC", "1", 2400.5D)
        Dim print = Company.Opened(New Form_Print1099)
        print.cmb1099Form.SelectedItem = type1099
        print.CheckedListBox1.SetItemChecked(print.CheckedListBox1.Items.IndexOf(copy), True)
        Dim messages As Integer = 0
        Dim text As String = Nothing
        ' A failed print shows a message box; it is answered so that the test fails rather than waits.
        Company.Answering(Sub(f)
                              If f.GetType().Name = "MessageBoxForm" Then messages += 1 : f.Close()
                          End Sub, Sub() text = Company.PrintedText(Sub() print.ActPrint.PerformClick()))
        Assert.Equal(0, messages)
        Assert.Contains("Birch Design LLC", text)
        Assert.Contains("45-6789012", text)
        Assert.DoesNotContain("Acme", text)
        Return text
    End Function

    <Theory>
    <InlineData("1099-MISC", "3", "For Recipient")>
    <InlineData("1099-MISC", "3", "Recipient, Federal Copy")>
    <InlineData("1099-DIV", "1A", "For Recipient")>
    Public Sub EachCopyPrintsItsOwnPayeeTinAndAmount(ByVal type1099 As String, ByVal box As String, ByVal copy As String)
        Assert.Contains("800.00", PrintedCopyOfBirch(type1099, box, 2026, copy))
    End Sub

    ''' <summary>The 1099-S and 1098-T layouts before 2026 find the payee the same way.</summary>
    <Theory>
    <InlineData("1099-S")>
    <InlineData("1098-T")>
    Public Sub EarlierLayoutsPrintTheReturnsOwnPayee(ByVal type1099 As String)
        PrintedCopyOfBirch(type1099, "1", 2024, "For Recipient")
    End Sub
End Class
