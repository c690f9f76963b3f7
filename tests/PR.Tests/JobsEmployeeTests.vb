' Runs the employee list's add, update and delete jobs, and the employee template job, through the
' ribbon. It types into the screens the way a user would, then checks the database or the template
' file. The three list jobs run in order inside one test, and each depends on the employee the
' previous one left behind. The social security and bank account numbers are decrypted with the
' program's security manager, to show they are stored encrypted yet shown plainly when the
' employee screen reopens.
Imports System.Windows.Forms
Imports WindowsApplication_PR

''' <summary>The employee jobs of the main window: add, edit and delete through the employee list, and the employee template.</summary>
<Collection("PR")>
Public Class JobsEmployeeTests
    Implements IDisposable

    Private ReadOnly co As New Company

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    <Fact>
    Public Sub Employees_AddEditDelete_KeepsTheSocialSecurityAndBankNumbersEncrypted()
        ' Add: the list's New opens an empty employee screen; its OK saves and closes both windows.
        Company.Answering(Sub(f)
                              ' Add is started only while no employee screen is open, so it is not
                              ' started again while the new employee is being typed.
                              If TypeOf f Is PR_ActivitiesForm AndAlso Not Application.OpenForms.OfType(Of PR_Employee).Any Then
                                  Company.Later(f, DirectCast(f, PR_ActivitiesForm).ActAdd)
                              ElseIf TypeOf f Is PR_Employee AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim emp = DirectCast(f, PR_Employee)
                                  emp.TextBox1.Text = "E101"
                                  emp.TextBox2.Text = "Ann"
                                  emp.TextBox4.Text = "Lee"
                                  ' The nine digits typed are saved as 123-456789, which is the
                                  ' form the asserts below expect after decrypting.
                                  emp.MaskedTextBox1.Text = "123456789"
                                  emp.TextBox5.Text = "1 Main St"
                                  emp.TextBox7.Text = "Fresno"
                                  emp.ComboBox1.SelectedItem = "CA"
                                  emp.ComboBox3.SelectedIndex = 1
                                  emp.C1DockingTab1.SelectedIndex = 2
                                  emp.C1Button1.PerformClick()
                                  ' The pay grid on tab 2 is filled after the button click. Its
                                  ' row 1 rate of 25.00 is read back below as the single saved pay
                                  ' default.
                                  emp.C1FlexGrid4(1, 1) = "1"
                                  emp.C1FlexGrid4(1, 3) = "25.00"
                                  ' With CheckBox21 checked, these boxes give the one direct
                                  ' deposit record. The asserts decrypt its account, 123456.
                                  emp.CheckBox21.Checked = True
                                  emp.TextBox17.Text = "011000015"
                                  emp.TextBox18.Text = "123456"
                                  emp.TextBox19.Text = "100"
                                  Company.Later(f, emp.ActOk)
                              End If
                          End Sub, Sub() co.Press("RibbonButton3"))

        Dim id As Long
        Using db = co.Context()
            Dim e = db.PR_EmployeeInfo.Single
            id = e.Id
            Assert.Equal("E101", e.EmpID)
            Assert.Equal("Lee", e.LName)
            ' ComboBox3 index 1, chosen on the screen, is saved as PayPeriod 1.
            Assert.Equal(CShort(1), e.PayPeriod)
            Assert.Equal("Fresno", e.Main_AddressInfo.City)
            ' The stored SSN differs from the plain text but decrypts to it with
            ' Module_MSG.g_MSGText, so the value is kept encrypted in the table.
            Assert.NotEqual("123-456789", e.SSN)
            Assert.Equal("123-456789", New WELSANOR.MainSecurityManager().StringDecrypt(e.SSN, Module_MSG.g_MSGText))
            Assert.Equal(25D, db.PR_EmployeePayDefault.Single.Rate.Value)
            Dim dd = db.PR_DirectDepositInfo.Single
            Assert.Equal("123456", New WELSANOR.MainSecurityManager().StringDecrypt(dd.AccountNumber, Module_MSG.g_MSGText))
            Assert.NotEqual("123456", dd.AccountNumber)
        End Using

        ' Edit: the employee opens with what was saved, the numbers decrypted.
        Dim shown As String = Nothing, shownAccount As String = Nothing, shownRate As Object = Nothing
        Company.Answering(Sub(f)
                              If TypeOf f Is PR_ActivitiesForm AndAlso f.Tag Is Nothing Then
                                  f.Tag = "listed"
                                  Dim list = DirectCast(f, PR_ActivitiesForm)
                                  ' Row 1 is the first row below the caption, which holds the
                                  ' employee just added.
                                  list.C1FlexGrid1.Row = 1
                                  Company.Later(f, list.ActUpdate)
                              ElseIf TypeOf f Is PR_Employee AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim emp = DirectCast(f, PR_Employee)
                                  shown = emp.MaskedTextBox1.Text
                                  shownAccount = emp.TextBox18.Text
                                  shownRate = emp.C1FlexGrid4(1, 3)
                                  emp.TextBox4.Text = "Lee-Park"
                                  Company.Later(f, emp.ActOk)
                              ElseIf TypeOf f Is PR_ActivitiesForm AndAlso Not Application.OpenForms.OfType(Of PR_Employee).Any Then
                                  f.Close()
                              End If
                          End Sub, Sub() co.Press("RibbonButton3"))
        Assert.Equal("123-456789", shown)
        Assert.Equal("123456", shownAccount)
        Assert.Equal(25D, CDec(shownRate))
        Using db = co.Context()
            Assert.Equal("Lee-Park", db.PR_EmployeeInfo.Single.LName)
            ' A single pay default after the edit shows that OK updated the existing row rather
            ' than adding a second one.
            Assert.Equal(1, db.PR_EmployeePayDefault.Count)
        End Using

        ' Delete, after the two confirmations.
        Company.Answering(Sub(f)
                              ' A form for which AnswerYes returns True gets no further handling.
                              ' This is how the two confirmations are passed before the list is
                              ' touched.
                              If Company.AnswerYes(f) Then Return
                              If TypeOf f Is PR_ActivitiesForm AndAlso f.Tag Is Nothing Then
                                  f.Tag = "listed"
                                  Dim list = DirectCast(f, PR_ActivitiesForm)
                                  list.C1FlexGrid1.Row = 1
                                  Company.Later(f, list.ActDelete)
                              ElseIf TypeOf f Is PR_ActivitiesForm AndAlso Not Application.OpenForms.OfType(Of ErrorForm).Any Then
                                  f.Close()
                              End If
                          End Sub, Sub() co.Press("RibbonButton3"))
        Using db = co.Context()
            ' Deleting the employee must also remove its pay default and direct deposit rows, so
            ' all three tables end up empty.
            Assert.Empty(db.PR_EmployeeInfo)
            Assert.Empty(db.PR_EmployeePayDefault)
            Assert.Empty(db.PR_DirectDepositInfo)
        End Using
    End Sub

    <Fact>
    Public Sub EmployeeTemplate_Ok_WritesTheTypedFieldsIntoTheCompanysTemplate()
        Company.Answering(Sub(f)
                              If TypeOf f Is PR_Employee_Template AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim tmp = DirectCast(f, PR_Employee_Template)
                                  tmp.TextBox7.Text = "E500"
                                  tmp.ComboBox3.SelectedIndex = 1
                                  tmp.CheckBox22.Checked = True
                                  Company.Later(f, tmp.ActOk)
                              ElseIf TypeOf f Is PR_Employee_Template Then
                                  f.Close()
                              End If
                          End Sub, Sub() co.Press("RibbonButton48"))
        Dim template = XDocument.Load(IO.Path.Combine(co.Folder, "CO1", MainForm.SummaryTemplateConfigFile & ".xml")).Descendants("Employee").Single
        Assert.Equal("E500", template.Element("B").Value)
        Assert.Equal("1", template.Element("F").Value)
        Assert.Equal("True", template.Element("I").Value)
    End Sub
End Class
