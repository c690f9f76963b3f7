' Builds a quarterly per-employee state SUI wage listing and prints it as a PDF over a background
' form image. On load, RetrieveInfomation turns the global year and quarter into a date range and
' fills the header textboxes with company and state identifiers. AddEmployeeSUIInfo then queries
' pay records for that range and writes one grid row per qualifying employee, plus a grand total
' in TextBox10. PrintReport reads only what those steps left in the textboxes and the grid, so
' printing depends on the load having filled them first.
Option Strict Off
Option Explicit On

Imports C1.Win.C1Ribbon
Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf
Imports WELSANOR

Friend Class ID_TAX026
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Applies the shared visual style before filling the form, so the data load runs with the
    ''' final look already set.
    ''' </summary>
    Private Sub ID_TAX026_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()
    End Sub

    '------------------------------------------------------------------------------------------
    ' PROCEDURE: 取出資料 "
    '------------------------------------------------------------------------------------------
    Private Sub RetrieveInfomation()
        '程式執行後的初步設定
        Dim strmState As String = g_strState
        ' The quarter's first and last calendar days bound every check-date filter in
        ' AddEmployeeSUIInfo, and both ends are inclusive there.
        Dim datQuarterFirstDay As Date, datQuarterLastDay As Date
        Dim strmQuarter As String


        Dim hasCompany As New Hashtable
        '-----
        Dim strmYear As String = g_Year
        strmQuarter = g_Quarter
        ' Maps quarter q to its first month 3q-2, so quarter 3 gives month 7, day 1. A quarter
        ' outside 1 to 4, or an empty value that Val reads as 0, gives a month outside 1 to 12,
        ' and the Date constructor throws.
        datQuarterFirstDay = New Date(Val(strmYear), 3 * Val(strmQuarter) - 2, 1)
        With datQuarterFirstDay
            ' Goes to the quarter's third month, adds one month and steps back a day. For quarter
            ' 3 this is month 9, then day 1 of month 10, then day 30 of month 9, so month lengths
            ' and leap years need no special handling.
            datQuarterLastDay = New Date(.Year, .Month + 2, 1).AddMonths(1).AddDays(-1)
        End With

        '#### Print Company Infomation
        Call RetrieveCompanyInfomation(hasCompany)
        ' The company hashtable is read by fixed integer keys that RetrieveCompanyInfomation must
        ' have filled, and a missing key yields Nothing in the textbox.
        TextBox1.Text = hasCompany.Item(1)   '"123456789 SUI 序號",
        TextBox2.Text = hasCompany.Item(3)     'FEIN. 聯邦稅務識別號碼"

        TextBox3.Text = hasCompany.Item(4)   'ComName: 申報單位名稱
        ' Joins three company fields with two spaces each into the single line that PrintReport
        ' draws as the address.
        TextBox4.Text = hasCompany.Item(5) & "  " & hasCompany.Item(6) & "  " & hasCompany.Item(7)   'ComAdd + ZipCode
        TextBox6.Text = GetStateID(strmState, PR_StateIDType._SUIID)                                  'SUI ID.
        TextBox7.Text = strmYear
        TextBox8.Text = strmQuarter

        '#### Print Employee SUI Infomation
        Call AddEmployeeSUIInfo(datQuarterFirstDay, datQuarterLastDay)

        '
    End Sub

    '------------------------------------------------------------------------------------------
    ' PROCEDURE: 設定員工成效資料 "
    '------------------------------------------------------------------------------------------
    Private Sub AddEmployeeSUIInfo(ByVal datQuarterFirstDay As Date, ByVal datQuarterLastDay As Date)
        ' Pay rows are matched against this state code, not against g_strState itself, which is
        ' used only for the header ID.
        Dim strState As String = GetStateCode(g_strState)

        'reset c1flexgrid
        C1FlexGrid1.Clear(ClearFlags.UserData)
        ' Dropping every row, including any fixed ones, makes Rows.Count equal the number of data
        ' rows, which the printing loop relies on.
        C1FlexGrid1.Rows.Count = 0
        ' Columns 1 to 3 hold the name, the employee and the total (the layout has only two).
        If C1FlexGrid1.Cols.Count < 4 Then C1FlexGrid1.Cols.Count = 4

        '-------
        Dim MyDatabaseContext As MyDatabaseContext
        MyDatabaseContext = New MyDatabaseContext(g_strConnectionString)
        ' Turns off change tracking because the context is only read from here.
        MyDatabaseContext.ObjectTrackingEnabled = False

        ' Declared as Object, so every member access on it below is late-bound under Option Strict
        ' Off.
        Dim query_empInfo_List As Object = Nothing
        ' Running sum of all row totals that are added to the grid, shown in TextBox10 at the end.
        Dim CumulativeAMT As Decimal = 0
        ' Any exception inside ends the fill quietly, leaving the rows added so far and TextBox10
        ' unchanged.
        Try
            Dim CurEmpID As Long
            '
            Dim ComSuiPercent As Single = GetStateSetupInfo(g_Year, g_strState, 2)
            '
            Dim query_EmployeeInfo = (From row In MyDatabaseContext.PR_EmployeeInfo
                                      Where (row.SUI AndAlso row.EmpType <> PR_EmployeeType._1099)
                                      Select New With {
                                        .id = row.Id,
                                        .EmployeeFName = row.FName,
                                        .EmployeeLName = row.LName,
                                        .EmployeeMInitial = row.MInitial,
                                        .Temp = row.SSN
                                    }).ToList
            '
            Dim query_PayInformation = (From rowZ In MyDatabaseContext.PR_PayInformation
                                        Join rowType In MyDatabaseContext.PR_PayType On rowZ.IdDescription Equals rowType.IdDescription
                                        Select p = rowZ, pt = rowType
                                        Where p.Main_CheckRegister.CheckDate >= datQuarterFirstDay And p.Main_CheckRegister.CheckDate <= datQuarterLastDay _
                                            AndAlso p.Main_CheckRegister.CheckType.Equals(2) _
                                            And p.SUICode = strState _
                                            And p.PayType _
                                            And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                                        Select New With {
                                            .empID = p.Main_CheckRegister.IdEmployee,
                                            .CheckDate = p.Main_CheckRegister.CheckDate,
                                            .PostID = p.PostID,
                                            .SUICode = p.SUICode,
                                            .SUI = pt.SUI,
                                            .PayType = p.PayType,
                                            .TaxMethod = p.TaxMethod,
                                            .TotalAmount = p.TotalAmount,
                                            .IdDescription = p.IdDescription,
                                            .EmployeeSUI = p.Main_CheckRegister.PR_EmployeeInfo.SUI
             }).ToList
            '
            'Pre-Tax
            Dim query_PreTaxDeduction = (From rowX In MyDatabaseContext.PR_PayInformation
                                         Join rowTypeX In MyDatabaseContext.PR_PreTaxDeduction On rowX.IdDescription Equals rowTypeX.IdDescription
                                         Select p = rowX, pt = rowTypeX
                                         Where p.Main_CheckRegister.CheckDate >= datQuarterFirstDay And p.Main_CheckRegister.CheckDate <= datQuarterLastDay _
                                             AndAlso p.Main_CheckRegister.CheckType.Equals(2) _
                                             And (p.SUICode = strState Or p.StateOtherCode = strState) _
                                             And p.PayType = False _
                                             And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                                         Select New With {
                                            .empID = p.Main_CheckRegister.IdEmployee,
                                            .CheckDate = p.Main_CheckRegister.CheckDate,
                                            .PostID = p.PostID,
                                            .SUICode = p.SUICode,
                                            .SUI = pt.SUI,
                                            .PayType = p.PayType,
                                            .TaxMethod = p.TaxMethod,
                                            .TotalAmount = p.TotalAmount,
                                            .IdDescription = p.IdDescription,
                                            .EmployeeSUI = p.Main_CheckRegister.PR_EmployeeInfo.SUI
             }).ToList
            '
            Dim query_CheckRegister_Sum As List(Of Nullable(Of Long)) = (From rowY In MyDatabaseContext.Main_CheckRegister _
                                                                         Where rowY.CheckDate >= datQuarterFirstDay And rowY.CheckDate <= datQuarterLastDay _
                                                                             AndAlso rowY.CheckType.Equals(2) _
                                                                             And rowY.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                    ).Select(Function(row) row.IdEmployee).Distinct.ToList
            ''
            Dim sum_Wage_ByPayType As Single = 0
            ' Despite its name, this collects every qualifying amount for the employee, both pay
            ' and pre-tax rows.
            Dim sum_PreTaxDeduction As Decimal = 0
            Dim PostID As String = String.Empty
            Dim ComSuiCode As String = String.Empty
            Dim empSsn As String = String.Empty
            Dim strEmployeeName As String = String.Empty
            Dim MainSecurityManager As New MainSecurityManager
            '
            For i As Integer = 0 To query_CheckRegister_Sum.Count - 1
                '
                CurEmpID = query_CheckRegister_Sum.Item(i).Value
                ' Only employees marked SUI and not of the 1099 type are in query_EmployeeInfo. An
                ' employee who has checks but is not in that list gets no inner iterations and so
                ' no grid row.
                query_empInfo_List = query_EmployeeInfo.Where(Function(x) x.id.Equals(CurEmpID)).ToList
                '
                For j = 0 To query_empInfo_List.Count - 1
                    'For Exports the data
                    PostID = query_empInfo_List.Item(j).Temp & ""
                    ' The name, SSN and initial fields are copied into variables with unrelated
                    ' names. The grid shows them as "FName SSN LName" in column 2, and column 1
                    ' gets the middle-initial field after StringDecrypt.
                    ComSuiCode = query_empInfo_List.Item(j).EmployeeFName & ""
                    empSsn = query_empInfo_List.Item(j).EmployeeLName & ""
                    strEmployeeName = query_empInfo_List.Item(j).EmployeeMInitial & ""
                    'Calculation Pay Type
                    sum_Wage_ByPayType = 0
                    ' Both sums restart for each employee, so amounts never carry over between
                    ' rows.
                    sum_PreTaxDeduction = 0

                    ' Untyped, so it is Object, and the Count and Item calls on it are late-bound.
                    Dim _PayInfomation
                    ' With no pre-tax rows, the employee's pay rows are used as they are, in query
                    ' order, and no Union is needed.
                    If query_PreTaxDeduction.Count = 0 Then
                        _PayInfomation = (From row In query_PayInformation
                                          Where row.empID.Equals(CurEmpID)).ToList
                    Else
                        ' Both projections have the same property names and types in the same
                        ' order, so Union can merge them. Pre-tax rows are not filtered by
                        ' employee before the merge, so the Where after the Order By removes other
                        ' employees' rows.
                        _PayInfomation = (From row In query_PayInformation.Where(Function(x) x.empID.Equals(CurEmpID)).Union(query_PreTaxDeduction)
                                          Order By row.CheckDate
                                          Where row.empID.Equals(CurEmpID)).ToList
                    End If

                    '
                    For k = 0 To _PayInfomation.Count - 1
                        ' Pre-tax rows matched only through StateOtherCode fail this test and are
                        ' never summed.
                        If _PayInfomation.Item(k).SUICode = strState Then
                            ' Pay-type rows count only when both the employee and the pay type are
                            ' flagged SUI.
                            If _PayInfomation.Item(k).PayType Then
                                If _PayInfomation.Item(k).SUICode = strState AndAlso _PayInfomation.Item(k).EmployeeSUI AndAlso _PayInfomation.Item(k).SUI Then
                                    sum_PreTaxDeduction += _PayInfomation.Item(k).TotalAmount
                                End If
                            ElseIf _PayInfomation.Item(k).TaxMethod = 2 Then
                                ' For tax method 2, a non-pay row counts when the employee is SUI
                                ' but its pre-tax SUI flag is off, which is the opposite of the
                                ' other branches.
                                If _PayInfomation.Item(k).SUICode = strState AndAlso _PayInfomation.Item(k).EmployeeSUI AndAlso Not _PayInfomation.Item(k).SUI Then
                                    sum_PreTaxDeduction += _PayInfomation.Item(k).TotalAmount
                                End If
                            Else
                                ' Other non-pay rows count when both the employee and the pre-tax
                                ' entry are flagged SUI.
                                If _PayInfomation.Item(k).SUICode = strState AndAlso _PayInfomation.Item(k).EmployeeSUI AndAlso _PayInfomation.Item(k).SUI Then
                                    sum_PreTaxDeduction += _PayInfomation.Item(k).TotalAmount
                                End If
                            End If
                        End If
                    Next k
                    '
                    If sum_PreTaxDeduction > 0 Then
                        ' Employees whose qualifying total is zero or negative get no row, and
                        ' they add nothing to CumulativeAMT.
                        C1FlexGrid1.Rows.Add()
                        If strEmployeeName.Length > 0 Then
                            ' Column 1 is left empty when the middle-initial field is blank,
                            ' because StringDecrypt is then not called.
                            C1FlexGrid1.Item(C1FlexGrid1.Rows.Count - 1, 1) = MainSecurityManager.StringDecrypt(strEmployeeName, g_MSGText)
                        End If
                        C1FlexGrid1.Item(C1FlexGrid1.Rows.Count - 1, 2) = ComSuiCode & " " & PostID & " " & empSsn
                        'Total
                        C1FlexGrid1.Item(C1FlexGrid1.Rows.Count - 1, 3) = sum_PreTaxDeduction
                        '
                        CumulativeAMT += sum_PreTaxDeduction
                    End If
                    '
                Next j
                '
            Next i
            '----------------------------------------
            'Last Line
            TextBox10.Text = FormatNumber(CumulativeAMT, 2)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub
    Private Sub PrintReport()
        ' Despite the variable name, the font is size 11. It is used for every string drawn on the
        ' PDF.
        Dim fnt12 As New Font(gc_strFontName, 11)
        Dim fnt10 As New Font(gc_strFontName, 10)
        Dim strPDFFilePath As String
        '
        C1PictureBox1.Focus()
        '
        C1PdfDocument1.Clear()
        '
        Dim strFilePath As String = (g_strDatabasePath & g_strMyCompanyID) & "\Temp"
        ' The PDF is written to a Temp folder under the company's database directory and is
        ' deleted again in the Finally block.
        strPDFFilePath = strFilePath & "\ID_TAX026.pdf"
        '
        Dim intLeft = 0
        Dim intTop = 0
        ' Form control positions are scaled into PDF coordinates with separate factors for each
        ' axis. A textbox at X=200, Y=100 is drawn at 145 and 71.
        Dim dblScale As Single = 0.725     'Width Size
        Dim dblScaleH As Single = 0.71  'Height Size
        '
        Dim rc As RectangleF = C1PdfDocument1.PageRectangle
        '
        Dim sf As New StringFormat
        '
        Try
            'Back Ground
            Dim imgBackground As Image = My.Resources.ID_tax026
            '
            C1PdfDocument1.DrawImage(imgBackground, C1PdfDocument1.PageRectangle)
            '
            'Quarter&Year.
            sf.LineAlignment = StringAlignment.Center
            ' Header text is left-aligned in a 1000-wide box and centred vertically in its 25-high
            ' band.
            sf.Alignment = StringAlignment.Near
            rc = New RectangleF(intLeft, intTop, 1000, 25)
            Dim _Total As Decimal = 0
            'SUI ID
            rc.Y = intTop + (TextBox6.Location.Y * dblScaleH)
            rc.X = intLeft + (TextBox6.Location.X * dblScale)
            C1PdfDocument1.DrawString(TextBox6.Text, fnt12, Brushes.Black, rc, sf)    'State Tax Account Number
            'Year
            rc.Y = intTop + (TextBox7.Location.Y * dblScaleH)
            ' Only Y changes here, so the year is drawn at TextBox6's X position.
            C1PdfDocument1.DrawString(TextBox7.Text, fnt12, Brushes.Black, rc, sf)   'Year
            'Quarter
            rc.Y = intTop + (TextBox8.Location.Y * dblScaleH)
            rc.X = intLeft + (TextBox8.Location.X * dblScale)
            C1PdfDocument1.DrawString(TextBox8.Text, fnt12, Brushes.Black, rc, sf)   'Quarter
            '#### Print Company Infomation
            'REG
            rc.Y = intTop + (TextBox1.Location.Y * dblScaleH)
            rc.X = intLeft + (TextBox1.Location.X * dblScale)
            C1PdfDocument1.DrawString(TextBox1.Text, fnt12, Brushes.Black, rc, sf)
            'ComFEIN
            rc.Y = intTop + (TextBox2.Location.Y * dblScaleH)
            ' TextBox2 to TextBox4 reuse TextBox1's X and differ only by their own Y.
            C1PdfDocument1.DrawString(TextBox2.Text, fnt12, Brushes.Black, rc, sf)
            'ComName
            rc.Y = intTop + (TextBox3.Location.Y * dblScaleH)
            C1PdfDocument1.DrawString(TextBox3.Text, fnt12, Brushes.Black, rc, sf)
            'ComAdd + Zip
            rc.Y = intTop + (TextBox4.Location.Y * dblScaleH)
            C1PdfDocument1.DrawString(TextBox4.Text, fnt12, Brushes.Black, rc, sf)

            'Employee SUI.
            Dim PageCount As Integer = 0 'one page have 20 Data.
            ' Rows on a page are spaced 22 units apart vertically from TextBox11 and TextBox13.
            ' The twentieth row on a page, at PageCount 19, sits 418 below the first.
            Dim c As Integer = 1
            Dim subIndex As Integer = 22
            'Print Detail Information
            For i As Integer = 0 To C1FlexGrid1.Rows.Count - 1
                ' The page break is checked before a row is drawn, so exactly 20 rows never adds
                ' an empty page. With 45 rows the pages hold 20, 20 and 5 rows.
                If PageCount = 20 Then
                    'Total
                    rc = New RectangleF(intLeft, intTop, 127, 25)
                    sf.Alignment = StringAlignment.Far
                    rc.Y = intTop + (TextBox9.Location.Y * dblScaleH)
                    rc.X = intLeft + (TextBox9.Location.X * dblScale)
                    ' Prints the page subtotal for the 20 rows just drawn. The $ removal covers
                    ' the case where FormatNumber's output contains one.
                    C1PdfDocument1.DrawString(FormatNumber(_Total, 2).ToString().Replace("$", ""), fnt12, Brushes.Black, rc, sf)     'Total Value
                    'One page have 20 Data. other page
                    C1PdfDocument1.NewPage()
                    ' Each new page gets the same background and the same header fields as the
                    ' first page.
                    C1PdfDocument1.DrawImage(imgBackground, C1PdfDocument1.PageRectangle)
                    'Quarter&Year.
                    rc = New RectangleF(intLeft, intTop, 1000, 25)
                    sf.LineAlignment = StringAlignment.Center
                    sf.Alignment = StringAlignment.Near
                    'SUI ID
                    rc.Y = intTop + (TextBox6.Location.Y * dblScaleH)
                    rc.X = intLeft + (TextBox6.Location.X * dblScale)
                    C1PdfDocument1.DrawString(TextBox6.Text, fnt12, Brushes.Black, rc, sf)    'State Tax Account Number
                    'Year
                    rc.Y = intTop + (TextBox7.Location.Y * dblScaleH)
                    C1PdfDocument1.DrawString(TextBox7.Text, fnt12, Brushes.Black, rc, sf)   'Year
                    'Quarter
                    rc.Y = intTop + (TextBox8.Location.Y * dblScaleH)
                    rc.X = intLeft + (TextBox8.Location.X * dblScale)
                    C1PdfDocument1.DrawString(TextBox8.Text, fnt12, Brushes.Black, rc, sf)   'Quarter
                    '#### Print Company Infomation
                    'REG
                    rc.Y = intTop + (TextBox1.Location.Y * dblScaleH)
                    rc.X = intLeft + (TextBox1.Location.X * dblScale)
                    C1PdfDocument1.DrawString(TextBox1.Text, fnt12, Brushes.Black, rc, sf)
                    'ComFEIN
                    rc.Y = intTop + (TextBox2.Location.Y * dblScaleH)
                    C1PdfDocument1.DrawString(TextBox2.Text, fnt12, Brushes.Black, rc, sf)
                    'ComName
                    rc.Y = intTop + (TextBox3.Location.Y * dblScaleH)
                    C1PdfDocument1.DrawString(TextBox3.Text, fnt12, Brushes.Black, rc, sf)
                    'ComAdd + Zip
                    rc.Y = intTop + (TextBox4.Location.Y * dblScaleH)
                    C1PdfDocument1.DrawString(TextBox4.Text, fnt12, Brushes.Black, rc, sf)

                    'Employee SUI.
                    PageCount = 0 'one page have 20 Data.
                    ' Restarts the row position and the page subtotal for the new page.
                    _Total = 0
                End If
                'Print Detail Information
                '---------------------------
                'The Employee ID  (Name + SSN(password))
                '----------------------------------------
                '
                rc = New RectangleF(intLeft, intTop, 1000, 25)
                sf.LineAlignment = StringAlignment.Center
                sf.Alignment = StringAlignment.Near
                'Employee ID, Last Name, SSN
                rc.Y = intTop + (TextBox11.Location.Y * dblScaleH) + (subIndex * PageCount)
                rc.X = intLeft + (TextBox11.Location.X * dblScale)
                ' Quote characters are removed from the name before drawing. The concatenation
                ' with "" turns an empty cell into an empty string.
                C1PdfDocument1.DrawString((C1FlexGrid1.Item(i, 1) & "").Replace("""", ""), fnt12, Brushes.Black, rc, sf)
                rc.X = intLeft + (TextBox12.Location.X * dblScale)
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 2).ToString(), fnt12, Brushes.Black, rc, sf)
                'Total
                rc = New RectangleF(intLeft, intTop, 127, 25)
                sf.Alignment = StringAlignment.Far
                ' The amount uses TextBox13's position, in a narrower right-aligned box, on the
                ' same row offset as the name.
                rc.Y = intTop + (TextBox13.Location.Y * dblScaleH) + (subIndex * PageCount)
                rc.X = intLeft + (TextBox13.Location.X * dblScale)
                C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1.Item(i, 3), 2).ToString().Replace("$", ""), fnt12, Brushes.Black, rc, sf)  'Total Value
                '
                _Total += C1FlexGrid1.Item(i, 3)

                ' Advances the row slot, and when it reaches 20 the next iteration starts a new
                ' page.
                PageCount += 1
            Next   'Print Detail Information
            'Total
            rc = New RectangleF(intLeft, intTop, 127, 25)
            sf.Alignment = StringAlignment.Far
            rc.Y = intTop + (TextBox9.Location.Y * dblScaleH)
            rc.X = intLeft + (TextBox9.Location.X * dblScale)
            ' The last page's subtotal is drawn here. With no grid rows, a single page is produced
            ' with 0.00.
            C1PdfDocument1.DrawString(FormatNumber(_Total, 2).ToString().Replace("$", ""), fnt12, Brushes.Black, rc, sf)     'Total Value
            'Last Line
            rc.Y = intTop + (TextBox10.Location.Y * dblScaleH)
            rc.X = intLeft + (TextBox10.Location.X * dblScale)
            ' The grand total comes from TextBox10's text and is drawn only on the last page. If
            ' that text is empty, FormatNumber throws and the message box below reports it.
            C1PdfDocument1.DrawString(FormatNumber(TextBox10.Text, 2).ToString().Replace("$", ""), fnt12, Brushes.Black, rc, sf)     'Total Value
            '
            IO.Directory.CreateDirectory(strPDFFilePath.Substring(0, strPDFFilePath.LastIndexOfAny({"\"c, "/"c})))
            C1PdfDocument1.Save(strPDFFilePath)
            '
            'Show Report on screen (Using Acrobate Reader)
            StartAndWaitProcess(strPDFFilePath)

        Catch ex As Exception
            ' The error text is shown with g_MSGText as the title, and the Finally block still
            ' runs.
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            If System.IO.File.Exists(strPDFFilePath) = True Then
                ' The file is removed after StartAndWaitProcess returns or after an error, so the
                ' PDF does not stay on disk between prints.
                My.Computer.FileSystem.DeleteFile(strPDFFilePath)
            End If
        End Try
    End Sub
End Class
