' Builds a per-company XML snapshot of the quarterly 941 form from the values on this form's
' controls, and reformats one numeric box when the user leaves it. Create941InformationFile
' deletes any earlier file for the same year and quarter. It then streams one indented document
' through a single XmlWriter, reading text boxes and check boxes directly, and writes the sections
' in the order Part_1, Part_3_Special_Addresses, Part_4, Part_2. If a write fails, it closes the
' writer, deletes the partial file and rethrows. The TextBox189 Leave handler rounds that box,
' fills TextBox191 from it and then always calls ReCalculate_941.
Partial Class PR_941_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Writes the form to g_strDatabasePath &amp; g_strMyCompanyID &amp; "\" followed by a file
    ''' name built from the arguments; for example, year "2022" and quarter "3" give
    ''' 941_Form_2022_Quarter_3.xml.
    ''' </summary>
    Private Sub Create941InformationFile(ByVal strYear As String, ByVal strQuarter As String)
        Dim strFileName As String = "941_Form_" & strYear & "_Quarter_" & strQuarter & ".xml"
        Dim StrFilePath As String = g_strDatabasePath & g_strMyCompanyID & "\" & strFileName
        ' Removing an existing file first means each call replaces the earlier snapshot for that
        ' year and quarter rather than adding to it.
        If System.IO.File.Exists(StrFilePath) Then
            My.Computer.FileSystem.DeleteFile(StrFilePath)
        End If
        Dim xmlSetting As New System.Xml.XmlWriterSettings
        xmlSetting.Indent = True
        ' The writer is created before the Try, so a failure here (for example an unreachable
        ' folder) propagates directly and skips the cleanup below.
        Dim myXw As Xml.XmlWriter = System.Xml.XmlWriter.Create(StrFilePath, xmlSetting)
        Try
        With myXw
            .WriteStartDocument()
            ' The root element stays open until WriteEndDocument, so every section below is nested
            ' inside it.
            .WriteStartElement("Form_941_2022")
            ' Part_1 values are copied from the text boxes exactly as typed, with no parsing or
            ' formatting; WriteString only escapes characters such as & and < so the XML stays
            ' well formed.
            .WriteStartElement("Part_1")
            .WriteStartElement("OWN_FIRST")
            ' This first-name value comes from a global setting rather than from a control on this
            ' form.
            .WriteString(g_intDefaultPrintOwnerNameFirst_Setup)
            .WriteEndElement()
            .WriteStartElement("OWN_LAST")
            .WriteString(TextBox8.Text)
            .WriteEndElement()
            .WriteStartElement("OWN_MI_INDT")
            .WriteString(TextBox9.Text)
            .WriteEndElement()
            .WriteStartElement("OWN_SUFFIX")
            .WriteString(TextBox10.Text)
            .WriteEndElement()
            .WriteStartElement("Option_In_Care_Business_Name")
            ' Check boxes are written as lowercase "true" or "false", the XML Schema boolean form
            ' that XmlConvert.ToBoolean accepts.
            If CheckBox1.Checked = True Then
                .WriteString("true")
            Else
                .WriteString("false")
            End If
            .WriteEndElement()

            .WriteStartElement("Option_In_Care_First")
            .WriteString(TextBox11.Text)
            .WriteEndElement()
            .WriteStartElement("Option_In_Care_Last")
            .WriteString(TextBox12.Text)
            .WriteEndElement()


            .WriteStartElement("L1_Number_of_employess")
            .WriteString(TextBox189.Text)
            .WriteEndElement()
            .WriteStartElement("L2_Wages_Tips_Other_Compensation")
            .WriteString(TextBox191.Text)
            .WriteEndElement()
            .WriteStartElement("L3_Federal_income_tax_withheld")
            .WriteString(TextBox190.Text)
            .WriteEndElement()
            .WriteStartElement("L5a1_Taxable_Social_Security_Wages")
            .WriteString(TextBox192.Text)
            .WriteEndElement()


            .WriteStartElement("C7a1_Taxable_Social_Security_Wages_Number")
            .WriteString(TextBox13.Text)
            .WriteEndElement()
            .WriteStartElement("C7a1_Taxable_Social_Security_Wages_Amount")
            .WriteString(TextBox14.Text)
            .WriteEndElement()

            .WriteStartElement("L5a2_TaxableSS_Tips_Number")
            .WriteString(TextBox15.Text)
            .WriteEndElement()
            .WriteStartElement("L5a2_TaxableSS_Tips_Amount")
            .WriteString(TextBox16.Text)
            .WriteEndElement()

            .WriteStartElement("C5b_Numbers_of_Workers_SS_Tips_1")
            .WriteString(TextBox17.Text)
            .WriteEndElement()
            .WriteStartElement("C5b_Numbers_of_Workers_SS_Tips_1_Amount")
            .WriteString(TextBox18.Text)
            .WriteEndElement()
            .WriteStartElement("C5b_Numbers_of_Workers_SS_Tips_2")
            .WriteString(TextBox19.Text)
            .WriteEndElement()
            .WriteStartElement("C5b_Numbers_of_Workers_SS_Tips_2_Amount")
            .WriteString(TextBox20.Text)
            .WriteEndElement()
            .WriteStartElement("C5b_Numbers_of_Workers_SS_Tips_3")
            .WriteString(TextBox21.Text)
            .WriteEndElement()
            .WriteStartElement("C5b_Numbers_of_Workers_SS_Tips_3_Amount")
            .WriteString(TextBox22.Text)
            .WriteEndElement()
            .WriteStartElement("C5b_Numbers_of_Workers_SS_Tips_4")
            .WriteString(TextBox23.Text)
            .WriteEndElement()
            .WriteStartElement("C5b_Numbers_of_Workers_SS_Tips_4_Amount")
            .WriteString(TextBox24.Text)
            .WriteEndElement()

            'Total Taxable Social Security Tips
            .WriteStartElement("C5b_Numbers_of_Worker_SS_Tips_Total_Amount")
            .WriteString(TextBox25.Text)
            .WriteEndElement()
            .WriteStartElement("L6_Taxable_Medicare_Wages_Tips")
            .WriteString(TextBox188.Text)
            .WriteEndElement()
            .WriteStartElement("L7_Taxable_wages_Tips_Subject_Additional_Medicare")
            .WriteString(TextBox193.Text)
            .WriteEndElement()

            ' Closes Part_1. Each WriteEndElement closes whichever element was opened most
            ' recently, so an added field needs its own Start/End pair, or later fields land under
            ' the wrong parent.
            .WriteEndElement()

            ' Every field in this section is emitted even when its box is blank, with empty
            ' content. The Length checks produce the same output as writing the text directly.
            .WriteStartElement("Part_3_Special_Addresses")
            .WriteStartElement("L13_Compute_Earned_Income_Credit_Payments")
            If TextBox195.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox195.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("L14_Qualified_sick_leave_payments")
            If TextBox187.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox187.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("L8_Qualified_sick_and_family_leave_wages")
            If TextBox218.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox218.Text)
            End If
            .WriteEndElement()


            .WriteStartElement("L15_Qualified_family_leave_payments")
            If TextBox196.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox196.Text)
            End If
            .WriteEndElement()
            .WriteStartElement("L16_Qualified_health_plan_expenses_allocated_to_sick_leave_wages")
            If TextBox198.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox198.Text)
            End If
            .WriteEndElement()
            .WriteStartElement("L17_Qualified_health_plan_expenses_allocated_to_family_leave_wages")
            If TextBox199.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox199.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("L19_Qualified_wages_for_the_employee_retention_credit")
            If TextBox200.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox200.Text)
            End If
            .WriteEndElement()
            .WriteStartElement("L19_Number_of_Qualified_Employees")
            ' This is the one field here with a default: a blank box is written as "0", so this
            ' element is never empty.
            If TextBox26.Text.Length = 0 Then
                .WriteString("0")
            Else
                .WriteString(TextBox26.Text)
            End If
            .WriteEndElement()


            .WriteStartElement("L19_COBRA_premium_assistance_payments")
            If TextBox214.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox214.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("L19_Number_of_individuals_provided_COBRA_premium_assistance")
            If TextBox215.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox215.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("L11d_Qualified_wages_for_new_hire_retention_credit")
            If TextBox27.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox27.Text)
            End If
            .WriteEndElement()
            .WriteStartElement("L11d_Number_of_qualified_individuals_for_new_hire_retention_credit")
            If TextBox28.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox28.Text)
            End If
            .WriteEndElement()

            ' The four correction flags and the final-return flag below follow the same true/false
            ' convention as the Part_1 check box.
            .WriteStartElement("L20_Section_3101_ER_fixing_error_Yes")
            If CheckBox2.Checked = True Then
                .WriteString("true")
            Else
                .WriteString("false")
            End If
            .WriteEndElement()
            .WriteStartElement("L20_Section_3111_ER_fixing_error_Yes")
            If CheckBox3.Checked = True Then
                .WriteString("true")
            Else
                .WriteString("false")
            End If
            .WriteEndElement()

            .WriteStartElement("L20_Qualified_sick_leave_wages_3101_fixing_error_Yes")
            If CheckBox4.Checked = True Then
                .WriteString("true")
            Else
                .WriteString("false")
            End If
            .WriteEndElement()


            .WriteStartElement("L20_Qualified_family_leave_wages_3111_fixing_error_Yes")
            If CheckBox5.Checked = True Then
                .WriteString("true")
            Else
                .WriteString("false")
            End If
            .WriteEndElement()

            .WriteStartElement("L20_Fractions_of_Cents")
            If TextBox31.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox31.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("L20_Sick_Pay")
            If TextBox32.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox32.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("L20_Tips")
            If TextBox33.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox33.Text)
            End If
            .WriteEndElement()
            .WriteStartElement("L20_Group_Term_Life_Insurance")
            If TextBox34.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox34.Text)
            End If
            .WriteEndElement()
            .WriteStartElement("L20_Final_Return_Checkbox")
            If CheckBox6.Checked = True Then
                .WriteString("true")
            Else
                .WriteString("false")
            End If
            .WriteEndElement()
            ' Closes Part_3_Special_Addresses before Part_4 opens.
            .WriteEndElement()


            'Part4 
            .WriteStartElement("Part_4")

            .WriteStartElement("L21_UseQuestionnaire")
            If CheckBox7.Checked = True Then
                .WriteString("true")
            Else
                .WriteString("false")
            End If
            .WriteEndElement()


            ' Part_4 uses the same pattern as Part_3: every element is written, and blank boxes
            ' give empty content.
            .WriteStartElement("L22_ThirdPartyDesignee_PhoneNumber")
            If TextBox35.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox35.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("L22_ThirdPartyDesignee_Yes")
            If CheckBox8.Checked = True Then
                .WriteString("true")
            Else
                .WriteString("false")
            End If
            .WriteEndElement()

            'Designee's name and phone number
            .WriteStartElement("L22_DesigneeName1")
            If TextBox204.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox204.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("L22_DesigneePhone1")
            If TextBox205.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox205.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("L22_DesigneeName2")
            If TextBox206.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox206.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("L22_DesigneePhone2")
            If TextBox207.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox207.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("L22_DesigneeName3")
            If TextBox208.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox208.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("L22_DesigneePhone3")
            If TextBox209.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox209.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("L22_Number_of_Employees_Month_12")
            If TextBox210.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox210.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("L22_Year")
            If TextBox211.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox211.Text)
            End If
            .WriteEndElement()


            .WriteStartElement("L22_Signature_PIN")
            If TextBox212.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox212.Text)
            End If
            .WriteEndElement()
            .WriteStartElement("L22_Verification_PIN")
            If TextBox213.Text.Length = 0 Then
                .WriteString("")
            Else
                .WriteString(TextBox213.Text)
            End If
            .WriteEndElement()
            ' Closes Part_4. Part_2 is written after it even though its number is lower, so
            ' anything reading the file in sequence meets the sections in this order.
            .WriteEndElement()

            'Monthly Distribution Liability
            .WriteStartElement("Part_2")
            ' Each month gets its own L10_Monthly_Distribution_Liability wrapper holding one child
            ' per non-empty box. The Position attribute keeps the box index, so gaps survive. For
            ' example, if only boxes 2 and 5 of the first month hold text, two
            ' MonthLiabilityFor1stMonth children are written, with Position "2" and "5".
            .WriteStartElement("L10_Monthly_Distribution_Liability")
            ' The loop runs from 1 to Count inclusive, so Month_1 is indexed from 1, and so are
            ' Month_2 and Month_3 below.
            For i As Integer = 1 To Month_1.Count
                If Len(Month_1(i).Text) > 0 Then
                    .WriteStartElement("MonthLiabilityFor1stMonth")
                    .WriteAttributeString("Position", i.ToString)
                    .WriteStartElement("Amount")
                    .WriteString(Month_1(i).Text)
                    .WriteEndElement()
                    .WriteEndElement()
                End If
            Next
            .WriteEndElement()
            ' This wrapper has the same name as the first-month one. The three wrappers are told
            ' apart only by their order inside Part_2 and by their child element names, so they
            ' must stay in first, second, third month order.
            .WriteStartElement("L10_Monthly_Distribution_Liability")
            For i As Integer = 1 To Month_2.Count
                If Len(Month_2(i).Text) > 0 Then
                    .WriteStartElement("MonthLiabilityFor2ndMonth")
                    .WriteAttributeString("Position", i.ToString)
                    .WriteStartElement("Amount")
                    .WriteString(Month_2(i).Text)
                    .WriteEndElement()
                    .WriteEndElement()
                End If
            Next
            .WriteEndElement()
            .WriteStartElement("L10_Monthly_Distribution_Liability")
            For i As Integer = 1 To Month_3.Count
                If Len(Month_3(i).Text) > 0 Then
                    .WriteStartElement("MonthLiabilityFor3rdMonth")
                    .WriteAttributeString("Position", i.ToString)
                    .WriteStartElement("Amount")
                    .WriteString(Month_3(i).Text)
                    .WriteEndElement()
                    .WriteEndElement()
                End If
            Next
            .WriteEndElement()

            ' The total is copied from TextBox87 as shown; it is not recomputed here from the
            ' month boxes.
            .WriteStartElement("L10_Total")
            .WriteString(TextBox87.Text)
            .WriteEndElement()
            .WriteStartElement("L10_Final_Return_Memo")
            .WriteString(TextBox119.Text)
            .WriteEndElement()

            ' The two date-ceased parts come from separate boxes and are written as two separate
            ' elements, with no combining or checking.
            .WriteStartElement("L10_Final_Return_Date_Ceased")
            .WriteString(TextBox151.Text)
            .WriteEndElement()

            .WriteStartElement("L10_Final_Return_Date_Ceased_Part2")
            .WriteString(TextBox152.Text)
            .WriteEndElement()

            .WriteEndElement()
            ' WriteEndDocument closes the root element that is still open, so no explicit end call
            ' for Form_941_2022 is needed.
            .WriteEndDocument()
            ' Close flushes the buffered output and releases the file handle; until it runs, the
            ' file on disk may be incomplete.
            .Close()
        End With
        Catch
            ' Release the file and remove the incomplete copy before passing the error on.
            myXw.Close()
            System.IO.File.Delete(StrFilePath)
            ' A bare Throw rethrows the original exception with its stack trace, so the caller
            ' sees the real write failure.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs when focus leaves TextBox189. It normalizes the box and derives TextBox191 from it, and
    ''' in every case finishes with ReCalculate_941 so dependent totals follow the edit.
    ''' </summary>
    Private Sub TextBox189_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox189.Leave
        Try
            ' sender is typed Object, so .Text is reached through late binding. CDec parses with
            ' the current culture, and blank or non-numeric text throws and goes to the Catch.
            Dim decL1 As Decimal = CDec(sender.Text)
            ' The box is rounded to two places and then displayed with format "0", so it shows a
            ' whole number. For example, "12.6" becomes 12.60 and is shown as "13".
            sender.Text = Decimal.Round(decL1, 2).ToString("0")
            ' TextBox191 is computed from the two-decimal value, not from the whole number now
            ' shown. For "12.6": 12.6 × 0.062 = 0.7812, which FormatNumber shows as "0.78".
            TextBox191.Text = FormatNumber(Convert.ToDouble(Decimal.Round(decL1, 2)) * 0.062, 2)

        Catch ex As Exception
            ' On any parse failure, both boxes are cleared together, so TextBox191 never keeps a
            ' value derived from input that was rejected.
            sender.Text = ""
            TextBox191.Text = ""
        Finally
            ' Finally runs after both success and failure, so the recalculation also sees the
            ' cleared boxes.
            ReCalculate_941()
        End Try
    End Sub
End Class
