''' <summary>
''' Shows a quarterly state SUI report as a form and prints it to PDF. On load, RetrieveInfomation
''' fills the text boxes from company, preparer and state setup data. It also computes the quarter's
''' subject wages, excess wages, SUI tax, surcharge and their total, and counts employees for the
''' quarter and for each of its three months. PrintReport reads the text boxes back rather than the
''' computed values, so edits made on the form reach the printout. Each field is drawn on a PDF page
''' at its form position, scaled by fixed X and Y factors; the file is saved in the company folder,
''' opened, then deleted.
''' </summary>
Friend Class WA_5208A

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub WA_5208A_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The visual style is set before the data is loaded, so the form is styled before
        ' RetrieveInfomation fills its fields.
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()
    End Sub

    ''' <summary>
    ''' Fills every computed field once, at load time. Most monetary boxes are built from the same
    ''' two wage totals, so they stay consistent with each other. TextBox9, TextBox10 and TextBox11
    ''' are not set here; they print whatever the form holds.
    ''' </summary>
    Private Sub RetrieveInfomation()
        ' Filled by RetrieveCompanyInfomation and read by eNumCompanyInfoColumns keys.
        Dim aCompanyInfo As New Hashtable
        Dim dcmSubjectWagesWithCap As Decimal
        Dim dcmTotalSubjectWagesWithUSCap As Decimal

        Dim QuarterFirstDay As Date = GetDateForReport(TelmeTec._QuarterFirstDay)
        Dim QuarterLastDay As Date = GetDateForReport(TelmeTec._QuarterLastDay)

        Dim QuarterDelinquentDay As Date = GetDateForReport(TelmeTec._QuarterDelinquentDay)
        TextBox1.Text = Format(QuarterDelinquentDay, "MM/dd/yyyy")
        TextBox4.Text = Format(QuarterLastDay, "MM/dd/yyyy")

        Call RetrieveCompanyInfomation(aCompanyInfo)
        ' The business name is converted with ToString and every g_cTab is stripped before
        ' display. The address on the next line is assigned as it is.
        TextBox2.Text = aCompanyInfo(eNumCompanyInfoColumns.eBusinessName).ToString.Replace(AME_Constants.g_cTab, "")
        TextBox5.Text = aCompanyInfo(eNumCompanyInfoColumns.eAddress1)

        ' Two different ID types for the same state g_strState go to TextBox3 and TextBox6, each
        ' with g_cTab removed.
        TextBox3.Text = GetStateID(g_strState, PR_StateIDType._SWTID).Replace(AME_Constants.g_cTab, "")
        TextBox6.Text = GetStateID(g_strState, PR_StateIDType._SUIID).Replace(AME_Constants.g_cTab, "")

        Dim aPreparedInfo As New Hashtable
        Call RetrievePreparerInformation(aPreparedInfo)

        ' The preparer hashtable is read by the integer keys 0 and 3.
        TextBox7.Text = aPreparedInfo(0)
        TextBox8.Text = aPreparedInfo(3)

        ' The preparation date is always today's date, not a date within the quarter.
        TextBox12.Text = Format(Now, "MM/dd/yyyy")

        ' The taxable cap for g_Year and g_strState. It limits the capped wage totals below.
        Dim SUITaxableCapAmount As Decimal = GetStateSetupInfo(g_Year, g_strState, PR_State_Setup._SUI_TaxableCapAmount)

        ' FormatNumber returns a string rounded to three decimals, and the string is converted
        ' back to Decimal. A stored rate of 1.2345 becomes 1.235 before any tax is computed.
        Dim dcmSUITax As Decimal = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, PR_SUI_Tax._SUITaxRate), 3)
        Dim dcmSurcharge As Decimal = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, PR_SUI_Tax._SurchargeRate), 3)

        'Calculate the Employee Subject Wages
        'and Number of Employees

        TextBox26.Text = GetNumberOfEmployeesForWA(QuarterFirstDay, QuarterLastDay, True)
        ' Val gives 0 for empty or non-numeric text, so a quarter with no counted employees shows
        ' 0.00 without calling the wage function. This call passes True as its last argument,
        ' while the two calls below pass False.
        If Val(TextBox26.Text) > 0 Then
            TextBox13.Text = Get_WA_SubjestWagesForSUI(QuarterFirstDay, QuarterLastDay, SUITaxableCapAmount, , True)
        Else
            TextBox13.Text = "0.00"
        End If

        ' Called without the cap argument, so this total is not limited by SUITaxableCapAmount.
        ' The next call applies the cap. For example, a 50,000.00 total with 40,000.00 capped
        ' gives 10,000.00 in TextBox15 and 40,000.00 in TextBox16.
        dcmTotalSubjectWagesWithUSCap = Get_WA_SubjestWagesForSUI(QuarterFirstDay, QuarterLastDay, , , False)
        dcmSubjectWagesWithCap = Get_WA_SubjestWagesForSUI(QuarterFirstDay, QuarterLastDay, SUITaxableCapAmount, , False)
        TextBox14.Text = FormatNumber(dcmTotalSubjectWagesWithUSCap, 2)

        'deduction wages
        TextBox15.Text = FormatNumber(dcmTotalSubjectWagesWithUSCap - dcmSubjectWagesWithCap, 2)

        TextBox16.Text = FormatNumber(dcmSubjectWagesWithCap, 2)

        'SUI tax + surcharge
        TextBox17.Text = FormatNumber(((dcmSubjectWagesWithCap * dcmSUITax / 100)), 2)
        ' Both amounts are capped wages times a percentage rate. With 40,000.00 wages, a 1.500 tax
        ' rate and a 0.500 surcharge, this gives 600.00 and 200.00.
        TextBox18.Text = FormatNumber(((dcmSubjectWagesWithCap * dcmSurcharge / 100)), 2)

        ' The total adds the already rounded display strings of TextBox17 and TextBox18, not the
        ' unrounded products. It therefore always equals the sum of the two printed amounts, here
        ' 800.00.
        TextBox19.Text = FormatNumber(((Double.Parse((TextBox18.Text))) + (Double.Parse((TextBox17.Text)))), 2)

        'get report detail
        TextBox20.Text = "9/30/########"
        TextBox21.Text = "12/31/########"
        TextBox22.Text = "3/31/########"
        TextBox23.Text = "6/30/########"

        ' Both boxes are copied from TextBox19 only here, at load time.
        TextBox24.Text = TextBox19.Text
        TextBox25.Text = TextBox19.Text


        ' Builds three windows that start at QuarterFirstDay's month and use g_Year for the year.
        ' For a quarter starting in April, they run Apr 1–12, May 1–12 and Jun 1–12. Their counts
        ' fill TextBox27, TextBox28 and TextBox29 in that order.
        Dim iMonth As Integer = QuarterFirstDay.Month
        Dim dtmFirstDay As Date
        Dim dtmLastDay As Date
        For iCount As Integer = 0 To 2
            dtmFirstDay = New Date(g_Year, iMonth + iCount, 1)
            dtmLastDay = New Date(g_Year, iMonth + iCount, 12)
            Select Case iCount
                Case 0
                    TextBox27.Text = GetNumberOfEmployeesForWA(dtmFirstDay, dtmLastDay, False)
                Case 1
                    TextBox28.Text = GetNumberOfEmployeesForWA(dtmFirstDay, dtmLastDay, False)
                Case 2
                    TextBox29.Text = GetNumberOfEmployeesForWA(dtmFirstDay, dtmLastDay, False)
            End Select
        Next

        TextBox30.Text = FormatNumber(SUITaxableCapAmount, 2)
        ' The rate was kept to three decimals for the tax math but is shown with two. For example,
        ' 1.235 displays as 1.24%.
        TextBox31.Text = FormatNumber(dcmSUITax, 2) & "%"
        TextBox32.Text = FormatNumber(dcmSurcharge, 2) & "%"
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub
    ''' <summary>
    ''' Draws each text box's current text onto the PDF at its on-form position. Each position is
    ''' multiplied by XMutipleNumber and YMutipleNumber to map form coordinates onto the page.
    ''' Amounts are right-aligned in narrower boxes, and the PDF is saved, opened and removed.
    ''' </summary>
    Private Sub PrintReport()

        Dim textFont As New Font("Arial", 12)
        Dim textFont2 As New Font("Arial", 8)
        C1PictureBox1.Focus()
        ' Empties the document so a repeat print starts from a blank page instead of adding to the
        ' previous run's drawing.
        C1PdfDocument1.Clear()



        Dim strCompanyFolder As String
        Dim strPrintFile As String

        strCompanyFolder = g_strDatabasePath & g_strMyCompanyID & "\"
        ' The file is written under the current company's folder with a .pdf name. The Finally
        ' block removes it whether or not saving succeeded.
        strPrintFile = strCompanyFolder & "WA5208AReport.pdf"

        'The default location of the upper-left corner of the paper
        Dim x As Integer = 0
        Dim y As Integer = 0

        ' Every field's page position is its form Location times these factors. For example, a
        ' text box at X=200 lands at 146 on the page.
        Dim XMutipleNumber As Single = 0.73
        Dim YMutipleNumber As Single = 0.715

        Dim rc As RectangleF
        rc = C1PdfDocument1.PageRectangle

        Dim fmt As New StringFormat()

        Try
            fmt.LineAlignment = StringAlignment.Center
            fmt.Alignment = StringAlignment.Near

            ' A 25-unit-high band with centered line alignment places each string vertically
            ' around the scaled Y. The 1000 width keeps long left-aligned text from wrapping.
            rc = New RectangleF(x, y, 1000, 25)

            'Draw the Top Panel
            '----------------------------
            rc.X = x + TextBox1.Location.X * XMutipleNumber
            rc.Y = y + TextBox1.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(TextBox1.Text, textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox2.Location.X * XMutipleNumber
            rc.Y = y + TextBox2.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(TextBox2.Text, textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox3.Location.X * XMutipleNumber
            rc.Y = y + TextBox3.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(TextBox3.Text, textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox4.Location.X * XMutipleNumber
            rc.Y = y + TextBox4.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(TextBox4.Text, textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox5.Location.X * XMutipleNumber
            rc.Y = y + TextBox5.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(TextBox5.Text, textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox6.Location.X * XMutipleNumber
            rc.Y = y + TextBox6.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(TextBox6.Text, textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox7.Location.X * XMutipleNumber
            rc.Y = y + TextBox7.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(TextBox7.Text, textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox8.Location.X * XMutipleNumber
            rc.Y = y + TextBox8.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(TextBox8.Text, textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox9.Location.X * XMutipleNumber
            rc.Y = y + TextBox9.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(TextBox9.Text, textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox10.Location.X * XMutipleNumber
            rc.Y = y + TextBox10.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(TextBox10.Text, textFont, Brushes.Black, rc, fmt)

            rc.Y = y + TextBox11.Location.Y * YMutipleNumber
            rc.X = x + TextBox11.Location.X * XMutipleNumber
            C1PdfDocument1.DrawString(TextBox11.Text, textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox12.Location.X * XMutipleNumber
            rc.Y = y + TextBox12.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(TextBox12.Text, textFont, Brushes.Black, rc, fmt)


            ' A checked box prints an "X" at its own scaled position. An unchecked box prints
            ' nothing.
            If CheckBox1.Checked = True Then
                rc.X = x + CheckBox1.Location.X * XMutipleNumber
                rc.Y = y + CheckBox1.Location.Y * YMutipleNumber
                C1PdfDocument1.DrawString("X", textFont, Brushes.Black, rc, fmt)
            End If

            If CheckBox2.Checked = True Then
                rc.X = x + CheckBox2.Location.X * XMutipleNumber
                rc.Y = y + CheckBox2.Location.Y * YMutipleNumber
                ' This mark uses the smaller 8-point font, unlike CheckBox1's mark.
                C1PdfDocument1.DrawString("X", textFont2, Brushes.Black, rc, fmt)
            End If

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'print Textbox from top panel
            '-------------------------
            rc.X = x + TextBox26.Location.X * XMutipleNumber
            rc.Y = y + TextBox26.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(TextBox26.Text, textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox27.Location.X * XMutipleNumber
            rc.Y = y + TextBox27.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(TextBox27.Text, textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox28.Location.X * XMutipleNumber
            rc.Y = y + TextBox28.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(TextBox28.Text, textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox29.Location.X * XMutipleNumber
            rc.Y = y + TextBox29.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(TextBox29.Text, textFont, Brushes.Black, rc, fmt)
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            rc = New RectangleF(x, y, 145, 25)
            'print text right justify
            fmt.Alignment = StringAlignment.Far
            '----------------------------------
            rc.X = x + TextBox13.Location.X * XMutipleNumber
            ' From here on, each box is 145 wide with Far alignment. Each amount therefore ends
            ' 145 units right of its text box's scaled X, which lines up the right edges of the
            ' figures in a column.
            rc.Y = y + TextBox13.Location.Y * YMutipleNumber
            ' Every amount in this section is passed through UpdateStringField with _FormatTwo
            ' before drawing.
            C1PdfDocument1.DrawString(UpdateStringField(TextBox13.Text, AME_PrintFormatString._FormatTwo), textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox14.Location.X * XMutipleNumber
            rc.Y = y + TextBox14.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(UpdateStringField(TextBox14.Text, AME_PrintFormatString._FormatTwo), textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox15.Location.X * XMutipleNumber
            rc.Y = y + TextBox15.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(UpdateStringField(TextBox15.Text, AME_PrintFormatString._FormatTwo), textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox16.Location.X * XMutipleNumber
            rc.Y = y + TextBox16.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(UpdateStringField(TextBox16.Text, AME_PrintFormatString._FormatTwo), textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox17.Location.X * XMutipleNumber
            rc.Y = y + TextBox17.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(UpdateStringField(TextBox17.Text, AME_PrintFormatString._FormatTwo), textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox18.Location.X * XMutipleNumber
            rc.Y = y + TextBox18.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(UpdateStringField(TextBox18.Text, AME_PrintFormatString._FormatTwo), textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox19.Location.X * XMutipleNumber
            rc.Y = y + TextBox19.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(UpdateStringField(TextBox19.Text, AME_PrintFormatString._FormatTwo), textFont, Brushes.Black, rc, fmt)

            'report detail
            rc.X = x + TextBox20.Location.X * XMutipleNumber
            rc.Y = y + TextBox20.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(UpdateStringField(TextBox20.Text, AME_PrintFormatString._FormatTwo), textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox21.Location.X * XMutipleNumber
            rc.Y = y + TextBox21.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(UpdateStringField(TextBox21.Text, AME_PrintFormatString._FormatTwo), textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox22.Location.X * XMutipleNumber
            rc.Y = y + TextBox22.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(UpdateStringField(TextBox22.Text, AME_PrintFormatString._FormatTwo), textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox23.Location.X * XMutipleNumber
            rc.Y = y + TextBox23.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(UpdateStringField(TextBox23.Text, AME_PrintFormatString._FormatTwo), textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox24.Location.X * XMutipleNumber
            rc.Y = y + TextBox24.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(UpdateStringField(TextBox24.Text, AME_PrintFormatString._FormatTwo), textFont, Brushes.Black, rc, fmt)

            rc.X = x + TextBox25.Location.X * XMutipleNumber
            rc.Y = y + TextBox25.Location.Y * YMutipleNumber
            C1PdfDocument1.DrawString(UpdateStringField(TextBox25.Text, AME_PrintFormatString._FormatTwo), textFont, Brushes.Black, rc, fmt)

            ' The file must still exist when the open call after Save runs, because the Finally
            ' block deletes it as soon as that call returns.
            C1PdfDocument1.Save(strPrintFile)

            'Open the PDF file
            StartAndWaitProcess(strPrintFile)

        Catch ex As Exception
            ' Any exception from drawing, saving or opening ends up here. The user sees the
            ' message, and the Finally block still runs.
            MsgBox("Unable to write the copy." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The Exists check covers a failure before Save created the file, because
            ' My.Computer.FileSystem.DeleteFile throws on a missing file.
            If IO.File.Exists(strPrintFile) Then My.Computer.FileSystem.DeleteFile(strPrintFile)
            ' The string format and both fonts are GDI+ objects created in this method. They are
            ' released here on both the success path and the error path.
            fmt.Dispose()
            textFont.Dispose()
            textFont2.Dispose()
        End Try
    End Sub
End Class
