' Draws the pages of a 940 form onto C1PdfDocument1 over a page image, saves them as a temporary
' PDF, passes that file to StartAndWaitProcess and then deletes it. The page drawing reads the
' same text boxes and check boxes that Create940InformationFile writes to an XML file, so a
' control's meaning has to stay the same for both outputs. Images, fonts and formats made while
' drawing are queued in m_PrintResources and released together only after the document has been
' saved or has failed. The XML export is offered only when the customer module flag is set and the
' PDF was saved.
Imports C1.C1Pdf.Text
Imports System.Xml
Imports System.IO
Imports C1.C1Pdf

Partial Class PR_940_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' TextBox31 to TextBox35 feed only the XML EFW2_Address block, as address, second address
    ''' line, city, state and zip in that order; PrintPage_1 does not draw them.
    ''' </summary>
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox

    ''' <summary>
    ''' PrintPage_1 reads indices 0 to 8 as the nine EIN digit boxes, so the array must hold at
    ''' least nine text boxes before printing starts.
    ''' </summary>
    Dim myTextBoxArray1() As TextBox

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        ' Starting from an empty document keeps pages from an earlier run out of this printout.
        C1PdfDocument1.Clear()
        ' Gives <database path><company ID>\Form\, and the PDF inside it is always named
        ' 940_23.pdf.
        Dim strTempStorage As String = g_strDatabasePath + g_strMyCompanyID + "\Form\"
        Dim FileSave As String = strTempStorage + "940_23.pdf"
        If Not Directory.Exists(strTempStorage) Then Directory.CreateDirectory(strTempStorage)

        ' The 13th character of g_strCustomerModules must be "Y" for the EFW2 export to be
        ' offered.
        Dim blnFileCheck As Boolean = IIf(Mid(g_strCustomerModules, 13, 1) = "Y", True, False)
        Dim blnSaved As Boolean = False
        Try
            PrintPage_1()
            PrintPage_2()
            PrintPage_3()
            ' TextBox24 is the same box exported as EFW2_Pin07. Page 4 is added only for a value
            ' above zero. Empty or non-numeric text makes Decimal.Parse throw, which lands in the
            ' Catch, so nothing is saved and no EFW2 prompt follows.
            If Decimal.Parse(TextBox24.Text) > 0 Then PrintPage_4()

            C1PdfDocument1.Save(FileSave)
            ' Set only after Save returns, so a failure on any page or while saving leaves it
            ' False.
            blnSaved = True
            StartAndWaitProcess(FileSave)

        Catch ex As Exception
            MsgBox("Error Message => " + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)

        Finally
            ' Whatever happened above, the PDF is deleted here, so it exists on disk only while
            ' StartAndWaitProcess runs.
            If File.Exists(FileSave) Then My.Computer.FileSystem.DeleteFile(FileSave)
            C1PdfDocument1.Clear()
            ' Releases the images, fonts and formats the page methods queued. Clearing the
            ' document first means nothing drawn still points at them.
            DisposePrintResources(m_PrintResources)

            ' The EFW2 prompt is offered only once the form has been drawn and saved whole.
            If blnFileCheck AndAlso blnSaved Then
                Dim MyMessageBox = New ErrorForm
                MyMessageBox.g_blnFlagYes = True
                MyMessageBox.g_strTextMSG = "Do you want to create File Information for EFW2 ?"
                If MyMessageBox.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                    ' The file name takes its year from g_Year, while EFW2_ReportYear inside comes
                    ' from TextBox28. An exception raised here escapes ActPrint_Click, because the
                    ' Catch above covers only the Try block.
                    Create940InformationFile(g_Year)
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Writes FED_&lt;strYear&gt;_940.xml into the company folder; for example, strYear "2024"
    ''' gives FED_2024_940.xml. The root IRIS_EFW2 holds three sections in a fixed order:
    ''' EFW2_Detail, EFW2_Address and EFW2_Contact.
    ''' </summary>
    Private Sub Create940InformationFile(ByVal strYear As String)
        Dim nRowIndex As Integer

        Dim strFileName As String
        Dim strTempStorage As String = g_strDatabasePath + g_strMyCompanyID + "\"

        Dim sw As XmlWriter
        Dim objectWriterSetting As New XmlWriterSettings()

        strFileName = "FED_" + strYear + "_940.xml"
        strTempStorage += strFileName

        ' Any export left from an earlier run for the same year is removed before the new one is
        ' written.
        If File.Exists(strTempStorage) Then My.Computer.FileSystem.DeleteFile(strTempStorage)

        objectWriterSetting.Indent = True

        sw = XmlWriter.Create(strTempStorage, objectWriterSetting)
        ' The Finally closes the writer even when reading a control or writing an element throws.
        Try

        With sw
            .WriteStartDocument()
            .WriteStartElement("IRIS_EFW2")

            .WriteStartElement("EFW2_Detail")

            .WriteStartElement("EFW2_EmployerEin")
            ' The two EIN parts are joined with no separator; "12" and "3456789" give "123456789".
            ' PrintPage_1 draws the same two boxes separately.
            .WriteString(TextBox8.Text + TextBox9.Text)
            .WriteEndElement()

            .WriteStartElement("EFW2_IsSimple")
            ' Check boxes are written as the lowercase strings "true" and "false".
            If CheckBox1.Checked Then
                .WriteString("true")
            Else
                .WriteString("false")
            End If
            .WriteEndElement()

            .WriteStartElement("EFW2_IsEmployerRelief")
            If CheckBox16.Checked Then
                .WriteString("true")
            Else
                .WriteString("false")
            End If
            .WriteEndElement()

            .WriteStartElement("EFW2_ReportYear")
            .WriteString(TextBox28.Text)
            .WriteEndElement()

            .WriteStartElement("EFW2_ControlCode")
            .WriteString(TextBox57.Text)
            .WriteEndElement()

            ' The order ISQ2, ISQ4, ISQ6, ISQ1, ISQ3 follows the page layout: CheckBox18, 20 and
            ' 22 share one row on page 1, and CheckBox17 and 19 sit on the row below.
            .WriteStartElement("EFW2_ISQ2")
            If CheckBox18.Checked Then
                .WriteString("true")
            Else
                .WriteString("false")
            End If
            .WriteEndElement()

            .WriteStartElement("EFW2_ISQ4")
            If CheckBox20.Checked Then
                .WriteString("true")
            Else
                .WriteString("false")
            End If
            .WriteEndElement()

            .WriteStartElement("EFW2_ISQ6")
            If CheckBox22.Checked Then
                .WriteString("true")
            Else
                .WriteString("false")
            End If
            .WriteEndElement()

            .WriteStartElement("EFW2_ISQ1")
            If CheckBox17.Checked Then
                .WriteString("true")
            Else
                .WriteString("false")
            End If
            .WriteEndElement()

            .WriteStartElement("EFW2_ISQ3")
            If CheckBox19.Checked Then
                .WriteString("true")
            Else
                .WriteString("false")
            End If
            .WriteEndElement()

            .WriteStartElement("EFW2_StateCode")
            .WriteString(TextBox58.Text)
            .WriteEndElement()

            ' Pin01 to Pin10 come from TextBox18 to TextBox27 as raw text. Page 1 prints the same
            ' boxes through ConvertPrintingAmount, so the XML values are not reformatted.
            .WriteStartElement("EFW2_Pin01")
            .WriteString(TextBox18.Text)
            .WriteEndElement()

            .WriteStartElement("EFW2_Pin02")
            .WriteString(TextBox19.Text)
            .WriteEndElement()

            .WriteStartElement("EFW2_Pin03")
            .WriteString(TextBox20.Text)
            .WriteEndElement()

            .WriteStartElement("EFW2_Pin04")
            .WriteString(TextBox21.Text)
            .WriteEndElement()

            .WriteStartElement("EFW2_Pin05")
            .WriteString(TextBox22.Text)
            .WriteEndElement()

            .WriteStartElement("EFW2_Pin06")
            .WriteString(TextBox23.Text)
            .WriteEndElement()

            .WriteStartElement("EFW2_Pin07")
            .WriteString(TextBox24.Text)
            .WriteEndElement()

            .WriteStartElement("EFW2_Pin08")
            .WriteString(TextBox25.Text)
            .WriteEndElement()

            .WriteStartElement("EFW2_Pin09")
            .WriteString(TextBox26.Text)
            .WriteEndElement()

            .WriteStartElement("EFW2_Pin10")
            .WriteString(TextBox27.Text)
            .WriteEndElement()

            .WriteStartElement("EFW2_IsAmend")
            If CheckBox2.Checked Then
                .WriteString("true")
            Else
                .WriteString("false")
            End If
            .WriteEndElement()

            .WriteStartElement("EFW2_IsLastReturn")
            If CheckBox3.Checked Then
                .WriteString("true")
            Else
                .WriteString("false")
            End If
            .WriteEndElement()
            .WriteEndElement() 'EFW2_Detail

            ' The outer section element and its first child both use the name EFW2_Address, and
            ' readers of the file have to tell them apart by depth.
            .WriteStartElement("EFW2_Address")

            .WriteStartElement("EFW2_Address")
            .WriteString(TextBox31.Text)
            .WriteEndElement()

            .WriteStartElement("EFW2_Address2")
            .WriteString(TextBox32.Text)
            .WriteEndElement()

            .WriteStartElement("EFW2_City")
            .WriteString(TextBox33.Text)
            .WriteEndElement()

            .WriteStartElement("EFW2_State")
            .WriteString(TextBox34.Text)
            .WriteEndElement()

            .WriteStartElement("EFW2_ZipCode")
            .WriteString(TextBox35.Text)
            .WriteEndElement()
            .WriteEndElement() 'EFW2_Address

            .WriteStartElement("EFW2_Contact")
            .WriteStartElement("Contacts")

            ' Scans rows 0 to 52, so myTextBoxArray6, myTextBoxArray3, myTextBoxArray5 and
            ' listState each need at least 53 entries.
            For nRowIndex = 0 To 52
                ' Only rows whose type text equals "Contact" produce an element. Tag_Name comes
                ' from listState, Value from myTextBoxArray3 and Label from myTextBoxArray5 at the
                ' same index.
                If myTextBoxArray6(nRowIndex).Text = "Contact" Then
                    .WriteStartElement("Contact")
                    .WriteAttributeString("Tag_Name", listState(nRowIndex))
                    .WriteStartElement("Value")
                    .WriteString(myTextBoxArray3(nRowIndex).Text)
                    .WriteEndElement() 'Value

                    .WriteStartElement("Description")
                    Select Case nRowIndex
                        ' Row 52 gets a fixed consent description, and every other contact row
                        ' gets "Text".
                        Case 52 'Telephone
                            .WriteString("Telephone Check the box if you consent. See instructions")
                        Case Else
                            .WriteString("Text")
                    End Select
                    .WriteEndElement()

                    .WriteStartElement("Label")
                    .WriteString(myTextBoxArray5(nRowIndex).Text)
                    .WriteEndElement()

                    .WriteEndElement() 'Contact
                End If
            Next
            .WriteEndElement() 'Contacts

            ' EFW2_TIN sits inside EFW2_Contact, after the closed Contacts list, not as a separate
            ' section.
            .WriteStartElement("EFW2_TIN")
            .WriteString(TextBox236.Text)
            .WriteEndElement()

            .WriteEndElement() 'EFW2_Contact

            ' WriteEndDocument also closes the root IRIS_EFW2 element, which is never ended
            ' explicitly.
            .WriteEndDocument()
            .Close()
        End With
        Finally
            sw.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Draws page 1 at fixed positions measured from the page's top-left corner (x and y are 0).
    ''' Each check box prints an X at its own spot, and amounts are right-aligned through
    ''' ConvertPrintingAmount.
    ''' </summary>
    Private Sub PrintPage_1()
        Dim f9 As New Font("Verdana", 11)
        Dim f7 As New Font("Verdana", 8)
        Dim rect As RectangleF
        Dim sf As New StringFormat()
        Dim x As Integer = 0
        Dim y As Integer = 0

        rect = C1PdfDocument1.PageRectangle

        ' Any exception on this page stops its drawing at that point and is passed on to
        ' ActPrint_Click, which reports it and saves no partly drawn form.
        Dim objImage As System.Drawing.Image = Nothing
        Try
            ' Only 2024 and 2023 have a page image. For any other year objImage stays Nothing when
            ' it reaches DrawImage.
            Select Case Val(g_Year)
                Case 2024
                    objImage = System.Drawing.Bitmap.FromFile(g_strPayrollImagePath + "940_2024_Page_1.jpg")
                Case 2023
                    objImage = System.Drawing.Bitmap.FromFile(g_strPayrollImagePath + "PR_940_2023_Page_1.bmp")
            End Select

            ' When C1PictureBox1 has scrolled above the top of Panel1, the panel scrolls back to
            ' its origin.
            If C1PictureBox1.Bounds.Location.Y < 0 Then Panel1.AutoScrollPosition = New Point(0, 0)
            ' The background image is drawn first so all text lands on top of it.
            C1PdfDocument1.DrawImage(objImage, C1PdfDocument1.PageRectangle)

            ' With centre line alignment, text sits in the middle of the 25-high box, about 12.5
            ' below rect.Y.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' The nine EIN digits share row y 60 and are spaced mostly 24 to 26 apart. The larger
            ' step from 184 to 222 leaves the gap after the second digit.
            rect = New RectangleF(x, y, 250, 25)
            rect.Y = y + 60
            rect.X = x + 159
            C1PdfDocument1.DrawString(myTextBoxArray1(0).Text, f9, Brushes.Black, rect, sf)
            rect.X = x + 184
            C1PdfDocument1.DrawString(myTextBoxArray1(1).Text, f9, Brushes.Black, rect, sf)
            rect.X = x + 222
            C1PdfDocument1.DrawString(myTextBoxArray1(2).Text, f9, Brushes.Black, rect, sf)
            rect.X = x + 248
            C1PdfDocument1.DrawString(myTextBoxArray1(3).Text, f9, Brushes.Black, rect, sf)
            rect.X = x + 274
            C1PdfDocument1.DrawString(myTextBoxArray1(4).Text, f9, Brushes.Black, rect, sf)
            rect.X = x + 298
            C1PdfDocument1.DrawString(myTextBoxArray1(5).Text, f9, Brushes.Black, rect, sf)
            rect.X = x + 324
            C1PdfDocument1.DrawString(myTextBoxArray1(6).Text, f9, Brushes.Black, rect, sf)
            rect.X = x + 350
            C1PdfDocument1.DrawString(myTextBoxArray1(7).Text, f9, Brushes.Black, rect, sf)
            rect.X = x + 376
            C1PdfDocument1.DrawString(myTextBoxArray1(8).Text, f9, Brushes.Black, rect, sf)

            rect.Y = y + 85
            rect.X = x + 145
            C1PdfDocument1.DrawString(TextBox2.Text, f9, Brushes.Black, rect, sf)

            rect.Y = y + 110
            rect.X = x + 120
            C1PdfDocument1.DrawString(TextBox3.Text, f9, Brushes.Black, rect, sf)

            rect.Y = y + 135
            rect.X = x + 85
            C1PdfDocument1.DrawString(TextBox4.Text, f9, Brushes.Black, rect, sf)

            rect.Y = y + 170
            rect.X = x + 85
            C1PdfDocument1.DrawString(TextBox5.Text, f9, Brushes.Black, rect, sf)
            rect.X = x + 280
            C1PdfDocument1.DrawString(TextBox6.Text, f9, Brushes.Black, rect, sf)
            rect.X = x + 330
            C1PdfDocument1.DrawString(TextBox7.Text, f9, Brushes.Black, rect, sf)

            ' CheckBox66 to CheckBox69 stack in one column at x 429 and move down the rows y 90,
            ' 108, 125 and 144.
            If CheckBox66.Checked Then
                rect.Y = y + 90
                rect.X = x + 429
                C1PdfDocument1.DrawString("X", f9, Brushes.Black, rect, sf)
            End If

            If CheckBox67.Checked Then
                rect.Y = y + 108
                rect.X = x + 429
                C1PdfDocument1.DrawString("X", f9, Brushes.Black, rect, sf)
            End If

            If CheckBox68.Checked Then
                rect.Y = y + 125
                rect.X = x + 429
                C1PdfDocument1.DrawString("X", f9, Brushes.Black, rect, sf)
            End If

            If CheckBox69.Checked Then
                rect.Y = y + 144
                rect.X = x + 429
                C1PdfDocument1.DrawString("X", f9, Brushes.Black, rect, sf)
            End If

            rect.Y = y + 268
            rect.X = x + 460
            C1PdfDocument1.DrawString(TextBox8.Text, f9, Brushes.Black, rect, sf)
            rect.X = x + 495
            C1PdfDocument1.DrawString(TextBox9.Text, f9, Brushes.Black, rect, sf)

            If CheckBox1.Checked Then
                rect.Y = y + 292
                rect.X = x + 457
                C1PdfDocument1.DrawString("X", f9, Brushes.Black, rect, sf)
            End If

            If CheckBox16.Checked Then
                rect.Y = y + 310
                rect.X = x + 457
                C1PdfDocument1.DrawString("X", f9, Brushes.Black, rect, sf)
            End If

            If CheckBox18.Checked Then
                rect.Y = y + 388
                rect.X = x + 160
                C1PdfDocument1.DrawString("X", f9, Brushes.Black, rect, sf)
            End If

            If CheckBox20.Checked Then
                rect.Y = y + 388
                rect.X = x + 312
                C1PdfDocument1.DrawString("X", f9, Brushes.Black, rect, sf)
            End If

            If CheckBox22.Checked Then
                rect.Y = y + 388
                rect.X = x + 435
                C1PdfDocument1.DrawString("X", f9, Brushes.Black, rect, sf)
            End If

            If CheckBox17.Checked Then
                rect.Y = y + 400
                rect.X = x + 160
                C1PdfDocument1.DrawString("X", f9, Brushes.Black, rect, sf)
            End If

            If CheckBox19.Checked Then
                rect.Y = y + 400
                rect.X = x + 312
                C1PdfDocument1.DrawString("X", f9, Brushes.Black, rect, sf)
            End If

            ' The amended and final-return marks at y 722 use a lowercase "x", unlike the other
            ' check marks.
            If CheckBox2.Checked Then
                rect.Y = y + 722
                rect.X = x + 401
                C1PdfDocument1.DrawString("x", f9, Brushes.Black, rect, sf)
            End If

            If CheckBox3.Checked Then
                rect.Y = y + 722
                rect.X = x + 495
                C1PdfDocument1.DrawString("x", f9, Brushes.Black, rect, sf)
            End If

            ' From here on, text is right-aligned in a 110-wide box. At rect.X 460 the amounts end
            ' at 570. The marks above had to be drawn first, because sf keeps this alignment.
            rect = New RectangleF(x, y, 110, 25)
            sf.Alignment = StringAlignment.Far
            rect.X = x + 315
            rect.Y = y + 370
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox57.Text, 2, False), f9, Brushes.Black, rect, sf)
            rect.Y = y + 423
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox58.Text, 2, False), f9, Brushes.Black, rect, sf)
            ' From here the amount column is at x 460, and rows run from y 350 down to 704.
            rect.X = x + 460
            rect.Y = y + 350
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox28.Text, 2, False), f9, Brushes.Black, rect, sf)

            rect.Y = y + 440
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox18.Text, 2, False), f9, Brushes.Black, rect, sf)
            rect.Y = y + 463
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox19.Text, 2, False), f9, Brushes.Black, rect, sf)
            rect.Y = y + 488
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox20.Text, 2, False), f9, Brushes.Black, rect, sf)
            rect.Y = y + 530
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox21.Text, 2, False), f9, Brushes.Black, rect, sf)
            rect.Y = y + 558
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox22.Text, 2, False), f9, Brushes.Black, rect, sf)
            rect.Y = y + 580
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox23.Text, 2, False), f9, Brushes.Black, rect, sf)
            rect.Y = y + 620
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox24.Text, 2, False), f9, Brushes.Black, rect, sf)
            rect.Y = y + 644
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox25.Text, 2, False), f9, Brushes.Black, rect, sf)
            rect.Y = y + 680
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox26.Text, 2, False), f9, Brushes.Black, rect, sf)
            rect.Y = y + 704
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox27.Text, 2, False), f9, Brushes.Black, rect, sf)

        Finally
            ' These objects are queued rather than disposed here. ActPrint_Click releases them
            ' through DisposePrintResources only after the whole document has been saved or has
            ' failed.
            m_PrintResources.AddRange(New IDisposable() {objImage, sf, f9, f7})
        End Try
    End Sub
End Class
