' Tests the time card job: a week's card is typed for the first employee and saved. A ribbon press
' opens the card screen, and the Company.Answering callback fills the card's date and one day's
' four clock times, then saves. The test then reads the saved card and its day from the database
' and runs the time card report over the month. Saved() is the close condition: the screen stays
' open until a card row exists. Error windows are closed as they appear.
Imports System.Windows.Forms
Imports WindowsApplication_PR

''' <summary>Time cards: a week's card typed for the first employee of the list and saved with its hours.</summary>
<Collection("PR")>
Public Class JobsTimeCardTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh Company per test, disposed after it.
    ''' </summary>
    Private ReadOnly co As New Company("PA,CA")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>
    ''' A short-lived context is opened on each call, so every check reads what the screen has
    ''' committed so far.
    ''' </summary>
    Private Function Saved() As Boolean
        Using db = co.Context()
            Return db.PR_TimeCard.Any
        End Using
    End Function

    <Fact>
    Public Sub TimeCard_SavesTheDayWorked_WithItsBreakAndRegularHours_UnderItsCard()
        Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        Company.Answering(Sub(f)
                              If TypeOf f Is PR_TimecardActivities AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim card = DirectCast(f, PR_TimecardActivities)
                                  ' Typed after the window has opened, so the messages it may show are answered.
                                  f.BeginInvoke(New Action(Sub()
                                                               card.c1DateEdit1.Value = New Date(2026, 12, 7)
                                                               ' Row 1 is the first day's row. Columns 3 to 6 take
                                                               ' in, out, in and out, so the half hour from the
                                                               ' first out to the second in becomes the break.
                                                               Company.Type(card.C1FlexGrid2, 1, 3, "08:00 AM")
                                                               Company.Type(card.C1FlexGrid2, 1, 4, "12:00 PM")
                                                               Company.Type(card.C1FlexGrid2, 1, 5, "12:30 PM")
                                                               Company.Type(card.C1FlexGrid2, 1, 6, "05:00 PM")
                                                               card.ActOk.PerformClick()
                                                           End Sub))
                              ElseIf f.GetType.Name = "ErrorForm" Then
                                  f.Close()
                              ElseIf TypeOf f Is PR_TimecardActivities AndAlso Saved() Then
                                  f.Close()
                              End If
                          End Sub, Sub() co.Press("RibbonButton312"))

        Using db = co.Context()
            ' Exactly one card was saved, and it belongs to the employee the test added.
            Assert.Equal(id, db.PR_TimeCard.Single.EmployeeID.Value)
            ' 8:00-12:00 and 12:30-17:00: 510 minutes worked, half an hour's break, all regular.
            Dim day = db.PR_TimeCardDetails.Single
            Assert.Equal(New Date(2026, 12, 7), day.DateTimeCard.Value)
            ' The minutes work out as 240 in the morning and 270 in the afternoon, 510 in all.
            Assert.Equal(510, day.TotalTime.Value)
            Assert.Equal(30, day.BreakTime.Value)
            Assert.Equal(510, day.RegHours.Value)
            Assert.Equal(0, day.OTHours.Value)
            ' The day belongs to the saved card, so the time card report finds it.
            Assert.Equal(db.PR_TimeCard.Single.Id, day.PostID.Value)
        End Using
        ' The report's range covers the card's day, and the report screen is closed on its second
        ' appearance.
        Dim report = Company.ReportText(Sub(f)
                                            If TypeOf f Is PR_TimecardReport AndAlso f.Tag Is Nothing Then
                                                f.Tag = "chosen"
                                                Dim tc = DirectCast(f, PR_TimecardReport)
                                                tc.c1DateEdit1.Text = "12/01/2026"
                                                tc.C1DateEdit2.Text = "12/31/2026"
                                                Company.Later(f, tc.ActOk)
                                            ElseIf TypeOf f Is PR_TimecardReport Then
                                                f.Close()
                                            End If
                                        End Sub, Sub() co.Press("RibbonButton60"))
        ' 510 minutes show as 8:30 (8 hours, 30 minutes). Zero shows as 0:0, so minutes are not
        ' padded.
        Assert.Contains("101 | Lee, Ann | 8:30 | 0:0 | 0:0", report)
    End Sub
End Class
