' Checks the direct deposit export from end to end. Two employees with active deposit accounts,
' one savings and one checking, each get an undeposited check on the same pay date, and the ribbon
' job then runs with the export form's OK started once. The test reads the single file the job
' wrote to the desktop, checks its NACHA records, and checks the report text captured while the
' job ran. Routing and account numbers are stored encrypted with the program's security manager,
' in the form the program reads them back. Dispose removes the company and every desktop file
' matching the export's name pattern.
Imports System.IO
Imports System.Windows.Forms
Imports WindowsApplication_PR

''' <summary>The direct deposit ACH file: the pay date's checks of employees with a deposit account, written as a NACHA file on the desktop, and its report.</summary>
<Collection("PR")>
Public Class JobsDirectDepositTests
    Implements IDisposable

    Private ReadOnly co As New Company("PA,CA")
    Private ReadOnly desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
        ' The pattern matches every export file of company CO1 left on the desktop. Deleting them
        ' keeps the .Single read of a later run from finding two files.
        For Each f In Directory.GetFiles(desktop, "g_strACHFileNameCO1_*")
            File.Delete(f)
        Next
    End Sub

    <Fact>
    Public Sub AchFile_HoldsTheNetPayOfEachSelectedCheck_ForTheEmployeesSavingsOrCheckingAccount()
        ' The program writes the file into the desktop folder.
        Directory.CreateDirectory(desktop)
        co.AddBusiness()
        Dim id = co.AddEmployee("E101", "Lee", "PA", 25D, 40)
        Dim security As New WELSANOR.MainSecurityManager()
        Using db = co.Context()
            Dim business = db.Main_BusinessInfo.Single
            business.DirectDepositName = "SAMPLE CO PAYROLL"
            business.NameOfBank = "First Bank"
            business.RoutingOrTransitNumber = "011000015"
            business.AccountNumber = "987654"
            ' Savings = True makes this a savings entry, transaction code 32 in the file. With a
            ' zero amount and no percentage, the asserts expect the whole net pay of the check to
            ' be deposited.
            db.PR_DirectDepositInfo.InsertOnSubmit(New PR_DirectDepositInfo With {.EmpID = id, .ActiveAccount = True, .Savings = True, .AmountOrPercentage = 0, .PercentageDirectDeposit = False,
                                                                                   .ABANumber = security.StringEncrypt("021000021", Module_MSG.g_MSGText), .AccountNumber = security.StringEncrypt("55501234", Module_MSG.g_MSGText)})
            ' The check is marked as not yet deposited. Its 811.80 total comes out in the entry as
            ' 0000081180: the amount in cents, zero-padded to ten digits.
            db.Main_CheckRegister.InsertOnSubmit(New Main_CheckRegister With {.IdEmployee = id, .CheckDate = New Date(2026, 12, 11), .CheckNumber = "1001", .CheckType = 2,
                                                                               .CheckTotalAmount = 811.8D, .PrDirectDeposit = False})
            db.SubmitChanges()
        End Using
        ' A second employee deposits into a checking account.
        Dim park = co.AddEmployee("E102", "Park", "PA", 18.5D, 40)
        Using db = co.Context()
            db.PR_DirectDepositInfo.InsertOnSubmit(New PR_DirectDepositInfo With {.EmpID = park, .ActiveAccount = True, .Savings = False, .AmountOrPercentage = 0, .PercentageDirectDeposit = False,
                                                                                   .ABANumber = security.StringEncrypt("011000015", Module_MSG.g_MSGText), .AccountNumber = security.StringEncrypt("77701234", Module_MSG.g_MSGText)})
            db.Main_CheckRegister.InsertOnSubmit(New Main_CheckRegister With {.IdEmployee = park, .CheckDate = New Date(2026, 12, 11), .CheckNumber = "1002", .CheckType = 2,
                                                                               .CheckTotalAmount = 600.5D, .PrDirectDeposit = False})
            db.SubmitChanges()
        End Using

        Dim report = Company.ReportText(Sub(f)
                                            ' The first call for the export form tags it and
                                            ' starts its OK later. Any later call closes the form
                                            ' only once a matching file exists, so the form is not
                                            ' closed before the file is written.
                                            If TypeOf f Is PR_DirectDepositACHFile AndAlso f.Tag Is Nothing Then
                                                f.Tag = "making"
                                                Company.Later(f, DirectCast(f, PR_DirectDepositACHFile).ActOk)
                                            ElseIf TypeOf f Is PR_DirectDepositACHFile AndAlso Directory.GetFiles(desktop, "g_strACHFileNameCO1_*").Any Then
                                                f.Close()
                                            End If
                                        End Sub, Sub() co.Press("RibbonButton299"))

        ' .Single fails if the job wrote no file or more than one, which is why Dispose clears
        ' every matching file.
        Dim lines = File.ReadAllLines(Directory.GetFiles(desktop, "g_strACHFileNameCO1_*").Single)
        ' File header, batch header, an entry a check (savings 32, checking 22), batch control, file control, filler to ten lines.
        Assert.StartsWith("101  011000015", lines(0))
        Assert.StartsWith("622SAMPLE CO PAYROL", lines(1))
        Dim entry = lines.Single(Function(l) l.StartsWith("632"))
        ' Traced field by field: 6 is the record type, 32 the savings credit, 021000021 the
        ' receiving routing number, and 55501234 the account padded to 17 characters. Then come
        ' 0000081180 for 811.80 and the employee ID E101.
        Assert.StartsWith("63202100002155501234         0000081180E101", entry)
        Assert.Contains("Lee, Ann", entry)
        ' The checking entry carries code 22, so it starts 622 like lines(1). Matching on 622
        ' followed by the routing digits 011 picks out the entry alone.
        Assert.StartsWith("62201100001577701234         0000060050E102", lines.Single(Function(l) l.StartsWith("622011")))
        Assert.StartsWith("822", lines.First(Function(l) l.StartsWith("8")))
        ' Six records are written (file header, batch header, two entries, batch control, file
        ' control), so four filler lines bring the file to ten, and the last line is filler.
        Assert.Equal(10, lines.Length)
        Assert.Equal(New String("9"c, 94), lines(9))

        ' The report lists the entries written (the name as the check list shows it, "LName, FName MInitial").
        Assert.Matches("Lee, Ann *\| 021000021 \| 55501234 \| 33 \| 811\.80", report)
        Assert.Matches("Park, Ann *\| 011000015 \| 77701234 \| 27 \| 600\.50", report)
    End Sub
End Class
