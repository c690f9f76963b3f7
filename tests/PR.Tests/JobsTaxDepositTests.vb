' Tests the tax deposit job in two passes through the deposit list, which a ribbon press opens.
' First the test seeds an employee, the business and one payee. It adds a deposit through the
' list's add window, then checks the database for the deposit's check and its tax row. The second
' pass prints that check and searches the printed text. Each window is handled once, by the
' callback given to Company.Answering, which marks the form's Tag as it goes. The Company is
' created per test and disposed after it.
Imports System.Windows.Forms
Imports WindowsApplication_PR

''' <summary>The tax deposit job: a deposit added to the account's register and its check printed.</summary>
<Collection("PR")>
Public Class JobsTaxDepositTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each fact, so every test gets its own Company, released by
    ''' Dispose.
    ''' </summary>
    Private ReadOnly co As New Company("PA,CA")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    <Fact>
    Public Sub TaxDeposit_AddsTheDepositToTheRegister_AndPrintsItsCheck()
        co.AddEmployee("101", "Lee", "PA", 25D, 40)
        co.AddBusiness()
        Using db = co.Context()
            ' The payee's name is what the printed check is later asserted to contain.
            db.PR_TaxDepositPayeeInformation.InsertOnSubmit(New PR_TaxDepositPayeeInformation With {.PayeeName = "United States Treasury", .AddressLine1 = "Internal Revenue Service", .AddressLine2 = "Ogden, UT 84201", .AddressLine3 = ""})
            db.SubmitChanges()
        End Using
        ' The list's "Add" (its context menu) opens the deposit screen.
        Company.Answering(Sub(f)
                              ' Confirmation prompts are answered first, and Return keeps them
                              ' from being tested against the deposit forms below.
                              If Company.AnswerYes(f) Then Return
                              If TypeOf f Is PR_TaxDeposit AndAlso f.Tag Is Nothing Then
                                  f.Tag = "adding"
                                  ' BeginInvoke waits until the list has finished opening.
                                  ' Reflection reaches the private add handler, which the list
                                  ' reaches only through its context menu.
                                  f.BeginInvoke(New Action(Sub() GetType(PR_TaxDeposit).GetMethod("ActAdd_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {f, EventArgs.Empty})))
                              ElseIf TypeOf f Is PR_AddNewTaxDeposit AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim dep = DirectCast(f, PR_AddNewTaxDeposit)
                                  dep.C1DateEdit1.Value = New Date(2026, 12, 11)
                                  dep.C1Combo1.SelectedIndex = 0
                                  ' The amount box gets focus before typing and loses it after, so
                                  ' any handling the box does on leaving runs on the typed amount.
                                  ' The stored total is checked as 1250.4.
                                  dep.TextBox2.Focus()
                                  dep.TextBox2.Text = "1,250.40"
                                  dep.TextBox1.Focus()
                                  Company.Later(f, dep.ActOK)
                              ElseIf TypeOf f Is PR_TaxDeposit AndAlso co.Checks.Any Then
                                  f.Close()
                              End If
                          End Sub, Sub() co.Press("ActPR_TaxDeposit"))

        Using db = co.Context()
            ' Single fails unless exactly one check was written.
            Dim check = db.Main_CheckRegister.Single
            Assert.Equal(CShort(3), check.CheckType.Value)
            Assert.Equal(1250.4D, check.CheckTotalAmount.Value)
            Dim tax = db.PR_TaxInformation.Single
            ' The tax row points at the check through PostID. It carries the typed amount and the
            ' deposit type chosen at index 0.
            Assert.Equal(check.Id, tax.PostID)
            Assert.Equal(CLng(PR_TaxDepositTypeDefault._Federal_Electronic_Deposit), tax.IdDescription.Value)
            Assert.Equal(1250.4D, tax.TaxAmount.Value)
        End Using

        ' The list prints the checks of the year's deposits.
        Dim text = Company.PrintedText(Sub(f)
                                           If TypeOf f Is PR_TaxDeposit AndAlso f.Tag Is Nothing Then
                                               f.Tag = "printing"
                                               Dim list = DirectCast(f, PR_TaxDeposit)
                                               ' RadioButton2 is ticked before OK to choose what
                                               ' the list prints.
                                               list.RadioButton2.Checked = True
                                               Company.Later(f, list.ActOk)
                                           ElseIf TypeOf f Is PR_TaxDeposit Then
                                               ' The list's next appearance, after printing, ends
                                               ' the run.
                                               f.Close()
                                           End If
                                       End Sub, Sub() co.Press("ActPR_TaxDeposit"))
        Assert.Contains("United States Treasury", text)
        Assert.Contains("1,250.40", text)
        Assert.Contains("Sample Company", text)
    End Sub
End Class
