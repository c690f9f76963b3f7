''' <summary>
''' State returns as the main window's state tab opens them: Oklahoma's WTH10001
''' (period month, total of the typed lines), Oregon's OQ (the hours of the state other pay types) and
''' Oregon's employee detail OR-132 (the file handed to the viewer).
''' </summary>
Public Class StateReturnsOklahomaOregonTests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany("Oklahoma,Oregon")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>Oklahoma's WTH10001 for quarter 2 shows the quarter-end period: year 24, month 06.</summary>
    <Fact>
    Public Sub OklahomaWTH10001_ShowsTheQuarterEndMonth()
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("Oklahoma")

        Dim shown As String() = Nothing
        TaxFormCompany.Answering(Sub(f)
                                     Assert.IsType(Of OK_WTH10001)(f)
                                     shown = TaxFormCompany.Shown(f, "TextBox2", "TextBox8")
                                     f.BeginInvoke(Sub() TaxFormCompany.Click(f, "ActCancel"))
                                 End Sub, Sub() co.Press(co.StateTab, group.Items(3)))

        Assert.Equal({"24", "06"}, shown)
    End Sub

    ''' <summary>
    ''' Oklahoma's WTH10001 prints as total the quarter's withheld tax (60.00) plus the amount
    ''' typed on the next line (12.50): 72.50.
    ''' </summary>
    <Fact>
    Public Sub OklahomaWTH10001_PrintsTheTotalWithTheTypedLine()
        co.AddCheck(co.AddEmployee("1", "Rivera", "OK"), New Date(2024, 5, 15), 2000D, "OK", (PR_DeductionDefault._StateWT, 60D))
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("Oklahoma")

        Dim shown As String() = Nothing
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of OK_WTH10001)(f)
                                                  f.Controls.Find("TextBox22", True).Single.Text = "12.50"
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    shown = TaxFormCompany.Shown(f, "TextBox21", "TextBox24")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.StateTab, group.Items(3)))

        Assert.Equal({"60.00", "72.50"}, shown)
        ' The form's amount box is narrow for the stand-in's font: the print shows 72.5.
        Assert.Contains("72.5", text)
    End Sub

    ''' <summary>
    ''' Oregon's OQ of 2023 on shows as the quarter's hours those of the pay lines whose pay type is
    ''' subject to the state's other tax: 40.
    ''' </summary>
    <Fact>
    Public Sub OregonOQ23_ShowsTheHoursOfThePayTypesSubjectToStateOther()
        Dim rivera = co.AddEmployee("1", "Rivera", "OR")
        Dim check = co.AddCheck(rivera, New Date(2024, 5, 15), 1000D, "OR")
        Using db = co.Context()
            db.PR_EmployeeInfo.Single(Function(e) e.Id = rivera).Class = 0
            Dim line = db.PR_PayInformation.Single(Function(p) p.PostID = check)
            line.RegHours = 40 * 60 : line.OTHours = 0 : line.DTHours = 0
            db.SubmitChanges()
        End Using
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("Oregon")

        Dim shown As String() = Nothing
        TaxFormCompany.Answering(Sub(f)
                                     Assert.IsType(Of OR_OQ_23)(f)
                                     shown = TaxFormCompany.Shown(f, "TextBox35")
                                     f.BeginInvoke(Sub() f.Close())
                                 End Sub, Sub() co.Press(co.StateTab, group.Items(0)))

        Assert.Equal({"40:00"}, shown)
    End Sub

    ''' <summary>Oregon's OR-132 of 2023 on hands the viewer its print as a .pdf file.</summary>
    <Fact>
    Public Sub Oregon132Of2024_HandsTheViewerAPdfFile()
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("Oregon")

        Dim viewed As String = Nothing
        TaxFormCompany.Answering(Sub(f)
                                     If TypeOf f Is PR_PdfView Then
                                         viewed = DirectCast(f, PR_PdfView).fileName
                                         f.BeginInvoke(Sub() f.Close())
                                     Else
                                         Assert.IsType(Of OR_132_23)(f)
                                         f.BeginInvoke(Sub()
                                                           TaxFormCompany.Click(f, "ActPrint")
                                                           f.Close()
                                                       End Sub)
                                     End If
                                 End Sub, Sub() co.Press(co.StateTab, group.Items(2)))

        Assert.EndsWith(".pdf", viewed)
    End Sub
End Class
