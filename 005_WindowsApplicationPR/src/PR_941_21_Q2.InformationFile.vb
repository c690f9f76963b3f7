' Exports the quarterly 941 return entered on this form to an indented XML file in the current
' company's folder. One method removes any earlier file for the same year and quarter, then walks
' the form's text boxes, check boxes and three per-month control collections in a fixed order. It
' writes a ReturnHeader block and then a ReturnData block holding IRS941, IRS941ScheduleB and
' TaxLiabilityDetail. Blank amounts become "0.00", blank counts become "00", and each check box
' becomes "X" or an empty element.
Imports System.Xml

Partial Class PR_941_21_Q2
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' The year and quarter only shape the file name. Every value in the XML comes from this form's
    ''' controls or from globals at the moment of the call, so the form must already be filled in.
    ''' Nothing is returned, and a failure from the file system or the writer propagates to the
    ''' caller.
    ''' </summary>
    Private Sub Create941InformationFile(ByVal strYear As String, ByVal strQuarter As String)

        Dim settings As New XmlWriterSettings()
        settings.Indent = True

        Dim strXMLFileName As String
        ' For example, strYear "2021" and strQuarter "2" give "941_24_2021_Q2.XML". Neither
        ' argument is checked, so whatever text is passed goes into the name as is.
        strXMLFileName = "941_24_" + strYear + "_Q" + strQuarter + ".XML"
        Dim strXMLFileNameWithPath As String
        ' A backslash is added only between the company ID and the file name. g_strDatabasePath
        ' must therefore already end with a separator for the company ID to form a subfolder, and
        ' that folder must exist or XmlWriter.Create fails.
        strXMLFileNameWithPath = g_strDatabasePath + g_strMyCompanyID + "\" + strXMLFileName

        ' Removes any earlier export for the same year and quarter before the writer creates the
        ' file, so each call leaves exactly one file built from the current form state.
        If System.IO.File.Exists(strXMLFileNameWithPath) = True Then
            My.Computer.FileSystem.DeleteFile(strXMLFileNameWithPath)
        End If

        Dim writer As XmlWriter
        ' The writer is created before the Try. If Create throws, there is no writer to close and
        ' the Finally block never runs.
        writer = XmlWriter.Create(strXMLFileNameWithPath, settings)
        Try

        With writer

            ' WriteStartDocument emits the XML declaration. Element order below is the output
            ' order, and every WriteStartElement must be balanced by a WriteEndElement at the same
            ' nesting level, or later elements land under the wrong parent.
            .WriteStartDocument()
            'Write the Root element
            .WriteStartElement("IRSTaxData")
            'Declare the first child and its element data
            .WriteStartElement("ReturnHeader")
            ' Unlike the other header fields, this value comes from a setup global converted with
            ' CStr rather than from a text box.
            .WriteStartElement("PreparerFirmGrp")
            .WriteString(CStr(g_intDefaultPrintOwnerNameFirst_Setup))
            .WriteEndElement()

            .WriteStartElement("PreparerFirmEIN")
            .WriteString(TextBox8.Text)
            .WriteEndElement()

            .WriteStartElement("FilerEIN")
            .WriteString(TextBox9.Text)
            .WriteEndElement()

            .WriteStartElement("FilerName")
            .WriteString(TextBox10.Text)
            .WriteEndElement()

            ' Check boxes follow one convention throughout the file: checked writes "X", unchecked
            ' writes an element with no text. The element is always present either way.
            .WriteStartElement("FinalReturnInd")
            If CheckBox1.Checked = True Then
                .WriteString("X")
            Else
                .WriteString("")
            End If

            .WriteEndElement()

            .WriteStartElement("FilerAddress")
            .WriteString(TextBox11.Text)
            .WriteEndElement()

            .WriteStartElement("FilerCityTown")
            .WriteString(TextBox12.Text)
            .WriteEndElement()

            .WriteStartElement("FilerState")
            .WriteString(TextBox189.Text)
            .WriteEndElement()

            .WriteStartElement("FilerZIP")
            .WriteString(TextBox191.Text)
            .WriteEndElement()

            .WriteStartElement("FilerZIPExt")
            .WriteString(TextBox190.Text)
            .WriteEndElement()

            .WriteStartElement("FilerCountryName")
            .WriteString(TextBox192.Text)
            .WriteEndElement()


            ' Header text fields are copied verbatim with no default. A blank box yields an empty
            ' element, and WriteString escapes characters such as & and < so user text cannot
            ' break the markup.
            .WriteStartElement("PreparerPerson")
            .WriteString(TextBox13.Text)
            .WriteEndElement()

            .WriteStartElement("PreparerFirmName")
            .WriteString(TextBox14.Text)
            .WriteEndElement()

            .WriteStartElement("PreparerPhoneNum")
            .WriteString(TextBox15.Text)
            .WriteEndElement()

            .WriteStartElement("PreparerFirmAddress")
            .WriteString(TextBox16.Text)
            .WriteEndElement()

            .WriteStartElement("PreparerFirmCityTown")
            .WriteString(TextBox17.Text)
            .WriteEndElement()

            .WriteStartElement("PreparerFirmState")
            .WriteString(TextBox18.Text)
            .WriteEndElement()

            .WriteStartElement("PreparerFirmZIP")
            .WriteString(TextBox19.Text)
            .WriteEndElement()

            .WriteStartElement("PreparerFirmZIPExt")
            .WriteString(TextBox20.Text)
            .WriteEndElement()

            .WriteStartElement("PreparerFirmCountryName")
            .WriteString(TextBox21.Text)
            .WriteEndElement()


            .WriteStartElement("ThirdPartyDesignee")
            .WriteString(TextBox22.Text)
            .WriteEndElement()

            .WriteStartElement("DesigneeName")
            .WriteString(TextBox23.Text)
            .WriteEndElement()

            .WriteStartElement("DesigneePhoneNum")
            .WriteString(TextBox24.Text)
            .WriteEndElement()

            .WriteStartElement("DesigneePIN")
            .WriteString(TextBox25.Text)
            .WriteEndElement()

            .WriteStartElement("DesigneeCountryName")
            .WriteString(TextBox188.Text)
            .WriteEndElement()

            .WriteStartElement("DesigneeCityTown")
            .WriteString(TextBox193.Text)
            .WriteEndElement()

            .WriteStartElement("DesigneeState")
            .WriteString(TextBox194.Text)
            .WriteEndElement()

            ' Closes ReturnHeader. ReturnData, opened next, is never closed explicitly; it stays
            ' open around IRS941, IRS941ScheduleB and TaxLiabilityDetail until WriteEndDocument.
            .WriteEndElement() '</ReturnHeader>

            .WriteStartElement("ReturnData") '<ReturnData>

            .WriteStartElement("IRS941")

            ' Counts default to "00" when blank. Any non-blank text, numeric or not, is written
            ' unchanged, since nothing here parses or validates it.
            .WriteStartElement("TotalEmployees")
            If TextBox195.Text.Length = 0 Then
                .WriteString("00")
            Else
                .WriteString(TextBox195.Text)
            End If

            .WriteEndElement()

            ' Money fields default to "0.00" when the box is empty. Only a zero-length string
            ' triggers the default, so a box holding just spaces is written as spaces.
            .WriteStartElement("Line1Wages")
            If TextBox187.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox187.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line1TotalWithheld")
            If TextBox218.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox218.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line2SocialSecurityWages")
            If TextBox196.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox196.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line2SSTaxesWitheld")
            If TextBox198.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox198.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line3MedicareWages")
            If TextBox199.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox199.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line3MedicareTaxWithheld")
            If TextBox197.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox197.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line5bSSandMedicareTips")
            If TextBox200.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox200.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line6TaxesWithTips")
            If TextBox201.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox201.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line7aCOBRAPremAssistance")
            If TextBox26.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox26.Text)
            End If

            .WriteEndElement()

            ' Like TotalEmployees, this individual count defaults to "00" rather than "0.00".
            .WriteStartElement("Line7bNumberOfIndiv")
            If TextBox214.Text.Length = 0 Then
                .WriteString("00")
            Else
                .WriteString(TextBox214.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line10TotalTaxesBeforeAdjust")
            If TextBox215.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox215.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line11CurrentQuarterAdjust")
            If TextBox216.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox216.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line13TotalTaxesAfterAdjust")
            If TextBox217.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox217.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line14TotalDeposits")
            If TextBox27.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox27.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line14BalanceDue")
            If TextBox28.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox28.Text)
            End If

            .WriteEndElement()

            ' Each of these check boxes is written on its own. The code does not force the applied
            ' and refunded options, or the two depositor options, to be mutually exclusive, so
            ' both can come out as "X".
            .WriteStartElement("Line14OverpaymentApplied")
            If CheckBox2.Checked = True Then
                .WriteString("X")
            Else
                .WriteString("")
            End If

            .WriteEndElement()

            .WriteStartElement("Line14OverpaymentRefunded")
            If CheckBox3.Checked = True Then
                .WriteString("X")
            Else
                .WriteString("")
            End If

            .WriteEndElement()

            .WriteStartElement("Line15MonthlyScheduleDepositor")
            If CheckBox4.Checked = True Then
                .WriteString("X")
            Else
                .WriteString("")
            End If

            .WriteEndElement()

            .WriteStartElement("Line15ScheduleBDepositor")
            If CheckBox5.Checked = True Then
                .WriteString("X")
            Else
                .WriteString("")
            End If

            .WriteEndElement()

            .WriteStartElement("Line16LiabilityForFirstMonth")
            If TextBox31.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox31.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line16LiabilityForSecondMonth")
            If TextBox32.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox32.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line16LiabilityForThirdMonth")
            If TextBox33.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox33.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line16TotalLiabilityForQuarter")
            If TextBox34.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox34.Text)
            End If

            .WriteEndElement()

            ' This is the last child of IRS941; the WriteEndElement after it closes IRS941 and
            ' returns to the ReturnData level.
            .WriteStartElement("MacSemiweeklyScheduleDepositor")
            If CheckBox6.Checked = True Then
                .WriteString("X")
            Else
                .WriteString("")
            End If

            .WriteEndElement()
            .WriteEndElement() ''<IRS941>

            ' IRS941ScheduleB is a sibling of IRS941 inside ReturnData, not a child of it.
            .WriteStartElement("IRS941ScheduleB")

            .WriteStartElement("ActAsFormScheduleB")
            If CheckBox7.Checked = True Then
                .WriteString("X")
            Else
                .WriteString("")
            End If

            .WriteEndElement()

            .WriteStartElement("TotalTaxYearLiability")
            If TextBox35.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox35.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("MonthlySchHline1")
            If CheckBox8.Checked = True Then
                .WriteString("X")
            Else
                .WriteString("")
            End If

            .WriteEndElement()

            .WriteStartElement("SemiWeeklyScheduleB")
            If CheckBox12.Checked = True Then
                .WriteString("X")
            Else
                .WriteString("")
            End If

            .WriteEndElement()

            ' Only ten day elements are produced, fed one by one from TextBox204 through
            ' TextBox213, each with the same "0.00" default for a blank box.
            .WriteStartElement("Line1TaxLiabilityJulyDay01")
            If TextBox204.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox204.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line1TaxLiabilityJulyDay02")
            If TextBox205.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox205.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line1TaxLiabilityJulyDay03")
            If TextBox206.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox206.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line1TaxLiabilityJulyDay04")
            If TextBox207.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox207.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line1TaxLiabilityJulyDay05")
            If TextBox208.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox208.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line1TaxLiabilityJulyDay06")
            If TextBox209.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox209.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line1TaxLiabilityJulyDay07")
            If TextBox210.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox210.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line1TaxLiabilityJulyDay08")
            If TextBox211.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox211.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line1TaxLiabilityJulyDay09")
            If TextBox212.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox212.Text)
            End If

            .WriteEndElement()

            .WriteStartElement("Line1TaxLiabilityJulyDay10")
            If TextBox213.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox213.Text)
            End If

            .WriteEndElement()

            .WriteEndElement() ''<IRS941ScheduleB>

            ' TaxLiabilityDetail is the third child of ReturnData. Its three month blocks are
            ' built from the Month_1, Month_2 and Month_3 control collections rather than from
            ' named text boxes.
            .WriteStartElement("TaxLiabilityDetail")

            .WriteStartElement("QuarterMonth1")

            ' The index runs from 1 to Count, so the collection is read with 1-based positions.
            ' Only controls with text produce an entry, and the indexvar attribute records the
            ' position so skipped days stay identifiable. For example, if only positions 3 and 15
            ' hold text, two TaxLibilityMonthlyDepositor elements are written, with indexvar "3"
            ' and "15".
            For i = 1 To Month_1.Count
                ' Blank day boxes are skipped instead of being written as "0.00", unlike the fixed
                ' Schedule B fields. If every box is blank, QuarterMonth1 is written with no
                ' children.
                If Len(Month_1(i).Text) > 0 Then
                    .WriteStartElement("TaxLibilityMonthlyDepositor")
                    .WriteAttributeString("indexvar", i.ToString())
                    .WriteStartElement("Month1DayLiability")
                    .WriteString(Month_1(i).Text)
                    .WriteEndElement()
                    .WriteEndElement()
                End If
            Next i
            .WriteEndElement() '<QuarterMonth1>

            .WriteStartElement("QuarterMonth2")

            ' Same pattern as the first month, using Month_2 and the Month2DayLiability child
            ' name. The entry element name is shared across all three months, and only the parent
            ' QuarterMonth element tells them apart.
            For j = 1 To Month_2.Count
                If Len(Month_2(j).Text) > 0 Then
                    .WriteStartElement("TaxLibilityMonthlyDepositor")
                    .WriteAttributeString("indexvar", j.ToString())
                    .WriteStartElement("Month2DayLiability")
                    .WriteString(Month_2(j).Text)
                    .WriteEndElement()
                    .WriteEndElement()
                End If
            Next j
            .WriteEndElement() '<QuarterMonth2>

            .WriteStartElement("QuarterMonth3")
            ' Same pattern for Month_3. Each month's indexvar numbering restarts at 1, so indexvar
            ' is unique only within its own QuarterMonth block.
            For k = 1 To Month_3.Count
                If Len(Month_3(k).Text) > 0 Then
                    .WriteStartElement("TaxLibilityMonthlyDepositor")
                    .WriteAttributeString("indexvar", k.ToString())
                    .WriteStartElement("Month3DayLiability")
                    .WriteString(Month_3(k).Text)
                    .WriteEndElement()
                    .WriteEndElement()
                End If
            Next k
            .WriteEndElement() '<QuarterMonth3>

            ' The three daily totals and the overall total are written without a default, so a
            ' blank box yields an empty element rather than "0.00". The totals are taken as typed
            ' and are not recomputed from the day entries above.
            .WriteStartElement("Daily1Total")
            .WriteString(TextBox87.Text)
            .WriteEndElement()

            .WriteStartElement("Daily2Total")
            .WriteString(TextBox119.Text)
            .WriteEndElement()

            .WriteStartElement("Daily3Total")
            .WriteString(TextBox151.Text)
            .WriteEndElement()

            .WriteStartElement("TotalTaxLiabilityForMonth")
            .WriteString(TextBox152.Text)
            .WriteEndElement()

            .WriteEndElement() '<TaxLiabilityDetail>

            ' WriteEndDocument closes every element still open, here ReturnData and then the
            ' IRSTaxData root, which have no explicit WriteEndElement.
            .WriteEndDocument()
            ' Closing here flushes the completed document to disk on the normal path.
            .Close()

        End With
        Finally
            ' Runs whether or not writing threw, so the file handle is released either way. After
            ' an exception, the file on disk keeps whatever had been written before the failure.
            writer.Close()
        End Try
    End Sub
End Class
