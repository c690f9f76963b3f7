''' <summary>
''' The state modules' employee lists: Illinois' UI-3/40 (IL_AddEmployeeSUIInfo).
''' </summary>
Public Class IllinoisUI340Tests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany("Illinois")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>
    ''' An employee whose special type flag is empty, listed after one whose flag is set (which
    ''' counts all of that employee's pay), has only the pay of types subject to SUI counted: the
    ''' first employee's flag is not kept for the next.
    ''' </summary>
    <Fact>
    Public Sub IllinoisUI340_EmployeeWithoutTheFlagAfterOneWithIt_CountsOnlyThePaySubjectToSUI()
        Using db = co.Context()
            ' A bonus pay type not subject to SUI.
            db.PR_Descriptions.InsertOnSubmit(New PR_Descriptions With {.Id = 2, .CodeID = 1, .Description = "Bonus"})
            db.PR_PayType.InsertOnSubmit(New PR_PayType With {.IdDescription = 2, .FWT = True, .FICA = True, .MED = True, .FUTA = True, .SWT = True, .SUI = False,
                                                              .SDI = True, .FML = True, .Local = True, .OLocal = True, .EFICA = True, .EMED = True, .WC = True})
            db.SubmitChanges()
        End Using
        Dim rivera = co.AddEmployee("1", "Rivera", "IL")
        Dim stone = co.AddEmployee("2", "Stone", "IL")
        Using db = co.Context()
            db.PR_EmployeeInfo.Single(Function(e) e.Id = rivera).SpecialEmpType = True
            db.SubmitChanges()
        End Using
        co.AddCheck(rivera, New Date(2026, 5, 15), 1000D, "IL")
        Dim check = co.AddCheck(stone, New Date(2026, 5, 15), 1000D, "IL")
        Using db = co.Context()
            db.PR_PayInformation.InsertOnSubmit(New PR_PayInformation With {.PostID = check, .IdDescription = 2, .PayType = True, .RegAmount = 500D,
                                                                            .TotalAmount = 500D, .StateCode = "IL", .SUICode = "IL"})
            db.SubmitChanges()
        End Using
        co.ChoosePeriod(co.StateTab, 2026, 2)
        Dim group = co.ChooseState("Illinois")

        Dim listed As New List(Of String)
        TaxFormCompany.Answering(Sub(f)
                                     Assert.IsType(Of IL_UI_340)(f)
                                     Dim grid = DirectCast(f.Controls.Find("C1FlexGrid1", True).Single, C1.Win.C1FlexGrid.C1FlexGrid)
                                     For r = 0 To grid.Rows.Count - 1
                                         listed.Add(String.Join(" ", Enumerable.Range(1, grid.Cols.Count - 1).Select(Function(c) grid(r, c))).Trim)
                                     Next
                                     f.BeginInvoke(Sub() f.Close())
                                 End Sub, Sub() co.Press(co.StateTab, group.Items(0)))

        ' Stone's bonus is not subject to SUI.
        Assert.Equal({"123-45-6789 Alex Rivera " & FormatNumber(1000, 2), "123-45-6789 Alex Stone " & FormatNumber(1000, 2)}, listed)
    End Sub
End Class
