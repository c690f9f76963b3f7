' Fills scanned W-2 form images with data and writes them into C1PdfDocument1, one page for each
' grid row that is visible and checked. For each such row it loads the PR_W2Information record and
' then the PR_EmployeeInfo record it points to, and draws the text at offsets from the class
' fields x and y. Each page carries two identical copies, the second drawn spaceBetweenY (396)
' points lower. g_Year picks the background image and also which fields and positions are used for
' the checkboxes and box 12. Any exception ends the whole run with a message box, and the fonts,
' image and StringFormat go to m_PrintResources rather than being disposed here.
Imports System.Data.Linq.SqlClient
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports C1.Win.C1FlexGrid

Imports C1.Win.C1Ribbon
Imports C1.Win.C1Command
Imports C1.Win.C1Input
Imports C1.Win.C1List

Imports C1.C1Pdf
Imports System.Data.Linq
Imports System.Security.Cryptography
Imports WELSANOR

Partial Friend Class PR_W2Report
    Inherits C1RibbonForm

    ''' <summary>
    ''' Draws onto whatever page C1PdfDocument1 currently has, so the caller is expected to hand it
    ''' a fresh document. The first employee reuses that page, and each later employee gets a new
    ''' page.
    ''' </summary>
    Private Sub Print_Form_W2_BC()

        Dim moneyTotal As String = ""
        Dim b_First As Boolean
        Dim font_Normal As New Font("Arial", 12)
        Dim font_Big As Font
        Dim font_Normal2 As New Font("Arial", 12)
        font_Big = New Font("Arial", 24)
        Dim rowCounter As Integer = 0
        Dim t2Image As Image
        Dim aSecurity As MainSecurityManager
        ' Vertical distance between the two copies on one page. For example, the SSN band sits at
        ' y+40 for copy 0 and at y+40+396 = y+436 for copy 1.
        Dim spaceBetweenY As Integer = 396
        b_First = True
        t2Image = Nothing
        ' For 2026
        If g_Year > 2025 Then
            t2Image = My.Resources.fw2_bc_26
        Else
            t2Image = My.Resources.fw2_bc_16
        End If

        ' The background for the first page is drawn here, before the loop. The loop redraws it
        ' only on pages it adds itself, which is why b_First exists.
        C1PdfDocument1.DrawImage(t2Image, C1PdfDocument1.PageRectangle)
        Dim rectF1 As RectangleF = C1PdfDocument1.PageRectangle

        Dim strFormat As New StringFormat
        aSecurity = New MainSecurityManager

        Try
            Dim employeeID As Long
            ' With Center line alignment and Near alignment, text is centered vertically in each
            ' 25-point band and starts at its X. Each rectF1.Y below is therefore the top of a
            ' band, and the text sits about 12.5 points lower.
            strFormat.LineAlignment = StringAlignment.Center
            strFormat.Alignment = StringAlignment.Near
            ' A single context serves every lookup in the loop, including the PR_StateID lookups
            ' for the state lines.
            Dim dbe As New MyDatabaseContext(g_strConnectionString)
            rectF1 = New RectangleF(x, y, 1000, 25)

            employeeID = 0
            ' Walks only the non-fixed rows. A row is printed when it is visible and its column 2
            ' value converts to True, so hidden or unticked rows add no page.
            For r As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                If Not (C1FlexGrid1.Rows(r).Visible AndAlso C1FlexGrid1.Item(r, 2)) Then
                Else
                    ' Column 1 holds the value matched against PR_W2Information.Id, not against
                    ' the employee table.
                    employeeID = C1FlexGrid1.Item(r, 1)
                    ' First throws when no record matches. That exception goes to the Catch below,
                    ' which stops the loop for every remaining row, so the IsNothing test that
                    ' follows does not stop that case.
                    Dim w2info As Object = (From c In dbe.PR_W2Information
                                  Where (c.Id.Equals(employeeID))).First
                    If Not IsNothing(w2info) Then
                        ' The W-2 record's EmployeeID is turned into a string and compared as an
                        ' Object with PR_EmployeeInfo.Id, so the match depends on how Equals
                        ' treats that string against the Id's type.
                        Dim w2EmpID As String = w2info.EmployeeID.ToString
                        Dim w_Emp As PR_EmployeeInfo = (From c In dbe.PR_EmployeeInfo
                                     Where (c.Id.Equals(CType(w2EmpID, Object)))).First
                        If Not IsNothing(w_Emp) Then
                            ' Only employees after the first start a new page. Each new page gets
                            ' rectF1 reset and the form image redrawn, because the image on the
                            ' first page was drawn before the loop.
                            If b_First = False Then
                                C1PdfDocument1.NewPage()
                                rectF1 = New RectangleF(x, y, 1000, 25)
                                C1PdfDocument1.DrawImage(t2Image, C1PdfDocument1.PageRectangle)
                            End If

                            ' Two passes draw the same data twice on one page, once per copy.
                            ' Every Y below adds spaceBetweenY * i, so pass 1 lands 396 points
                            ' under pass 0, while X values are shared by both passes.
                            For i As Integer = 0 To 1
                                ' Company
                                rectF1.Y = y + 35 + (spaceBetweenY * i)
                                rectF1.X = x + 50
                                ' EE SSN
                                rectF1.Y = y + 40 + (spaceBetweenY * i)
                                rectF1.X = x + 165
                                ' The SSN is stored encrypted and is decrypted through
                                ' MainSecurityManager.StringDecrypt with g_MSGText before drawing.
                                ' Any failure there goes to the Catch and ends the run.
                                C1PdfDocument1.DrawString(aSecurity.StringDecrypt(w_Emp.SSN, g_MSGText), font_Normal, Brushes.Black, rectF1, strFormat)
                                ' Company Ein Number
                                rectF1.Y = y + 63 + (spaceBetweenY * i)
                                rectF1.X = x + 45
                                ' ht_company is read by position: 0 goes in the EIN band, 1 to 4
                                ' on the following lines, and 5, 6 and 7 are joined as "5, 6 7" on
                                ' the last company line. Its entries must be filled in that order.
                                C1PdfDocument1.DrawString(ht_company(0), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.X = x + 345
                                ' Every amount follows this pattern. It is drawn only when the
                                ' field is not Nothing and Val of it is above zero, so zero,
                                ' negative or non-numeric text leaves the box blank. For example,
                                ' "1234.5" becomes "1,234.50" through the "#,##0.00" format.
                                If Not IsNothing(w2info.f111111_1) AndAlso Val(w2info.f111111_1) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f111111_1), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.X = x + 465
                                If Not IsNothing(w2info.f111111_2) AndAlso Val(w2info.f111111_2) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f111111_2), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.Y = y + 85 + (spaceBetweenY * i)
                                rectF1.X = x + 45
                                C1PdfDocument1.DrawString(ht_company(1), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.Y = y + 88 + (spaceBetweenY * i)
                                rectF1.X = x + 345
                                If Not IsNothing(w2info.f222222_1) AndAlso Val(w2info.f222222_1) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f222222_1), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.X = x + 465
                                If Not IsNothing(w2info.f222222_2) AndAlso Val(w2info.f222222_2) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f222222_2), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.Y = y + 95 + (spaceBetweenY * i)
                                rectF1.X = x + 45
                                C1PdfDocument1.DrawString(ht_company(2), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.Y = y + 105 + (spaceBetweenY * i)
                                C1PdfDocument1.DrawString(ht_company(3), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.Y = y + 112 + (spaceBetweenY * i)
                                rectF1.X = x + 345
                                If Not IsNothing(w2info.f333333_1) AndAlso Val(w2info.f333333_1) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f333333_1), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.X = x + 465
                                If Not IsNothing(w2info.f333333_2) AndAlso Val(w2info.f333333_2) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f333333_2), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.Y = y + 115 + (spaceBetweenY * i)
                                rectF1.X = x + 45
                                C1PdfDocument1.DrawString(ht_company(4), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.Y = y + 125 + (spaceBetweenY * i)
                                ' String + joins these parts, so the line reads like "5, 6 7"
                                ' built from entries 5, 6 and 7.
                                C1PdfDocument1.DrawString(ht_company(5) + ", " + ht_company(6) + " " + ht_company(7), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.Y = y + 135 + (spaceBetweenY * i)
                                rectF1.X = x + 345
                                If Not IsNothing(w2info.f444444_1) AndAlso Val(w2info.f444444_1) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f444444_1), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.X = x + 465
                                If Not IsNothing(w2info.f444444_2) AndAlso Val(w2info.f444444_2) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f444444_2), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                ' Employee fields 
                                rectF1.Y = y + 160 + (spaceBetweenY * i)
                                rectF1.X = x + 45
                                ' Drawn as stored, without formatting, in the band just below the
                                ' company lines.
                                C1PdfDocument1.DrawString(w_Emp.EmpID, font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.X = x + 465
                                If Not IsNothing(w2info.f555555) AndAlso Val(w2info.f555555) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f555555), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.Y = y + 183 + (spaceBetweenY * i)
                                rectF1.X = x + 45
                                ' First name and middle initial share one box at x+45, and the
                                ' last name goes in its own box at x+180 on the same band.
                                C1PdfDocument1.DrawString(w_Emp.FName + " " + w_Emp.MInitial, font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.X = x + 180
                                C1PdfDocument1.DrawString(w_Emp.LName, font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.X = x + 345
                                If Not IsNothing(w2info.f666666) AndAlso Val(w2info.f666666) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f666666), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.Y = y + 203 + (spaceBetweenY * i)
                                rectF1.X = x + 45
                                ' Main_AddressInfo is dereferenced directly, so an employee
                                ' without one raises an exception that stops the whole run through
                                ' the Catch.
                                C1PdfDocument1.DrawString(w_Emp.Main_AddressInfo.Address1, font_Normal, Brushes.Black, rectF1, strFormat)
                                If g_Year > 2025 Then
                                    rectF1.Y = y + 197 + (spaceBetweenY * i)
                                    rectF1.X = x + 348 ' statory employee
                                    ' IIf yields "X" when the flag is True and an empty string
                                    ' otherwise, so an empty box is drawn as nothing. moneyTotal
                                    ' serves only as a scratch string here.
                                    moneyTotal = IIf(w2info.f_statutory_employee, "X", "")
                                    C1PdfDocument1.DrawString(moneyTotal, font_Normal, Brushes.Black, rectF1, strFormat)
                                    rectF1.X = x + 384 ' retirement plan
                                    moneyTotal = IIf(w2info.f_retirement_plan, "X", "")
                                    C1PdfDocument1.DrawString(moneyTotal, font_Normal, Brushes.Black, rectF1, strFormat)
                                    rectF1.X = x + 420 ' third party sick pay
                                    moneyTotal = IIf(w2info.f_third_party_sick_pay, "X", "")
                                    C1PdfDocument1.DrawString(moneyTotal, font_Normal, Brushes.Black, rectF1, strFormat)
                                Else
                                    ' The older layout puts the checkbox row at y+209 rather than
                                    ' y+197 and reads the c_ flags. Each of the three boxes still
                                    ' keeps its own X offset, matching the newer layout.
                                    rectF1.Y = y + 209 + (spaceBetweenY * i)
                                    rectF1.X = x + 348 ' statory employee
                                    moneyTotal = IIf(w2info.c_retirement_plan, "X", "")
                                    C1PdfDocument1.DrawString(moneyTotal, font_Normal, Brushes.Black, rectF1, strFormat)
                                    rectF1.X = x + 384 ' retirement plan
                                    moneyTotal = IIf(w2info.c_statutory_employee, "X", "")
                                    C1PdfDocument1.DrawString(moneyTotal, font_Normal, Brushes.Black, rectF1, strFormat)
                                    rectF1.X = x + 420 ' third party sick pay
                                    moneyTotal = IIf(w2info.c_third_party_sick_pay, "X", "")
                                    C1PdfDocument1.DrawString(moneyTotal, font_Normal, Brushes.Black, rectF1, strFormat)
                                End If

                                rectF1.Y = y + 213 + (spaceBetweenY * i)
                                rectF1.X = x + 45
                                C1PdfDocument1.DrawString(w_Emp.Main_AddressInfo.Address2, font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.Y = y + 223 + (spaceBetweenY * i)
                                C1PdfDocument1.DrawString(w_Emp.Main_AddressInfo.City + ", " + w_Emp.Main_AddressInfo.State + " " + w_Emp.Main_AddressInfo.Zip, font_Normal, Brushes.Black, rectF1, strFormat)
                                ' Box 12 lines in the newer layout: a code at x+345, drawn with
                                ' font_Normal2, and its amount at x+400, on bands 10 points apart
                                ' starting at y+222.
                                If g_Year > 2025 Then
                                    rectF1.Y = y + 222 + (spaceBetweenY * i)
                                    rectF1.X = x + 345
                                    C1PdfDocument1.DrawString(w2info.f121212_t, font_Normal2, Brushes.Black, rectF1, strFormat)
                                    rectF1.X = x + 400
                                    If Not IsNothing(w2info.f121212_1) AndAlso Val(w2info.f121212_1) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f121212_1), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                    rectF1.Y = y + 232 + (spaceBetweenY * i)
                                    rectF1.X = x + 345
                                    C1PdfDocument1.DrawString(w2info.f131313_t, font_Normal2, Brushes.Black, rectF1, strFormat)
                                    rectF1.X = x + 400
                                    If Not IsNothing(w2info.f131313_1) AndAlso Val(w2info.f131313_1) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f131313_1), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                    rectF1.Y = y + 242 + (spaceBetweenY * i)
                                    rectF1.X = x + 345
                                    C1PdfDocument1.DrawString(w2info.f151515_t, font_Normal2, Brushes.Black, rectF1, strFormat)
                                    rectF1.X = x + 400
                                    If Not IsNothing(w2info.f151515_1) AndAlso Val(w2info.f151515_1) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f151515_1), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                    rectF1.Y = y + 268 + (spaceBetweenY * i)
                                    rectF1.X = x + 345
                                    ' The state id and amount on this line are both gated on
                                    ' f_15_amount2 not being Nothing. The amount is drawn as
                                    ' stored, without the "#,##0.00" formatting or the above-zero
                                    ' test used elsewhere.
                                    If Not IsNothing(w2info.f_15_amount2) Then C1PdfDocument1.DrawString(w2info.f_15_state_id2, font_Normal2, Brushes.Black, rectF1, strFormat)
                                    rectF1.X = x + 400
                                    If Not IsNothing(w2info.f_15_amount2) Then C1PdfDocument1.DrawString(w2info.f_15_amount2, font_Normal2, Brushes.Black, rectF1, strFormat)

                                Else
                                    ' Older layout: four code and amount pairs, c_12 to c_15, on
                                    ' bands 10 points apart from y+235, with the same X positions
                                    ' as the newer layout.
                                    rectF1.Y = y + 235 + (spaceBetweenY * i)
                                    rectF1.X = x + 345
                                    C1PdfDocument1.DrawString(w2info.c_12, font_Normal2, Brushes.Black, rectF1, strFormat)
                                    rectF1.X = x + 400
                                    If Not IsNothing(w2info.c_12_A) AndAlso Val(w2info.c_12_A) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.c_12_A), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                    rectF1.Y = y + 245 + (spaceBetweenY * i)
                                    rectF1.X = x + 345
                                    C1PdfDocument1.DrawString(w2info.c_13, font_Normal2, Brushes.Black, rectF1, strFormat)
                                    rectF1.X = x + 400
                                    If Not IsNothing(w2info.c_13_A) AndAlso Val(w2info.c_13_A) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.c_13_A), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                    rectF1.Y = y + 255 + (spaceBetweenY * i)
                                    rectF1.X = x + 345
                                    C1PdfDocument1.DrawString(w2info.c_14, font_Normal2, Brushes.Black, rectF1, strFormat)
                                    rectF1.X = x + 400
                                    If Not IsNothing(w2info.c_14_A) AndAlso Val(w2info.c_14_A) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.c_14_A), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                    rectF1.Y = y + 265 + (spaceBetweenY * i)
                                    rectF1.X = x + 345
                                    C1PdfDocument1.DrawString(w2info.c_15, font_Normal2, Brushes.Black, rectF1, strFormat)
                                    rectF1.X = x + 400
                                    If Not IsNothing(w2info.c_15_A) AndAlso Val(w2info.c_15_A) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.c_15_A), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                End If
                                ' Box 16 - 17 - 18 - 19
                                rectF1.Y = y + 184 + (spaceBetweenY * i)
                                ' Boxes 16 to 19 hold a label at x+470 and an amount at x+500, on
                                ' bands at y+184, 209, 233 and 258. These bands fall between the
                                ' employee lines drawn earlier.
                                rectF1.X = x + 470
                                C1PdfDocument1.DrawString(w2info.f161616, font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.X = x + 500
                                If Not IsNothing(w2info.f161616_A) AndAlso Val(w2info.f161616_A) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f161616_A), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.Y = y + 209 + (spaceBetweenY * i)
                                rectF1.X = x + 470
                                C1PdfDocument1.DrawString(w2info.f171717, font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.X = x + 500
                                If Not IsNothing(w2info.f171717_A) AndAlso Val(w2info.f171717_A) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f171717_A), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.Y = y + 233 + (spaceBetweenY * i)
                                rectF1.X = x + 470
                                C1PdfDocument1.DrawString(w2info.f181818, font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.X = x + 500
                                If Not IsNothing(w2info.f181818_A) AndAlso Val(w2info.f181818_A) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f181818_A), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.Y = y + 258 + (spaceBetweenY * i)
                                rectF1.X = x + 470
                                C1PdfDocument1.DrawString(w2info.f191919, font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.X = x + 500
                                If Not IsNothing(w2info.f191919_A) AndAlso Val(w2info.f191919_A) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f191919_A), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.Y = y + 293 + (spaceBetweenY * i)
                                rectF1.X = x + 40
                                ' The first state line is drawn only when f_20c has text. Len of
                                ' Nothing is 0 in VB, so a null state code also skips the line.
                                ' The amounts at x+365, x+455 and the name code are drawn whether
                                ' or not this test passes.
                                If Len(w2info.f_20c) > 0 Then
                                    C1PdfDocument1.DrawString(w2info.f_20a, font_Normal, Brushes.Black, rectF1, strFormat)
                                    moneyTotal = CStr(w2info.f_20c & "")
                                    ' The state code is mapped to its SWTID through PR_StateID.
                                    ' FirstOrDefault returns Nothing for an unknown code, and the
                                    ' & "" on the next draw turns that into an empty string
                                    ' instead of failing.
                                    moneyTotal = (From c In dbe.PR_StateID
                                                Where c.StateCode = moneyTotal
                                                Select c.SWTID).FirstOrDefault

                                    rectF1.X = x + 70
                                    C1PdfDocument1.DrawString(moneyTotal & "", font_Normal, Brushes.Black, rectF1, strFormat)
                                    rectF1.X = x + 200
                                    If Not IsNothing(w2info.f202020_1) AndAlso Val(w2info.f202020_1) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f202020_1), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                    rectF1.X = x + 285
                                    If Not IsNothing(w2info.f202020_2) AndAlso Val(w2info.f202020_2) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f202020_2), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                End If
                                ' These local amounts and the name code sit on the same band as
                                ' the state line but outside its If, so they print even without a
                                ' state code.
                                rectF1.X = x + 365
                                If Not IsNothing(w2info.f212021_1) AndAlso Val(w2info.f212021_1) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f212021_1), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.X = x + 455
                                If Not IsNothing(w2info.f212021_2) AndAlso Val(w2info.f212021_2) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f212021_2), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.X = x + 530
                                C1PdfDocument1.DrawString(w2info.f_NameCode, font_Normal, Brushes.Black, rectF1, strFormat)
                                ' Box 20
                                rectF1.Y = y + 313 + (spaceBetweenY * i)
                                rectF1.X = x + 40
                                ' Second state line, 20 points below the first, with the same
                                ' rules and X positions, fed by the _addition fields.
                                If Len(w2info.f_20c_addition) > 0 Then
                                    C1PdfDocument1.DrawString(w2info.f_20a_addition, font_Normal, Brushes.Black, rectF1, strFormat)
                                    moneyTotal = CStr(w2info.f_20c_addition & "")
                                    ' Same lookup as the first state line. moneyTotal is
                                    ' overwritten again, which is harmless because nothing reads
                                    ' the earlier value after it is drawn.
                                    moneyTotal = (From c In dbe.PR_StateID
                                                Where c.StateCode = moneyTotal
                                                Select c.SWTID).FirstOrDefault


                                    rectF1.X = x + 70
                                    C1PdfDocument1.DrawString(moneyTotal & "", font_Normal, Brushes.Black, rectF1, strFormat)
                                    rectF1.X = x + 200
                                    If Not IsNothing(w2info.f202020_1_addition) AndAlso Val(w2info.f202020_1_addition) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f202020_1_addition), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                    rectF1.X = x + 285
                                    If Not IsNothing(w2info.f202020_2_addition) AndAlso Val(w2info.f202020_2_addition) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f202020_2_addition), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                End If
                                rectF1.X = x + 365
                                If Not IsNothing(w2info.f212021_1_addition) AndAlso Val(w2info.f212021_1_addition) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f212021_1_addition), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.X = x + 455
                                If Not IsNothing(w2info.f212021_2_addition) AndAlso Val(w2info.f212021_2_addition) > 0 Then C1PdfDocument1.DrawString(Format(Val(w2info.f212021_2_addition), "#,##0.00"), font_Normal, Brushes.Black, rectF1, strFormat)
                                rectF1.X = x + 530
                                C1PdfDocument1.DrawString(w2info.f_NameCode_addition, font_Normal, Brushes.Black, rectF1, strFormat)

                                ' Year band, y+335 on each copy. The tax year is drawn in the
                                ' 24-point font only for years before 2026, so the newer form gets
                                ' no year from this code.
                                rectF1.Y = y + 335 + (spaceBetweenY * i)
                                rectF1.X = x + 290
                                If g_Year < 2026 Then
                                    C1PdfDocument1.DrawString(g_Year, font_Big, Brushes.Black, rectF1, strFormat)
                                End If


                            Next
                            ' Set after both copies are drawn, so the next qualifying row starts a
                            ' new page. A row whose employee lookup returns Nothing leaves the
                            ' flag alone and adds no page.
                            b_First = False
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            ' One message covers any failure in the loop, and printing stops at that row. Pages
            ' already drawn stay in C1PdfDocument1.
            MsgBox("W2 Printing Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs on success and on error alike. The drawing resources are added to
            ' m_PrintResources rather than disposed here, so whatever owns that list decides when
            ' they are released; calling this method again adds a fresh set each time.
            m_PrintResources.AddRange(New IDisposable() {font_Normal, font_Big, font_Normal2, t2Image, strFormat})
        End Try
    End Sub
End Class
