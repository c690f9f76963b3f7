' Loads a form that shows page images for the selected year and fills its text boxes from company
' and preparer hashtables. On Load it picks the images by Utility.g_Year, groups the per-character
' text boxes into arrays, then calls RetrieveGeneralInfomation and Calculate940 in that order.
' RetrieveGeneralInfomation reads both hashtables, spreads some values one character per box, and
' uses two setup flags to choose where some fields get their values. A key handler lets Ctrl+M
' unlock and highlight the text boxes in the four panels.
Imports System.Windows.Forms

Partial Friend Class PR_940_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' TextBox237 through TextBox245 become the nine slots of myTextBoxArray1 in the Load handler,
    ''' each taking one character of the company key 0 value.
    ''' </summary>
    Friend WithEvents TextBox245 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox244 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox243 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox242 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox241 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox240 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox239 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox238 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox237 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox247 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox246 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Enter is answered by sending the keystrokes of a looked-up string, and Ctrl+M unlocks the
    ''' text boxes in Panel1 to Panel4. The Modifiers test needs Control alone, so Ctrl+Shift+M does
    ''' nothing here.
    ''' </summary>
    Private Sub PR_940_23_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(451270))
        ElseIf e.KeyCode = Keys.M AndAlso e.Modifiers = Keys.Control Then
            For Each ctlControl As Control In Panel1.Controls
                ' The exact-type test skips controls derived from TextBox, and only direct
                ' children of the panel are visited, so boxes inside nested containers stay as
                ' they are.
                If ctlControl.GetType() Is GetType(TextBox) Then
                    Dim tbTextBox As TextBox
                    tbTextBox = CType(ctlControl, TextBox)
                    ' Nothing in this handler turns the colour or the Enabled setting back.
                    tbTextBox.BackColor = Color.LightYellow
                    tbTextBox.Enabled = True
                End If
            Next ctlControl
            ' Panel2, Panel3 and Panel4 each get the same pass as Panel1.
            For Each ctlControl As Control In Panel2.Controls
                If ctlControl.GetType() Is GetType(TextBox) Then
                    Dim tbTextBox As TextBox
                    tbTextBox = CType(ctlControl, TextBox)
                    tbTextBox.BackColor = Color.LightYellow
                    tbTextBox.Enabled = True
                End If
            Next ctlControl
            For Each ctlControl As Control In Panel3.Controls
                If ctlControl.GetType() Is GetType(TextBox) Then
                    Dim tbTextBox As TextBox
                    tbTextBox = CType(ctlControl, TextBox)
                    tbTextBox.BackColor = Color.LightYellow
                    tbTextBox.Enabled = True
                End If
            Next ctlControl
            For Each ctlControl As Control In Panel4.Controls
                If ctlControl.GetType() Is GetType(TextBox) Then
                    Dim tbTextBox As TextBox
                    tbTextBox = CType(ctlControl, TextBox)
                    tbTextBox.BackColor = Color.LightYellow
                    tbTextBox.Enabled = True
                End If
            Next ctlControl
        End If
    End Sub
    ''' <summary>
    ''' The visual style and page images are set before the data is loaded, and the arrays are built
    ''' before the two loader calls at the end.
    ''' </summary>
    Private Sub PR_940_23_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VisualStyle = Utility.g_ProgramVisualStyle
        ' Only 2023 and 2024 have page images here; any other year closes the form.
        Select Case Utility.g_Year
            Case 2023
                C1PictureBox1.BackgroundImage = My.Resources._23_f940_1
                C1PictureBox2.BackgroundImage = My.Resources._23_f940_2
                C1PictureBox3.BackgroundImage = My.Resources._23_f940_sa
                C1PictureBox4.BackgroundImage = My.Resources._23_f940_v
            Case 2024
                C1PictureBox1.BackgroundImage = My.Resources._24_f940_1
                C1PictureBox2.BackgroundImage = My.Resources._24_f940_2
                C1PictureBox3.BackgroundImage = My.Resources._24_f940_sa
                C1PictureBox4.BackgroundImage = My.Resources._24_f940_v
            Case Else
                ' Close does not leave this method, so the array setup and data loading below
                ' still run for an unsupported year.
                Close()
        End Select
        ' The array sizes are 2, 9, 9, 53, 5, 53, 53 and 5 boxes, in the order built below.
        myTextBoxArray0 = New System.Windows.Forms.TextBox() {TextBox8, TextBox9}
        myTextBoxArray1 = New System.Windows.Forms.TextBox() {TextBox237, TextBox238, TextBox239, TextBox240, TextBox241, TextBox242, TextBox243, TextBox244, TextBox245}
        ' This array runs from TextBox67 down to TextBox59, so a value's first character lands in
        ' TextBox67. It must keep as many slots as myTextBoxArray1, because
        ' RetrieveGeneralInfomation fills both at the same index.
        myTextBoxArray2 = New System.Windows.Forms.TextBox() {TextBox67, TextBox66, TextBox65, TextBox64, TextBox63, TextBox62, TextBox61, TextBox60, TextBox59}
        ' Arrays 3, 5 and 6 each hold 53 boxes in ascending name order.
        myTextBoxArray3 = New System.Windows.Forms.TextBox() {TextBox130, TextBox131, TextBox132, TextBox133, TextBox134, TextBox135, TextBox136, TextBox137, TextBox138, _
                                                              TextBox139, TextBox140, TextBox141, TextBox142, TextBox143, TextBox144, TextBox145, TextBox146, TextBox147, TextBox148, _
                                                              TextBox149, TextBox150, TextBox151, TextBox152, TextBox153, TextBox154, TextBox155, TextBox156, TextBox157, _
                                                              TextBox158, TextBox159, TextBox160, TextBox161, TextBox162, TextBox163, TextBox164, TextBox165, TextBox166, _
                                                              TextBox167, TextBox168, TextBox169, TextBox170, TextBox171, TextBox172, TextBox173, TextBox174, TextBox175, _
                                                              TextBox176, TextBox177, TextBox178, TextBox179, TextBox180, TextBox181, TextBox182}
        myTextBoxArray4 = New System.Windows.Forms.TextBox() {TextBox38, TextBox53, TextBox54, TextBox55, TextBox56}
        myTextBoxArray5 = New System.Windows.Forms.TextBox() {TextBox183, TextBox184, TextBox185, TextBox186, TextBox187, TextBox188, TextBox189, TextBox190, TextBox191, _
                                                              TextBox192, TextBox193, TextBox194, TextBox195, TextBox196, TextBox197, TextBox198, TextBox199, TextBox200, TextBox201, _
                                                              TextBox202, TextBox203, TextBox204, TextBox205, TextBox206, TextBox207, TextBox208, TextBox209, TextBox210, _
                                                              TextBox211, TextBox212, TextBox213, TextBox214, TextBox215, TextBox216, TextBox217, TextBox218, TextBox219, _
                                                              TextBox220, TextBox221, TextBox222, TextBox223, TextBox224, TextBox225, TextBox226, TextBox227, TextBox228, _
                                                              TextBox229, TextBox230, TextBox231, TextBox232, TextBox233, TextBox234, TextBox235}
        myTextBoxArray6 = New System.Windows.Forms.TextBox() {TextBox77, TextBox78, TextBox79, TextBox80, TextBox81, TextBox82, TextBox83, TextBox84, TextBox85, TextBox86, _
                                                              TextBox87, TextBox88, TextBox89, TextBox90, TextBox91, TextBox92, TextBox93, TextBox94, TextBox95, TextBox96, _
                                                              TextBox97, TextBox98, TextBox99, TextBox100, TextBox101, TextBox102, TextBox103, TextBox104, TextBox105, _
                                                              TextBox106, TextBox107, TextBox108, TextBox109, TextBox110, TextBox111, TextBox112, TextBox113, TextBox114, _
                                                              TextBox115, TextBox116, TextBox117, TextBox118, TextBox119, TextBox120, TextBox121, TextBox122, TextBox123, _
                                                              TextBox124, TextBox125, TextBox126, TextBox127, TextBox128, TextBox129}
        myTextBoxArray7 = New System.Windows.Forms.TextBox() {TextBox31, TextBox32, TextBox33, TextBox34, TextBox35}
        ' These calls come last because RetrieveGeneralInfomation indexes myTextBoxArray1, 2 and
        ' 4, which are only assigned just above.
        RetrieveGeneralInfomation()
        Calculate940()
    End Sub
    ''' <summary>
    ''' Copies company and preparer values into the form's text boxes, all inside one Try. An
    ''' exception at any step skips every assignment after it and shows a message instead.
    ''' </summary>
    Private Sub RetrieveGeneralInfomation()
        Dim strZIP As String = String.Empty
        Try
            Dim myCompanyhashTable As New Hashtable
            RetrieveCompanyInfomation(myCompanyhashTable)
            ' A missing key 0 gives Nothing, which Len counts as 0, so the character split below
            ' is skipped.
            strZIP = CStr(myCompanyhashTable(0))
            If Len(strZIP) <> 0 Then
                strZIP = Trim(strZIP)
                ' After trimming, every occurrence of a looked-up string is removed by binary
                ' compare before the value is split.
                strZIP = Replace(strZIP, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(451284), "", 1, -1, vbBinaryCompare)
                ' Each character goes to the same index in both nine-box arrays. A 9-character
                ' value fills TextBox237 to TextBox245 and TextBox67 down to TextBox59. A tenth
                ' character would index past the arrays and jump to the Catch, leaving all later
                ' fields blank.
                For idx As Integer = 0 To strZIP.Length - 1
                    myTextBoxArray1(idx).Text = CChar(strZIP(idx)).ToString()
                    myTextBoxArray2(idx).Text = CChar(strZIP(idx)).ToString()
                Next idx
            End If
            ' Setting 1 swaps company keys 1 and 2 between TextBox2 and TextBox3; any other value
            ' keeps key 1 in TextBox2.
            If g_intDefaultPrintOwnerNameFirst_Setup = 1 Then
                TextBox2.Text = myCompanyhashTable(2)
                TextBox3.Text = myCompanyhashTable(1)
            Else
                TextBox2.Text = myCompanyhashTable(1)
                TextBox3.Text = myCompanyhashTable(2)
            End If
            TextBox4.Text = myCompanyhashTable(3)
            TextBox5.Text = myCompanyhashTable(5)
            TextBox6.Text = myCompanyhashTable(6)
            TextBox7.Text = myCompanyhashTable(7)

            ' Key 0 goes here untrimmed and whole, unlike the per-character boxes filled above.
            TextBox29.Text = myCompanyhashTable(1)
            TextBox30.Text = myCompanyhashTable(0)

            TextBox68.Text = myCompanyhashTable(1)
            TextBox69.Text = myCompanyhashTable(0)

            TextBox71.Text = myCompanyhashTable(1)
            TextBox72.Text = myCompanyhashTable(2)
            TextBox73.Text = myCompanyhashTable(3)
            TextBox74.Text = myCompanyhashTable(5)
            TextBox75.Text = myCompanyhashTable(6)
            TextBox76.Text = myCompanyhashTable(7)

            Dim myPreparerhashTable As New Hashtable
            RetrievePreparerInformation(myPreparerhashTable)
            TextBox36.Text = myPreparerhashTable(17)
            TextBox37.Text = myPreparerhashTable(18)
            ' Five characters or fewer go one per box. A longer value goes whole into the first
            ' box, as PR_941_21 does, so the signer and preparer fields below are still filled.
            strZIP = myPreparerhashTable(19)
            ' Trim runs before the length check, so " 12345 " counts as five characters and still
            ' goes one per box.
            strZIP = Trim(strZIP)
            If strZIP.Length > myTextBoxArray4.Length Then
                myTextBoxArray4(0).Text = strZIP
            Else
                For idx As Integer = 0 To strZIP.Length - 1
                    myTextBoxArray4(idx).Text = CChar(strZIP(idx)).ToString()
                Next idx
            End If
            ' The signer fields take company keys 12 to 14 when the setup flag is on, otherwise
            ' preparer keys 20 to 22.
            If g_blnDefaultUseCompanyPreparerInformationForSigner_Setup Then
                TextBox39.Text = myCompanyhashTable(12)
                TextBox40.Text = myCompanyhashTable(13)
                TextBox41.Text = myCompanyhashTable(14)
            Else
                TextBox39.Text = myPreparerhashTable(20)
                TextBox40.Text = myPreparerhashTable(21)
                TextBox41.Text = myPreparerhashTable(22)
            End If

            ' The preparer keys are not in order across these boxes: key 1 goes to TextBox43, key
            ' 0 to TextBox44, and key 6 to TextBox52.
            TextBox43.Text = myPreparerhashTable(1)
            TextBox44.Text = myPreparerhashTable(0)
            TextBox45.Text = myPreparerhashTable(3)
            TextBox46.Text = myPreparerhashTable(5)
            TextBox47.Text = myPreparerhashTable(23)
            TextBox48.Text = myPreparerhashTable(24)
            TextBox49.Text = myPreparerhashTable(7)
            TextBox52.Text = myPreparerhashTable(6)
            TextBox50.Text = myPreparerhashTable(10)
        Catch ex As Exception
            ' The message is a looked-up prefix plus the exception text, with g_MSGText as the
            ' title. The form stays open with whatever was filled before the failure.
            MsgBox(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(451290) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
End Class
