''' <summary>
''' Builds a quarterly per-employee report of gross pay and SUI amounts for the state in g_strState,
''' shows it on the form, and prints it as PDF pages. Both the Load handler and CheckBox2 call
''' RetrieveInfomation. It works out the quarter's first and last day from g_Year and g_Quarter,
''' fills the header text boxes, and then calls AddEmployeeSUIInfo. AddEmployeeSUIInfo queries the
''' check register and pay records, sums amounts per employee, writes one C1FlexGrid1 row per
''' qualifying employee (columns 1–4) and fills the grand totals. PrintReport reads only that grid
''' and the text boxes, so it depends on a completed retrieval, and it uses each text box's
''' on-screen position to place text on a background image.
''' </summary>
Class NV_NUCS_4073
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    Private Sub NV_NUCS_4073_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The visual style is set before the data is loaded, so the filled controls are drawn with
        ' the program-wide style.
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()
    End Sub
    Private Sub RetrieveInfomation()
        Dim _CompanyInfoys As Hashtable
        Dim _intQuarterFirstMonth As String
        Dim _datQuarterFirstDay, _datQuarterLastDay As DateTime
        Dim _strItem As String
        Dim _strState As String
        _strState = g_strState
        _CompanyInfoys = New Hashtable
        _strItem = g_Year
        _intQuarterFirstMonth = g_Quarter
        ' The quarter number gives the first month as 3*q-2: quarter 3 gives month 7, the first of
        ' July. A quarter outside 1–4 makes the DateTime constructor throw, and nothing in this
        ' method catches it.
        _datQuarterFirstDay = New DateTime(Val(_strItem), 3 * Val(_intQuarterFirstMonth) - 2, 1)
        ' Adding 2 to the first month never exceeds 12 for quarters 1–4. Quarter 4 starts in month
        ' 10, so this is the first of December.
        Dim _datMid As DateTime = New DateTime(_datQuarterFirstDay.Year, _datQuarterFirstDay.Month + 2, 1)
        ' One month on from the first day of the quarter's last month, minus one day, is that
        ' month's last day. For quarter 4 this is the first of January of the next year minus one
        ' day, which is December 31.
        _datQuarterLastDay = _datMid.AddMonths(1).AddDays(-1)
        ' RetrieveCompanyInfomation fills the hashtable. This form reads keys 1 and 3 to 7. A
        ' missing key yields Nothing, which shows as empty text.
        RetrieveCompanyInfomation(_CompanyInfoys)
        ' The header shows the state's SUI-type ID, while AddEmployeeSUIInfo filters records by
        ' GetStateCode of the same global.
        TextBox1.Text = GetStateID(_strState, PR_StateIDType._SUIID)
        TextBox6.Text = _datQuarterLastDay.ToShortDateString
        ' The form shows "1" here. PrintReport ignores this text and prints its own page counter,
        ' which starts at 2.
        TextBox7.Text = "1"
        TextBox2.Text = _CompanyInfoys(1)
        TextBox3.Text = _CompanyInfoys(3)
        TextBox4.Text = _CompanyInfoys(4)
        ' Keys 5, 6 and 7 are joined with comma separators into one line.
        TextBox5.Text = _CompanyInfoys(5) & ", " & _CompanyInfoys(6) & ", " & _CompanyInfoys(7)
        AddEmployeeSUIInfo(_datQuarterFirstDay, _datQuarterLastDay)
    End Sub
    Private Sub AddEmployeeSUIInfo(ByVal datQuarterFirstDay As DateTime, ByVal datQuarterLastDay As DateTime)
        Dim _strState As String
        _strState = GetStateCode(g_strState)
        ' The grid is emptied and cut to zero rows, so a reload after a CheckBox2 toggle starts
        ' fresh. Data rows begin at index 0, which is where PrintReport starts reading.
        C1FlexGrid1.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        C1FlexGrid1.Rows.Count = 0
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' The data is only read here, so LINQ to SQL change tracking is turned off.
        db.ObjectTrackingEnabled = False
        Dim _SUIItemsys As Object
        _SUIItemsys = Nothing
        Dim _EmployeeItemsys As Object
        _EmployeeItemsys = Nothing
        Dim _SUIEmpItems As Object
        Dim _blnAll As Boolean
        _blnAll = Me.CheckBox2.Checked
        Try
            Dim _lngEmployeeID As Long
            ' Lists employees that have the SUI flag and are not of type 1099. Only these can get
            ' a grid row.
            Dim _EmployeeItems = (From _employeeinfo In db.PR_EmployeeInfo Where _employeeinfo.SUI AndAlso _employeeinfo.EmpType <> PR_EmployeeType._1099 Select New With {.id = _employeeinfo.Id, .EmployeeFName = _employeeinfo.FName, .EmployeeLName = _employeeinfo.LName, .EmployeeMInitial = _employeeinfo.MInitial, .Temp = _employeeinfo.SSN}).ToList
            ' Pay-type lines (PayType true) on check-type-2 checks dated within the quarter whose
            ' SUICode matches the state code, joined to PR_PayType for its SUI flag.
            Dim _SUIItems = (From p In db.PR_PayInformation Join pt In db.PR_PayType On p.IdDescription Equals pt.IdDescription Where (CDate(p.Main_CheckRegister.CheckDate) >= datQuarterFirstDay And CDate(p.Main_CheckRegister.CheckDate) <= datQuarterLastDay AndAlso p.Main_CheckRegister.CheckType.Equals(2)) And p.SUICode = _strState And p.PayType And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 Select empID = p.Main_CheckRegister.IdEmployee, p.Main_CheckRegister.CheckDate, p.PostID, p.SUICode, pt.SUI, p.PayType, p.TaxMethod, p.TotalAmount, p.IdDescription, EmployeeSUI = p.Main_CheckRegister.PR_EmployeeInfo.SUI).ToList
            ' Pre-tax deduction lines (PayType False) with the same date and check-type filter.
            ' These match on either SUICode or StateOtherCode and take the SUI flag from
            ' PR_PreTaxDeduction.
            Dim _SUIPreTaxItems = (From p In db.PR_PayInformation Join pt In db.PR_PreTaxDeduction On p.IdDescription Equals pt.IdDescription Where (CDate(p.Main_CheckRegister.CheckDate) >= datQuarterFirstDay And CDate(p.Main_CheckRegister.CheckDate) <= datQuarterLastDay AndAlso p.Main_CheckRegister.CheckType.Equals(2)) And (p.SUICode = _strState Or p.StateOtherCode = _strState) And p.PayType = False And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 Select empID = p.Main_CheckRegister.IdEmployee, p.Main_CheckRegister.CheckDate, p.PostID, p.SUICode, pt.SUI, p.PayType, p.TaxMethod, p.TotalAmount, p.IdDescription, EmployeeSUI = p.Main_CheckRegister.PR_EmployeeInfo.SUI).ToList
            ' The distinct employee IDs that have a check-type-2 check in the quarter drive the
            ' outer loop, in whatever order the query returns them.
            Dim _SUIItems22 = (From _prrd In db.Main_CheckRegister Where (CDate(_prrd.CheckDate) >= datQuarterFirstDay And CDate(_prrd.CheckDate) <= datQuarterLastDay AndAlso _prrd.CheckType.Equals(2)) And _prrd.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 Select _prrd.IdEmployee Distinct).ToList
            Dim _GrossPay, _SUI, _TotalGrpPay, _TotalSUI As Decimal
            Dim _intCount As Integer
            Dim _strSubTotalPayRate As String = String.Empty
            Dim _strSeqCustomerPONum As String = String.Empty
            Dim _objSecurityManager As New WELSANOR.MainSecurityManager
            For _intI As Integer = 0 To _SUIItems22.Count - 1
                _lngEmployeeID = _SUIItems22(_intI)
                ' This returns no rows for an employee without the SUI flag or of type 1099, so
                ' such an employee is skipped without a row.
                _SUIItemsys = (From se In _EmployeeItems Where se.id.Equals(_lngEmployeeID)).ToList
                For _objJ As Object = 0 To _SUIItemsys.Count - 1
                    Dim _lngCurrentID As Long
                    _strSubTotalPayRate = _SUIItemsys(_objJ).EmployeeLName & vbTab & _SUIItemsys(_objJ).EmployeeFName & " " & _SUIItemsys(_objJ).EmployeeMInitial & ""
                    _strSeqCustomerPONum = _SUIItemsys(_objJ).Temp & ""
                    ' Both sums restart for each employee. Only _TotalGrpPay and _TotalSUI carry
                    ' across employees.
                    _SUI = 0
                    _GrossPay = 0
                    _lngCurrentID = _SUIItems22(_intI)
                    If _SUIPreTaxItems.Count = 0 Then
                        _SUIEmpItems = _SUIItems.Where(Function(se) se.empID.Equals(_lngEmployeeID)).ToList
                    Else
                        ' Both queries select the same fields in the same order, so their rows
                        ' share one anonymous type, which Concat needs. The pre-tax list holds
                        ' every employee, hence the second filter on the current ID.
                        _SUIEmpItems = _SUIItems.Where(Function(se) se.empID.Equals(_lngEmployeeID)).Concat(_SUIPreTaxItems).OrderBy(Function(se) se.CheckDate).Where(Function(se) se.empID.Equals(_lngCurrentID)).ToList
                    End If
                    For _objK As Object = 0 To _SUIEmpItems.Count - 1
                        ' A row adds to a sum only when its SUICode is the state code. Pre-tax
                        ' rows that matched only through StateOtherCode are fetched but add
                        ' nothing.
                        If _SUIEmpItems(_objK).SUICode = _strState Then
                            If _SUIEmpItems(_objK).PayType Then
                                If _SUIEmpItems(_objK).IdDescription > 4 AndAlso _SUIEmpItems(_objK).IdDescription < 7 Then
                                    _GrossPay += _SUIEmpItems(_objK).TotalAmount
                                End If
                                If _SUIEmpItems(_objK).SUICode = _strState AndAlso _SUIEmpItems(_objK).EmployeeSUI AndAlso _SUIEmpItems(_objK).SUI Then
                                    _SUI += _SUIEmpItems(_objK).TotalAmount
                                End If
                            Else
                                If _SUIEmpItems(_objK).PostID = 2 Then
                                    If _SUIEmpItems(_objK).SUICode = _strState AndAlso _SUIEmpItems(_objK).EmployeeSUI AndAlso Not _SUIEmpItems(_objK).PayType Then
                                        _SUI += _SUIEmpItems(_objK).TotalAmount
                                    End If
                                Else
                                    If _SUIEmpItems(_objK).SUICode = _strState AndAlso _SUIEmpItems(_objK).EmployeeSUI AndAlso _SUIEmpItems(_objK).SUI Then
                                        _SUI += _SUIEmpItems(_objK).TotalAmount
                                    End If
                                End If
                            End If
                        End If
                    Next
                    ' An employee whose sums are both zero or negative gets no row and is not
                    ' counted in _intCount.
                    If _SUI > 0 Or _GrossPay > 0 Then
                        _intCount += 1
                        ' With CheckBox2 clear, every counted employee gets a row. With it
                        ' checked, only the seventh counted employee and later ones do. For
                        ' example, 10 counted employees give rows for the 7th to 10th, which is 4
                        ' rows.
                        If Not _blnAll Or (_blnAll And _intCount >= 7) Then
                            C1FlexGrid1.Rows.Add()
                            If _strSeqCustomerPONum.Length > 0 Then
                                ' Column 1 gets the decrypted stored SSN value. It stays empty
                                ' when nothing is stored.
                                C1FlexGrid1.Item(C1FlexGrid1.Rows.Count - 1, 1) = _objSecurityManager.StringDecrypt(_strSeqCustomerPONum, g_MSGText)
                            End If
                            C1FlexGrid1.Item(C1FlexGrid1.Rows.Count - 1, 2) = _strSubTotalPayRate
                            C1FlexGrid1.Item(C1FlexGrid1.Rows.Count - 1, 3) = _GrossPay
                            C1FlexGrid1.Item(C1FlexGrid1.Rows.Count - 1, 4) = _SUI
                            ' The grand totals add only employees that were given a grid row, so
                            ' skipped employees do not count.
                            _TotalGrpPay += _GrossPay
                            _TotalSUI += _SUI
                        End If
                    End If
                Next
            Next
            ' FormatNumber with 2 decimals shows the totals with group separators, such as
            ' 1,234.50.
            TextBox13.Text = FormatNumber(_TotalGrpPay, 2)
            TextBox12.Text = FormatNumber(_TotalSUI, 2)
        Catch ex As Exception
            ' On any failure a message appears. Rows already added stay in the grid, and the total
            ' boxes keep their earlier text.
            MsgBox("Error:" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub
    Private Sub PrintReport()
        Dim _objLargeFont As Font = New Font("Arial", 11)
        Dim _objSmallFont As Font = New Font("Arial", 9)
        Dim _strFile As String
        Dim _strCurrentFile As String
        C1PdfDocument1.Clear()
        ' The PDF is written into the database folder and named after the company ID.
        _strFile = g_strDatabasePath & g_strMyCompanyID & ".PDF"
        _strCurrentFile = _strFile & ""
        Me.C1PictureBox1.Focus()
        Dim startX As Integer = 0
        Dim startY As Integer = 0
        Dim _intMilepage As Integer = 2
        ' These ratios scale form pixel positions to PDF page coordinates. A box at form X 400
        ' prints at X 290.
        Dim _sngRatioW As Single = 0.725
        Dim _sngRatioH As Single = 0.715
        Dim _recNext As RectangleF = C1PdfDocument1.PageRectangle
        Dim _strFormat As New StringFormat
        Dim _imgBmp As Image = Nothing
        Try
            _imgBmp = My.Resources.NV_nucs_4073
            ' The form image is drawn first, over the whole page, so the text drawn later lies on
            ' top of it.
            C1PdfDocument1.DrawImage(_imgBmp, C1PdfDocument1.PageRectangle)
            _strFormat.LineAlignment = StringAlignment.Center
            _strFormat.Alignment = StringAlignment.Near
            _recNext = New RectangleF(startX, startY, 1000, 25)
            _recNext.Y = startY + (TextBox1.Location.Y * _sngRatioH)
            _recNext.X = startX + (TextBox1.Location.X * _sngRatioW)
            C1PdfDocument1.DrawString(TextBox1.Text, _objLargeFont, Brushes.Black, _recNext, _strFormat)
            ' TextBox3, TextBox4 and TextBox5 reuse TextBox2's X, and only their Y changes.
            _recNext.X = startX + (TextBox2.Location.X * _sngRatioW)
            _recNext.Y = startY + (TextBox2.Location.Y * _sngRatioH)
            C1PdfDocument1.DrawString(TextBox2.Text, _objLargeFont, Brushes.Black, _recNext, _strFormat)
            _recNext.Y = startY + (TextBox3.Location.Y * _sngRatioH)
            C1PdfDocument1.DrawString(TextBox3.Text, _objLargeFont, Brushes.Black, _recNext, _strFormat)
            _recNext.Y = startY + (TextBox4.Location.Y * _sngRatioH)
            C1PdfDocument1.DrawString(TextBox4.Text, _objLargeFont, Brushes.Black, _recNext, _strFormat)
            _recNext.Y = startY + (TextBox5.Location.Y * _sngRatioH)
            C1PdfDocument1.DrawString(TextBox5.Text, _objLargeFont, Brushes.Black, _recNext, _strFormat)
            _recNext.X = startX + (TextBox6.Location.X * _sngRatioW)
            _recNext.Y = startY + (TextBox6.Location.Y * _sngRatioH)
            C1PdfDocument1.DrawString(TextBox6.Text, _objLargeFont, Brushes.Black, _recNext, _strFormat)
            ' Only X changes, so the page number prints on TextBox6's line at TextBox7's column.
            _recNext.X = startX + (TextBox7.Location.X * _sngRatioW)
            C1PdfDocument1.DrawString(_intMilepage.ToString, _objLargeFont, Brushes.Black, _recNext, _strFormat)
            Dim _sngUnitRate, _sngUnitAmt As Decimal
            _sngUnitRate = 0
            _sngUnitAmt = 0
            Dim _intCou, _intSta, _intOff As Integer
            _intCou = 0
            _intSta = 1
            _intOff = 26
            For _intI2 = 0 To C1FlexGrid1.Rows.Count - 1
                ' This check runs before a row is drawn, so a 21st row opens a new page. Exactly
                ' 20 rows make no extra page. For example, 45 rows give pages numbered 2, 3 and 4
                ' with 20, 20 and 5 rows.
                If _intCou = 20 Then
                    _recNext = New RectangleF(startX, startY, 70, 25)
                    _strFormat.Alignment = StringAlignment.Far
                    _recNext.Y = startY + (TextBox13.Location.Y * _sngRatioH)
                    _recNext.X = startX + (TextBox13.Location.X * _sngRatioW)
                    ' The page totals use the per-page sums, not the grand totals. Replace strips
                    ' group separators, so 1,234.50 prints as 1234.50.
                    C1PdfDocument1.DrawString(FormatNumber(_sngUnitRate, 2).ToString.Replace(",", ""), _objLargeFont, Brushes.Black, _recNext, _strFormat)
                    _recNext = New RectangleF(startX, startY, 90, 25)
                    _strFormat.Alignment = StringAlignment.Far
                    _recNext.Y = startY + (TextBox12.Location.Y * _sngRatioH)
                    _recNext.X = startX + (TextBox12.Location.X * _sngRatioW)
                    C1PdfDocument1.DrawString(FormatNumber(_sngUnitAmt, 2).ToString.Replace(",", ""), _objLargeFont, Brushes.Black, _recNext, _strFormat)
                    _intMilepage = _intMilepage + 1
                    C1PdfDocument1.NewPage()
                    ' Each new page redraws the background and every header field, with the page
                    ' number raised by one.
                    C1PdfDocument1.DrawImage(_imgBmp, C1PdfDocument1.PageRectangle)
                    _recNext = New RectangleF(startX, startY, 1000, 25)
                    _strFormat.LineAlignment = StringAlignment.Center
                    _strFormat.Alignment = StringAlignment.Near
                    _recNext.Y = startY + (TextBox1.Location.Y * _sngRatioH)
                    _recNext.X = startX + (TextBox1.Location.X * _sngRatioW)
                    C1PdfDocument1.DrawString(TextBox1.Text, _objLargeFont, Brushes.Black, _recNext, _strFormat)
                    _recNext.Y = startY + (TextBox2.Location.Y * _sngRatioH)
                    C1PdfDocument1.DrawString(TextBox2.Text, _objLargeFont, Brushes.Black, _recNext, _strFormat)
                    _recNext.Y = startY + (TextBox3.Location.Y * _sngRatioH)
                    C1PdfDocument1.DrawString(TextBox3.Text, _objLargeFont, Brushes.Black, _recNext, _strFormat)
                    _recNext.Y = startY + (TextBox4.Location.Y * _sngRatioH)
                    C1PdfDocument1.DrawString(TextBox4.Text, _objLargeFont, Brushes.Black, _recNext, _strFormat)
                    _recNext.Y = startY + (TextBox5.Location.Y * _sngRatioH)
                    C1PdfDocument1.DrawString(TextBox5.Text, _objLargeFont, Brushes.Black, _recNext, _strFormat)
                    _recNext.X = startX + (TextBox6.Location.X * _sngRatioW)
                    _recNext.Y = startY + (TextBox6.Location.Y * _sngRatioH)
                    C1PdfDocument1.DrawString(TextBox6.Text, _objLargeFont, Brushes.Black, _recNext, _strFormat)
                    _recNext.X = startX + (TextBox7.Location.X * _sngRatioW)
                    C1PdfDocument1.DrawString(_intMilepage.ToString, _objLargeFont, Brushes.Black, _recNext, _strFormat)
                    ' The row slot and the page sums restart, so each page's totals cover only its
                    ' own rows.
                    _intCou = 0
                    _sngUnitRate = 0
                    _sngUnitAmt = 0
                End If
                ' The format is reset to near alignment because the amount cells before it leave
                ' the format right-aligned (Far).
                _recNext = New RectangleF(startX, startY, 1000, 25)
                _strFormat.LineAlignment = StringAlignment.Center
                _strFormat.Alignment = StringAlignment.Near
                ' Each row sits 26 units below the one before, starting at TextBox8's scaled Y.
                ' The 20th row on a page is at offset 494.
                _recNext.Y = startY + (TextBox8.Location.Y * _sngRatioH) + (_intOff * _intCou)
                _recNext.X = startX + (TextBox8.Location.X * _sngRatioW)
                ' Appending "" prints an empty SSN cell as blank text.
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(_intI2, 1) & "", _objLargeFont, Brushes.Black, _recNext, _strFormat)
                _recNext.X = startX + (TextBox9.Location.X * _sngRatioW)
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(_intI2, 2).ToString, _objLargeFont, Brushes.Black, _recNext, _strFormat)
                _recNext = New RectangleF(startX, startY, 70, 25)
                _strFormat.Alignment = StringAlignment.Far
                _recNext.Y = startY + (TextBox10.Location.Y * _sngRatioH) + (_intOff * _intCou)
                _recNext.X = startX + (TextBox10.Location.X * _sngRatioW)
                C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1.Item(_intI2, 3), 2).ToString.Replace(",", ""), _objLargeFont, Brushes.Black, _recNext, _strFormat)
                _sngUnitRate = _sngUnitRate + C1FlexGrid1.Item(_intI2, 3)
                _recNext = New RectangleF(startX, startY, 90, 25)
                _strFormat.Alignment = StringAlignment.Far
                _recNext.Y = startY + (TextBox11.Location.Y * _sngRatioH) + (_intOff * _intCou)
                _recNext.X = startX + (TextBox11.Location.X * _sngRatioW)
                C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1.Item(_intI2, 4), 2).ToString.Replace(",", ""), _objLargeFont, Brushes.Black, _recNext, _strFormat)
                _sngUnitAmt = _sngUnitAmt + C1FlexGrid1.Item(_intI2, 4)
                _intCou = _intCou + 1
            Next
            ' The last page's totals are drawn after the loop. With an empty grid they print as
            ' 0.00 on page 2.
            _recNext = New RectangleF(startX, startY, 70, 25)
            _strFormat.Alignment = StringAlignment.Far
            _recNext.Y = startY + (TextBox13.Location.Y * _sngRatioH)
            _recNext.X = startX + (TextBox13.Location.X * _sngRatioW)
            C1PdfDocument1.DrawString(FormatNumber(_sngUnitRate, 2).ToString.Replace(",", ""), _objLargeFont, Brushes.Black, _recNext, _strFormat)
            _recNext = New RectangleF(startX, startY, 90, 25)
            _strFormat.Alignment = StringAlignment.Far
            _recNext.Y = startY + (TextBox12.Location.Y * _sngRatioH)
            _recNext.X = startX + (TextBox12.Location.X * _sngRatioW)
            C1PdfDocument1.DrawString(FormatNumber(_sngUnitAmt, 2).ToString.Replace(",", ""), _objLargeFont, Brushes.Black, _recNext, _strFormat)
            ' The PDF is saved, then handed to StartAndWaitProcess. The Finally block deletes it
            ' after that call returns.
            C1PdfDocument1.Save(_strCurrentFile)
            StartAndWaitProcess(_strCurrentFile)
        Catch ex As Exception
            MsgBox("Error:" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Exit Sub
        Finally
            ' Finally runs even after the Exit Sub in Catch, so the image is always released and
            ' any saved file is removed.
            If _imgBmp IsNot Nothing Then _imgBmp.Dispose()
            If (System.IO.File.Exists(_strCurrentFile)) Then
                My.Computer.FileSystem.DeleteFile(_strCurrentFile)
            End If
        End Try
    End Sub
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Toggling the checkbox runs the full retrieval again, including the header and company
        ' fields, not just the grid.
        RetrieveInfomation()
    End Sub
End Class
