' Saves the quarterly payroll entries from this ribbon form as an indented XML file, one file per
' company, year and quarter. Create941InformationFile builds the file path, removes any earlier
' file at that path, and then writes form control values into a Payroll_Information root. The root
' holds the Control_Data, Rundown and Month_Info sections, followed by four loose values. Check
' boxes become "Y" or "N", some amount boxes fall back to "0.00" when blank, and the three Month
' collections write only their filled entries, each tagged with its index.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Xml

Imports AxAcroPDFLib
Imports C1.C1Pdf
Imports C1.C1Report
Imports C1.Win.C1FlexGrid

Partial Friend Class PR_941_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' These controls are read by Create941InformationFile, and each Text value is copied into a
    ''' named XML element.
    ''' </summary>
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Checked states from these boxes become "Y"/"N" flags in the Rundown section.
    ''' </summary>
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox


    ''' <summary>
    ''' Builds the file name from the two arguments, so strQuarter "3" yields a name ending in
    ''' "_QTR_3.xml". The method is called once per save and writes the whole file in one pass.
    ''' </summary>
    Private Sub Create941InformationFile(ByVal strYear As String, ByVal strQuarter As String)

        Dim Shift_Id As String

        Shift_Id = "941_Information_" & strYear & "_QTR_" & strQuarter & ".xml"

        ' The path is joined by plain concatenation, and only the separator before the file name
        ' is added here. g_strDatabasePath must therefore end with its own separator, and the
        ' company folder must already exist.
        Dim Full_path As String = g_strDatabasePath + g_strMyCompanyID + "\" + Shift_Id
        Dim i, j, k As Integer
        Dim settings As XmlWriterSettings

        ' Removes the earlier file for the same company, year and quarter, so each run leaves one
        ' fresh file. If writing then fails, the earlier file is already gone.
        If File.Exists(Full_path) = True Then
            My.Computer.FileSystem.DeleteFile(Full_path)
        End If
        settings = New XmlWriterSettings

        ' Indentation puts each element on its own line, which keeps the file readable by hand.
        settings.Indent = True
        ' The Using block disposes the writer, and so releases the file, even when an exception
        ' escapes partway through.
        Using xmlWrt As XmlWriter = XmlWriter.Create(Full_path, settings)

        With xmlWrt

            .WriteStartDocument()

            ' Begin the root element.

            .WriteStartElement("Payroll_Information")

            ' Identity and contact fields are copied as typed, without trimming or validation.
            ' WriteString escapes characters such as "&" and "<", so any text stays well-formed.
            .WriteStartElement("Control_Data")
            .WriteStartElement("First_Owner_Name")
            ' Unlike its neighbours, this value comes from a global through CStr rather than from
            ' a text box.
            .WriteString(CStr(g_intDefaultPrintOwnerNameFirst_Setup))
            .WriteEndElement()
            .WriteStartElement("First_Owner_SSN")
            .WriteString(TextBox8.Text)
            .WriteEndElement()
            .WriteStartElement("Owner_Phone")
            .WriteString(TextBox9.Text)
            .WriteEndElement()
            .WriteStartElement("Email_Address")
            .WriteString(TextBox10.Text)
            .WriteEndElement()
            ' Every check box follows the same pattern: Checked writes "Y" and anything else
            ' writes "N", so a reader sees exactly two values.
            .WriteStartElement("Is_Owner_Signed_Return")
            If CheckBox1.Checked = True Then
                .WriteString("Y")
            Else
                .WriteString("N")
            End If
            .WriteEndElement()
            .WriteStartElement("State_Code")
            .WriteString(TextBox11.Text)
            .WriteEndElement()
            .WriteStartElement("Federal_ID")
            .WriteString(TextBox12.Text)
            .WriteEndElement()

            .WriteStartElement("State_Ac_Number_Fits")
            .WriteString(TextBox13.Text)
            .WriteEndElement()
            .WriteStartElement("State_Ac_Number_SuTa")
            .WriteString(TextBox14.Text)
            .WriteEndElement()
            ' Company_1 has two address lines, while Company_2 has one. Company_2's city and state
            ' come from TextBox188 and TextBox187, out of sequence with the other boxes, so keep
            ' this mapping if controls are renamed.
            .WriteStartElement("Company_1_Name")
            .WriteString(TextBox15.Text)
            .WriteEndElement()
            .WriteStartElement("Company_1_Address_1")
            .WriteString(TextBox16.Text)
            .WriteEndElement()
            .WriteStartElement("Company_1_Address_2")
            .WriteString(TextBox17.Text)
            .WriteEndElement()
            .WriteStartElement("Company_1_City")
            .WriteString(TextBox18.Text)
            .WriteEndElement()
            .WriteStartElement("Company_1_State")
            .WriteString(TextBox19.Text)
            .WriteEndElement()
            .WriteStartElement("Company_1_Zip")
            .WriteString(TextBox20.Text)
            .WriteEndElement()
            .WriteStartElement("Company_1_Phone")
            .WriteString(TextBox21.Text)
            .WriteEndElement()
            .WriteStartElement("Company_1_Fax")
            .WriteString(TextBox22.Text)
            .WriteEndElement()
            .WriteStartElement("Company_1_Email")
            .WriteString(TextBox23.Text)
            .WriteEndElement()
            .WriteStartElement("Company_2_Name")
            .WriteString(TextBox24.Text)
            .WriteEndElement()
            .WriteStartElement("Company_2_Address")
            .WriteString(TextBox25.Text)
            .WriteEndElement()
            .WriteStartElement("Company_2_City")
            .WriteString(TextBox188.Text)
            .WriteEndElement()
            .WriteStartElement("Company_2_State")
            .WriteString(TextBox187.Text)
            .WriteEndElement()
            .WriteStartElement("Company_2_Zip")
            .WriteString(TextBox26.Text)
            .WriteEndElement()
            .WriteStartElement("Company_2_Phone")
            .WriteString(TextBox27.Text)
            .WriteEndElement()
            .WriteStartElement("Company_2_Fax")
            .WriteString(TextBox28.Text)
            .WriteEndElement()
            .WriteStartElement("Is_Section_1_Authorized")
            If CheckBox2.Checked = True Then
                .WriteString("Y")
            Else
                .WriteString("N")
            End If
            .WriteEndElement()
            .WriteStartElement("Is_Section_2_Certified")
            If CheckBox3.Checked = True Then
                .WriteString("Y")
            Else
                .WriteString("N")
            End If
            .WriteEndElement()
            ' The two FUTA flags read CheckBox13 and then CheckBox12, in reverse numeric order.
            .WriteStartElement("Is_FUTA_Deposits_15_or_Less")
            If CheckBox13.Checked = True Then
                .WriteString("Y")
            Else
                .WriteString("N")
            End If
            .WriteEndElement()
            .WriteStartElement("Is_FUTA_Deposits_All_Timely")
            If CheckBox12.Checked = True Then
                .WriteString("Y")
            Else
                .WriteString("N")
            End If
            .WriteEndElement()
            .WriteStartElement("Payer_Name")
            .WriteString(TextBox248.Text)
            .WriteEndElement()
            .WriteStartElement("Payer_Federal_ID")
            .WriteString(TextBox249.Text)
            .WriteEndElement()

            ' Closes Control_Data. Each WriteStartElement must be paired with exactly one
            ' WriteEndElement in order, or later sections nest in the wrong parent.
            .WriteEndElement()

            ' Rundown interleaves the part flags with the amount fields in the order a reader
            ' expects.
            .WriteStartElement("Rundown")
            .WriteStartElement("Is_Part_1_Payroll_Info")
            If CheckBox4.Checked = True Then
                .WriteString("Y")
            Else
                .WriteString("N")
            End If
            .WriteEndElement()
            .WriteStartElement("Is_Part_2_FITW_Info")
            If CheckBox5.Checked = True Then
                .WriteString("Y")
            Else
                .WriteString("N")
            End If

            .WriteEndElement()
            ' A blank box writes "0.00", while any other text is written verbatim with no numeric
            ' check. For example, "1,234.5" stays "1,234.5", and a single space has length 1, so
            ' it is written as a space.
            .WriteStartElement("Value_1")
            If TextBox31.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox31.Text)
            End If

            .WriteEndElement()
            .WriteStartElement("Value_2")
            If TextBox32.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox32.Text)
            End If

            .WriteEndElement()
            .WriteStartElement("Value_3")
            If TextBox33.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox33.Text)
            End If

            .WriteEndElement()
            .WriteStartElement("Value_4")
            If TextBox34.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox34.Text)
            End If

            .WriteEndElement()
            .WriteStartElement("Is_Part_3_FICA_Info")
            If CheckBox6.Checked = True Then
                .WriteString("Y")
            Else
                .WriteString("N")
            End If
            .WriteEndElement()
            .WriteStartElement("Is_Part_3_FICA_Adj_Info")
            If CheckBox7.Checked = True Then
                .WriteString("Y")
            Else
                .WriteString("N")
            End If
            .WriteEndElement()
            ' Numbering skips Value_5. Value_6 uses the same blank-to-"0.00" rule, reading
            ' TextBox35.
            .WriteStartElement("Value_6")
            If TextBox35.Text.Length = 0 Then
                .WriteString("0.00")
            Else
                .WriteString(TextBox35.Text)
            End If

            .WriteEndElement()
            .WriteStartElement("Is_Part_5_RR_Info")
            If CheckBox8.Checked = True Then
                .WriteString("Y")
            Else
                .WriteString("N")
            End If
            .WriteEndElement()
            ' Closes Rundown, so Month_Info becomes a sibling under the root.
            .WriteEndElement()

            ' Month_Info holds First_Month, Second_Month and Third_Month, each built by the same
            ' loop over its own collection.
            .WriteStartElement("Month_Info")

            .WriteStartElement("First_Month")
            ' The collection is indexed from 1 through Count, and a Count of 0 leaves First_Month
            ' empty. Blank entries are skipped but keep their index. If entries 1 and 3 are
            ' filled, the output is Value id="1" and Value id="3", so readers must match on id,
            ' not on position.
            For i = 1 To Month_1.Count
                If Len(Month_1.Item(i).Text) > 0 Then
                    .WriteStartElement("Value")
                    .WriteAttributeString("id", i.ToString())
                    .WriteStartElement("X")
                    .WriteString(Month_1.Item(i).Text)
                    .WriteEndElement()
                    .WriteEndElement()
                End If
            Next
            .WriteEndElement()

            .WriteStartElement("Second_Month")
            ' Same rule for the second month, using its own counter j.
            For j = 1 To Month_2.Count
                If Len(Month_2.Item(j).Text) > 0 Then
                    .WriteStartElement("Value")
                    .WriteAttributeString("id", j.ToString())
                    .WriteStartElement("X")
                    .WriteString(Month_2.Item(j).Text)
                    .WriteEndElement()
                    .WriteEndElement()
                End If
            Next

            .WriteEndElement()

            .WriteStartElement("Third_Month")
            ' Same rule for the third month with counter k. The three counters do not interact.
            For k = 1 To Month_3.Count
                If Len(Month_3.Item(k).Text) > 0 Then
                    .WriteStartElement("Value")
                    .WriteAttributeString("id", k.ToString())
                    .WriteStartElement("X")
                    .WriteString(Month_3.Item(k).Text)
                    .WriteEndElement()
                    .WriteEndElement()
                End If
            Next

            .WriteEndElement()
            ' This second WriteEndElement closes Month_Info, after the first one closed
            ' Third_Month.
            .WriteEndElement()

            ' These four values sit directly under the root and have no blank default. An empty
            ' box produces an empty element instead of "0.00".
            .WriteStartElement("Value_7")
            .WriteString(TextBox87.Text)
            .WriteEndElement()
            .WriteStartElement("Value_8")
            .WriteString(TextBox119.Text)
            .WriteEndElement()
            .WriteStartElement("Value_9")
            .WriteString(TextBox151.Text)
            .WriteEndElement()
            .WriteStartElement("Value_10")
            .WriteString(TextBox152.Text)
            .WriteEndElement()


            ' Closes the Payroll_Information root. WriteEndDocument would also close any element
            ' still open.
            .WriteEndElement()
            .WriteEndDocument()
            ' Close flushes the buffered output to disk before the Using block disposes the
            ' writer.
            .Close()

        End With
        End Using

    End Sub

End Class
