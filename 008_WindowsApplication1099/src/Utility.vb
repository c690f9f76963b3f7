' Holds application-wide state as shared fields that any code reads and writes without an
' instance: version defaults, year bounds, the current user, company and customer, the connection
' string and database path, and the form, vendor and report currently selected.
Imports System.Drawing.Printing
Class Utility
   Public Shared g_strMainDefaultAmeVersion As String = "AME1099"
   Public Shared g_YearNumericBoxMaximum As Long = 2026
   Public Shared g_YearNumericBoxMinimum As Long = 2021
   Public Shared g_strMainAmeVersion As String = Nothing
   ''' <summary>
   ''' Assigning Nothing to a value type stores its default, so this Long starts at 0, the
   ''' Nothing-assigned Boolean at False, the Integers at 0 and the Date at Date.MinValue.
   ''' </summary>
   Public Shared g_UserID As Long = Nothing
   Public Shared g_blnDefaultAdobeReader As Boolean = Nothing
   Public Shared g_ReportIndex As Integer
   Public Shared g_ReportParameters As String = Nothing
   Public Shared g_strYear As Integer = Nothing
   Public Shared g_ProgramVisualStyle As Integer = Nothing
   Public Shared g_blnAddNewInformation As Boolean = True
   Public Shared g_My1099Form As String = Nothing
   Public Shared g_MyVendorID As String = Nothing
   Public Shared g_My1099EntriesID As String = Nothing
   Public Shared g_My1099Copy As String = Nothing
   Public Shared g_strConnectionString As String = Nothing
   Public Shared g_strDatabasePath As String = Nothing
   Public Shared g_strCustomerID As String = Nothing
   Public Shared g_strMyCompanyID As String = Nothing
   Public Shared g_datCustomerExpDate As Date = Nothing
   Public Shared g_strMyCompanyName As String = Nothing
   Public Shared g_strReportingImagePath As String = Nothing
End Class
