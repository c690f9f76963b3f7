Imports System.Windows.Forms
Imports WindowsApplication_PR

''' <summary>Time cards: a week's card typed for the first employee of the list and saved with its hours.</summary>
<Collection("PR")>
Public Class JobsTimeCardTests
    Implements IDisposable

    Private ReadOnly co As New Company("PA,CA")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    Private Function Saved() As Boolean
        Using db = co.Context()
            Return db.PR_TimeCard.Any
        End Using
    End Function

    <Fact>
    Public Sub TimeCard_SavesTheDayWorked_WithItsBreakAndRegularHours()
        Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        Company.Answering(Sub(f)
                              If TypeOf f Is PR_TimecardActivities AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim card = DirectCast(f, PR_TimecardActivities)
                                  ' Typed after the window has opened, so the messages it may show are answered.
                                  f.BeginInvoke(New Action(Sub()
                                                               card.c1DateEdit1.Value = New Date(2026, 12, 7)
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
            Assert.Equal(id, db.PR_TimeCard.Single.EmployeeID.Value)
            ' 8:00-12:00 and 12:30-17:00: 510 minutes worked, half an hour's break, all regular.
            Dim day = db.PR_TimeCardDetails.Single
            Assert.Equal(New Date(2026, 12, 7), day.DateTimeCard.Value)
            Assert.Equal(510, day.TotalTime.Value)
            Assert.Equal(30, day.BreakTime.Value)
            Assert.Equal(510, day.RegHours.Value)
            Assert.Equal(0, day.OTHours.Value)
        End Using
    End Sub
End Class
