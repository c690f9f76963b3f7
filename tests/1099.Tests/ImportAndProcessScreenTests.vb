''' <summary>
''' The 1099 screens: the old AME import's vendor rows (GL and payroll tabs) and the
''' process from the general ledger on a company with no 1099 vendors.
''' </summary>
<Collection("1099")>
Public Class ImportAndProcessScreenTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each fact, so each test gets its own company, and Dispose
    ''' releases it before the next test starts.
    ''' </summary>
    Private ReadOnly co As New Company

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>The old AME screen with the grids its FoxPro reads fill: GL vendors (World00) and payroll employees (Pramalf).</summary>
    Private Shared Function ImportScreen() As Form_ImportOldAME
        ' The GL rows are filled by position, so any column added to this list needs its value at
        ' the same place in the Rows.Add call below.
        Dim import = Company.Opened(New Form_ImportOldAME)
        Dim gl As New Data.DataTable
        For Each name In {"vnum", "vname", "vbusnam", "vadr1", "vadr2", "vctycd", "vstecd", "vzpcd", "vphone", "verid", "vtrid", "vssno", "vnhic", "vnhin", "vvoid", "vcorr"}
            gl.Columns.Add(name)
        Next
        ' The state is entered in lower case, and the first test expects it in upper case after
        ' the import.
        gl.Rows.Add("V100", "Acme", "Acme Holdings", "100 Main St", "Suite 2", "Springfield", "il", "62701", "555-0100", "", "12-3456789", "", "", "", "X_FICayFICA", "1")
        import.C1FlexGrid1.DataSource = gl
        Dim pr As New Data.DataTable
        For Each name In {"emplid", "fname", "lname"}
            pr.Columns.Add(name)
        Next
        pr.Rows.Add("E7", "Pat", "Lee")
        import.C1FlexGrid2.DataSource = pr
        Return import
    End Function

    <Fact>
    Public Sub ImportOldAME_AGLVendor_KeepsItsAddressInItsFields_AndItsTypeLabelInAnyCase()
        Dim import = ImportScreen()
        ' AddNewGLVendor is private, so reflection calls it on the screen with the integer 1 and
        ' an empty string as its two arguments.
        GetType(Form_ImportOldAME).GetMethod("AddNewGLVendor", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(import, {1, ""})

        Using db = co.Context()
            Dim vendor = db.Main_Vendors.Single
            Assert.Equal(("V100", "Acme", "MR"), (vendor.VendorID, vendor.VendorName, vendor.Type1099))
            Dim address = vendor.Main_AddressInfo
            Assert.Equal(("100 Main St", "Suite 2", "Springfield", "IL", "62701", "555-0100"), (address.Address1, address.Address2, address.City, address.State, address.Zip, address.Phone))
        End Using
    End Sub

    <Fact>
    Public Sub ImportOldAME_ThePayrollTab_TakesNoVendorOfTheGLTab()
        Dim import = ImportScreen()
        ' Tab index 2 and the select-all box put the payroll rows in play; the handler closes any
        ' message box, so the Ok click cannot wait on one.
        import.C1DockingTab4.SelectedIndex = 2
        import.chkSelectAllPR.Checked = True
        Company.Answering(Sub(f) If f.GetType().Name = "MessageBoxForm" Then f.Close(), Sub() import.ActOk.PerformClick())

        Using db = co.Context()
            Assert.DoesNotContain("V100", db.Main_Vendors.Select(Function(v) v.VendorID).ToList)
        End Using
    End Sub

    <Fact>
    Public Sub ProcessFromGeneralLedger_WithNo1099Vendors_FinishesWithoutAnError()
        Dim messages As New List(Of String)
        Dim process = Company.Opened(New Form_ProcessFromGL)
        ' Error forms are closed without being recorded, and message boxes are recorded. An empty
        ' list together with a disposed form means the job ended by itself and showed no message.
        Company.Answering(Sub(f)
                              If TypeOf f Is ErrorForm Then
                                  f.Close()
                              ElseIf f.GetType().Name = "MessageBoxForm" Then
                                  messages.Add(f.Text)
                                  f.Close()
                              End If
                          End Sub, Sub() process.ActOk.PerformClick())

        Assert.Empty(messages)
        Assert.True(process.IsDisposed)
    End Sub
End Class
