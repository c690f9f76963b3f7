' Handles per-vendor 1099 work. It deletes a vendor's stored 1099 record for the selected year and
' form type, opens a PDF from the Reports folder beside the executable, and totals a vendor's
' General Ledger activity on one account. Each database routine builds its own context from the
' shared connection string and filters on the shared year, so that year must be set before these
' routines run.
Imports System.IO

Imports WindowsApplication_1099.Utility
Imports C1.C1Report
Module Module_1099

    Friend Function PassProcess1099(ByVal VendorID As Long, ByVal str1099Form As String) As Boolean
        PassProcess1099 = True

        Try

            Dim ctx As New MyDatabaseContext(Utility.g_strConnectionString)
            ' Single throws when no row or more than one row matches; the catch below swallows
            ' that, so nothing is deleted and the function still returns True.
            Dim main1099 As Main_1099 = ctx.Main_1099.Where(Function(x) x.Year.Equals(Utility.g_strYear) AndAlso _
            x.VendorID.Equals(VendorID) AndAlso x.Type1099.Equals(str1099Form)).Single()
            ctx.Main_1099.DeleteOnSubmit(main1099)
            ctx.SubmitChanges()


        Catch ex1 As Exception
            Return True
        End Try

    End Function
    Friend Sub PrintPdfFileFrom1099(ByVal strFileName As String)
        Dim strActulFile As String

        strActulFile = My.Application.Info.DirectoryPath & "\Reports\" & strFileName

        If File.Exists(strActulFile) = True Then
            System.Diagnostics.Process.Start(strActulFile)
        Else
            ' When the named file is missing, the generic 1099Form.pdf in the same folder is
            ' opened instead; Process.Start opens either file with the shell's associated viewer.
            strActulFile = My.Application.Info.DirectoryPath & "\Reports\1099Form.pdf"
            System.Diagnostics.Process.Start(strActulFile)
        End If

    End Sub

    ''' <summary>
    ''' What the General Ledger holds for the vendor on one account in the selected year: the ledger
    ''' lines of the account whose entry names the vendor, debits less credits.
    ''' </summary>
    Friend Function RetrieveVendorTotalAmount(ByVal AccountID As Long, ByVal VendorID As Long) As Decimal
        Dim ctx As New MyDatabaseContext(Utility.g_strConnectionString)
        ' The query only reads, so change tracking is switched off.
        ctx.ObjectTrackingEnabled = False
        Dim lines = (From d In ctx.GL_LedgerDetails Join l In ctx.GL_Ledger On d.IdLedger Equals l.Id
                     Where d.IdAccount = AccountID And l.IdVendor = VendorID And l.EntryDate.Value.Year = Utility.g_strYear
                     Select d.Amount, d.Credit).ToList
        ' Debits add and credits subtract, and a missing amount counts as 0. For example, lines
        ' (100, debit), (30, credit) and (no amount) give 100 - 30 + 0 = 70, and no lines give 0.
        Return lines.Sum(Function(d) If(d.Credit, -1, 1) * If(d.Amount, 0))
    End Function

End Module
