''' <summary>
''' The check screens and rate setups: the print-checks window's Cancel, hours typed
''' as hours:minutes on a changed check, the locality rates of a state, and un-posting from the G/L.
''' </summary>
<Collection("PR")>
Public Class CheckScreensAndLocalRatesTests
    Implements IDisposable

    Private ReadOnly co As New Company("PA,CA")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    Private Shared Sub CallPrivate(ByVal target As Object, ByVal name As String)
        target.GetType.GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, Nothing)
    End Sub

    ''' <summary>Cancel (or Escape) on the print-checks window of a company with no settings file yet goes through.</summary>
    <Fact>
    Public Sub PrintChecksCancel_WithNoSettingsFile_DoesNotThrow()
        Using f As New PR_PrintChecks
            CallPrivate(f, "SaveScreenXMLInformation")
        End Using
    End Sub

    ''' <summary>An overtime time typed as hours:minutes on a check opened for change becomes its hours.</summary>
    <Fact>
    Public Sub EditCheck_OvertimeTypedAsHoursAndMinutes_BecomesHours()
        co.PayGrossToNet(co.AddEmployee("101", "Lee", "PA", 25D, 40))
        Dim shown As String = Nothing
        Company.Answering(Sub(f)
                              If TypeOf f Is PR_EditCheck AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim edit = DirectCast(f, PR_EditCheck)
                                  f.BeginInvoke(New Action(Sub()
                                                               Try
                                                                   Company.Type(edit.C1FlexGrid1, edit.C1FlexGrid1.Rows.Fixed, 3, "1:30")
                                                                   shown = edit.C1FlexGrid1.GetDataDisplay(edit.C1FlexGrid1.Rows.Fixed, 3)
                                                               Finally
                                                                   f.Close()
                                                               End Try
                                                           End Sub))
                              End If
                          End Sub, Sub()
                                       Using edit As New PR_EditCheck With {.g_EntriesID = co.Checks.Single.Id}
                                           edit.ShowDialog()
                                       End Using
                                   End Sub)
        Assert.Equal("1.50", shown)
    End Sub

    ''' <summary>
    ''' Massachusetts with no locality rates this year or last gets its default localities, one a
    ''' row.
    ''' </summary>
    <Fact>
    Public Sub LocalRates_OfMassachusettsWithNoRates_ShowTheDefaultLocalitiesOneARow()
        Utility.g_strState = "Massachusetts"
        Utility.g_Year = 2026
        Using f As New PR_LocalRatesLimitsSetup
            f.Show()
            Application.DoEvents()
            Dim names = Enumerable.Range(1, f.C1FlexGrid4.Rows.Count - 1).Select(Function(r) f.C1FlexGrid4.GetDataDisplay(r, 2)).ToList
            Assert.Equal({"Main", "Medical", "Family", "Paid Family", ""}, names)
        End Using
    End Sub

    ''' <summary>
    ''' After last year's rates are copied, a locality added by hand is saved as a new locality with
    ''' its rate, beside the copied one.
    ''' </summary>
    <Fact>
    Public Sub LocalRates_ARowAddedAfterCopyingLastYear_IsSavedAsANewLocality()
        Utility.g_strState = "Massachusetts"
        Utility.g_Year = 2026
        Using db = co.Context()
            Dim code As New PR_LocalityCode With {.State = "Massachusetts", .LocalityName = "Main", .TaxCode = "Main", .TaxType = True, .W2Name = "", .CreateDate = Now}
            db.PR_LocalityCode.InsertOnSubmit(code)
            db.SubmitChanges()
            db.PR_LocalityRateInfo.InsertOnSubmit(New PR_LocalityRateInfo With {.IdLocalCode = code.Id, .Year = 2025, .Percent = True, .Rate = 0.5F, .CreateDate = Now})
            db.SubmitChanges()
        End Using

        Company.Answering(Sub(f)
                              If Company.AnswerYes(f) Then Return
                              ' The window is filled once last year's rows are copied into it.
                              If TypeOf f Is PR_LocalRatesLimitsSetup AndAlso f.Tag Is Nothing AndAlso DirectCast(f, PR_LocalRatesLimitsSetup).C1FlexGrid4.Rows.Count > 1 Then
                                  f.Tag = "typed"
                                  Dim setup = DirectCast(f, PR_LocalRatesLimitsSetup)
                                  f.BeginInvoke(New Action(Sub()
                                                               CallPrivate(setup, "AddItem_Click")
                                                               Dim row = setup.C1FlexGrid4.Rows.Count - 1
                                                               setup.C1FlexGrid4(row, 2) = "Boston"
                                                               setup.C1FlexGrid4(row, 3) = "BOS"
                                                               setup.C1FlexGrid4(row, 4) = True
                                                               setup.C1FlexGrid4(row, 7) = "1.25"
                                                               setup.ActOk.PerformClick()
                                                           End Sub))
                              ElseIf f.GetType.Name = "MessageBoxForm" Then
                                  f.Close()
                              End If
                          End Sub, Sub()
                                       Using setup As New PR_LocalRatesLimitsSetup
                                           setup.ShowDialog()
                                       End Using
                                   End Sub)

        Using db = co.Context()
            Dim rates = db.PR_LocalityRateInfo.Where(Function(r) r.Year = 2026).ToList.Select(Function(r) r.PR_LocalityCode.LocalityName & " " & r.Rate).OrderBy(Function(s) s)
            Assert.Equal({"Boston 1.25", "Main 0.5"}, rates)
        End Using
    End Sub

    ''' <summary>Un-posting a G/L posting from its list marks the posting un-posted.</summary>
    <Fact>
    Public Sub UnPostFromGL_OfAPosting_MarksItUnposted()
        Dim post As New Main_PostToGL With {.EntryDate = New Date(2026, 12, 1), .UnPostGL = False}
        Using db = co.Context()
            db.Main_PostToGL.InsertOnSubmit(post)
            db.SubmitChanges()
        End Using
        Using f As New PR_UnPostingFromGL
            f.GetType.GetMethod("UnPostFromGL", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {CStr(post.Id)})
        End Using
        Using db = co.Context()
            Assert.True(db.Main_PostToGL.Single(Function(p) p.Id = post.Id).UnPostGL.Value)
        End Using
    End Sub
End Class
