''' <summary>
''' Builds an annual state unemployment (SUI) wage report for a chosen year and state, with one grid
''' row per employee and a grand-total row, and hands that grid to a print form. Changing either
''' combo box reruns RetrieveInfomation, which reloads the state's SUI rate and wage cap into the
''' two fields and rebuilds the grid from payroll data. ActOk_Click then reads those fields and the
''' grid's total row to compose the report parameter string. Because of the form's event order, the
''' grid is filled only once a state is selected.
''' </summary>
Friend Class PR_EmployerAnnualSUIReport

    ''' <summary>
    ''' SUI rate and taxable-wage cap for the selected year and state, both 0 until
    ''' RetrieveInfomation loads them; ActOk_Click reads both, and the cap drives column 5.
    ''' </summary>
    Private m_dblSUIRate As Decimal = Nothing
    Private m_dblSUIMaxWages As Decimal = Nothing

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        Try
            Dim strReportParam As String = String.Empty

            Dim frmC1Report As New PR_ReportC1PrintDocument
            ''Passing Grid to print report
            frmC1Report.fgTemp1 = C1FlexGrid1

            ' The global report index and g_strReportParameters are set before the dialog opens,
            ' and the grid is handed to the form directly.
            g_ReportIndex = Utility.ReportListEnum.PR_EmployerAnnualReport

            strReportParam = ComboBox1.Text & PRCompany.g_GetString(983778) & ComboBox2.Text & PRCompany.g_GetString(983784) & m_dblSUIRate.ToString & PRCompany.g_GetString(983790) & m_dblSUIMaxWages.ToString

            ' Subtotals are placed above the data, so row 0 is the header and row 1 is the
            ' grand-total row; more than two rows means at least one employee row exists, and row
            ' 1 columns 3 to 5 hold the summed totals.
            If C1FlexGrid1.Rows.Count > 2 Then
                strReportParam = strReportParam & PRCompany.g_GetString(983796) & C1FlexGrid1.Item(1, 3).ToString & PRCompany.g_GetString(983802) & C1FlexGrid1.Item(1, 4).ToString & PRCompany.g_GetString(983808) & C1FlexGrid1.Item(1, 5).ToString
            Else
                ' With no employee rows the grid has only the header, or a header plus an empty
                ' total row, so the total values are left out of the string.
                strReportParam = ComboBox1.Text & PRCompany.g_GetString(983814) & ComboBox2.Text & PRCompany.g_GetString(983820) & m_dblSUIRate.ToString & PRCompany.g_GetString(983826) & m_dblSUIMaxWages.ToString & PRCompany.g_GetString(983832)
            End If


            g_strReportParameters = strReportParam

            If frmC1Report.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            End If
            ' The report form is disposed once the modal dialog returns, whatever its result.
            frmC1Report.Dispose()

        Catch ex As Exception
            MsgBox(PRCompany.g_GetString(983848) & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        End Try
    End Sub

    Private Sub PR_EmployerAnnualSUIReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' Setting SelectedIndex fires ComboBox1_SelectedIndexChanged, which only queries when a
        ' state is already selected.
        GetYearList(ComboBox1)
        ComboBox1.SelectedIndex = 0

        GetCustomerStatesList(ComboBox2)
        ' Setting the default state fires ComboBox2_SelectedIndexChanged, which fills the grid for
        ' the first time.
        ComboBox2.SelectedIndex = g_intDefaultIndexState_Setup

    End Sub
    Private Sub RetrieveInfomation()
        Dim index As Object
        Dim subIndex As Object
        Dim intLoop As Integer

        Dim strYear As String = ComboBox1.Text
        Dim strState As String = ComboBox2.Text
        ' Parsing with the invariant culture reads "1/1/2023" as month/day/year on any machine, so
        ' the period always covers Jan 1 through Dec 31 of the selected year.
        Dim strStartPeriod As Date = Date.Parse("1/1/" & strYear, System.Globalization.CultureInfo.InvariantCulture)
        Dim strEndPeriod As Date = Date.Parse("12/31/" & strYear, System.Globalization.CultureInfo.InvariantCulture)
        Dim curMEEIncome As Decimal = 0
        Dim curMERIncome As Decimal = 0

        ' The rate and cap are refreshed before the grid is rebuilt so that column 5 and the
        ' report parameters use the current year and state.
        m_dblSUIRate = GetStateSetupInfo(strYear, strState, FixedODTSetupListEnum.SUIRate)
        m_dblSUIMaxWages = GetStateSetupInfo(strYear, strState, FixedODTSetupListEnum.SUIMaxWages)

        Dim objList As Object = Nothing
        Dim objTotalWagesList As Object = Nothing
        Dim strEmpID As String = String.Empty
        Dim strFirstName As String = String.Empty
        Dim strLastName As String = String.Empty
        Dim strMinitial As String = String.Empty
        Dim strFederalID As String = String.Empty

        ''Clear grid first
        C1FlexGrid1.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        ' Only the header row is kept, so earlier employee and subtotal rows do not carry over.
        C1FlexGrid1.Rows.Count = 1

        Try
            Dim intEmpID As Long = 0

            Dim myDatabaseContext As New MyDatabaseContext(g_strConnectionString)
            ' Every query here only reads data, so object tracking is switched off.
            myDatabaseContext.ObjectTrackingEnabled = False

            ' Four lists are loaded into memory up front: SUI-flagged non-officer employees; the
            ' year's wage earnings lines for this state (PayType true) with their pay-type SUI
            ' flag; the matching pre-tax deduction lines (PayType false); and the distinct IDs of
            ' non-officer, SUI-flagged employees whose SUI state matches and who have wage checks
            ' in the year.
            Dim PR_Question2 = (From p In myDatabaseContext.PR_EmployeeInfo Where p.SUI AndAlso p.EmpType <> EmploymentTypeList.Officer_Employee Select id = p.Id, EmployeeClass = p.[Class], EmployeeFName = p.FName, EmployeeLName = p.LName, EmployeeMInitial = p.MInitial, p.EmpID, EmployeeSUI = p.SUI, EmployeeSDI = p.SDI).ToList()

            'object_paycheckdetail
            Dim PR_PaycheckDetail = (From p In myDatabaseContext.PR_PayInformation Join pt In myDatabaseContext.PR_PayType On p.IdDescription Equals pt.IdDescription Where CDate(p.Main_CheckRegister.CheckDate) >= strStartPeriod And CDate(p.Main_CheckRegister.CheckDate) <= strEndPeriod AndAlso p.Main_CheckRegister.CheckType.Equals(CInt(CheckTypeEnum.Wages)) And p.SUICode = strState And p.PayType And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> EmploymentTypeList.Officer_Employee Select empID = p.Main_CheckRegister.IdEmployee, p.Main_CheckRegister.CheckDate, p.PostID, p.SUICode, p.StateOtherCode, pt.SUI, pt.SDI, p.PayType, p.TaxMethod, p.TotalAmount).ToList()

            'Object_Paychecktax
            Dim PR_PaycheckDetailPreTax = (From p In myDatabaseContext.PR_PayInformation Join pt In myDatabaseContext.PR_PreTaxDeduction On p.IdDescription Equals pt.IdDescription Where CDate(p.Main_CheckRegister.CheckDate) >= strStartPeriod And CDate(p.Main_CheckRegister.CheckDate) <= strEndPeriod AndAlso p.Main_CheckRegister.CheckType.Equals(CInt(CheckTypeEnum.Wages)) And p.SUICode = strState And p.PayType = False And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> EmploymentTypeList.Officer_Employee Select empID = p.Main_CheckRegister.IdEmployee, p.Main_CheckRegister.CheckDate, p.PostID, p.SUICode, p.StateOtherCode, pt.SUI, pt.SDI, p.PayType, p.TaxMethod, p.TotalAmount).ToList()

            ''PR Checkregister
            Dim PR_CheckRegister = (From pc In myDatabaseContext.Main_CheckRegister Where pc.CheckDate >= strStartPeriod And pc.CheckDate <= strEndPeriod AndAlso pc.CheckType.Equals(CInt(CheckTypeEnum.Wages)) And pc.PR_EmployeeInfo.EmpType <> EmploymentTypeList.Officer_Employee And pc.PR_EmployeeInfo.SUI And pc.PR_EmployeeInfo.SUICode = strState).Select(Function(p) p.IdEmployee).Distinct().ToList()
            'and with wages only
            If PR_CheckRegister.Count > 0 Then
                ' Each distinct employee ID from the check register gets at most one grid row.
                For intLoop = 0 To PR_CheckRegister.Count - 1
                    'get employee class
                    intEmpID = PR_CheckRegister(intLoop).Value

                    objList = PR_Question2.Where(Function(x) x.id.Equals(intEmpID)).ToList
                    ' Totals are reset per employee, so one person's amounts never carry into the
                    ' next row.
                    curMERIncome = 0
                    curMEEIncome = 0

                    strFirstName = "" : strLastName = "" : strMinitial = "" : strFederalID = "" : strEmpID = ""

                    For index = 0 To objList.Count - 1

                        strEmpID = objList.Item(index).EmpID & ""
                        strFirstName = objList.Item(index).EmployeeFName & ""
                        strLastName = objList.Item(index).EmployeeLName & ""
                        strMinitial = objList.Item(index).EmployeeMInitial & ""

                        ' When pre-tax lines exist, the whole pre-tax list is appended and then
                        ' filtered by empID again; ordering by check date does not change the
                        ' sums.
                        If PR_PaycheckDetailPreTax.Count = 0 Then
                            objTotalWagesList = PR_PaycheckDetail.Where(Function(x) x.empID.Equals(intEmpID)).ToList
                        Else
                            objTotalWagesList = PR_PaycheckDetail.Where(Function(x) x.empID.Equals(intEmpID)).Concat(PR_PaycheckDetailPreTax).OrderBy(Function(x) x.CheckDate).Where(Function(x) x.empID.Equals(intEmpID)).ToList
                        End If

                        For subIndex = 0 To objTotalWagesList.Count - 1
                            If objTotalWagesList.Item(subIndex).SUICode = strState Then
                                ' Earnings lines go to column 3 only when both the employee and
                                ' the pay type are flagged SUI; any other earnings go to column 4.
                                If objTotalWagesList.Item(subIndex).PayType Then
                                    ' Example: with the employee flagged SUI, a 1000 earnings line
                                    ' whose pay type is SUI adds to column 3, while a 200 line
                                    ' whose pay type is not SUI adds to column 4.
                                    If objTotalWagesList.Item(subIndex).SUICode = strState AndAlso objList.Item(index).EmployeeSUI AndAlso objTotalWagesList.Item(subIndex).SUI Then
                                        curMEEIncome = curMEEIncome + objTotalWagesList.Item(subIndex).TotalAmount
                                    Else
                                        curMERIncome = curMERIncome + objTotalWagesList.Item(subIndex).TotalAmount
                                    End If
                                ElseIf objTotalWagesList.Item(subIndex).TaxMethod = 2 Then
                                    ' For deduction lines with TaxMethod 2 the test is reversed:
                                    ' the amount counts toward column 3 only when the deduction's
                                    ' SUI flag is off.
                                    If objTotalWagesList.Item(subIndex).SUICode = strState AndAlso objList.Item(index).EmployeeSUI AndAlso Not objTotalWagesList.Item(subIndex).SUI Then
                                        curMEEIncome = curMEEIncome + objTotalWagesList.Item(subIndex).TotalAmount
                                    Else
                                        curMERIncome = curMERIncome + objTotalWagesList.Item(subIndex).TotalAmount
                                    End If
                                Else
                                    ' Deduction lines with any other TaxMethod follow the same
                                    ' rule as earnings.
                                    If objTotalWagesList.Item(subIndex).SUICode = strState AndAlso objList.Item(index).EmployeeSUI AndAlso objTotalWagesList.Item(subIndex).SUI Then
                                        curMEEIncome = curMEEIncome + objTotalWagesList.Item(subIndex).TotalAmount
                                    Else
                                        curMERIncome = curMERIncome + objTotalWagesList.Item(subIndex).TotalAmount
                                    End If
                                End If
                            End If
                        Next

                        ' An employee whose two totals are both zero or negative gets no row.
                        If curMEEIncome > Decimal.Zero Or curMERIncome > Decimal.Zero Then
                            C1FlexGrid1.Rows.Add()
                            C1FlexGrid1.Item(C1FlexGrid1.Rows.Count - 1, 1) = strEmpID
                            ' With a last name, column 2 joins last name, first name and initial
                            ' using separator texts from g_GetString.
                            If strLastName.Length > 0 Then
                                C1FlexGrid1.Item(C1FlexGrid1.Rows.Count - 1, 2) = strLastName & PRCompany.g_GetString(984900) & strFirstName & PRCompany.g_GetString(984906) & strMinitial
                            Else
                                C1FlexGrid1.Item(C1FlexGrid1.Rows.Count - 1, 2) = strFederalID & ""
                            End If

                            C1FlexGrid1.Item(C1FlexGrid1.Rows.Count - 1, 3) = curMEEIncome
                            C1FlexGrid1.Item(C1FlexGrid1.Rows.Count - 1, 4) = curMERIncome

                            ' Column 3 above the cap is shown as excess wages; with a cap of 7000,
                            ' a total of 9500 gives 2500 and a total of 6000 gives 0.
                            If curMEEIncome > m_dblSUIMaxWages Then
                                C1FlexGrid1.Item(C1FlexGrid1.Rows.Count - 1, 5) = curMEEIncome - m_dblSUIMaxWages
                            Else
                                C1FlexGrid1.Item(C1FlexGrid1.Rows.Count - 1, 5) = 0
                            End If
                        End If
                    Next

                Next

                ' Old subtotals are cleared first; the grand totals of columns 3, 4 and 5 are then
                ' added as a row placed above the data, which is the row ActOk_Click reads.
                C1FlexGrid1.Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Clear)
                C1FlexGrid1.SubtotalPosition = C1.Win.C1FlexGrid.SubtotalPositionEnum.AboveData
                C1FlexGrid1.Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, -1, 3, PRCompany.g_GetString(984912))
                C1FlexGrid1.Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, -1, 4, PRCompany.g_GetString(984938))
                C1FlexGrid1.Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, -1, 5, PRCompany.g_GetString(984964))
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Any change of state rebuilds the grid for the current year.
        RetrieveInfomation()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' During Load the year is set before the state list is filled, and this check skips the
        ' query until a state is selected.
        If ComboBox2.SelectedIndex >= 0 Then
            RetrieveInfomation()

        End If
    End Sub


End Class
