Imports System.Data.SqlClient
Imports System.Data.Linq
Imports System.Data.Linq.SqlClient
Imports System.Linq
Imports AME.Main
Imports System.Data.Linq.Mapping
Imports System.Reflection
Imports System.Data.OleDb

Partial Module Module_1099

    ''' <summary>
    ''' Returns the stored value of one box on the return with the given identifier, or 0 when no
    ''' row, form type or box label matches. strID must convert with CDbl, or the call throws before
    ''' any query runs.
    ''' </summary>
    Public Function Get1099BoxValue(ByVal strID As String, ByVal strBoxNumber As String) As Decimal
        Dim strValue As String

        ' Starting at "0" makes the final Val yield 0 whenever no case below assigns a value.
        strValue = "0"

        Dim context = New MyDatabaseContext(g_strConnectionString)
        ' Nothing is changed or submitted here, so entities need no change tracking.
        context.ObjectTrackingEnabled = False

        ' The query runs when the loop enumerates it. If several rows share the Id, the last row
        ' that matches a box wins.
        Dim qeData = From DT In context.Main_1099 Where DT.Id = CDbl(strID)
        For Each DT In qeData
            Select Case DT.Type1099

                Case "DIV"
                    ' Only the R and S forms pass the label through UCase. Here "1a" does not
                    ' match "1A".
                    Select Case strBoxNumber
                        Case "1A" : strValue = DT.Field1
                        Case "1B" : strValue = DT.Field2
                        Case "2A" : strValue = DT.Field3
                    End Select

                Case "INT"

                    Select Case strBoxNumber
                        Case "1" : strValue = DT.Field1
                        Case "3" : strValue = DT.Field2
                        Case "8" : strValue = DT.Field4
                        Case "6" : strValue = DT.Field5
                        Case "12" : strValue = DT.Field6
                        Case "15B" : strValue = DT.Field10
                    End Select

                Case "MISC"

                    Select Case strBoxNumber
                        Case "1"
                            strValue = DT.Field2

                        Case "4"
                            strValue = DT.Field4

                        Case "6"
                            strValue = DT.Field6

                        Case "5"
                            strValue = DT.Field9

                        Case "8"
                            strValue = DT.Field11

                        Case "18"
                            strValue = DT.Field12

                        Case "13"
                            strValue = DT.Field13

                        Case "14"
                            strValue = DT.Field14

                        Case "15"
                            strValue = DT.Field15

                        Case "16"
                            strValue = DT.Field16

                        Case "17"
                            strValue = DT.Field17

                    End Select

                Case "NEC"

                    Select Case strBoxNumber
                        Case "7"
                            strValue = DT.Field2

                        Case "1"
                            strValue = DT.Field4

                    End Select

                Case "OID"

                    Select Case strBoxNumber

                        Case "1" ' Interest Income
                            strValue = DT.Field2

                        Case "3" ' EE Savings Bond Interest
                            strValue = DT.Field3

                        Case "11" ' OID on Treasury Obligations
                            strValue = DT.Field11

                    End Select

                Case "R"

                    ' UCase lets "2a" or "9b" match the upper-case labels.
                    Select Case UCase(strBoxNumber)

                        Case "1" ' Gross Distribution
                            strValue = DT.Field2

                        Case "2A" ' Taxable Distribution
                            strValue = DT.Field3

                        Case "4" ' Federal Income Tax Withheld
                            strValue = DT.Field4

                        Case "7" ' Distribution Code
                            strValue = DT.Field5

                        Case "8" ' Other Distributed Code
                            strValue = DT.Field6

                        Case "9A" ' Percent of total distribution
                            strValue = DT.Field7

                        Case "9B" ' Total Employee Contributions
                            strValue = DT.Field8

                        Case "10" ' Ameount of the distribution allocable to post 1996
                            strValue = DT.Field9

                        Case "11" ' 1st year of designated Roth
                            strValue = DT.Field10

                        Case "12" ' Fatca filing requirement
                            strValue = DT.Field11

                        Case "14" ' State Tax Withheld
                            strValue = DT.Field13

                        Case "15" ' State/Payer's State no
                            strValue = DT.Field14

                        Case "16" ' State Distribution
                            strValue = DT.Field14

                        Case "17" ' Local Tax Withheld
                            strValue = DT.Field14

                        Case "18" ' Name of Locality
                            strValue = DT.Field14

                        ' Unlisted labels leave the value at "0".
                        Case Else

                    End Select

                Case "S"

                    Select Case UCase(strBoxNumber)
                        Case "1" ' Shareholder Sales price
                            strValue = DT.Field2

                        Case "2" ' Federal Income Tax Withheld
                            strValue = DT.Field3

                        Case "4" ' State Tax Withheld
                            strValue = DT.Field4

                        Case "5" ' State ID Number
                            strValue = DT.Field5

                        Case Else

                    End Select

            End Select

        Next

        ' Val reads only the leading numeric part. "12.50" gives 12.5, "1,200.00" gives 1 because
        ' Val stops at the comma, and a text code such as "G" gives 0. The Double result is
        ' converted to Decimal.
        Get1099BoxValue = Val(strValue)

    End Function


End Module
