' Exports the quarter's employer, preparer, reply and signature details typed into this form to an
' indented XML file, and recalculates the worksheet when some inputs change.
' Create941InformationFile reads the form's text boxes, check boxes and the
' Month_1/Month_2/Month_3 collections in one fixed order and writes them as nested elements under
' a single EmployerRecord root. The two event handlers instead feed Worksheet1_Calculation: the
' radio handler calls it directly, and TextBox219_Leave first normalises its own amount and fills
' two derived boxes. Because the export only reads control state, whatever those handlers last
' wrote into TextBox11 and TextBox191 is what the file carries.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports System.IO
Imports C1.C1Pdf
Imports C1.Win
Imports C1.Win.C1Input

Partial Friend Class PR_941_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

        ''' <summary>
        ''' Builds the whole file in one pass; strYear and strQuarter only shape the file name,
        ''' while every element value comes from controls, globals or fixed placeholder text.
        ''' </summary>
        Private Sub Create941InformationFile(ByVal strYear As String, ByVal strQuarter As String)

        ' For example, year "2021" and quarter "3" give the name W2_2021_Q3.xml.
        Dim p_strOutputFileName As String = "W2_" & strYear & "_Q" & strQuarter & ".xml"
        ' The path is a plain concatenation, so g_strDatabasePath has to end with a separator for
        ' the company folder to join correctly; the company folder itself must already exist, as
        ' nothing here creates it.
        Dim p_strOutputFilePath As String = g_strDatabasePath & g_strMyCompanyID & "\" & p_strOutputFileName

        ' Removes any file left by an earlier export for the same year and quarter before writing
        ' a fresh one.
        If System.IO.File.Exists(p_strOutputFilePath) = True Then
            My.Computer.FileSystem.DeleteFile(p_strOutputFilePath)
        End If

        ' Indent only affects layout; element order and values are fixed by the writes below.
        Dim p_xmlsettings As New Xml.XmlWriterSettings()
        p_xmlsettings.Indent = True

        ' The Using block disposes the writer even if a control read or write throws partway,
        ' though a partial file can then remain on disk.
        Using p_xmlWriter As Xml.XmlWriter = Xml.XmlWriter.Create(p_strOutputFilePath, p_xmlsettings)
        With p_xmlWriter
            .WriteStartDocument()

            ' EmployerRecord is the single root; EmployerDetail, IRSReply and EmployerSignature
            ' are written as its children in that order.
            .WriteStartElement("EmployerRecord")

            ' Fields in EmployerDetail are written exactly as typed, so an empty box gives an
            ' empty element, unlike the "None" placeholder used in the later sections.
            .WriteStartElement("EmployerDetail")
            .WriteStartElement("CompanyName")
            ' CompanyName takes the value of this global rather than a control on the form.
            .WriteString(g_intDefaultPrintOwnerNameFirst_Setup)
            .WriteEndElement()                              'End of CompanyName element

            .WriteStartElement("TaxPeriod")
            .WriteString(TextBox8.Text)
            .WriteEndElement()                              'End of TaxPeriod element

            .WriteStartElement("EIN")
            .WriteString(TextBox9.Text)
            .WriteEndElement()                              'End of EIN element

            .WriteStartElement("SSAN")
            .WriteString(TextBox10.Text)
            .WriteEndElement()                              'End of SSAN element

            ' Check boxes are stored as the literal strings "True" or "False", not as XML boolean
            ' values.
            .WriteStartElement("SeasonalEmployer")
            If CheckBox1.Checked = True Then
                .WriteString("True")
            Else
                .WriteString("False")
            End If
            .WriteEndElement()                              'End of SeasonalEmployer element

            .WriteStartElement("TradeName")
            .WriteString(TextBox11.Text)
            .WriteEndElement()                              'End of TradeName element

            .WriteStartElement("NoEmployee")
            .WriteString(TextBox12.Text)
            .WriteEndElement()                              'End of NoEmployee element

            .WriteStartElement("Address")
            .WriteString(TextBox189.Text)
            .WriteEndElement()                              'End of Address element

            .WriteStartElement("City")
            .WriteString(TextBox191.Text)
            .WriteEndElement()                              'End of City element

            .WriteStartElement("State")
            .WriteString(TextBox190.Text)
            .WriteEndElement()                              'End of State element

            .WriteStartElement("ZIPCode")
            .WriteString(TextBox192.Text)
            .WriteEndElement()                              'End of ZIPCode element

            .WriteStartElement("Contact")
            .WriteString(TextBox13.Text)
            .WriteEndElement()                              'End of Contact element

            .WriteStartElement("Phone")
            .WriteString(TextBox14.Text)
            .WriteEndElement()                              'End of Phone element

            .WriteStartElement("Fax")
            .WriteString(TextBox15.Text)
            .WriteEndElement()                              'End of Fax element

            .WriteStartElement("Email")
            .WriteString(TextBox16.Text)
            .WriteEndElement()                              'End of Email element

            .WriteStartElement("Name")
            .WriteString(TextBox17.Text)
            .WriteEndElement()                              'End of Name element

            .WriteStartElement("Title")
            .WriteString(TextBox18.Text)
            .WriteEndElement()                              'End of Title element

            .WriteStartElement("PreparerPhone")
            .WriteString(TextBox19.Text)
            .WriteEndElement()                              'End of PreparerPhone element

            .WriteStartElement("PreparerFax")
            .WriteString(TextBox20.Text)
            .WriteEndElement()                              'End of PreparerFax element

            .WriteStartElement("PreparerEmail")
            .WriteString(TextBox21.Text)
            .WriteEndElement()                              'End of PreparerEmail element

            .WriteStartElement("Address1")
            .WriteString(TextBox22.Text)
            .WriteEndElement()                              'End of Address1 element

            .WriteStartElement("Address2")
            .WriteString(TextBox23.Text)
            .WriteEndElement()                              'End of Address2 element

            .WriteStartElement("CityPreparer")
            .WriteString(TextBox24.Text)
            .WriteEndElement()                              'End of CityPreparer element

            .WriteStartElement("StatePreparer")
            .WriteString(TextBox25.Text)
            .WriteEndElement()                              'End of StatePreparer element

            .WriteStartElement("ZIPCodePreparer")
            .WriteString(TextBox188.Text)
            .WriteEndElement()                              'End of ZIPCodePreparer element

            .WriteStartElement("AddressLine")
            .WriteString(TextBox193.Text)
            .WriteEndElement()                              'End of AddressLine element


            .WriteStartElement("ContactName")
            .WriteString(TextBox194.Text)
            .WriteEndElement()                              'End of ContactName element

            ' This closes EmployerDetail; every element opened since it was started must already
            ' be closed here, or the later sections would nest inside it.
            .WriteEndElement()                              'End of EmployerDetail element

            ' In IRSReply and EmployerSignature an empty text box is written as the text "None",
            ' so a reader of the file can tell a blank field from a missing one only by that
            ' value.
            .WriteStartElement("IRSReply")
            .WriteStartElement("City")
            If TextBox195.Text.Length = 0 Then
                .WriteString("None")
            Else
                .WriteString(TextBox195.Text)
            End If
            .WriteEndElement()                              'End of City element

            .WriteStartElement("Address")
            If TextBox187.Text.Length = 0 Then
                .WriteString("None")
            Else
                .WriteString(TextBox187.Text)
            End If
            .WriteEndElement()                              'End of Address element

            .WriteStartElement("AddressLine")
            If TextBox196.Text.Length = 0 Then
                .WriteString("None")
            Else
                .WriteString(TextBox196.Text)
            End If
            .WriteEndElement()                              'End of AddressLine element

            ' Email in this section is always written as an empty element, whatever the form
            ' holds.
            .WriteStartElement("Email")
            .WriteString("")
            .WriteEndElement()                              'End of Email element


            .WriteStartElement("PerSocialSecNo")
            If TextBox198.Text.Length = 0 Then
                .WriteString("None")
            Else
                .WriteString(TextBox198.Text)
            End If
            .WriteEndElement()                              'End of PerSocialSecNo element

            .WriteStartElement("PerMedicare")
            If TextBox199.Text.Length = 0 Then
                .WriteString("None")
            Else
                .WriteString(TextBox199.Text)
            End If
            .WriteEndElement()                              'End of PerMedicare element

            .WriteStartElement("PerWagesTips")
            If TextBox200.Text.Length = 0 Then
                .WriteString("None")
            Else
                .WriteString(TextBox200.Text)
            End If
            .WriteEndElement()                              'End of PerWagesTips element


            .WriteStartElement("PerFedLincomeTax")
            If TextBox201.Text.Length = 0 Then
                .WriteString("None")
            Else
                .WriteString(TextBox201.Text)
            End If
            .WriteEndElement()                              'End of PerFedLincomeTax element

            .WriteStartElement("FirstDate")
            If TextBox26.Text.Length = 0 Then
                .WriteString("None")
            Else
                .WriteString(TextBox26.Text)
            End If
            .WriteEndElement()                              'End of FirstDate element

            .WriteStartElement("LastDate")
            If TextBox27.Text.Length = 0 Then
                .WriteString("None")
            Else
                .WriteString(TextBox27.Text)
            End If
            .WriteEndElement()                              'End of LastDate element

            .WriteStartElement("TotalCount")
            If TextBox28.Text.Length = 0 Then
                .WriteString("None")
            Else
                .WriteString(TextBox28.Text)
            End If
            .WriteEndElement()                              'End of TotalCount element

            ' ChkStateAddr, ChkTermination, ChkSucessor and ChkAgent follow the same True/False
            ' pattern from CheckBox2 to CheckBox5.
            .WriteStartElement("ChkStateAddr")
            If CheckBox2.Checked = True Then
                .WriteString("True")
            Else
                .WriteString("False")
            End If
            .WriteEndElement()                              'End of ChkStateAddr element


            .WriteStartElement("ChkTermination")
            If CheckBox3.Checked = True Then
                .WriteString("True")
            Else
                .WriteString("False")
            End If
            .WriteEndElement()                              'End of ChkTermination element

            .WriteStartElement("ChkSucessor")
            If CheckBox4.Checked = True Then
                .WriteString("True")
            Else
                .WriteString("False")
            End If
            .WriteEndElement()                              'End of ChkSucessor element

            .WriteStartElement("ChkAgent")
            If CheckBox5.Checked = True Then
                .WriteString("True")
            Else
                .WriteString("False")
            End If
            .WriteEndElement()                              'End of ChkAgent element

            .WriteStartElement("Oath")
            If TextBox31.Text.Length = 0 Then
                .WriteString("None")
            Else
                .WriteString(TextBox31.Text)
            End If
            .WriteEndElement()                              'End of Oath element

            .WriteStartElement("TaxtingInstruct")
            If TextBox32.Text.Length = 0 Then
                .WriteString("None")
            Else
                .WriteString(TextBox32.Text)
            End If
            .WriteEndElement()                              'End of TaxtingInstruct element

            .WriteStartElement("ToPayEmpTax")
            If TextBox33.Text.Length = 0 Then
                .WriteString("None")
            Else
                .WriteString(TextBox33.Text)
            End If
            .WriteEndElement()                              'End of ToPayEmpTax element

            .WriteStartElement("Date")
            If TextBox34.Text.Length = 0 Then
                .WriteString("None")
            Else
                .WriteString(TextBox34.Text)
            End If
            .WriteEndElement()                              'End of Date element

            .WriteStartElement("ChkAgree")
            If CheckBox6.Checked = True Then
                .WriteString("True")
            Else
                .WriteString("False")
            End If
            .WriteEndElement()                              'End of ChkAgree element

            ' After this close, the remaining elements through OwnerMonthlyDetails all belong to
            ' EmployerSignature.
            .WriteEndElement()                              'End of IRSReply element

            ' Signature fields take CheckBox7, CheckBox8 and TextBox35 and TextBox204 to
            ' TextBox208; ChkAgent here is a second element of that name, separate from the one
            ' inside IRSReply.
            .WriteStartElement("EmployerSignature")
            .WriteStartElement("ChkSignature")
            If CheckBox7.Checked = True Then
                .WriteString("True")
            Else
                .WriteString("False")
            End If
            .WriteEndElement()                              'End of ChkSignature element

            .WriteStartElement("Title")
            If TextBox35.Text.Length = 0 Then
                .WriteString("None")
            Else
                .WriteString(TextBox35.Text)
            End If
            .WriteEndElement()                              'End of Title element

            .WriteStartElement("ChkAgent")
            If CheckBox8.Checked = True Then
                .WriteString("True")
            Else
                .WriteString("False")
            End If
            .WriteEndElement()                              'End of ChkAgent element

            .WriteStartElement("Street")
            If TextBox204.Text.Length = 0 Then
                .WriteString("None")
            Else
                .WriteString(TextBox204.Text)
            End If
            .WriteEndElement()                              'End of Street element

            .WriteStartElement("City")
            If TextBox205.Text.Length = 0 Then
                .WriteString("None")
            Else
                .WriteString(TextBox205.Text)
            End If
            .WriteEndElement()                              'End of City element

            .WriteStartElement("State")
            If TextBox206.Text.Length = 0 Then
                .WriteString("None")
            Else
                .WriteString(TextBox206.Text)
            End If
            .WriteEndElement()                              'End of State element

            .WriteStartElement("ZipCode")
            If TextBox207.Text.Length = 0 Then
                .WriteString("None")
            Else
                .WriteString(TextBox207.Text)
            End If
            .WriteEndElement()                              'End of ZipCode element

            .WriteStartElement("DateSigned")
            If TextBox208.Text.Length = 0 Then
                .WriteString("None")
            Else
                .WriteString(TextBox208.Text)
            End If
            .WriteEndElement()                              'End of DateSigned element

            ' SsnPerson gets mixed content: the text "None" followed by a child PersonId fixed at
            ' "0"; neither value comes from the form.
            .WriteStartElement("SsnPerson")
            .WriteString("None")
            .WriteStartElement("PersonId")
            .WriteString("0")
            .WriteEndElement()
            .WriteEndElement()

            ' OwnerMonthlyDetails is opened inside EmployerSignature, so the monthly data ends up
            ' nested within the signature section rather than beside it.
            .WriteStartElement("OwnerMonthlyDetails")
            .WriteStartElement("OwnerFirstMonth")
            Dim p_intMonth As Integer
            ' Walks positions 1 to Count and writes only entries whose text is non-empty; the
            ' Index attribute keeps the original position, so if only items 1 and 3 have text the
            ' output holds Month elements with Index 1 and 3 and no Index 2.
            For p_intMonth = 1 To Month_1.Count
                If Len(Month_1.Item(p_intMonth).Text) > 0 Then
                    .WriteStartElement("Month")
                    ' Index is what lets a reader line each Details value back up with its slot,
                    ' since empty slots are skipped rather than written blank.
                    .WriteAttributeString("Index", p_intMonth.ToString)
                    .WriteStartElement("Details")
                    .WriteString(Month_1.Item(p_intMonth).Text)
                    .WriteEndElement()                              'End of Details element
                    .WriteEndElement()                              'End of Month element
                End If
            Next
            .WriteEndElement()                              'End of OwnerFirstMonth element

            .WriteStartElement("OwnerSecondMonth")
            Dim p_intMonth2 As Integer
            For p_intMonth2 = 1 To Month_2.Count
                If Len(Month_2.Item(p_intMonth2).Text) > 0 Then
                    .WriteStartElement("Month")
                    .WriteAttributeString("Index", p_intMonth2.ToString)
                    .WriteStartElement("Details")
                    .WriteString(Month_2.Item(p_intMonth2).Text)
                    .WriteEndElement()                              'End of Details element
                    .WriteEndElement()                              'End of Month element
                End If
            Next
            .WriteEndElement()                              'End of OwnerSecondMonth element

            .WriteStartElement("OwnerThirdMonth")
            Dim p_intMonth3 As Integer
            For p_intMonth3 = 1 To Month_3.Count
                If Len(Month_3.Item(p_intMonth3).Text) > 0 Then
                    .WriteStartElement("Month")
                    .WriteAttributeString("Index", p_intMonth3.ToString)
                    .WriteStartElement("Details")
                    .WriteString(Month_3.Item(p_intMonth3).Text)
                    .WriteEndElement()                              'End of Details element
                    .WriteEndElement()                              'End of Month element
                End If
            Next
            .WriteEndElement()                              'End of OwnerThirdMonth  element

            ' Four total elements follow, taken from TextBox87, TextBox119, TextBox151 and
            ' TextBox152 and written as-is, even if empty.
            .WriteStartElement("OwnerTotalMonth")
            .WriteString(TextBox87.Text)
            .WriteEndElement()                              'End of OwnerTotalMonth element

            .WriteStartElement("OwnerTotalMonth2")
            .WriteString(TextBox119.Text)
            .WriteEndElement()                              'End of OwnerTotalMonth2 element

            .WriteStartElement("OwnerTotalMonth3")
            .WriteString(TextBox151.Text)
            .WriteEndElement()                              'End of OwnerTotalMonth3 element

            .WriteStartElement("OwnerTotalMonth4")
            .WriteString(TextBox152.Text)
            .WriteEndElement()                              'End of OwnerTotalMonth4 element

            ' Closes OwnerMonthlyDetails; the next close ends EmployerSignature, and the root is
            ' left for WriteEndDocument.
            .WriteEndElement()                              'End of OwnerMonthlyDetails element

            .WriteEndElement()                              'End of EmployerSignature element

            ' WriteEndDocument closes any elements still open, here the EmployerRecord root,
            ' before Close flushes the file.
            .WriteEndDocument()
            .Close()
        End With
        End Using

    End Sub

    ''' <summary>
    ''' Any change among the three radio buttons triggers a full recalculation; since switching the
    ''' choice raises CheckedChanged on both the newly checked and the unchecked button, the
    ''' calculation runs twice per switch.
    ''' </summary>
    Private Sub RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton15.CheckedChanged, RadioButton14.CheckedChanged, RadioButton13.CheckedChanged
        Call Worksheet1_Calculation()
    End Sub

    ''' <summary>
    ''' On leaving TextBox219, rounds its amount to two decimals, derives two dependent boxes from
    ''' it and then recalculates the worksheet, whether or not the input parsed.
    ''' </summary>
    Private Sub TextBox219_Leave(ByVal sender As System.Object, ByVal e As EventArgs) Handles TextBox219.Leave
        Try
            ' sender is typed as Object, so .Text is resolved by late binding; CDec throws on
            ' empty or non-numeric text, which sends control to the Catch block.
            Dim p_decValue1 As Decimal = CDec(sender.Text)

            ' Rewrites the box in fixed two-decimal form without grouping separators, for example
            ' 100.456 becomes "100.46".
            sender.Text = Decimal.Round(p_decValue1, 2).ToString("#########0.00")

            ' Takes 6.2 percent of the rounded amount, for example 100.46 × 0.062 = 6.22852, shown
            ' by FormatNumber as "6.23".
            TextBox191.Text = FormatNumber(Convert.ToDouble(Decimal.Round(p_decValue1, 2)) * 0.062, 2)

            ' Subtracts the rounded amount and TextBox225's value from m_dblBox_5a; with
            ' m_dblBox_5a at 500 and TextBox225 holding "20", 500 − 100.46 − 20 gives "379.54".
            TextBox11.Text = FormatNumber(m_dblBox_5a - Decimal.Round(p_decValue1, 2) - ToDecimal(TextBox225.Text), 2)

        Catch ex As System.Exception
            ' On a parse failure the input and TextBox191 are cleared but TextBox11 keeps its
            ' previous value.
            sender.Text = ""
            TextBox191.Text = ""
        Finally
            ' Runs after both success and failure, so the worksheet always reflects the box's
            ' final contents, including the cleared state.
            Call Worksheet1_Calculation()
        End Try
    End Sub

End Class
