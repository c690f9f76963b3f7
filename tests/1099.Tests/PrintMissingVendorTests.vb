''' <summary>
''' The 1099 print routines: a ticked return whose vendor record is gone leaves its
''' slot blank, and the returns after it still print.
''' </summary>
<Collection("1099")>
Public Class PrintMissingVendorTests
    Implements IDisposable

    Private ReadOnly co As New Company

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>
    ''' The first return names a vendor id no vendor has (a vendor deleted after its return was
    ''' saved); the grid lists it before Birch's return and ticks it like the others. One row per
    ''' print routine.
    ''' </summary>
    <Theory>
    <InlineData("1098", 2025, "Form 1099-R")>
    <InlineData("1098-E", 2025, "Form 1099-R")>
    <InlineData("1098-E", 2026, "Copy for Participant Copy")>
    <InlineData("1098-T", 2025, "Form 1099-R")>
    <InlineData("1098-T", 2026, "Copy for Participant Copy")>
    <InlineData("1099-A", 2025, "Form 1099-R")>
    <InlineData("1099-B", 2025, "Payer Copy")>
    <InlineData("1099-B", 2026, "Payer Copy")>
    <InlineData("1099-C", 2025, "Form 1099-R")>
    <InlineData("1099-DIV", 2025, "Payer Copy")>
    <InlineData("1099-INT", 2025, "Payer Copy")>
    <InlineData("1099-K", 2026, "For Recipient Corrected")>
    <InlineData("1099-MISC", 2021, "Payer Copy Corrected")>
    <InlineData("1099-MISC", 2024, "Payer Copy")>
    <InlineData("1099-MISC", 2025, "Recipient, Federal Copy")>
    <InlineData("1099-MISC", 2026, "For Recipient")>
    <InlineData("1099-MISC", 2026, "Recipient, Federal Copy")>
    <InlineData("1099-NEC", 2025, "Payer Copy")>
    <InlineData("1099-NEC", 2025, "Recipient, Federal Copy")>
    <InlineData("1099-NEC", 2026, "For Recipient")>
    <InlineData("1099-OID", 2025, "Payer Copy")>
    <InlineData("1099-PATR", 2025, "Form 1099-R")>
    <InlineData("1099-Q", 2021, "For Recipient")>
    <InlineData("1099-Q", 2025, "For Recipient")>
    <InlineData("1099-R", 2025, "Form 1099-R")>
    <InlineData("1099-R", 2026, "Form 1099-R")>
    <InlineData("1099-S", 2024, "For Recipient")>
    <InlineData("1099-S", 2026, "Copy for Participant Copy")>
    <InlineData("1099-SA", 2025, "Form 1099-R")>
    Public Sub AReturnWhoseVendorIsGone_LeavesItsSlotBlank_AndTheNextReturnPrints(ByVal type1099 As String, ByVal year As Integer, ByVal copy As String)
        Utility.g_strYear = year
        Module_1099.AddQuickEntry1099(999999, type1099, "1", 800D)
        Dim birch = co.AddVendor("V200", "Birch Design LLC", type1099, "1", "45-6789012")
        Module_1099.AddQuickEntry1099(birch, type1099, "1", 800D)

        Dim print = Company.Opened(New Form_Print1099)
        print.cmb1099Form.SelectedItem = type1099
        Assert.Equal(2, print.C1FlexGrid1.Rows.Count - 1)
        print.CheckedListBox1.SetItemChecked(print.CheckedListBox1.Items.IndexOf(copy), True)
        Dim messages As Integer = 0
        Dim text As String = Nothing
        Company.Answering(Sub(f)
                              If f.GetType().Name = "MessageBoxForm" Then messages += 1 : f.Close()
                          End Sub, Sub() text = Company.PrintedText(Sub() print.ActPrint.PerformClick()))
        Assert.Equal(0, messages)
        Assert.Contains("Birch Design LLC", text)
    End Sub
End Class
