' Reads one reported amount from a stored 1099 record. Get1099BoxValue loads the Main_1099 rows
' whose Id matches the given identifier. It then picks one text column based on the row's form
' type and the requested box number, and converts that text to a number. Each form type has its
' own box-to-column mapping, and the mappings are not sequential. The connection string comes from
' the module-level g_strConnectionString, which must be set before the call.
Imports System.Data.SqlClient
Imports System.Data.Linq
Imports System.Data.Linq.SqlClient
Imports System.Linq
Imports System.Data.Linq.Mapping
Imports System.Reflection
Imports System.Data.OleDb

Partial Module Module_1099

    ''' <summary>
    ''' Returns the amount for box strBoxNumber of the record whose Id is strID. strID must parse as
    ''' a number because it is converted with CDbl, and a non-numeric value makes that conversion
    ''' throw.
    ''' </summary>
    Public Function Get1099BoxValue(ByVal strID As String, ByVal strBoxNumber As String) As Decimal
        Dim strValue As String

        ' This is the default result: it is returned when no row matches, when the form type has
        ' no case below, or when the box has no case for that form.
        strValue = "0"

        Dim context = New MyDatabaseContext(g_strConnectionString)
        ' Rows are only read, so change tracking is turned off.
        context.ObjectTrackingEnabled = False

        Dim qeData = From DT In context.Main_1099 Where DT.Id = CDbl(strID)
        ' Each matching row overwrites strValue, so if several rows share the Id, the last one
        ' enumerated decides the result.
        For Each DT In qeData
            Select Case DT.Type1099

                Case "1099-DIV"
                    ' Box numbers are compared case-sensitively here and in the INT, MISC, NEC and
                    ' OID blocks, so "1A" matches but "1a" falls through to the default.
                    Select Case strBoxNumber
                        Case "1A" : strValue = DT.Field2
                        Case "1B" : strValue = DT.Field3
                        Case "2A" : strValue = DT.Field4
                        Case "2B" : strValue = DT.Field5
                        Case "2E" : strValue = DT.Field6
                        Case "2F" : strValue = DT.Field7
                        Case "3" : strValue = DT.Field8
                        Case "4" : strValue = DT.Field9
                        Case "5" : strValue = DT.Field10
                        Case "6" : strValue = DT.Field11
                        Case "7" : strValue = DT.Field13
                        Case "9" : strValue = DT.Field14
                        Case "10" : strValue = DT.Field15
                        Case "12" : strValue = DT.Field16
                    End Select

                Case "1099-INT"
                    Select Case strBoxNumber
                        Case "1" : strValue = DT.Field3
                        Case "2" : strValue = DT.Field4
                        Case "3" : strValue = DT.Field5
                        Case "4" : strValue = DT.Field6
                        Case "5" : strValue = DT.Field7
                        Case "6" : strValue = DT.Field8
                        Case "8" : strValue = DT.Field10
                        Case "9" : strValue = DT.Field11
                        Case "10" : strValue = DT.Field12
                        Case "11" : strValue = DT.Field13
                        Case "13" : strValue = DT.Field14
                    End Select

                Case "1099-MISC"
                    Select Case strBoxNumber
                        Case "1" : strValue = DT.Field2
                        Case "2" : strValue = DT.Field3
                        Case "3" : strValue = DT.Field4
                        Case "4" : strValue = DT.Field5
                        Case "5" : strValue = DT.Field6
                        Case "6" : strValue = DT.Field7
                        Case "8" : strValue = DT.Field9
                        Case "9" : strValue = DT.Field10
                        Case "10" : strValue = DT.Field11
                        Case "14" : strValue = DT.Field14
                    End Select

                Case "1099-NEC"
                    Select Case strBoxNumber
                        ' Boxes 2 and 3 read Field4 and Field3, the reverse of their numeric
                        ' order.
                        Case "1" : strValue = DT.Field2
                        Case "2" : strValue = DT.Field4
                        Case "3" : strValue = DT.Field3
                    End Select

                Case "1099-OID"
                    Select Case strBoxNumber
                        Case "1A" : strValue = DT.Field1
                        Case "2" : strValue = DT.Field2
                        Case "3" : strValue = DT.Field3
                        Case "4" : strValue = DT.Field4
                        Case "5" : strValue = DT.Field5
                        Case "6" : strValue = DT.Field6
                        Case "8" : strValue = DT.Field10
                        Case "9" : strValue = DT.Field11
                        Case "10" : strValue = DT.Field20
                    End Select

                Case "1099-R"
                    ' UCase lets "2a" or "9b" match the upper-case cases for this form and for
                    ' 1099-S.
                    Select Case UCase(strBoxNumber)
                        Case "1" : strValue = DT.Field1
                        Case "2A" : strValue = DT.Field2
                        Case "3" : strValue = DT.Field5
                        Case "4" : strValue = DT.Field6
                        Case "5" : strValue = DT.Field7
                        Case "6" : strValue = DT.Field8
                        Case "8" : strValue = DT.Field11
                        Case "9B" : strValue = DT.Field14
                        Case "10" : strValue = DT.Field27
                    End Select

                Case "1099-S"
                    Select Case UCase(strBoxNumber)
                        Case "1" : strValue = DT.Field2
                    End Select

            End Select

        Next

        ' Val parses only the leading numeric part of the text and yields 0 when there is none.
        ' For example, "1,234.50" gives 1 because the comma stops parsing, while "12.5" gives
        ' 12.5. Val's Double result is converted to Decimal on return.
        Get1099BoxValue = Val(strValue)

    End Function


End Module
