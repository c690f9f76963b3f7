' Prints W2 data onto pre-printed W2 stock by drawing each value at a fixed offset in
' C1PdfDocument1, two forms per page. Print_Overlay_W2 walks the grid rows that are both visible
' and selected, loads the PR_W2Information record for each row's ID and the PR_EmployeeInfo record
' whose Id matches that record's YearID, then draws boxes, check marks, amounts and addresses
' relative to the base X and Y. Company lines come from ht_company, and state withholding IDs are
' looked up in PR_StateID. The fonts and StringFormat are not disposed here but handed to
' m_PrintResources when the method ends.
Imports System.Drawing.Drawing2D
Imports C1.C1Pdf
Imports System.Data.SqlServerCe
Imports C1.Win.C1BarCode

Partial Friend Class PR_W2Report
    Inherits C1.Win.C1Ribbon.C1RibbonForm


    Private Sub Print_Overlay_W2()
        ' Scratch value reused for the check-mark text and for the state ID looked up in
        ' PR_StateID.
        Dim StrValue As String = ""

        Dim MyFont As Font = New Font("Arial", 11)
        ' Smaller 8-point font, used for the short plan and code text drawn beside the
        ' deferred-comp and plan amounts.
        Dim SSNFont As Font = New Font("Arial", 8)

        ' Which copy on the current page is being drawn (0 or 1), so it multiplies glY to shift
        ' every field down.
        Dim liCount As Integer = 0
        ' Number of forms per page; when liCount reaches this value a new page is started and
        ' liCount goes back to 0.
        Dim liRowNumber As Integer = 2

        ' Vertical distance in points between the top copy and the second copy on one page. For
        ' liCount = 1 the SSN line goes to Y + 37 + 415 = Y + 452.
        Dim glY As Integer = 415
        Dim Adjust_AY As Integer = -15

        ' X and Y are the base offsets for every position below and are read after this call.
        GetAdjustFormInformation("W2", X, Y)

        ' Shifts the whole overlay 15 points up from the stored adjustment before any field is
        ' placed.
        Y = Y + Adjust_AY

        Dim rf As RectangleF = Me.C1PdfDocument1.PageRectangle

        ' Shared by every DrawString call. With LineAlignment Center each value sits vertically
        ' centred in the 25-point-high rectangle, so its visual middle is about rf.Y + 12.5.
        Dim sf As StringFormat = New StringFormat
        Dim MySecurity As New WELSANOR.MainSecurityManager()

        Try
            Dim RoWID As Long

            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' Every query in the loop runs against this context, so all lookups have to stay
            ' inside the Using block.
            Using dbcontent As New MyDatabaseContext(g_strConnectionString)

            ' Width 1000 and height 25 stay fixed throughout. Only rf.X and rf.Y are reassigned
            ' for each field.
            rf = New RectangleF(X, Y, 1000, 25)
            RoWID = 0
            ' Starts at Rows.Fixed so the header rows are skipped.
            For i As Integer = Me.C1FlexGrid1.Rows.Fixed To Me.C1FlexGrid1.Rows.Count - 1
                ' Rows hidden by a filter, and rows whose selection cell is not set, produce no
                ' form and do not advance liCount.
                If Not (Me.C1FlexGrid1.Rows(i).Visible AndAlso Me.C1FlexGrid1(i, PR_maingridColumns.col_Sel)) Then Continue For
                RoWID = Me.C1FlexGrid1(i, PR_maingridColumns.col_ID)
                ' First throws when no record matches, which goes straight to the Catch and ends
                ' printing for all remaining rows. The Nothing check below only covers a null
                ' element.
                Dim W2Info As Object = dbcontent.PR_W2Information.Where(Function(t) t.Id.Equals(RoWID)).First

                If W2Info Is Nothing Then Continue For

                Dim m_YearID As String = W2Info.YearID.ToString
                ' The employee is found by comparing PR_EmployeeInfo.Id with the W2 record's
                ' YearID converted to a string.
                Dim empinfo As PR_EmployeeInfo = dbcontent.PR_EmployeeInfo.Where(Function(t) t.Id.Equals(m_YearID)).First

                If Not empinfo Is Nothing Then
                    ' A third form cannot fit on the page. With liCount = 2 the counter resets to
                    ' 0, NewPage is called, and this form is drawn at the top position.
                    If liCount = liRowNumber Then
                        liCount = 0
                        Me.C1PdfDocument1.NewPage()
                        rf = New RectangleF(X, Y, 1000, 25)
                    End If
                    rf.Y = Y + 31 + glY * liCount
                    rf.X = X + 132

                    ' Boolean flags are rendered as an "X" in the form's check box, or as nothing
                    ' when false.
                    StrValue = IIf(W2Info.State, "X", "")
                    Me.C1PdfDocument1.DrawString(StrValue, MyFont, Brushes.Black, rf, sf)

                    rf.Y = Y + 37 + glY * liCount
                    rf.X = X + 165
                    ' The stored SSN is passed through StringDecrypt, with g_MSGText as the second
                    ' argument, and the result is printed.
                    Me.C1PdfDocument1.DrawString(MySecurity.StringDecrypt(empinfo.SSN, g_MSGText), MyFont, Brushes.Black, rf, sf)

                    rf.Y = Y + 63 + glY * liCount
                    rf.X = X + 45
                    ' ht_company entries 0 to 7 fill the employer block one line at a time, going
                    ' down the left column at X + 45.
                    Me.C1PdfDocument1.DrawString(ht_company(0), MyFont, Brushes.Black, rf, sf)


                    rf.X = X + 345
                    ' Each amount is printed only when Val gives a number above 0. A null, zero,
                    ' negative or non-numeric value leaves the box blank. The format gives 1234.5
                    ' as "1,234.50" and 0.5 as ".50".
                    If Not IsNothing(W2Info.SocialTips) AndAlso Val(W2Info.SocialTips) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.SocialTips), "#,###,###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    rf.X = X + 470
                    If Not IsNothing(W2Info.SocialTaxes) AndAlso Val(W2Info.SocialTaxes) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.SocialTaxes), "#,###,###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    rf.Y = Y + 85 + glY * liCount
                    rf.X = X + 45
                    Me.C1PdfDocument1.DrawString(ht_company(1), MyFont, Brushes.Black, rf, sf)

                    ' Amounts in the right half sit on their own Y offsets, a few points off the
                    ' left-column lines, to match the boxes on the form.
                    rf.Y = Y + 88 + glY * liCount
                    rf.X = X + 345
                    If Not IsNothing(W2Info.MedWagesTips) AndAlso Val(W2Info.MedWagesTips) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.MedWagesTips), "#,###,###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    rf.X = X + 470
                    If Not IsNothing(W2Info.Medicare) AndAlso Val(W2Info.Medicare) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.Medicare), "#,###,###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    rf.Y = Y + 95 + glY * liCount
                    rf.X = X + 45
                    Me.C1PdfDocument1.DrawString(ht_company(2), MyFont, Brushes.Black, rf, sf)
                    rf.Y = Y + 105 + glY * liCount
                    Me.C1PdfDocument1.DrawString(ht_company(3), MyFont, Brushes.Black, rf, sf)


                    rf.Y = Y + 112 + glY * liCount
                    rf.X = X + 345
                    If Not IsNothing(W2Info.FedTxWithheld) AndAlso Val(W2Info.FedTxWithheld) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.FedTxWithheld), "#,###,###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    rf.X = X + 470
                    If Not IsNothing(W2Info.SocialTaxes) AndAlso Val(W2Info.SocialTaxes) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.SocialTaxes), "#,###,###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    rf.Y = Y + 115 + glY * liCount
                    rf.X = X + 45
                    Me.C1PdfDocument1.DrawString(ht_company(4), MyFont, Brushes.Black, rf, sf)

                    rf.Y = Y + 125 + glY * liCount
                    ' Entries 5, 6 and 7 are joined with single spaces on one line.
                    Me.C1PdfDocument1.DrawString(ht_company(5) + " " + ht_company(6) + " " + ht_company(7), MyFont, Brushes.Black, rf, sf)

                    rf.Y = Y + 135 + glY * liCount
                    rf.X = X + 345
                    If Not IsNothing(W2Info.SocialSecurityWages) AndAlso Val(W2Info.SocialSecurityWages) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.SocialSecurityWages), "#,###,###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    rf.X = X + 470
                    If Not IsNothing(W2Info.SocialSecurityTaxes) AndAlso Val(W2Info.SocialSecurityTaxes) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.SocialSecurityTaxes), "#,###,###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    rf.Y = Y + 160 + glY * liCount
                    rf.X = X + 45
                    ' The employee's EmpID is printed in the left column at Y + 160.
                    Me.C1PdfDocument1.DrawString(empinfo.EmpID, MyFont, Brushes.Black, rf, sf)

                    rf.X = X + 470
                    If Not IsNothing(W2Info.Taxes) AndAlso Val(W2Info.Taxes) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.Taxes), "#,###,###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    rf.Y = Y + 185 + glY * liCount
                    rf.X = X + 45
                    ' First name and middle initial share one field, and the last name follows at
                    ' X + 180.
                    Me.C1PdfDocument1.DrawString(empinfo.FName & " " & empinfo.MInitial, MyFont, Brushes.Black, rf, sf)

                    rf.X = X + 180
                    Me.C1PdfDocument1.DrawString(empinfo.LName, MyFont, Brushes.Black, rf, sf)

                    rf.X = X + 345
                    If Not IsNothing(W2Info.MedWages) AndAlso Val(W2Info.MedWages) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.MedWages), "#,###,###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    rf.X = X + 470
                    If Not IsNothing(W2Info.Medicare) AndAlso Val(W2Info.Medicare) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.Medicare), "#,###,###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    rf.Y = Y + 203 + glY * liCount
                    rf.X = X + 45
                    ' Main_AddressInfo is read without a null check, so an employee with no
                    ' address record raises an exception that ends up in the Catch.
                    Me.C1PdfDocument1.DrawString(empinfo.Main_AddressInfo.Address1, MyFont, Brushes.Black, rf, sf)

                    rf.Y = Y + 212 + glY * liCount
                    rf.X = X + 350

                    ' The three check boxes sit 36 points apart, at X + 350, 386 and 422.
                    StrValue = IIf(W2Info.DependentCareBenefits, "X", "")
                    Me.C1PdfDocument1.DrawString(StrValue, MyFont, Brushes.Black, rf, sf)

                    rf.X = X + 386

                    StrValue = IIf(W2Info.OtherData, "X", "")
                    Me.C1PdfDocument1.DrawString(StrValue, MyFont, Brushes.Black, rf, sf)

                    rf.X = X + 422

                    StrValue = IIf(W2Info.A401K, "X", "")
                    Me.C1PdfDocument1.DrawString(StrValue, MyFont, Brushes.Black, rf, sf)

                    rf.Y = Y + 213 + glY * liCount
                    rf.X = X + 45
                    Me.C1PdfDocument1.DrawString(empinfo.Main_AddressInfo.Address2, MyFont, Brushes.Black, rf, sf)

                    rf.Y = Y + 223 + glY * liCount
                    ' City, state and ZIP are joined with single spaces into one line.
                    Me.C1PdfDocument1.DrawString(empinfo.Main_AddressInfo.City & " " & empinfo.Main_AddressInfo.State & " " & empinfo.Main_AddressInfo.Zip, MyFont, Brushes.Black, rf, sf)

                    rf.Y = Y + 235 + glY * liCount
                    rf.X = X + 345
                    ' Each of the four code rows draws its text in the 8-point font at X + 345 and
                    ' its amount in the 11-point font at X + 400, 10 points below the previous
                    ' row.
                    Me.C1PdfDocument1.DrawString(W2Info.DeferredComp401KData, SSNFont, Brushes.Black, rf, sf)

                    rf.X = X + 400
                    If Not IsNothing(W2Info.DeferredComp401KNum) AndAlso Val(W2Info.DeferredComp401KNum) > 0 Then
                        ' This shorter format has fewer grouping positions, but Format still
                        ' prints larger values in full, for example 123456 as "123,456.00".
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.DeferredComp401KNum), "##,###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    rf.Y = Y + 245 + glY * liCount
                    rf.X = X + 345
                    ' Here the same field supplies both the text at X + 345 and the amount at X +
                    ' 400.
                    Me.C1PdfDocument1.DrawString(W2Info.DeferredCompNum, SSNFont, Brushes.Black, rf, sf)

                    rf.X = X + 400

                    If Not IsNothing(W2Info.DeferredCompNum) AndAlso Val(W2Info.DeferredCompNum) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.DeferredCompNum), "##,###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    rf.Y = Y + 255 + glY * liCount
                    rf.X = X + 345
                    Me.C1PdfDocument1.DrawString(W2Info.QualifiedPlans, SSNFont, Brushes.Black, rf, sf)

                    rf.X = X + 400
                    If Not IsNothing(W2Info.QualifiedPlansNum) AndAlso Val(W2Info.QualifiedPlansNum) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.QualifiedPlansNum), "##,###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    rf.Y = Y + 265 + glY * liCount
                    rf.X = X + 345
                    Me.C1PdfDocument1.DrawString(W2Info.StatePlansCoverage, SSNFont, Brushes.Black, rf, sf)

                    rf.X = X + 400
                    If Not IsNothing(W2Info.StatePlansCoverageNum) AndAlso Val(W2Info.StatePlansCoverageNum) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.StatePlansCoverageNum), "##,###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    ' The right-hand column at X + 470 and X + 505 uses its own Y offsets (184,
                    ' 209, 233, 258). These run back up the form, independent of the rows just
                    ' drawn.
                    rf.Y = Y + 184 + glY * liCount
                    rf.X = X + 470
                    Me.C1PdfDocument1.DrawString(W2Info.FltrdEmpDisable, MyFont, Brushes.Black, rf, sf)
                    rf.X = X + 505
                    If Not IsNothing(W2Info.FltrdEmpDisableNum) AndAlso Val(W2Info.FltrdEmpDisableNum) > 0 Then
                        ' Amounts in this column use "###.00", so 12 prints as "12.00".
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.FltrdEmpDisableNum), "###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    rf.Y = Y + 209 + glY * liCount
                    rf.X = X + 470
                    Me.C1PdfDocument1.DrawString(W2Info.FltrdSpouseDisable, MyFont, Brushes.Black, rf, sf)
                    rf.X = X + 505
                    If Not IsNothing(W2Info.FltrdSpouseDisableNum) AndAlso Val(W2Info.FltrdSpouseDisableNum) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.FltrdSpouseDisableNum), "###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    rf.Y = Y + 233 + glY * liCount
                    rf.X = X + 470
                    Me.C1PdfDocument1.DrawString(W2Info.FltrdEmpDefenseVeteran, MyFont, Brushes.Black, rf, sf)
                    rf.X = X + 505
                    If Not IsNothing(W2Info.FltrdEmpDefenseVeteranNum) AndAlso Val(W2Info.FltrdEmpDefenseVeteranNum) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.FltrdEmpDefenseVeteranNum), "###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    rf.Y = Y + 258 + glY * liCount
                    rf.X = X + 470
                    Me.C1PdfDocument1.DrawString(W2Info.FltrdEmpDisableOver65, MyFont, Brushes.Black, rf, sf)
                    rf.X = X + 505
                    If Not IsNothing(W2Info.FltrdEmpDisableOver65Num) AndAlso Val(W2Info.FltrdEmpDisableOver65Num) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.FltrdEmpDisableOver65Num), "###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    ' The first state line of the form. Y + 298 is below the 265 offset where the
                    ' last code row was drawn.
                    rf.Y = Y + 298 + glY * liCount
                    rf.X = X + 40
                    ' Len returns 0 for Nothing, so a missing employer state address skips the
                    ' state code, ID and plan-coverage amounts. The StateWages and
                    ' StateTaxWithheld amounts after this block are still drawn.
                    If Len(W2Info.Dol_Employers_StAddress) > 0 Then

                        Me.C1PdfDocument1.DrawString(W2Info.StateCode, MyFont, Brushes.Black, rf, sf)
                        ' Appending "" turns a Nothing StateCode into an empty string before it is
                        ' used in the query.
                        StrValue = W2Info.StateCode & ""

                        ' FirstOrDefault returns Nothing when no PR_StateID row has this code. The
                        ' "" appended when drawing then prints an empty field.
                        StrValue = dbcontent.PR_StateID.Where(Function(t) t.StateCode = StrValue).Select(Function(t) t.SWTID).FirstOrDefault

                        rf.X = X + 70
                        Me.C1PdfDocument1.DrawString(StrValue & "", MyFont, Brushes.Black, rf, sf)
                        rf.X = X + 200
                        If Not IsNothing(W2Info.StateWagesPlansCoverage) AndAlso Val(W2Info.StateWagesPlansCoverage) > 0 Then
                            Me.C1PdfDocument1.DrawString(Format(Val(W2Info.StateWagesPlansCoverage), "###,###.00"), MyFont, Brushes.Black, rf, sf)
                        End If
                        rf.X = X + 285
                        If Not IsNothing(W2Info.StateTaxWithheldPlansCoverage) AndAlso Val(W2Info.StateTaxWithheldPlansCoverage) > 0 Then
                            Me.C1PdfDocument1.DrawString(Format(Val(W2Info.StateTaxWithheldPlansCoverage), "###,###.00"), MyFont, Brushes.Black, rf, sf)
                        End If
                    End If

                    ' Drawn whether or not the block above ran. These amounts share the first
                    ' state line's Y position.
                    rf.X = X + 375
                    If Not IsNothing(W2Info.StateWages) AndAlso Val(W2Info.StateWages) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.StateWages), "###,###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    rf.X = X + 465
                    If Not IsNothing(W2Info.StateTaxWithheld) AndAlso Val(W2Info.StateTaxWithheld) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.StateTaxWithheld), "###,###.00"), MyFont, Brushes.Black, rf, sf)
                    End If
                    rf.X = X + 550
                    ' EmpName_EstablishmentNum is printed at the far right of the first state
                    ' line.
                    Me.C1PdfDocument1.DrawString(W2Info.EmpName_EstablishmentNum, MyFont, Brushes.Black, rf, sf)

                    ' The second state line, 20 points below the first, filled from the "2"
                    ' fields.
                    rf.Y = Y + 318 + glY * liCount
                    rf.X = X + 40
                    If Len(W2Info.Dol_Employers_StAddress) > 0 Then
                        ' In this block the employer state address is drawn at X + 40, where the
                        ' first line drew the state code.
                        Me.C1PdfDocument1.DrawString(W2Info.Dol_Employers_StAddress, MyFont, Brushes.Black, rf, sf)
                        StrValue = W2Info.StateCode & ""

                        StrValue = dbcontent.PR_StateID.Where(Function(t) t.StateCode = StrValue).Select(Function(t) t.SWTID).FirstOrDefault
                        rf.X = X + 70
                        Me.C1PdfDocument1.DrawString(StrValue & "", MyFont, Brushes.Black, rf, sf)
                        rf.X = X + 200
                        If Not IsNothing(W2Info.StateWagesPlansCoverage2) AndAlso Val(W2Info.StateWagesPlansCoverage2) > 0 Then
                            Me.C1PdfDocument1.DrawString(Format(Val(W2Info.StateWagesPlansCoverage2), "###,###.00"), MyFont, Brushes.Black, rf, sf)
                        End If
                        rf.X = X + 285
                        If Not IsNothing(W2Info.StateTaxWithheldPlansCoverage2) AndAlso Val(W2Info.StateTaxWithheldPlansCoverage2) > 0 Then
                            Me.C1PdfDocument1.DrawString(Format(Val(W2Info.StateTaxWithheldPlansCoverage2), "###,###.00"), MyFont, Brushes.Black, rf, sf)
                        End If
                    End If

                    ' The StateWagesPlansCoverage2 and StateTaxWithheldPlansCoverage2 amounts
                    ' drawn in the block above are drawn again here at X + 375 and X + 465.
                    rf.X = X + 375
                    If Not IsNothing(W2Info.StateWagesPlansCoverage2) AndAlso Val(W2Info.StateWagesPlansCoverage2) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.StateWagesPlansCoverage2), "###,###.00"), MyFont, Brushes.Black, rf, sf)
                    End If

                    rf.X = X + 465
                    If Not IsNothing(W2Info.StateTaxWithheldPlansCoverage2) AndAlso Val(W2Info.StateTaxWithheldPlansCoverage2) > 0 Then
                        Me.C1PdfDocument1.DrawString(Format(Val(W2Info.StateTaxWithheldPlansCoverage2), "###,###.00"), MyFont, Brushes.Black, rf, sf)
                    End If
                    rf.X = X + 550
                    ' LocalityName is printed at the far right of the second state line.
                    Me.C1PdfDocument1.DrawString(W2Info.LocalityName, MyFont, Brushes.Black, rf, sf)
                End If

                ' Counts every W2 record that was found, including those skipped for having no
                ' employee record, so such a record still uses up a slot on the page.
                liCount += 1
            Next
            End Using


        Catch ex As Exception
            ' Any failure stops the whole loop. The message is shown with g_MSGText as the
            ' caption, and pages already drawn stay in the document.
            MsgBox("Error - " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The fonts and StringFormat are handed to m_PrintResources rather than disposed here.
            ' This runs on both the success path and the error path.
            m_PrintResources.AddRange(New IDisposable() {sf, SSNFont, MyFont})
        End Try

    End Sub


End Class
