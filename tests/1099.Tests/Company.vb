Imports System.IO

''' <summary>
''' A throw-away company for the 1099 jobs: its database made by the program's start, the session
''' globals the main window would set, the business (payer) record the other programs keep, and
''' helpers that answer the modal windows a job opens.
''' </summary>
Public Class Company
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "t1099-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly ConnectionString As String = "Data Source=" & Path.Combine(Folder, "C01", "MyDatabase.sdf")

    Public Sub New()
        Module_Start.CreateCompanyDatabase(ConnectionString)
        Directory.CreateDirectory(Path.Combine(Folder, "C01", "temp"))
        Utility.g_strConnectionString = ConnectionString
        Utility.g_strDatabasePath = Folder & Path.DirectorySeparatorChar
        Utility.g_strMyCompanyID = "C01"
        Utility.g_strMyCompanyName = "Test Company"
        Utility.g_strYear = 2026
        Utility.g_blnDefaultAdobeReader = False
        Utility.g_MyVendorID = Nothing
        Utility.g_My1099EntriesID = Nothing
        Utility.g_strReportingImagePath = AppDomain.CurrentDomain.BaseDirectory & "/../../Reporting/"
        Using db = Context()
            Dim address As New Main_AddressInfo With {.Address1 = "100 Main St", .Address2 = "", .City = "Springfield", .State = "IL", .Zip = "62701", .Phone = "(217) 555-0100"}
            db.Main_AddressInfo.InsertOnSubmit(address)
            db.SubmitChanges()
            db.Main_BusinessInfo.InsertOnSubmit(New Main_BusinessInfo With {.Id = 1, .BusinessID = "C01", .BusinessName = "Test Company", .FederalID = "12-3456789", .OwnerName = "Pat Owner", .IdAddressInfo = address.Id})
            db.SubmitChanges()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Dispose()
        Next
        ' The windows' fonts are let go here, on this thread, rather than by the finalizer while a
        ' later test draws (libgdiplus and fontconfig are not safe across threads).
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Directory.Delete(Folder, True)
    End Sub

    Public Function Context() As MyDatabaseContext
        Return New MyDatabaseContext(ConnectionString)
    End Function

    ''' <summary>A 1099 vendor as the vendor screen stores it (federal ID encrypted with the part's key).</summary>
    Public Function AddVendor(ByVal vendorId As String, ByVal name As String, ByVal type1099 As String, ByVal box As String, Optional ByVal federalId As String = "98-7654321") As Long
        Using db = Context()
            Dim address As New Main_AddressInfo With {.Address1 = "200 Oak Ave", .Address2 = "", .City = "Peoria", .State = "IL", .Zip = "61602", .Phone = ""}
            db.Main_AddressInfo.InsertOnSubmit(address)
            db.SubmitChanges()
            Dim vendor As New Main_Vendors With {.VendorID = vendorId, .VendorName = name, .Type1099 = type1099, .BoxNumber1099 = box, .IdAddressInfo = address.Id,
                                                  .FederalID = New WELSANOR.MainSecurityManager().StringEncrypt(federalId, Module_MSG.g_MSGText)}
            db.Main_Vendors.InsertOnSubmit(vendor)
            db.SubmitChanges()
            Return vendor.Id
        End Using
    End Function

    Public Function Returns() As List(Of Main_1099)
        Using db = Context()
            Return db.Main_1099.ToList
        End Using
    End Function

    ''' <summary>
    ''' Runs a job while a timer answers each modal window it opens: the answer gets the window and
    ''' closes it (a window it leaves open is asked again on the next tick).
    ''' </summary>
    Public Shared Sub Answering(ByVal answer As Action(Of Form), ByVal job As Action)
        Dim timer As New Timer With {.Interval = 150}
        AddHandler timer.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(w) w.Modal).ToList
                                       answer(f)
                                   Next
                               End Sub
        timer.Start()
        Try
            job()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
    End Sub

    ''' <summary>The text of the PDF a print job shows in the program's viewer (copied before the job deletes it).</summary>
    Public Shared Function PrintedText(ByVal job As Action) As String
        Dim copy As String = Path.GetTempFileName()
        Dim text As String = Nothing
        Answering(Sub(f)
                      If TypeOf f Is Module1099_PdfView Then
                          File.Copy(DirectCast(f, Module1099_PdfView).fileName.Replace("\", "/"), copy, True)
                          f.Close()
                      End If
                  End Sub, job)
        Try
            Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & copy & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            text = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
        Finally
            File.Delete(copy)
        End Try
        Return text
    End Function

    ''' <summary>A control of a window by the name its designer gives it.</summary>
    Public Shared Function Part(ByVal frm As Form, ByVal name As String) As Control
        Return DirectCast(frm.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.IgnoreCase).GetValue(frm), Control)
    End Function

    ''' <summary>Shows a window without waiting and lets it load.</summary>
    Public Shared Function Opened(Of T As Form)(ByVal frm As T) As T
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function
End Class
