Imports System.Data.Common
Imports System.Globalization

<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("PR.Tests")>

''' <summary>
''' The start of the payroll program. The host that launched the module and set the main window's
''' public fields is not part of this code, so the start takes them from the command line, in the
''' order the other programs take theirs:
'''   companyId connectionString visualStyle dataPath expirationDate version
'''   customerId customerStates customerModules companyName userId
''' (customerStates is the comma list of state names, customerModules the Y/N flag string). It passes
''' on what it is given and nothing else; the main window's version, customer, module and licence
''' checks decide whether the program runs. When the company database named in the connection string
''' does not exist yet, it is created from the data model first.
''' </summary>
Module Module_Start

    <STAThread()>
    Public Sub Main(ByVal args As String())
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Dim frmMain As MainFormPR = CreateMainForm(args)
        PrepareCompany(frmMain)
        Application.Run(frmMain)
    End Sub

    ''' <summary>The main window with its public fields filled from the arguments that are given.</summary>
    Friend Function CreateMainForm(ByVal args As String()) As MainFormPR
        Dim frm As New MainFormPR
        If args.Length > 0 Then frm.m_strMyCompanyID = args(0)
        If args.Length > 1 Then frm.m_strConnectionString = args(1)
        If args.Length > 2 Then frm.m_strVisualStyle = args(2)
        If args.Length > 3 Then frm.m_strDatabasePath = args(3)
        If args.Length > 4 Then frm.m_datCustomerExpDate = Date.Parse(args(4), CultureInfo.InvariantCulture)
        If args.Length > 5 Then frm.m_strMainAmeVersion = args(5)
        If args.Length > 6 Then frm.m_strCustomerID = args(6)
        If args.Length > 7 Then frm.m_strCustomerStates = args(7)
        If args.Length > 8 Then frm.m_strCustomerModules = args(8)
        If args.Length > 9 Then frm.m_strMyCompanyName = args(9)
        If args.Length > 10 Then frm.m_UserID = CLng(args(10))
        Return frm
    End Function

    ''' <summary>
    ''' The company the main window opens, made ready as the jobs find it: its database, the
    ''' payroll's default descriptions, the company's folder for the files the printing writes, its
    ''' payroll options file and its employee template.
    ''' </summary>
    Friend Sub PrepareCompany(ByVal frm As MainFormPR)
        CreateCompanyDatabase(frm.m_strConnectionString)
        AddDefaultDescriptions(frm.m_strConnectionString)
        If Not String.IsNullOrEmpty(frm.m_strDatabasePath) AndAlso Not String.IsNullOrEmpty(frm.m_strMyCompanyID) Then
            IO.Directory.CreateDirectory(IO.Path.Combine(frm.m_strDatabasePath, frm.m_strMyCompanyID, "Cache"))
            ' The company's payroll options, from the program's template, as the setup screen
            ' reads and saves them.
            Dim strConfig As String = frm.m_strDatabasePath & frm.m_strMyCompanyID & g_ConfigurationEXT
            If Not IO.File.Exists(strConfig) Then IO.File.WriteAllText(strConfig, My.Resources.PR_Configs)
            ' The company's employee template, empty, as the template screen reads and saves it.
            Dim strTemplate As String = frm.m_strDatabasePath & frm.m_strMyCompanyID & "\" & MainForm.SummaryTemplateConfigFile & ".xml"
            If Not IO.File.Exists(strTemplate) Then IO.File.Copy(My.Application.Info.DirectoryPath & "\" & MainForm.SummaryTemplateConfigFile & ".xml", strTemplate)
        End If
    End Sub

    ''' <summary>
    ''' Creates the company database from the data model when its file is absent. A database made
    ''' from the model already has the tables of the current version, so its system row records
    ''' that version (g_NewVersion) and the upgrade steps of older databases do not run on it.
    ''' </summary>
    Friend Sub CreateCompanyDatabase(ByVal strConnectionString As String)
        If String.IsNullOrEmpty(strConnectionString) Then Exit Sub
        Dim builder As New DbConnectionStringBuilder With {.ConnectionString = strConnectionString}
        If Not builder.ContainsKey("Data Source") Then Exit Sub
        Dim strFile As String = CStr(builder("Data Source"))
        If IO.File.Exists(strFile) Then Exit Sub
        Dim strFolder As String = IO.Path.GetDirectoryName(strFile)
        If Not String.IsNullOrEmpty(strFolder) Then IO.Directory.CreateDirectory(strFolder)
        Using db As New MyDatabaseContext(strConnectionString)
            db.CreateDatabase()
            db.Main_SystemInfo.InsertOnSubmit(New Main_SystemInfo With {.Id = 1, .AmeVersion = g_NewVersion, .CreateDate = Now})
            ' The payroll setup row (Id 1) the time card screens read and save: overtime after 8 hours
            ' a day or 40 a week, double time after 12 a day or 60 a week, counted by the week.
            db.PR_Setup.InsertOnSubmit(New PR_Setup With {.OvertimeTypeCalculation = 2, .DailyHoursOvertime = 8, .DailyHoursDoubletime = 12,
                                                          .WeeklyHoursOvertime = 40, .WeeklyHoursDoubletime = 60, .CreateDate = Now})
            db.SubmitChanges()
        End Using
    End Sub

    ''' <summary>
    ''' The descriptions the code names by number (PR_PayTypeDefault, PR_DeductionDefault,
    ''' PR_TaxDepositTypeDefault, the fixed pay types up to 14 and deductions up to 25) and a pay
    ''' type for each pay description, written once into a company database whose payroll
    ''' descriptions are still empty (another program may have made the database). The tax deposit
    ''' screen lists its kinds by name: the two combined state deposits come second and third, the
    ''' federal electronic deposit fourth (its default).
    ''' </summary>
    Friend Sub AddDefaultDescriptions(ByVal strConnectionString As String)
        Dim descriptions As String() = {"1 Regular Pay", "1 Vacation Pay", "1 Sick Pay", "1 Holiday Pay", "1 Cash Tips", "1 Charge Tips",
            "1 Allocated Tips", "1 Bonus", "1 Fringe Benefits", "1 Commission", "1 Salary", "1 Other Pay", "1 Overtime", "1 Double Time",
            "2 Federal Withholding", "2 Social Security", "2 Medicare", "2 Employer FICA", "2 FUTA", "2 State Withholding",
            "2 State Other", "2 Local", "2 Other Local", "2 Student Loan Repayment", "2 Medicare Exempt", "",
            "3 Federal Tax Deposit", "3 Social Security and Medicare", "3 Unemployment (FUTA)", "3 Agricultural Tax Deposit",
            "3 State Withholding", "3 State Other", "3 State Unemployment (SUI)", "3 State Other Employment Tax", "3 Local Tax",
            "3 Other Local Tax", "3 Combined State Payment", "3 Federal Electronic Deposit", "3 Unemployment Electronic Deposit (FUTA)",
            "3 Combined State Electronic Deposit"}
        Using db As New MyDatabaseContext(strConnectionString)
            If db.PR_Descriptions.Any Then Exit Sub
            For i As Integer = 0 To descriptions.Length - 1
                If descriptions(i).Length = 0 Then Continue For
                db.ExecuteCommand("INSERT INTO PR_Descriptions (Id, CodeID, Description, CreateDate) VALUES ({0}, {1}, {2}, {3})",
                                  i + 1, CShort(descriptions(i).Substring(0, 1)), descriptions(i).Substring(2), Today)
                If descriptions(i).StartsWith("1 ") Then
                    ' The pay type screen's defaults: every tax but the vacation accrual and family leave.
                    db.PR_PayType.InsertOnSubmit(New PR_PayType With {.IdDescription = i + 1, .FWT = True, .FICA = True, .MED = True, .EFICA = True,
                        .EMED = True, .FUTA = True, .SWT = True, .SDI = True, .SUI = True, .Local = True, .OLocal = True, .WC = True,
                        .AccrueVacation = False, .FML = False, .AllowChange = True, .PayTypeFlagInfo = CInt(BinaryToDecimal("11111111111100")), .CreateDate = Now})
                End If
            Next
            db.SubmitChanges()
        End Using
    End Sub

End Module
