' Shows a form over four background pages and fills its boxes from stored company and preparer
' records. On load it applies the shared visual style and picks the page images by the global
' year. It then groups single-character boxes into arrays, fills the boxes from two hashtables
' looked up by integer index, and calls Calculate940. The arrays must exist before the fill step,
' because that step writes through them by position. A Ctrl+M handler unlocks every plain TextBox
' on the four panels, and any exception while filling is caught and shown in a message box.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Command
Imports C1.Win.C1Ribbon
Partial Class PR_940_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' TextBox237 to TextBox245 are the nine one-character FEIN boxes that Load gathers, in
    ''' ascending order, into myTextBoxArray1.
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
    ''' Ctrl+M turns the form's locked boxes into editable ones. The Modifiers test needs Control
    ''' alone, so Ctrl+Shift+M does not match.
    ''' </summary>
    Private Sub PR_940_26_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Return Then
            SendKeys.Send("")
        ElseIf e.KeyCode = Keys.M And e.Modifiers = Keys.Control Then
            'Unlock all TextBoxes for editing
            For Each ctrl As Control In Panel1.Controls
                ' The exact type comparison skips controls of any class derived from TextBox, so
                ' only plain TextBoxes are unlocked.
                If ctrl.GetType Is GetType(TextBox) Then
                    Dim txt1 As TextBox = CType(ctrl, TextBox)
                    txt1.BackColor = Color.LightYellow
                    ' The light yellow background marks which boxes the shortcut has made
                    ' editable.
                    txt1.Enabled = True
                End If
            Next
            ' This repeats the same unlock for Panel2, Panel3 and Panel4. Controls lists only a
            ' panel's direct children, so boxes inside a nested container are not reached.
            For Each ctrl As Control In Panel2.Controls
                If ctrl.GetType Is GetType(TextBox) Then
                    Dim txt2 As TextBox = CType(ctrl, TextBox)
                    txt2.BackColor = Color.LightYellow
                    txt2.Enabled = True
                End If
            Next
            For Each ctrl As Control In Panel3.Controls
                If ctrl.GetType Is GetType(TextBox) Then
                    Dim txt3 As TextBox = CType(ctrl, TextBox)
                    txt3.BackColor = Color.LightYellow
                    txt3.Enabled = True
                End If
            Next
            For Each ctrl As Control In Panel4.Controls
                If ctrl.GetType Is GetType(TextBox) Then
                    Dim txt4 As TextBox = CType(ctrl, TextBox)
                    txt4.BackColor = Color.LightYellow
                    txt4.Enabled = True
                End If
            Next
        End If
    End Sub

    Private Sub PR_940_26_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The style comes from a program-wide setting, so every form shares the same look.
        Me.VisualStyle = Utility.g_ProgramVisualStyle

        'Load form background picture depend on year:
        Select Case Utility.g_Year
            ' The year selects the four page backgrounds: two form pages and the two images on the
            ' back.
            Case 2026
                C1PictureBox1.BackgroundImage = My.Resources._26_f940_1
                C1PictureBox2.BackgroundImage = My.Resources._26_f940_2
                C1PictureBox3.BackgroundImage = My.Resources._26_f940_sa
                C1PictureBox4.BackgroundImage = My.Resources._26_f940_v
            ' Only 2026 has backgrounds chosen here; any other year closes the form.
            Case Else
                Me.Close()
        End Select

        'Declare myTextBoxArray0 to store TextBoxes for Signature
        myTextBoxArray0 = New TextBox() {TextBox8, TextBox9}
        'Declare myTextBoxArray1 to store TextBoxes for FEIN
        myTextBoxArray1 = New TextBox() {TextBox237, TextBox238, TextBox239, TextBox240, TextBox241, TextBox242, TextBox243, TextBox244, TextBox245}
        'Declare myTextBoxArray2 to store TextBoxes for Name of Employer
        myTextBoxArray2 = New TextBox() {TextBox67, TextBox66, TextBox65, TextBox64, TextBox63, TextBox62, TextBox61, TextBox60, TextBox59}
        'Declare myTextBoxArray3 to store TextBoxes for Total Quarter
        myTextBoxArray3 = New TextBox() {TextBox130, TextBox131, TextBox132, TextBox133, TextBox134, TextBox135, TextBox136, TextBox137, TextBox138, TextBox139, TextBox140, TextBox141, TextBox142, TextBox143, TextBox144, TextBox145, TextBox146, TextBox147, TextBox148, TextBox149, TextBox150, TextBox151, TextBox152, TextBox153, TextBox154, TextBox155, TextBox156, TextBox157, TextBox158, TextBox159, TextBox160, TextBox161, TextBox162, TextBox163, TextBox164, TextBox165, TextBox166, TextBox167, TextBox168, TextBox169, TextBox170, TextBox171, TextBox172, TextBox173, TextBox174, TextBox175, TextBox176, TextBox177, TextBox178, TextBox179, TextBox180, TextBox181, TextBox182}
        'Declare myTextBoxArray4 to store Print Name textboxes for Signature
        myTextBoxArray4 = New TextBox() {TextBox38, TextBox53, TextBox54, TextBox55, TextBox56}
        'Declare myTextBoxArray5 to store TextBoxes for Preparer's Taxpayer identification number
        myTextBoxArray5 = New TextBox() {TextBox183, TextBox184, TextBox185, TextBox186, TextBox187, TextBox188, TextBox189, TextBox190, TextBox191, TextBox192, TextBox193, TextBox194, TextBox195, TextBox196, TextBox197, TextBox198, TextBox199, TextBox200, TextBox201, TextBox202, TextBox203, TextBox204, TextBox205, TextBox206, TextBox207, TextBox208, TextBox209, TextBox210, TextBox211, TextBox212, TextBox213, TextBox214, TextBox215, TextBox216, TextBox217, TextBox218, TextBox219, TextBox220, TextBox221, TextBox222, TextBox223, TextBox224, TextBox225, TextBox226, TextBox227, TextBox228, TextBox229, TextBox230, TextBox231, TextBox232, TextBox233, TextBox234, TextBox235}
        'Declare myTextBoxArray6 to store TextBoxes for Preparer's FIN
        myTextBoxArray6 = New TextBox() {TextBox77, TextBox78, TextBox79, TextBox80, TextBox81, TextBox82, TextBox83, TextBox84, TextBox85, TextBox86, TextBox87, TextBox88, TextBox89, TextBox90, TextBox91, TextBox92, TextBox93, TextBox94, TextBox95, TextBox96, TextBox97, TextBox98, TextBox99, TextBox100, TextBox101, TextBox102, TextBox103, TextBox104, TextBox105, TextBox106, TextBox107, TextBox108, TextBox109, TextBox110, TextBox111, TextBox112, TextBox113, TextBox114, TextBox115, TextBox116, TextBox117, TextBox118, TextBox119, TextBox120, TextBox121, TextBox122, TextBox123, TextBox124, TextBox125, TextBox126, TextBox127, TextBox128, TextBox129}
        'Declare myTextBoxArray7 to store Print Name textboxes for Preparer
        myTextBoxArray7 = New TextBox() {TextBox31, TextBox32, TextBox33, TextBox34, TextBox35}

        ' Filling must follow the array setup above, because RetrieveGeneralInfomation indexes
        ' myTextBoxArray1, 2 and 4. Calculate940 runs after that, once the boxes hold the
        ' retrieved values.
        RetrieveGeneralInfomation()
        Calculate940()
    End Sub

    ''' <summary>
    ''' This fills the front and back boxes from two hashtables that the shared module populates.
    ''' The whole body sits in one Try, so a failure at any step leaves the later boxes as they
    ''' were.
    ''' </summary>
    Private Sub RetrieveGeneralInfomation()
        ' FEIN is reused further down to hold the preparer's value from index 19.
        Dim FEIN As String = String.Empty
        Try
            ' Retrieve company information
            Dim _htbCompanyInfo As New Hashtable
            ' Hashtable is a reference type, so the called routine can add entries to the same
            ' object that is read below.
            Call Module_RetrieveInfomation.RetrieveCompanyInfomation(_htbCompanyInfo) 'Call Function
            FEIN = CStr(_htbCompanyInfo(0))
            ' Len returns a number here, so any non-zero length counts as true, and an empty value
            ' skips the digit boxes.
            If Len(FEIN) Then
                FEIN = Trim(FEIN)
                FEIN = Replace(FEIN, "-", "")
                ' Each character goes to the same position in both arrays. For example,
                ' "12-3456789" becomes "123456789", which is nine characters for nine boxes. A
                ' value still longer than nine characters runs past the arrays, throws, and ends
                ' in the Catch message.
                For ArrayIndex As Integer = 0 To FEIN.Length - 1
                    myTextBoxArray1(ArrayIndex).Text = FEIN(ArrayIndex).ToString 'Print FEIN
                    myTextBoxArray2(ArrayIndex).Text = FEIN(ArrayIndex).ToString 'Print Name of employer - Left to Right 
                Next
            End If

            'Print employer name
            If Utility.g_intDefaultPrintOwnerNameFirst_Setup = TRUE_VALUE Then
                TextBox2.Text = CStr(_htbCompanyInfo(2)) 'Name of employer 
                TextBox3.Text = CStr(_htbCompanyInfo(1))
            Else
                TextBox2.Text = CStr(_htbCompanyInfo(1))
                TextBox3.Text = CStr(_htbCompanyInfo(2)) 'Name of employer 
            End If
            TextBox4.Text = CStr(_htbCompanyInfo(3)) 'Trade of work 
            TextBox5.Text = CStr(_htbCompanyInfo(5))
            TextBox6.Text = CStr(_htbCompanyInfo(6))
            TextBox7.Text = CStr(_htbCompanyInfo(7))

            '---------------------------On the back --------------------------------------------
            TextBox29.Text = CStr(_htbCompanyInfo(1)) 'Name part 1- On the back 
            ' Index 0 is the same entry that supplied the FEIN digits above.
            TextBox30.Text = CStr(_htbCompanyInfo(0)) 'Name part 2
            TextBox68.Text = CStr(_htbCompanyInfo(1)) 'Name part 1- On the back 
            TextBox69.Text = CStr(_htbCompanyInfo(0)) 'Name part 2
            TextBox71.Text = CStr(_htbCompanyInfo(1)) 'Sign the Return
            TextBox72.Text = CStr(_htbCompanyInfo(2))
            TextBox73.Text = CStr(_htbCompanyInfo(3)) 'Title
            TextBox74.Text = CStr(_htbCompanyInfo(5)) 'Telephone number 
            TextBox75.Text = CStr(_htbCompanyInfo(6))
            TextBox76.Text = CStr(_htbCompanyInfo(7))

            'Retrieve preparer information 
            Dim _htbPreparerInfo As New Hashtable
            Call Module_RetrieveInfomation.RetrievePreparerInformation(_htbPreparerInfo) 'Call Function
            ' The preparer record is looked up by its own indices, which are separate from the
            ' company indices.
            TextBox36.Text = CStr(_htbPreparerInfo(17))
            TextBox37.Text = CStr(_htbPreparerInfo(18))

            FEIN = CStr(_htbPreparerInfo(19))
            FEIN = Trim(FEIN)
            ' Unlike the company FEIN, this value is trimmed but its hyphens are kept.
            ' myTextBoxArray4 holds only five boxes, so a longer value goes whole into the first
            ' box, as PR_941_21 does.
            If FEIN.Length > myTextBoxArray4.Length Then
                myTextBoxArray4(0).Text = FEIN
            Else
                For ArrayIndex As Integer = 0 To FEIN.Length - 1
                    myTextBoxArray4(ArrayIndex).Text = FEIN(ArrayIndex).ToString 'Print FEIN
                Next
            End If

            ' This Boolean setting picks the signer name source: company indices 12 to 14, or
            ' preparer indices 20 to 22.
            If Utility.g_blnDefaultUseCompanyPreparerInformationForSigner_Setup Then
                'Case 1 'Print name of Signature
                TextBox39.Text = CStr(_htbCompanyInfo(12))
                TextBox40.Text = CStr(_htbCompanyInfo(13))
                TextBox41.Text = CStr(_htbCompanyInfo(14))
            Else
                'Case 2 When setup files in Company>>Information - Taxing>>Tax forms>>Forms>>Preparer Information>>Use for sign 
                TextBox39.Text = CStr(_htbPreparerInfo(20))
                TextBox40.Text = CStr(_htbPreparerInfo(21))
                TextBox41.Text = CStr(_htbPreparerInfo(22))
            End If

            ' These remaining preparer fields map indices 0 to 24 directly, one box each, with no
            ' trimming or splitting.
            TextBox43.Text = CStr(_htbPreparerInfo(1))
            TextBox44.Text = CStr(_htbPreparerInfo(0))
            TextBox45.Text = CStr(_htbPreparerInfo(3))
            TextBox46.Text = CStr(_htbPreparerInfo(5))
            TextBox47.Text = CStr(_htbPreparerInfo(23))
            TextBox48.Text = CStr(_htbPreparerInfo(24)) 'State 
            TextBox49.Text = CStr(_htbPreparerInfo(7))
            TextBox52.Text = CStr(_htbPreparerInfo(6))
            TextBox50.Text = CStr(_htbPreparerInfo(10)) 'PIN
        Catch ex As Exception
            ' The message names the form and the exception text. Boxes filled before the failure
            ' keep their values, and Load goes on to Calculate940.
            MsgBox(("An error occurred in form [" & Me.Name & "]. The exception is " & ex.Message), CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, MsgBoxStyle), g_MSGText)
        End Try
    End Sub

End Class
