''' <summary>
''' The Washington 5208B as the main window's state tab opens it: the page subtotal of
''' the employees' quarter wages, amounts with cents included.
''' </summary>
Public Class StateReturnWashington5208BTests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany("Washington")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    <Fact>
    Public Sub WA5208B_PageSubtotalAddsTheWagesWithTheirCents()
        Dim rivera = co.AddEmployee("1", "Rivera", "WA")
        Dim chen = co.AddEmployee("2", "Chen", "WA")
        co.AddCheck(rivera, New Date(2024, 5, 15), 1000.25D, "WA")
        co.AddCheck(chen, New Date(2024, 5, 15), 500.5D, "WA")
        ' The 5208B lists employees of an employee class other than 1, as the employee screen saves it.
        Using db = co.Context()
            For Each e In db.PR_EmployeeInfo
                e.Class = 0
            Next
            db.SubmitChanges()
        End Using
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("Washington")

        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of WA_5208B)(f)
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.StateTab, group.Items.Cast(Of C1.Win.C1Ribbon.RibbonItem).First(Function(i) i.Name = "RibbonButton217")))

        Assert.Matches("1,?500[. ]75", text)
        Assert.DoesNotMatch("150,?075", text)
    End Sub
End Class
