''' <summary>
''' The 1099 screens: the entries list on an empty year, the 1098 state box kept by a
''' saved return, the 1099-B amounts typed under a comma-decimal culture, and the 1096 forms'
''' form-type mark.
''' </summary>
<Collection("1099")>
Public Class FormScreenTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own Company, which Dispose deletes.
    ''' </summary>
    Private ReadOnly co As New Company

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    <Fact>
    Public Sub EntriesListOfAnEmptyYear_OffersNoUpdate_AndIgnoresADoubleClick()
        ' m_MyForm is set before the window loads so it shows the entries list. The new company
        ' has no entries, so Update and Delete must be disabled.
        Dim list As New ActivitiesForm With {.m_MyForm = AME_Form._Entries}
        Company.Opened(list)
        Assert.False(list.ActUpdate.Enabled)
        Assert.False(list.ActDelete.Enabled)
        ' The grid's non-public double-click handler is invoked directly. Any exception it throws
        ' comes back wrapped in TargetInvocationException and fails the test.
        GetType(ActivitiesForm).GetMethod("C1FlexGrid_MouseDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
            .Invoke(list, {list.C1FlexGrid, New MouseEventArgs(MouseButtons.Left, 2, 10, 10, 0)})
    End Sub

    <Fact>
    Public Sub Form1098_AReturnAddedWithTheStateBoxChecked_ReopensWithItChecked()
        Utility.g_MyVendorID = co.AddVendor("V100", "Acme Mortgage", "1098", "1")
        Utility.g_My1099Form = "1098"
        Utility.g_blnAddNewInformation = True
        Dim entry = Company.Opened(New Form_1098)
        entry.txtField1.Text = "4321.00"
        entry.CheckBox1.Checked = True
        entry.ActOk.PerformClick()

        ' A new Form_1098 is opened on the stored row, so the check box state can only come from
        ' what the first OK saved.
        Utility.g_My1099EntriesID = co.Returns.Single.Id
        Utility.g_blnAddNewInformation = False
        Assert.True(Company.Opened(New Form_1098).CheckBox1.Checked)
    End Sub

    <Fact>
    Public Sub Form1099B_AnAmountTypedUnderACommaDecimalCulture_IsSavedAsTyped()
        Utility.g_strYear = 2025
        Utility.g_MyVendorID = co.AddVendor("V100", "Acme Brokers", "1099-B", "1D")
        Utility.g_My1099Form = "1099-B"
        Utility.g_blnAddNewInformation = True
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Try
            ' Both typing and Leave happen under de-DE, where the handler formats 1234 with a
            ' comma decimal.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            Dim entry = Company.Opened(New Form_1099_B)
            entry.txtField1d.Text = "1234"
            GetType(Form_1099_B).GetMethod("TextaAmountBox_Leave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                .Invoke(entry, {entry.txtField1d, EventArgs.Empty})
            entry.ActOk.PerformClick()
            ' The print reads the stored box text back in the same culture.
            Assert.Equal(1234D, Module_PrintForms.ToDecimal(co.Returns.Single.Field6))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        ' TotalAmount is a decimal column, so it is checked after the culture is restored.
        Assert.Equal(1234D, CDec(co.Returns.Single.TotalAmount))
    End Sub

    ''' <summary>The 1098 is a form type none of the 1096 layouts has a box for: its 1096 marks no type.</summary>
    <Theory>
    <InlineData(2021, "Form_1096_20")>
    <InlineData(2024, "Form_1096_23")>
    <InlineData(2026, "Form_1096_26")>
    Public Sub Form1096_ATypeWithNoBoxOnTheLayout_PrintsNoStrayMark(ByVal year As Integer, ByVal screen As String)
        ' The year is set before the chosen 1096 layout opens.
        Utility.g_strYear = year
        Dim form1096 = Company.Opened(DirectCast(Activator.CreateInstance(GetType(MainForm1099).Assembly.GetType("WindowsApplication_1099." & screen)), Form))
        ' Each layout opens with 1098 as its form type, and none of them has a box for it.
        Assert.Equal("1098", DirectCast(Company.Part(form1096, "cmb1099Form"), ComboBox).SelectedItem.ToString)
        ' PrintedText copies the PDF the viewer shows and extracts its text with pdftotext.
        Dim text = Company.PrintedText(Sub() DirectCast(Company.Part(form1096, "ActPrint"), Button).PerformClick())
        Assert.Contains("Test Company", text)
        ' The business name proves the payer record was printed. The pattern matches an X or x
        ' with no letter on either side, that is, a lone mark, and none may appear anywhere in the
        ' text.
        Assert.DoesNotMatch("(?<![A-Za-z])[Xx](?![A-Za-z])", text)
    End Sub
End Class
