Imports System.IO

''' <summary>The checks of the main window's Load that decide whether the program runs.</summary>
<Collection("1099")>
Public Class StartTests
    Implements IDisposable

    Private ReadOnly co As New Company

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    Private Function Start(ByVal version As String, ByVal expires As String) As MainForm1099
        Dim frm = Module_Start.CreateMainForm({"C01", co.ConnectionString, "0", co.Folder & Path.DirectorySeparatorChar, expires, version, "CUST1", "Test Company", "1"})
        ' A check that ends the program closes the window while its Load still runs, so showing it
        ' ends in a disposed window.
        Try
            frm.Show()
            Application.DoEvents()
        Catch ex As ObjectDisposedException
        End Try
        Return frm
    End Function

    <Fact>
    Public Sub AnotherVersion_EndsTheProgram()
        Assert.True(Start("AME1098", "2027-12-31").IsDisposed)
    End Sub

    <Fact>
    Public Sub AfterTheExpiry_TheJobsAreOff_AndTheProgramEnds()
        Dim frm As MainForm1099 = Nothing
        Company.Answering(Sub(f) f.Close(), Sub() frm = Start("AME1099", Today.AddDays(-1).ToString("yyyy-MM-dd")))
        Assert.False(frm.RibbonGroup2.Enabled)
        Assert.True(frm.IsDisposed)
    End Sub
End Class
