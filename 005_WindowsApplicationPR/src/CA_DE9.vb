' Fills a payroll tax return form with company, preparer, state tax-rate and quarterly wage data,
' derives the tax lines from those values, and renders them onto a background image in a C1Pdf
' document for printing. Loading the form runs RetrieveInfomation, which first loads the rate and
' limit fields through RetrieveStateTaxesInformation and then fills every text box. ActPrint_Click
' reads only those text boxes and check boxes, so it shows whatever the user has edited since
' load. After printing, and only when a customer module flag is set, CreateDE9InformationFile
' writes the same box values to an XML file.
Imports C1.C1Pdf

Friend Class CA_DE9
    '***************************************************************************************
    'Name:  CA_DE9
    'Description: CA_DE9 form
    '             (1) Input State field information
    '             (2) Retrieve Company information into controls
    '             (3) Retrieve Preparer field information into controls
    '             (4) Retrieve Last Quarter's Date Range
    '             (5) Retrieve State payroll and wages information into controls
    '             (6) Print CA DE9 form
    'Version  :  2013.1
    '****************************************************************************************
    '********************************************
    'Variables for Main
    Private m_txtState As String = gc_scrCAName
    ''' <summary>
    ''' These five values are the state rates, which are later divided by 100 and so are treated as
    ''' percentages, and the wage limits for m_txtState; each stays 0 until
    ''' RetrieveStateTaxesInformation fills it, which RetrieveInfomation does before any of them is
    ''' displayed or used.
    ''' </summary>
    Dim dblSUIRate As Decimal = 0.0
    Dim dblSDIRate As Decimal = 0.0
    Dim dblETTRate As Decimal = 0.0
    Dim dblLimitSUI As Decimal = 0.0
    Dim dblLimitSDI As Decimal = 0.0
    '********************************************
    'Name:  RetrieveInfomation
    'Purpose: Retrieve Company and Preparer information
    'Called by: This form load

    Private Sub RetrieveInfomation()
        ' RetrieveCompanyInfomation fills this table under integer keys 0 to 7, and the boxes
        ' below read those keys by position.
        Dim hshCompInfo As New Hashtable
        Dim dateStart As Date
        Dim dateEnd As Date
        Dim dateDue As Date
        Dim dateDelinquent As Date

        'Retrieve Company information into controls
        RetrieveCompanyInfomation(hshCompInfo)

        ' Key 0 goes to the payroll info box; keys 1 to 4 are the company lines printed one under
        ' another.
        TextBox1.Text = hshCompInfo(0)
        TextBox10.Text = hshCompInfo.Item(1)
        TextBox11.Text = hshCompInfo.Item(2)
        TextBox12.Text = hshCompInfo.Item(3)
        TextBox13.Text = hshCompInfo.Item(4)
        'Combine the City State and Zip from the table.
        TextBox27.Text = hshCompInfo.Item(5) & ", " & hshCompInfo.Item(6) & " " & hshCompInfo.Item(7)
        '18
        TextBox24.Text = GetStateID(m_txtState, PR_StateIDType._SWTID)

        'Retrieve Last Quarter's Date Range

        dateStart = GetDateForReport(TelmeTec._QuarterFirstDay)
        ' The quarter's start and end bound the wage and withholding queries further down, and the
        ' due and delinquent dates are only displayed.
        dateEnd = GetDateForReport(TelmeTec._QuarterLastDay)
        ' Moves the end forward 23 hours 59 minutes, so a date at midnight becomes 23:59 of the
        ' same day and the queried range covers the whole last day of the quarter.
        dateEnd = dateEnd.AddHours(23)
        dateEnd = dateEnd.AddMinutes(59)
        dateDue = GetDateForReport(TelmeTec._QuarterDueDay)
        dateDelinquent = GetDateForReport(TelmeTec._QuarterDelinquentDay)

        'Retrieve State Payroll Tax Rates into controls
        RetrieveStateTaxesInformation(g_Year.ToString)
        ' Keeps the digits after the first two, so a year of 2013 shows as "13"; the year must
        ' have at least two characters or Substring throws.
        TextBox32.Text = g_Year.ToString.Substring(2)


        TextBox33.Text = g_Quarter.ToString

        ' The end, due and delinquent dates are printed from these boxes, so their text format is
        ' what appears on the PDF.
        TextBox25.Text = Format(dateEnd, gc_FormatDate)
        TextBox26.Text = Format(dateDue, gc_FormatDate)
        TextBox30.Text = Format(dateDelinquent, gc_FormatDate)

        '16 SUI contribution rate
        TextBox16.Text = FormatNumber(dblSUIRate, 2)
        '17 ETT rate
        TextBox17.Text = FormatNumber(dblETTRate, 2)
        '18 SDI
        TextBox18.Text = FormatNumber(dblSDIRate, 2)
        '15 CURRENT LIMIT UI/SUI
        TextBox28.Text = FormatNumber(dblLimitSUI, 2)
        '16 CURRENT LIMIT SDI
        TextBox29.Text = FormatNumber(dblLimitSDI, 2)

        'Retrieve Preparer information into controls
        Dim hshPreparer As New Hashtable
        ' Only keys 14 and 16 of the preparer table are used here.
        RetrievePreparerInformation(hshPreparer)

        '32 title
        TextBox21.Text = hshPreparer(14)

        '33 Phone number
        TextBox22.Text = hshPreparer(16)


        'Retrieve State payroll and wages information into controls

        Dim hshWagesInfo As New Hashtable
        ' The wage totals come back in hshWagesInfo under keys 0, 1 and 2, computed for the
        ' quarter's range and the state's two wage limits.
        Calculate_CA_TaxInfo(dateStart, dateEnd, m_txtState, CSng(dblLimitSUI), CSng(dblLimitSDI), hshWagesInfo)

        If hshWagesInfo(0) >= hshWagesInfo(2) Then
            TextBox4.Text = FormatNumber(hshWagesInfo(0), 2)
        Else
            TextBox4.Text = FormatNumber(hshWagesInfo(2), 2)
        End If

        ' Key 1 is the wage amount subject to the SUI and ETT rates; the taxes below are computed
        ' from this box's rounded text, not from the raw value.
        TextBox19.Text = FormatNumber(hshWagesInfo(1), 2)

        '14b CURRENT RATE Compute: <12>*<13><Line14b> / 100 
        '19 TOTAL EMPLOYEE SUI/Ee TAX
        TextBox5.Text = FormatNumber((Double.Parse(TextBox19.Text) * CDbl(dblSUIRate)) / 100, 2)
        ' Each tax is wages times rate divided by 100. For example, 10,000.00 at an ETT rate of
        ' 0.10 gives 10.00, and at an SUI rate of 3.40 gives 340.00. Double.Parse accepts the
        ' thousands separators added by FormatNumber.
        TextBox6.Text = FormatNumber((Double.Parse(TextBox19.Text) * CDbl(dblETTRate)) / 100, 2)

        '15 TOTAL WAGES FOR EMPLOYEE SDI
        TextBox20.Text = FormatNumber(hshWagesInfo(2), 2)

        '16 CURRENT SDI RATE COMPUTE: <15>*<16>
        TextBox7.Text = FormatNumber((Double.Parse(TextBox20.Text) * CDbl(dblSDIRate)) / 100, 2)

        '17 STATE INCOME TAX WITHHELD
        Dim dblTax As Decimal
        ' State income tax withheld is summed separately for the same start and end range and the
        ' state withholding deduction type.
        dblTax = GetTotalWithheldAmountForDE9(dateStart, dateEnd, PR_DeductionDefault._StateWT)
        TextBox8.Text = FormatNumber(dblTax, 2)

        'TOTAL TAX COMPUTE: <14d>+<15>+<16>+<17> Ees
        TextBox9.Text = FormatNumber((Double.Parse(TextBox5.Text) + Double.Parse(TextBox6.Text) + Double.Parse(TextBox7.Text) + Double.Parse(TextBox8.Text)), 2)

        '18 TOTAL TAX DEPOSITED FOR QUARTER
        TextBox14.Text = FormatNumber(GetPaymentsAmountForDE9(g_Year, g_Quarter), 2)

        '19 PENALTY AND INTEREST PENALTY AND INTEREST PAID WITH FORM   - Not included right now

        '20 TOTAL AMOUNT DUE COMPUTE: <18> + 13 - <19> Enter only if due.
        TextBox15.Text = FormatNumber(Double.Parse(TextBox9.Text) - Double.Parse(TextBox14.Text), 2)

        'TextBox23
        TextBox23.Text = FormatDateTime(Now, DateFormat.ShortDate)

    End Sub

    '******************************************************************
    'Name:  ActCancel_Click
    'Purpose:  Enable User to Clik "Cancel" Button
    '          to Cancel Current Form
    'Called by: User
    '******************************************************************
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        ' Closing the form discards all computed values; nothing is saved from this form except by
        ' printing or creating the XML file.
        Me.Close()

    End Sub

    '******************************************************************
    'Name:  CA_DE9_Load
    'Purpose:  Call "RetrieveInfomation" Procedure
    'Called by: Main Form
    '******************************************************************
    Private Sub CA_DE9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The visual style is applied before RetrieveInfomation fills the controls.
        Me.VisualStyle = g_ProgramVisualStyle
        ' fill the data into the form

        RetrieveInfomation()

    End Sub

    '******************************************************************
    'Name:  RetrieveStateTaxesInformation
    'Purpose: retrieve Payroll Tax Input data, Maximum Limits Amount Data and display them
    '******************************************************************

    Private Sub RetrieveStateTaxesInformation(ByVal strYear As String)
        'Retrieve State Payroll Tax Rates into controls

        dblSUIRate = GetStateTaxesInfo(m_txtState, strYear, PR_Payroll_Taxes_Info_Index._SWUITax)
        ' Each call fetches one value for the same state and year, chosen by the index constant;
        ' the SDI rate and limit come from the _SWHTax entries.
        dblETTRate = GetStateTaxesInfo(m_txtState, strYear, PR_Payroll_Taxes_Info_Index._SETTTax)
        dblSDIRate = GetStateTaxesInfo(m_txtState, strYear, PR_Payroll_Taxes_Info_Index._SWHTax)
        dblLimitSUI = GetStateTaxesInfo(m_txtState, strYear, PR_Payroll_Taxes_Info_Index._SWUITaxCap)
        dblLimitSDI = GetStateTaxesInfo(m_txtState, strYear, PR_Payroll_Taxes_Info_Index._SWHTaxCap)

    End Sub

    '******************************************************************
    'Name:  ActPrint_Click
    'Purpose:  Print DE9 form
    '******************************************************************

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Dim strPicName As String = "WindowsApplication_PR.de9.png"
        Dim fontPrint As New Font(gc_PrintFont_Main, 11)
        Dim fontCheck As New Font(gc_PrintFont_Main, 9)
        ' Mid is 1-based, so this tests the 13th character of the module string; a shorter string
        ' yields an empty string and therefore False.
        Dim isSection2 As Boolean = IIf(Mid(g_strCustomerModules, 13, 1) = "Y", True, False)

        ' Clears any content left from an earlier print, so each print starts from a blank page.
        C1PdfDocument1.Clear()

        Dim strSourceClm7DB As String
        Dim strCopyClm7DB As String

        ' The temporary PDF is written next to the company database, with "c" appended to that
        ' file's path, and is deleted in the Finally block.
        strSourceClm7DB = g_strDatabasePath & g_strMyCompanyID & gc_DatabaseFilewithExtension
        strCopyClm7DB = strSourceClm7DB & "c"

        Dim t As Integer
        Dim V As Integer

        Dim bounds As RectangleF
        ' t and V are never assigned and stay 0, so every position below is an absolute page
        ' coordinate written as an offset from them.
        bounds = C1PdfDocument1.PageRectangle
        '**************************************************************************
        '
        '               DESIGN PRINT FORMAT
        '
        '**************************************************************************

        Dim sf As New StringFormat
        Dim stream As IO.Stream = Nothing
        Dim image As Image = Nothing
        '
        '       COMAPNY INFORMATION
        '
        If Len(strPicName) <> 0 Then
            'We only need text format here.
            stream = Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(strPicName)
            ' The form image is an embedded resource stretched over the full page rectangle, and
            ' the text below is positioned over it. The image and its stream stay open until
            ' Finally disposes them.
            image = Image.FromStream(stream)
            C1PdfDocument1.DrawImage(image, C1PdfDocument1.PageRectangle)
        End If

        Try
            Dim rectPicture As Rectangle = C1PictureBox1.Bounds
            Dim pointLocation As Point = rectPicture.Location

            ' If the picture box has scrolled above the panel's top edge, the panel is scrolled
            ' back to its origin; this affects only the on-screen view, not the PDF.
            If pointLocation.Y < 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            ' Left-aligned text, vertically centred in the 25-unit-high box, is used for all
            ' fields up to the right-aligned amounts section.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            '3 If quarterly,  indicate quarter ending date and year
            bounds = New RectangleF(t, V, 1000, 25)
            ' The end, due and delinquent dates share one row at X offsets 112, 220 and 378.
            bounds.Y = V + 88
            bounds.X = t + 112
            C1PdfDocument1.DrawString(TextBox25.Text, fontPrint, Brushes.Black, bounds, sf)
            'Equals To Due Date
            bounds.X = t + 220
            C1PdfDocument1.DrawString(TextBox26.Text, fontPrint, Brushes.Black, bounds, sf)

            '4 Check box
            '5
            bounds.X = t + 378
            C1PdfDocument1.DrawString(TextBox30.Text, fontPrint, Brushes.Black, bounds, sf)

            bounds.X = t + 525
            ' Prints the two-digit year and the quarter separated by a space. For example, year 13
            ' and quarter 1 print as "13 1".
            C1PdfDocument1.DrawString(TextBox32.Text & gc_strSpace & TextBox33.Text, fontPrint, Brushes.Black, bounds, sf)

            bounds.Y = V + 120
            bounds.X = t + 445
            C1PdfDocument1.DrawString(TextBox24.Text, fontPrint, Brushes.Black, bounds, sf)

            '2 Company Information
            '3
            bounds.X = t + 80
            bounds.Y = V + 178
            C1PdfDocument1.DrawString(TextBox10.Text, fontPrint, Brushes.Black, bounds, sf)
            ' The company lines are spaced 12 units apart from Y 178, and the city, state and zip
            ' line gets 2 extra units.
            bounds.Y = V + (178 + 12)
            C1PdfDocument1.DrawString(TextBox11.Text, fontPrint, Brushes.Black, bounds, sf)
            bounds.Y = V + (178 + 12 * 2)
            C1PdfDocument1.DrawString(TextBox12.Text, fontPrint, Brushes.Black, bounds, sf)
            bounds.Y = V + (178 + 12 * 3)
            C1PdfDocument1.DrawString(TextBox13.Text, fontPrint, Brushes.Black, bounds, sf)
            bounds.Y = V + (178 + 12 * 4 + 2)
            C1PdfDocument1.DrawString(TextBox27.Text, fontPrint, Brushes.Black, bounds, sf)

            '<LINE6>
            bounds.Y = V + (178 + 12 * 5 + 17)
            ' Each ticked box draws a check glyph in the smaller font at one X position and an "X"
            ' at a second X position, both on the same row.
            If CheckBox1.Checked = True Then
                bounds.X = t + 235
                C1PdfDocument1.DrawString(gc_Check, fontCheck, Brushes.Black, bounds, sf)

                bounds.X = t + 380
                C1PdfDocument1.DrawString("X", fontPrint, Brushes.Black, bounds, sf)
            End If
            If CheckBox2.Checked = True Then
                bounds.X = t + 470
                C1PdfDocument1.DrawString(gc_Check, fontCheck, Brushes.Black, bounds, sf)

                bounds.X = t + 565
                C1PdfDocument1.DrawString("X", fontPrint, Brushes.Black, bounds, sf)
            End If
            '<LINE6>

            '6 Payroll Info
            bounds.Y = V + (178 + 12 * 5 + 26 + 1)
            bounds.X = t + 105
            C1PdfDocument1.DrawString(TextBox1.Text, fontPrint, Brushes.Black, bounds, sf)

            ' Y is 178 + 60 + 52 = 290 for the 7a, 7b and 7c row.
            bounds.Y = V + (178 + 12 * 5 + 26 + 26)
            '7a
            bounds.X = t + 135
            C1PdfDocument1.DrawString(TextBox2.Text, fontPrint, Brushes.Black, bounds, sf)
            '7b
            bounds.X = t + 260
            C1PdfDocument1.DrawString(TextBox3.Text, fontPrint, Brushes.Black, bounds, sf)
            '7c Info
            If CheckBox2.Checked = True Then
                'Only for meat cutting plant
                bounds.X = t + 455
                C1PdfDocument1.DrawString(TextBox31.Text, fontPrint, Brushes.Black, bounds, sf)
            End If
            bounds.Y = V + 356

            '8 Total wages
            bounds.X = t + 155
            ' The SUI and SDI limits use the smaller 9-point font; the rate boxes use the 11-point
            ' font.
            C1PdfDocument1.DrawString(TextBox28.Text, fontCheck, Brushes.Black, bounds, sf)

            bounds.Y = V + 375
            '14a SUI RATE
            bounds.X = t + 95
            C1PdfDocument1.DrawString(TextBox16.Text, fontPrint, Brushes.Black, bounds, sf)
            bounds.Y = V + 425
            '14c ETT RATE

            '15
            bounds.X = t + 95
            C1PdfDocument1.DrawString(TextBox17.Text, fontPrint, Brushes.Black, bounds, sf)

            bounds.Y = V + 470
            '8b SDI
            bounds.X = t + 140
            C1PdfDocument1.DrawString(TextBox29.Text, fontCheck, Brushes.Black, bounds, sf)
            bounds.Y = V + 487
            '8b Rate
            bounds.X = t + 95
            C1PdfDocument1.DrawString(TextBox18.Text, fontPrint, Brushes.Black, bounds, sf)

            'Signature
            bounds.X = t + 260
            ' The title, phone and date sit on one row at Y 720.
            bounds.Y = V + 632 + 88
            C1PdfDocument1.DrawString(TextBox21.Text, fontPrint, Brushes.Black, bounds, sf)
            bounds.X = t + 410
            C1PdfDocument1.DrawString(TextBox22.Text, fontPrint, Brushes.Black, bounds, sf)

            bounds.X = t + 510
            C1PdfDocument1.DrawString(TextBox23.Text, fontPrint, Brushes.Black, bounds, sf)

            'RIGHT Aligned
            'Every value here should be 2 decimal place
            'Print Right Aligned
            bounds = New RectangleF(t, V, 110, 25)
            sf.Alignment = StringAlignment.Far
            bounds.Y = V + 325
            '12a Amount Paid
            bounds.X = t + 445
            ' UpdateStringField reformats each box's text with _FormatOne before drawing; the
            ' screen text itself is not changed.
            C1PdfDocument1.DrawString(UpdateStringField(TextBox4.Text, AME_PrintFormatString._FormatOne), fontPrint, Brushes.Black, bounds, sf)
            bounds.Y = V + 375
            '14b SUI TAX
            bounds.X = t + 225
            C1PdfDocument1.DrawString(UpdateStringField(TextBox19.Text, AME_PrintFormatString._FormatOne), fontPrint, Brushes.Black, bounds, sf)
            '14a TAX
            bounds.X = t + 445
            C1PdfDocument1.DrawString(UpdateStringField(TextBox5.Text, AME_PrintFormatString._FormatOne), fontPrint, Brushes.Black, bounds, sf)

            '14c ETT TAX
            bounds.Y = V + 425
            bounds.X = t + 445
            C1PdfDocument1.DrawString(UpdateStringField(TextBox6.Text, AME_PrintFormatString._FormatOne), fontPrint, Brushes.Black, bounds, sf)

            '15 SDI
            bounds.Y = V + 487
            bounds.X = t + 225
            C1PdfDocument1.DrawString(UpdateStringField(TextBox20.Text, AME_PrintFormatString._FormatOne), fontPrint, Brushes.Black, bounds, sf)
            bounds.X = t + 445
            C1PdfDocument1.DrawString(UpdateStringField(TextBox7.Text, AME_PrintFormatString._FormatOne), fontPrint, Brushes.Black, bounds, sf)

            bounds.Y = V + 520
            '18 Withholidings
            C1PdfDocument1.DrawString(UpdateStringField(TextBox8.Text, AME_PrintFormatString._FormatOne), fontPrint, Brushes.Black, bounds, sf)

            bounds.Y = V + 555
            '19 TAX
            C1PdfDocument1.DrawString(UpdateStringField(TextBox9.Text, AME_PrintFormatString._FormatOne), fontPrint, Brushes.Black, bounds, sf)

            bounds.Y = V + 595
            '20 Tax deposit
            C1PdfDocument1.DrawString(UpdateStringField(TextBox14.Text, AME_PrintFormatString._FormatOne), fontPrint, Brushes.Black, bounds, sf)

            'no 22 penalty
            '21 Amount Due
            bounds.Y = V + 630
            C1PdfDocument1.DrawString(UpdateStringField(TextBox15.Text, AME_PrintFormatString._FormatOne), fontPrint, Brushes.Black, bounds, sf)

            ' The document must be saved before StartAndWaitProcess receives the path, and the
            ' file exists only until the Finally block deletes it.
            C1PdfDocument1.Save(strCopyClm7DB)
            '
            '   PRINT CA DE9
            '
            StartAndWaitProcess(strCopyClm7DB)
        Catch ex As Exception
            ' Any failure while drawing, saving or starting the process is reported in a message
            ' box, and execution continues into Finally.
            MsgBox(gc_strPrintFailed & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Finally runs whether printing succeeded or not, so the temporary PDF is removed, the
            ' document is cleared, and the image, stream and fonts are disposed in every case.
            If IO.File.Exists(strCopyClm7DB) Then
                My.Computer.FileSystem.DeleteFile(strCopyClm7DB)
            End If

            C1PdfDocument1.Clear()
            If image IsNot Nothing Then image.Dispose()
            If stream IsNot Nothing Then stream.Dispose()
            fontPrint.Dispose()
            fontCheck.Dispose()

            ' The offer to create the XML file sits in Finally, so the user is asked even after a
            ' print failure.
            If isSection2 = True Then
                Dim fError As New ErrorForm

                fError.g_blnFlagYes = True
                fError.g_strTextMSG = gc_strCreateFile
                If fError.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                    ' g_Year and g_Quarter are converted to the String parameters of
                    ' CreateDE9InformationFile.
                    CreateDE9InformationFile(g_Year, g_Quarter)
                End If
            End If


        End Try

    End Sub

    '******************************************************************
    'Name:  CreateDE9InformationFile
    'Purpose:  Create DE9 secondary report file
    'Called by: Form's print button
    '******************************************************************
    Friend Sub CreateDE9InformationFile(ByVal strYear As String, ByVal strQuarter As String)
        Dim xmlSettings As System.Xml.XmlWriterSettings
        ' The file name joins the fixed constants with the year and quarter, so each quarter gets
        ' its own file under the company's secondary path.
        Dim strFileName As String = gc_strAMESFXML & strYear & gc_strUnderScore & strQuarter & gc_strExtremeXML
        Dim strFilePath As String = g_strDatabasePath & g_strMyCompanyID & gc_strSecondaryFilePath & strFileName

        Dim xmlWriter As System.Xml.XmlWriter

        ' An existing file for the same year and quarter is deleted first, so the new file
        ' replaces it rather than adding to it.
        If IO.File.Exists(strFilePath) Then
            My.Computer.FileSystem.DeleteFile(strFilePath)
        End If

        xmlSettings = New System.Xml.XmlWriterSettings
        xmlSettings.Indent = True

        ' Indent only adds line breaks and spacing; the element content is written unchanged.
        xmlWriter = System.Xml.XmlWriter.Create(strFilePath, xmlSettings)

        With xmlWriter
            .WriteStartDocument()

            ' The root element encloses a payroll data element, and every line element below is
            ' nested inside that.
            .WriteStartElement(gc_strETSD)
            .WriteStartElement(gc_strPayrollData)
            .WriteStartElement(gc_strLine6)

            If CheckBox1.Checked = True Then
                .WriteString(gc_SecondaryCheckedValue)
            Else
                .WriteString(gc_SecondaryUncheckValue)
            End If

            'Checkbox2
            .WriteEndElement()
            .WriteStartElement(gc_strLine6a)
            If CheckBox2.Checked = True Then
                .WriteString(gc_SecondaryCheckedValue)
            Else
                .WriteString(gc_SecondaryUncheckValue)
            End If
            .WriteEndElement()

            .WriteStartElement(gc_strLine7c)

            .WriteString(TextBox31.Text)
            .WriteEndElement()

            .WriteStartElement(gc_strLineA14a)
            ' Values are written as the text boxes show them, including thousands separators and
            ' any edits made after load.
            .WriteString(TextBox4.Text)
            .WriteEndElement()

            .WriteStartElement(gc_strLineA14aRate)
            .WriteString(TextBox16.Text)
            .WriteEndElement()

            .WriteStartElement(gc_strLine14b)
            .WriteString(TextBox19.Text)
            .WriteEndElement()

            .WriteStartElement(gc_strLine14d)
            .WriteString(TextBox5.Text)
            .WriteEndElement()

            .WriteStartElement(gc_strLineA14bRate)
            .WriteString(TextBox17.Text)
            .WriteEndElement()

            .WriteStartElement(gc_strLine14c)
            .WriteString(TextBox6.Text)
            .WriteEndElement()

            .WriteStartElement(gc_strLineA14cRate)
            .WriteString(TextBox18.Text)
            .WriteEndElement()

            .WriteStartElement(gc_strLine15)
            .WriteString(TextBox20.Text)
            .WriteEndElement()

            .WriteStartElement(gc_strLine15c)
            .WriteString(TextBox7.Text)
            .WriteEndElement()

            .WriteStartElement(gc_strLine17)
            .WriteString(TextBox8.Text)
            .WriteEndElement()

            .WriteStartElement(gc_strLine18)
            .WriteString(TextBox9.Text)
            .WriteEndElement()

            .WriteStartElement(gc_strLine20)
            .WriteString(TextBox14.Text)
            .WriteEndElement()

            .WriteStartElement(gc_strLine21)
            .WriteString(TextBox15.Text)
            .WriteEndElement()

            .WriteStartElement(gc_strLineA8a)
            .WriteString(TextBox28.Text)
            .WriteEndElement()

            .WriteStartElement(gc_strLineA8b)
            .WriteString(TextBox29.Text)
            .WriteEndElement()

            ' These two calls close the payroll data element and the root, in reverse order of
            ' opening; WriteEndDocument would close any element still left open.
            .WriteEndElement()
            .WriteEndElement()

            .WriteEndDocument()
            ' Close flushes and releases the file, so the file is complete only after this call.
            .Close()

        End With
        xmlWriter = Nothing

    End Sub

End Class
