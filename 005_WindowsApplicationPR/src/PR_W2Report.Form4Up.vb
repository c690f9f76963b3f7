' Renders the W-2 records checked in C1FlexGrid1 into C1PdfDocument1, four identical copies of one
' employee's form per page, each drawn over the fw2_4_16 background image. For each checked grid
' row it loads the PR_W2Information record by Id, then the PR_EmployeeInfo record by that record's
' EmpID. It then writes the text boxes at fixed offsets inside each quarter of the page, and looks
' up state codes in PR_StateID. Employer lines come from ht_company and the year from g_Year. The
' method neither creates nor saves the document: it draws onto whatever page is current, and adds
' pages only for the second and later employees.
Imports C1.Win.C1FlexGrid
Imports C1.Util.Win
Imports C1.C1Excel
Imports C1.C1Pdf
Imports System.Data.SqlClient

Partial Friend Class PR_W2Report
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "print Form W2"

    ''' <summary>
    ''' Produces one PDF page per checked and visible grid row whose records load. Any exception
    ''' ends the whole run with a message box, and the pages already drawn stay in the document.
    ''' </summary>
    Private Sub Print_Form_W2_4_Up()

        Dim ii, j As Integer
        Dim str As String = ""
        ' Most text uses the 9pt font. font2 (8pt) is used only for the Code4a/4b/4c labels, and
        ' font3 (16pt) only for g_Year at the foot of each copy.
        Dim font As New Font("Courier new", 9)
        Dim font2 As New Font("Courier new", 8)
        Dim font3 As New Font("Courier new", 16)
        ' Stays True until the first employee has been drawn, so that employee reuses the page
        ' prepared below instead of starting a new one.
        Dim IsFirst As Boolean

        ' Offsets of the current copy's quarter of the page; they are added to every field
        ' position inside the quadrant loop.
        Dim y_4Up As Integer = 0
        Dim x_4Up As Integer = 0

        IsFirst = True
        Dim image As Drawing.Image = Nothing
        image = My.Resources.fw2_4_16
        ' Draws the form background on the document's current page before any row is examined. If
        ' no row qualifies, that page stays as a bare template.
        C1PdfDocument1.DrawImage(image, C1PdfDocument1.PageRectangle)
        Dim rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As StringFormat = New StringFormat()
        Dim mySec As New WELSANOR.MainSecurityManager

        Try


            Dim w2_id As Long
            ' Each string is left-aligned and vertically centered in its 25-unit-high rectangle,
            ' so a field's Y value marks the middle of its text line.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            Dim DB As New MyDatabaseContext(g_strConnectionString)
            rect = New RectangleF(x, y, 1000, 25)

            ' Column 1 of the grid holds the W2 record Id, and column 2 holds the checkbox that
            ' selects the row for printing. Rows above Rows.Fixed are header rows and are skipped.
            w2_id = 0
            For j = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1

                ' Rows hidden by filtering are not printed even when checked.
                If CType(C1FlexGrid1.Rows(j).Visible, Boolean) = True AndAlso C1FlexGrid1.Item(j, 2) = True Then
                    w2_id = C1FlexGrid1.Item(j, 1)

                    ' First throws when no record has this Id, which jumps to the Catch and stops
                    ' printing all remaining rows.
                    Dim oW2Info As Object = (From a In DB.PR_W2Information Where a.Id = w2_id).First
                    If oW2Info IsNot Nothing Then

                        Dim empId As String = oW2Info.EmpID.ToString

                        ' EmpID is converted to a string here and compared with Equals against
                        ' PR_EmployeeInfo.Id. As with the lookup above, a missing employee raises
                        ' an exception rather than skipping the row.
                        Dim oEmployee As PR_EmployeeInfo = (From a In DB.PR_EmployeeInfo Where a.Id.Equals(empId)).First
                        If oEmployee IsNot Nothing Then
                            ' From the second employee on, a fresh page gets the background
                            ' redrawn, and rect is reset to its starting size so earlier position
                            ' changes do not carry over.
                            If Not IsFirst Then
                                C1PdfDocument1.NewPage()
                                rect = New RectangleF(x, y, 1000, 25)
                                C1PdfDocument1.DrawImage(image, C1PdfDocument1.PageRectangle)
                            End If

                            ' Draws the same data four times in a 2×2 grid: column offsets 0 and
                            ' 293, row offsets 0 and 395. For example, copy 2 (ii = 2) places
                            ' Wages at x+45 and y+40+395.
                            For ii = 0 To 3
                                Select Case ii
                                    Case 0
                                        y_4Up = 0
                                        x_4Up = 0
                                    Case 1
                                        y_4Up = 0
                                        x_4Up = 293
                                    Case 2
                                        y_4Up = 395
                                        x_4Up = 0
                                    Case 3
                                        y_4Up = 395
                                        x_4Up = 293
                                End Select

                                rect.Y = y + 6 + y_4Up
                                rect.X = x + 165 + x_4Up
                                ' The SSN is stored encrypted and is decrypted with g_MSGText only
                                ' at the moment it is drawn.
                                C1PdfDocument1.DrawString(mySec.StringDecrypt(oEmployee.SSN, g_MSGText), font, Brushes.Black, rect, sf)

                                rect.Y = y + 24 + y_4Up
                                rect.X = x + 45 + x_4Up
                                ' Val returns 0 for non-numeric text, so amounts that are empty,
                                ' zero, negative or unparsable are left blank. Format "##0.00"
                                ' always keeps two decimals and at least one integer digit: 1234.5
                                ' prints as "1234.50" and 0.5 as "0.50".
                                If Not IsNothing(oW2Info.AllocatedTip) AndAlso Val(oW2Info.AllocatedTip) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.AllocatedTip), "##0.00"), font, Brushes.Black, rect, sf)
                                End If
                                rect.X = x + 165 + x_4Up
                                If Not IsNothing(oW2Info.DependentCare) AndAlso Val(oW2Info.DependentCare) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.DependentCare), "##0.00"), font, Brushes.Black, rect, sf)
                                End If

                                rect.Y = y + 40 + y_4Up
                                rect.X = x + 45 + x_4Up
                                If Not IsNothing(oW2Info.WAGES) AndAlso Val(oW2Info.WAGES) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.WAGES), "##0.00"), font, Brushes.Black, rect, sf)
                                End If
                                rect.X = x + 165 + x_4Up
                                If Not IsNothing(oW2Info.WithholdingTaxes) AndAlso Val(oW2Info.WithholdingTaxes) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.WithholdingTaxes), "##0.00"), font, Brushes.Black, rect, sf)
                                End If

                                rect.Y = y + 57 + y_4Up
                                rect.X = x + 45 + x_4Up
                                If Not IsNothing(oW2Info.SocialSecurityWage) AndAlso Val(oW2Info.SocialSecurityWage) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.SocialSecurityWage), "##0.00"), font, Brushes.Black, rect, sf)
                                End If
                                rect.X = x + 165 + x_4Up
                                If Not IsNothing(oW2Info.SocialSecurityTaxes) AndAlso Val(oW2Info.SocialSecurityTaxes) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.SocialSecurityTaxes), "##0.00"), font, Brushes.Black, rect, sf)
                                End If

                                rect.Y = y + 73 + y_4Up
                                rect.X = x + 45 + x_4Up
                                If Not IsNothing(oW2Info.MedicareWages) AndAlso Val(oW2Info.MedicareWages) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.MedicareWages), "##0.00"), font, Brushes.Black, rect, sf)
                                End If
                                rect.X = x + 165 + x_4Up
                                If Not IsNothing(oW2Info.MedicareWithheld) AndAlso Val(oW2Info.MedicareWithheld) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.MedicareWithheld), "##0.00"), font, Brushes.Black, rect, sf)
                                End If

                                ' The employer block starts with ht_company(1) and then uses
                                ' 9-unit line steps.
                                rect.Y = y + 89 + y_4Up
                                rect.X = x + 35 + x_4Up
                                C1PdfDocument1.DrawString(ht_company(1), font, Brushes.Black, rect, sf)


                                ' When ht_company(2) has text, it takes the second line and
                                ' everything below moves down one step. Otherwise entry 3 moves up
                                ' into its slot. Either way, the last line joins entries 5, 6 and
                                ' 7 as "5, 6 7".
                                If ht_company(2).ToString.Length > 0 Then
                                    rect.Y = y + 98 + y_4Up
                                    C1PdfDocument1.DrawString(ht_company(2), font, Brushes.Black, rect, sf)

                                    rect.Y = y + 107 + y_4Up
                                    C1PdfDocument1.DrawString(ht_company(3), font, Brushes.Black, rect, sf)

                                    rect.Y = y + 116 + y_4Up
                                    C1PdfDocument1.DrawString(ht_company(4), font, Brushes.Black, rect, sf)

                                    rect.Y = y + 125 + y_4Up
                                    C1PdfDocument1.DrawString(ht_company(5) + ", " + ht_company(6) + " " + ht_company(7), font, Brushes.Black, rect, sf)
                                Else
                                    rect.Y = y + 98 + y_4Up
                                    C1PdfDocument1.DrawString(ht_company(3), font, Brushes.Black, rect, sf)

                                    rect.Y = y + 107 + y_4Up
                                    C1PdfDocument1.DrawString(ht_company(4), font, Brushes.Black, rect, sf)

                                    rect.Y = y + 116 + y_4Up
                                    C1PdfDocument1.DrawString(ht_company(5) + ", " + ht_company(6) + " " + ht_company(7), font, Brushes.Black, rect, sf)
                                End If

                                ' Two lines below the employer block: EmpID on the left and
                                ' ht_company(0) on the right.
                                rect.Y = y + 143 + y_4Up
                                rect.X = x + 35 + x_4Up
                                C1PdfDocument1.DrawString(oEmployee.EmpID, font, Brushes.Black, rect, sf)

                                rect.X = x + 165 + x_4Up
                                C1PdfDocument1.DrawString(ht_company(0), font, Brushes.Black, rect, sf)

                                rect.Y = y + 160 + y_4Up
                                rect.X = x + 35 + x_4Up
                                ' First name and middle initial share one rectangle, and the last
                                ' name gets its own rectangle further right.
                                C1PdfDocument1.DrawString(oEmployee.FName & " " & oEmployee.MInitial, font, Brushes.Black, rect, sf)
                                rect.X = x + 160 + x_4Up
                                C1PdfDocument1.DrawString(oEmployee.LName, font, Brushes.Black, rect, sf)

                                rect.Y = y + 169 + y_4Up
                                rect.X = x + 35 + x_4Up
                                ' The employee address comes from the related Main_AddressInfo
                                ' record, and Address2 is drawn even when empty.
                                C1PdfDocument1.DrawString(oEmployee.Main_AddressInfo.Address1, font, Brushes.Black, rect, sf)

                                rect.Y = y + 178 + y_4Up
                                C1PdfDocument1.DrawString(oEmployee.Main_AddressInfo.Address2, font, Brushes.Black, rect, sf)


                                rect.Y = y + 187 + y_4Up
                                C1PdfDocument1.DrawString(oEmployee.Main_AddressInfo.City & ", " & oEmployee.Main_AddressInfo.State & " " & oEmployee.Main_AddressInfo.Zip, font, Brushes.Black, rect, sf)

                                rect.Y = y + 217 + y_4Up
                                rect.X = x + 165 + x_4Up
                                If Not IsNothing(oW2Info.FEDERALTaxesWithheld) AndAlso Val(oW2Info.FEDERALTaxesWithheld) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.FEDERALTaxesWithheld), "##0.00"), font, Brushes.Black, rect, sf)
                                End If


                                rect.Y = y + 234 + y_4Up
                                rect.X = x + 45 + x_4Up
                                If Not IsNothing(oW2Info.Unallocated_Tip) AndAlso Val(oW2Info.Unallocated_Tip) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.Unallocated_Tip), "##0.00"), font, Brushes.Black, rect, sf)
                                End If

                                ' The three checkbox columns (38, 74, 110) each get "X" when their
                                ' flag is true and an empty string otherwise.
                                rect.Y = y + 250 + y_4Up
                                rect.X = x + 38 + x_4Up

                                str = IIf(oW2Info.Pension_Plan_Flag, "X", "")
                                C1PdfDocument1.DrawString(str, font, Brushes.Black, rect, sf)

                                rect.X = x + 74 + x_4Up

                                str = IIf(oW2Info.Legal_Rep_Flag, "X", "")
                                C1PdfDocument1.DrawString(str, font, Brushes.Black, rect, sf)

                                rect.X = x + 110 + x_4Up

                                str = IIf(oW2Info.StatutoryFlag, "X", "")
                                C1PdfDocument1.DrawString(str, font, Brushes.Black, rect, sf)

                                rect.Y = y + 266 + y_4Up
                                rect.X = x + 35 + x_4Up
                                ' Each Code4 row pairs its label in the smaller font2 with the
                                ' amount 55 units to the right, and the amount follows the
                                ' positive-only rule.
                                C1PdfDocument1.DrawString(oW2Info.Code4a, font2, Brushes.Black, rect, sf)
                                rect.X = x + 90 + x_4Up
                                If Not IsNothing(oW2Info.Code4ac) AndAlso Val(oW2Info.Code4ac) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.Code4ac), "##0.00"), font, Brushes.Black, rect, sf)
                                End If

                                rect.Y = y + 274 + y_4Up
                                rect.X = x + 35 + x_4Up
                                C1PdfDocument1.DrawString(oW2Info.Code4b, font2, Brushes.Black, rect, sf)
                                rect.X = x + 90 + x_4Up
                                If Not IsNothing(oW2Info.Code4bc) AndAlso Val(oW2Info.Code4bc) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.Code4bc), "##0.00"), font, Brushes.Black, rect, sf)
                                End If

                                rect.Y = y + 282 + y_4Up
                                rect.X = x + 35 + x_4Up
                                C1PdfDocument1.DrawString(oW2Info.Code4c, font2, Brushes.Black, rect, sf)
                                rect.X = x + 90 + x_4Up
                                If Not IsNothing(oW2Info.Code4cc) AndAlso Val(oW2Info.Code4cc) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.Code4cc), "##0.00"), font, Brushes.Black, rect, sf)
                                End If

                                ' These four rows start at Y+232 and are spaced 15 apart. The
                                ' label at +160 is drawn unconditionally, and its paired Code12
                                ' amount at +185 appears only when positive.
                                rect.Y = y + 232 + y_4Up
                                rect.X = x + 160 + x_4Up
                                C1PdfDocument1.DrawString(oW2Info.SEC401KDEFERRAL, font, Brushes.Black, rect, sf)
                                rect.X = x + 185 + x_4Up
                                If Not IsNothing(oW2Info.Code12a) AndAlso Val(oW2Info.Code12a) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.Code12a), "##0.00"), font, Brushes.Black, rect, sf)
                                End If

                                rect.Y = y + 247 + y_4Up
                                rect.X = x + 160 + x_4Up
                                C1PdfDocument1.DrawString(oW2Info.Code403b, font, Brushes.Black, rect, sf)
                                rect.X = x + 185 + x_4Up
                                If Not IsNothing(oW2Info.Code12b) AndAlso Val(oW2Info.Code12b) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.Code12b), "##0.00"), font, Brushes.Black, rect, sf)
                                End If

                                rect.Y = y + 262 + y_4Up
                                rect.X = x + 160 + x_4Up
                                C1PdfDocument1.DrawString(oW2Info.Code408k6, font, Brushes.Black, rect, sf)
                                rect.X = x + 185 + x_4Up
                                If Not IsNothing(oW2Info.Code12c) AndAlso Val(oW2Info.Code12c) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.Code12c), "##0.00"), font, Brushes.Black, rect, sf)
                                End If

                                rect.Y = y + 277 + y_4Up
                                rect.X = x + 160 + x_4Up
                                C1PdfDocument1.DrawString(oW2Info.Code457b, font, Brushes.Black, rect, sf)
                                rect.X = x + 185 + x_4Up
                                If Not IsNothing(oW2Info.Code12d) AndAlso Val(oW2Info.Code12d) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.Code12d), "##0.00"), font, Brushes.Black, rect, sf)
                                End If

                                rect.Y = y + 299 + y_4Up
                                rect.X = x + 30 + x_4Up
                                ' The first state line is drawn only when an employer state ID is
                                ' present. The ID, the looked-up code, the state wages and the
                                ' state tax all sit on one row.
                                If Len(oW2Info.Employer_State_Id_No) > 0 Then
                                    C1PdfDocument1.DrawString(oW2Info.Employer_State_Id_No, font, Brushes.Black, rect, sf)
                                    str = oW2Info.StateCodeID & ""

                                    ' FirstOrDefault yields Nothing when no PR_StateID row has
                                    ' this StateCode. Appending "" on the next draw turns that
                                    ' into an empty string, so the box is left blank instead of
                                    ' failing.
                                    str = (From d In DB.PR_StateID Where d.StateCode = str).Select(Function(d) d.SWTID).FirstOrDefault

                                    rect.X = x + 60 + x_4Up
                                    C1PdfDocument1.DrawString(str & "", font, Brushes.Black, rect, sf)
                                    rect.X = x + 160 + x_4Up
                                    If Not IsNothing(oW2Info.State_WagesTip) AndAlso Val(oW2Info.State_WagesTip) > 0 Then
                                        C1PdfDocument1.DrawString(Format(Val(oW2Info.State_WagesTip), "##0.00"), font, Brushes.Black, rect, sf)
                                    End If
                                    rect.X = x + 235 + x_4Up
                                    If Not IsNothing(oW2Info.StateTaxesWithheld) AndAlso Val(oW2Info.StateTaxesWithheld) > 0 Then
                                        C1PdfDocument1.DrawString(Format(Val(oW2Info.StateTaxesWithheld), "##0.00"), font, Brushes.Black, rect, sf)
                                    End If

                                End If

                                ' The second state line, 9 units lower, repeats the same layout
                                ' for the Other_ fields and is likewise skipped when
                                ' Other_State_Id_No is empty.
                                rect.Y = y + 308 + y_4Up
                                rect.X = x + 30 + x_4Up
                                If Len(oW2Info.Other_State_Id_No) > 0 Then
                                    C1PdfDocument1.DrawString(oW2Info.Other_State_Id_No, font, Brushes.Black, rect, sf)
                                    str = oW2Info.OtherStateCodeID & ""

                                    str = (From d In DB.PR_StateID Where d.StateCode = str).Select(Function(d) d.SWTID).FirstOrDefault
                                    rect.X = x + 60 + x_4Up
                                    C1PdfDocument1.DrawString(str & "", font, Brushes.Black, rect, sf)
                                    rect.X = x + 160 + x_4Up
                                    If Not IsNothing(oW2Info.Other_State_WagesTip) AndAlso Val(oW2Info.Other_State_WagesTip) > 0 Then
                                        C1PdfDocument1.DrawString(Format(Val(oW2Info.Other_State_WagesTip), "##0.00"), font, Brushes.Black, rect, sf)
                                    End If
                                    rect.X = x + 235 + x_4Up
                                    If Not IsNothing(oW2Info.Other_StateTaxesWithheld) AndAlso Val(oW2Info.Other_StateTaxesWithheld) > 0 Then
                                        C1PdfDocument1.DrawString(Format(Val(oW2Info.Other_StateTaxesWithheld), "##0.00"), font, Brushes.Black, rect, sf)
                                    End If
                                End If

                                ' Two local-tax rows 9 units apart. Their first two columns use
                                ' the positive-numeric rule, and the third column's name text is
                                ' drawn unconditionally.
                                rect.Y = y + 327 + y_4Up
                                rect.X = x + 60 + x_4Up
                                If Not IsNothing(oW2Info.Local_Name) AndAlso Val(oW2Info.Local_Name) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.Local_Name), "##0.00"), font, Brushes.Black, rect, sf)
                                End If
                                rect.X = x + 160 + x_4Up
                                If Not IsNothing(oW2Info.Local_Wages) AndAlso Val(oW2Info.Local_Wages) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.Local_Wages), "##0.00"), font, Brushes.Black, rect, sf)
                                End If
                                rect.X = x + 235 + x_4Up
                                C1PdfDocument1.DrawString(oW2Info.Local_Taxes_Name, font, Brushes.Black, rect, sf)

                                rect.Y = y + 336 + y_4Up
                                rect.X = x + 60 + x_4Up
                                If Not IsNothing(oW2Info.Local_Name2) AndAlso Val(oW2Info.Local_Name2) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.Local_Name2), "##0.00"), font, Brushes.Black, rect, sf)
                                End If
                                rect.X = x + 160 + x_4Up
                                If Not IsNothing(oW2Info.Local_Wages2) AndAlso Val(oW2Info.Local_Wages2) > 0 Then
                                    C1PdfDocument1.DrawString(Format(Val(oW2Info.Local_Wages2), "##0.00"), font, Brushes.Black, rect, sf)
                                End If
                                rect.X = x + 235 + x_4Up
                                C1PdfDocument1.DrawString(oW2Info.Local_Taxes_Name2, font, Brushes.Black, rect, sf)

                                ' The year is printed in the large 16pt font near the bottom right
                                ' of each copy.
                                rect.Y = y + 350 + y_4Up
                                rect.X = x + 220 + x_4Up
                                C1PdfDocument1.DrawString(g_Year, font3, Brushes.Black, rect, sf)

                            Next

                            ' Set only after all four copies are drawn, so the next qualifying row
                            ' starts a new page.
                            IsFirst = False

                        End If
                    End If ' whether oW2Info is Nothing

                End If

            Next

        Catch ex As Exception
            ' The message shows the exception text with g_MSGText as the title, and no rethrow
            ' follows, so callers see a normal return.
            MsgBox("Error in printing W2. " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The image, fonts and StringFormat are added to m_PrintResources as IDisposable
            ' rather than disposed here. This runs whether or not an exception occurred.
            m_PrintResources.AddRange(New IDisposable() {image, font, font2, font3, sf})
        End Try


    End Sub
#End Region

End Class
