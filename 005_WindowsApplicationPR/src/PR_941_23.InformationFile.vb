' Writes the form's current entries to an XML file for one company, year and quarter, and
' reformats the wage box when the user leaves it while deriving its social security tax.
' Create941InformationFile builds the file path from the global database path and company ID,
' deletes any earlier file at that path, then writes a fixed tree: header values, two employee
' edit groups, and the monthly day-by-day responses with four credit values. Employee amounts left
' empty become "0.00", check boxes become "Yes" or "No", and header values are written as typed.
' If writing fails, the partial file is removed and the error is rethrown. TextBox189_Leave
' normalises the typed amount, fills TextBox191 with 6.2 percent of it, and always ends by calling
' ReCalculate_941.
Imports System.Xml

Partial Friend Class PR_941_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm
    ''' <summary>
    ''' The year and quarter strings go into the file name exactly as given, with no checking, so
    ''' strYear "A" and strQuarter "2" give "Sched_B_A_Q2.xml".
    ''' </summary>
    Private Sub Create941InformationFile(ByVal strYear As String, ByVal strQuarter As String)

        Dim strFile As String
        strFile = "Sched_B_" & strYear & "_Q" & strQuarter & ".xml"
        ' No separator is inserted between g_strDatabasePath and the company ID, so the path
        ' global must already end with one. Nothing here creates the company folder, so it must
        ' already exist.
        Dim strFullFileName As String = g_strDatabasePath & g_strMyCompanyID & "\" & strFile

        ' Removing any earlier file for the same company, year and quarter means the result holds
        ' only what the form shows now, never entries left from a previous save.
        If System.IO.File.Exists(strFullFileName) Then
            My.Computer.FileSystem.DeleteFile(strFullFileName)
        End If
        ' Indent only puts each element on its own line, which makes the file readable by eye; it
        ' does not change the values written.
        Dim settings As XmlWriterSettings = New XmlWriterSettings()
        settings.Indent = True
        ' The file is opened here, before the Try, so a failure to create it reaches the caller
        ' directly and skips the cleanup in the Catch.
        Dim writer As XmlWriter = XmlWriter.Create(strFullFileName, settings)
        Try
        With writer

            ' Begin the document.
            .WriteStartDocument()

            ' Each WriteEndElement closes the element opened most recently, so the nesting of the
            ' whole tree depends on every WriteStartElement below having exactly one matching
            ' close in the same order.
            .WriteStartElement("Form_941_Information")

            .WriteStartElement("Header_Information")

            .WriteStartElement("File_Name")
            .WriteString(g_intDefaultPrintOwnerNameFirst_Setup)
            .WriteEndElement()

            .WriteStartElement("Organization_Name")
            .WriteString(TextBox8.Text)
            .WriteEndElement()

            .WriteStartElement("Signature")
            .WriteString(TextBox9.Text)
            .WriteEndElement()

            .WriteStartElement("Title")
            .WriteString(TextBox10.Text)
            .WriteEndElement()

            ' Check boxes are stored as the literal strings "Yes" and "No", not True or False, so
            ' any reader of this file must compare against those words.
            .WriteStartElement("Final_941")
            If CheckBox1.Checked = True Then
                .WriteString("Yes")
            Else
                .WriteString("No")
            End If
            .WriteEndElement()

            .WriteStartElement("IOS_EIN")
            .WriteString(TextBox11.Text)
            .WriteEndElement()

            .WriteStartElement("IOS_Telephone")
            .WriteString(TextBox12.Text)
            .WriteEndElement()

            ' Header amounts are copied verbatim, including any group separators the boxes
            ' display, such as "1,234.50". An empty box gives an empty element here, unlike the
            ' employee fields below, which default to "0.00".
            .WriteStartElement("Total_Wages_Tips_Compensation_941")
            .WriteString(TextBox189.Text)
            .WriteEndElement()

            .WriteStartElement("Social_Security_Tax")
            .WriteString(TextBox191.Text)
            .WriteEndElement()

            .WriteStartElement("Qualified_Sick_Leave_Wages_Earned")
            .WriteString(TextBox190.Text)
            .WriteEndElement()

            .WriteStartElement("Social_Security_Tip_Wages")
            .WriteString(TextBox192.Text)
            .WriteEndElement()

            .WriteStartElement("Advance_Earned_Income_Credit")
            .WriteString(TextBox13.Text)
            .WriteEndElement()

            .WriteStartElement("Social_Security_Tax_Withheld")
            .WriteString(TextBox14.Text)
            .WriteEndElement()

            .WriteStartElement("Total_Income_Tax_Withheld")
            .WriteString(TextBox15.Text)
            .WriteEndElement()

            .WriteStartElement("Medicare_Tax_Withheld")
            .WriteString(TextBox16.Text)
            .WriteEndElement()

            .WriteStartElement("Tax_on_Unreported_Tips")
            .WriteString(TextBox17.Text)
            .WriteEndElement()

            .WriteStartElement("Tax_Adjustments")
            .WriteString(TextBox18.Text)
            .WriteEndElement()

            .WriteStartElement("Total_Taxes_Before_Adjustments")
            .WriteString(TextBox19.Text)
            .WriteEndElement()

            .WriteStartElement("Total_Taxes_After_Adjustments")
            .WriteString(TextBox20.Text)
            .WriteEndElement()

            .WriteStartElement("Special_Additions_to_Wages")
            .WriteString(TextBox21.Text)
            .WriteEndElement()

            .WriteStartElement("Special_Additions_to_Social_Security_Tax")
            .WriteString(TextBox22.Text)
            .WriteEndElement()

            .WriteStartElement("Special_Additions_to_Medicare_Tax")
            .WriteString(TextBox23.Text)
            .WriteEndElement()

            .WriteStartElement("Special_Additions_to_Total_Tax")
            .WriteString(TextBox24.Text)
            .WriteEndElement()

            .WriteStartElement("Advance_and_Net_941X_Credit")
            .WriteString(TextBox25.Text)
            .WriteEndElement()

            .WriteStartElement("Total_Taxes_After_Credits")
            .WriteString(TextBox188.Text)
            .WriteEndElement()

            .WriteStartElement("Total_Deposits_for_Quarter")
            .WriteString(TextBox193.Text)
            .WriteEndElement()

            ' This closes Header_Information, so Employee_Edit_Fields becomes its sibling directly
            ' under the root rather than a child of it.
            .WriteEndElement()

            .WriteStartElement("Employee_Edit_Fields")

            .WriteStartElement("Employee_1_Total_Wages_Tips_Compensation_Q1Q2Q3Q4")
            ' Only a length of zero triggers the "0.00" default, so a box holding just spaces is
            ' written as those spaces.
            If TextBox195.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox195.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_1_Social_Security")
            If TextBox187.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox187.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_1_SS_Sick_Leave_Wages")
            If TextBox218.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox218.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_1_Social_Security_Tips")
            If TextBox196.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox196.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_1_Federal_Income_Tax_Withheld_Q1Q2Q3Q4")
            If TextBox198.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox198.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_1_US_Virgin_Island_Or_Guam_Withholding_Q1Q2Q3Q4")
            If TextBox199.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox199.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_1_CT_Mashantucket_Pequot_Tribal_Council")
            If TextBox200.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox200.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_1_Social_Security_Q1Q2Q3Q4")
            If TextBox26.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox26.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_1_SS_Adjust_Cents_Q1Q2Q3Q4")
            If TextBox214.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox214.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_1_SS_Adjust_Compensation_Q1Q2Q3Q4")
            If TextBox215.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox215.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_1_Medicare_Q1Q2Q3Q4")
            If TextBox27.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox27.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_1_Medicare_Adjust_Cents_Q1Q2Q3Q4")
            If TextBox28.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox28.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_1_Medicare_Adjust_Compensation_Check1_Q1Q2Q3Q4")
            If CheckBox2.Checked = True Then
                .WriteString("Yes")
            Else
                .WriteString("No")
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_1_Medicare_Adjust_Compensation_Check2_Q1Q2Q3Q4")
            If CheckBox3.Checked = True Then
                .WriteString("Yes")
            Else
                .WriteString("No")
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_1_Medicare_Adjust_US_Virgin_Island_Or_Guam_Check1_Q1Q2Q3Q4")
            If CheckBox4.Checked = True Then
                .WriteString("Yes")
            Else
                .WriteString("No")
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_1_Medicare_Adjust_US_Virgin_Island_Or_Guam_Check2_Q1Q2Q3Q4")
            If CheckBox5.Checked = True Then
                .WriteString("Yes")
            Else
                .WriteString("No")
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_1_Advance_EIC_Q1Q2Q3Q4")
            If TextBox31.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox31.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_1_Add_Back_US_Virgin_Island_Or_Guam_Withholding_Q1Q2Q3Q4")
            If TextBox32.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox32.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_1_Add_Back_CT_Mashantucket_Pequot_Tribal_Council_Q1Q2Q3Q4")
            If TextBox33.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox33.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_1_Add_Back_Advance_EIC_Q1Q2Q3Q4")
            If TextBox34.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox34.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_1_941X_Adjust_Check_Q1Q2Q3Q4")
            If CheckBox6.Checked = True Then
                .WriteString("Yes")
            Else
                .WriteString("No")
            End If
            .WriteEndElement()

            .WriteEndElement()

            ' Employee_Edit_Fields is closed just above, so this second employee group is also a
            ' direct child of the root.
            .WriteStartElement("Employee_2_Edit_Fields")

            .WriteStartElement("Employee_2_Total_Wages_Tips_Compensation_Q1Q2Q3Q4")
            If CheckBox7.Checked = True Then
                .WriteString("Yes")
            Else
                .WriteString("No")
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_2_SSN")
            If TextBox35.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox35.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_2_Social_Security_Check")
            If CheckBox8.Checked = True Then
                .WriteString("Yes")
            Else
                .WriteString("No")
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_2_Social_Security")
            If TextBox204.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox204.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_2_SS_Sick_Leave_Wages")
            If TextBox205.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox205.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_2_Social_Security_Tips")
            If TextBox206.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox206.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_2_Federal_Income_Tax_Withheld_Q1Q2Q3Q4")
            If TextBox207.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox207.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_2_US_Virgin_Island_Or_Guam_Withholding_Q1Q2Q3Q4")
            If TextBox208.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox208.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_2_CT_Mashantucket_Pequot_Tribal_Council")
            If TextBox209.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox209.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_2_Social_Security_Q1Q2Q3Q4")
            If TextBox210.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox210.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_2_SS_Adjust_Cents_Q1Q2Q3Q4")
            If TextBox211.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox211.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_2_SS_Adjust_Compensation_Q1Q2Q3Q4")
            If TextBox212.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox212.Text)
            End If
            .WriteEndElement()

            .WriteStartElement("Employee_2_Medicare_Q1Q2Q3Q4")
            If TextBox213.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox213.Text)
            End If
            .WriteEndElement()

            .WriteEndElement()

            ' This section collects the three Month collections, each in its own container,
            ' followed by the four credit values.
            .WriteStartElement("Employee_941_Month_Responses")

            .WriteStartElement("Month_Liability_Responses")
            ' Items are read by 1-based index from 1 to Count, and the index itself becomes
            ' Day_Number. Blank entries are skipped but the others keep their own position; for
            ' example, if only items 3 and 17 hold text, two Liability_Day elements are written,
            ' with Day_Number 3 and 17.
            For i As Integer = 1 To Month_1.Count
                If Len(Month_1.Item(i).Text) > 0 Then
                    .WriteStartElement("Liability_Day")
                    .WriteAttributeString("Day_Number", i.ToString)
                    .WriteStartElement("Day")
                    .WriteString(Month_1.Item(i).Text)
                    .WriteEndElement()
                    .WriteEndElement()
                End If
            Next
            .WriteEndElement()

            .WriteStartElement("Deposit_14th_Information")
            ' This uses the same skip-blank pattern as Month_1. The Day_Number values come from
            ' Month_2's own indices and only the element names differ.
            For i As Integer = 1 To Month_2.Count
                If Len(Month_2.Item(i).Text) > 0 Then
                    .WriteStartElement("Deposit_14th_Day")
                    .WriteAttributeString("Day_Number", i.ToString)
                    .WriteStartElement("Day")
                    .WriteString(Month_2.Item(i).Text)
                    .WriteEndElement()
                    .WriteEndElement()
                End If
            Next
            .WriteEndElement()

            .WriteStartElement("Deposit_15th_And_Beyond_Information")
            ' Month_3 follows the same rule again. Its empty entries produce nothing, so a fully
            ' blank collection leaves an empty Deposit_15th_And_Beyond_Information element.
            For i As Integer = 1 To Month_3.Count
                If Len(Month_3.Item(i).Text) > 0 Then
                    .WriteStartElement("Deposit_15th_And_Beyond_Day")
                    .WriteAttributeString("Day_Number", i.ToString)
                    .WriteStartElement("Day")
                    .WriteString(Month_3.Item(i).Text)
                    .WriteEndElement()
                    .WriteEndElement()
                End If
            Next
            .WriteEndElement()

            ' These four credit values sit directly inside Employee_941_Month_Responses, after the
            ' three day containers, and are written as typed with no "0.00" default.
            .WriteStartElement("Employee_Paid_Sick_Leave_Credit")
            .WriteString(TextBox87.Text)
            .WriteEndElement()

            .WriteStartElement("Employee_Family_Leave_Credit")
            .WriteString(TextBox119.Text)
            .WriteEndElement()

            .WriteStartElement("Current_Month_Sick_Leave_Equivalent_Wages")
            .WriteString(TextBox151.Text)
            .WriteEndElement()

            .WriteStartElement("Current_Month_Family_Leave_Equivalent_Wages")
            .WriteString(TextBox152.Text)
            .WriteEndElement()

            ' This closes Employee_941_Month_Responses. WriteEndDocument then closes the root
            ' element and anything still open.
            .WriteEndElement()

            ' End the document.
            .WriteEndDocument()
            ' Close the writer.
            .Close()
        End With
        Catch
            ' Release the file and remove the incomplete copy before passing the error on.
            writer.Close()
            ' The writer must be closed first because it still holds the file open. The earlier
            ' file for this quarter was already deleted before writing began, so after a failure
            ' no file for the quarter remains.
            System.IO.File.Delete(strFullFileName)
            ' A bare Throw rethrows the original exception with its stack trace intact, so the
            ' caller sees the real cause of the write failure.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This runs each time focus leaves TextBox189. Because sender is typed as Object, its Text
    ''' property is reached by late binding.
    ''' </summary>
    Private Sub TextBox189_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox189.Leave
        Try
            Dim dblAmount As Decimal
            ' CDec parses with the current culture, so grouped input such as "1,234.5" is
            ' accepted. Empty or non-numeric text throws, and the Catch below handles that.
            dblAmount = CDec(sender.Text)
            ' Math.Round on a Decimal rounds to two places using banker's rounding, so 2.345
            ' becomes 2.34. The "0,0.00" format then adds grouping, so 1234.5 is shown as
            ' "1,234.50".
            sender.Text = CDec(Math.Round(dblAmount, 2)).ToString("0,0.00")

            ' The rounded amount is multiplied by 0.062 and formatted to two decimals with
            ' grouping. For example, 1234.50 × 0.062 = 76.539, which is shown as "76.54".
            TextBox191.Text = FormatNumber(CDec(Math.Round(dblAmount, 2)) * 0.062, 2)
        Catch ex As Exception
            ' On bad input both the wage box and its tax box are cleared, so the form never shows
            ' a tax figure left over from an earlier valid amount.
            sender.Text = ""
            TextBox191.Text = ""
        Finally
            ' Because this is in Finally, ReCalculate_941 runs after both the success path and the
            ' cleared-input path, so the totals are refreshed after every edit of this box.
            ReCalculate_941()
        End Try
    End Sub

End Class
