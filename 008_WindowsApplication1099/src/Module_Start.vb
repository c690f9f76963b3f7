Imports System.Data.Common
Imports System.Globalization

<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("1099.Tests")>

''' <summary>
''' The start of the 1099 program. The host that launched the module and set the main window's
''' public fields is not part of this code, so the start takes them from the command line, in the
''' order the other programs take theirs:
'''   companyId connectionString visualStyle dataPath expirationDate version
'''   customerId companyName userId
''' It passes on what it is given and nothing else; the main window's version, customer and expiry
''' checks decide whether the program runs. When the company database named in the connection
''' string does not exist yet, it is created from the data model first.
''' </summary>
Module Module_Start

    <STAThread()>
    Public Sub Main(ByVal args As String())
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Dim frmMain As MainForm1099 = CreateMainForm(args)
        CreateCompanyDatabase(frmMain.m_strConnectionString)
        ' The company folder's temp folder, where the 1096 of 2026 is written before it is shown.
        If Not String.IsNullOrEmpty(frmMain.m_strDatabasePath) Then IO.Directory.CreateDirectory(frmMain.m_strDatabasePath & frmMain.m_strMyCompanyID & "\temp")
        Try
            Application.Run(frmMain)
        Catch ex As ObjectDisposedException When frmMain.IsDisposed
            ' A check of the main window ended the program while the window loaded (Application.Exit
            ' in its Load); Mono then still tries to show the disposed window.
        End Try
    End Sub

    ''' <summary>The main window with its public fields filled from the arguments that are given.</summary>
    Friend Function CreateMainForm(ByVal args As String()) As MainForm1099
        Dim frm As New MainForm1099
        If args.Length > 0 Then frm.m_strMyCompanyID = args(0)
        If args.Length > 1 Then frm.m_strConnectionString = args(1)
        If args.Length > 2 Then frm.m_strVisualStyle = args(2)
        If args.Length > 3 Then frm.m_strDatabasePath = args(3)
        If args.Length > 4 Then frm.m_datCustomerExpDate = Date.Parse(args(4), CultureInfo.InvariantCulture)
        If args.Length > 5 Then frm.m_strMainAmeVersion = args(5)
        If args.Length > 6 Then frm.m_strCustomerID = args(6)
        If args.Length > 7 Then frm.m_strMyCompanyName = args(7)
        If args.Length > 8 Then frm.m_UserID = CLng(args(8))
        Return frm
    End Function

    ''' <summary>Creates the company database from the data model when its file is absent.</summary>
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
        End Using
    End Sub

End Module
