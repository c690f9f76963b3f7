' Works out social security, Medicare and, for program type "SC", the state's other tax for the
' payroll entry on this form, and keeps totals current as the grids and combos change.
' CalculateFICATaxes reads the pay date and the chosen employee, zeroes a three-slot wage array,
' and passes it by reference to CalculateSubWagesForPayType and CalculateSubWagesForPreTaxDed.
' Those two add to or subtract from the slots. It then hands each slot to the matching
' Module_CreateCheck calculator and writes each result into C1FlexGrid2. CalculatePayTypeEntries
' fills the row total (column 9) that the pay-type pass reads, and the grid, date and text
' handlers mostly re-run RecalculateTotalInfo.
Imports C1.Win.C1Ribbon
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data

Partial Class PR_ATFEntriesNew

    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Adds each pay-type row's total to every slot whose flag is set on the matching PR_PayType
    ''' record, so one row can count toward several taxes. Example: a 100.00 row flagged FICA and
    ''' MED but not SDI adds 100.00 to slots 0 and 1 and leaves slot 2 alone. Any exception ends the
    ''' loop with no message and keeps the sums added so far.
    ''' </summary>
    Private Sub CalculateSubWagesForPayType(ByRef arrWages() As Decimal)
        Try


            Dim dblIdType As Double

            Dim dbcontext As New MyDatabaseContext(Utility.g_strConnectionString)

            dbcontext.ObjectTrackingEnabled = False

            Dim strPayType As String

            strPayType = String.Empty

            ' Only non-fixed rows are read: column 0 holds the pay-type id and column 9 the row
            ' total from CalculatePayTypeEntries.
            For intRow As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1


                strPayType = C1FlexGrid1(intRow, 0)

                If String.IsNullOrEmpty(strPayType) Then Continue For

                ' Rows whose pay type is empty or has no match are skipped, and the later rows are
                ' still added.
                Dim payTypeInfo As Object = dbcontext.PR_PayType.Where(Function(p) p.IdDescription = CDbl(strPayType)).FirstOrDefault

                If IsNothing(payTypeInfo) = False Then

                    If CBool(payTypeInfo.FICA) Then

                        arrWages(0) += ConvertCurrentToDouble(C1FlexGrid1(intRow, 9))

                    End If

                    If CBool(payTypeInfo.MED) Then

                        arrWages(1) += ConvertCurrentToDouble(C1FlexGrid1(intRow, 9))

                    End If

                    If CBool(payTypeInfo.SDI) Then

                        arrWages(2) += ConvertCurrentToDouble(C1FlexGrid1(intRow, 9))

                    End If

                End If
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Applies the pre-tax deductions in C1FlexGrid3 to the same slots, reading the id from column
    ''' 0 and the amount from column 1. As in the pay-type pass, any exception is swallowed and the
    ''' sums made before it stay.
    ''' </summary>
    Private Sub CalculateSubWagesForPreTaxDed(ByRef arrWages() As Decimal)
        Try


            Dim dblIdType As Double

            Dim dbcontext As New MyDatabaseContext(Utility.g_strConnectionString)

            dbcontext.ObjectTrackingEnabled = False

            Dim strPayType As String

            strPayType = String.Empty
            ' With one row or none the loop is skipped and the array is left as the pay-type pass
            ' left it.
            If C1FlexGrid3.Rows.Count > 1 Then


                For intRow As Integer = C1FlexGrid3.Rows.Fixed To C1FlexGrid3.Rows.Count - 1


                    strPayType = C1FlexGrid3(intRow, 0)

                    If String.IsNullOrEmpty(strPayType) Then Continue For

                    Dim preTaxTypeInfo As Object = dbcontext.PR_PreTaxDeduction.Where(Function(p) p.IdDescription = CDbl(strPayType)).FirstOrDefault

                    If IsNothing(preTaxTypeInfo) = False Then

                        If CBool(preTaxTypeInfo.FICA) Then
                            ' The slots are the wages subject to social security (0), Medicare (1)
                            ' and the state's other tax (2), which CalculateFICATaxes reads. A
                            ' flagged deduction adds its amount unless its handling (TaxMethod) is
                            ' 2, taken from the pay; an unflagged one subtracts only then. Example:
                            ' an unflagged 50.00 with TaxMethod 2 lowers slot 0 by 50.00, and a
                            ' flagged one with TaxMethod 2 leaves it unchanged. The Medicare and
                            ' state-other blocks below follow the same rule.
                            If preTaxTypeInfo.TaxMethod <> 2 Then
                                arrWages(0) += ConvertCurrentToDouble(C1FlexGrid3(intRow, 1))
                            End If
                        Else
                            If preTaxTypeInfo.TaxMethod = 2 Then
                                arrWages(0) -= ConvertCurrentToDouble(C1FlexGrid3(intRow, 1))
                            End If

                        End If

                        If CBool(preTaxTypeInfo.MED) Then
                            If preTaxTypeInfo.TaxMethod <> 2 Then
                                arrWages(1) += ConvertCurrentToDouble(C1FlexGrid3(intRow, 1))
                            End If
                        Else
                            If preTaxTypeInfo.TaxMethod = 2 Then
                                arrWages(1) -= ConvertCurrentToDouble(C1FlexGrid3(intRow, 1))
                            End If

                        End If

                        If CBool(preTaxTypeInfo.SDI) Then
                            If preTaxTypeInfo.TaxMethod <> 2 Then
                                arrWages(2) += ConvertCurrentToDouble(C1FlexGrid3(intRow, 1))
                            End If
                        Else
                            If preTaxTypeInfo.TaxMethod = 2 Then
                                arrWages(2) -= ConvertCurrentToDouble(C1FlexGrid3(intRow, 1))
                            End If

                        End If

                    End If
                Next
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Errors anywhere in the chain reach the user as a message box. Tax cells that were not
    ''' reached keep their earlier values.
    ''' </summary>
    Private Sub CalculateFICATaxes()
        Try


            Dim intYear As String
            Dim lngEmployeeID As Long
            Dim dblAmountFica As Decimal
            Dim dblAmountMedicare As Decimal
            Dim intProgramType As String
            Dim dblStateAmount As Decimal

            ' Declared with upper bound 2, giving slots 0 to 2, all zero. It is created fresh on
            ' each call, so sums from an earlier run never carry over.
            Dim arrWages(2) As Decimal
            intProgramType = ComboBox9.Text & ""

            ' The employee id is read from cell (0, 1) of C1FlexGrid6.
            lngEmployeeID = C1FlexGrid6(0, 1)

            dblAmountFica = 0
            dblAmountMedicare = 0
            dblStateAmount = 0

            Dim dtmPayDate As Date
            Dim strMaritalStatus As Nullable(Of Int16)

            ' A blank or unparsable date throws here; the Catch reports it and the tax cells stay
            ' as they were.
            dtmPayDate = Date.Parse(C1DateEdit1.Value)
            intYear = dtmPayDate.Year

            Dim dbcontext As New MyDatabaseContext(Utility.g_strConnectionString)

            dbcontext.ObjectTrackingEnabled = False

            ' No employee picked yet (id 0) finds none, and nothing is worked out.
            Dim employeeInfo = dbcontext.PR_EmployeeInfo.Where(Function(p) p.Id = lngEmployeeID).FirstOrDefault

            If IsNothing(employeeInfo) = False Then

                CalculateSubWagesForPayType(arrWages)

                CalculateSubWagesForPreTaxDed(arrWages)

                ' Each tax is computed only when the employee's own flag for it is set; otherwise
                ' its cell in C1FlexGrid2 is not touched.
                If employeeInfo.FICA Then

                    dblAmountFica = Module_CreateCheck.CalculateSocialSecurity_Check(intYear, lngEmployeeID, arrWages(0))
                    ' A result of zero or below is written as 0. Social security goes to row 2,
                    ' Medicare to row 3, and the state's other tax to row 5.
                    C1FlexGrid2(2, 1) = IIf(dblAmountFica > 0, dblAmountFica, 0)
                End If

                If employeeInfo.MED Then
                    dblAmountMedicare = Module_CreateCheck.CalculateMedicare_Check(intYear, lngEmployeeID, employeeInfo.FederalMaritalStatus, arrWages(1))
                    C1FlexGrid2(3, 1) = IIf(dblAmountMedicare > 0, dblAmountMedicare, 0)
                End If

                ' The state's other tax is worked out only when ComboBox9 reads exactly "SC". It
                ' also uses ComboBox4's text, which ComboBox8 keeps in step.
                If intProgramType = "SC" Then
                    If employeeInfo.SDI Then
                        dblStateAmount = Module_CreateCheck.CalculateStateOtherTax_Check(intYear, intProgramType, lngEmployeeID, C1DateEdit1.Value, arrWages(2), employeeInfo.PayPeriod, employeeInfo.StateMaritalStatus, employeeInfo.FedExempt, employeeInfo.StateExempt, employeeInfo.AddCode1, ComboBox4.Text, employeeInfo.EmpType, True)
                        C1FlexGrid2(5, 1) = IIf(dblStateAmount > 0, dblStateAmount, 0)
                    End If
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    ''' <summary>
    ''' Sums columns 2, 3 and 4 of one pay-type row, rounding each to two decimals and skipping
    ''' empty cells, and stores the total formatted in column 9. Example: 12.50, empty and 3.25 give
    ''' 15.75. Text that is not a number makes Double.Parse throw, and nothing here catches it.
    ''' </summary>
    Private Sub CalculatePayTypeEntries(ByVal intRow As Integer)
        Dim curTotalPayType As Decimal

        curTotalPayType = 0
        If Len(C1FlexGrid1(intRow, 2)) <> 0 Then
            curTotalPayType += FormatNumber(Double.Parse(C1FlexGrid1(intRow, 2)), 2)
        End If
        If Len(C1FlexGrid1(intRow, 3)) <> 0 Then
            curTotalPayType += FormatNumber(Double.Parse(C1FlexGrid1(intRow, 3)), 2)
        End If
        If Len(C1FlexGrid1(intRow, 4)) <> 0 Then
            curTotalPayType += FormatNumber(Double.Parse(C1FlexGrid1(intRow, 4)), 2)
        End If
        C1FlexGrid1(intRow, 9) = FormatNumber(curTotalPayType, 2)
    End Sub

    ''' <summary>
    ''' Totals are recomputed only while blnFlagCheckInfo is True and the edit was in column 1.
    ''' </summary>
    Private Sub C1FlexGrid4_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid4.AfterEdit
        If blnFlagCheckInfo = True Then
            Select Case e.Col
                Case 1
                    RecalculateTotalInfo()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' A new menu is built on each right-click. The Closed handler disposes it through BeginInvoke,
    ''' so disposal waits until the close event has finished.
    ''' </summary>
    Private Sub C1FlexGrid4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid4.MouseDown
        If e.Button = MouseButtons.Right Then
            Dim popup As New ContextMenuStrip()
            popup.Items.Add("Delete Row")
            popup.Items.Add("Add Row")

            popup.Show(C1FlexGrid4, New Point(e.X, e.Y))
            AddHandler popup.Items(0).Click, AddressOf DeleteMiscType_Click
            AddHandler popup.Items(1).Click, AddressOf AddMiscType_Click
            AddHandler popup.Closed, Sub(s As Object, args As ToolStripDropDownClosedEventArgs) C1FlexGrid4.BeginInvoke(New MethodInvoker(AddressOf popup.Dispose))

        End If
    End Sub

    ''' <summary>
    ''' The current row is removed only when more than one row exists, so the grid never drops below
    ''' one row. The totals are recomputed either way.
    ''' </summary>
    Private Sub DeleteMiscType_Click()
        If C1FlexGrid4.Rows.Count > 1 Then
            C1FlexGrid4.Rows.Remove(C1FlexGrid4.Row)
        End If
        RecalculateTotalInfo()
    End Sub

    Private Sub AddMiscType_Click()
        C1FlexGrid4.Rows.Add()
    End Sub

    ''' <summary>
    ''' Mirrors ComboBox8's selection onto ComboBox4. Both lists must line up by index, and an index
    ''' that ComboBox4 lacks throws.
    ''' </summary>
    Private Sub ComboBox8_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox8.SelectedIndexChanged
        ComboBox4.SelectedIndex = ComboBox8.SelectedIndex

    End Sub

    Private Sub c1DateEdit1_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles C1DateEdit1.Leave
        If NewValidationPayrollDate(C1DateEdit1) = True Then
        End If

    End Sub

    ''' <summary>
    ''' Totals follow every keystroke in TextBox2, but only while ComboBox1's third item (index 2)
    ''' is selected.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If ComboBox1.SelectedIndex = 2 Then
            RecalculateTotalInfo()
        End If
    End Sub
End Class
