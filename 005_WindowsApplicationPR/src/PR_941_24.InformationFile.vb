' Saves the form's current entries for one year and quarter as an indented XML file in the
' company's folder under the database path, replacing any earlier file of the same name. A single
' method builds the file path, deletes an existing copy, then streams one fixed tree through an
' XmlWriter. The tree has an Information root holding four groups: Composite, QtCI2F1PR1,
' Qt2Number with three month lists, and four balance-due values. Text boxes supply text, check
' boxes become "1" or "0", and the month lists keep only their non-empty entries.
Imports System.IO
Imports System.Xml
Imports Microsoft

Partial Class PR_941_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' These designer controls are the inputs that Create941InformationFile reads. WithEvents
    ''' allows handlers elsewhere in the partial class to bind to them through Handles clauses.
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
    ''' Create941InformationFile reads each of these check boxes only through Checked and writes "1"
    ''' when it is ticked and "0" otherwise.
    ''' </summary>
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Writes the whole file in one pass, in exactly the order of the calls below, so each
    ''' WriteStartElement must stay paired with its WriteEndElement. Moving or dropping one would
    ''' nest later values under the wrong parent.
    ''' </summary>
    Private Sub Create941InformationFile(strYear As String,
                                         strQuarter As String)
        Dim strToBeProcessedFileName As String
        Dim strToBeProcessedFullFileName As String

        ' There is no separator between "QT" and the year, and there is a space before "Quarter_".
        ' For example, strYear "7" and strQuarter "3" give "QT7 Quarter_3_941.xml".
        strToBeProcessedFileName = "QT" + strYear + " Quarter_" + strQuarter + "_941.xml"
        ' No separator is added between g_strDatabasePath and the company ID, so the path must
        ' already end in one. The company folder must exist, because XmlWriter.Create does not
        ' create directories.
        strToBeProcessedFullFileName = g_strDatabasePath + g_strMyCompanyID + "\" + strToBeProcessedFileName

        ' An earlier file for the same year and quarter is removed first, so nothing from a
        ' previous save survives. If the file is locked or read-only, DeleteFile throws before any
        ' new content is written.
        If (File.Exists(strToBeProcessedFullFileName)) Then

            My.Computer.FileSystem.DeleteFile(strToBeProcessedFullFileName)

        End If

        ' Indent puts each element on its own indented line, so the saved file can be read and
        ' compared by hand.
        Dim settings As XmlWriterSettings = New XmlWriterSettings()
        settings.Indent = True
        ' The Using block disposes the writer even if a control read or a write throws partway
        ' through. In that case the file on disk may be left incomplete.
        Using writerXML As XmlWriter = XmlWriter.Create(strToBeProcessedFullFileName, settings)

        ' XmlWriter offers a simple, stream-based way of creating XML documents.
        With writerXML
            ' Write the Xml declaration.
            .WriteStartDocument()
            '------------------------------------------------------
            .WriteStartElement("Information") ' <Information>
            '------------------------------------------------------
            .WriteStartElement("Composite") ' <Composite>
            '------------------------------------------------------
            .WriteStartElement("ReturnType") ' <ReturnType>
            ' This is the only value in the Composite group that comes from a global setting
            ' rather than a control on this form.
            .WriteString(g_intDefaultPrintOwnerNameFirst_Setup)
            .WriteEndElement() ' </ReturnType>
            '------------------------------------------------------
            .WriteStartElement("Qt1_1") ' <Qt1_1>
            ' Composite text boxes are copied as typed, with no default value. An empty box yields
            ' an empty element, and characters such as & or < are escaped by WriteString.
            .WriteString(TextBox8.Text)
            .WriteEndElement() ' </Qt1_1>
            '------------------------------------------------------
            .WriteStartElement("Qt1_2") ' <Qt1_2>
            .WriteString(TextBox9.Text)
            .WriteEndElement() ' </Qt1_2>
            '------------------------------------------------------
            .WriteStartElement("Qt1_3") ' <Qt1_3>
            .WriteString(TextBox10.Text)
            .WriteEndElement() ' </Qt1_3>
            '------------------------------------------------------
            .WriteStartElement("Qt7") ' <Qt7>
            ' Comparing with True and testing Checked directly, as in Qt25 and Qt26, behave the
            ' same way.
            If (CheckBox1.Checked = True) Then
                .WriteString("1")
            Else
                .WriteString("0")
            End If
            .WriteEndElement() ' </Qt7>
            '------------------------------------------------------
            .WriteStartElement("Qt9_1") ' <Qt9_1>
            .WriteString(TextBox11.Text)
            .WriteEndElement() ' </Qt9_1>
            '------------------------------------------------------
            .WriteStartElement("Qt9_11") ' <Qt9_11>
            .WriteString(TextBox12.Text)
            .WriteEndElement() ' </Qt9_11>
            '------------------------------------------------------
            .WriteStartElement("Qt9_12") ' <Qt9_12>
            .WriteString(TextBox13.Text)
            .WriteEndElement() ' </Qt9_12>
            '------------------------------------------------------
            .WriteStartElement("Qt9_2") ' <Qt9_2>
            .WriteString(TextBox14.Text)
            .WriteEndElement() ' </Qt9_2>
            '------------------------------------------------------
            .WriteStartElement("Qt9_21") ' <Qt9_21>
            .WriteString(TextBox15.Text)
            .WriteEndElement() ' </Qt9_21>
            '------------------------------------------------------
            .WriteStartElement("Qt9_22") ' <Qt9_22>
            .WriteString(TextBox16.Text)
            .WriteEndElement() ' </Qt9_22>
            '------------------------------------------------------
            .WriteStartElement("Qt13") ' <Qt13>
            .WriteString(TextBox17.Text)
            .WriteEndElement() ' </Qt13>
            '------------------------------------------------------
            .WriteStartElement("Qt14") ' <Qt14>
            .WriteString(TextBox18.Text)
            .WriteEndElement() ' </Qt14>
            '------------------------------------------------------
            .WriteStartElement("Qt15") ' <Qt15>
            .WriteString(TextBox19.Text)
            .WriteEndElement() ' </Qt15>
            '------------------------------------------------------
            .WriteStartElement("Qt16") ' <Qt16>
            .WriteString(TextBox20.Text)
            .WriteEndElement() ' </Qt16>
            '------------------------------------------------------
            .WriteStartElement("Qt17") ' <Qt17>
            .WriteString(TextBox21.Text)
            .WriteEndElement() ' </Qt17>
            '------------------------------------------------------
            .WriteStartElement("Qt18") ' <Qt18>
            .WriteString(TextBox22.Text)
            .WriteEndElement() ' </Qt18>
            '------------------------------------------------------
            .WriteStartElement("Qt19") ' <Qt19>
            .WriteString(TextBox23.Text)
            .WriteEndElement() ' </Qt19>
            '------------------------------------------------------
            .WriteStartElement("Qt20") ' <Qt20>
            .WriteString(TextBox24.Text)
            .WriteEndElement() ' </Qt20>
            '------------------------------------------------------
            .WriteStartElement("Qt21") ' <Qt21>
            .WriteString(TextBox25.Text)
            .WriteEndElement() ' </Qt21>
            '------------------------------------------------------
            .WriteStartElement("Qt118") ' <Qt118>
            ' Element names and control numbers do not follow the same sequence here: Qt118 reads
            ' TextBox188 and Qt18b1 reads TextBox187. Check the mapping when adding or moving
            ' fields.
            .WriteString(TextBox188.Text)
            .WriteEndElement() ' </Qt118>
            '------------------------------------------------------
            .WriteStartElement("Qt18b1") ' <Qt18b1>
            .WriteString(TextBox187.Text)
            .WriteEndElement() ' </Qt18b1>
            '------------------------------------------------------
            .WriteStartElement("Qt18c") ' <Qt18c>
            .WriteString(TextBox26.Text)
            .WriteEndElement() ' </Qt18c>
            '------------------------------------------------------
            .WriteStartElement("Qt18d") ' <Qt18d>
            .WriteString(TextBox27.Text)
            .WriteEndElement() ' </Qt18d>
            '------------------------------------------------------
            .WriteStartElement("Qt18e") ' <Qt18e>
            .WriteString(TextBox28.Text)
            .WriteEndElement() ' </Qt18e>
            '------------------------------------------------------
            .WriteStartElement("Qt25") ' <Qt25>
            ' Qt25 and Qt26 close the Composite group. The element after Qt26 ends Composite, so
            ' any new Composite field must be written before that call.
            If (CheckBox2.Checked) Then
                .WriteString("1")
            Else
                .WriteString("0")
            End If
            .WriteEndElement() ' </Qt25>
            '------------------------------------------------------
            .WriteStartElement("Qt26") ' <Qt26>
            If (CheckBox3.Checked) Then
                .WriteString("1")
            Else
                .WriteString("0")
            End If
            .WriteEndElement() ' </Qt26>
            '------------------------------------------------------
            .WriteEndElement() ' </Composite>
            '------------------------------------------------------
            .WriteStartElement("QtCI2F1PR1") ' <QtCI2F1PR1>
            '------------------------------------------------------
            .WriteStartElement("Qt1") ' <Qt1>
            ' The QtCI2F1PR1 group mixes check-box flags with numeric text boxes. Unlike
            ' Composite, its text boxes are never written as empty elements.
            If (CheckBox4.Checked) Then
                .WriteString("1")
            Else
                .WriteString("0")
            End If
            .WriteEndElement() ' </Qt1>
            '------------------------------------------------------
            .WriteStartElement("Qt2") ' <Qt2>
            If (CheckBox5.Checked) Then
                .WriteString("1")
            Else
                .WriteString("0")
            End If
            .WriteEndElement() ' </Qt2>
            '------------------------------------------------------
            .WriteStartElement("Qt3") ' <Qt3>
            ' Only a zero-length box is replaced by "0". A box holding just spaces is written
            ' unchanged, because its Length is not zero.
            If (TextBox31.Text.Length = 0) Then
                .WriteString("0")
            Else
                .WriteString(TextBox31.Text)
            End If
            .WriteEndElement() ' </Qt3>
            '------------------------------------------------------
            .WriteStartElement("Qt4") ' <Qt4>
            If (TextBox32.Text.Length = 0) Then
                .WriteString("0")
            Else
                .WriteString(TextBox32.Text)
            End If
            .WriteEndElement() ' </Qt4>
            '------------------------------------------------------
            .WriteStartElement("Qt5") ' <Qt5>
            If (TextBox33.Text.Length = 0) Then
                .WriteString("0")
            Else
                .WriteString(TextBox33.Text)
            End If
            .WriteEndElement() ' </Qt5>
            '------------------------------------------------------
            .WriteStartElement("Qt6") ' <Qt6>
            If (TextBox34.Text.Length = 0) Then
                .WriteString("0")
            Else
                .WriteString(TextBox34.Text)
            End If
            .WriteEndElement() ' </Qt6>
            '------------------------------------------------------
            .WriteStartElement("Qt7") ' <Qt7>
            ' This Qt7 is separate from the Qt7 in Composite, because the two sit under different
            ' parents. Anything reading the file must locate it by its path, not by its name
            ' alone.
            If (CheckBox6.Checked = True) Then
                .WriteString("1")
            Else
                .WriteString("0")
            End If
            .WriteEndElement() ' </Qt7>
            '------------------------------------------------------
            .WriteStartElement("Qt8") ' <Qt8>
            If (CheckBox7.Checked = True) Then
                .WriteString("1")
            Else
                .WriteString("0")
            End If
            .WriteEndElement() ' </Qt8>
            '------------------------------------------------------
            .WriteStartElement("Qt9") ' <Qt9>
            ' TextBox35 follows the same rule as Qt3 to Qt6: "0" when empty, otherwise the text
            ' unchanged.
            If (TextBox35.Text.Length = 0) Then
                .WriteString("0")
            Else
                .WriteString(TextBox35.Text)
            End If
            .WriteEndElement() ' </Qt9>
            '------------------------------------------------------
            .WriteStartElement("Qt10") ' <Qt10>
            If (CheckBox8.Checked = True) Then
                .WriteString("1")
            Else
                .WriteString("0")
            End If
            .WriteEndElement() ' </Qt10>
            '------------------------------------------------------
            .WriteEndElement() ' </QtCI2F1PR1>
            '------------------------------------------------------
            .WriteStartElement("Qt2Number") ' <Qt2Number>
            '------------------------------------------------------
            .WriteStartElement("Qt2_JanMonthNumber") ' <Qt2_JanMonthNumber>
            ' The loop runs from 1 to Month_1.Count and reads Item with that same index. The
            ' number written to the name attribute is therefore this loop index.
            For intMonth As Integer = 1 To Month_1.Count Step 1
                ' Empty entries are skipped entirely rather than written as blank elements. Gaps
                ' in the name numbers show which positions were left empty.
                If (Len(Month_1.Item(intMonth).Text()) > 0) Then
                    .WriteStartElement("Qt2_JanMonthNumber") ' <Qt2_JanMonthNumber>
                    ' For example, if Month_1 has three entries and only the second holds "5",
                    ' exactly one wrapper with name="2" is written, and its inner element contains
                    ' 5.
                    .WriteAttributeString("name", intMonth.ToString())
                    ' The value sits in a child element with the same name as its wrapper, giving
                    ' three levels named Qt2_JanMonthNumber: container, wrapper, and value.
                    .WriteStartElement("Qt2_JanMonthNumber") ' <Qt2_JanMonthNumber>
                    .WriteString(CStr(Month_1.Item(intMonth).Text))
                    .WriteEndElement() ' </Qt2_JanMonthNumber>
                    .WriteEndElement() ' </Qt2_JanMonthNumber>
                End If
            Next
            ' Closes the January container. If every entry is empty, the container is still
            ' written, with no children.
            .WriteEndElement() ' </Qt2_JanMonthNumber>
            '------------------------------------------------------
            .WriteStartElement("Qt2_FebMonthNumber") ' <Qt2_FebMonthNumber>
            ' February repeats the January pattern over Month_2, with the same skipping of empty
            ' entries and the same attribute numbering.
            For intMonth As Integer = 1 To Month_2.Count Step 1
                If (Len(Month_2.Item(intMonth).Text()) > 0) Then
                    .WriteStartElement("Qt2_FebMonthNumber") ' <Qt2_FebMonthNumber>
                    .WriteAttributeString("name", intMonth.ToString())
                    .WriteStartElement("Qt2_FebMonthNumber") ' <Qt2_FebMonthNumber>
                    .WriteString(CStr(Month_2.Item(intMonth).Text))
                    .WriteEndElement() ' </Qt2_FebMonthNumber>
                    .WriteEndElement() ' </Qt2_FebMonthNumber>
                End If
            Next
            .WriteEndElement() ' </Qt2_FebMonthNumber>
            '------------------------------------------------------
            .WriteStartElement("Qt2_MarMonthNumber") ' <Qt2_MarMonthNumber>
            ' March repeats the pattern over Month_3. Together the three loops cover the three
            ' month lists of the quarter.
            For intMonth As Integer = 1 To Month_3.Count Step 1
                If (Len(Month_3.Item(intMonth).Text()) > 0) Then
                    .WriteStartElement("Qt2_MarMonthNumber") ' <Qt2_MarMonthNumber>
                    .WriteAttributeString("name", intMonth.ToString())
                    .WriteStartElement("Qt2_MarMonthNumber") ' <Qt2_MarMonthNumber>
                    .WriteString(CStr(Month_3.Item(intMonth).Text))
                    .WriteEndElement() ' </Qt2_MarMonthNumber>
                    .WriteEndElement() ' </Qt2_MarMonthNumber>
                End If
            Next
            .WriteEndElement() ' </Qt2_MarMonthNumber>
            '------------------------------------------------------
            .WriteStartElement("Qt25_BalanceDue") ' <Qt25_BalanceDue>
            ' The four balance-due values are copied as typed, with no "0" substitution, so an
            ' empty box gives an empty element inside Qt2Number.
            .WriteString(TextBox87.Text)
            .WriteEndElement() ' </Qt25_BalanceDue>
            '------------------------------------------------------
            .WriteStartElement("Qt26_BalanceDue") ' <Qt26_BalanceDue>
            .WriteString(TextBox119.Text)
            .WriteEndElement() ' </Qt26_BalanceDue>
            '------------------------------------------------------
            .WriteStartElement("Qt27_BalanceDue") ' <Qt27_BalanceDue>
            .WriteString(TextBox151.Text)
            .WriteEndElement() ' </Qt27_BalanceDue>
            '------------------------------------------------------
            .WriteStartElement("Qt28_BalanceDue") ' <Qt28_BalanceDue>
            .WriteString(TextBox152.Text)
            .WriteEndElement() ' </Qt28_BalanceDue>
            '------------------------------------------------------
            .WriteEndElement() ' </Qt2Number>
            '------------------------------------------------------
            .WriteEndDocument()
            ' WriteEndDocument above closes Information and the document. Close then flushes and
            ' releases the file before the Using block disposes the writer.
            .Close()
        End With
        End Using
    End Sub

End Class
