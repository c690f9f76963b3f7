Imports System.Data.Common
Imports System.IO

<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("AR.Tests")>

''' <summary>
''' The start of Accounts Receivable. The host that chose the company and the licence filled
''' MainFormAR's public fields; here they come from the command line, in this order:
''' companyId connectionString visualStyle dataPath expirationDate version customerId modules
''' [companyName] [userId]. A value that is not given stays unset, and the main window's checks
''' (version, customer, expiry, modules) decide on it as written.
''' </summary>
Module Program

    <STAThread()>
    Sub Main(ByVal args As String())
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Application.Run(CreateMainForm(args))
    End Sub

    ''' <summary>
    ''' The main window with its public fields filled from the arguments, once the company's
    ''' database and setup options file are there.
    ''' </summary>
    Friend Function CreateMainForm(ByVal args As String()) As MainFormAR
        Dim frmMain As New MainFormAR
        If args.Length > 0 Then frmMain.m_strMyCompanyID = args(0)
        If args.Length > 1 Then frmMain.m_strConnectionString = args(1)
        If args.Length > 2 Then frmMain.m_strVisualStyle = args(2)
        If args.Length > 3 Then frmMain.m_strDatabasePath = args(3)
        If args.Length > 4 AndAlso IsDate(args(4)) Then frmMain.m_datCustomerExpDate = CDate(args(4))
        If args.Length > 5 Then frmMain.m_strMainAmeVersion = args(5)
        If args.Length > 6 Then frmMain.m_strCustomerID = args(6)
        If args.Length > 7 Then frmMain.m_strCustomerModules = args(7)
        If args.Length > 8 Then frmMain.m_strMyCompanyName = args(8)
        If args.Length > 9 Then frmMain.m_UserID = CLng(args(9))

        CreateCompanyDatabase(frmMain.m_strConnectionString)
        CreateCompanySetupFile(frmMain.m_strDatabasePath & frmMain.m_strMyCompanyID & gsCOMPANY_INF_FILE_NAME)
        Return frmMain
    End Function

    ''' <summary>
    ''' Creates the company database from the data model when the file named in the connection
    ''' string is absent.
    ''' </summary>
    Friend Sub CreateCompanyDatabase(ByVal connectionString As String)
        If String.IsNullOrEmpty(connectionString) Then Return
        Dim builder As New DbConnectionStringBuilder With {.ConnectionString = connectionString}
        If Not builder.ContainsKey("Data Source") Then Return
        Dim file As String = CStr(builder("Data Source"))
        If IO.File.Exists(file) Then Return
        Dim folder As String = Path.GetDirectoryName(file)
        If Not String.IsNullOrEmpty(folder) Then Directory.CreateDirectory(folder)
        Using db As New MyDatabaseContext(connectionString)
            db.CreateDatabase()
        End Using
    End Sub

    ''' <summary>
    ''' Gives a company without a setup options file the shipped one (_config/Setup_Options.xml:
    ''' every option off, no posting method chosen yet), which the setup screen then fills in.
    ''' </summary>
    Friend Sub CreateCompanySetupFile(ByVal file As String)
        If IO.File.Exists(file) Then Return
        Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(file)))
        IO.File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "_config", "Setup_Options.xml"), file)
    End Sub

End Module
