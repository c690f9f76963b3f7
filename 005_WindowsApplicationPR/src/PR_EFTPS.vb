''' <summary>
''' Collects a start date, end date, pay date and deposit type, and fills the second column of a
''' 14-row grid whose first column holds resource labels. The EFTPS PIN, phone and federal ID come
''' from the business info row with Id 1. The tax rows are recomputed when the type changes or a
''' range date loses focus with a usable range, while the PIN, phone and pay date fields refresh
''' their own grid cells on leave. OK saves the PIN and phone back to that row, then hands the grid
''' and a semicolon-joined parameter string to a report dialog through shared globals.
''' </summary>
Friend Class PR_EFTPS
    ''' <summary>
    ''' Federal ID read at load and copied into grid row 1 on every calculation; it stays empty if
    ''' the row is missing or the read fails.
    ''' </summary>
    Dim m_FederalID As String = String.Empty
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub PR_EFTPS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        GetListEFTPSType(Me.ComboBox1)
        ' Index 0 selects the first branch of CalculateEFTPSInfo, commented there as 941&944.
        Me.ComboBox1.SelectedIndex = 0
        CompanyRetrieveInfomation()
        ' Start and pay dates default to today, but the end date is left alone, so the tax rows
        ' are computed only after an end date is entered.
        Me.c1DateEdit1.Value = Date.Today
        Me.C1DateEdit3.Value = Date.Today
        UpdateEFTPSTable()
    End Sub

    Private Sub CompanyRetrieveInfomation()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Read-only query, so change tracking is turned off; any error leaves the fields as
            ' they were.
            db.ObjectTrackingEnabled = False
            ' FirstOrDefault yields Nothing when no row has Id 1, and then nothing is filled.
            Dim c = (From t In db.Main_BusinessInfo Where t.Id = 1).FirstOrDefault
            If Not c Is Nothing Then
                MaskedTextBox1.Text = c.EFTPSPin
                MaskedTextBox2.Text = c.EFTPSPhone
                m_FederalID = c.FederalID
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub UpdateEFTPSTable()
        ' The label rows must stay in step with the row numbers written elsewhere: 0 phone, 1
        ' federal ID, 2 PIN, 4 form number, 6 end date, 7 day code, 8 total, 10 to 12 tax amounts,
        ' 13 pay date.
        Me.C1FlexGrid1.Item(0, 0) = My.Resources.PR_EFTPS_Name_1
        Me.C1FlexGrid1.Item(1, 0) = My.Resources.PR_EFTPS_Name_2
        Me.C1FlexGrid1.Item(2, 0) = My.Resources.PR_EFTPS_Name_3
        Me.C1FlexGrid1.Item(3, 0) = My.Resources.PR_EFTPS_Name_4
        Me.C1FlexGrid1.Item(4, 0) = My.Resources.PR_EFTPS_Name_5
        Me.C1FlexGrid1.Item(5, 0) = My.Resources.PR_EFTPS_Name_6
        Me.C1FlexGrid1.Item(6, 0) = My.Resources.PR_EFTPS_Name_7
        Me.C1FlexGrid1.Item(7, 0) = My.Resources.PR_EFTPS_Name_8
        Me.C1FlexGrid1.Item(8, 0) = My.Resources.PR_EFTPS_Name_9
        Me.C1FlexGrid1.Item(9, 0) = My.Resources.PR_EFTPS_Name_9_1
        Me.C1FlexGrid1.Item(10, 0) = My.Resources.PR_EFTPS_Name_9_2
        Me.C1FlexGrid1.Item(11, 0) = My.Resources.PR_EFTPS_Name_9_3
        Me.C1FlexGrid1.Item(12, 0) = My.Resources.PR_EFTPS_Name_9_4
        Me.C1FlexGrid1.Item(13, 0) = My.Resources.PR_EFTPS_Name_10
    End Sub

    Private Sub UpdateBusinessInfo()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' A new context with tracking on lets SubmitChanges write the edited PIN and phone;
            ' failures are only shown, and ActOk_Click still opens the report.
            Dim c As Main_BusinessInfo = (From t In db.Main_BusinessInfo Where t.Id = 1).First
            If Not c Is Nothing Then
                With c
                    .EFTPSPin = MaskedTextBox1.Text
                    .EFTPSPhone = MaskedTextBox2.Text
                End With
                db.SubmitChanges()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Resources.Messages_Error_Caption)

        End Try
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        ' All three dates must convert before anything is saved or printed.
        If ValidateEntries() Then
            UpdateBusinessInfo()

            Try
                Dim strParameters As String = String.Empty
                Dim ActiveForm = New PR_ReportC1PrintDocument

                ' The report form reads the already calculated grid values directly.
                ActiveForm.fgTemp1 = C1FlexGrid1

                g_ReportIndex = 77
                ' Shared globals read by the report form, in the order start;end;pay;type
                ' index;TextBox1 text, so type index 2 puts ";2;" just before the TextBox1 text.
                strParameters = Me.c1DateEdit1.Text & ";" & Me.C1DateEdit2.Text & ";" & Me.C1DateEdit3.Text & ";"
                strParameters = strParameters & Me.ComboBox1.SelectedIndex & ";" & Me.TextBox1.Text
                g_strReportParameters = strParameters
                If ActiveForm.ShowDialog() = DialogResult.OK Then
                Else
                End If
                ' The dialog result is ignored, and the form is disposed however it was closed.
                ActiveForm.Dispose()

            Catch ex As Exception
                MsgBox(My.Resources.Process_Fail + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Each editor's Value is assigned to a Date, and a value that cannot convert, such as DBNull
    ''' after an Enter on bad text, throws. Checks run start, end, then pay date, and stop at the
    ''' first failure with that date's message.
    ''' </summary>
    Private Function ValidateEntries() As Boolean
        Try
            Dim dtTemp As Date = Me.c1DateEdit1.Value
        Catch
            MessageBox.Show(My.Resources.Messages_Startdate)
            Return False
        End Try
        Try
            Dim dtTemp As Date = Me.C1DateEdit2.Value
        Catch
            MessageBox.Show(My.Resources.Messages_Enddate)
            Return False
        End Try
        Try
            Dim dtTemp As Date = Me.C1DateEdit3.Value
        Catch
            MessageBox.Show(My.Resources.Messages_Paycodate)
            Return False
        End Try
        Return True
    End Function


    Private Sub c1DateEdit1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' Character 13 is Enter; unparsable text is turned into a null value so ValidateEntries
        ' rejects it later.
        If Asc(e.KeyChar) = 13 Then
            If Not IsDate(c1DateEdit1.Text) Then Me.c1DateEdit1.ValueIsDbNull = True
        End If
    End Sub


    Private Sub C1DateEdit2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = 13 Then
            If Not IsDate(Me.C1DateEdit2.Text) Then
                ' The grid values were built from the old end date, so column 1 is cleared before
                ' the end date is nulled.
                ResetEFTPS()
                Me.C1DateEdit2.ValueIsDbNull = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes column 1 of the grid: fixed company values, the formatted end and pay dates, a day
    ''' code in row 7, the form number and tax amounts by type, and their sum in row 8. It converts
    ''' the end and pay date text with CDate, so both must parse.
    ''' </summary>
    Private Sub CalculateEFTPSInfo()
        Dim dblTempValue As Decimal = 0
        Dim _Total941Wages As Decimal = 0
        Dim calWagestemp As Hashtable
        Dim dtTemp As Date
        calWagestemp = New Hashtable()
        ' Input default values for all fields
        Me.C1FlexGrid1.Item(0, 1) = Me.MaskedTextBox2.Text.ToString
        Me.C1FlexGrid1.Item(1, 1) = m_FederalID
        Me.C1FlexGrid1.Item(2, 1) = Me.MaskedTextBox1.Text.ToString
        Me.C1FlexGrid1.Item(3, 1) = "716"
        Me.C1FlexGrid1.Item(5, 1) = "1"
        Me.C1FlexGrid1.Item(6, 1) = CDate(Me.C1DateEdit2.Text).ToString("yyyyMMdd")
        Me.C1FlexGrid1.Item(13, 1) = CDate(Me.C1DateEdit3.Text).ToString("yyyyMMdd")
        ' Type index 2 always uses day code 1. Otherwise DatePart("w") gives 1 for Sunday under
        ' the default first weekday, minus 1 gives 0 to 6, and only 0 to 3 write a code; other
        ' days leave row 7 as it was.
        If Me.ComboBox1.SelectedIndex = 2 Then
            Me.C1FlexGrid1.Item(7, 1) = "1"
        Else
            Select Case DatePart("w", Me.C1DateEdit2.Text) - 1
                Case 0 'Sunday
                    Me.C1FlexGrid1.Item(7, 1) = "1"
                Case 1 'Monday
                    Me.C1FlexGrid1.Item(7, 1) = "2"
                Case 2 'Tuesday
                    Me.C1FlexGrid1.Item(7, 1) = "3"
                Case 3 'Wednesday
                    Me.C1FlexGrid1.Item(7, 1) = "4"

            End Select
        End If

        Select Case Me.ComboBox1.SelectedIndex
            Case 0 '941&944
                Me.C1FlexGrid1.Item(4, 1) = "941"
                ' The end bound moves to 23:59 of the end day, so times on that day up to that
                ' minute compare as inside the range.
                dtTemp = Me.C1DateEdit2.Text
                dtTemp = dtTemp.AddHours(23)
                dtTemp = dtTemp.AddMinutes(59)
                ' The checks' wage lines (1 social security wages and 3 tips, each employee's up to the
                ' wage base), as the 941 reads them.
                GetSubjectWagesOfChecks(Me.c1DateEdit1.Text, dtTemp, calWagestemp, PR_EmployeeType._941)
                ' Social Security Taxes
                dblTempValue = FormatNumber(CDbl(FormatNumber(calWagestemp(1) + calWagestemp(3), 2)) * g_dblRateEmployerSS, 2)
                ' Social security uses wage keys 1 plus 3, rounded to cents, times the employer
                ' rate and rounded, plus the same base times the employee rate and rounded. A base
                ' of 1000.00 with both rates at 0.062 gives 62.00 + 62.00 = 124.00.
                dblTempValue = FormatNumber(dblTempValue + CDbl(FormatNumber(CDbl(FormatNumber(calWagestemp(1) + calWagestemp(3), 2)) * g_dblRateEmployeeSS, 2)), 2)
                ' The total adds the three tax amounts and is written to row 8 at the end.
                _Total941Wages = _Total941Wages + dblTempValue
                ' Grouping commas are stripped from the "N" text.
                Me.C1FlexGrid1.Item(10, 1) = dblTempValue.ToString("N").Replace(",", "") & ".00"
                ' Medicare Taxes
                dblTempValue = FormatNumber(CDbl(FormatNumber(calWagestemp(5), 2)) * g_dblRateMed, 2)
                ' Medicare is key 5 wages times the Medicare rate plus key 6 wages times the
                ' additional rate, each part rounded on its own.
                dblTempValue = dblTempValue + CDbl(FormatNumber(CDbl(FormatNumber(calWagestemp(6), 2)) * g_dblRateAddHiMed, 2))
                _Total941Wages = _Total941Wages + dblTempValue
                Me.C1FlexGrid1.Item(11, 1) = dblTempValue.ToString("N").Replace(",", "") & ".00"
                ' CurrentWithheld Taxes
                dblTempValue = FormatNumber(GetFederalDeductionAmount(Me.c1DateEdit1.Text, Me.C1DateEdit2.Text, PR_DeductionDefault._FederalWT, PR_EmployeeType._941), 2)
                _Total941Wages = _Total941Wages + dblTempValue
                Me.C1FlexGrid1.Item(12, 1) = dblTempValue.ToString("N").Replace(",", "") & ".00"

            Case 1 'FUTA
                Me.C1FlexGrid1.Item(4, 1) = "940"
                ' FUTA writes no tax amounts; the total row is key 0 wages times the FUTA rate,
                ' rounded to cents.
                Me.C1FlexGrid1.Item(10, 1) = "0"
                Me.C1FlexGrid1.Item(11, 1) = "0"
                Me.C1FlexGrid1.Item(12, 1) = "0"
                GetFUTASubjestWagesInfo(Me.c1DateEdit1.Text, Me.C1DateEdit2.Text, calWagestemp, 0L)
                _Total941Wages = FormatNumber(calWagestemp(0) * g_dblRateFUTA, 2)
            Case 2 '943
                Me.C1FlexGrid1.Item(4, 1) = "943"
                dtTemp = Me.C1DateEdit2.Text
                dtTemp = dtTemp.AddHours(23)
                dtTemp = dtTemp.AddMinutes(59)
                GetSubjectWagesOfChecks(Me.c1DateEdit1.Text, dtTemp, calWagestemp, PR_EmployeeType._943)
                ' Social Security Taxes
                dblTempValue = FormatNumber(CDbl(FormatNumber(calWagestemp(1) + calWagestemp(3), 2)) * g_dblRateSS, 2)
                _Total941Wages = _Total941Wages + dblTempValue
                Me.C1FlexGrid1.Item(10, 1) = dblTempValue.ToString("N").Replace(",", "") & ".00"
                ' Medicare Taxes
                dblTempValue = FormatNumber(CDbl(FormatNumber(calWagestemp(5), 2)) * g_dblRateMed + CDbl(FormatNumber(calWagestemp(6), 2)) * g_dblRateAddHiMed, 2)
                _Total941Wages = _Total941Wages + dblTempValue
                Me.C1FlexGrid1.Item(11, 1) = dblTempValue.ToString("N").Replace(",", "") & ".00"
                ' CurrentWithheld Taxes
                dblTempValue = FormatNumber(GetFederalDeductionAmount(Me.c1DateEdit1.Text, Me.C1DateEdit2.Text, PR_DeductionDefault._FederalWT, PR_EmployeeType._943), 2)
                _Total941Wages = _Total941Wages + dblTempValue
                Me.C1FlexGrid1.Item(12, 1) = dblTempValue.ToString("N").Replace(",", "") & ".00"
        End Select
        ' Any other type index leaves the total at 0.
        Me.C1FlexGrid1.Item(8, 1) = _Total941Wages.ToString("N").Replace(",", "") & ".00"
    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Only requires both range dates to parse; unlike the leave handlers, it does not check
        ' their order.
        If (IsDate(c1DateEdit1.Text) AndAlso IsDate(Me.C1DateEdit2.Text)) Then
            CalculateEFTPSInfo()
        End If
    End Sub

    Private Sub ResetEFTPS()
        ' This also clears the phone, PIN and federal ID cells, which come back on the next
        ' calculation.
        For i As Integer = 0 To 13
            C1FlexGrid1.Item(i, 1) = ""
        Next
    End Sub

    Private Sub c1DateEdit1_Leave(sender As Object, e As EventArgs) Handles c1DateEdit1.Leave
        ' Recalculates only when the start date passes validation and the end date parses and is
        ' not earlier than the start.
        If NewValidationPayrollDate(Me.c1DateEdit1) Then
            If IsDate(Me.C1DateEdit2.Text) Then
                If CDate(Me.C1DateEdit2.Text) >= CDate(c1DateEdit1.Text) Then
                    CalculateEFTPSInfo()
                End If
            End If
        End If
    End Sub

    Private Sub C1DateEdit2_Leave(sender As Object, e As EventArgs) Handles C1DateEdit2.Leave
        ' Same recalculation rule, triggered from the end date with both editors passed to the
        ' validator.
        If NewValidationPayrollDate(Me.c1DateEdit1, Me.C1DateEdit2, True) Then
            If IsDate(c1DateEdit1.Text) Then
                If CDate(Me.C1DateEdit2.Text) >= CDate(c1DateEdit1.Text) Then
                    CalculateEFTPSInfo()
                End If
            End If
        End If
    End Sub

    Private Sub PR_EFTPS_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter is turned into Tab, moving focus to the next control.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
    End Sub

    Private Sub MaskedTextBox1_Enter(sender As Object, e As EventArgs) Handles MaskedTextBox1.Enter
        ' The field is highlighted while it has focus, through a late-bound sender.
        sender.BackColor = Color.LightYellow
    End Sub

    Private Sub MaskedTextBox1_Leave(sender As Object, e As EventArgs) Handles MaskedTextBox1.Leave
        sender.BackColor = Color.White
        ' The PIN cell follows edits without a full recalculation.
        Me.C1FlexGrid1.Item(2, 1) = Me.MaskedTextBox1.Text.ToString

    End Sub

    Private Sub MaskedTextBox2_Enter(sender As Object, e As EventArgs) Handles MaskedTextBox2.Enter
        sender.BackColor = Color.LightYellow
    End Sub

    Private Sub MaskedTextBox2_Leave(sender As Object, e As EventArgs) Handles MaskedTextBox2.Leave
        sender.BackColor = Color.White
        ' The phone cell follows edits the same way.
        Me.C1FlexGrid1.Item(0, 1) = Me.MaskedTextBox2.Text.ToString
    End Sub

    Private Sub C1DateEdit3_Enter(sender As Object, e As EventArgs) Handles C1DateEdit3.Enter
        sender.BackColor = Color.LightYellow
    End Sub

    Private Sub C1DateEdit3_Leave(sender As Object, e As EventArgs) Handles C1DateEdit3.Leave
        sender.BackColor = Color.White
        ' An invalid pay date blanks row 13 instead of keeping a stale value.
        If NewValidationPayrollDate(Me.C1DateEdit3) Then
            Me.C1FlexGrid1.Item(13, 1) = CDate(Me.C1DateEdit3.Text).ToString("yyyyMMdd")
        Else
            Me.C1FlexGrid1.Item(13, 1) = ""
        End If
    End Sub
End Class
