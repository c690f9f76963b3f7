' Ohio payroll helpers that work on the payroll tables through MyDatabaseContext, reached with the
' global g_strConnectionString or a context passed in by the caller. One routine zeroes a
' deduction column for one posted check, and another retags Ohio pay rows and clears their social
' security amount. A third adds an employee's federal wages, school district wages and school
' district tax over a date range into caller-owned totals. The last sums Ohio school district
' wages from the W-2 table for one year. On error the routines either show a message box or
' rethrow to the caller.
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Data.Linq

''' <summary>
''' Holds no state of its own; every routine reads the shared connection string or uses the context
''' it is handed.
''' </summary>
Module Module_OH

#Region "Subroutine UpdateAddCodeAfterEditCheck"
    ''' <summary>
    ''' Sets the column named by strAddCode to zero on every PR_DeductionInformation row whose
    ''' PostId equals lnId. strAddCode is placed straight into the SET clause, so it must be a
    ''' column name of that table. Any error is shown to the user; the caller's loop, which drops
    ''' its own errors, goes on with the next check.
    ''' </summary>
    Friend Sub UpdateAddCodeAfterEditCheck(ByVal lnId As Long, ByVal strAddCode As String)
        ' The Try shows the error to the user, so a failed update never reaches the caller as an
        ' exception.
        Try
            Using dbMyDB As New MyDatabaseContext(g_strConnectionString)
                ' The statement is assembled from Constants pieces joined by line breaks: update
                ' the table, set the named column equal to zero, where PostId equals lnId. For
                ' example, lnId 42 ends the text with PostId, the equals piece and 42, because the
                ' Long is appended as its digits.
                dbMyDB.ExecuteCommand(Constants.cUpdate & Constants.TableName.PR_DeductionInformation & Constants.vbCrLf &
                                      Constants.cSet & Constants.vbCrLf &
                                      strAddCode & Constants.cEqual & Constants.cZero & Constants.vbCrLf &
                                      Constants.cWhere & Constants.vbCrLf &
                                      Constants.cPostId & Constants.cEqual & lnId)
            End Using
        Catch ex As Exception
            AMEMessageBoxShow(0, ex.Message)
        Finally

        End Try
    End Sub
#End Region

