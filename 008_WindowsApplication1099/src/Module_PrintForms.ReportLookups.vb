' Declares plain data holders for print-form reports: a report-title field nested under a partial
' class for bank receipt slips, and eight lookup structures that each carry a Long lookup ID and
' declare a nested text structure with one string. Every field uses Dim, which inside a structure
' makes it Public, so callers fill and read these values directly.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports C1.C1Report

Partial Module Module_PrintForms

#Region "Report Classes"

    Partial Friend Class clsBankReceiptSlips
        Partial Friend Structure strctBankReceiptSlipsMasterInformation
            Dim strReportTitle As String
        End Structure
    End Class

    ''' <summary>
    ''' A nested structure is only a type declaration, not a member, so a strctReportLookup1 value
    ''' holds just lngLookupID; its text lives in a separate strctReportLookupText1 value, and the
    ''' same holds for structures 2 through 8.
    ''' </summary>
    Friend Structure strctReportLookup1
        Dim lngLookupID As Long

        Friend Structure strctReportLookupText1
            Dim strLookupText As String
        End Structure
    End Structure

    Friend Structure strctReportLookup2
        Dim lngLookupID As Long

        Friend Structure strctReportLookupText2
            Dim strLookupText As String
        End Structure
    End Structure

    Friend Structure strctReportLookup3
        Dim lngLookupID As Long

        Friend Structure strctReportLookupText3
            Dim strLookupText As String
        End Structure
    End Structure

    Friend Structure strctReportLookup4
        Dim lngLookupID As Long

        Friend Structure strctReportLookupText4
            Dim strLookupText As String
        End Structure
    End Structure

    Friend Structure strctReportLookup5
        Dim lngLookupID As Long

        Friend Structure strctReportLookupText5
            Dim strLookupText As String
        End Structure
    End Structure

    Friend Structure strctReportLookup6
        Dim lngLookupID As Long

        Friend Structure strctReportLookupText6
            Dim strLookupText As String
        End Structure
    End Structure

    Friend Structure strctReportLookup7
        Dim lngLookupID As Long

        Friend Structure strctReportLookupText7
            Dim strLookupText As String
        End Structure
    End Structure

    Friend Structure strctReportLookup8
        Dim lngLookupID As Long

        Friend Structure strctReportLookupText8
            Dim strLookupText As String
        End Structure
    End Structure

#End Region

End Module
