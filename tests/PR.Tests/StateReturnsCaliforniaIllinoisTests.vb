''' <summary>
''' Returns opened from the main window's ribbon whose screens printed a wrong figure or failed on
''' plain input: Illinois' IL-941 scan line and California's DE 88 dates.
''' </summary>
<Collection("PR")>
Public Class StateReturnsCaliforniaIllinoisTests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany("California,Illinois,New York")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>A control or ribbon item of a window, by its name.</summary>
    Private Shared Function Named(Of T)(ByVal owner As Object, ByVal name As String) As T
        Return DirectCast(owner.GetType.GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).GetValue(owner), T)
    End Function

    ''' <summary>
    ''' The IL-941's scan line ends in one check digit: a digit total ending in 0 (the words
    ''' "PARTICIPANT'S COPY" add nothing) gives 0, not "10".
    ''' </summary>
    <Fact>
    Public Sub IllinoisIL941_ScanLineEndsInOneCheckDigit()
        co.ChoosePeriod(co.StateTab, 2023, 1)
        co.ChooseState("Illinois")
        Dim scanLine As String = Nothing
        TaxFormCompany.Answering(Sub(f)
                                     Assert.IsType(Of IL_941_20)(f)
                                     scanLine = TaxFormCompany.Shown(f, "TextBox19")(0)
                                     f.BeginInvoke(Sub() f.Close())
                                 End Sub, Sub() co.Press(co.StateTab, Named(Of C1.Win.C1Ribbon.RibbonItem)(co.Main, "RibbonButton107")))
        Assert.Matches("^231.*PARTICIPANT'S COPY\d$", scanLine)
    End Sub

    ''' <summary>
    ''' Enter in the DE 88's end-date box while the start-date box is empty moves on without
    ''' an error; the figures wait for a start date.
    ''' </summary>
    <Fact>
    Public Sub CaliforniaDE88_EnterInTheEndDateWithNoStartDate_DoesNotFail()
        co.ChoosePeriod(co.StateTab, 2024, 2)
        co.ChooseState("California")
        Dim failure As Exception = Nothing
        Dim opened As Boolean = False
        TaxFormCompany.Answering(Sub(f)
                                     Assert.IsType(Of CA_DE88)(f)
                                     opened = True
                                     Dim startDate = Named(Of C1.Win.C1Input.C1DateEdit)(f, "c1DateEdit1")
                                     Dim endDate = Named(Of C1.Win.C1Input.C1DateEdit)(f, "C1DateEdit2")
                                     failure = Record.Exception(Sub()
                                                                    startDate.Value = DBNull.Value
                                                                    endDate.Value = New Date(2024, 6, 30)
                                                                    endDate.Focus()
                                                                    GetType(C1.Win.C1Input.C1TextBox).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(endDate, {New KeyPressEventArgs(ChrW(13))})
                                                                End Sub)
                                     f.BeginInvoke(Sub() f.Close())
                                 End Sub, Sub() co.Press(co.StateTab, Named(Of C1.Win.C1Ribbon.RibbonItem)(co.Main, "RibbonButton7")))
        Assert.True(opened)
        Assert.Null(failure)
    End Sub
End Class
