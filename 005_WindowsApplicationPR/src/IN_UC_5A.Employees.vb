' Fills C1FlexGrid1 with one row per employee paid by regular checks between the two dates whose
' SUI-taxable wages for the current state come to more than zero, then writes the page count, wage
' total and row count into text boxes. Employees, pay lines, pre-tax deduction lines and the IDs
' of employees paid in the period are each read from the database once. The loops then filter
' those in-memory lists for each employee. Each employee's qualifying amounts are summed for that
' employee's row and also added to a running grand total.
Imports WELSANOR

Partial Friend Class IN_UC_5A
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Both dates are inclusive bounds on CheckDate. The method relies on g_strState, g_Year,
    ''' g_strConnectionString and g_MSGText being set beforehand.
    ''' </summary>
    Private Sub AddEmployeeSUIInfo(ByVal datQuarterFirstDay As Date, ByVal datQuarterLastDay As Date)
        ' The counters and result lists are typed Object, so calls such as .Item(i).EmployeeFName
        ' are late-bound and are only resolved at run time.
        Dim i, j As Object
        Dim sCurState As String = GetStateCode(g_strState)
        Dim dblSUI, dblTaxableWages As Decimal

        Dim sngCheckAmountTotal As Decimal
        C1FlexGrid1.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        ' Setting the row count to zero removes every row. Each Rows.Add then appends, Rows.Count
        ' - 1 is always the row just added, and the final count equals the number of employees
        ' listed.
        C1FlexGrid1.Rows.Count = 0
        Dim db = New MyDatabaseContext(g_strConnectionString)
        ' The context is only read from here, so change tracking is switched off.
        db.ObjectTrackingEnabled = False
        Dim rSelEE_Infos As Object = Nothing
        Dim rquarterly_SUI_PayInfos As Object
        Dim lstEmpID As List(Of Long?)
        Dim i_Emp As Integer
        sngCheckAmountTotal = 0

        Try
            Dim lngTotal As Long
            Dim sngStateSetup As Single = CSng(GetStateSetupInfo(g_Year, g_strState, 2))
            Dim strFName, strLName, strMInitial, strSSN As String
            Dim objEncrypt As MainSecurityManager
            ' EE - Main Employee Information
            Dim rEE_Infos = (From d In db.PR_EmployeeInfo
                             Where d.SUI AndAlso d.EmpType <> PR_EmployeeType._1099
                             Select New With {.id = d.Id, .EmployeeFName = d.FName, .EmployeeLName = d.LName, .EmployeeMInitial = d.MInitial, .Temp = d.SSN}).ToList
            ' SUI pay information of the quarter
            Dim rTotal_SUI_PayInfos = (From p In db.PR_PayInformation
                                       Join pt In db.PR_PayType On p.IdDescription Equals pt.IdDescription
                                       Where p.Main_CheckRegister.CheckDate >= datQuarterFirstDay And
                                             p.Main_CheckRegister.CheckDate <= datQuarterLastDay AndAlso
                                             p.Main_CheckRegister.CheckType.Equals(2) And
                                             p.SUICode = sCurState And
                                             p.PayType And
                                             p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                                       Select New With {.empID = p.Main_CheckRegister.IdEmployee, .CheckDate = p.Main_CheckRegister.CheckDate,
                                                        .PostID = p.PostID, .SUICode = p.SUICode, .SUI = pt.SUI, .PayType = p.PayType,
                                                        .TaxMethod = p.TaxMethod, .TotalAmount = p.TotalAmount,
                                                        .IdDescription = p.IdDescription,
                                                        .EmployeeSUI = p.Main_CheckRegister.PR_EmployeeInfo.SUI}).ToList
            ' SUI pre-tax deduction information of the quarter
            Dim rTotal_SUI_PreTaxInfos = (From p In db.PR_PayInformation
                                          Join pt In db.PR_PreTaxDeduction On p.IdDescription Equals pt.IdDescription
                                          Where p.Main_CheckRegister.CheckDate >= datQuarterFirstDay And
                                                p.Main_CheckRegister.CheckDate <= datQuarterLastDay AndAlso
                                                p.Main_CheckRegister.CheckType.Equals(2) And
                                                (p.SUICode = sCurState Or p.StateOtherCode = sCurState) And
                                                p.PayType = False And
                                                p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                                          Select New With {.empID = p.Main_CheckRegister.IdEmployee, .CheckDate = p.Main_CheckRegister.CheckDate,
                                                           .PostID = p.PostID, .SUICode = p.SUICode, .SUI = pt.SUI, .PayType = p.PayType,
                                                           .TaxMethod = p.TaxMethod, .TotalAmount = p.TotalAmount,
                                                           .IdDescription = p.IdDescription,
                                                           .EmployeeSUI = p.Main_CheckRegister.PR_EmployeeInfo.SUI}).ToList
            ' Employees paid in the quarter
            lstEmpID = (From d In db.Main_CheckRegister
                        Where d.CheckDate >= datQuarterFirstDay And
                              d.CheckDate <= datQuarterLastDay AndAlso
                              d.CheckType.Equals(2) And
                              d.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                        Select d.IdEmployee).Distinct.ToList

            dblSUI = 0
            dblTaxableWages = 0
            strFName = String.Empty
            strLName = String.Empty
            strMInitial = String.Empty
            strSSN = String.Empty
            objEncrypt = New MainSecurityManager

            ' Employee Select
            For i_Emp = 0 To lstEmpID.Count - 1
                ' Selected Employee Info
                lngTotal = lstEmpID(i_Emp).Value
                ' Only employees with the SUI flag set who are not 1099 are in rEE_Infos. An
                ' employee who was paid but lacks that flag matches nothing here, gets no row and
                ' adds nothing to the total.
                rSelEE_Infos = (From d In rEE_Infos
                                Where d.id = lngTotal).ToList
                For i = 0 To rSelEE_Infos.Count - 1
                    ' Appending "" turns a Nothing field into an empty string, so the later Length
                    ' test on the SSN cannot fail on a missing value.
                    strFName = rSelEE_Infos.Item(i).EmployeeFName & ""
                    strLName = rSelEE_Infos.Item(i).EmployeeLName & ""
                    strMInitial = rSelEE_Infos.Item(i).EmployeeMInitial & ""
                    strSSN = rSelEE_Infos.Item(i).Temp & ""
                    ' The sums are reset for each employee so that amounts never carry over from
                    ' the previous one.
                    dblSUI = 0
                    dblTaxableWages = 0

                    ' separate employee pay information
                    If rTotal_SUI_PreTaxInfos.Count = 0 Then
                        ' With no pre-tax lines in the period, only this employee's pay lines are
                        ' used.
                        rquarterly_SUI_PayInfos = (From d In rTotal_SUI_PayInfos
                                                   Where d.empID = lngTotal).ToList
                    Else
                        ' The employee's pay lines are combined with every pre-tax line in the
                        ' period, ordered by check date. The outer Where then keeps only this
                        ' employee's pre-tax lines as well.
                        rquarterly_SUI_PayInfos = (From d In (From e In rTotal_SUI_PayInfos
                                                              Where e.empID = lngTotal).Union(rTotal_SUI_PreTaxInfos)
                                                   Order By d.CheckDate
                                                   Where d.empID = lngTotal).ToList
                    End If

                    ' A line counts only when its SUICode equals the current state, so pre-tax
                    ' lines picked up through StateOtherCode alone add nothing. Pay lines count
                    ' when both the employee's and the pay type's SUI flags are set. For non-pay
                    ' lines, TaxMethod 2 counts when the deduction's SUI flag is off, and other
                    ' methods count when it is on. For example, a 3000 SUI pay line plus a 200
                    ' TaxMethod 2 line whose SUI flag is off gives 3200.
                    For j = 0 To rquarterly_SUI_PayInfos.Count - 1
                        If rquarterly_SUI_PayInfos.Item(j).SUICode = sCurState Then
                            If rquarterly_SUI_PayInfos.Item(j).PayType Then
                                If rquarterly_SUI_PayInfos.Item(j).SUICode = sCurState AndAlso rquarterly_SUI_PayInfos.Item(j).EmployeeSUI AndAlso rquarterly_SUI_PayInfos.Item(j).SUI Then
                                    dblTaxableWages += rquarterly_SUI_PayInfos.Item(j).TotalAmount
                                End If
                            Else
                                If rquarterly_SUI_PayInfos.Item(j).TaxMethod = 2 Then
                                    If rquarterly_SUI_PayInfos.Item(j).SUICode = sCurState AndAlso rquarterly_SUI_PayInfos.Item(j).EmployeeSUI AndAlso Not rquarterly_SUI_PayInfos.Item(j).SUI Then
                                        dblTaxableWages += rquarterly_SUI_PayInfos.Item(j).TotalAmount
                                    End If
                                Else
                                    If rquarterly_SUI_PayInfos.Item(j).SUICode = sCurState AndAlso rquarterly_SUI_PayInfos.Item(j).EmployeeSUI AndAlso rquarterly_SUI_PayInfos.Item(j).SUI Then
                                        dblTaxableWages += rquarterly_SUI_PayInfos.Item(j).TotalAmount
                                    End If
                                End If
                            End If
                        End If
                    Next

                    ' Employees whose summed amount is zero or negative get no row and add nothing
                    ' to the total.
                    If dblTaxableWages > 0 Then
                        C1FlexGrid1.Rows.Add()
                        ' The SSN is decrypted with g_MSGText before display. An empty SSN leaves
                        ' column 1 blank. Column 0 is never written.
                        If strSSN.Length > 0 Then C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 1) = objEncrypt.StringDecrypt(strSSN, g_MSGText)
                        ' First name, middle initial and last name go on separate lines within one
                        ' cell.
                        C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 2) = strFName & vbCrLf & strMInitial & vbCrLf & strLName
                        C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 3) = dblTaxableWages
                        sngCheckAmountTotal += dblTaxableWages
                    End If
                Next
            Next
            ' The grid has no fixed rows, so this count is exactly the number of employees listed.
            Dim iTotal As Integer = C1FlexGrid1.Rows.Count
            ' Pages hold 25 rows, rounded up. For example, 26 rows give 2 pages, 50 rows give
            ' 2, and an empty grid gives 1, the one page that is still printed.
            TextBox10.Text = IIf(iTotal > 0 AndAlso iTotal Mod 25 = 0, iTotal / 25, Int(iTotal / 25) + 1)
            ' The same grand total is shown in both boxes.
            TextBox12.Text = FormatNumber(sngCheckAmountTotal, 2)
            TextBox13.Text = FormatNumber(sngCheckAmountTotal, 2)
            ' The row count is converted implicitly from Integer to text.
            TextBox14.Text = iTotal
        Catch exErr As Exception
            ' A failure anywhere stops the build where it is, so the grid may keep the rows
            ' already added, while the summary boxes are left unchanged.
            MsgBox(exErr.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

End Class
