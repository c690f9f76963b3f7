''' <summary>
''' The W-2 and W-3 forms: a total of the W-3c left off the print and the employer's
''' address line of the Guam W-2.
''' </summary>
Public Class FormW3cAndGuamW2Tests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>
    ''' The W-3c of 2024 prints the amount of the box beside TextBox48 (TextBox28) with the other
    ''' totals: its place was worked out but nothing was drawn there.
    ''' </summary>
    <Fact>
    Public Sub FormW3c_24_PrintsEveryTotalOfTheForm()
        co.ChoosePeriod(co.FederalTab, 2024, 4)

        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Dim w3c = DirectCast(f, PR_W3c_24)
                                                  w3c.TextBox28.Text = "4,321.09"
                                                  f.BeginInvoke(Sub()
                                                                    w3c.ActPrint.PerformClick()
                                                                    w3c.ActCancel.PerformClick()
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.FederalTab, co.FederalTab.Groups(0).Items(12)))

        Assert.Contains("4,321.09", text)
    End Sub

    ''' <summary>
    ''' The Guam W-2 prints the employer's city, state and ZIP code as an address: no "\r" text
    ''' between the state and the ZIP code, and the city and state not run together.
    ''' </summary>
    <Fact>
    Public Sub FormW2GU_PrintsTheEmployersCityStateAndZip()
        Dim worker = co.AddEmployee("1", "Rivera", "CA")
        Using db = co.Context()
            db.PR_W2Information.InsertOnSubmit(New PR_W2Information With {.EmpID = worker, .Year = 2024, .FieldVoid = False, .goz_1_Amount = 36000D,
                                                                          .Field14b_1Code = "", .Field14b_2Code = "", .CreateDate = Date.Today})
            db.SubmitChanges()
        End Using
        Utility.g_Year = 2024

        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Dim w2 = DirectCast(f, PR_W2GUReport)
                                                  w2.CheckedListBox1.SetItemChecked(0, True)
                                                  f.BeginInvoke(Sub()
                                                                    w2.ActPrint.PerformClick()
                                                                    w2.ActCancel.PerformClick()
                                                                End Sub)
                                              End Sub, Sub()
                                                           Using frm As New PR_W2GUReport
                                                               frm.ShowDialog()
                                                           End Using
                                                       End Sub)

        Assert.Contains("Rivera", text)
        Assert.Contains("Sacramento CA", text)
        Assert.DoesNotContain("\r", text)
    End Sub
End Class
