' Pays three employees gross-to-net, opens the main window's check list, then voids, deletes and
' opens checks from it and checks the register afterwards. One callback handles every form that
' opens: it answers each message box with OK, records which check the edit screen opened and
' closes it, and works through the list only the first time it appears. The list is read and the
' row commands are run after the form is shown, so its grid is already filled.
Imports System.Reflection
Imports System.Windows.Forms
Imports WindowsApplication_PR

''' <summary>The check list of the main window (where a check is voided, deleted or opened for change): the checks of the dates, read from the check register.</summary>
<Collection("PR")>
Public Class JobsCheckListTests
    Implements IDisposable

    Private ReadOnly co As New Company("PA,CA")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>Runs the list's menu command (Change, Delete, Void) on a row, answering OK to its questions.</summary>
    Private Sub OnRow(ByVal list As PR_ListEntries, ByVal row As Integer, ByVal command As String)
        ' The handler is called directly instead of through a click, so the grid's current row is
        ' set first to choose the check it works on.
        list.C1FlexGrid1.Row = row
        ' Calls the private Act<command>_Click handler by reflection. A misspelled command makes
        ' GetMethod return Nothing, and the Invoke call then fails.
        GetType(PR_ListEntries).GetMethod("Act" & command & "_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(list, {Nothing, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub CheckList_ShowsTheChecksOfTheDates_AndVoidsDeletesAndOpensThem()
        co.PayGrossToNet(co.AddEmployee("101", "Lee", "PA", 25D, 40))
        co.PayGrossToNet(co.AddEmployee("102", "Park", "PA", 18.5D, 40))
        co.PayGrossToNet(co.AddEmployee("103", "Cruz", "PA", 20D, 40))
        ' Sorted by check number so the ids line up with the rows 1001, 1002 and 1003 the list is
        ' expected to show.
        Dim ids = co.Checks.OrderBy(Function(c) c.CheckNumber).Select(Function(c) c.Id).ToList

        Dim shown As New List(Of String)
        Dim opened As Object = Nothing
        Company.Answering(Sub(f)
                              If f.GetType.Name = "MessageBoxForm" Then
                                  ' Matches "OK" with the ampersand removed, in case the button
                                  ' text carries a mnemonic marker.
                                  Company.Later(f, f.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "OK"))
                              ElseIf TypeOf f Is PR_EditCheck Then
                                  opened = DirectCast(f, PR_EditCheck).g_EntriesID
                                  f.Close()
                              ElseIf TypeOf f Is PR_ListEntries AndAlso f.Tag Is Nothing Then
                                  ' The tag marks the list as handled, so the callback runs the
                                  ' steps below only once.
                                  f.Tag = "listed"
                                  Dim list = DirectCast(f, PR_ListEntries)
                                  f.BeginInvoke(New Action(Sub()
                                                               list.c1DateEdit1.Value = New Date(2026, 12, 1)
                                                               list.C1DateEdit2.Value = New Date(2026, 12, 31)
                                                               ' Going through -1 means the index really changes to
                                                               ' 0, so the combo box raises its change event even
                                                               ' when 0 was already selected.
                                                               list.ComboBox2.SelectedIndex = -1
                                                               list.ComboBox2.SelectedIndex = 0
                                                               ' Starts at row 1 because row 0 is the grid's
                                                               ' header.
                                                               For r = 1 To list.C1FlexGrid1.Rows.Count - 1
                                                                   shown.Add(list.C1FlexGrid1.GetDataDisplay(r, 1) & " " & list.C1FlexGrid1.GetDataDisplay(r, 2) & " " & list.C1FlexGrid1.GetDataDisplay(r, 3))
                                                               Next
                                                               ' All three commands use row 1. Each void or delete
                                                               ' removes that check from the list, so row 1 then
                                                               ' holds the next check.
                                                               OnRow(list, 1, "Void")
                                                               OnRow(list, 1, "Delete")
                                                               OnRow(list, 1, "Change")
                                                               f.Close()
                                                           End Sub))
                              End If
                          End Sub, Sub() co.Press("ActListEntries"))

        Assert.Equal({ids(0) & " Lee, Ann 1001", ids(1) & " Park, Ann 1002", ids(2) & " Cruz, Ann 1003"}, shown)
        Using db = co.Context()
            ' The first check voided (it leaves the list), the next deleted, the last opened for change.
            Assert.True(db.Main_CheckRegister.Single(Function(c) c.Id = ids(0)).CheckVoid.Value)
            Assert.False(db.Main_CheckRegister.Any(Function(c) c.Id = ids(1)))
        End Using
        Assert.Equal(ids(2).ToString, CStr(opened))
    End Sub
End Class