#Region "Sub UpdateStateCodeOH"
    ''' <summary>
    ''' Runs two updates on PR_PayInformation rows whose AddCode_MoneyCode is OH. Both share a NOT
    ''' EXISTS guard over the same table, which looks for a row matching Constants.cPayInfoId with
    ''' StateCode_2 of PA. Rows change only when that subquery finds nothing.
    ''' </summary>
    Friend Sub UpdateStateCodeOH()
        Try
            ' Both statements run on one context. If the first throws, the second never runs, and
            ' the Catch passes the failure on to the caller.
            Using dbMyDB As New MyDatabaseContext(g_strConnectionString)
                ' First update sets StateCode to the OH constant. The guard filters on
                ' StateCode_2, not StateCode, so this change does not alter which rows the second
                ' update matches.
                dbMyDB.ExecuteCommand(Constants.cUpdate & Constants.TableName.PR_PayInformation & Constants.vbCrLf &
                                      Constants.cSet & Constants.vbCrLf &
                                      Constants.Field.PR_PayInformation.StateCode & Constants.cEqual & Constants.cQuote & Constants.State.OH & Constants.cQuote & Constants.vbCrLf &
                                      Constants.cWhere & Constants.vbCrLf &
                                      Constants.Field.PR_PayInformation.AddCode_MoneyCode & Constants.cEqual & Constants.cQuote & "OH" & Constants.cQuote & Constants.cAnd &
                                      Constants.cNot & Constants.cExists & Constants.cOpen_Parenthesis & Constants.vbCrLf &
                                           Constants.cSelect & Constants.FieldName.IdValue & Constants.cComma & Constants.Field.PR_PayInformation.StateCode & Constants.cComma &
                                           Constants.Field.PR_PayInformation.StateAmount &
                                           Constants.cFrom & Constants.TableName.PR_PayInformation & Constants.vbCrLf &
                                           Constants.cWhere & Constants.FieldName.IdValue & Constants.cEqual & Constants.cPayInfoId & Constants.cAnd &
                                           Constants.Field.PR_PayInformation.StateCode_2 & Constants.cEqual & Constants.cQuote & "PA" & Constants.cQuote &
                                      Constants.vbCrLf & Constants.cClose_Parenthesis)

                ' Second update zeroes SocialSecurityAmount on the same OH rows, with the same
                ' guard.
                dbMyDB.ExecuteCommand(Constants.cUpdate & Constants.TableName.PR_PayInformation & Constants.vbCrLf &
                                      Constants.cSet & Constants.vbCrLf &
                                      Constants.Field.PR_PayInformation.SocialSecurityAmount & Constants.cEqual & Constants.Zero & Constants.vbCrLf &
                                      Constants.cWhere & Constants.vbCrLf &
                                      Constants.Field.PR_PayInformation.AddCode_MoneyCode & Constants.cEqual & Constants.cQuote & "OH" & Constants.cQuote & Constants.vbCrLf &
                                  Constants.cAnd & Constants.cNot & Constants.cExists & Constants.cOpen_Parenthesis & Constants.vbCrLf &
                                      Constants.cSelect & Constants.FieldName.IdValue & Constants.cComma & Constants.Field.PR_PayInformation.StateCode & Constants.cComma &
                                      Constants.Field.PR_PayInformation.StateAmount &
                                      Constants.cFrom & Constants.TableName.PR_PayInformation & Constants.vbCrLf &
                                      Constants.cWhere & Constants.FieldName.IdValue & Constants.cEqual & Constants.cPayInfoId & Constants.cAnd &
                                      Constants.Field.PR_PayInformation.StateCode_2 & Constants.cEqual & Constants.cQuote & "PA" & Constants.cQuote &
                                      Constants.vbCrLf & Constants.cClose_Parenthesis)
            End Using
        Catch ex As Exception
            ' A bare Throw rethrows the original exception with its stack trace intact.
            Throw
        Finally

        End Try
    End Sub
#End Region

#Region "Sub GetSchoolDistrict_SubjectWHICH_Wages_Information"
    ''' <summary>
    ''' Adds into the three ByRef totals without resetting them, so values the caller passes in are
    ''' kept. For example, federal wages entering as 100 leave as 100 plus the qualifying amounts.
    ''' Only checks of CheckType 2 dated from datFirstDay to datLastDay inclusive are read.
    ''' </summary>
    Friend Sub GetSchoolDistrictSubjestWagesInformation(ByVal dbMyDB As MyDatabaseContext,
                                                        ByVal datFirstDay As Date, ByVal datLastDay As Date,
                                                        ByVal strState As String, ByVal strSchoolDistrictCode As Long,
                                                        ByVal EmployeeID As Long,
                                                        ByRef dblFederalWages As Decimal, ByRef dblSchoolDistrictWages As Decimal,
                                                        ByRef dblSchoolDistrictTaxes As Decimal)
        Try
            Dim nCheckId As Long = 0
            Dim strPayType As String = String.Empty

            ' Loads every pay type with its FWT and SDI flags into memory, so later lookups by
            ' IdDescription run without further queries.
            Dim arrayPayTypes = (From pt In dbMyDB.PR_PayType
                                Select New With {.IdDescription = pt.IdDescription, .FWT = pt.FWT, .SDI = pt.SDI}).ToList
            ' The same in-memory flag table for pre-tax deductions, used for pay lines whose
            ' PayType is false.
            Dim arrayPreTaxDeduction = (From pt In dbMyDB.PR_PreTaxDeduction
                                            Select New With {.IdDescription = pt.IdDescription, .FWT = pt.FWT, .SDI = pt.SDI}).ToList

            ' Reads every pay line of the employee's qualifying checks in strState, ordered by Id.
            ' The rows are matched to checks in memory through PostID.
            Dim arrayPayInformation = (From p In dbMyDB.PR_PayInformation
                                       Join c In dbMyDB.Main_CheckRegister
                                         On p.PostID Equals c.Id
                                       Where c.IdEmployee = EmployeeID And
                                             (c.CheckDate >= datFirstDay And c.CheckDate <= datLastDay) AndAlso
                                             c.CheckType.Equals(2) AndAlso
                                             p.StateCode = strState
                                       Order By p.Id
                                       Select New With {
                                               .PostID = p.PostID, .PayType = p.PayType, .TaxMethod = p.TaxMethod,
                                               .IdDescription = p.IdDescription, .TotalAmount = p.TotalAmount}).ToList
            ' Reads deduction rows in strState whose AddCode equals the school district code, each
            ' carrying the employee's FWT, SDI and SpecialEmpType flags. Every such row, not every
            ' check, starts one pass over that check's pay lines. A check with two matching rows
            ' therefore has its wages added twice.
            Dim arrayPR_DeductionInformation = (From d In dbMyDB.PR_DeductionInformation
                                                Join c In dbMyDB.Main_CheckRegister
                                                    On d.PostID Equals c.Id
                                                Where c.IdEmployee = EmployeeID And
                                                      (c.CheckDate >= datFirstDay And c.CheckDate <= datLastDay) AndAlso
                                                      c.CheckType.Equals(2) AndAlso
                                                      d.StateCode = strState AndAlso
                                                      d.AddCode = strSchoolDistrictCode
                                                Order By c.CheckDate
                                                Select New With {
                                                        .Id = c.Id, .SpecialEmpType = c.PR_EmployeeInfo.SpecialEmpType, .EmployeeFWT = c.PR_EmployeeInfo.FWT,
                                                        .EmployeeStateOther = c.PR_EmployeeInfo.SDI, .Amount = d.Amount}).ToList

            If arrayPR_DeductionInformation IsNot Nothing Then
                For inx = 0 To arrayPR_DeductionInformation.Count - 1
                    ' The school district tax is the plain sum of the matching deduction amounts,
                    ' whatever the pay lines hold.
                    dblSchoolDistrictTaxes += arrayPR_DeductionInformation(inx).Amount
                    nCheckId = arrayPR_DeductionInformation(inx).Id
                    ' Declared as Object, so the member access below is late bound and resolved at
                    ' run time.
                    Dim arrayEmployeePayInfo As Object = (From p In arrayPayInformation
                                            Where p.PostID = nCheckId).ToList
                    If arrayEmployeePayInfo.Count > 0 Then
                        For kdx = 0 To arrayEmployeePayInfo.Count - 1
                            Dim arrayPayType As Object
                            ' A true PayType marks an ordinary pay type, looked up in PR_PayType.
                            ' A false one marks a pre-tax deduction, looked up in
                            ' PR_PreTaxDeduction.
                            If arrayEmployeePayInfo(kdx).PayType Then
                                strPayType = arrayEmployeePayInfo(kdx).IdDescription
                                arrayPayType = (From pt In arrayPayTypes
                                                Where pt.IdDescription = strPayType).ToList
                                ' Index 0 throws when no type matches. The outer Catch then shows
                                ' the error and leaves partial totals in the ByRef arguments.
                                If arrayPR_DeductionInformation(inx).EmployeeFWT And
                                       arrayPayType(0).FWT Then
                                    dblFederalWages += arrayEmployeePayInfo(kdx).TotalAmount

                                End If
                                ' A SpecialEmpType of Nothing is read as False. Either branch adds
                                ' the line when both the employee SDI flag and the type SDI flag
                                ' are true.
                                If If(IsNothing(arrayPR_DeductionInformation(inx).SpecialEmpType), False, arrayPR_DeductionInformation(inx).SpecialEmpType) Then
                                    If arrayPR_DeductionInformation(inx).EmployeeStateOther And
                                           arrayPayType(0).SDI Then
                                        dblSchoolDistrictWages += arrayEmployeePayInfo(kdx).TotalAmount
                                    End If
                                Else
                                    If arrayPR_DeductionInformation(inx).EmployeeStateOther And
                                           arrayPayType(0).SDI Then
                                        dblSchoolDistrictWages += arrayEmployeePayInfo(kdx).TotalAmount
                                    End If
                                End If
                            Else
                                strPayType = arrayEmployeePayInfo(kdx).IdDescription
                                arrayPayType = (From d In arrayPreTaxDeduction
                                                Where d.IdDescription = strPayType).ToList
                                ' A pre-tax line whose IdDescription is 2 uses inverted tests. It
                                ' adds to a total when the deduction's flag is false. For example,
                                ' employee FWT true and deduction FWT false adds the line's 200 to
                                ' federal wages.
                                If arrayEmployeePayInfo(kdx).IdDescription = 2 Then
                                    If arrayPR_DeductionInformation(inx).EmployeeFWT And
                                           Not arrayPayType(0).FWT Then
                                        dblFederalWages += arrayEmployeePayInfo(kdx).TotalAmount
                                    End If
                                    If If(IsNothing(arrayPR_DeductionInformation(inx).SpecialEmpType), False, arrayPR_DeductionInformation(inx).SpecialEmpType) Then
                                        If arrayPR_DeductionInformation(inx).EmployeeStateOther And
                                               Not arrayPayType(0).SDI Then
                                            dblSchoolDistrictWages += arrayEmployeePayInfo(kdx).TotalAmount
                                        End If
                                    Else
                                        If arrayPR_DeductionInformation(inx).EmployeeStateOther And
                                               Not arrayPayType(0).SDI Then
                                            dblSchoolDistrictWages += arrayEmployeePayInfo(kdx).TotalAmount
                                        End If
                                    End If
                                Else
                                    ' Every other pre-tax line follows the same rule as ordinary
                                    ' pay: both flags must be true.
                                    If arrayPR_DeductionInformation(inx).EmployeeFWT And
                                       arrayPayType(0).FWT Then
                                        dblFederalWages += arrayEmployeePayInfo(kdx).TotalAmount
                                    End If
                                    If If(IsNothing(arrayPR_DeductionInformation(inx).SpecialEmpType), False, arrayPR_DeductionInformation(inx).SpecialEmpType) Then
                                        If arrayPR_DeductionInformation(inx).EmployeeStateOther And
                                           arrayPayType(0).SDI Then
                                            dblSchoolDistrictWages += arrayEmployeePayInfo(kdx).TotalAmount
                                        End If
                                    Else
                                        If arrayPR_DeductionInformation(inx).EmployeeStateOther And
                                           arrayPayType(0).SDI Then
                                            dblSchoolDistrictWages += arrayEmployeePayInfo(kdx).TotalAmount
                                        End If
                                    End If
                                End If
                            End If

                        Next kdx
                    End If

                Next inx
            End If
        Catch ex As Exception
            ' Errors are shown to the user instead of being thrown.
            AMEMessageBoxShow(0, ex.Message)
        End Try
    End Sub
