Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Imports C1.C1Report
Imports System.Drawing.Imaging
Imports AxAcroPDFLib
Imports WindowsApplication_PR.WindowsApplication_PR

Partial Module Module_Report

    Friend Sub PrintWorkerCompensationReport(ByRef _c1pdf As C1PdfDocument,
                                 ByVal strDate1 As String, ByVal strDate2 As String,
                                 Optional strDepartment As String = "",
                                 Optional blnIncludeTipsWages As Boolean = True, Optional blnPrintSSN As Boolean = True)

        Dim strTitle As String = "WORKER'S COMPENSATION REPORT"
        Dim strSubTitle As String = "For: " + strDate1 + " To: " + strDate2

        _c1pdf.Clear()

        Dim iTop As Integer = 0
        Dim iLeft As Integer = 0
        Dim bAddNewPage As Boolean = True

        ' Initialize a stringFormat object 
        Dim rectText As RectangleF = _c1pdf.PageRectangle
        Dim textFormat As StringFormat = New StringFormat()

        Dim db As New MyDatabaseContext(g_strConnectionString)

        Dim i As Integer = 0

        Dim strEmployeeCodeName, strWCCode As String
        strWCCode = String.Empty
        strEmployeeCodeName = String.Empty

        Dim total_RegWages, totalOTWages, totalDTWages, total_WCPay, total_WCRate As Single
        total_RegWages = 0
        totalOTWages = 0
        totalDTWages = 0
        total_WCPay = 0
        total_WCRate = 0

        Dim RegHours, RegWages,
        OTHours, OTWages, DTHours, DTWages,
        WC_pay_Rate, WC_Pay As Single
        RegWages = 0
        OTWages = 0
        DTWages = 0
        WC_Pay = 0
        WC_pay_Rate = 0
        RegHours = 0
        OTHours = 0
        DTHours = 0

        Try
            AddTableHeaderForWorkerCompensationReport(_c1pdf, True)
            textFormat.LineAlignment = StringAlignment.Center
            textFormat.Alignment = StringAlignment.Near

            Dim rect As RectangleF = New RectangleF(iLeft, iTop, 1000, 25)
            Dim QPayInfo As Object = Nothing

            'Print Body -----------------------------------------
            Dim QMainChecks = From p In db.Main_CheckRegister
                              Where
                                CDate(p.CheckDate) >= CDate(strDate1) _
                                And CDate(p.CheckDate) <= CDate(strDate2) _
                                And p.PR_EmployeeInfo.EmpType <> 3 _
                                And p.PR_EmployeeInfo.WC
                              Select New With {Key .employeeCode = p.IdEmployee, Key .employeeName = p.PR_EmployeeInfo.LName & ", " & p.PR_EmployeeInfo.FName}

            Dim QMainChecks_Distinct = QMainChecks.Distinct.OrderBy(Function(r) r.employeeName)

            If QMainChecks_Distinct.Count > 0 Then

                For Each row In QMainChecks_Distinct 'All employees
                    RegHours = 0
                    OTHours = 0
                    DTHours = 0
                    RegWages = 0
                    OTWages = 0
                    DTWages = 0
                    WC_Pay = 0
                    WC_pay_Rate = 0
                    strEmployeeCodeName = row.employeeName
                    strWCCode = String.Empty

                    If i > 600 Then
                        _c1pdf.NewPage()
                        i = 0
                    End If

                    If blnIncludeTipsWages = True Then
                        QPayInfo = (From p In db.PR_PayInformation
                                    Where
                                        CDate(p.Main_CheckRegister.CheckDate) >= CDate(strDate1) _
                                        And CDate(p.Main_CheckRegister.CheckDate) <= CDate(strDate2) _
                                        And p.Main_CheckRegister.IdEmployee.Equals(row.employeeCode)
                                    Select New With {Key .PayType = p.PayType,
                                                     Key .PayMethod = p.PayMethod,
                                                     Key .WCRate = p.WorkCompRate,
                                                     Key .RegAmount = p.RegAmount,
                                                     Key .RegHours = p.RegHours,
                                                     Key .OTAmount = p.OTAmount,
                                                     Key .OTHours = p.OTHours,
                                                     Key .DTAmount = p.DTAmount,
                                                     Key .DTHours = p.DTHours,
                                                     Key .TotalAmount = p.TotalAmount}
                                   ).OrderBy(Function(r) r.WCRate)
                    Else
                        QPayInfo = From p In db.PR_PayInformation
                                   Where
                                       CDate(p.Main_CheckRegister.CheckDate) >= CDate(strDate1) _
                                       And CDate(p.Main_CheckRegister.CheckDate) <= CDate(strDate2) _
                                       And p.Main_CheckRegister.IdEmployee.Equals(row.employeeCode) _
                                       And p.IdDescription <> 5
                                   Order By p.WorkCompRate
                                   Select New With {Key .PayType = p.PayType,
                                                    Key .PayMethod = p.PayMethod,
                                                    Key .WCRate = If(p.WorkCompRate Is Nothing, 0, p.WorkCompRate),
                                                    Key .RegAmount = p.RegAmount,
                                                    Key .RegHours = p.RegHours,
                                                    Key .OTAmount = p.OTAmount,
                                                    Key .OTHours = p.OTHours,
                                                    Key .DTAmount = p.DTAmount,
                                                    Key .DTHours = p.DTHours,
                                                    Key .TotalAmount = p.TotalAmount}
                    End If

                    If Not QPayInfo Is Nothing Then

                        For Each r In QPayInfo
                            If strWCCode.Length = 0 Then
                                strWCCode = IIf(r.WCRate Is Nothing, 0, r.WCRate.ToString)
                            ElseIf strWCCode <> r.WCRate.ToString Then
                                WC_pay_Rate = WC_Pay * Val(strWCCode) / 100
                                total_RegWages += RegWages
                                totalOTWages += OTWages
                                totalDTWages += DTWages
                                total_WCPay += WC_Pay
                                total_WCRate += WC_pay_Rate

                                AddBodyLineForWorkerCompensationReport(_c1pdf, 120 + i, fontReportValueSmall, strEmployeeCodeName, RegWages.ToString("n2"), RegHours.ToString("n2"), OTWages.ToString("n2"), OTHours.ToString("n2"), DTWages.ToString("n2"), DTHours.ToString("n2"), WC_Pay.ToString("n2"), strWCCode, WC_pay_Rate.ToString("n2"))

                                RegHours = 0
                                OTHours = 0
                                DTHours = 0
                                RegWages = 0
                                OTWages = 0
                                DTWages = 0
                                WC_Pay = 0
                                WC_pay_Rate = 0
                                strEmployeeCodeName = ""
                                strWCCode = r.WCRate.ToString
                            End If

                            RegHours += r.RegHours
                            OTHours += r.OTHours
                            DTHours += r.DTHours

                            If r.PayType Then
                                If r.RegAmount <> 0 Or r.OTAmount <> 0 Or r.DTAmount Then
                                    RegWages += r.RegAmount
                                    OTWages += r.OTAmount
                                    DTWages += r.DTAmount
                                    WC_Pay += r.RegAmount + r.OTAmount / 1.5 + r.DTAmount / 2
                                Else
                                    RegWages += r.TotalAmount
                                    WC_Pay += r.TotalAmount
                                End If
                            Else
                                RegWages += r.TotalAmount
                                WC_Pay += r.TotalAmount
                            End If

                        Next

                        WC_pay_Rate = WC_Pay * Val(strWCCode) / 100
                        total_RegWages += RegWages
                        totalOTWages += OTWages
                        totalDTWages += DTWages
                        total_WCPay += WC_Pay
                        total_WCRate += WC_pay_Rate

                        AddBodyLineForWorkerCompensationReport(_c1pdf, 120 + i, fontReportValueSmall, strEmployeeCodeName, RegWages.ToString("n2"), RegHours.ToString("n2"), OTWages.ToString("n2"), OTHours.ToString("n2"), DTWages.ToString("n2"), DTHours.ToString("n2"), WC_Pay.ToString("n2"), strWCCode, WC_pay_Rate.ToString("n2"))

                    End If

                    AddBodyLineForWorkerCompensationReport(_c1pdf, 120 + i, fontReportValueSmall, row.employeeName, "", "", "", "", "", "", "", strWCCode, "")
                    i = i + 10

                Next

                _c1pdf.DrawLine(Pens.Gray, 30, 120 + i + 10, 590, 120 + i + 10)

                AddBodyLineForWorkerCompensationReport(_c1pdf, 125 + i, fontReportValueSmall_Bold, "", total_RegWages.ToString("n2"), "", totalOTWages.ToString("n2"), "", totalDTWages.ToString("n2"), "", total_WCPay.ToString("n2"), "", total_WCRate.ToString("n2"))

            End If

            PrintAllCompanyWorkerCompensationReport(_c1pdf, strDate1, strDate2, strDepartment, blnIncludeTipsWages)

            'header
            AddHeaders(_c1pdf)
            AddReportTitle(_c1pdf, strTitle)
            AddReportSubTitle(_c1pdf, strSubTitle)
            AddFooters(_c1pdf)

            'display output
            Dim strFolder As String = Application.ExecutablePath.Substring(0, Application.ExecutablePath.LastIndexOf("\") + 1)
            Dim strFilePDF As String = strFolder + "WorkerCompensationReport.pdf"

            _c1pdf.Save(strFilePDF)
            System.Diagnostics.Process.Start(strFilePDF)

        Catch ex As Exception
            MsgBox("Error generating report! Please try again or call technical support:" + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub


End Module
