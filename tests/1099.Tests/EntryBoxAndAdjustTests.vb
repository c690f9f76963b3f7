''' <summary>
''' The 1099 screens: the 1099-Q box letter changed on an edit, the 1099-R
''' box 2a amount, the quick entry saved twice for a vendor with no stored row, and the adjustment
''' saved with no form chosen.
''' </summary>
<Collection("1099")>
Public Class EntryBoxAndAdjustTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test gets its own Company
    ''' with a fresh temporary database and session globals. Dispose closes that test's windows and
    ''' deletes the folder.
    ''' </summary>
    Private ReadOnly co As New Company

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    <Fact>
    Public Sub Form1099Q_AnEntryEditedToAnotherBoxLetter_IsSavedWithThatLetter()
        ' Company starts the session in 2026. Each test here sets the year it needs before it
        ' opens a window.
        Utility.g_strYear = 2025
        Utility.g_MyVendorID = co.AddVendor("V100", "College Savings Plan", "1099-Q", "G")
        Utility.g_My1099Form = "1099-Q"
        Utility.g_blnAddNewInformation = True
        Dim entry = Company.Opened(New Form_1099_Q_25)
        entry.cmbBoxNumber.SelectedItem = "G"
        entry.txtField2.Text = "500.00"
        entry.ActOk.PerformClick()

        ' The Id of the one row saved by the first OK, together with a cleared add flag, makes the
        ' second Form_1099_Q_25 open on that stored row instead of starting a new entry.
        Utility.g_My1099EntriesID = co.Returns.Single.Id
        Utility.g_blnAddNewInformation = False
        entry = Company.Opened(New Form_1099_Q_25)
        entry.cmbBoxNumber.SelectedItem = "H"
        entry.txtField3.Text = "300.00"
        entry.ActOk.PerformClick()
        ' Single also proves the edit replaced the row rather than adding one. The expected amount
        ' is box H's 300 from txtField3, not the 500 typed for box G.
        Dim saved = co.Returns.Single
        Assert.Equal("H", saved.BoxNumber)
        Assert.Equal(300D, CDec(saved.VendorBoxAmount))
    End Sub

    <Fact>
    Public Sub Form1099R_Box2aChosen_SavesTheBox2aAmount()
        Utility.g_strYear = 2025
        Utility.g_MyVendorID = co.AddVendor("V100", "Acme Pensions", "1099-R", "2A")
        Utility.g_My1099Form = "1099-R"
        Utility.g_blnAddNewInformation = True
        Dim entry = Company.Opened(New Form_1099_R)
        entry.cmbBoxNumber.SelectedItem = "2A"
        entry.txtField1.Text = "900.00"
        entry.txtField2a.Text = "750.00"
        entry.ActOk.PerformClick()
        ' With box 2A chosen, the stored box amount must be the 750 in txtField2a and not the 900
        ' in txtField1.
        Assert.Equal(750D, CDec(co.Returns.Single.VendorBoxAmount))
    End Sub

    <Fact>
    Public Sub QuickEntry_SavedTwiceForAVendorWithNoStoredRow_KeepsOnlyTheLastAmount()
        ' The window is opened before the vendor is added. Both OK clicks then act on the same
        ' window.
        Dim entry = Company.Opened(New Form_QuickEntry1099)
        Utility.g_MyVendorID = co.AddVendor("V100", "Acme Consulting", "1099-MISC", "1")
        entry.cmb1099Form.SelectedItem = "1099-MISC"
        entry.cmbBoxNumber.SelectedItem = "1"
        entry.txtAmount.Text = "100.00"
        entry.ActOk.PerformClick()
        entry.txtAmount.Text = "250.00"
        entry.ActOk.PerformClick()
        ' Single fails if the second OK inserted a second row. The amount must be the later 250,
        ' not the earlier 100 or their sum of 350.
        Assert.Equal(250D, CDec(co.Returns.Single.VendorBoxAmount))
    End Sub

    <Fact>
    Public Sub Adjust_OkWithNoFormChosen_ClosesWithoutAnError()
        ' No form type is chosen before OK. The test passes only if the click raises nothing and
        ' the window ends up hidden.
        Dim adjust = Company.Opened(New Form_Adjust)
        adjust.ActOk.PerformClick()
        Assert.False(adjust.Visible)
    End Sub
End Class