#End Region

    '***********************************
    ' Obhio W-2
    '***********************************

#Region "Function Retrieve_From_W_2_OH_SDT_Information"
    ' Info Needed for the W-2 Obhio Report
    '    SDT                 Wages reported on Line 20
    '                            This is the Box 20 on 
    '                            Form W-2 for Ohio

    Friend Function                         Retrieve_From_W_2_OH_SDT_Infomation(ByVal intYear As Integer) As Decimal
        ' The running Ohio total, built as Decimal.
        Dim lnOhioSDT                       As Decimal = 0D
        Dim cnW2Input                       As New MyDatabaseContext(g_strConnectionString)
        ' Turning off object tracking keeps this LINQ to SQL context read-only for the query
        ' below.
        cnW2Input.ObjectTrackingEnabled = False
        Dim objW2Information                As Object = Nothing


        Try
            ' Loads every W-2 row for intYear. Each row holds up to four Ohio account and SDT wage
            ' pairs.
            objW2Information = (From d In cnW2Input.PR_W2Information
                                Where d.Year.Equals(intYear)
                                Select d).ToList
            If Not IsNothing(objW2Information) Then
                For Each iRecW2Information In objW2Information
                    ' Each of the four account slots is tested on its first six characters against
                    ' cnOhioAccount, so one row can add up to four wage amounts. FormatNumber
                    ' rounds each amount to two places as text, which is converted back to
                    ' Decimal. For example, 1234.567 becomes 1,234.57.
                    If Mid(iRecW2Information.Ohio_Account, 1, 6)                = cnOhioAccount Then
                        lnOhioSDT           += FormatNumber(iRecW2Information.Ohio_WagesSDT, 2)
                    End If
                    If Mid(iRecW2Information.Ohio_Account2, 1, 6)               = cnOhioAccount Then

                        lnOhioSDT           += FormatNumber(iRecW2Information.Ohio_WagesSDT2, 2)
                    End If
                    If Mid(iRecW2Information.Ohio_Account3, 1, 6)               = cnOhioAccount Then
                        lnOhioSDT           += FormatNumber(iRecW2Information.Ohio_WagesSDT3, 2)
                    End If
                    If Mid(iRecW2Information.Ohio_Account4, 1, 6)               = cnOhioAccount Then
                        lnOhioSDT           += FormatNumber(iRecW2Information.Ohio_WagesSDT4, 2)
                    End If
                Next
            End If
            ' The total is rounded to two places once more before it is returned.
            Retrieve_From_W_2_OH_SDT_Infomation = FormatNumber(lnOhioSDT, 2)
        Catch ex As Exception
            ' Any error is shown to the user and returns 0, not the partial sum.
            AMEMessageBoxShow(0, ex.Message)
            Retrieve_From_W_2_OH_SDT_Infomation = 0
        End Try
    End Function
#End Region


End Module
