''' <summary>
''' The W-2 run keeps the year's saved statements when it cannot write new
''' ones and gives each extra state its own line; the workers' compensation reports print
''' employees whose pay has no rate and the company's compensation at each rate; the Oregon
''' journal's Job Development Assessment is its rate in percent of the wages.
''' </summary>
<Collection("PR")>
Public Class W2AndWorkerCompensationReportsTests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany("Oregon")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>The text of a PDF document, as pdftotext reads it.</summary>
    Private Shared Function PdfText(ByVal doc As C1.C1Pdf.C1PdfDocument) As String
        Dim file As String = IO.Path.GetTempFileName()
        Try
            doc.Save(file)
            Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & file & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim text = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return text
        Finally
            IO.File.Delete(file)
        End Try
    End Function

    ''' <summary>An employee covered by workers' compensation, of a kind (941, 1099...).</summary>
    Private Function AddCoveredEmployee(ByVal id As String, ByVal lastName As String, ByVal type As PR_EmployeeType) As Long
        Dim employee = co.AddEmployee(id, lastName, "OR", type)
        Using db = co.Context()
            db.PR_EmployeeInfo.Single(Function(e) e.Id = employee).WC = True
            db.SubmitChanges()
        End Using
        Return employee
    End Function

    ''' <summary>A check of 11 December 2026 with one salary pay row per amount, each at its compensation rate (Nothing: none).</summary>
    Private Sub AddPay(ByVal employee As Long, ByVal ParamArray rows() As (Decimal, Single?))
        Using db = co.Context()
            Dim check As New Main_CheckRegister With {.CheckType = 2, .CheckDate = New Date(2026, 12, 11), .CheckNumber = CStr(1000 + db.Main_CheckRegister.Count),
                                                      .CheckTotalAmount = rows.Sum(Function(r) r.Item1), .CheckVoid = False, .IdEmployee = employee}
            db.Main_CheckRegister.InsertOnSubmit(check)
            db.SubmitChanges()
            For Each r In rows
                db.PR_PayInformation.InsertOnSubmit(New PR_PayInformation With {.PostID = check.Id, .IdDescription = 1, .PayType = False, .RegAmount = r.Item1,
                                                                                .TotalAmount = r.Item1, .RegHours = 0, .OTAmount = 0, .OTHours = 0, .DTAmount = 0,
                                                                                .DTHours = 0, .WorkCompRate = r.Item2, .StateCode = "OR", .SUICode = "OR"})
            Next
            db.SubmitChanges()
        End Using
    End Sub

    ''' <summary>
    ''' When the W-2 run cannot build the year's new statements, the statements already saved for
    ''' that year stay: they are removed only once the new ones are ready to be written.
    ''' </summary>
    <Fact>
    Public Sub W2Save_NewStatementsCannotBeBuilt_KeepsTheYearsSavedStatements()
        Dim employee = co.AddEmployee("1", "Rivera", "OR")
        Using db = co.Context()
            db.PR_W2Information.InsertOnSubmit(New PR_W2Information With {.EmpID = employee, .Year = 2024, .FieldVoid = False, .Field1 = 36000D, .Field2 = 3600D, .Field14b_1Code = "", .Field14b_2Code = "",
                                                                          .CreateDate = New Date(2025, 1, 15)})
            db.SubmitChanges()
        End Using

        ' The statements the run hands over lack the members the save reads, so the save stops with its message.
        Dim statements As New ArrayList From {New Module_W2.EmployeeW2Info With {.lnEmployeeID = employee, .Box1 = 40000D}}
        TaxFormCompany.Answering(Sub(f) f.BeginInvoke(Sub() f.Close()), Sub() Module_W2.SaveEntires_W2("2024", statements))

        Using db = co.Context()
            Assert.Equal(36000D, db.PR_W2Information.Where(Function(w) w.Year = 2024).Select(Function(w) w.Field1).Single.Value)
        End Using
    End Sub

    ''' <summary>A statement's third and fourth states each get a line of their own, with their own wages.</summary>
    <Fact>
    Public Sub W2AddNewState_TwoStatesPastTheMainSlots_EachKeepItsWages()
        Dim info As New Module_W2.EmployeeW2Info
        Dim states(0) As String
        Dim wages(0) As Decimal
        Dim taxes(0) As Decimal
        For Each s In {("CA", 100D), ("NY", 200D), ("OR", 300D), ("WA", 400D), ("OR", 50D)}
            Module_W2.AddNewState(info, states, wages, taxes, s.Item1, s.Item2)
        Next

        Assert.Equal({"CA", "NY"}, {info.Box15_1_State, info.Box15_2_State})
        Assert.Equal({"OR", "WA"}, states)
        Assert.Equal({350D, 400D}, wages)
    End Sub

    ''' <summary>
    ''' The workers' compensation report prints an employee some of whose pay rows have no
    ''' compensation rate: those rows are reported at rate 0 and the others at their rate.
    ''' </summary>
    <Fact>
    Public Sub WorkerCompensationReport_PayRowsWithoutARate_PrintsTheEmployee()
        Dim employee = AddCoveredEmployee("1", "Rivera", PR_EmployeeType._941)
        AddPay(employee, (300D, Nothing), (200D, Nothing), (1000D, 2.0F))

        Dim doc As New C1.C1Pdf.C1PdfDocument
        Dim saved = Application.ExecutablePath.Substring(0, Application.ExecutablePath.LastIndexOf("\") + 1) & "WorkerCompensationReport.pdf"
        Try
            ' The report ends by handing its file to the system's PDF reader, which this machine has not: its message is closed.
            TaxFormCompany.Answering(Sub(f) f.BeginInvoke(Sub() f.Close()),
                                     Sub() Module_Report.PrintWorkerCompensationReport(doc, New Date(2026, 12, 1).ToShortDateString, New Date(2026, 12, 31).ToShortDateString))
            Dim text = PdfText(doc)
            Assert.Contains("Rivera, Alex", text)
            Assert.Contains("500.00", text)
        Finally
            doc.Dispose()
            IO.File.Delete(saved)
        End Try
    End Sub

    ''' <summary>
    ''' The company part of the workers' compensation report charges each rate in percent of the
    ''' pay at that rate, and leaves out the pay of employees it does not cover (1099 workers).
    ''' </summary>
    <Fact>
    Public Sub CompanyWorkerCompensationReport_ChargesTheRateOnTheCoveredPay()
        AddPay(AddCoveredEmployee("1", "Rivera", PR_EmployeeType._941), (1000D, 2.0F))
        AddPay(AddCoveredEmployee("2", "Stone", PR_EmployeeType._1099), (500D, 2.0F))

        Dim doc As New C1.C1Pdf.C1PdfDocument
        Try
            TaxFormCompany.Answering(Sub(f) f.BeginInvoke(Sub() f.Close()),
                                     Sub() Module_Report.PrintAllCompanyWorkerCompensationReport(doc, New Date(2026, 12, 1).ToShortDateString, New Date(2026, 12, 31).ToShortDateString))
            Dim text = PdfText(doc)
            ' Rate 2 on the 1,000.00 of the covered employee: 20.00, the line's and the total's.
            Assert.Matches("1000\.00\s+2\s+20\.00", text)
            Assert.DoesNotContain("1500.00", text)
        Finally
            doc.Dispose()
        End Try
    End Sub

    ''' <summary>Oregon's journal: the Job Development Assessment is its rate in percent of the SUI subject wages.</summary>
    <Fact>
    Public Sub OregonJournal_JobDevelopmentAssessment_IsTheRateInPercentOfTheWages()
        Dim table As New C1.C1Preview.RenderTable
        Dim deposits As New Hashtable From {{3, 0D}, {4, 0D}}
        ' The Workers' Benefit Fund's time card tables are not in this company's database: their messages are closed.
        TaxFormCompany.Answering(Sub(f) f.BeginInvoke(Sub() f.Close()),
                                 Sub() Module_PayrollJournal.JournalReportStateWithholding_OR(table, deposits, 2026, New Date(2026, 10, 1), New Date(2026, 12, 31), "OR",
                                                                                              0D, 2.4D, 10000D, 0.09D, 0D, 0D))

        Assert.Contains("0.09% of $" & FormatNumber(9, 2) & " ", table.Cells(10, 0).Text)
    End Sub
End Class
