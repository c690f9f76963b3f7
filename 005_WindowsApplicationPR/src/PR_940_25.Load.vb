' Sets up a year-specific form window and fills its boxes from company and preparer records. On
' load it applies the program's visual style and picks four background images by g_Year. It then
' groups the entry boxes into the myTextBoxArray fields and fills them through
' RetrieveGeneralInfomation before calling Calculate940. The arrays must exist before the fill
' runs, because it writes through myTextBoxArray1, 2 and 4 by index. The KeyDown routine turns
' Enter into a sent key sequence, and Ctrl+M unlocks and highlights the plain text boxes in the
' four panels.
Partial Friend Class PR_940_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' TextBox237 to TextBox245 are the nine boxes of myTextBoxArray1, each holding one character
    ''' of the value that RetrieveGeneralInfomation splits.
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
    Friend WithEvents TextBox247 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox246 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox249 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox248 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Enter is replaced by a decoded key sequence sent through SendKeys. Ctrl+M makes every plain
    ''' TextBox directly inside Panel1 to Panel4 editable.
    ''' </summary>
    Private Sub PR_940_25_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(StringDecoder.Decode(473186))
        ElseIf (e.KeyCode = Keys.M AndAlso e.Modifiers = Keys.Control) Then
            For Each ctrl As Control In Panel1.Controls
                ' Comparing exact types skips any control derived from TextBox. Only direct
                ' children of the panel are visited, so boxes inside a nested container are left
                ' as they are.
                If ctrl.GetType() Is GetType(TextBox) Then
                    Dim txtBox As TextBox = CType(ctrl, TextBox)
                    ' LightYellow marks a box that this shortcut has unlocked.
                    txtBox.BackColor = System.Drawing.Color.LightYellow
                    txtBox.Enabled = True
                End If
            Next
            ' Same unlock for Panel2, then Panel3 and Panel4 below. A box counts once for each
            ' panel that directly holds it.
            For Each ctrl As Control In Panel2.Controls
                If ctrl.GetType() Is GetType(TextBox) Then
                    Dim txtBox As TextBox = CType(ctrl, TextBox)
                    txtBox.BackColor = System.Drawing.Color.LightYellow
                    txtBox.Enabled = True
                End If
            Next
            For Each ctrl As Control In Panel3.Controls
                If ctrl.GetType() Is GetType(TextBox) Then
                    Dim txtBox As TextBox = CType(ctrl, TextBox)
                    txtBox.BackColor = System.Drawing.Color.LightYellow
                    txtBox.Enabled = True
                End If
            Next
            For Each ctrl As Control In Panel4.Controls
                If ctrl.GetType() Is GetType(TextBox) Then
                    Dim txtBox As TextBox = CType(ctrl, TextBox)
                    txtBox.BackColor = System.Drawing.Color.LightYellow
                    txtBox.Enabled = True
                End If
            Next
        End If
    End Sub

    Private Sub PR_940_25_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' Only year 2025 has images here. Any other g_Year asks the form to close, but Close does
        ' not leave this Sub, so the arrays are still built and the fill and calculation still
        ' run.
        Select Case g_Year
            Case 2025
                Me.C1PictureBox1.BackgroundImage = My.Resources._25_f940_1
                Me.C1PictureBox2.BackgroundImage = My.Resources._25_f940_2
                Me.C1PictureBox3.BackgroundImage = My.Resources._25_f940_sa
                Me.C1PictureBox4.BackgroundImage = My.Resources._25_f940_v
            Case Else
                Me.Close()
        End Select

        ' Each array lists its boxes in the order their characters are written, so the index
        ' matches the character position. Reordering the names reorders the output.
        myTextBoxArray0 = New TextBox() {TextBox8, TextBox9}
        myTextBoxArray1 = New TextBox() {TextBox237, TextBox238, TextBox239, _
                                         TextBox240, TextBox241, TextBox242, _
                                         TextBox243, TextBox244, TextBox245}

        ' Runs backward by name, TextBox67 down to TextBox59, and receives the same characters as
        ' myTextBoxArray1 at the same indexes.
        myTextBoxArray2 = New TextBox() {TextBox67, TextBox66, TextBox65, _
                                         TextBox64, TextBox63, TextBox62, _
                                         TextBox61, TextBox60, TextBox59}
        ' Holds 53 boxes, TextBox130 through TextBox182, as do myTextBoxArray5 and myTextBoxArray6
        ' below.
        myTextBoxArray3 = New TextBox() {TextBox130, TextBox131, TextBox132, _
                                         TextBox133, TextBox134, TextBox135, _
                                         TextBox136, TextBox137, TextBox138, _
                                         TextBox139, TextBox140, TextBox141, _
                                         TextBox142, TextBox143, TextBox144, _
                                         TextBox145, TextBox146, TextBox147, _
                                         TextBox148, TextBox149, TextBox150, _
                                         TextBox151, TextBox152, TextBox153, _
                                         TextBox154, TextBox155, TextBox156, _
                                         TextBox157, TextBox158, TextBox159, _
                                         TextBox160, TextBox161, TextBox162, _
                                         TextBox163, TextBox164, TextBox165, _
                                         TextBox166, TextBox167, TextBox168, _
                                         TextBox169, TextBox170, TextBox171, _
                                         TextBox172, TextBox173, TextBox174, _
                                         TextBox175, TextBox176, TextBox177, _
                                         TextBox178, TextBox179, TextBox180, _
                                         TextBox181, TextBox182}
        ' The five ZIP boxes that the preparer ZIP code is split into.
        myTextBoxArray4 = New TextBox() {TextBox38, TextBox53, TextBox54, TextBox55, TextBox56}

        myTextBoxArray5 = New TextBox() {TextBox183, TextBox184, TextBox185, _
                                         TextBox186, TextBox187, TextBox188, _
                                         TextBox189, TextBox190, TextBox191, _
                                         TextBox192, TextBox193, TextBox194, _
                                         TextBox195, TextBox196, TextBox197, _
                                         TextBox198, TextBox199, TextBox200, _
                                         TextBox201, TextBox202, TextBox203, _
                                         TextBox204, TextBox205, TextBox206, _
                                         TextBox207, TextBox208, TextBox209, _
                                         TextBox210, TextBox211, TextBox212, _
                                         TextBox213, TextBox214, TextBox215, _
                                         TextBox216, TextBox217, TextBox218, _
                                         TextBox219, TextBox220, TextBox221, _
                                         TextBox222, TextBox223, TextBox224, _
                                         TextBox225, TextBox226, TextBox227, _
                                         TextBox228, TextBox229, TextBox230, _
                                         TextBox231, TextBox232, TextBox233, _
                                         TextBox234, TextBox235}
        myTextBoxArray6 = New TextBox() {TextBox77, TextBox78, TextBox79, _
                                         TextBox80, TextBox81, TextBox82, _
                                         TextBox83, TextBox84, TextBox85, _
                                         TextBox86, TextBox87, TextBox88, _
                                         TextBox89, TextBox90, TextBox91, _
                                         TextBox92, TextBox93, TextBox94, _
                                         TextBox95, TextBox96, TextBox97, _
                                         TextBox98, TextBox99, TextBox100, _
                                         TextBox101, TextBox102, TextBox103, _
                                         TextBox104, TextBox105, TextBox106, _
                                         TextBox107, TextBox108, TextBox109, _
                                         TextBox110, TextBox111, TextBox112, _
                                         TextBox113, TextBox114, TextBox115, _
                                         TextBox116, TextBox117, TextBox118, _
                                         TextBox119, TextBox120, TextBox121, _
                                         TextBox122, TextBox123, TextBox124, _
                                         TextBox125, TextBox126, TextBox127, _
                                         TextBox128, TextBox129}
        myTextBoxArray7 = New TextBox() {TextBox31, TextBox32, TextBox33, _
                                         TextBox34, TextBox35}
        ' The fill comes first so that Calculate940 works on boxes that already hold the retrieved
        ' values.
        RetrieveGeneralInfomation()
        Calculate940()
    End Sub

    ''' <summary>
    ''' Copies the values from two integer-keyed Hashtables into boxes on several pages. Any
    ''' exception stops the copy at that point, and boxes filled before it keep their text.
    ''' </summary>
    Private Sub RetrieveGeneralInfomation()
        Dim strTemp As String = String.Empty
        Try
            ' Keys 0 to 7 and 12 to 14 of this table are read below; RetrieveCompanyInfomation
            ' fills it in place.
            Dim aryTemp As New Hashtable()
            RetrieveCompanyInfomation(aryTemp)

            strTemp = CStr(aryTemp(0))
            ' Len returns an Integer, and a nonzero value counts as True, so an empty value skips
            ' the split.
            If Len(strTemp) Then
                strTemp = Trim$(strTemp)
                ' Every occurrence of the decoded string is removed, so only the remaining
                ' characters take boxes.
                strTemp = Replace(strTemp, StringDecoder.Decode(473200), "")
                ' Character i goes into index i of both nine-box arrays. For a nine-character
                ' value, indexes 0 to 8 of each are filled.
                For i As Integer = 0 To strTemp.Length - 1
                    myTextBoxArray1(i).Text = strTemp.Chars(i).ToString()
                    myTextBoxArray2(i).Text = strTemp.Chars(i).ToString()
                Next i
            End If

            ' A setting of 1 puts key 2 in TextBox2 and key 1 in TextBox3. Any other value
            ' reverses them.
            If g_intDefaultPrintOwnerNameFirst_Setup = 1 Then
                TextBox2.Text = CStr(aryTemp(2)) 'Owner first name
                TextBox3.Text = CStr(aryTemp(1)) 'Owner last name

            Else
                TextBox2.Text = CStr(aryTemp(1)) 'Owner last name
                TextBox3.Text = CStr(aryTemp(2)) 'Owner first name

            End If

            TextBox4.Text = CStr(aryTemp(3)) 'Owner Middle initial
            TextBox5.Text = CStr(aryTemp(5))  'address
            TextBox6.Text = CStr(aryTemp(6))  'city
            TextBox7.Text = CStr(aryTemp(7))  'state
            ' Key 1 and key 0 are repeated here and in TextBox68 and TextBox69 for the second
            ' page.
            TextBox29.Text = CStr(aryTemp(1))
            TextBox30.Text = CStr(aryTemp(0))  'Ein number
            'page 2 
            TextBox68.Text = CStr(aryTemp(1))
            TextBox69.Text = CStr(aryTemp(0))  'Ein number
            ' The second page always takes key 1 then key 2, whatever the name-order setting chose
            ' for TextBox2 and TextBox3.
            TextBox71.Text = CStr(aryTemp(1)) 'Owner last name
            TextBox72.Text = CStr(aryTemp(2)) 'Owner first name
            TextBox73.Text = CStr(aryTemp(3)) 'Owner Middle initial
            TextBox74.Text = CStr(aryTemp(5))  'address
            TextBox75.Text = CStr(aryTemp(6))  'city
            TextBox76.Text = CStr(aryTemp(7))  'state
            'preparer information
            Dim aryTemp_Preparer As New Hashtable()
            ' Keys 0, 1, 3, 5 to 7, 10 and 17 to 24 of this table are read below.
            RetrievePreparerInformation(aryTemp_Preparer)

            TextBox36.Text = CStr(aryTemp_Preparer(17))  'Firm's Name (or Yours if Self-Employed)
            TextBox37.Text = CStr(aryTemp_Preparer(18))  'Firm's EIN
            'put zip code into textboxes.
            strTemp = CStr(aryTemp_Preparer(19))
            ' Trimming first means spaces around the ZIP do not count toward the five-box limit.
            strTemp = Trim$(strTemp)
            ' The ZIP boxes hold 5 characters. A longer value, such as a ZIP+4, goes whole into the
            ' first box, as PR_941_21 does. An empty value fills nothing.
            If strTemp.Length > myTextBoxArray4.Length Then
                myTextBoxArray4(0).Text = strTemp
            Else
                For i As Integer = 0 To strTemp.Length - 1
                    myTextBoxArray4(i).Text = strTemp.Chars(i).ToString()
                Next i
            End If

            ' The signer's name, EIN and phone come from either the company table (keys 12 to 14)
            ' or the preparer table (keys 20 to 22). The three boxes always use one source
            ' together.
            If g_blnDefaultUseCompanyPreparerInformationForSigner_Setup = True Then
                TextBox39.Text = CStr(aryTemp(12))  ' 'Firm's Name with preparer informaition (or Yours if Self-Employed)
                TextBox40.Text = CStr(aryTemp(13)) '  'Firm's EIN with preparer informaiton.
                TextBox41.Text = CStr(aryTemp(14)) '   'Firm's phone number with preparer informaiton.
            Else
                TextBox39.Text = CStr(aryTemp_Preparer(20))  ' 'Firm's Name with preparer informaition (or Yours if Self-Employed)
                TextBox40.Text = CStr(aryTemp_Preparer(21)) '  'Firm's EIN with preparer informaiton.
                TextBox41.Text = CStr(aryTemp_Preparer(22)) '   'Firm's phone number with preparer informaiton.
            End If

            'page 6
            TextBox43.Text = CStr(aryTemp_Preparer(1))
            ' This block reads the preparer table only, so it does not depend on the signer
            ' setting above.
            TextBox44.Text = CStr(aryTemp_Preparer(0))  'Ein number
            TextBox45.Text = CStr(aryTemp_Preparer(3))
            'address
            TextBox46.Text = CStr(aryTemp_Preparer(5))
            TextBox47.Text = CStr(aryTemp_Preparer(23))
            TextBox48.Text = CStr(aryTemp_Preparer(24))
            TextBox49.Text = CStr(aryTemp_Preparer(7))
            TextBox52.Text = CStr(aryTemp_Preparer(6))
            'phone
            TextBox50.Text = CStr(aryTemp_Preparer(10))

        Catch Exp As Exception
            ' The message is a decoded prefix followed by the exception text.
            MsgBox(StringDecoder.Decode(473206) + Exp.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

End Class
