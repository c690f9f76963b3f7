' Reads New Jersey payroll tax settings, wage and hour totals and tax payments from a SQL Server
' Compact database and keeps a few New Jersey agency descriptions on file. Most routines open
' their own LINQ data context from g_strConnectionString with tracking turned off for reads.
' GetStateRatesFor_NJ927 reads PR_StateTaxes with a SqlCeDataReader instead. Results come back as
' a function value or through ByRef parameters. StateNJ_State_Unemploymet_Information calls
' RetrieveNJ_DescriptionID before each insert, so an agency description is added only when no row
' has its AlternateName.
Imports C1.C1Pdf
Imports System.Data.SqlServerCe

Module Module_NJ
    ''' <summary>
    ''' Sums Rate over the rows for the state and year whose PosID is 6, 10 or 12. For example,
    ''' rates 0.5, 0.1 and 0.025 give 0.625. With no matching rows the result stays 0.
    ''' </summary>
    Friend Function GetStateSUIRateForNJ(ByVal strYear As String, ByVal strState As String) As Decimal
        Dim DB As New MyDatabaseContext(g_strConnectionString)
        ' The context is only read here, so turning off change tracking avoids tracking the loaded
        ' rows.
        DB.ObjectTrackingEnabled = False

        GetStateSUIRateForNJ = 0

        ' strYear goes through CDbl, so text that is not a number raises an exception that this
        ' function does not catch.
        Dim lstTax As List(Of PR_StateTaxes) = (From p In DB.PR_StateTaxes Where p.State = strState And p.Year = CDbl(strYear)).ToList
        Dim intCounter As Integer
        For intCounter = 0 To lstTax.Count - 1
            Select Case lstTax(intCounter).PosID
                Case 6, 10, 12
                    GetStateSUIRateForNJ += lstTax(intCounter).Rate
            End Select
        Next intCounter

    End Function

    ''' <summary>
    ''' Works like GetStateSDIRateForNJ's SUI counterpart, but sums the Rate of rows with PosID 8 or
    ''' 13 only.
    ''' </summary>
    Friend Function GetStateSDIRateForNJ(ByVal strYear As String, ByVal strState As String) As Decimal
        Dim DB As New MyDatabaseContext(g_strConnectionString)
        DB.ObjectTrackingEnabled = False

        GetStateSDIRateForNJ = 0

        Dim lstTax As List(Of PR_StateTaxes) = (From p In DB.PR_StateTaxes Where p.State = strState And p.Year = CDbl(strYear)).ToList
        Dim intCounter As Integer
        For intCounter = 0 To lstTax.Count - 1
            Select Case lstTax(intCounter).PosID
                Case 8, 13
                    GetStateSDIRateForNJ += lstTax(intCounter).Rate
            End Select
        Next intCounter
    End Function

    ''' <summary>
    ''' Adds onto dblHoursWorked and dblWages without clearing them first, so callers must pass
    ''' zeros or they get running totals. Only check-register rows for the employee count. Those
    ''' rows need CheckType 2, a CheckDate within both bounds inclusive, and a pay SUICode equal to
    ''' strState.
    ''' </summary>
    Friend Sub GetNewJerseyEmployersReportOfWagesInformation(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal strState As String, ByVal strCode As Long, ByVal EmployeeID As Long, ByRef dblHoursWorked As Decimal, ByRef dblWages As Decimal)
        Try
            Dim DB As New MyDatabaseContext(g_strConnectionString)
            DB.ObjectTrackingEnabled = False

            Dim strSUI As String = String.Empty
            ' Both lookup lists are loaded fully into memory and matched by IdDescription inside
            ' the loop.
            Dim lstPayType = (From p In DB.PR_PayType Select New With {.IdDescription = p.IdDescription, p.SUI}).ToList
            Dim lstPreTax = (From p In DB.PR_PreTaxDeduction Select New With {.IdDescription = p.IdDescription, p.SUI}).ToList

            ' Check pay
            Dim lstPay = (From p In DB.PR_PayInformation Join c In DB.Main_CheckRegister On p.PostID Equals c.Id Where c.IdEmployee = EmployeeID And (c.CheckDate.Value >= datFirstDay And c.CheckDate.Value <= datLastDay) _
                AndAlso c.CheckType.Equals(2) AndAlso p.SUICode = strState).OrderBy(Function(p) p.c.CheckDate).Select(Function(p) New With {.Id = p.c.Id, .SpecialEmpType = p.c.PR_EmployeeInfo.SpecialEmpType, .EmployeeStateSUI = p.c.PR_EmployeeInfo.SUI, .PayType = p.p.PayType, .TaxMethod = p.p.TaxMethod, .IdDescription = p.p.IdDescription, .RegHours = p.p.RegHours, _
                .DTHours = p.p.DTHours, .OTHours = p.p.OTHours, .TotalAmount = p.p.TotalAmount}).ToList

            If lstPay IsNot Nothing Then
                For intCounter As Integer = 0 To lstPay.Count - 1
                    ' Check pay types.
                    If lstPay(intCounter).PayType = True Then
                        ' Skips pay lines with IdDescription 2, 3 or 4; for example, 1 and 5 pass
                        ' through.
                        If lstPay(intCounter).IdDescription < 2 Or lstPay(intCounter).IdDescription > 4 Then

                            ' The id is kept as text, and the filter below compares it back
                            ' against each pay type's IdDescription.
                            strSUI = lstPay(intCounter).IdDescription

                            ' If no pay type matches, the (0) index below throws. The empty Catch
                            ' then ends the whole loop, keeping only the totals gathered so far.
                            Dim lstPayInformation As Object = (From p In lstPayType Where p.IdDescription = strSUI).ToList

                            ' A missing SpecialEmpType counts as False. Both branches apply the
                            ' same test.
                            If If(IsNothing(lstPay(intCounter).SpecialEmpType), False, lstPay(intCounter).SpecialEmpType) Then
                                ' A line counts only when the employee's SUI flag and the pay
                                ' type's SUI flag are both true. Hours add regular, DT and OT, so
                                ' 8, 0 and 2 add 10.
                                If lstPay(intCounter).EmployeeStateSUI And lstPayInformation(0).SUI Then
                                    dblWages += lstPay(intCounter).TotalAmount
                                    dblHoursWorked = dblHoursWorked + lstPay(intCounter).RegHours + lstPay(intCounter).DTHours + lstPay(intCounter).OTHours
                                End If

                            Else
                                If lstPay(intCounter).EmployeeStateSUI And lstPayInformation(0).SUI Then
                                    dblWages += lstPay(intCounter).TotalAmount
                                    dblHoursWorked = dblHoursWorked + lstPay(intCounter).RegHours + lstPay(intCounter).DTHours + lstPay(intCounter).OTHours
                                End If

                            End If

                        End If
                    End If
                Next
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Zeroes both outputs, then sums TaxAmount over the NJ rows for the year and quarter.
    ''' IdDescription 31 goes to SWT, and 32 or 33 go to SUI. For example, a 32 row of 100 and a 33
    ''' row of 50 give an SUI of 150.
    ''' </summary>
    Friend Sub GetPaymentsAmountForNJ927(ByVal intYear As Integer, ByVal intQuarter As Integer, ByRef dblSWTAmount As Decimal, ByRef dblSUIAmount As Decimal)
        dblSWTAmount = 0
        dblSUIAmount = 0
        Dim DB As New MyDatabaseContext(g_strConnectionString)
        DB.ObjectTrackingEnabled = False
        Dim TaxInfo As Object = Nothing
        Dim Row As Object
        Try
            ' Rows are late-bound Objects, so Row.IdDescription and Row.TaxAmount are resolved at
            ' run time. Any error is swallowed, leaving the sums reached so far.
            TaxInfo = (From p In DB.PR_TaxInformation Where p.State.Equals("NJ") AndAlso p.Year.Equals(intYear) AndAlso p.Quarter.Equals(intQuarter) Select New With {.Description = p.PR_Descriptions.Description, .IdDescription = p.IdDescription, .TaxAmount = p.TaxAmount}).ToList
            If Not IsNothing(TaxInfo) Then
                For Each Row In TaxInfo
                    Select Case Row.IdDescription
                        Case 31 ' ST
                            dblSWTAmount += Row.TaxAmount
                        Case 32, 33
                            dblSUIAmount += Row.TaxAmount
                    End Select
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads every NJ row for the year in PosID order. Limits and the aux rate are assigned, so the
    ''' last matching row wins. The SUI and SDI rates are added with +=, so callers must pass them
    ''' in as zero.
    ''' </summary>
    Friend Sub GetStateRatesFor_NJ927(ByVal intYear As Integer, ByRef dblLimitSUI As Decimal, ByRef dblLimitSDI As Decimal, ByRef dblSUIRate As Decimal, ByRef dblEmployerSDIRate As Decimal, ByRef dblWorkerSDIRate As Decimal, ByRef dblAuxRate As Decimal, ByRef intDIPlan As Integer)
        Dim strCommand As String = "Select * From PR_StateTaxes Where State = 'NJ' And [Year] = " & intYear & " Order by PosID Asc"
        Using cnString As New SqlCeConnection(g_strConnectionString)
            Using cmDB As New SqlCeCommand(strCommand, cnString)
                Try

                    'Open connection
                    cnString.Open()

                    Using dr As SqlCeDataReader = cmDB.ExecuteReader()
                        While dr.Read

                            'Get values

                            'Rates
                            Select Case dr("PosID")

                                Case 1
                                    dblLimitSUI = dr("Rate")

                                Case 3
                                    ' This stores the PosID itself, so intDIPlan becomes 3
                                    ' whenever a PosID 3 row exists.
                                    intDIPlan = dr("PosID")

                                ' 9 To 12 covers 9, 10, 11 and 12, so the SUI rate adds PosIDs 5,
                                ' 6 and 9 through 12.
                                Case 5, 6, 9 To 12
                                    dblSUIRate += dr("Rate")

                                Case 7
                                    dblEmployerSDIRate += dr("Rate")

                                Case 8
                                    dblWorkerSDIRate += dr("Rate")

                                Case 13
                                    dblAuxRate = dr("Rate")

                                Case 14
                                    dblLimitSDI = dr("Rate")

                            End Select
                        End While
                    End Using
                Catch ex As Exception

                    ' Errors are shown to the user, and Finally closes the connection either way.
                    MsgBox(ex.Message)

                Finally

                    'Close connection

                    cnString.Close()

                End Try
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Makes sure three agency descriptions with CodeID 2 exist. Each is checked by AlternateName
    ''' and inserted with its own SubmitChanges. A failure on a later one therefore leaves the
    ''' earlier inserts saved.
    ''' </summary>
    Friend Sub StateNJ_State_Unemploymet_Information()
        Try
            Dim lngID As Long = 0
            Dim strTemp As String = String.Empty
            Dim DB As New MyDatabaseContext(g_strConnectionString)
            Dim ObjectsNJ As Object = Nothing

            strTemp = "New Jersey Department of Labor"
            ' The lookup uses its own context, so it sees only rows already submitted.
            lngID = RetrieveNJ_DescriptionID(strTemp)
            If lngID = 0 Then
                Dim Desc As New PR_Descriptions With {.CodeID = 2, .CreateDate = Date.Today}
                ObjectsNJ = Desc
                ' The stored Description differs from the AlternateName here, but later runs still
                ' find the row because the lookup matches on AlternateName.
                ObjectsNJ.Description = "New Jersey DOL"
                ObjectsNJ.AlternateName = strTemp
                DB.PR_Descriptions.InsertOnSubmit(ObjectsNJ)
                DB.SubmitChanges()
            End If

            strTemp = "New Jersey Unemployment Services"
            lngID = RetrieveNJ_DescriptionID(strTemp)
            If lngID = 0 Then
                Dim Desc As New PR_Descriptions With {.CodeID = 2, .CreateDate = Date.Today}
                ObjectsNJ = Desc
                ObjectsNJ.Description = "New Jersey Unemployment Services"
                ObjectsNJ.AlternateName = strTemp
                DB.PR_Descriptions.InsertOnSubmit(ObjectsNJ)
                DB.SubmitChanges()
            End If

            strTemp = "State of New Jersey"
            lngID = RetrieveNJ_DescriptionID(strTemp)
            If lngID = 0 Then
                Dim Desc As New PR_Descriptions With {.CodeID = 2, .CreateDate = Date.Today}
                ObjectsNJ = Desc
                ObjectsNJ.Description = "State of New Jersey"
                ObjectsNJ.AlternateName = strTemp
                DB.PR_Descriptions.InsertOnSubmit(ObjectsNJ)
                DB.SubmitChanges()
            End If

        Catch ex As Exception
            ' Any failure shows a message naming this routine and stops the remaining inserts.
            MsgBox("State_NJ_State_Unemploymet_Information:" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        End Try


    End Sub


    ''' <summary>
    ''' Returns the Id of the first description whose AlternateName equals strTemp. It returns 0
    ''' both when none exists and when the query fails, and callers treat 0 as not found.
    ''' </summary>
    Friend Function RetrieveNJ_DescriptionID(ByVal strTemp As String) As Long
        Dim value As Long
        value = 0

        Try
            Dim DB As New MyDatabaseContext(g_strConnectionString)
            DB.ObjectTrackingEnabled = False

            ' Find alternate ID for descriptins.
            Dim Item = (From p In DB.PR_Descriptions Where p.AlternateName = strTemp Select New With {.Id = p.Id}).FirstOrDefault

            If Item IsNot Nothing Then
                value = Item.Id
            End If

            RetrieveNJ_DescriptionID = value
        Catch ex As Exception
            Return 0
        End Try

    End Function

End Module
