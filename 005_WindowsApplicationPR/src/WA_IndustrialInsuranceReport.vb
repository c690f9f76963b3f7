' Builds a quarterly industrial insurance listing. On load, the global year and quarter become a
' date range, and RetrieveInfomation fills C1FlexGrid1 with one row per employee and risk class
' code found on Michigan deductions in that range, showing hours, wages and a rate amount. The key
' handlers let Enter move focus between the date editors and refresh the grid once the end date is
' accepted. ActOk hands the filled grid to the report document, so the grid must be filled before
' the report is shown.
Option Explicit On
Imports System.Drawing.Drawing2D

Partial Class WA_IndustrialInsuranceReport
    Private Sub WA_IndustrialInsuranceReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        Dim strYear, strQuarter As String
        Dim dtmFrom, dtmTo As Date

        strYear = g_Year
        strQuarter = g_Quarter
        ' strQuarter is compared with 0 through implicit conversion; a quarter of 0 leaves both
        ' editors and the grid empty until the user enters dates.
        If strQuarter > 0 Then
            ' Quarter q starts in month 3q-2, so quarter 3 starts on July 1; the next two lines
            ' then end it on September 30.
            dtmFrom = New Date(Val(strYear), (3 * Val(strQuarter)) - 2, 1)

            dtmTo = New Date(dtmFrom.Year, dtmFrom.Month + 2, 1) '1st day of the last month of the quarter
            dtmTo = dtmTo.AddMonths(1).AddDays(-1D) 'Final day of the quarter
            c1DateEdit1.Value = dtmFrom
            C1DateEdit2.Value = dtmTo
            RetrieveInfomation()
        End If


    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        Try

            Dim myParams As String = String.Empty
            Dim myRpt As New PR_ReportC1PrintDocument
            myRpt.fgTemp1 = C1FlexGrid1
            ' The report document gets the grid as a property and the report index and parameter
            ' text through globals set before ShowDialog; the dialog result is ignored and the
            ' document is disposed either way.
            g_ReportIndex = 81
            myParams = c1DateEdit1.Text & " to " & C1DateEdit2.Text & ")"
            g_strReportParameters = myParams
            If myRpt.ShowDialog = Windows.Forms.DialogResult.OK Then
            End If
            myRpt.Dispose()


        Catch ex As Exception
            MsgBox("Error in generating report !" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter anywhere on the form is turned into Tab, so entry moves from field to field.
    ''' </summary>
    Private Sub WA_IndustrialInsuranceReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")

        End If
    End Sub

    Private Sub c1DateEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' An unreadable start date is cleared and focus stays, so the user must retype it.
        If Asc(e.KeyChar) = Keys.Return Then
            If IsDate(c1DateEdit1.Text) Then
                SendKeys.Send("{Tab}")
            Else
                c1DateEdit1.Clear()
            End If
        End If
    End Sub

    Private Sub C1DateEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then
            If IsDate(C1DateEdit2.Text) Then
                ' A start later than the end collapses the range to the start date before
                ' refreshing.
                If IsDate(c1DateEdit1.Text) AndAlso CDate(c1DateEdit1.Text) > CDate(C1DateEdit2.Text) Then
                    C1DateEdit2.Value = c1DateEdit1.Value
                    SendKeys.Send("{Tab}")
                    RetrieveInfomation()
                ElseIf IsDate(c1DateEdit1.Text) Then
                    If DatePart(DateInterval.Year, CDate(c1DateEdit1.Text)) = DatePart(DateInterval.Year, CDate(C1DateEdit2.Text)) Then

                        SendKeys.Send("{Tab}")
                        RetrieveInfomation()
                    Else
                        ' A range spanning two years is not accepted: the end is reset to the
                        ' start and focus stays without a refresh, because risk class rates are
                        ' loaded for one year only.
                        C1DateEdit2.Value = c1DateEdit1.Value
                    End If
                End If
            Else
                ' An unreadable end date is replaced by the start date, giving a one-day range,
                ' and the grid is refreshed.
                C1DateEdit2.Value = c1DateEdit1.Value
                SendKeys.Send("{Tab}")
                RetrieveInfomation()
            End If
        End If
    End Sub

    Private Sub RetrieveInfomation()
        Dim dtmFrom, dtmTo As Date
        Dim strState, strYears As String
        ' Nothing is cleared or loaded unless both editors hold valid dates, so the grid keeps its
        ' old rows.
        If Not IsDate(c1DateEdit1.Text) OrElse Not IsDate(C1DateEdit2.Text) Then Exit Sub
        dtmFrom = Date.Parse(c1DateEdit1.Text)
        dtmTo = Date.Parse(C1DateEdit2.Text)
        dtmTo = CDate("" & dtmTo & "")
        strState = "MI"

        ' The end date's year picks which year's risk class rates apply.
        strYears = Date.Parse(C1DateEdit2.Text).Year

        ' Clearing content and cutting to one row leaves only the header row.
        C1FlexGrid1.Clear(C1.Win.C1FlexGrid.ClearFlags.Content)
        C1FlexGrid1.Rows.Count = 1

        Dim RRate As Single
        Dim TotalHours As Single
        Dim TotalEmployeeWages As Decimal

        Dim myentities As New MyDatabaseContext(g_strConnectionString)
        ' Tracking is off because the context is only read, never saved.
        myentities.ObjectTrackingEnabled = False
        Try
            RRate = 0
            TotalHours = 0
            TotalEmployeeWages = 0
            ' Checks and pay lines in the range are loaded once into memory and filtered per
            ' employee in the loops below.
            Dim registerRecord = (From c In myentities.Main_CheckRegister Where c.CheckDate >= dtmFrom And c.CheckDate <= dtmTo _
            AndAlso c.CheckType.Equals(2) AndAlso c.CheckVoid = 0 Order By c.CheckDate, c.Id Select c).ToList
            Dim prpayinfo = (From c In myentities.PR_PayInformation Where c.Main_CheckRegister.CheckDate >= dtmFrom And c.Main_CheckRegister.CheckDate <= dtmTo _
            And c.Main_CheckRegister.CheckType = CheckTypeEnum.Wages And c.Main_CheckRegister.CheckVoid = 0 Select c).ToList
            Dim EmployeeInfo = (From c In myentities.PR_EmployeeInfo Select c).ToList
            Dim paytype = (From c In myentities.PR_PayType Select c).ToList
            Dim prPreTaxDeduction = (From c In myentities.PR_PreTaxDeduction Select c).ToList
            Dim prRiskClass = (From c In myentities.PR_RiskClass Where c.Year = CDbl(strYears) Select c).ToList

            Dim emprecord As New List(Of Main_CheckRegister)
            Dim employeeinfoRecord As New List(Of PR_PayInformation)
            Dim paytypeRecord As New List(Of PR_EmployeeInfo)
            Dim prPayTypeRecord As New List(Of PR_PayType)
            Dim prPreTaxDeductionRecord As New List(Of PR_PreTaxDeduction)
            Dim prRiskClassRecord As New List(Of PR_RiskClass)


            Dim SpecialEmpType As Boolean = False

            ' Each distinct risk class code and employee pair becomes one grid row. Totals are not
            ' split by code, so an employee with two codes gets the same hours and wages on both
            ' rows.
            Dim query = From d In myentities.PR_DeductionInformation Join c In myentities.Main_CheckRegister On d.PostID Equals CType(c.Id, Long?) _
            Where c.CheckDate >= dtmFrom And c.CheckDate <= dtmTo AndAlso c.CheckType.Equals(2) AndAlso c.CheckVoid = 0 AndAlso d.AddCode <> "" AndAlso d.StateCode = strState Order By d.AddCode _
            Select (New With {.AddCode = d.AddCode, .EmployeeID = c.IdEmployee}) Distinct
            If Not (query Is Nothing) Then
                For Each row In query
                    If Not IsNothing(row.AddCode) Then
                        Dim strEmpID As String = row.EmployeeID.ToString()
                        ' The employee is matched by Id as a string; pairs whose employee is not
                        ' found exactly once add no row.
                        paytypeRecord = (From c In EmployeeInfo Where c.Id = strEmpID Select c).ToList
                        If paytypeRecord.Count = 1 Then
                            SpecialEmpType = False
                            ' Accumulators are reset for every row, so no totals carry over from
                            ' the previous employee.
                            TotalHours = 0
                            TotalEmployeeWages = 0
                            RRate = 0
                            If Not IsNothing(paytypeRecord(0).SpecialEmpType) Then
                                SpecialEmpType = CBool(paytypeRecord(0).SpecialEmpType)
                            End If
                            emprecord = (From c In registerRecord Where c.IdEmployee = row.EmployeeID Select c).ToList
                            For Each vv In emprecord
                                Dim strPayType As String
                                strPayType = vv.Id.ToString()
                                ' Pay lines belong to a check through PostID holding the check's
                                ' Id.
                                employeeinfoRecord = (From c In prpayinfo Where c.PostID = strPayType Select c).ToList

                                For Each v In employeeinfoRecord
                                    Dim strEmployeeID As String
                                    strEmployeeID = v.IdDescription.ToString()
                                    If v.PayType Then

                                        ' Pay lines with IdDescription 2 through 4 are left out of
                                        ' both hours and wages.
                                        If (v.IdDescription < 2) Or (v.IdDescription > 4) Then
                                            prPayTypeRecord = (From pt In paytype Where pt.IdDescription = strEmployeeID Select pt).ToList

                                            ' A line counts when both the employee and its pay
                                            ' type carry the SUI flag, or when the employee has
                                            ' SpecialEmpType set regardless of flags.
                                            If (paytypeRecord(0).SUI And prPayTypeRecord(0).SUI) Or SpecialEmpType Then

                                                TotalEmployeeWages = TotalEmployeeWages + v.TotalAmount

                                                TotalHours = TotalHours + v.RegHours + v.DTHours + v.OTHours
                                            End If
                                        End If
                                    End If
                                Next
                            Next
                            ' Columns are 1 employee Id, 2 "Last, First M", 3 risk class code, 4
                            ' hours, 5 wages, 6 rate amount.
                            C1FlexGrid1.Rows.Add()
                            C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 1) = row.EmployeeID
                            C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 2) = paytypeRecord(0).LName & ", " & paytypeRecord(0).FName & " " & paytypeRecord(0).MInitial
                            C1FlexGrid1(C1FlexGrid1.Rows.Count() - 1, 3) = row.AddCode
                            ' Hours pass through ConvertMinutesToRateHours before the rate is
                            ' computed, and the converted value is what column 4 shows.
                            TotalHours = ConvertMinutesToRateHours(TotalHours)

                            prRiskClassRecord = (From rc In prRiskClass Where rc.RiskClass = row.AddCode Select rc).ToList
                            If prRiskClassRecord.Count = 1 Then
                                ' Both branches come to hours times CompanyRate, rounded to 2
                                ' decimals. For example, 100 hours with AF 0.5, MAF 0.3 and SPF
                                ' 0.2 gives 100.00. Without exactly one matching class, RRate
                                ' stays 0.
                                If Not (prRiskClassRecord(0).CompanyRate = (prRiskClassRecord(0).AFRate + prRiskClassRecord(0).MAFRate + prRiskClassRecord(0).SPFRate)) Then
                                    RRate = FormatNumber(TotalHours * (prRiskClassRecord(0).CompanyRate - prRiskClassRecord(0).PayrollDeduct) + TotalHours * (prRiskClassRecord(0).PayrollDeduct), 2)
                                Else
                                    RRate = ((TotalHours * prRiskClassRecord(0).AFRate) + (TotalHours * prRiskClassRecord(0).MAFRate) + (TotalHours * prRiskClassRecord(0).SPFRate))
                                    RRate = FormatNumber(RRate, 2)
                                End If
                            End If

                            C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 4) = TotalHours
                            C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 5) = TotalEmployeeWages
                            C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 6) = RRate
                        End If

                    End If
                Next
            End If
        Catch ex As Exception
            ' An exception stops the loop; rows already added stay in the grid.
            MsgBox("Error in loading information !" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The context is disposed whether loading succeeded or failed.
            myentities.Dispose()
        End Try

    End Sub

End Class
