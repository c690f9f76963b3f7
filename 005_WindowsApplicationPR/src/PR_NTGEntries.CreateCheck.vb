' Builds a check for one employee from a single entered amount, working from that amount to a
' gross wage and the taxes taken from it. ValidateEntries checks the form inputs that CreateCheck
' later converts without guards, such as the employee cell and the check date. CreateCheck seeds a
' gross estimate into the pay grid, fills the wage-base accumulators, then runs the federal, state
' and local tax calculations in a fixed order, because some results feed later ones. Pre-tax and
' misc grid rows are totalled by the two helpers at the end, and the check succeeds only when
' gross minus total tax equals the entered amount.
Imports C1.Win.C1FlexGrid
Imports System.Data.Linq
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports C1.Win.C1Input
Imports C1.C1Excel
Imports C1.Win.C1Command
Imports C1.Win.C1List
Imports C1.C1Pdf
Imports System.Drawing.Printing
Imports C1.C1Preview
Imports C1.Util.Win
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports C1.C1Zip
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports C1.Win.C1Ribbon
Partial Class PR_NTGEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "Validate Entries"
    ''' <summary>
    ''' Stops at the first failing check, shows its numbered message and returns False, so only one
    ''' problem is reported per call; True means every check passed.
    ''' </summary>
    Private Function ValidateEntries() As Boolean
        If String.IsNullOrEmpty(ComboBox2.Text) = True Then
            Module_MSG.AMEMessageBoxShow(1, "Not a valid Employee Code")
            Return False
        End If

        ' Cell (0,1) of this grid holds the employee Id that CreateCheck converts with CInt, so an
        ' empty cell has to be rejected here.
        If String.IsNullOrEmpty(C1FlexGrid6.Item(0, 1)) = True Then
            Module_MSG.AMEMessageBoxShow(2, "Worksite ID cannot be empty.")
            Return False
        End If

        If Not IsDate(c1DateEdit1.Text) Then
            Module_MSG.AMEMessageBoxShow(4, "Check date is incomplete or not a valid date.")
            Return False
        End If
        ' Runs only after IsDate has passed, so this check always receives parseable text.
        If Not Module_DateFormat.CheckExpiryDate(c1DateEdit1.Text) Then
            Module_MSG.AMEMessageBoxShow(20, "Check month and year don't match.")
            Return False
        End If

        ' Parsing is safe here because IsDate already accepted the text; only the year part is
        ' used, together with the pay-period text, to confirm that the rate setup exists.
        Dim Year As Date = Date.Parse(c1DateEdit1.Value)
        If Not Module_CreateCheck.CheckRatesAndLimitSetup(Year.Year, ComboBox9.Text) Then
            Module_MSG.AMEMessageBoxShow(16, "Rates and Limits were not setup for this year.")
            Return False
        End If

        If Not IsDate(C1DateEdit2.Text) Then
            Module_MSG.AMEMessageBoxShow(5, "Start Date is incomplete or not a valid date.")
            Return False
        End If

        If Not IsDate(C1DateEdit3.Text) Then
            Module_MSG.AMEMessageBoxShow(6, "End Date is incomplete or not a valid date.")
            Return False
        End If

        Return True

    End Function
#End Region

