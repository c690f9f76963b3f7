''' <summary>
''' The labor contractor's report follows a subcontractor picked by name, and
''' the local report leaves out localities withheld only on voided checks.
''' </summary>
<Collection("PR")>
Public Class LaborContractorsAndLocalReportsTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh Company per test, disposed after it.
    ''' </summary>
    Private ReadOnly co As New Company("PA,CA")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>A 1099 contractor of Pennsylvania paid a check of 11 December 2026.</summary>
    Private Function AddPaidContractor(ByVal id As String, ByVal lastName As String) As Long
        ' EmpType 3 is set in its own context before PayGrossToNet, so the check is paid to a
        ' contractor.
        Dim contractor = co.AddEmployee(id, lastName, "PA", 25D, 40)
        Using db = co.Context()
            db.PR_EmployeeInfo.Single(Function(x) x.Id = contractor).EmpType = 3
            db.SubmitChanges()
        End Using
        co.PayGrossToNet(contractor)
        Return contractor
    End Function

    ''' <summary>A subcontractor picked in the name column limits the report to that subcontractor.</summary>
    <Fact>
    Public Sub LaborContractors_SubcontractorPickedByName_ListsOnlyThatSubcontractor()
        co.AddBusiness()
        AddPaidContractor("201", "Diaz")
        AddPaidContractor("202", "Evans")

        Dim report = Company.ReportText(Sub(f)
                                            If TypeOf f Is PR_LaborContractorsReport AndAlso f.Tag Is Nothing Then
                                                f.Tag = "chosen"
                                                Dim lc = DirectCast(f, PR_LaborContractorsReport)
                                                lc.c1DateEdit1.Text = "12/01/2026"
                                                lc.C1DateEdit2.Text = "12/31/2026"
                                                lc.cmbState.SelectedItem = "PA"
                                                ' Row 0, column 2 of the picker grid takes the
                                                ' chosen subcontractor. Without it, both paid
                                                ' contractors would be listed.
                                                lc.C1FlexGrid6(0, 2) = "202"
                                                Company.Later(f, lc.ActOk)
                                            ElseIf TypeOf f Is PR_LaborContractorsReport Then
                                                f.Close()
                                            End If
                                        End Sub, Sub() co.Press("RibbonButton45"))
        ' Only the picked contractor's row is expected.
        Assert.Contains("202 | Evans, Ann", report)
        Assert.DoesNotContain("Diaz", report)
    End Sub

    ''' <summary>
    ''' An employee whose only local withholding of the quarter is on a voided check gets no row;
    ''' one withheld on a standing check does.
    ''' </summary>
    <Fact>
    Public Sub LocalReport_LocalityWithheldOnlyOnAVoidedCheck_GivesNoRow()
        Dim voided = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        Dim standing = co.AddEmployee("102", "Diaz", "PA", 25D, 40)
        Using db = co.Context()
            Dim erie As New PR_LocalityCode With {.TaxCode = "ER", .State = "PA", .LocalityName = "Erie City", .TaxType = False}
            db.PR_LocalityCode.InsertOnSubmit(erie)
            db.SubmitChanges()
            ' Each tuple pairs an employee with whether their check is voided, so the two checks
            ' differ only in the void flag.
            For Each e In {(voided, True), (standing, False)}
                ' Adding the employee id to 1001 keeps the two check numbers apart.
                Dim check As New Main_CheckRegister With {.CheckType = 2, .CheckDate = New Date(2026, 12, 11), .CheckNumber = CStr(1001 + e.Item1),
                                                          .IdEmployee = e.Item1, .CheckVoid = e.Item2, .CheckTotalAmount = 900D, .CreateDate = Now}
                db.Main_CheckRegister.InsertOnSubmit(check)
                ' Saving each check here gives it an Id before the deduction row refers to it
                ' through PostID.
                db.SubmitChanges()
                db.PR_DeductionInformation.InsertOnSubmit(New PR_DeductionInformation With {.PostID = check.Id, .LocalID = erie.Id,
                                                                                            .StateCode = "Pennsylvania", .Amount = 10D})
            Next
            ' This saves both deduction rows.
            db.SubmitChanges()
        End Using

        ' The report reads year, quarter and state from these globals. Quarter 4 holds the checks'
        ' month, and the state's full name matches the deductions' StateCode.
        Utility.g_Year = 2026
        Utility.g_Quarter = 4
        Utility.g_strState = "Pennsylvania"
        Dim employees As New List(Of String)
        Using f As New PR_LocalReport
            f.Show()
            ' Show runs the screen's load, and DoEvents lets the grid fill before it is read.
            Application.DoEvents()
            ' The loop starts at row 1, which skips the heading row. Column 1 holds the employee
            ' id.
            For r = 1 To f.C1FlexGrid1.Rows.Count - 1
                employees.Add(CStr(f.C1FlexGrid1(r, 1)))
            Next
        End Using
        ' Only the employee with the standing check gets a row.
        Assert.Equal({CStr(standing)}, employees)
    End Sub
End Class
