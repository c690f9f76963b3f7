' Prints W-2 data as text onto a PDF, placed to line up with the boxes of a preprinted form, for
' every visible and checked row of the grid. For each selected row it loads the W2 record by the
' id in column 1 and then the employee record. It draws each value at a fixed offset from the
' adjusted origin x, y. The slot counter iCount places two forms per page, 395 units apart, and
' starts a new page when both slots are used. The database context is disposed at the end, and the
' fonts and string format are handed to m_PrintResources.
Imports System.Data.Linq.SqlClient
Imports System.Linq.Expressions
Imports C1.C1Pdf
Partial Friend Class PR_W2Report
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Draws into C1PdfDocument1 on its current page and adds pages as it goes; it does not create,
    ''' save or show the document.
    ''' </summary>
    Private Sub Print_Overlay_W2_26()

        Dim strValue As String = ""
        Dim cf As New System.Drawing.Font("Verdana", 12)
        Dim cf1 As New System.Drawing.Font("Arial", 12)

        ' iCount is the slot on the current page (0 or 1), ipageCount is the number of slots per
        ' page, and ipagedropLine is the vertical distance between slots.
        Dim iCount As Integer = 0
        Dim ipageCount As Integer = 2
        Dim ipagedropLine As Integer = 395

        ' Loads the stored form adjustment for this key; x and y are read after this call and used
        ' as the origin for every position below.
        Module_XML.GetAdjustFormInformation("25_W2", x, y)


        ' The page rectangle is replaced before the first draw; only the RectangleF type matters
        ' here.
        Dim rec As RectangleF = C1PdfDocument1.PageRectangle
        Dim textFormat As New StringFormat

        Dim objSecurity As WELSANOR.MainSecurityManager
        objSecurity = New WELSANOR.MainSecurityManager
        Dim db As MyDatabaseContext = Nothing

        Try
            Dim W2_ID As Long
            ' Each field is drawn into a 25-unit-high box centred vertically on rec.Y and
            ' left-aligned at rec.X, so each Y offset below marks the middle of a text line.
            textFormat.LineAlignment = StringAlignment.Center
            textFormat.Alignment = StringAlignment.Near
            db = New MyDatabaseContext(Utility.g_strConnectionString)

            ' Width 1000 lets text run to the right without wrapping; only X and Y change from
            ' here on.
            rec = New RectangleF(x, y, 1000, 25)

            W2_ID = 0

            ' Starts at Rows.Fixed so the header rows are skipped.
            For IRow As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1


                ' Column 2 is read as the print flag; rows that are hidden (for example by a
                ' filter) or unchecked are skipped without using a slot.
                If Not (C1FlexGrid1.Rows(IRow).Visible AndAlso C1FlexGrid1(IRow, 2)) Then
                    GoTo NextRow
                End If
                W2_ID = C1FlexGrid1(IRow, 1)

                ' FirstOrDefault returns Nothing when no record has this id, and the row is then
                ' skipped without advancing iCount.
                Dim SWT As Object = (From chk As PR_W2Information In db.PR_W2Information
                                     Where chk.Id.Equals(W2_ID)).FirstOrDefault
                If Not SWT Is Nothing Then
                    Dim strEmployee_ID As String = SWT.Id.ToString
                    ' The employee is matched on the string form of SWT.Id.
                    Dim em As PR_EmployeeInfo = (From p In db.PR_EmployeeInfo
                                                 Where p.Id.Equals(strEmployee_ID)).FirstOrDefault
                    If Not em Is Nothing Then
                        ' After two forms the counter wraps: a new page is added and drawing
                        ' resumes in slot 0.
                        If iCount = ipageCount Then
                            iCount = 0
                            C1PdfDocument1.NewPage()

                            ' Restores the rectangle to its starting size; X and Y are set again
                            ' before every draw anyway.
                            rec = New RectangleF(x, y, 1000, 25)

                        End If
                        ' Every Y adds ipagedropLine * iCount; with y = 0, the year is drawn at Y
                        ' 33 in slot 0 and at 33 + 395 = 428 in slot 1.
                        rec.Y = y + 33 + (ipagedropLine * iCount)
                        rec.X = x + 136
                        ' A null year prints as blank.
                        strValue = If(IsNothing(SWT.Year), "", SWT.Year.ToString)

                        C1PdfDocument1.DrawString(strValue, cf, Brushes.Black, rec, textFormat)


                        rec.Y = y + 37 + (ipagedropLine * iCount)
                        rec.X = x + 165
                        ' The SSN is stored encrypted and is decrypted with Module_MSG.g_MSGText
                        ' just before it is drawn.
                        C1PdfDocument1.DrawString(objSecurity.StringDecrypt(em.SSN, Module_MSG.g_MSGText), cf, Brushes.Black, rec, textFormat)

                        rec.Y = y + 63 + (ipagedropLine * iCount)
                        rec.X = x + 45

                        ' ht_company entries 0 to 7 fill the employer block from top to bottom,
                        ' one per line, except that 5, 6 and 7 share a line.
                        C1PdfDocument1.DrawString(ht_company(0), cf, Brushes.Black, rec, textFormat)
                        rec.X = x + 345

                        ' Money boxes use the same rule throughout: Nothing, zero, negative or
                        ' non-numeric text (Val gives 0) leaves the box blank; otherwise
                        ' Val("1234.5") prints as "1234.50", always with two decimals and no
                        ' thousands separator.
                        If IsNothing(SWT.Box1_Wage) OrElse Val(SWT.Box1_Wage) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box1_Wage)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If

                        rec.X = x + 470
                        If IsNothing(SWT.Box2_Fed_W) OrElse Val(SWT.Box2_Fed_W) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box2_Fed_W)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If

                        rec.Y = y + 85 + (ipagedropLine * iCount)
                        rec.X = x + 45
                        C1PdfDocument1.DrawString(ht_company(1), cf, Brushes.Black, rec, textFormat)
                        ' Money boxes sit a few units lower than the employer line beside them.
                        rec.Y = y + 88 + (ipagedropLine * iCount)
                        rec.X = x + 345
                        If IsNothing(SWT.Box3_SS_Wage) OrElse Val(SWT.Box3_SS_Wage) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box3_SS_Wage)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If

                        rec.X = x + 470
                        If IsNothing(SWT.Box4_SS_W) OrElse Val(SWT.Box4_SS_W) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box4_SS_W)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If


                        rec.Y = y + 95 + (ipagedropLine * iCount)
                        rec.X = x + 45
                        C1PdfDocument1.DrawString(ht_company(2), cf, Brushes.Black, rec, textFormat)

                        rec.Y = y + 105 + (ipagedropLine * iCount)
                        C1PdfDocument1.DrawString(ht_company(3), cf, Brushes.Black, rec, textFormat)

                        rec.Y = y + 112 + (ipagedropLine * iCount)
                        rec.X = x + 345
                        If IsNothing(SWT.Box5_Medi_Wage) OrElse Val(SWT.Box5_Medi_Wage) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box5_Medi_Wage)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If
                        rec.X = x + 470
                        If IsNothing(SWT.Box6_Medi_W) OrElse Val(SWT.Box6_Medi_W) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box6_Medi_W)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If
                        rec.Y = y + 115 + (ipagedropLine * iCount)
                        rec.X = x + 45
                        C1PdfDocument1.DrawString(ht_company(4), cf, Brushes.Black, rec, textFormat)
                        rec.Y = y + 125 + (ipagedropLine * iCount)
                        ' Joined as "a, b c" from entries 5, 6 and 7.
                        C1PdfDocument1.DrawString(ht_company(5) + ", " + ht_company(6) + " " + ht_company(7), cf, Brushes.Black, rec, textFormat)
                        rec.Y = y + 135 + (ipagedropLine * iCount)
                        rec.X = x + 345
                        If IsNothing(SWT.Box7_Tips) OrElse Val(SWT.Box7_Tips) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box7_Tips)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If
                        rec.X = x + 470
                        If IsNothing(SWT.Box8_Allocated_Tips) OrElse Val(SWT.Box8_Allocated_Tips) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box8_Allocated_Tips)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If

                        ' The employee's EmpID goes on the left at this height; Box10 is drawn on
                        ' the right at the same height.
                        rec.Y = y + 160 + (ipagedropLine * iCount)
                        rec.X = x + 45
                        C1PdfDocument1.DrawString(em.EmpID, cf, Brushes.Black, rec, textFormat)

                        rec.X = x + 470
                        If IsNothing(SWT.Box10_Dependent_Care) OrElse Val(SWT.Box10_Dependent_Care) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box10_Dependent_Care)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If

                        rec.Y = y + 175 + (ipagedropLine * iCount)
                        rec.X = x + 345
                        If IsNothing(SWT.Box11_Non_Qualified_NPPlan) OrElse Val(SWT.Box11_Non_Qualified_NPPlan) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box11_Non_Qualified_NPPlan)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If

                        rec.Y = y + 185 + (ipagedropLine * iCount)
                        rec.X = x + 45


                        ' First name and middle initial share one field; the last name starts 135
                        ' units to the right.
                        C1PdfDocument1.DrawString(em.FName + " " + em.MInitial, cf, Brushes.Black, rec, textFormat)
                        rec.X = x + 180
                        C1PdfDocument1.DrawString(em.LName, cf, Brushes.Black, rec, textFormat)

                        rec.Y = y + 203 + (ipagedropLine * iCount)
                        rec.X = x + 45
                        C1PdfDocument1.DrawString(em.Main_AddressInfo.Address1, cf, Brushes.Black, rec, textFormat)

                        ' Three check marks sit above the address lines; each prints "x" when its
                        ' flag is true and nothing otherwise.
                        rec.Y = y + 197 + (ipagedropLine * iCount)
                        rec.X = x + 347
                        strValue = (IIf(SWT.Box14dropW2First, "x", ""))
                        C1PdfDocument1.DrawString(strValue, cf, Brushes.Black, rec, textFormat)
                        rec.X = x + 383
                        strValue = (IIf(SWT.Box14dropW2Second, "x", ""))
                        C1PdfDocument1.DrawString(strValue, cf, Brushes.Black, rec, textFormat)
                        rec.X = x + 419
                        strValue = (IIf(SWT.Box14dropW2Third, "x", ""))
                        C1PdfDocument1.DrawString(strValue, cf, Brushes.Black, rec, textFormat)

                        rec.Y = y + 213 + (ipagedropLine * iCount)
                        rec.X = x + 45
                        C1PdfDocument1.DrawString(em.Main_AddressInfo.Address2, cf, Brushes.Black, rec, textFormat)

                        rec.Y = y + 223 + (ipagedropLine * iCount)
                        ' City, state and zip are joined as "City, ST Zip".
                        C1PdfDocument1.DrawString(em.Main_AddressInfo.City & ", " + em.Main_AddressInfo.State + " " + em.Main_AddressInfo.Zip, cf, Brushes.Black, rec, textFormat)

                        rec.Y = y + 222 + (ipagedropLine * iCount)
                        rec.X = x + 345
                        ' State codes are drawn in Arial (cf1), while the amounts next to them use
                        ' Verdana (cf).
                        C1PdfDocument1.DrawString(SWT.Box15_State, cf1, Brushes.Black, rec, textFormat)
                        rec.X = x + 400
                        If IsNothing(SWT.Box16_State_Wage) OrElse Val(SWT.Box16_State_Wage) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box16_State_Wage)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If
                        ' Each further state line is 10 units below the previous one; the fourth
                        ' is placed lower, at 268.
                        rec.Y = y + 232 + (ipagedropLine * iCount)
                        rec.X = x + 345
                        C1PdfDocument1.DrawString(SWT.Box15_State2, cf1, Brushes.Black, rec, textFormat)
                        rec.X = x + 400
                        If IsNothing(SWT.Box16_State_Wage2) OrElse Val(SWT.Box16_State_Wage2) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box16_State_Wage2)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If
                        rec.Y = y + 242 + (ipagedropLine * iCount)
                        rec.X = x + 345
                        C1PdfDocument1.DrawString(SWT.Box15_State3, cf1, Brushes.Black, rec, textFormat)
                        rec.X = x + 400
                        If IsNothing(SWT.Box16_State_Wage3) OrElse Val(SWT.Box16_State_Wage3) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box16_State_Wage3)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If
                        rec.Y = y + 268 + (ipagedropLine * iCount)
                        rec.X = x + 345
                        ' The fourth state and its wage are drawn only when present, and the wage
                        ' is drawn as stored, with no number formatting or zero check.
                        If Not IsNothing(SWT.Box15_State4) Then
                            C1PdfDocument1.DrawString(SWT.Box15_State4, cf1, Brushes.Black, rec, textFormat)
                        End If

                        rec.X = x + 400
                        If Not IsNothing(SWT.Box16_State_Wage4) Then
                            C1PdfDocument1.DrawString(SWT.Box16_State_Wage4, cf1, Brushes.Black, rec, textFormat)
                        End If

                        ' Y goes back up here to fill the Box14 column on the right; each draw
                        ' sets its own Y, so the order of these blocks does not change the output.
                        rec.Y = y + 184 + (ipagedropLine * iCount)
                        rec.X = x + 470
                        ' Each Box14 line pairs a text label at x + 470 with an amount at x + 505;
                        ' lines are 24 units apart (184, 208, 232, 256).
                        C1PdfDocument1.DrawString(SWT.Box14_Other1_m1, cf, Brushes.Black, rec, textFormat)

                        rec.X = x + 505
                        If IsNothing(SWT.Box14_Other1_m2) OrElse Val(SWT.Box14_Other1_m2) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box14_Other1_m2)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If

                        rec.Y = y + 208 + (ipagedropLine * iCount)
                        rec.X = x + 470
                        C1PdfDocument1.DrawString(SWT.Box14_Other2_m1, cf, Brushes.Black, rec, textFormat)

                        rec.X = x + 505
                        If IsNothing(SWT.Box14_Other2_m2) OrElse Val(SWT.Box14_Other2_m2) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box14_Other2_m2)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If

                        rec.Y = y + 232 + (ipagedropLine * iCount)
                        rec.X = x + 470
                        C1PdfDocument1.DrawString(SWT.Box14_Other3_m1, cf, Brushes.Black, rec, textFormat)


                        rec.X = x + 505
                        If IsNothing(SWT.Box14_Other3_m2) OrElse Val(SWT.Box14_Other3_m2) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box14_Other3_m2)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If

                        rec.Y = y + 256 + (ipagedropLine * iCount)
                        rec.X = x + 470
                        C1PdfDocument1.DrawString(SWT.Box14_Other4_m1, cf, Brushes.Black, rec, textFormat)

                        rec.X = x + 505
                        If IsNothing(SWT.Box14_Other4_m2) OrElse Val(SWT.Box14_Other4_m2) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box14_Other4_m2)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If

                        ' The bottom area holds two rows, _m1 at 288 and _m2 at 308, with the same
                        ' column layout.
                        rec.Y = y + 288 + (ipagedropLine * iCount)
                        rec.X = x + 40
                        ' Len treats Nothing as length 0, so when Box12a_m1 is empty the code, the
                        ' lookup, and the Box13 and Box12b amounts are all left out of this row.
                        If Len(SWT.Box12a_m1) > 0 Then
                            C1PdfDocument1.DrawString(SWT.Box12a_m1, cf, Brushes.Black, rec, textFormat)
                            strValue = (SWT.Box12a_m1 & "")
                            ' Box12a_m1 is used as a StateCode key to fetch SWTID; when nothing
                            ' matches, FirstOrDefault returns Nothing and the + "" below prints it
                            ' as blank.
                            strValue = (From p In db.PR_StateID
                                        Where p.StateCode = strValue
                                        Select p.SWTID).FirstOrDefault
                            rec.X = x + 70
                            C1PdfDocument1.DrawString(strValue + "", cf, Brushes.Black, rec, textFormat)

                            rec.X = x + 200
                            If IsNothing(SWT.Box13_I_m1) OrElse Val(SWT.Box13_I_m1) <= 0 Then

                            Else
                                C1PdfDocument1.DrawString(Format((Val(SWT.Box13_I_m1)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                            End If

                            rec.X = x + 285
                            If IsNothing(SWT.Box12b_m1) OrElse Val(SWT.Box12b_m1) <= 0 Then

                            Else
                                C1PdfDocument1.DrawString(Format((Val(SWT.Box12b_m1)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                            End If
                        End If

                        ' Box12c and Box12d are drawn whether or not Box12a was present.
                        rec.X = x + 370
                        If IsNothing(SWT.Box12c_m1) OrElse Val(SWT.Box12c_m1) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box12c_m1)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If

                        rec.X = x + 460
                        If IsNothing(SWT.Box12d_m1) OrElse Val(SWT.Box12d_m1) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box12d_m1)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If

                        rec.X = x + 540
                        ' The same BoxW2_Description is drawn at the end of both rows.
                        C1PdfDocument1.DrawString(SWT.BoxW2_Description, cf, Brushes.Black, rec, textFormat)

                        rec.Y = y + 308 + (ipagedropLine * iCount)
                        rec.X = x + 40
                        ' Second row, 20 units lower; same gating on Box12a_m2 as the first row.
                        If Len(SWT.Box12a_m2) > 0 Then
                            C1PdfDocument1.DrawString(SWT.Box12a_m2, cf, Brushes.Black, rec, textFormat)
                            strValue = (SWT.Box12a_m2 & "")
                            strValue = (From p In db.PR_StateID
                                        Where p.StateCode = strValue
                                        Select p.SWTID).FirstOrDefault
                            rec.X = x + 70
                            C1PdfDocument1.DrawString(strValue + "", cf, Brushes.Black, rec, textFormat)

                            rec.X = x + 200
                            If IsNothing(SWT.Box13_I_m2) OrElse Val(SWT.Box13_I_m2) <= 0 Then

                            Else
                                C1PdfDocument1.DrawString(Format((Val(SWT.Box13_I_m2)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                            End If

                            rec.X = x + 285
                            If IsNothing(SWT.Box12b_m2) OrElse Val(SWT.Box12b_m2) <= 0 Then

                            Else
                                C1PdfDocument1.DrawString(Format((Val(SWT.Box12b_m2)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                            End If
                        End If

                        rec.X = x + 370
                        If IsNothing(SWT.Box12c_m2) OrElse Val(SWT.Box12c_m2) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box12c_m2)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If
                        rec.X = x + 460
                        If IsNothing(SWT.Box12d_m2) OrElse Val(SWT.Box12d_m2) <= 0 Then

                        Else
                            C1PdfDocument1.DrawString(Format((Val(SWT.Box12d_m2)), "######0.00"), cf, Brushes.Black, rec, textFormat)
                        End If

                        rec.X = x + 540
                        C1PdfDocument1.DrawString(SWT.BoxW2_Description, cf, Brushes.Black, rec, textFormat)

                    End If
                    ' Advances the slot whenever a W2 record was found, even if no employee
                    ' matched, in which case that slot stays empty.
                    iCount = iCount + 1
                End If
NextRow:
            Next
        Catch ex As Exception
            ' Any exception ends the whole loop; forms drawn before it stay in the document.
            MsgBox("Paper Size Error !" + ex.Message, MsgBoxStyle.Exclamation, Module_MSG.g_MSGText)
        Finally
            ' Runs whether or not printing failed, so the database connection is released in both
            ' cases.
            If db IsNot Nothing Then db.Dispose()
            ' The fonts and format are not disposed here; they are added to m_PrintResources
            ' together.
            m_PrintResources.AddRange(New IDisposable() {cf, cf1, textFormat})
        End Try

    End Sub

End Class
