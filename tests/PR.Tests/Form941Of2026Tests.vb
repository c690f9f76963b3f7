''' <summary>
''' The 941 of 2026 (PR_941_26) as the federal tab opens it: the depositor choice saved
''' in the payroll header file, the information file for electronic filing, and a print whose form
''' image cannot be read.
''' </summary>
Public Class Form941Of2026Tests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>The federal tab's 941 button (after the year and quarter boxes).</summary>
    Private ReadOnly Property Button941 As C1.Win.C1Ribbon.RibbonItem
        Get
            Return co.FederalTab.Groups(0).Items(4)
        End Get
    End Property

    ''' <summary>
    ''' The depositor choice saved in the payroll header file (here the second one, a monthly
    ''' schedule depositor) is the one the 941 of 2026 shows, not always the first.
    ''' </summary>
    <Fact>
    Public Sub Form941_26_ShowsTheSavedDepositorChoice()
        IO.File.WriteAllText(Utility.g_strDatabasePath & Utility.g_strMyCompanyID & "xmlFilePayrollH",
                             "<Payroll><xmlPayrollHD><xmlDepositorVal2017>1</xmlDepositorVal2017></xmlPayrollHD></Payroll>")
        co.ChoosePeriod(co.FederalTab, 2026, 2)

        Dim chosen As Integer = -1
        TaxFormCompany.Answering(Sub(f)
                                     Assert.Equal("PR_941_26", f.GetType.Name)
                                     chosen = DirectCast(f, PR_941_26).ComboBox1.SelectedIndex
                                     f.BeginInvoke(Sub() TaxFormCompany.Click(f, "ActCancel"))
                                 End Sub, Sub() co.Press(co.FederalTab, Button941))

        Assert.Equal(1, chosen)
    End Sub

    ''' <summary>
    ''' The information file the 941 of 2026 writes for electronic filing closes Month_Info after
    ''' the third month: the quarter's liability (Value_7 to Value_10) is under the root, beside
    ''' Month_Info.
    ''' </summary>
    <Fact>
    Public Sub Form941_26_InformationFile_HasTheQuartersLiabilityUnderTheRoot()
        co.PayMonthly(co.AddEmployee("1", "Rivera", "CA"), 2026, 3000D)
        co.ChoosePeriod(co.FederalTab, 2026, 2)
        ' The 13th module letter 4 (EFW2) offers the information file before the print.
        Utility.g_strCustomerModules = "NNNNNNNNNNNN4"

        TaxFormCompany.PrintedText(Sub(f)
                                       If f.GetType.Name = "ErrorForm" Then
                                           f.BeginInvoke(Sub() TaxFormCompany.Click(f, "ActOK"))
                                       Else
                                           f.BeginInvoke(Sub()
                                                             TaxFormCompany.Click(f, "ActPrint")
                                                             TaxFormCompany.Click(f, "ActCancel")
                                                         End Sub)
                                       End If
                                   End Sub, Sub() co.Press(co.FederalTab, Button941))

        Dim root = XDocument.Load(IO.Path.Combine(Utility.g_strDatabasePath, "CO1", "941_Information_2026_QTR_2.xml")).Root
        Assert.Equal({"Control_Data", "Rundown", "Month_Info", "Value_7", "Value_8", "Value_9", "Value_10"}, root.Elements.Select(Function(e) e.Name.LocalName).ToArray)
        Assert.Equal("2,277.00", root.Element("Value_10").Value)
    End Sub

    ''' <summary>
    ''' When the 941 of 2026 cannot read its form image, the print stops with one message and no
    ''' half-drawn form is saved and opened.
    ''' </summary>
    <Fact>
    Public Sub Form941_26_WithoutItsFormImage_SavesNoPartlyDrawnForm()
        co.PayMonthly(co.AddEmployee("1", "Rivera", "CA"), 2026, 3000D)
        co.ChoosePeriod(co.FederalTab, 2026, 2)
        Dim empty = IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)
        IO.Directory.CreateDirectory(empty)
        Utility.g_strPayrollImagePath = empty & IO.Path.DirectorySeparatorChar

        Dim opened As New List(Of String)
        Dim messages = TaxFormCompany.ClosedMessages
        Try
            TaxFormCompany.Answering(Sub(f)
                                         opened.Add(f.GetType.Name)
                                         If TypeOf f Is PR_PdfView Then
                                             f.BeginInvoke(Sub() f.Close())
                                         Else
                                             f.BeginInvoke(Sub()
                                                               TaxFormCompany.Click(f, "ActPrint")
                                                               TaxFormCompany.Click(f, "ActCancel")
                                                           End Sub)
                                         End If
                                     End Sub, Sub() co.Press(co.FederalTab, Button941))
        Finally
            IO.Directory.Delete(empty, True)
        End Try

        Assert.Equal({"PR_941_26"}, opened.ToArray)
        Assert.Equal(1, TaxFormCompany.ClosedMessages - messages)
    End Sub
End Class
