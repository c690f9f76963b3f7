''' <summary>The employee screen: its pay grid, its save and its direct deposit accounts.</summary>
<Collection("PR")>
Public Class EmployeeScreenTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds this class anew for each test, so every test gets its own company folder and
    ''' database, which Dispose deletes.
    ''' </summary>
    Private ReadOnly co As New Company

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>Adds an employee of this number paid 25.00 by the list's New; more types more on the screen before OK.</summary>
    Private Sub AddEmployee(ByVal number As String, Optional ByVal more As Action(Of PR_Employee) = Nothing)
        ' The answer runs on every timer tick for each modal window. The Tag marks make each step
        ' happen once: Add is pressed on the list, then the employee screen is filled. The list is
        ' closed only after the employee screen has gone, which ends the job.
        Company.Answering(Sub(f)
                              ' While the employee screen is open, the list is still modal and
                              ' visible, so without this check it would be handed over again.
                              If TypeOf f Is PR_ActivitiesForm AndAlso Not Application.OpenForms.OfType(Of PR_Employee).Any AndAlso f.Tag Is Nothing Then
                                  f.Tag = "listed"
                                  Company.Later(f, DirectCast(f, PR_ActivitiesForm).ActAdd)
                              ElseIf TypeOf f Is PR_Employee AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim emp = DirectCast(f, PR_Employee)
                                  emp.TextBox1.Text = number
                                  emp.TextBox2.Text = "Ann"
                                  emp.TextBox4.Text = "Lee"
                                  emp.MaskedTextBox1.Text = "123456789"
                                  emp.TextBox5.Text = "1 Main St"
                                  emp.TextBox7.Text = "Fresno"
                                  emp.ComboBox1.SelectedItem = "CA"
                                  emp.ComboBox3.SelectedIndex = 1
                                  ' The pay grid is reached through the third tab, and C1Button1
                                  ' is pressed before its row 1 is filled.
                                  emp.C1DockingTab1.SelectedIndex = 2
                                  emp.C1Button1.PerformClick()
                                  ' Column 1 takes pay type "1" and column 3 the rate, which the
                                  ' numeric-number test reads back as 25 from
                                  ' PR_EmployeePayDefault.
                                  emp.C1FlexGrid4(1, 1) = "1"
                                  emp.C1FlexGrid4(1, 3) = "25.00"
                                  ' Fields that a test types through more go in after the
                                  ' defaults, so they can overwrite them.
                                  If more IsNot Nothing Then more(emp)
                                  ' OK is clicked after this tick's handler returns, so the save
                                  ' and close don't run inside the timer event.
                                  Company.Later(f, emp.ActOk)
                              ElseIf TypeOf f Is PR_ActivitiesForm AndAlso Not Application.OpenForms.OfType(Of PR_Employee).Any Then
                                  f.Close()
                              End If
                          End Sub, Sub() co.Press("RibbonButton3"))
    End Sub

    ''' <summary>A new bank account number typed over the saved one replaces it: one account, the new number.</summary>
    <Fact>
    Public Sub EditedDirectDepositAccount_ReplacesTheSavedOne()
        ' The saved account carries routing number 011000015, account number 111111 and amount
        ' 100.
        AddEmployee("E101", Sub(emp)
                               emp.CheckBox21.Checked = True
                               emp.TextBox17.Text = "011000015"
                               emp.TextBox18.Text = "111111"
                               emp.TextBox19.Text = "100"
                           End Sub)

        Company.Answering(Sub(f)
                              If TypeOf f Is PR_ActivitiesForm AndAlso f.Tag Is Nothing Then
                                  f.Tag = "listed"
                                  Dim list = DirectCast(f, PR_ActivitiesForm)
                                  ' Row 1 is selected for ActUpdate to open on the employee just
                                  ' added.
                                  list.C1FlexGrid1.Row = 1
                                  Company.Later(f, list.ActUpdate)
                              ElseIf TypeOf f Is PR_Employee AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim emp = DirectCast(f, PR_Employee)
                                  ' Only the account number changes; the routing number and amount
                                  ' stay as saved.
                                  emp.TextBox18.Text = "222222"
                                  Company.Later(f, emp.ActOk)
                              ElseIf TypeOf f Is PR_ActivitiesForm AndAlso Not Application.OpenForms.OfType(Of PR_Employee).Any Then
                                  f.Close()
                              End If
                          End Sub, Sub() co.Press("RibbonButton3"))

        Dim msm As New WELSANOR.MainSecurityManager()
        Using db = co.Context()
            ' Account numbers are kept encrypted, so each is decrypted with the program's key
            ' first. The one-element array shows the old record was replaced, not joined by a
            ' second one.
            Assert.Equal({"222222"}, db.PR_DirectDepositInfo.ToList.Select(Function(a) msm.StringDecrypt(a.AccountNumber, Module_MSG.g_MSGText)).ToArray)
        End Using
    End Sub

    ''' <summary>Text that is no number, typed in the pay grid's hours column, clears the cell.</summary>
    <Fact>
    Public Sub PayGridHours_TextThatIsNoNumber_ClearsTheCell()
        ' If more never runs, the "not read" value makes the assertion fail instead of passing by
        ' accident.
        Dim shown As Object = "not read"
        AddEmployee("E101", Sub(emp)
                               ' Typing through the editor fires the grid's edit events, so
                               ' reading the cell right after shows what they left.
                               Company.Type(emp.C1FlexGrid4, 1, 4, "abc")
                               shown = emp.C1FlexGrid4(1, 4)
                           End Sub)
        Assert.Equal("", CStr(shown))
    End Sub

    ''' <summary>
    ''' A numeric employee number, also one beyond Integer (11 digits), doesn't stop the new
    ''' employee's save: it is saved with its pay type and the screen closes.
    ''' </summary>
    <Theory>
    <InlineData("101")>
    <InlineData("10000000001")>
    Public Sub NewEmployee_WithANumericNumber_IsSavedWithItsPayType(ByVal number As String)
        AddEmployee(number)
        Using db = co.Context()
            ' Single fails on zero or several rows. The 11-digit number, beyond Integer's
            ' 2,147,483,647, must come back unchanged.
            Assert.Equal(number, db.PR_EmployeeInfo.Single.EmpID)
            Assert.Equal(25D, db.PR_EmployeePayDefault.Single.Rate.Value)
        End Using
    End Sub
End Class