#Region "Create Check"

    ''' <summary>
    ''' Grosses up the entered amount, computes each applicable tax into a running total, applies
    ''' the pre-tax and misc grid rows, writes the results to the screen grids, and returns True
    ''' only if the result balances back to the entered amount.
    ''' </summary>
    Private Function CreateCheck() As Boolean
        'This subroutine cannot be used for all checks, since validation and other operations can differ from check to check

        Dim decERRate As Decimal = 1.3D

        Dim decBoxInfo As Decimal = 0D
        Dim dblFedNTGAmount As Decimal = 0D
        Dim dblTotalNTGTax As Decimal = 0D

        ' Val reads any leading numeric part of the text and gives 0 for text that does not start
        ' with a number, so a blank entry leads to a zero gross.
        Dim decERTextEntry As Decimal = Val(TextBox2.Text)

        ' Starting gross is 1.3 times the entry, rounded to two places; for example, an entry of
        ' 1000 gives 1300.00, and an entry of 123.45 gives 160.485, which rounds to 160.49.
        Dim dblTotalNTGWAmount As Decimal = CDec(FormatNumber(decERRate * decERTextEntry, 2))

        Dim dblTotalFITAType3 As Decimal = 0D
        Dim dblTotalSwFrmLInfo As Decimal = 0D

        'Misc Information
        Dim dblTotalMiscDeductionAmount As Decimal = 0D

        Dim dblTaxAmount As Decimal = 0D
        Dim intTotalHours As Decimal = 0D

        'Federal Variables
        Dim decFITWAmount As Decimal = 0D
        Dim SocSecSubjectWages As Decimal = 0D
        Dim MedicareAmt As Decimal = 0D
        Dim decTotalSubjectWages As Decimal = 0D
        Dim NJWorkerWageAmt As Decimal = 0D
        Dim OR_WCTax As Decimal = 0D
        Dim decTotalMedSubjectWages As Decimal = 0D
        Dim decSSTaxbleWages As Decimal = 0D

        'State - Local Tax Variables
        Dim decLocalBox As Decimal = 0D

        Dim dblMedEIC As Decimal = 0D
        Dim dblEIC As Decimal = 0D
        Dim SocSecTipsAmt As Decimal = 0D

        ' CInt throws on a non-numeric cell; that throw happens before the Try, so it is not
        ' caught by the handler below.
        Dim intEmployeeId As Integer = CInt(C1FlexGrid6.Item(0, 1))

        Dim Year As Date = Date.Parse(c1DateEdit1.Value)
        Dim strYear As String = Year.Year
        Dim strPayType As String = ComboBox5.Text
        Dim strPayPeriod As String = ComboBox9.Text.ToUpper
        Dim strResCode As String = ComboBox6.Text.ToUpper
        Dim strNTGWageType As String = ComboBox7.Text.ToUpper
        ' Holds the check date (not the start date), which is passed to the state-other and local
        ' tax calculations.
        Dim strBegDate As String = c1DateEdit1.Value.ToString

        CheckPayTypeEntries()

        ' Writes the gross estimate into the pay grid before the subject-wage calculation runs;
        ' the same cell is overwritten with the final net-of-EIC gross near the end.
        C1FlexGrid4.Item(1, 2) = dblTotalNTGWAmount
        Try

            ' The order is important, must calculate subject wages first
            intTotalHours = CalculateTotalHours_wo_Sick_Vacation_Holiday()

            ' The tax branches below test these variables, so they rely on this call filling them
            ' from the pay-type entries.
            CalculateSubWagesForPayType(decFITWAmount,
                                        SocSecSubjectWages,
                                        MedicareAmt,
                                        decTotalSubjectWages,
                                        NJWorkerWageAmt,
                                        OR_WCTax,
                                        decTotalMedSubjectWages,
                                        decSSTaxbleWages)

            ' A count above one means the pre-tax grid has at least one row beyond its first row,
            ' so there are pre-tax entries to apply to the wage bases.
            If C1FlexGrid2.Rows.Count > 1 Then
                CalculateSubWagesForPreTaxDed(decFITWAmount,
                                              SocSecSubjectWages,
                                              MedicareAmt,
                                              decTotalSubjectWages,
                                              NJWorkerWageAmt,
                                              decTotalMedSubjectWages,
                                              decSSTaxbleWages,
                                              dblMedEIC,
                                              dblEIC,
                                              SocSecTipsAmt)
            End If

            Dim varExempt As String

            ' Assigning the integer Id to a String relies on VB conversion; the query below
            ' compares it back against the numeric Id column.
            varExempt = intEmployeeId

            Dim BoxW4Step2 As Boolean = False

            Dim defaultDataContext As New MyDatabaseContext(g_strConnectionString)
            ' Change tracking is turned off because the record is only read; LINQ to SQL requires
            ' this setting before the first query on the context.
            defaultDataContext.ObjectTrackingEnabled = False
            Dim queryEmployeeInfo As Table(Of PR_EmployeeInfo) = defaultDataContext.PR_EmployeeInfo

            ' First throws when no employee row matches, and that exception is reported by the
            ' Catch below.
            Dim employeeInfoData As PR_EmployeeInfo = (From employeeInfo In queryEmployeeInfo
                                                  Where employeeInfo.Id = varExempt).First


            ' Federal Income Tax (FIT)
            If employeeInfoData IsNot Nothing Then

                ' Unchecked runs the full employee tax set; checked runs only Social Security and
                ' Medicare.
                If CheckBox2.Checked = False Then

                    ' FIT needs both a positive FIT wage base and the employee's FWT flag;
                    ' BoxW4Step2 stays False when the stored value is null.
                    If decFITWAmount > 0 AndAlso employeeInfoData.FWT Then
                        If Not IsNothing(employeeInfoData.BoxW4Step2) Then
                            BoxW4Step2 = employeeInfoData.BoxW4Step2
                        End If

                        ' The result is kept in decBoxInfo, because the state withholding call
                        ' later receives it, so FIT must be computed before SWT.
                        dblTaxAmount = Module_CreateCheck.CalculateFederalWithholding_Check(strYear, intEmployeeId, m_EmployeeSSN, decFITWAmount, dblTotalNTGWAmount, employeeInfoData.FWTFixedAmount, employeeInfoData.FWTValue, employeeInfoData.FWTType, strPayType, employeeInfoData.FederalMaritalStatus, employeeInfoData.FedExempt, BoxW4Step2, m_EmployeeDOH)

                        If dblTaxAmount > 0 Then
                            ' Total NTG tax
                            dblTotalNTGTax = dblTotalNTGTax + dblTaxAmount

                            ' FIT Deduction
                            decBoxInfo = dblTaxAmount
                        End If

                    End If

                    ' Social Security
                    If SocSecSubjectWages > 0 AndAlso employeeInfoData.FICA Then
                        ' Both this result and Medicare are also summed into dblFedNTGAmount,
                        ' apart from the total tax.
                        dblTaxAmount = Module_CreateCheck.CalculateSocialSecurity_Check(strYear, intEmployeeId, SocSecSubjectWages)

                        If dblTaxAmount > 0 Then
                            ' Total NTGTax
                            dblTotalNTGTax = dblTotalNTGTax + dblTaxAmount
                            dblFedNTGAmount = dblFedNTGAmount + dblTaxAmount
                        End If
                    End If

                    'Medicare
                    If MedicareAmt > 0 AndAlso employeeInfoData.MED Then
                        dblTaxAmount = Module_CreateCheck.CalculateMedicare_Check(strYear, intEmployeeId, employeeInfoData.FederalMaritalStatus, MedicareAmt)

                        If dblTaxAmount > 0 Then
                            ' Total NTGTax
                            dblTotalNTGTax = dblTotalNTGTax + dblTaxAmount
                            dblFedNTGAmount = dblFedNTGAmount + dblTaxAmount
                        End If

                    End If

                    'SWT
                    If decTotalSubjectWages > 0 AndAlso employeeInfoData.SWT Then
                        ' Receives the FIT amount through decBoxInfo, which is 0 when FIT was
                        ' skipped or came out non-positive.
                        dblTaxAmount = Module_CreateCheck.CalculateStateWithholding_Check(strYear, strPayPeriod, intEmployeeId, decBoxInfo, decTotalSubjectWages, dblTotalNTGWAmount, employeeInfoData.SWTFixedAmount, employeeInfoData.SWTValue, employeeInfoData.SWTType, strPayType, employeeInfoData.StateMaritalStatus, employeeInfoData.FedExempt, employeeInfoData.StateExempt, employeeInfoData.AddCode1)

                        If dblTaxAmount > 0 Then
                            ' For the IHS pay period, the state amount is saved as decLocalBox,
                            ' which both local tax calls below receive, so this must run before
                            ' them.
                            If strPayPeriod = IHSPayament Then
                                decLocalBox = dblTaxAmount
                            End If

                            ' Total NTGTax
                            dblTotalNTGTax = dblTotalNTGTax + dblTaxAmount
                        End If
                    End If

                    ' State unemployment
                    If NJWorkerWageAmt > 0 AndAlso employeeInfoData.SUI Then
                        ' Unemployment tax is computed only for these four wage types; any other
                        ' wage type adds nothing here, even when the SUI flag is set.
                        If strNTGWageType = StateName1 OrElse strNTGWageType = StateName5 OrElse strNTGWageType = NTGAdditionalState1 OrElse strNTGWageType = StateName6 Then

                            ' Receives the display text of the first local-grid cell and the hours
                            ' total that excludes sick, vacation and holiday time.
                            dblTaxAmount = Module_CreateCheck.CalculateStateUnemploymentTax_Check(strYear, strNTGWageType, intEmployeeId, OR_WCTax, intTotalHours, C1FlexGrid7.GetDataDisplay(0, 0))
                            If dblTaxAmount > 0 Then
                                ' Total NTGTax
                                dblTotalNTGTax = dblTotalNTGTax + dblTaxAmount
                            End If
                        End If
                    End If

                    If NJWorkerWageAmt > 0 AndAlso employeeInfoData.SDI Then

                        ' The two calls differ only in their last argument: False for the normal
                        ' pay period and True for every other period.
                        If strPayPeriod = NormalPayment Then
                            dblTaxAmount = Module_CreateCheck.CalculateStateOtherTax_Check(strYear,
                                                                             strResCode,
                                                                             intEmployeeId,
                                                                             strBegDate,
                                                                             NJWorkerWageAmt,
                                                                             strPayType,
                                                                             employeeInfoData.StateMaritalStatus,
                                                                             employeeInfoData.FedExempt,
                                                                             employeeInfoData.StateExempt,
                                                                             employeeInfoData.AddCode1,
                                                                             ComboBox4.Text,
                                                                             ComboBox1.SelectedIndex,
                                                                             False)

                            If dblTaxAmount > 0 Then
                                dblTotalNTGTax = dblTotalNTGTax + dblTaxAmount
                            End If

                        Else
                            dblTaxAmount = Module_CreateCheck.CalculateStateOtherTax_Check(strYear,
                                                                             strResCode,
                                                                             intEmployeeId,
                                                                             strBegDate,
                                                                             NJWorkerWageAmt,
                                                                             strPayType,
                                                                             employeeInfoData.StateMaritalStatus,
                                                                             employeeInfoData.FedExempt,
                                                                             employeeInfoData.StateExempt,
                                                                             employeeInfoData.AddCode1,
                                                                             ComboBox4.Text,
                                                                             ComboBox1.SelectedIndex,
                                                                             True)

                            ' For the state tax period, the state-other result is added only when
                            ' a statewide transit tax Id above 0 exists; the Id is also stored in
                            ' the form field.
                            If strPayPeriod = StateTaxPayment Then
                                m_StateOR_STT_ID = Module_OR.RetrieveStatewideTransitTaxID()

                                If m_StateOR_STT_ID > 0 Then
                                    dblTotalNTGTax = dblTotalNTGTax + dblTaxAmount 'Statewide Transit Tax
                                End If

                                If intTotalHours > 0 Then

                                    ' Overwrites dblTaxAmount with the hours-based tax, which is
                                    ' added only when positive; with zero hours this step is
                                    ' skipped entirely.
                                    dblTaxAmount = Module_CreateCheck.CalculateOR_WCTax(strYear, intTotalHours)

                                    If dblTaxAmount > 0 Then
                                        dblTotalNTGTax = dblTotalNTGTax + dblTaxAmount
                                    End If
                                End If
                            Else
                                If dblTaxAmount > 0 Then
                                    dblTotalNTGTax = dblTotalNTGTax + dblTaxAmount
                                End If
                            End If

                        End If

                    End If

                    ' Local tax
                    If decTotalMedSubjectWages > 0 AndAlso Not IsNothing(C1FlexGrid7.Item(0, 0)) AndAlso employeeInfoData.Local AndAlso Not employeeInfoData.XLocal Then
                        ' Local tax uses the Medicare subject wages as its base and needs a
                        ' non-null first cell in the local grid, the Local flag set and XLocal
                        ' clear.
                        dblTaxAmount = Module_CreateCheck.CalculateLocalTax_Check(strYear, strPayPeriod, intEmployeeId, strBegDate, decTotalMedSubjectWages, decLocalBox, C1FlexGrid7.Item(0, 0), C1FlexGrid7.GetDataDisplay(0, 0).ToString.ToUpper, strPayType, employeeInfoData.StateMaritalStatus, employeeInfoData.FedExempt, employeeInfoData.StateExempt, ComboBox5.SelectedIndex)

                        If dblTaxAmount > 0 Then
                            dblTotalNTGTax = dblTotalNTGTax + dblTaxAmount
                        End If
                    End If

                    ' Other local tax
                    If decSSTaxbleWages > 0 AndAlso Not IsNothing(C1FlexGrid8.Item(0, 0)) AndAlso employeeInfoData.OLocal AndAlso Not employeeInfoData.XOLocal Then
                        ' Other local tax uses the same call, with the Social Security taxable
                        ' wages and the second local grid in place of the Medicare base and first
                        ' grid.
                        dblTaxAmount = Module_CreateCheck.CalculateLocalTax_Check(strYear, strPayPeriod, intEmployeeId, strBegDate, decSSTaxbleWages, decLocalBox, C1FlexGrid8.Item(0, 0), C1FlexGrid8.GetDataDisplay(0, 0).ToString.ToUpper, strPayType, employeeInfoData.StateMaritalStatus, employeeInfoData.FedExempt, employeeInfoData.StateExempt, ComboBox5.SelectedIndex)

                        If dblTaxAmount > 0 Then
                            dblTotalNTGTax = dblTotalNTGTax + dblTaxAmount
                        End If
                    End If
                Else 'CheckBox2.Checked then used this module for ERTax

                    ' Federal Insurance Contributions Act (FICA)
                    If employeeInfoData.FICA Then
                        ' Unlike the employee branch, this does not require the subject wages to
                        ' be positive, and it is not added to dblFedNTGAmount.
                        dblTaxAmount = Module_CreateCheck.CalculateSocialSecurity_Check(strYear, intEmployeeId, SocSecSubjectWages)

                        If dblTaxAmount > 0 Then
                            ' Total NTGTax
                            dblTotalNTGTax = dblTotalNTGTax + dblTaxAmount
                        End If
                    End If

                    ' Medicare
                    If MedicareAmt > 0 AndAlso employeeInfoData.MED Then
                        dblTaxAmount = Module_CreateCheck.CalculateMedicare_Check(strYear, intEmployeeId, employeeInfoData.FederalMaritalStatus, MedicareAmt)

                        If dblTaxAmount > 0 Then
                            'Total NTGTax
                            dblTotalNTGTax = dblTotalNTGTax + dblTaxAmount
                        End If
                    End If
                End If 'CheckBox2.Checked 

                'Pre-Tax Information Deduction 
                If C1FlexGrid2.Rows.Count > 1 Then
                    ' Returns two sums: gross-affecting amounts in dblTotalFITAType3 and deduction
                    ' amounts in dblTotalSwFrmLInfo.
                    NTG_PreTaxInformation(dblTotalFITAType3, dblTotalSwFrmLInfo)
                End If

                'Misc Information Deduction
                If C1FlexGrid3.Rows.Count > 1 Then
                    NTG_MiscInformation(dblTotalMiscDeductionAmount)
                End If
            End If

            ' Pre-tax gross amounts count toward total tax, while the deduction amounts are added
            ' to gross; for example, with 50 in gross items and 20 in deductions, tax rises by 50
            ' and gross by 20.
            If dblTotalFITAType3 > 0 Then
                dblTotalNTGTax = dblTotalNTGTax + dblTotalFITAType3
            End If
            dblTotalNTGWAmount = dblTotalNTGWAmount + dblTotalSwFrmLInfo

            ' Receives every total after the pre-tax adjustment, so it must run after the two
            ' steps above.
            NTG_UnderAll(decERTextEntry, dblTotalMiscDeductionAmount, dblTotalNTGTax, dblTotalNTGWAmount, dblTotalFITAType3, dblTotalSwFrmLInfo)

            ' Medicare EIC takes precedence over EIC; for example, with gross 1300 and Medicare
            ' EIC 25, both columns 2 and 7 show 1275, and EIC is ignored.
            If dblMedEIC <> 0 Then
                C1FlexGrid4.Item(1, 2) = dblTotalNTGWAmount - dblMedEIC
                C1FlexGrid4.Item(1, 7) = dblTotalNTGWAmount - dblMedEIC

            ElseIf dblEIC <> 0 Then
                C1FlexGrid4.Item(1, 2) = dblTotalNTGWAmount - dblEIC
                C1FlexGrid4.Item(1, 7) = dblTotalNTGWAmount - dblEIC

            Else
                C1FlexGrid4.Item(1, 2) = dblTotalNTGWAmount
                C1FlexGrid4.Item(1, 7) = dblTotalNTGWAmount
            End If

            ' Rebuilds the on-screen tables from the grids; each optional table is built only when
            ' its grid has rows beyond the first row.
            AddTaxInformationOnScreenTable()
            If C1FlexGrid4.Rows.Count > 1 Then
                AddPayInformationOnScreenTable()
            End If
            If C1FlexGrid2.Rows.Count > 1 Then
                AddPreTaxDedInformationOnScreenTable()
            End If
            If C1FlexGrid3.Rows.Count > 1 Then
                AddMiscInformationOnScreenTable()
            End If

            ' The balance check uses exact Decimal equality; for example, an entry of 1000 with
            ' gross 1300 and total tax 300 balances, while a one-cent difference returns False
            ' with no message and skips RecalculateTotalInfo.
            If dblTotalNTGWAmount - dblTotalNTGTax <> decERTextEntry Then
                Return False
            Else
                RecalculateTotalInfo()
            End If
            Return True

        Catch ex As Exception

            ' An error (such as one from the wage sums) is reported; an unbalanced check returns
            ' False above without a message.
            MsgBox("Error creating the check: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            ' Any exception inside the Try, including an employee record that is not found, ends
            ' here and makes the check fail.
            Return False
        End Try

    End Function
#End Region

    ''' <summary>
    ''' Adds to the caller's values instead of resetting them, so the caller passes zeros; column 1
    ''' is the amount and column 2 a type code.
    ''' </summary>
    Private Sub NTG_PreTaxInformation(ByRef dblTotalPreTaxGrossAmount As Decimal, ByRef dblTotalPreTaxDeductionAmount As Decimal)
        ' Starts at Rows.Fixed, so header rows are never read as entries.
        For i As Integer = C1FlexGrid2.Rows.Fixed To C1FlexGrid2.Rows.Count - 1
            ' Rows with zero or negative amounts are skipped; type codes other than 0, 1 and 2 are
            ' ignored.
            If C1FlexGrid2.Item(i, 1) > 0 Then
                Select Case C1FlexGrid2.Item(i, 2)
                    Case 0
                        dblTotalPreTaxGrossAmount += C1FlexGrid2.Item(i, 1)
                    Case 1
                        ' For example, rows (100, code 1) and (30, code 2) give a gross of 100 -
                        ' 30 = 70 and a deduction of 100.
                        dblTotalPreTaxGrossAmount += C1FlexGrid2.Item(i, 1)
                        dblTotalPreTaxDeductionAmount += C1FlexGrid2.Item(i, 1)
                    Case 2
                        dblTotalPreTaxGrossAmount = dblTotalPreTaxGrossAmount - Math.Abs(Val(C1FlexGrid2.Item(i, 1)))
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sums only positive amounts in column 1 of the misc grid, skipping header rows; the total is
    ''' added to any value the caller passed in.
    ''' </summary>
    Private Sub NTG_MiscInformation(ByRef dblTotalMiscDeductionAmount As Decimal)
        For i As Integer = C1FlexGrid3.Rows.Fixed To C1FlexGrid3.Rows.Count - 1
            If C1FlexGrid3.Item(i, 1) > 0 Then dblTotalMiscDeductionAmount += C1FlexGrid3.Item(i, 1)
        Next
    End Sub

End Class
