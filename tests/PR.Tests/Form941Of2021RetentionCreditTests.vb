''' <summary>
''' The 941 of the first quarter of 2021 (PR_941_21) as the main window's federal tab opens it:
''' Worksheet 1's employee retention credit.
''' </summary>
Public Class Form941Of2021RetentionCreditTests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>
    ''' Worksheet 1 of the first quarter of 2021: line 3h, the nonrefundable part of the employee
    ''' retention credit, is the smaller of line 3d (70% of the qualified wages) and line 3g (the
    ''' employer's social security tax left); line 3i, the refundable part, is the rest, and it
    ''' prints on the form (line 13d).
    ''' </summary>
    <Fact>
    Public Sub Form941Of2021Q1_RetentionCredit_IsSplitAtLine3g()
        Dim rivera = co.AddEmployee("1", "Rivera", "CA")
        For m = 1 To 3
            co.AddCheck(rivera, New Date(2021, m, 15), 3000D, "CA", (PR_DeductionDefault._FederalWT, 300D), (PR_DeductionDefault._SocialSecurity, 186D), (PR_DeductionDefault._Medicare, 43.5D))
        Next
        co.ChoosePeriod(co.FederalTab, 2021, 1)

        Dim shown As String() = Nothing
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of PR_941_21)(f)
                                                  f.BeginInvoke(Sub()
                                                                    ' Line 3a, the qualified wages, typed and left as the user does.
                                                                    Dim wages = DirectCast(f.GetType.GetProperty("TextBox234", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(f), TextBox)
                                                                    wages.Text = "10000"
                                                                    f.GetType.GetMethod("TextaAmountBox_Leave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {wages, EventArgs.Empty})
                                                                    shown = TaxFormCompany.Shown(f, "TextBox237", "TextBox240", "TextBox241", "TextBox242")
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.FederalTab, co.FederalTab.Groups(0).Items(4)))

        ' 70% of 10,000.00 is 7,000.00 (3d); half of 12.4% of the 9,000.00 social security wages is
        ' 558.00 (3g), so 558.00 is nonrefundable (3h) and 6,442.00 refundable (3i).
        Assert.Equal({"7,000.00", "558.00", "558.00", "6,442.00"}, shown)
        Assert.Contains("6,442", text)
    End Sub
End Class
