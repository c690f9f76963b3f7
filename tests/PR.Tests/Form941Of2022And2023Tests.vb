''' <summary>
''' The 941 of 2022 and of 2023 as the main window's federal tab opens them: the
''' company's federal ID kept with its hyphen and the designee's PIN longer than its five boxes.
''' </summary>
Public Class Form941Of2022And2023Tests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>The federal tab's 941 button.</summary>
    Private ReadOnly Property Button941 As C1.Win.C1Ribbon.RibbonItem
        Get
            Return co.FederalTab.Groups(0).Items(4)
        End Get
    End Property

    ''' <summary>Opens the 941 of a year's third quarter, reads the named boxes and closes it.</summary>
    Private Function Shown941(ByVal year As Integer, ByVal ParamArray names() As String) As String()
        co.ChoosePeriod(co.FederalTab, year, 3)
        Dim shown As String() = Nothing
        TaxFormCompany.Answering(Sub(f)
                                     shown = TaxFormCompany.Shown(f, names)
                                     f.BeginInvoke(Sub() TaxFormCompany.Click(f, "ActCancel"))
                                 End Sub, Sub() co.Press(co.FederalTab, Button941))
        Return shown
    End Function

    ''' <summary>
    ''' The 941 of 2023 for a company whose federal ID is stored as 12-3456789: the nine ID boxes
    ''' get its digits and the company's name and address are still filled in.
    ''' </summary>
    <Theory>
    <InlineData(2023)>
    Public Sub Form941_FederalIdWithItsHyphen_FillsTheIdBoxesAndTheName(ByVal year As Integer)
        Using db = co.Context()
            db.Main_BusinessInfo.Single.FederalID = "12-3456789"
            db.SubmitChanges()
        End Using

        Dim shown = Shown941(year, "TextBox1", "TextBox161", "TextBox162", "TextBox168", "TextBox2", "TextBox4")

        Assert.Equal({"1", "2", "3", "9", "Sample Payroll Co", "100 Main St"}, shown)
    End Sub

    ''' <summary>
    ''' The designee's PIN of the preparer's settings longer than the five PIN boxes is shown whole
    ''' in the first box, as the 941 of 2021 shows it, not in the last.
    ''' </summary>
    <Theory>
    <InlineData(2022)>
    <InlineData(2023)>
    Public Sub Form941_DesigneePinLongerThanItsBoxes_IsShownInTheFirstBox(ByVal year As Integer)
        Dim settings = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PR_Info.xml")
        Dim saved = IO.File.ReadAllText(settings)
        Try
            IO.File.WriteAllText(settings, saved.Replace("<Item19></Item19>", "<Item19>P1234567</Item19>"))

            Dim shown = Shown941(year, "TextBox38", "TextBox183")

            Assert.Equal({"P1234567", ""}, shown)
        Finally
            IO.File.WriteAllText(settings, saved)
        End Try
    End Sub
End Class
