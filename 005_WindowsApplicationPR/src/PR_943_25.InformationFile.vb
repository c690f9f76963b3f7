' Saves the values currently in the form's text boxes and check boxes as an indented XML payroll
' report in the active company's folder under the database directory. The single routine runs from
' top to bottom: it builds the target path from the year, deletes any file already at that path,
' then streams one XmlWriter through three sections under a PayrollReport root. Those sections
' hold policy data, contact data, and payroll data, and the payroll section has twelve month
' groups followed by thirteen retirement type fields. The routine reads the globals
' g_strDatabasePath and g_strMyCompanyID and the controls as they stand at call time, so those
' globals must be set first.
Imports System.Windows.Forms
Imports System.IO
Imports System.Xml
Partial Class PR_943_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm


    ''' <summary>
    ''' Writes the whole document in one pass with no error handling. Any failure to delete, create
    ''' or write the file raises an exception to the caller, and the Using block still disposes the
    ''' writer.
    ''' </summary>
    Private Sub Create943InformationFile(ByVal strYear As String, ByVal strQuarter As String)

        Dim strFileName As String
        ' The name is built only from the year, with "20" put in front, so a two-digit year is
        ' expected. For example, "24" gives "941-2024.xml", but "2024" would give
        ' "941-202024.xml".
        strFileName = "941-20" & strYear & ".xml"

        Dim strEmployerXmlPath As String
        ' The parts are joined as plain strings, so g_strDatabasePath must already end with a path
        ' separator. The company folder must also exist, or XmlWriter.Create fails when it tries
        ' to open the file.
        strEmployerXmlPath = g_strDatabasePath + g_strMyCompanyID + "\" + strFileName

        ' Deletes any earlier file for the same year first, so each run starts from an empty file
        ' rather than adding to old output. DeleteFile throws if another process has the file
        ' open.
        If IO.File.Exists(strEmployerXmlPath) Then
            My.Computer.FileSystem.DeleteFile(strEmployerXmlPath)
        End If

        Dim settings As XmlWriterSettings = New XmlWriterSettings()
        ' Indenting only adds line breaks and spaces between elements, so the text inside each
        ' element is written exactly as entered.
        settings.Indent = True
        ' Opening the writer creates the file on disk, so the path must be complete and writable
        ' at this point.
        Using writer As XmlWriter = XmlWriter.Create(strEmployerXmlPath, settings)

        With writer
            ' Writes the XML declaration. It must come before the root element because the writer
            ' enforces document order.
            .WriteStartDocument()

            ' Opens the root element. It is never closed by its own WriteEndElement;
            ' WriteEndDocument closes it at the end.
            .WriteStartElement("PayrollReport")

            ' Each WriteEndElement closes the element opened most recently. Every field below is a
            ' start, text and end triple, so one missing or extra call would shift every later
            ' element into the wrong parent.
            .WriteStartElement("policyInformation")

            .WriteStartElement("policyHolderCustomerCode")
            If CheckBox9.Checked Then .WriteString("042") Else .WriteString("042")
            .WriteEndElement()


            .WriteStartElement("policyHolderGroupCode")
            If CheckBox1.Checked Then .WriteString("56B") Else .WriteString("56B")
            .WriteEndElement()

            .WriteStartElement("payrollFrequency")
            ' Text box contents are written as typed, with no trimming or checks. WriteString
            ' escapes characters such as < and &, so free text cannot break the XML.
            .WriteString(TextBox8.Text)
            .WriteEndElement()

            .WriteStartElement("payrollCode")
            .WriteString(TextBox9.Text)
            .WriteEndElement()

            .WriteStartElement("companyName")
            .WriteString(TextBox10.Text)
            .WriteEndElement()

            .WriteStartElement("addressStreet")
            .WriteString(TextBox11.Text)
            .WriteEndElement()

            .WriteStartElement("addressLine2")
            .WriteString(TextBox12.Text)
            .WriteEndElement()

            .WriteStartElement("addressCity")
            .WriteString(TextBox13.Text)
            .WriteEndElement()

            .WriteStartElement("addressState")
            .WriteString(TextBox14.Text)
            .WriteEndElement()

            .WriteStartElement("addressZipCode")
            .WriteString(TextBox15.Text)
            .WriteEndElement()


            .WriteStartElement("addressZipCode4")
            .WriteString(TextBox16.Text)
            .WriteEndElement()

            .WriteStartElement("addressZipCode5")
            .WriteString(TextBox17.Text)
            .WriteEndElement()

            .WriteStartElement("arrangementTypeCode")
            .WriteString(TextBox18.Text)
            .WriteEndElement()

            .WriteStartElement("policyInsuredSIC")
            .WriteString(TextBox444.Text)
            .WriteEndElement()

            .WriteStartElement("policyInsuredNAICS")
            .WriteString(TextBox455.Text)
            .WriteEndElement()

            .WriteStartElement("policyReportingPeriodYear")
            .WriteString(TextBox460.Text)
            .WriteEndElement()

            .WriteStartElement("payrollReportingPeriod")
            .WriteString(TextBox20.Text)
            .WriteEndElement()

            .WriteStartElement("totalNumberOfReportsFiled")
            .WriteString(TextBox47.Text)
            .WriteEndElement()

            .WriteStartElement("clientServiceRepresentative")
            ' Check boxes become one-letter codes: checked writes the first value and unchecked
            ' writes the second. This field uses Y and N.
            If CheckBox2.Checked Then .WriteString("Y") Else .WriteString("N")
            .WriteEndElement()

            .WriteStartElement("payrollCosolidation")
            If CheckBox3.Checked Then .WriteString("Y") Else .WriteString("N")
            .WriteEndElement()

            .WriteStartElement("previousNumberInAcord10059")
            .WriteString(TextBox458.Text)
            .WriteEndElement()

            .WriteStartElement("reportingAdjustmentsResubmissions")
            ' This flag uses R for checked rather than Y, unlike the other Y/N flags around it.
            If CheckBox13.Checked Then .WriteString("R") Else .WriteString("N")
            .WriteEndElement()

            .WriteStartElement("reportReSubmission")
            If CheckBox12.Checked Then .WriteString("Y") Else .WriteString("N")
            .WriteEndElement()

            .WriteStartElement("townShipClassCode")
            .WriteString(TextBox457.Text)
            .WriteEndElement()


            ' Closes policyInformation so that the contact fields that follow become siblings of
            ' it under the root, not children.
            .WriteEndElement()


            .WriteStartElement("purfInformation")

            .WriteStartElement("purfDataInputMethod")
            ' Here the check box chooses between K and M instead of Y and N.
            If CheckBox4.Checked Then .WriteString("K") Else .WriteString("M")
            .WriteEndElement()

            .WriteStartElement("reportContactable")
            If CheckBox5.Checked Then .WriteString("Y") Else .WriteString("N")
            .WriteEndElement()

            .WriteStartElement("reportContactEmail")
            .WriteString(TextBox21.Text)
            .WriteEndElement()


            .WriteStartElement("contactCompanyName")
            .WriteString(TextBox22.Text)
            .WriteEndElement()

            .WriteStartElement("contactName")
            .WriteString(TextBox23.Text)
            .WriteEndElement()

            .WriteStartElement("contactPhoneNumber")
            .WriteString(TextBox24.Text)
            .WriteEndElement()

            .WriteStartElement("contactFax")
            .WriteString(TextBox25.Text)
            .WriteEndElement()


            .WriteStartElement("contactStreet")
            .WriteString(TextBox26.Text)
            .WriteEndElement()

            .WriteStartElement("contactCity")
            .WriteString(TextBox27.Text)
            .WriteEndElement()

            .WriteStartElement("contactState")
            .WriteString(TextBox28.Text)
            .WriteEndElement()


            .WriteStartElement("contactZip")
            .WriteString(TextBox29.Text)
            .WriteEndElement()

            .WriteStartElement("assignedClientServicerName")
            .WriteString(TextBox30.Text)
            .WriteEndElement()

            .WriteStartElement("assignedClientServicerTitle")
            .WriteString(TextBox31.Text)
            .WriteEndElement()

            .WriteStartElement("assignedClientServicerPhoneNumber")
            .WriteString(TextBox32.Text)
            .WriteEndElement()


            .WriteStartElement("assignedClientServicerEmail")
            .WriteString(TextBox33.Text)
            .WriteEndElement()


            ' Closes purfInformation before the payroll section opens.
            .WriteEndElement()

            ' This element stays open across all twelve month groups and the retirement type
            ' fields, and closes only at the final WriteEndElement before WriteEndDocument.
            .WriteStartElement("reportedPayrollInformation")
            '****************************
            .WriteStartElement("reportedPayrollByMonth1")
            ' The loop runs from 1 to Count inclusive and indexes Month_1 with those values, so
            ' the collection is read 1-based. The same pattern repeats for Month_2 to Month_12.
            For iRow = 1 To Month_1.Count
                ' Empty boxes are skipped, but every group element is still written, so a month
                ' with no entries gives an empty reportedPayrollByMonth element.
                If Len(Month_1(iRow).Text) > 0 Then
                    .WriteStartElement("reportedPayroll")
                    ' The id is the row position, not a running count of rows written. For
                    ' example, if only rows 1 and 3 are filled, the ids are "1" and "3" and there
                    ' is no "2", so a reader can still match each value to its row.
                    .WriteAttributeString("id", iRow.ToString)

                    .WriteStartElement("reportedMonthPayroll")
                    .WriteString(Month_1(iRow).Text)
                    .WriteEndElement()

                    .WriteEndElement()
                End If
            Next
            ' Closes reportedPayrollByMonth1. Each later month group opens and closes its own
            ' element in the same way, so the groups are siblings inside
            ' reportedPayrollInformation.
            .WriteEndElement()
            '***
            .WriteStartElement("reportedPayrollByMonth2")
            For iRow = 1 To Month_2.Count
                If Len(Month_2(iRow).Text) > 0 Then
                    .WriteStartElement("reportedPayroll")
                    .WriteAttributeString("id", iRow.ToString)

                    .WriteStartElement("reportedMonthPayroll")
                    .WriteString(Month_2(iRow).Text)
                    .WriteEndElement()

                    .WriteEndElement()
                End If
            Next
            .WriteEndElement()
            '***
            .WriteStartElement("reportedPayrollByMonth3")
            For iRow = 1 To Month_3.Count
                If Len(Month_3(iRow).Text) > 0 Then
                    .WriteStartElement("reportedPayroll")
                    .WriteAttributeString("id", iRow.ToString)

                    .WriteStartElement("reportedMonthPayroll")
                    .WriteString(Month_3(iRow).Text)
                    .WriteEndElement()

                    .WriteEndElement()
                End If
            Next
            .WriteEndElement()
            '*****
            .WriteStartElement("reportedPayrollByMonth4")
            For iRow = 1 To Month_4.Count
                If Len(Month_4(iRow).Text) > 0 Then
                    .WriteStartElement("reportedPayroll")
                    .WriteAttributeString("id", iRow.ToString)

                    .WriteStartElement("reportedMonthPayroll")
                    .WriteString(Month_4(iRow).Text)
                    .WriteEndElement()

                    .WriteEndElement()
                End If
            Next
            .WriteEndElement()
            '****
            .WriteStartElement("reportedPayrollByMonth5")
            For iRow = 1 To Month_5.Count
                If Len(Month_5(iRow).Text) > 0 Then
                    .WriteStartElement("reportedPayroll")
                    .WriteAttributeString("id", iRow.ToString)

                    .WriteStartElement("reportedMonthPayroll")
                    .WriteString(Month_5(iRow).Text)
                    .WriteEndElement()

                    .WriteEndElement()
                End If
            Next
            .WriteEndElement()
            '****
            .WriteStartElement("reportedPayrollByMonth6")
            For iRow = 1 To Month_6.Count
                If Len(Month_6(iRow).Text) > 0 Then
                    .WriteStartElement("reportedPayroll")
                    .WriteAttributeString("id", iRow.ToString)

                    .WriteStartElement("reportedMonthPayroll")
                    .WriteString(Month_6(iRow).Text)
                    .WriteEndElement()

                    .WriteEndElement()
                End If
            Next
            .WriteEndElement()
            '****
            .WriteStartElement("reportedPayrollByMonth7")
            For iRow = 1 To Month_7.Count
                If Len(Month_7(iRow).Text) > 0 Then
                    .WriteStartElement("reportedPayroll")
                    .WriteAttributeString("id", iRow.ToString)

                    .WriteStartElement("reportedMonthPayroll")
                    .WriteString(Month_7(iRow).Text)
                    .WriteEndElement()

                    .WriteEndElement()
                End If
            Next
            .WriteEndElement()
            '****
            .WriteStartElement("reportedPayrollByMonth8")
            For iRow = 1 To Month_8.Count
                If Len(Month_8(iRow).Text) > 0 Then
                    .WriteStartElement("reportedPayroll")
                    .WriteAttributeString("id", iRow.ToString)

                    .WriteStartElement("reportedMonthPayroll")
                    .WriteString(Month_8(iRow).Text)
                    .WriteEndElement()

                    .WriteEndElement()
                End If
            Next
            .WriteEndElement()
            '****
            .WriteStartElement("reportedPayrollByMonth9")
            For iRow = 1 To Month_9.Count
                If Len(Month_9(iRow).Text) > 0 Then
                    .WriteStartElement("reportedPayroll")
                    .WriteAttributeString("id", iRow.ToString)

                    .WriteStartElement("reportedMonthPayroll")
                    .WriteString(Month_9(iRow).Text)
                    .WriteEndElement()

                    .WriteEndElement()
                End If
            Next
            .WriteEndElement()
            '****
            .WriteStartElement("reportedPayrollByMonth10")
            For iRow = 1 To Month_10.Count
                If Len(Month_10(iRow).Text) > 0 Then
                    .WriteStartElement("reportedPayroll")
                    .WriteAttributeString("id", iRow.ToString)

                    .WriteStartElement("reportedMonthPayroll")
                    .WriteString(Month_10(iRow).Text)
                    .WriteEndElement()

                    .WriteEndElement()
                End If
            Next
            .WriteEndElement()
            '****
            .WriteStartElement("reportedPayrollByMonth11")
            For iRow = 1 To Month_11.Count
                If Len(Month_11(iRow).Text) > 0 Then
                    .WriteStartElement("reportedPayroll")
                    .WriteAttributeString("id", iRow.ToString)

                    .WriteStartElement("reportedMonthPayroll")
                    .WriteString(Month_11(iRow).Text)
                    .WriteEndElement()

                    .WriteEndElement()
                End If
            Next
            .WriteEndElement()
            '****
            .WriteStartElement("reportedPayrollByMonth12")
            For iRow = 1 To Month_12.Count
                If Len(Month_12(iRow).Text) > 0 Then
                    .WriteStartElement("reportedPayroll")
                    .WriteAttributeString("id", iRow.ToString)

                    .WriteStartElement("reportedMonthPayroll")
                    .WriteString(Month_12(iRow).Text)
                    .WriteEndElement()

                    .WriteEndElement()
                End If
            Next
            .WriteEndElement()

            '*************
            .WriteStartElement("retirementType")
            ' The retirement type fields are written as direct children of
            ' reportedPayrollInformation, after the twelfth month group, because that section is
            ' still open here.
            .WriteString(TextBox428.Text)
            .WriteEndElement()

            .WriteStartElement("retirementType2")
            .WriteString(TextBox429.Text)
            .WriteEndElement()
            .WriteStartElement("retirementType3")
            .WriteString(TextBox430.Text)
            .WriteEndElement()
            .WriteStartElement("retirementType4")
            .WriteString(TextBox431.Text)
            .WriteEndElement()
            .WriteStartElement("retirementType5")
            .WriteString(TextBox432.Text)
            .WriteEndElement()

            .WriteStartElement("retirementType6")
            .WriteString(TextBox433.Text)
            .WriteEndElement()
            .WriteStartElement("retirementType7")
            .WriteString(TextBox434.Text)
            .WriteEndElement()
            .WriteStartElement("retirementType8")
            .WriteString(TextBox435.Text)
            .WriteEndElement()
            .WriteStartElement("retirementType9")
            .WriteString(TextBox436.Text)
            .WriteEndElement()
            .WriteStartElement("retirementType10")
            .WriteString(TextBox437.Text)
            .WriteEndElement()

            .WriteStartElement("retirementType11")
            .WriteString(TextBox438.Text)
            .WriteEndElement()
            .WriteStartElement("retirementType12")
            .WriteString(TextBox439.Text)
            .WriteEndElement()
            .WriteStartElement("retirementType13")
            .WriteString(TextBox440.Text)
            .WriteEndElement()


            ' Closes reportedPayrollInformation. After this only the root element is still open.
            .WriteEndElement()

            ' Closes any elements still open, here the PayrollReport root, and finishes the
            ' document.
            .WriteEndDocument()

            ' Close flushes the buffered output to the file. When End Using then disposes the same
            ' writer, nothing more is written.
            .Close()
        End With
        End Using

    End Sub


End Class
