Imports System.Windows.Forms
Imports WindowsApplication_PR

''' <summary>
''' The payroll program as its start runs it: the main window made from the command line over a
''' company database that the start creates, and the checks of the main window's Load that decide
''' whether the program may run (version, customer, licence expiry).
''' </summary>
Public Class StartTests
    Implements IDisposable

    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "pr-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly connectionString As String

    Public Sub New()
        IO.Directory.CreateDirectory(folder)
        connectionString = "Data Source=" & IO.Path.Combine(folder, "CO1", "MyDatabase.sdf")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(folder, True)
    End Sub

    Private Function Arguments(ByVal version As String, ByVal expires As Date) As String()
        Return {"CO1", connectionString, "0", folder & IO.Path.DirectorySeparatorChar, expires.ToString("yyyy-MM-dd"), version,
                "CUST1", "California,New York", "NNNNNNNNNNNNN", "Sample Company", "1"}
    End Function

    ''' <summary>What Sub Main does before Application.Run, then the window shown as Run shows it.</summary>
    Private Function Start(ByVal version As String, ByVal expires As Date) As MainFormPR
        Dim frm As MainFormPR = Module_Start.CreateMainForm(Arguments(version, expires))
        Module_Start.CreateCompanyDatabase(frm.m_strConnectionString)
        ' A check that ends the program closes the window inside its Load, and showing it then
        ' throws ObjectDisposedException; the tests read the window's state afterwards.
        Record.Exception(Sub() frm.Show())
        Application.DoEvents()
        Return frm
    End Function

    <Fact>
    Public Sub Start_CreatesTheCompanyDatabase_AndShowsTheMainWindowWithItsRibbon()
        Dim frm = Start(Utility.g_strMainDefaultAmeVersion, Today.AddYears(1))
        Try
            Assert.True(IO.File.Exists(IO.Path.Combine(folder, "CO1", "MyDatabase.sdf")))
            Assert.True(frm.Visible)
            Assert.Equal(5, frm.c1Ribbon1.Tabs.Count)
            Assert.Equal("Sample Company ( ID:CO1 )", frm.RibbonLabel2.Text)
            Dim stateTab = frm.c1Ribbon1.Tabs(4)
            Dim stateCombo = stateTab.Groups.SelectMany(Function(g) g.Items.OfType(Of C1.Win.C1Ribbon.RibbonComboBox)).Single
            Assert.Equal({"California", "New York"}, stateCombo.Items.Cast(Of C1.Win.C1Ribbon.RibbonItem).Select(Function(i) i.Text).ToArray)
            ' Picking a state shows that state's group and hides the one shown before.
            Dim shown = stateTab.Groups.Where(Function(g) g.Visible).ToList
            stateCombo.SelectedIndex = 0
            Dim california = stateTab.Groups.Where(Function(g) g.Visible).Except(shown).Single
            stateCombo.SelectedIndex = 1
            Dim newYork = stateTab.Groups.Where(Function(g) g.Visible).Except(shown).Single
            Assert.NotSame(california, newYork)
            Assert.False(california.Visible)
            Assert.True(frm.c1Ribbon1.Tabs(1).Enabled)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Start_WithAnotherVersion_EndsTheProgram()
        Dim frm = Start("another version", Today.AddYears(1))
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub Start_AfterTheLicenceExpired_DisablesTheRibbonAndEndsTheProgram()
        Dim frm = Start(Utility.g_strMainDefaultAmeVersion, Today.AddDays(-1))
        Assert.False(frm.c1Ribbon1.Tabs(1).Enabled)
        Assert.False(frm.windowGroup.Enabled)
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub DatesAfterTheLicenceExpiryAreRefused_TheExpiryDayItselfIsAllowed()
        Utility.g_datCustomerExpDate = New Date(2027, 6, 30)
        Assert.True(Module_DateFormat.CheckExpiryDate(New Date(2027, 6, 30).ToShortDateString))
        Assert.False(Module_DateFormat.CheckExpiryDate(New Date(2027, 7, 1).ToShortDateString))
    End Sub
End Class
