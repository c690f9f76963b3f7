' Builds the printed form as a PDF and, for one module configuration, an XML data file, both from
' the values entered on this form. ActPrint_Click clears C1PdfDocument1, draws pages 1 to 3 (and
' page 4 when the total is positive), saves a temporary PDF, opens it and deletes it afterwards.
' Each PrintPage_n routine adds its fonts, StringFormat and background image to the shared
' m_PrintResources list, and ActPrint_Click disposes that list in its Finally block. Only after a
' successful save does it ask whether to run Create940InformationFile, which writes the same field
' values as XML.
Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Xml

Partial Class PR_940_20
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Read by index 0 to 8 in PrintPage_1, where each element is drawn at its own X position on
    ''' one row of page 1.
    ''' </summary>
    Private myTextBoxArray1() As TextBox
    ''' <summary>
    ''' The arrays myTextBoxArray3, myTextBoxArray5 and myTextBoxArray6 run in parallel with
    ''' Module_Main.listState, and Create940InformationFile reads all four at the same index i from
    ''' 0 to 52, so each must hold at least 53 elements.
    ''' </summary>
    Private myTextBoxArray3() As TextBox
    Private myTextBoxArray5() As TextBox
    Private myTextBoxArray6() As TextBox

    ''' <summary>
    ''' These controls are read directly by both PrintPage_1 and Create940InformationFile, so one
    ''' text box or check box feeds the same field in the PDF and in the XML.
    ''' </summary>
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its Bounds are checked in PrintPage_1 to see whether the hosting panel has been scrolled.
    ''' </summary>
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the PDF from the page routines, shows it, and then, only if the save succeeded and
    ''' the module flag is set, offers the XML export. Clearing the document and disposing resources
    ''' in Finally means every exit path leaves C1PdfDocument1 empty and releases the drawing
    ''' objects from that run.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        ' Pages left over from an earlier run would otherwise be saved again in front of the new
        ' ones.
        C1PdfDocument1.Clear()

        Dim strPath As String
        Dim strTempFile As String
        Dim blnDepartmentIsActive As Boolean

        ' The temporary file sits in the company folder under the database path, e.g. database
        ' path + company ID + "\Temp.pdf".
        strPath = g_strDatabasePath & g_strMyCompanyID & "\"
        strTempFile = strPath & "Temp.pdf"
        ' The flag is True only when the 13th character of g_strCustomerModules is "7". Mid
        ' returns an empty string when the string is shorter than 13 characters, so the flag is
        ' then False.
        blnDepartmentIsActive = IIf(Mid(g_strCustomerModules, 13, 1) = "7", True, False)

        Dim myErrorForm As ErrorForm
        ' Stays False unless Save finishes. Any exception from the page routines or the
        ' Decimal.Parse check leaves it False, and the Finally block then skips the XML prompt.
        Dim blnSaved As Boolean = False

        Try
            PrintPage_1()
            PrintPage_2()
            PrintPage_3()

            ' Decimal.Parse throws on an empty or non-numeric TextBox24, which jumps to the Catch
            ' block before anything is saved. A value of 0 or less means page 4 is left out.
            If Decimal.Parse(TextBox24.Text) > 0 Then
                PrintPage_4()
            End If

            ' Saving must come before StartAndWaitProcess, because the viewer opens the file at
            ' strTempFile.
            C1PdfDocument1.Save(strTempFile)
            blnSaved = True

            ' blnSaved is already True here, so an exception from this call still lets the XML
            ' prompt appear in Finally.
            StartAndWaitProcess(strTempFile)

        Catch ex As Exception
            ' Shows a fixed message text followed by the exception's own message, then falls
            ' through to the Finally cleanup.
            MsgBox(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(431974) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs only once StartAndWaitProcess has returned or an exception has occurred, so the
            ' PDF is removed each time and never builds up in the company folder.
            If File.Exists(strTempFile) Then
                My.Computer.FileSystem.DeleteFile(strTempFile)
            End If

            C1PdfDocument1.Clear()
            ' Releases every font, StringFormat and image that the page routines added to
            ' m_PrintResources during this run.
            DisposePrintResources(m_PrintResources)

            ' The XML export is offered only for the licensed module set. It comes after the PDF
            ' has been deleted, and only once the form has been drawn and saved whole.
            If blnDepartmentIsActive AndAlso blnSaved Then
                ' g_blnFlagYes is set before ShowDialog so the dialog is configured before it
                ' appears. Only a Yes result starts the export.
                myErrorForm = New ErrorForm()
                myErrorForm.g_blnFlagYes = True
                myErrorForm.g_strTextMSG = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432072)

                If myErrorForm.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                    Create940InformationFile(CStr(g_Year))
                End If
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Writes one indented XML file for strYear into the company folder, taking each value straight
    ''' from the form's controls. The structure has a root element with three groups: header fields,
    ''' five trust fields, and a filtered list of up to 53 entries followed by one more element.
    ''' </summary>
    Private Sub Create940InformationFile(ByVal strYear As String)
        Dim myFileName As String
        Dim myFullFileName As String

        ' The file name is a fixed prefix, the year, and a fixed suffix. It is joined to the
        ' database path, the company ID and a fixed folder segment.
        myFileName = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432228) & strYear & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432246)
        myFullFileName = g_strDatabasePath & g_strMyCompanyID & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432258) & myFileName

        ' An existing file for the same year is deleted first, so each export replaces the whole
        ' file rather than adding to it.
        If File.Exists(myFullFileName) Then
            My.Computer.FileSystem.DeleteFile(myFullFileName)
        End If

        ' Indent only adds line breaks and spaces between elements and leaves the element text
        ' unchanged.
        Dim settings As New XmlWriterSettings()
        settings.Indent = True

        ' The writer is created outside the Try block, so if Create throws there is nothing to
        ' close in Finally and the exception goes back to ActPrint_Click.
        Dim w As XmlWriter = XmlWriter.Create(myFullFileName, settings)
        Try
        '建立憑證檔頭
        With w
            .WriteStartDocument()
            ' The root element opened here is closed by the WriteEndElement just before
            ' WriteEndDocument.
            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432264))

            ' The first group opens here and closes after the two check box fields near the end of
            ' the header.
            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432286))
            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432300))
            ' The two text boxes are joined without a separator, in the same order PrintPage_1
            ' draws them at X 460 and 495.
            .WriteString(TextBox8.Text & TextBox9.Text)
            .WriteEndElement() '身分證號
            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432316))
            ' Each check box field writes one of two fixed strings and is never left empty. The
            ' same pattern is repeated for every check box below.
            If CheckBox1.Checked Then
                .WriteString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432332))
            Else
                .WriteString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432338))
            End If
            .WriteEndElement()
            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432344))
            If CheckBox16.Checked Then
                .WriteString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432360))
            Else
                .WriteString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432366))
            End If
            .WriteEndElement()

            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432372))
            ' Amounts go into the XML as typed, whereas PrintPage_1 passes the same text boxes
            ' through ConvertPrintingAmount before drawing them.
            .WriteString(TextBox28.Text)
            .WriteEndElement()

            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432388))
            .WriteString(TextBox57.Text)
            .WriteEndElement()

            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432404)) '視同軍人
            If CheckBox18.Checked Then
                .WriteString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432420))
            Else
                .WriteString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432426))
            End If
            .WriteEndElement()

            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432432)) '視同醫師、助產士
            If CheckBox20.Checked Then
                .WriteString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432448))
            Else
                .WriteString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432454))
            End If
            .WriteEndElement()

            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432460)) '視同政府機關、公私立學校、公民營事業機構之主管或負責人
            If CheckBox22.Checked Then
                .WriteString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432476))
            Else
                .WriteString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432482))
            End If
            .WriteEndElement()

            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432488)) '視同公會會員
            If CheckBox17.Checked Then
                .WriteString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432504))
            Else
                .WriteString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432510))
            End If
            .WriteEndElement()

            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432516))  '視同教徒
            If CheckBox19.Checked Then
                .WriteString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432532))
            Else
                .WriteString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432538))
            End If
            .WriteEndElement()

            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432544))
            .WriteString(TextBox58.Text)
            .WriteEndElement()

            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432562))  '依本薪計算總額
            .WriteString(TextBox18.Text)
            .WriteEndElement()

            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432580))  '依實支數計算總額
            .WriteString(TextBox19.Text)
            .WriteEndElement()

            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432598))  '免稅金額
            .WriteString(TextBox20.Text)
            .WriteEndElement()

            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432616))  '其他收入應稅金額
            .WriteString(TextBox21.Text)
            .WriteEndElement()

            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432634))  '其他收入免稅金額
            .WriteString(TextBox22.Text)
            .WriteEndElement()

            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432652)) '教育文化公益慈善機關或團體捐贈列入
            .WriteString(TextBox23.Text)
            .WriteEndElement()

            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432670)) '合計所得總額
            .WriteString(TextBox24.Text)
            .WriteEndElement()

            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432688)) '試算[營利事業計算]薪資所得稅
            .WriteString(TextBox25.Text)
            .WriteEndElement()

            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432706))  '重直式合計分攤金額
            .WriteString(TextBox26.Text)
            .WriteEndElement()

            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432724))  '試算薪資所得者薪資總額
            .WriteString(TextBox27.Text)
            .WriteEndElement()

            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432742))
            If CheckBox2.Checked Then
                .WriteString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432760))
            Else
                .WriteString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432766))
            End If
            .WriteEndElement() '事業不繼續生存清算申報

            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432772))
            If CheckBox3.Checked Then
                .WriteString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432790))
            Else
                .WriteString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432796))
            End If
            .WriteEndElement() '因解散、撤銷、破產、歇業申報

            ' Closes the first group, so the trust fields that follow are its siblings under the
            ' root.
            .WriteEndElement()

            ' The second group holds five fields taken from TextBox31 to TextBox35 in order, each
            ' written as raw text.
            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432802))
            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432816)) '信託資料
            .WriteString(TextBox31.Text) '受託人扣繳單位統一編號
            .WriteEndElement()
            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432832))
            .WriteString(TextBox32.Text) '信託各類所得
            .WriteEndElement()
            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432848))
            .WriteString(TextBox33.Text) '信託收益總額
            .WriteEndElement()
            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432864))
            .WriteString(TextBox34.Text)
            .WriteEndElement() '非居住者受益人部份
            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432880))
            .WriteString(TextBox35.Text) '非居住者受益人中華民國境內之營利事業固定營業場所或營業代理人部份
            .WriteEndElement()
            .WriteEndElement()
            ' The third group has two levels: an outer element and an inner list element. The
            ' inner list closes after the loop, and the final TextBox236 field is then written
            ' inside the outer element.
            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432896))
            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432918))
            Dim i As Integer
            ' The loop covers indexes 0 through 52, which is 53 positions, and the four arrays it
            ' reads are indexed in step.
            For i = 0 To 52
                ' Only rows whose myTextBoxArray6 text exactly matches a fixed string produce an
                ' entry. Any other text, including an empty box, skips that index completely, so
                ' the list may be empty.
                If myTextBoxArray6(i).Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432934) Then
                    .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432940))
                    ' The attribute value comes from Module_Main.listState at the same index,
                    ' which ties each entry to its position and not to its order in the output.
                    .WriteAttributeString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432954), Module_Main.listState(i))

                    .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432962)) '所得格代號 
                    .WriteString(myTextBoxArray3(i).Text)
                    .WriteEndElement()

                    .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(432998))
                    ' Index 52, the last position, writes a different fixed string into this
                    ' field. Indexes 0 to 51 all write the same one.
                    Select Case i
                        Case 52
                            .WriteString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(433028))
                        Case Else
                            .WriteString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(433042))
                    End Select
                    .WriteEndElement()  '給付總額

                    .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(433054))

                    .WriteString(myTextBoxArray5(i).Text)
                    .WriteEndElement() '扣繳稅額

                    .WriteEndElement()
                End If
            Next
            .WriteEndElement()

            ' Written after the inner list has closed, so it is a sibling of the list inside the
            ' outer third-group element.
            .WriteStartElement(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(433088))
            .WriteString(TextBox236.Text)
            .WriteEndElement() 'PTL

            ' Closes the outer third group, and WriteEndDocument then closes the root and any
            ' elements still open.
            .WriteEndElement()
            .WriteEndDocument()
            .Close()
        End With
        Finally
            ' Closing the writer in Finally flushes and releases the file even when a WriteString
            ' or WriteStartElement call throws partway through.
            w.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Draws page 1 onto C1PdfDocument1: a full-page background image chosen by year, then text box
    ''' values and "V" marks at fixed coordinates measured from the page's top-left corner (x = 0, y
    ''' = 0). Every object it creates is handed to m_PrintResources for ActPrint_Click to dispose.
    ''' </summary>
    Private Sub PrintPage_1()
        ' Both fonts are built from fixed family strings and are added to m_PrintResources in
        ' Finally along with the other drawing objects.
        Dim MyControlFont As New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(433104), 11)
        Dim MyControlFont8 As New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(433130), 8) ' for no
        Dim x As Integer = 0
        Dim y As Integer = 0
        Dim myRect As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat

        Dim myimg As Image = Nothing
        Try

            ' Val turns g_Year into a number, so "2022" and "2021" each select their own
            ' background. Any other year leaves myimg as Nothing.
            Select Case Val(g_Year)
                Case 2022
                    myimg = My.Resources._22_f940_1
                Case 2021
                    myimg = My.Resources._21_f940_1
            End Select

            ' A negative Y for the picture box means the panel has been scrolled down. In that
            ' case the panel is scrolled back to the top before drawing starts.
            Dim myBounds As Rectangle = C1PictureBox1.Bounds
            Dim loc As Point = myBounds.Location
            If loc.Y < 0 Then
                Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            ' The background is stretched to the full page rectangle, so all the fixed coordinates
            ' below depend on the page size.
            C1PdfDocument1.DrawImage(myimg, C1PdfDocument1.PageRectangle)
            ' With Center line alignment, text sits vertically in the middle of each 25-unit-high
            ' rectangle. For example, a rectangle at Y = 60 spans 60 to 85.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' Each text field is drawn into a 250 by 25 rectangle. Only X and Y change between the
            ' DrawString calls below.
            myRect = New RectangleF(x, y, 250, 25)

            ' Nine separate elements share Y = 60 at X values from 159 to 376, mostly about 26
            ' units apart. The step from index 1 (184) to index 2 (222) is wider, at 38.
            myRect.Y = y + 60
            myRect.X = x + 159
            C1PdfDocument1.DrawString(myTextBoxArray1(0).Text, MyControlFont, Brushes.Black, myRect, sf)
            myRect.X = x + 184
            C1PdfDocument1.DrawString(myTextBoxArray1(1).Text, MyControlFont, Brushes.Black, myRect, sf)
            myRect.X = x + 222
            C1PdfDocument1.DrawString(myTextBoxArray1(2).Text, MyControlFont, Brushes.Black, myRect, sf)
            myRect.X = x + 248
            C1PdfDocument1.DrawString(myTextBoxArray1(3).Text, MyControlFont, Brushes.Black, myRect, sf)
            myRect.X = x + 274
            C1PdfDocument1.DrawString(myTextBoxArray1(4).Text, MyControlFont, Brushes.Black, myRect, sf)
            myRect.X = x + 298
            C1PdfDocument1.DrawString(myTextBoxArray1(5).Text, MyControlFont, Brushes.Black, myRect, sf)
            myRect.X = x + 324
            C1PdfDocument1.DrawString(myTextBoxArray1(6).Text, MyControlFont, Brushes.Black, myRect, sf)
            myRect.X = x + 350
            C1PdfDocument1.DrawString(myTextBoxArray1(7).Text, MyControlFont, Brushes.Black, myRect, sf)
            myRect.X = x + 376
            C1PdfDocument1.DrawString(myTextBoxArray1(8).Text, MyControlFont, Brushes.Black, myRect, sf)

            myRect.Y = y + 85
            myRect.X = x + 145
            C1PdfDocument1.DrawString(TextBox2.Text, MyControlFont, Brushes.Black, myRect, sf)

            myRect.Y = y + 110
            myRect.X = x + 120
            C1PdfDocument1.DrawString(TextBox3.Text, MyControlFont, Brushes.Black, myRect, sf)

            myRect.Y = y + 135
            myRect.X = x + 85
            C1PdfDocument1.DrawString(TextBox4.Text, MyControlFont, Brushes.Black, myRect, sf)

            myRect.Y = y + 170
            myRect.X = x + 85
            C1PdfDocument1.DrawString(TextBox5.Text, MyControlFont, Brushes.Black, myRect, sf)

            myRect.X = x + 280
            C1PdfDocument1.DrawString(TextBox6.Text, MyControlFont, Brushes.Black, myRect, sf)

            myRect.X = x + 330
            C1PdfDocument1.DrawString(TextBox7.Text, MyControlFont, Brushes.Black, myRect, sf)

            ' Each checked box draws a single "V". An unchecked box draws nothing, which leaves
            ' the background blank at that spot.
            If CheckBox66.Checked Then
                myRect.Y = y + 90
                myRect.X = x + 429
                C1PdfDocument1.DrawString("V", MyControlFont, Brushes.Black, myRect, sf)
            End If

            If CheckBox67.Checked Then
                myRect.Y = y + 108
                myRect.X = x + 429
                C1PdfDocument1.DrawString("V", MyControlFont, Brushes.Black, myRect, sf)
            End If

            If CheckBox68.Checked Then
                myRect.Y = y + 125
                myRect.X = x + 429
                C1PdfDocument1.DrawString("V", MyControlFont, Brushes.Black, myRect, sf)
            End If

            If CheckBox69.Checked Then
                myRect.Y = y + 144
                myRect.X = x + 429
                C1PdfDocument1.DrawString("V", MyControlFont, Brushes.Black, myRect, sf)
            End If

            ' The two parts of the value written as one joined ID element in the XML are drawn
            ' here as two separate strings.
            myRect.Y = y + 268
            myRect.X = x + 460
            C1PdfDocument1.DrawString(TextBox8.Text, MyControlFont, Brushes.Black, myRect, sf)

            myRect.X = x + 495
            C1PdfDocument1.DrawString(TextBox9.Text, MyControlFont, Brushes.Black, myRect, sf)

            If CheckBox1.Checked = True Then
                myRect.Y = y + 292
                myRect.X = x + 457
                C1PdfDocument1.DrawString("V", MyControlFont, Brushes.Black, myRect, sf)
            End If
            If CheckBox16.Checked = True Then
                myRect.Y = y + 310
                myRect.X = x + 457
                C1PdfDocument1.DrawString("V", MyControlFont, Brushes.Black, myRect, sf)
            End If
            If CheckBox18.Checked = True Then
                myRect.Y = y + 388
                myRect.X = x + 160
                C1PdfDocument1.DrawString("V", MyControlFont, Brushes.Black, myRect, sf)
            End If
            If CheckBox20.Checked = True Then
                myRect.Y = y + 388
                myRect.X = x + 312
                C1PdfDocument1.DrawString("V", MyControlFont, Brushes.Black, myRect, sf)
            End If
            If CheckBox22.Checked = True Then
                myRect.Y = y + 388
                myRect.X = x + 435
                C1PdfDocument1.DrawString("V", MyControlFont, Brushes.Black, myRect, sf)
            End If
            If CheckBox17.Checked = True Then
                myRect.Y = y + 400
                myRect.X = x + 160
                C1PdfDocument1.DrawString("V", MyControlFont, Brushes.Black, myRect, sf)
            End If
            If CheckBox19.Checked = True Then
                myRect.Y = y + 400
                myRect.X = x + 312
                C1PdfDocument1.DrawString("V", MyControlFont, Brushes.Black, myRect, sf)
            End If
            If CheckBox2.Checked = True Then
                myRect.Y = y + 722
                myRect.X = x + 401
                C1PdfDocument1.DrawString("V", MyControlFont, Brushes.Black, myRect, sf)
            End If
            If CheckBox3.Checked = True Then
                myRect.Y = y + 722
                myRect.X = x + 495
                C1PdfDocument1.DrawString("V", MyControlFont, Brushes.Black, myRect, sf)
            End If

            ' Amounts use a narrower 110-unit rectangle with Far alignment, so they are
            ' right-aligned. For example, at X = 460 every amount ends at 570, whatever its
            ' length.
            myRect = New RectangleF(x, y, 110, 25)
            sf.Alignment = StringAlignment.Far

            myRect.X = x + 315
            myRect.Y = y + 370
            ' Each amount is formatted with ConvertPrintingAmount(text, 2, False), and the same
            ' arguments are used for every amount on this page.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox57.Text, 2, False), MyControlFont, Brushes.Black, myRect, sf)

            myRect.Y = y + 423
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox58.Text, 2, False), MyControlFont, Brushes.Black, myRect, sf)

            myRect.X = x + 460
            myRect.Y = y + 350
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox28.Text, 2, False), MyControlFont, Brushes.Black, myRect, sf)

            myRect.Y = y + 440
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox18.Text, 2, False), MyControlFont, Brushes.Black, myRect, sf)

            myRect.Y = y + 463
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox19.Text, 2, False), MyControlFont, Brushes.Black, myRect, sf)

            myRect.Y = y + 488
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox20.Text, 2, False), MyControlFont, Brushes.Black, myRect, sf)

            myRect.Y = y + 530
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox21.Text, 2, False), MyControlFont, Brushes.Black, myRect, sf)

            myRect.Y = y + 558
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox22.Text, 2, False), MyControlFont, Brushes.Black, myRect, sf)

            myRect.Y = y + 580
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox23.Text, 2, False), MyControlFont, Brushes.Black, myRect, sf)

            myRect.Y = y + 620
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox24.Text, 2, False), MyControlFont, Brushes.Black, myRect, sf)

            myRect.Y = y + 644
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox25.Text, 2, False), MyControlFont, Brushes.Black, myRect, sf)

            myRect.Y = y + 680
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox26.Text, 2, False), MyControlFont, Brushes.Black, myRect, sf)

            myRect.Y = y + 704
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox27.Text, 2, False), MyControlFont, Brushes.Black, myRect, sf)

        Finally
            ' Registering in Finally means these objects are added to m_PrintResources even when
            ' drawing throws, so ActPrint_Click's DisposePrintResources call still reaches them.
            m_PrintResources.AddRange(New IDisposable() {myimg, sf, MyControlFont, MyControlFont8})
        End Try

    End Sub

End Class
