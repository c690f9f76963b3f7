''' <summary>
''' Screens of issue #57: the after-the-fact entry's tax sums past a pay line left blank.
''' </summary>
<Collection("PR")>
Public Class Issue57ScreensTests
    Implements IDisposable

    Private co As New Company("PA")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>
    ''' An after-the-fact check whose first pay line was added but left blank still works social
    ''' security and Medicare out on the pay typed in the next line (500.00: 31.00 and 7.25).
    ''' </summary>
    <Fact>
    Public Sub AfterTheFact_PayLineLeftBlank_DoesNotStopTheTaxSums()
        Dim id = co.AddEmployee("102", "Park", "PA", 20D, 40)
        Company.Answering(Sub(f)
                              If Company.AnswerYes(f) Then Return
                              If TypeOf f Is PR_ATFEntriesNew AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim atf = DirectCast(f, PR_ATFEntriesNew)
                                  atf.C1DateEdit1.Value = New Date(2026, 12, 11)
                                  atf.C1FlexGrid6(0, 1) = id
                                  atf.C1FlexGrid1.Rows.Add()
                                  atf.C1FlexGrid1.Rows.Add()
                                  Company.Type(atf.C1FlexGrid1, 2, 0, "1")
                                  Company.Type(atf.C1FlexGrid1, 2, 2, "500.00")
                                  atf.ComboBox1.SelectedIndex = 1
                                  Company.Later(f, atf.ActOk)
                              ElseIf TypeOf f Is PR_ATFEntriesNew AndAlso co.Checks.Any Then
                                  f.Close()
                              End If
                          End Sub, Sub() co.Press("ActATF"))

        Using db = co.Context()
            Dim check = db.Main_CheckRegister.Single
            Dim taxes = db.PR_DeductionInformation.Where(Function(d) d.PostID = check.Id).ToDictionary(Function(d) d.IdDescription.Value, Function(d) d.Amount.Value)
            Assert.Equal(31D, taxes(PR_DeductionDefault._SocialSecurity))
            Assert.Equal(7.25D, taxes(PR_DeductionDefault._Medicare))
        End Using
    End Sub
End Class
