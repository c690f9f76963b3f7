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
End Class
