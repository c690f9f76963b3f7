''' <summary>
''' Lists whose figures stood on the wrong rows: the 1099 print list's columns, and Oregon's
''' employee detail (OR-132) after an employee whose special type is set.
''' </summary>
<Collection("PR")>
Public Class Print1099ListAndOregon132Tests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany("Oregon")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>
    ''' The 1099 print list heads each column by what it holds: the amount under "Total Amount",
    ''' the tick the print reads (column 2) under "Select", and the record's Id, which the print
    ''' reads from column 1, hidden.
    ''' </summary>
    <Fact>
    Public Sub Print1099_ListHeadsEachColumnByWhatItHolds()
        Dim rivera = co.AddEmployee("7", "Rivera", "CA")
        Dim record As New Main_1099 With {.Year = 2024, .VendorID = rivera, .Type1099 = CStr(Module_1099.list1099(0)), .TotalAmount = 1234.5D, .Payroll = True, .BoxNumber = "1", .CreateDate = Date.Today}
        Using db = co.Context()
            db.Main_1099.InsertOnSubmit(record)
            db.SubmitChanges()
        End Using
        Utility.g_Year = 2024

        Using f As New PR_1099_Print
            f.Show()
            Application.DoEvents()
            Dim grid = f.C1FlexGrid1
            Dim heads = Enumerable.Range(1, grid.Cols.Count - 1).ToDictionary(Function(c) grid.Cols(c).Caption, Function(c) c)
            Assert.Equal(1234.5D, CDec(grid(1, heads("Total Amount"))))
            Assert.Equal(2, heads("Select"))
            Assert.Equal(1, heads("Id"))
            Assert.Equal(record.Id, CLng(grid(1, 1)))
            Assert.False(grid.Cols(1).Visible)
        End Using
    End Sub

    ''' <summary>
    ''' Oregon's employee detail counts a pay type not subject to unemployment tax only for an
    ''' employee whose special type is set, not for the next employee, whose special type is empty.
    ''' </summary>
    <Fact>
    Public Sub Oregon132_SpecialTypeOfOneEmployeeDoesNotCarryToTheNext()
        Dim adams = co.AddEmployee("1", "Adams", "OR")
        Dim baker = co.AddEmployee("2", "Baker", "OR")
        Using db = co.Context()
            db.PR_EmployeeInfo.Single(Function(e) e.Id = adams).SpecialEmpType = True
            db.PR_EmployeeInfo.Single(Function(e) e.Id = baker).SpecialEmpType = Nothing
            db.PR_Descriptions.InsertOnSubmit(New PR_Descriptions With {.Id = 5, .CodeID = 1, .Description = "Bonus"})
            db.PR_PayType.InsertOnSubmit(New PR_PayType With {.IdDescription = 5, .FWT = True, .SWT = True, .SUI = False})
            db.SubmitChanges()
        End Using
        For Each employee In {adams, baker}
            Dim check = co.AddCheck(employee, New Date(2026, 5, 15), 1000D, "OR")
            Using db = co.Context()
                Dim line = db.PR_PayInformation.Single(Function(p) p.PostID = check)
                line.IdDescription = 5
                db.SubmitChanges()
            End Using
        Next
        co.ChoosePeriod(co.StateTab, 2026, 2)
        Dim group = co.ChooseState("Oregon")

        Dim listed As New List(Of String)
        TaxFormCompany.Answering(Sub(f)
                                     Dim grid = DirectCast(f.Controls.Find("C1FlexGrid1", True).Single, C1.Win.C1FlexGrid.C1FlexGrid)
                                     listed.AddRange(Enumerable.Range(0, grid.Rows.Count).Select(Function(r) CStr(grid(r, 3))))
                                     f.BeginInvoke(Sub() f.Close())
                                 End Sub, Sub() co.Press(co.StateTab, group.Items(2)))

        Assert.Equal({"Adams"}, listed)
    End Sub
End Class
