' Prints the 940 form to a PDF with the C1Pdf document on the form and, for some customers, also
' writes the same entries to an XML file. ActPrint_Click clears the document, draws pages one to
' three and sometimes a fourth, saves the PDF into the company folder under the database path,
' passes it to StartAndWaitProcess and then deletes it. The user is asked through ErrorForm
' whether to create the XML file only when the customer module flag holds and the save succeeded.
' Create940InformationFile then builds that file from the same text boxes and check boxes with
' XmlWriter.
Imports C1.C1Pdf
Imports System.IO

Partial Class PR_940_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' These five boxes are the only inputs to the M_2_940_2 section of the XML file, in the order
    ''' TextBox31 to TextBox35.
    ''' </summary>
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Closes the form without printing; nothing is saved or written.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Draws the form into C1PdfDocument1, saves it as a temporary PDF, hands it on, and then may
    ''' offer to write the XML file.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Dim myPDFFileName As String
        Dim myFolderPath As String
        Dim blnDNR As Boolean
        ' Becomes True only after Save returns, so the XML offer in Finally is skipped when
        ' drawing or saving fails.
        Dim blnSaved As Boolean = False

        ' Starts from an empty document so pages from an earlier print are not carried into this
        ' one.
        C1PdfDocument1.Clear()
        ' When the amount in TextBox27 is above zero and neither declaration box is ticked,
        ' CheckBox3 is ticked for the user. For example, 20 with both boxes clear leaves CheckBox3
        ' checked, which later writes the "yes" text into com_study1.
        If ToDecimal(TextBox27.Text) > 0 And CheckBox2.Checked = False And CheckBox3.Checked = False Then
            CheckBox3.Checked = True
        End If
        ' The PDF goes into the company's own folder under the database path; Finally deletes the
        ' same path again.
        myFolderPath = g_strDatabasePath & g_strMyCompanyID & LETTER_BACKSLASH
        myPDFFileName = myFolderPath & FILE_940_PDF
        ' Set before Try so Finally can read it. Mid counts from 1, so this tests the 13th
        ' character of the module string; a shorter string gives an empty result and so False.
        blnDNR = IIf(Mid(g_strCustomerModules, 13, 1) = MODULES_DD2, True, False)
        Try
            PrintPage_1()
            PrintPage_2()
            PrintPage_3()
            ' Decimal.Parse throws on empty or non-numeric text. Control then goes to Catch, the
            ' PDF is not saved, and no XML offer follows.
            If Decimal.Parse(TextBox24.Text) > 0 Then
                PrintPage_4()
            End If

            ' Save must finish before blnSaved is set. If StartAndWaitProcess throws afterwards,
            ' blnSaved stays True and the XML offer is still made.
            C1PdfDocument1.Save(myPDFFileName)
            blnSaved = True
            StartAndWaitProcess(myPDFFileName)
        Catch myException As System.Exception
            MsgBox("Error: " & myException.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The PDF is removed on every path, whether the print succeeded or failed, so it
            ' exists only while StartAndWaitProcess runs.
            If File.Exists(myPDFFileName) Then
                My.Computer.FileSystem.DeleteFile((myPDFFileName))
            End If
            ' Empties the document again and releases the print resources so the next click starts
            ' fresh.
            C1PdfDocument1.Clear()
            DisposePrintResources(m_PrintResources)
            ' The offer to write the XML file comes only once the form has been drawn and saved
            ' whole.
            If blnDNR = True AndAlso blnSaved Then
                ' With g_blnFlagYes set, the dialog can return Yes; only that answer creates the
                ' XML file.
                Dim myFormSelection As New ErrorForm
                myFormSelection.g_blnFlagYes = True
                myFormSelection.g_strTextMSG = MSGFileE003
                If myFormSelection.ShowDialog = DialogResult.Yes Then
                    Create940InformationFile(g_Year)
                End If
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Writes the form entries for the given year to an indented XML file in the company folder.
    ''' The root element holds three sections, M_1_940_1, M_2_940_2 and M_3_940_3, which follow the
    ''' form's pages.
    ''' </summary>
    Private Sub Create940InformationFile(ByVal strYear As String)
        Dim myFileXML As String = FILE_PNIN & strYear & ".xml"
        ' Despite its name, this holds the full path of the XML file, not the folder.
        Dim myFolderPath As String = g_strDatabasePath & g_strMyCompanyID & LETTER_BACKSLASH & myFileXML

        ' Any earlier file for the same year is removed first, so the new file replaces it.
        If File.Exists(myFolderPath) Then
            My.Computer.FileSystem.DeleteFile((myFolderPath))
        End If
        Dim xws As New System.Xml.XmlWriterSettings()
        xws.Indent = True

        ' The method has no Catch. If a write throws, Finally closes the writer and the exception
        ' leaves the method, possibly with a partly written file left on disk.
        Dim xw As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(myFolderPath, xws)
        Try

        With xw
            .WriteStartDocument()
            .WriteStartElement("L_1_940_INFO_in")
            ' Page 1 المرحلة الأساسية 
            .WriteStartElement("M_1_940_1")
            ' The two boxes are joined with + and no separator. For example, "12" and "345" give
            ' "12345".
            .WriteStartElement("com_analytical_code")
            .WriteString(TextBox8.Text + TextBox9.Text)
            .WriteEndElement()
            ' هل انت ترغب فى التعرف علي معلومات عامة عن الصفحات .... الاولي 
            .WriteStartElement("com_adpoper_p01_a")
            ' Every check box element is always written. When the box is not ticked, it carries a
            ' sentence for "no" or, for the change cases below, a single "-".
            If CheckBox1.Checked = True Then
                .WriteString("تعم ارغب فى التعرف علي المعلومات الاولي التى تترك الي جميع الصفحات و التي اريد تكرارها في جميع الصفحات قادمة")
            Else
                .WriteString("لا اريد اي معلومات اذ لا تتغير مثل سنة التقدير و اسم الشركة و غيرها")
            End If
            .WriteEndElement()
            ' لجميع الصفحات القادمة
            .WriteStartElement("com_adpoper_p01_b")
            If CheckBox16.Checked = True Then
                .WriteString("نعم أرغب في تكرار نفس المعلومات الأساسية لجميع الصفحات القادمة")
            Else
                .WriteString("لا أرغب في ادخال المعلومات الأساسية الا لصفحة واحدة")
            End If
            .WriteEndElement()
            ' سنة التقدير
            .WriteStartElement("com_adpoper_p01_c")
            .WriteString(TextBox28.Text)
            .WriteEndElement()
            ' اسم الشركة
            .WriteStartElement("com_adpoper_p01_d")
            .WriteString(TextBox57.Text)
            .WriteEndElement()
            ' حالات تغيير المستند
            ' حالة تغيير الإسم
            .WriteStartElement("com_adpoper_p01_1")
            If CheckBox18.Checked = True Then
                .WriteString("تغيير الإسم")
            Else
                .WriteString("-")
            End If
            .WriteEndElement()
            ' حالة تغيير العنوان
            .WriteStartElement("com_adpoper_p01_2")
            If CheckBox20.Checked = True Then
                .WriteString("تغيير العنوان")
            Else
                .WriteString("-")
            End If
            .WriteEndElement()
            ' حالة تغيير الرقم الضريبي
            .WriteStartElement("com_adpoper_p01_3")
            If CheckBox22.Checked = True Then
                .WriteString("تغيير الرقم الضريبي")
            Else
                .WriteString("-")
            End If
            .WriteEndElement()
            ' حالة تغيير المساهمين لهذه السنة
            .WriteStartElement("com_adpoper_p01_4")
            If CheckBox17.Checked = True Then
                .WriteString("تغيير عدد المساهمين لهذه السنة")
            Else
                .WriteString("-")
            End If
            .WriteEndElement()
            ' حالة تغيير عدد اسهم المساهمين
            .WriteStartElement("com_adpoper_p01_5")
            If CheckBox19.Checked = True Then
                .WriteString("تغير عدد اسهم المساهمين لهذه السنة")
            Else
                .WriteString("-")
            End If
            .WriteEndElement()
            ' عدد الشركاء
            .WriteStartElement("com_numtaxpayer_code")
            .WriteString(TextBox58.Text)
            .WriteEndElement()
            '#إسم الجهة
            .WriteStartElement("com_name_address1")
            .WriteString(TextBox18.Text)
            .WriteEndElement()
            '#عنوان الجهة
            .WriteStartElement("com_name_address2")
            .WriteString(TextBox19.Text)
            .WriteEndElement()
            '#الرقم الضريبي
            .WriteStartElement("com_name_address3")
            .WriteString(TextBox20.Text)
            .WriteEndElement()
            '#الفئة
            .WriteStartElement("com_name_address4")
            .WriteString(TextBox21.Text)
            .WriteEndElement()
            '#الفرع
            .WriteStartElement("com_name_address5")
            .WriteString(TextBox22.Text)
            .WriteEndElement()
            '#فترة التقدير
            .WriteStartElement("com_codeyearper")
            .WriteString(TextBox23.Text)
            .WriteEndElement()
            '#النشاط الاقتصادي الرئيسي
            .WriteStartElement("activite1")
            .WriteString(TextBox24.Text)
            .WriteEndElement()
            '#النشاط الاقتصادي الأولي
            .WriteStartElement("activite2")
            .WriteString(TextBox25.Text)
            .WriteEndElement()
            '#النشاط الاقتصادي التانوي
            .WriteStartElement("activite3")
            .WriteString(TextBox26.Text)
            .WriteEndElement()
            '#المبلغ الاجمالي
            .WriteStartElement("com_decaprice")
            .WriteString(TextBox27.Text)
            .WriteEndElement()
            '# هل يمكن ان تقدم الشركة اقرار سنوي ضريبي على الدخل للاشخاص المعنوية ؟
            .WriteStartElement("com_study")
            If CheckBox2.Checked = True Then
                .WriteString("نعم يجب ان تقدم الشركة الاقرار الخراجي السنوي")
            Else
                .WriteString("لا لايجب على الشركة ان تقدم هذا الاقرار")
            End If
            .WriteEndElement()
            '#هل قدمت الشركة الاقرار الضريبي السنوي؟
            .WriteStartElement("com_study1")
            If CheckBox3.Checked = True Then
                .WriteString("نعم يجب ان تقدم الشركة الاقرار الخراجي السنوي (مبلغ الاقرار اعلى من 15 دينار")
            Else
                .WriteString("لا لايجب على الشركة ان تقدم هذا الاقرار")
            End If
            .WriteEndElement()
            '# اقرار سنوي دون وجود نشاط خلال الفترة 
            .WriteStartElement("com_question_inform")
            If CheckBox6.Checked = True Then
                ' The text is fixed whatever year was passed in strYear.
                .WriteString("نعم , الشركة لم تزاول أي عمليات خلال الفترة لسنة 2016 وفقا لأحكام المادة 14 من قانون رقم 17 لسنة 2010 المعدل")
            Else
                .WriteString("لا , لم تقدم الشركة اقرار سنوي بدون عمليات ضريبية")
            End If
            .WriteEndElement()
            ' وفي حالة طلب الشركة إعفائها مؤقتاً من تقديم اقرارها الضريبي .. يرجى بيان أسباب الطلب
            .WriteStartElement("com_question_inform1")
            If CheckBox7.Checked = True Then
                .WriteString("وفي حالة طلب الشركة اعفائها مؤقتا من تقديم الاقرار يرجى بيان اسباب الطلب")
            Else
                .WriteString("لا , لا ترغب الشركة في اعفائها المؤقت من تقديم الاقرار")
            End If
            .WriteEndElement()
            '# بيان الاسباب 1
            .WriteStartElement("com_reason_inform1")
            .WriteString(TextBox248.Text)
            .WriteEndElement()
            '# بيان الاسباب 2
            .WriteStartElement("com_reason_inform2")
            .WriteString(TextBox249.Text)
            .WriteEndElement()
            ' Closes M_1_940_1. The root element L_1_940_INFO_in stays open until
            ' WriteEndDocument.
            .WriteEndElement()
            ' Page2 المرفقات
            .WriteStartElement("M_2_940_2")
            '# فرع الشركة
            .WriteStartElement("com_secteur") ' قطاع
            .WriteString(TextBox31.Text)
            .WriteEndElement()
            .WriteStartElement("com_dir") ' مديرية
            .WriteString(TextBox32.Text)
            .WriteEndElement()
            .WriteStartElement("com_dep") ' مركز
            .WriteString(TextBox33.Text)
            .WriteEndElement()
            .WriteStartElement("com_num_siren") ' سجل الترخيص
            .WriteString(TextBox34.Text)
            .WriteEndElement()
            .WriteStartElement("com_prive_acc") ' وفاة الشخص الطبيعي 
            .WriteString(TextBox35.Text)
            .WriteEndElement()
            ' Closes M_2_940_2 after its five fixed elements.
            .WriteEndElement()

            .WriteStartElement("M_3_940_3")
            ' علي الشركة ان تقدم ملاحق للمرفقات
            .WriteStartElement("com_ajout_car")
            Dim I As Integer
            ' Walks 53 rows, 0 to 52, so the three text box arrays and listState need at least 53
            ' entries, or indexing throws.
            For I = 0 To 52
                ' Only rows whose box in myTextBoxArray6 shows exactly "-" get a com_Ligne entry.
                ' If no row matches, com_ajout_car is written empty.
                If myTextBoxArray6(I).Text = "-" Then
                    .WriteStartElement("com_Ligne")
                    .WriteAttributeString("Ligne", listState(I))
                    .WriteStartElement("com_masse")
                    .WriteString(myTextBoxArray3(I).Text)
                    .WriteEndElement()
                    .WriteStartElement("com_code")
                    ' Row 52 carries its own com_code text; every other matching row shares one
                    ' text.
                    Select Case I
                        Case 52
                            .WriteString("فرق بين طابع انشاء و طابع مدفوع 2")
                        Case Else
                            .WriteString("فرق بين طابين انشاء و طابع مدفوع")
                    End Select
                    .WriteEndElement()
                    .WriteStartElement("com_mttax")
                    .WriteString(myTextBoxArray5(I).Text)
                    .WriteEndElement()
                    .WriteEndElement()
                End If
            Next
            .WriteEndElement()
            .WriteStartElement("com_ajout_car_9")
            .WriteString(TextBox236.Text)
            .WriteEndElement()
            .WriteEndElement()

            ' WriteEndDocument closes every element still open, here the root, and completes the
            ' document.
            .WriteEndDocument()
            .Close()
        End With
        Finally
            ' Runs even when a write fails, so the file handle is released in both cases.
            xw.Close()
        End Try
    End Sub
End Class
