#Region "Imports"

Imports System.Data.SqlServerCe

#End Region

Partial Module Module_W2

#Region "Process Methods For W_2 Forms"

    ''' <summary>
    ''' Builds one W-2 statement for g_Year for every employee (not 1099) paid in the year, from the
    ''' year's payroll checks: box 1 the wages subject to federal withholding, 2 the federal tax
    ''' withheld, 3 the wages subject to social security (with the tips of box 7 up to the year's
    ''' wage base), 4 the social security tax withheld, 5 the Medicare wages, 6 the Medicare tax
    ''' withheld, 8 the allocated tips, 13 the employee's check boxes, 15-17 the wages subject to
    ''' state withholding and the state tax of each state worked in (the first two on the statement,
    ''' the others as extra state rows), 18-20 the local wages and tax. Then saves the statements and
    ''' extra state rows.
    ''' </summary>
    Friend Sub Process_W2_New()
        Dim datStart As DateTime = New DateTime(g_Year, 1, 1)
        Dim datEnd As DateTime = New DateTime(g_Year, 12, 31, 23, 59, 59)
        Dim strW2Year As String = g_Year.ToString()

        Try
            Dim lstEmployeeW2Info As New ArrayList
            Dim lstW2AuxStateInfo As New ArrayList
            Dim decSSLimit As Decimal = GetEmployerSocialSecurityTaxLimit(strW2Year)

            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ObjectTrackingEnabled = False
                Dim flags = db.PR_PayType.ToList.Where(Function(t) t.IdDescription.HasValue).GroupBy(Function(t) t.IdDescription.Value).ToDictionary(Function(g) g.Key, Function(g) g.First)
                Dim stateIDs = db.PR_StateID.ToList
                Dim employeeOf = (From c In db.Main_CheckRegister
                                  Where c.CheckType = 2 And Not c.CheckVoid.GetValueOrDefault And c.CheckDate >= datStart And c.CheckDate <= datEnd And c.IdEmployee.HasValue
                                  Select c.Id, c.IdEmployee).ToList.ToDictionary(Function(c) c.Id, Function(c) c.IdEmployee.Value)
                Dim lines = (From p In db.PR_PayInformation Where p.PostID.HasValue Select p).ToList.Where(Function(p) employeeOf.ContainsKey(p.PostID.Value)).ToList
                Dim taxes = (From d In db.PR_DeductionInformation Where d.PostID.HasValue Select d).ToList.Where(Function(d) employeeOf.ContainsKey(d.PostID.Value)).ToList

                For Each emp In (From e In db.PR_EmployeeInfo Order By e.LName, e.FName Select e).ToList
                    If emp.EmpType = PR_EmployeeType._1099 Then Continue For
                    Dim empId As Long = emp.Id
                    Dim empLines = lines.Where(Function(l) employeeOf(l.PostID.Value) = empId).ToList
                    Dim empTaxes = taxes.Where(Function(d) employeeOf(d.PostID.Value) = empId).ToList
                    If empLines.Count = 0 And empTaxes.Count = 0 Then Continue For

                    Dim subject = Function(l As PR_PayInformation, flag As Func(Of PR_PayType, Boolean?)) l.IdDescription.HasValue AndAlso flags.ContainsKey(l.IdDescription.Value) AndAlso flag(flags(l.IdDescription.Value)).GetValueOrDefault
                    Dim wages = Function(flag As Func(Of PR_PayType, Boolean?)) empLines.Where(Function(l) subject(l, flag)).Sum(Function(l) l.TotalAmount.GetValueOrDefault)
                    Dim withheld = Function(id As PR_DeductionDefault) empTaxes.Where(Function(d) d.IdDescription = CLng(id)).Sum(Function(d) Math.Abs(d.Amount.GetValueOrDefault))
                    Dim isTip = Function(l As PR_PayInformation) l.IdDescription = PR_PayTypeDefault._Tips_Cash OrElse l.IdDescription = PR_PayTypeDefault._Tips_Charge

                    Dim objW2Info As New EmployeeW2Info
                    Dim arrStates(0) As String
                    Dim arrWages(0) As Decimal
                    Dim arrTaxes(0) As Decimal
                    objW2Info.lnEmployeeID = emp.Id
                    objW2Info.Box1 = wages(Function(t) t.FWT)
                    objW2Info.Box2 = withheld(PR_DeductionDefault._FederalWT)
                    objW2Info.Box7 = empLines.Where(Function(l) isTip(l) AndAlso subject(l, Function(t) t.FICA)).Sum(Function(l) l.TotalAmount.GetValueOrDefault)
                    objW2Info.Box3 = wages(Function(t) t.FICA) - objW2Info.Box7
                    ' Social security wages and tips together stop at the year's wage base.
                    If decSSLimit > 0 Then
                        objW2Info.Box7 = Math.Min(objW2Info.Box7, decSSLimit)
                        objW2Info.Box3 = Math.Min(objW2Info.Box3, decSSLimit - objW2Info.Box7)
                    End If
                    objW2Info.Box4 = withheld(PR_DeductionDefault._SocialSecurity)
                    objW2Info.Box5 = wages(Function(t) t.MED)
                    objW2Info.Box6 = withheld(PR_DeductionDefault._Medicare)
                    objW2Info.Box8 = empLines.Where(Function(l) l.IdDescription = PR_PayTypeDefault._Allocated_Tips).Sum(Function(l) l.TotalAmount.GetValueOrDefault)
                    objW2Info.Box13_1 = emp.W2_1.GetValueOrDefault
                    objW2Info.Box13_2 = emp.W2_2.GetValueOrDefault
                    objW2Info.Box13_3 = emp.W2_3.GetValueOrDefault

                    ' State wages by the state each line was worked in, then the state tax withheld there.
                    For Each g In empLines.Where(Function(l) subject(l, Function(t) t.SWT) AndAlso Not String.IsNullOrEmpty(l.StateCode)).GroupBy(Function(l) l.StateCode.ToUpper)
                        AddNewState(objW2Info, arrStates, arrWages, arrTaxes, g.Key, g.Sum(Function(l) l.TotalAmount.GetValueOrDefault), True)
                    Next
                    For Each g In empTaxes.Where(Function(d) d.IdDescription = CLng(PR_DeductionDefault._StateWT) AndAlso Not String.IsNullOrEmpty(d.StateCode)).GroupBy(Function(d) d.StateCode.ToUpper)
                        Dim decTax As Decimal = g.Sum(Function(d) Math.Abs(d.Amount.GetValueOrDefault))
                        If g.Key = objW2Info.Box15_1_State Then
                            objW2Info.Box17_1_Taxes += decTax
                        ElseIf g.Key = objW2Info.Box15_2_State Then
                            objW2Info.Box17_2_Taxes += decTax
                        Else
                            AddNewState(objW2Info, arrStates, arrWages, arrTaxes, g.Key, decTax, False)
                        End If
                    Next
                    objW2Info.Box15_1_ID = StateEmployerID(stateIDs, objW2Info.Box15_1_State)
                    objW2Info.Box15_2_ID = StateEmployerID(stateIDs, objW2Info.Box15_2_State)

                    ' Local wages and tax of the employee's locality.
                    Dim decLocalTax As Decimal = withheld(PR_DeductionDefault._Local)
                    If decLocalTax <> 0 Then
                        objW2Info.Box18_1_Amount = wages(Function(t) t.Local)
                        objW2Info.Box19_1_Taxes = decLocalTax
                        If emp.LocalID.HasValue Then
                            Dim locality = db.PR_LocalityCode.Where(Function(x) x.Id = emp.LocalID.Value).FirstOrDefault
                            If locality IsNot Nothing Then objW2Info.Box20_1_Locality = If(String.IsNullOrEmpty(locality.W2Name), locality.LocalityName, locality.W2Name)
                        End If
                    End If

                    lstEmployeeW2Info.Add(objW2Info)

                    If Not IsNothing(arrStates(0)) Then
                        For intLoop As Integer = 0 To arrStates.Length - 1
                            If arrWages(intLoop) <> 0 Or arrTaxes(intLoop) <> 0 Then
                                lstW2AuxStateInfo.Add(New W2StateInfo With {.strStateCode = arrStates(intLoop), .strStateID = emp.Id.ToString(),
                                                                            .decStateWages = FormatNumber(arrWages(intLoop), 2), .decStateTaxes = FormatNumber(arrTaxes(intLoop), 2)})
                            End If
                        Next
                    End If
                Next
            End Using

            Call SaveEntires_W2(strW2Year, lstEmployeeW2Info)
            If lstW2AuxStateInfo.Count > 0 Then
                Call AddW2AUXStateInfo(strW2Year, lstW2AuxStateInfo)
            End If

        Catch exceptionError As Exception
            MsgBox(exceptionError.Message)
        End Try

    End Sub

    ''' <summary>The employer's withholding ID in a state (postal code), as the state setup keeps it under the state's name or code.</summary>
    Private Function StateEmployerID(ByVal stateIDs As List(Of PR_StateID), ByVal strCode As String) As String
        If String.IsNullOrEmpty(strCode) Then Return Nothing
        Return stateIDs.Where(Function(x) IsSameState(x.StateCode, strCode)).Select(Function(x) x.SWTID).FirstOrDefault
    End Function

#End Region

End Module
