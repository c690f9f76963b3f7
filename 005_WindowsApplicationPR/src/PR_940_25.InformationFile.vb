' Prints a multi-page form into a temporary PDF and can also save the form's values as an XML
' file. ActPrint_Click clears the shared C1PdfDocument1 and may tick CheckBox3. It calls the page
' routines in order, saves the PDF, and passes the path to StartAndWaitProcess. Its Finally block
' then deletes the PDF, clears the document and releases m_PrintResources. Only when a module flag
' is set and the save succeeded does it offer Create940InformationFile. That routine reads the
' controls directly, so the XML reflects the control states left by printing, including the
' automatic CheckBox3 tick.
Imports C1.C1Pdf
Imports C1.C1Report
Imports System.IO
Imports System.Xml

Partial Class PR_940_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' These five boxes feed the o_1 to o_5 elements of other_info in the XML, in order from
    ''' TextBox31 to TextBox35.
    ''' </summary>
    Friend WithEvents TextBox35 As TextBox
    Friend WithEvents TextBox34 As TextBox
    Friend WithEvents TextBox33 As TextBox
    Friend WithEvents TextBox32 As TextBox
    Friend WithEvents TextBox31 As TextBox

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub ActPrint_Click(sender As Object, e As EventArgs) Handles ActPrint.Click

        C1PdfDocument1.Clear()

        ' Example: TextBox27 holds 12.50 and neither box is ticked, so CheckBox3 becomes checked,
        ' and a_14 is later written as "true". Because this uses And rather than AndAlso,
        ' ToDecimal is called even when a box is already checked.
        If (ToDecimal(TextBox27.Text) > 0 And CheckBox2.Checked = False And CheckBox3.Checked = False) Then CheckBox3.Checked = True

        Dim strPDFFileName As String
        Dim strPDFTEMPFileName As String
        strPDFTEMPFileName = g_strDatabasePath & g_strMyCompanyID & "\"
        strPDFFileName = strPDFTEMPFileName & "Temp.pdf"
        ' Mid counts from 1. If g_strCustomerModules has fewer than 13 characters, Mid returns an
        ' empty string and email stays off.
        Dim flagEmail As Boolean = IIf(Mid(g_strCustomerModules, 13, 1) = "1", True, False)
        Dim blnSaved As Boolean = False

        ' An exception here, including Decimal.Parse on TextBox24 when it holds empty or
        ' non-numeric text, skips the save. blnSaved then stays False and the XML prompt is not
        ' offered.
        Try

            'first page
            Call PrintPage_1()

            'second page
            Call PrintPage_2()

            'third page
            Call PrintPage_3()

            'fourth page
            If (Decimal.Parse(TextBox24.Text) > 0) Then Call PrintPage_4()

            C1PdfDocument1.Save(strPDFFileName)
            ' The flag is set before StartAndWaitProcess, so the XML prompt is still offered if
            ' that later step throws.
            blnSaved = True
            StartAndWaitProcess(strPDFFileName)

        Catch exp As Exception
            MsgBox("Error: " & exp.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Every print uses the same fixed Temp.pdf name, and the file is removed whether
            ' printing succeeded or failed.
            If File.Exists(strPDFFileName) Then My.Computer.FileSystem.DeleteFile(strPDFFileName)
            C1PdfDocument1.Clear()
            DisposePrintResources(m_PrintResources)
            ' The XML prompt is offered only once the form has been drawn and saved whole.
            If (flagEmail = True) AndAlso blnSaved Then
                Dim ErrorMsg As New ErrorForm
                ErrorMsg.g_blnFlagYes = True
                ErrorMsg.g_strTextMSG = "Do you want to save as XML file (for uploading to IRS website) ?"
                If (ErrorMsg.ShowDialog = DialogResult.Yes) Then
                    ' The year comes from g_Year and not from any field on the form.
                    Call Create940InformationFile(g_Year)
                End If
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Writes the form's current control values as nested XML elements in a fixed order, and
    ''' deletes any earlier file of the same name first.
    ''' </summary>
    Private Sub Create940InformationFile(ByVal strYear As String)
        'Create XML file
        Dim file940 As String
        Dim fileXML As String

        file940 = "F940" & strYear & "_"
        ' Example: a year of "2023" gives the file name "F9402023_" inside the company folder.
        fileXML = g_strDatabasePath & g_strMyCompanyID & "\" & file940

        If File.Exists(fileXML) Then My.Computer.FileSystem.DeleteFile(fileXML)

        Dim settings As New XmlWriterSettings
        settings.Indent = True
        Dim write As XmlWriter = XmlWriter.Create(fileXML, settings)
        ' The Finally block closes the writer even when a write throws partway, so the file handle
        ' is not left open.
        Try

        With write
            ' Write XML data.
            .WriteStartDocument()
            .WriteStartElement("document")
            ' Write first element.
            .WriteStartElement("form_940")

            .WriteStartElement("e_1")
            ' The two boxes are joined with no separator between them.
            .WriteString(TextBox8.Text & TextBox9.Text)
            .WriteEndElement()

            .WriteStartElement("q_3")
            ' Each checkbox is written as the literal lowercase text "true" or "false".
            If (CheckBox1.Checked = True) Then .WriteString("true") Else .WriteString("false")
            .WriteEndElement()

            .WriteStartElement("e_3")
            If (CheckBox16.Checked = True) Then .WriteString("true") Else .WriteString("false")
            .WriteEndElement()

            .WriteStartElement("fiscal")
            .WriteString(TextBox28.Text)
            .WriteEndElement()

            .WriteStartElement("a_1")
            .WriteString(TextBox57.Text)
            .WriteEndElement()

            .WriteStartElement("t_4")
            If (CheckBox18.Checked = True) Then .WriteString("true") Else .WriteString("false")
            .WriteEndElement()

            .WriteStartElement("t_5")
            If (CheckBox20.Checked = True) Then .WriteString("true") Else .WriteString("false")
            .WriteEndElement()

            .WriteStartElement("t_6")
            If (CheckBox22.Checked = True) Then .WriteString("true") Else .WriteString("false")
            .WriteEndElement()

            .WriteStartElement("t_7")
            If (CheckBox17.Checked = True) Then .WriteString("true") Else .WriteString("false")
            .WriteEndElement()

            .WriteStartElement("t_8")
            If (CheckBox19.Checked = True) Then .WriteString("true") Else .WriteString("false")
            .WriteEndElement()

            .WriteStartElement("t_14")
            .WriteString(TextBox58.Text)
            .WriteEndElement()

            ' r_1 to r_10 take the raw text of TextBox18 to TextBox27, in order and unconverted.
            .WriteStartElement("r_1")
            .WriteString(TextBox18.Text)
            .WriteEndElement()
            .WriteStartElement("r_2")
            .WriteString(TextBox19.Text)
            .WriteEndElement()
            .WriteStartElement("r_3")
            .WriteString(TextBox20.Text)
            .WriteEndElement()
            .WriteStartElement("r_4")
            .WriteString(TextBox21.Text)
            .WriteEndElement()
            .WriteStartElement("r_5")
            .WriteString(TextBox22.Text)
            .WriteEndElement()
            .WriteStartElement("r_6")
            .WriteString(TextBox23.Text)
            .WriteEndElement()
            .WriteStartElement("r_7")
            .WriteString(TextBox24.Text)
            .WriteEndElement()
            .WriteStartElement("r_8")
            .WriteString(TextBox25.Text)
            .WriteEndElement()
            .WriteStartElement("r_9")
            .WriteString(TextBox26.Text)
            .WriteEndElement()
            .WriteStartElement("r_10")
            .WriteString(TextBox27.Text)
            .WriteEndElement()

            .WriteStartElement("a_13")
            If (CheckBox2.Checked = True) Then .WriteString("true") Else .WriteString("false")
            .WriteEndElement()

            .WriteStartElement("a_14")
            If (CheckBox3.Checked = True) Then .WriteString("true") Else .WriteString("false")
            .WriteEndElement()

            .WriteStartElement("a_15")
            If (CheckBox6.Checked = True) Then .WriteString("true") Else .WriteString("false")
            .WriteEndElement()

            .WriteStartElement("a_16")
            If (CheckBox7.Checked = True) Then .WriteString("true") Else .WriteString("false")
            .WriteEndElement()

            .WriteStartElement("q_1")
            .WriteString(TextBox248.Text)
            .WriteEndElement()

            .WriteStartElement("q_2")
            .WriteString(TextBox249.Text)
            .WriteEndElement()

            ' Closes form_940, so other_info becomes its sibling under document.
            .WriteEndElement()

            .WriteStartElement("other_info")

            .WriteStartElement("o_1")
            .WriteString(TextBox31.Text)
            .WriteEndElement()

            .WriteStartElement("o_2")
            .WriteString(TextBox32.Text)
            .WriteEndElement()

            .WriteStartElement("o_3")
            .WriteString(TextBox33.Text)
            .WriteEndElement()

            .WriteStartElement("o_4")
            .WriteString(TextBox34.Text)
            .WriteEndElement()

            .WriteStartElement("o_5")
            .WriteString(TextBox35.Text)
            .WriteEndElement()

            .WriteEndElement()

            .WriteStartElement("schedule_a")
            .WriteStartElement("states")

            ' The loop scans rows 0 to 52, which is 53 rows. A row produces a state element only
            ' when its myTextBoxArray6 text is exactly "State". Its value attribute comes from
            ' listState at the same index.
            For irow As Integer = 0 To 52
                If (myTextBoxArray6(irow).Text = "State") Then
                    .WriteStartElement("state")
                    .WriteAttributeString("value", listState(irow))

                    .WriteStartElement("s_")
                    .WriteString(myTextBoxArray3(irow).Text)
                    .WriteEndElement()

                    .WriteStartElement("m_")
                    ' Only row 52 gets m_ = "true". For example, a marked row 5 writes "false".
                    Select Case irow
                        Case 52
                            .WriteString("true")
                        Case Else
                            .WriteString("false")
                    End Select
                    .WriteEndElement()

                    .WriteStartElement("b_")
                    .WriteString(myTextBoxArray5(irow).Text)
                    .WriteEndElement()
                    .WriteEndElement()
                End If
            Next
            ' This closes only the states element. schedule_a stays open, so e_4 is written inside
            ' schedule_a.
            .WriteEndElement()

            .WriteStartElement("e_4")
            .WriteString(TextBox236.Text)
            .WriteEndElement()

            ' This closes schedule_a. The outer document element is left for WriteEndDocument,
            ' which closes any elements still open.
            .WriteEndElement()

            'close XML file
            .WriteEndDocument()
            .Close()
        End With
        Finally
            write.Close()
        End Try
    End Sub

End Class
