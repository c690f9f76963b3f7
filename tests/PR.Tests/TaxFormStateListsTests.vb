Imports System.Windows.Forms
Imports MelneRex.MelneRex
Imports WindowsApplication_PR

''' <summary>
''' The state returns of 2025 on whose employee lists the forms' totals stand: New York's NYS-45,
''' Illinois' UI-3/40 and Oregon's employee detail (OR-132) of the OQ, opened from the state tab.
''' </summary>
Public Class TaxFormStateListsTests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany("Illinois,New York,Oregon")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>
    ''' New York's NYS-45 of 2025 and later opens on the totals of its employee list (Part C) and
    ''' prints the contributions at the state's rate and the employee's wages.
    ''' </summary>
    <Fact>
    Public Sub NewYorkNYS45Of2026_Opens_AndPrintsTheContributionsAndTheEmployeesWages()
        co.AddStateRates("NY", 2026, (1S, 4.1F), (2S, 13000.0F))
        co.AddCheck(co.AddEmployee("1", "Rivera", "NY"), New Date(2026, 5, 15), 1000D, "NY")
        co.AddCheck(co.AddEmployee("2", "Stone", "NY"), New Date(2026, 5, 15), 500D, "NY")
        co.ChoosePeriod(co.StateTab, 2026, 2)
        Dim group = co.ChooseState("New York")

        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of NY_NYS_45_25)(f)
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    f.Close()
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.StateTab, group.Items(0)))

        Assert.Contains("61.50", text)
        ' Part C's line of each employee.
        Assert.Matches("RIVERA\s+ALEX[\s\S]*1,000.00", text)
        Assert.Matches("STONE\s+ALEX[\s\S]*500.00", text)
    End Sub

    ''' <summary>
    ''' Illinois' UI-3/40 and Oregon's employee detail each list the state's employee with the
    ''' quarter's wages, and show no message.
    ''' </summary>
    <Fact>
    Public Sub IllinoisUI340AndOregon132_ListTheStatesEmployeeWithTheQuartersWages()
        co.AddCheck(co.AddEmployee("1", "Rivera", "IL"), New Date(2026, 5, 15), 1000D, "IL")
        co.AddCheck(co.AddEmployee("2", "Chen", "OR"), New Date(2026, 5, 15), 2000D, "OR")
        co.ChoosePeriod(co.StateTab, 2026, 2)
        Dim messages = TaxFormCompany.ClosedMessages

        Dim listed As New List(Of String)
        For Each form In {("Illinois", 0), ("Oregon", 2)}
            Dim group = co.ChooseState(form.Item1)
            TaxFormCompany.Answering(Sub(f)
                                         Dim grid = DirectCast(f.Controls.Find("C1FlexGrid1", True).Single, C1.Win.C1FlexGrid.C1FlexGrid)
                                         listed.Add(f.GetType.Name & ": " & String.Join(" / ", Enumerable.Range(0, grid.Rows.Count).Select(Function(r) String.Join(" ", Enumerable.Range(1, grid.Cols.Count - 1).Select(Function(c) grid(r, c))).Trim)))
                                         f.BeginInvoke(Sub() f.Close())
                                     End Sub, Sub() co.Press(co.StateTab, group.Items(form.Item2)))
        Next

        ' Illinois: social security number, name, wages; Oregon: social security number, initial,
        ' name, hours, state tax withheld, the wages and transit tax in the columns of the form.
        Assert.Equal({"IL_UI_340: 123-45-6789 Alex Rivera 1,000.00",
                      "OR_132_23: 123-45-6789 A Chen 0 0 2,000.00 0.00 2,000.00 0.00"}, listed)
        Assert.Equal(messages, TaxFormCompany.ClosedMessages)
    End Sub
End Class
