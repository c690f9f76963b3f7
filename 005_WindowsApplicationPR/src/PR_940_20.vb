' Fills and computes a yearly unemployment-tax return form of four panels, drawn from company,
' preparer, wage and deposit data. On load the form picks the page images for g_Year, groups the
' text boxes into indexed arrays, fills the identity and preparer boxes, and then runs the
' calculation. The arrays are shared state: the rows of myTextBoxArray3, 5 and 6 and listState are
' matched by the same index j. Calculate940 reads boxes that earlier steps wrote, so the load
' order must stay as it is. Ctrl+M makes the panel boxes editable.
Imports C1.Win.C1Ribbon

Partial Friend Class PR_940_20
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Enter is turned into the key sequence in Gstr_TAB, so focus moves on as with Tab. Ctrl+M
    ''' works only when Ctrl is the sole modifier, because Modifiers must equal Keys.Control
    ''' exactly.
    ''' </summary>
    Private Sub PR_940_20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(Gstr_TAB)
        ElseIf e.KeyCode = Keys.M AndAlso e.Modifiers = Keys.Control Then
            ' Only direct children of each panel are visited. The GetType Is test matches the
            ' exact TextBox type, so boxes nested in other containers and subclasses of TextBox
            ' stay unchanged. The same steps repeat for Panel2 to Panel4.
            For Each c As Control In Me.Panel1.Controls
                If c.GetType Is GetType(TextBox) Then
                    Dim txt As TextBox = CType(c, TextBox)
                    txt.BackColor = Color.LightYellow
                    txt.Enabled = True
                End If
            Next
            For Each c As Control In Me.Panel2.Controls
                If c.GetType Is GetType(TextBox) Then
                    Dim txt As TextBox = CType(c, TextBox)
                    txt.BackColor = Color.LightYellow
                    txt.Enabled = True
                End If
            Next
            For Each c As Control In Me.Panel3.Controls
                If c.GetType Is GetType(TextBox) Then
                    Dim txt As TextBox = CType(c, TextBox)
                    txt.BackColor = Color.LightYellow
                    txt.Enabled = True
                End If
            Next
            For Each c As Control In Me.Panel4.Controls
                If c.GetType Is GetType(TextBox) Then
                    Dim txt As TextBox = CType(c, TextBox)
                    txt.BackColor = Color.LightYellow
                    txt.Enabled = True
                End If
            Next
        End If
       
    End Sub

    ''' <summary>
    ''' Images, arrays, general information and the calculation run in this order, because the later
    ''' steps index into the arrays built here.
    ''' </summary>
    Private Sub PR_940_20_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'This section of code deals the time aspect of this procedure
        Me.VisualStyle = g_ProgramVisualStyle

        ' Only 2021 and 2022 have page images, and any other g_Year closes the form.
        Select Case g_Year
            Case 2022
                Me.C1PictureBox1.BackgroundImage = My.Resources._22_f940_1
                Me.C1PictureBox2.BackgroundImage = My.Resources._22_f940_2
                Me.C1PictureBox3.BackgroundImage = My.Resources._22_f940_sa
                Me.C1PictureBox4.BackgroundImage = My.Resources._22_f940_v
            Case 2021
                Me.C1PictureBox1.BackgroundImage = My.Resources._21_f940_1
                Me.C1PictureBox2.BackgroundImage = My.Resources._21_f940_2
                Me.C1PictureBox3.BackgroundImage = My.Resources._21_f940_sa
                Me.C1PictureBox4.BackgroundImage = My.Resources._21_f940_v
            Case Else
                Me.Close()
        End Select

        ' In VB, New TextBox(n) sets n as the upper bound, so these arrays hold 2, 9, 9, 53, 5,
        ' 53, 53 and 5 boxes. The three 53-box arrays are parallel rows, indexed 0 to 52 by the
        ' loop in Calculate940.
        Me.myTextBoxArray0 = New TextBox(1) {TextBox8, TextBox9}
        Me.myTextBoxArray1 = New TextBox(8) {TextBox1, TextBox10, TextBox11, TextBox12, TextBox13, TextBox14, TextBox15, TextBox16, TextBox17}
        Me.myTextBoxArray2 = New TextBox(8) {TextBox67, TextBox66, TextBox65, TextBox64, TextBox63, TextBox62, TextBox61, TextBox60, TextBox59}

        Me.myTextBoxArray3 = New TextBox(52) {TextBox130, TextBox131, TextBox132, TextBox133, TextBox134, _
                            TextBox135, TextBox136, TextBox137, TextBox138, TextBox139, _
                            TextBox140, TextBox141, TextBox142, TextBox143, TextBox144, _
                            TextBox145, TextBox146, TextBox147, TextBox148, TextBox149, _
                            TextBox150, TextBox151, TextBox152, TextBox153, TextBox154, _
                            TextBox155, TextBox156, TextBox157, TextBox158, TextBox159, _
                            TextBox160, TextBox161, TextBox162, TextBox163, TextBox164, _
                            TextBox165, TextBox166, TextBox167, TextBox168, TextBox169, _
                            TextBox170, TextBox171, TextBox172, TextBox173, TextBox174, _
                            TextBox175, TextBox176, TextBox177, TextBox178, TextBox179, _
                            TextBox180, TextBox181, TextBox182}

        Me.myTextBoxArray4 = New TextBox(4) {TextBox38, TextBox53, TextBox54, TextBox55, TextBox56}

        Me.myTextBoxArray5 = New TextBox(52) {TextBox183, TextBox184, TextBox185, TextBox186, TextBox187, _
                            TextBox188, TextBox189, TextBox190, TextBox191, TextBox192, _
                            TextBox193, TextBox194, TextBox195, TextBox196, TextBox197, _
                            TextBox198, TextBox199, TextBox200, TextBox201, TextBox202, _
                            TextBox203, TextBox204, TextBox205, TextBox206, TextBox207, _
                            TextBox208, TextBox209, TextBox210, TextBox211, TextBox212, _
                            TextBox213, TextBox214, TextBox215, TextBox216, TextBox217, _
                            TextBox218, TextBox219, TextBox220, TextBox221, TextBox222, _
                            TextBox223, TextBox224, TextBox225, TextBox226, TextBox227, _
                            TextBox228, TextBox229, TextBox230, TextBox231, TextBox232, _
                            TextBox233, TextBox234, TextBox235}

        Me.myTextBoxArray6 = New TextBox(52) {TextBox77, TextBox78, TextBox79, TextBox80, TextBox81, _
                            TextBox82, TextBox83, TextBox84, TextBox85, TextBox86, _
                            TextBox87, TextBox88, TextBox89, TextBox90, TextBox91, _
                            TextBox92, TextBox93, TextBox94, TextBox95, TextBox96, _
                            TextBox97, TextBox98, TextBox99, TextBox100, TextBox101, _
                            TextBox102, TextBox103, TextBox104, TextBox105, TextBox106, _
                            TextBox107, TextBox108, TextBox109, TextBox110, TextBox111, _
                            TextBox112, TextBox113, TextBox114, TextBox115, TextBox116, _
                            TextBox117, TextBox118, TextBox119, TextBox120, TextBox121, _
                            TextBox122, TextBox123, TextBox124, TextBox125, TextBox126, _
                            TextBox127, TextBox128, TextBox129}

        Me.myTextBoxArray7 = New TextBox(4) {TextBox31, TextBox32, TextBox33, TextBox34, TextBox35}

        RetrieveGeneralInfomation()

        Calculate940()

    End Sub

    ''' <summary>
    ''' Copies company and preparer values from two hashtables keyed by integer into the boxes. Any
    ''' exception stops the copying at that point and shows a message, so boxes after the failing
    ''' step stay empty.
    ''' </summary>
    Private Sub RetrieveGeneralInfomation()

        Dim Temp As String = String.Empty

        Try

            Dim hst As New Hashtable()
            RetrieveCompanyInfomation(hst)

            ' A missing key yields Nothing, and Len(Nothing) is 0, so the split is skipped. After
            ' trimming and removing dashes, each character goes into its own box. For example,
            ' "12-3456789" becomes nine characters for the nine boxes. A longer value runs past
            ' index 8 and throws into the Catch.
            Temp = hst(0)
            If Len(Temp) <> 0 Then
                Temp = Trim(Temp)
                'Filter out the dash character (-) 
                Temp = Replace(Temp, "-", "")
                For step01 As Integer = 0 To Temp.Length - 1
                    myTextBoxArray1(step01).Text = Temp(step01).ToString
                    myTextBoxArray2(step01).Text = Temp(step01).ToString

                Next
            End If

            ' The setup flag decides which of the two name entries, hst(1) or hst(2), goes first
            ' in TextBox2 and TextBox3.
            If g_intDefaultPrintOwnerNameFirst_Setup = 1 Then
                Me.TextBox2.Text = hst(2)
                Me.TextBox3.Text = hst(1)
            Else
                Me.TextBox2.Text = hst(1)
                Me.TextBox3.Text = hst(2)
            End If

            Me.TextBox4.Text = hst(3) 'Del Tax Number
            Me.TextBox5.Text = hst(5)
            Me.TextBox6.Text = hst(6)
            Me.TextBox7.Text = hst(7)

            ' The same company values are written again into the boxes of the other pages.
            Me.TextBox29.Text = hst(1)
            Me.TextBox30.Text = hst(0)

            Me.TextBox68.Text = hst(1)
            Me.TextBox69.Text = hst(0)
            Me.TextBox71.Text = hst(1)
            Me.TextBox72.Text = hst(2)
            Me.TextBox73.Text = hst(3)
            Me.TextBox74.Text = hst(5)
            Me.TextBox75.Text = hst(6)
            Me.TextBox76.Text = hst(7)

            Dim hstprepare As New Hashtable
            RetrievePreparerInformation(hstprepare)

            Me.TextBox36.Text = hstprepare(17)
            Me.TextBox37.Text = hstprepare(18)

            Temp = hstprepare(19)
            Temp = Trim(Temp)
            ' Trim turns a missing value into an empty string, so the loop simply does nothing.
            ' A value longer than the five boxes goes whole into the first box, as PR_941_21 does.
            If Temp.Length > myTextBoxArray4.Length Then
                myTextBoxArray4(0).Text = Temp
            Else
                For step01 As Integer = 0 To Temp.Length - 1
                    myTextBoxArray4(step01).Text = Temp(step01).ToString
                Next
            End If


            ' The signer's three boxes come either from company keys 12 to 14 or from preparer
            ' keys 20 to 22.
            If g_blnDefaultUseCompanyPreparerInformationForSigner_Setup = True Then
                Me.TextBox39.Text = hst(12)
                Me.TextBox40.Text = hst(13)
                Me.TextBox41.Text = hst(14)
            Else
                Me.TextBox39.Text = hstprepare(20)
                Me.TextBox40.Text = hstprepare(21)
                Me.TextBox41.Text = hstprepare(22)
            End If


            ' The preparer keys are not in sequence. Keys 0, 2, 3, 5, 23, 24, 7 and 6 fill
            ' TextBox43 to TextBox52 in that order.
            Me.TextBox43.Text = hstprepare(0)
            Me.TextBox44.Text = hstprepare(2)
            Me.TextBox45.Text = hstprepare(3)
            Me.TextBox46.Text = hstprepare(5)
            Me.TextBox47.Text = hstprepare(23)
            Me.TextBox48.Text = hstprepare(24)
            Me.TextBox49.Text = hstprepare(7)
            Me.TextBox52.Text = hstprepare(6)

        Catch ex As Exception
            MsgBox(gstr_MSG_Abnormal_Ending & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Derives the taxable wages, the tax, the per-row state amounts, the total, the optional
    ''' quarterly split and the balance or overpayment, each written back as text with two decimals.
    ''' Later steps parse earlier output boxes again. This works because Decimal.Parse accepts the
    ''' group separators that FormatNumber inserts.
    ''' </summary>
    Private Sub Calculate940()

        Dim blnDepartmentAlreadyCharged As Boolean
        Dim dteStart As Date, dteEnd As Date
        Dim dblTotal As Decimal, dblPayment As Decimal, dblSubtotal As Decimal
        Dim dblPercent As Decimal
        Dim strState As String
        Dim i As Integer, j As Integer
        Dim dblTaxDepositAmount As Decimal

        Try

            dblTaxDepositAmount = 0

            ' The deposit lookup below uses the whole calendar year of g_Year as its period.
            dteStart = New Date(g_Year, 1, 1)
            dteEnd = New Date(g_Year, 12, 31)
            ' The lines that follow parse TextBox57, TextBox58 and TextBox28, so these must hold
            ' numbers. Any exception ends the method with a message, leaving later boxes as
            ' they were.
            Get940SubjestWagesInformation(dteStart, dteEnd)
            'net taxable payroll

            Me.TextBox18.Text = FormatNumber(Decimal.Add(Decimal.Parse(Me.TextBox57.Text), Decimal.Parse(Me.TextBox58.Text)), 2)
            ' TextBox18 holds the sum of TextBox57 and TextBox58. It is then subtracted from
            ' TextBox28, and the rest is multiplied by g_dblRateFUTA. For example, 100,000.00 in
            ' TextBox28 and 40,000.00 in TextBox18 leave 60,000.00 to be taxed. A negative rest
            ' gives a negative tax.
            Me.TextBox19.Text = FormatNumber(Decimal.Subtract(Decimal.Parse(Me.TextBox28.Text), Decimal.Parse(Me.TextBox18.Text)), 2)
            Me.TextBox20.Text = FormatNumber(Decimal.Multiply(Decimal.Parse(Me.TextBox19.Text), g_dblRateFUTA), 2)
            Me.TextBox21.Text = "0.00" 'State diff
            Me.TextBox22.Text = "0.00" ' adj to comp charge




            'This block calculate the total paied wagers paid to employees
            '######################################################################

            dblTotal = 0
            dblPayment = 0
            dblSubtotal = 0
            dblPercent = 0
            ' The flag tracks whether a row marked "Total" has already been seen. It controls the
            ' state-code boxes and the multi-state check box.
            blnDepartmentAlreadyCharged = False


            ' Each of the 53 rows is taken only when its box in myTextBoxArray6 reads exactly
            ' "Total". The case must match.
            For j = 0 To 52

                If myTextBoxArray6(j).Text = "Total" Then


                    If blnDepartmentAlreadyCharged = False Then
                        strState = listState(j)

                        For i = 0 To strState.Length - 1
                            ' The first matching row fills the two state-code boxes; a later
                            ' matching row clears them and ticks the multi-state box. A code
                            ' longer than two characters throws.
                            myTextBoxArray0(i).Text = strState(i).ToString
                        Next
                    Else
                        myTextBoxArray0(0).Text = ""
                        myTextBoxArray0(1).Text = ""
                        CheckBox1.Checked = True
                    End If
                    blnDepartmentAlreadyCharged = True
                    ' The row amount is rounded to cents through FormatNumber before the rate is
                    ' applied. A non-numeric box throws into the Catch.
                    dblTotal = CDec(FormatNumber(Me.myTextBoxArray3(j).Text, 2))
                    dblPercent = 0
                    ' The rate depends on both the year and the row index. Unmatched rows get 0
                    ' and show 0.00. For example, in 2022 a row 52 total of 10,000.00 at 0.036
                    ' gives 360.00, and rows 4, 6, 14 and 34 at 0.003 give 30.00 on the same
                    ' amount.
                    Select Case g_Year
                        Case 2020
                            Select Case j
                                Case 52
                                    dblPercent = 0.03
                            End Select

                        Case 2021
                            Select Case j
                                Case 52
                                    dblPercent = 0.033
                            End Select
                        Case 2022
                            Select Case j
                                Case 4, 6, 14, 34
                                    dblPercent = 0.003
                                Case 52
                                    dblPercent = 0.036
                            End Select
                        Case Else
                            dblPercent = 0

                    End Select

                    dblPayment = dblTotal * dblPercent
                    myTextBoxArray5(j).Text = FormatNumber(dblPayment, 2)

                    ' Only rows read as "Total" add to the subtotal. Rows not taken keep whatever
                    ' text their myTextBoxArray5 box had.
                    dblSubtotal += dblPayment

                End If

            Next

            'update state total textbox
            If dblSubtotal > 0 Then
                CheckBox16.Checked = True
            Else
                CheckBox16.Checked = False
            End If

            Me.TextBox236.Text = FormatNumber(dblSubtotal, 2)

            ' The state subtotal becomes the fourth addend of TextBox24, after the FUTA tax and
            ' the two fixed zero adjustments.
            Me.TextBox23.Text = Me.TextBox236.Text
            Me.TextBox24.Text = FormatNumber(Decimal.Add(Decimal.Add(Decimal.Add(Decimal.Parse(Me.TextBox20.Text), Decimal.Parse(Me.TextBox21.Text)), Decimal.Parse(Me.TextBox22.Text)), Decimal.Parse(Me.TextBox23.Text)), 2)
            ' The quarterly split is filled only when the total is strictly above
            ' g_dblAmount940LimitBox_12. Otherwise the five quarterly boxes stay untouched.
            If Decimal.Parse(Me.TextBox24.Text) > g_dblAmount940LimitBox_12 Then
                For j = 0 To 3
                    ' Each quarter is the amount in myDoubleMonthArray at that index times the
                    ' FUTA rate. The array is filled outside this method, so it must hold four
                    ' entries by now.
                    Me.myTextBoxArray7(j).Text = FormatNumber(Decimal.Multiply(Me.myDoubleMonthArray(j), g_dblRateFUTA), 2)
                Next
               
                myTextBoxArray7(4).Text = FormatNumber(Decimal.Add(Decimal.Add(Decimal.Add(Decimal.Parse(Me.myTextBoxArray7(0).Text), Decimal.Parse(Me.myTextBoxArray7(1).Text)), Decimal.Parse(Me.myTextBoxArray7(2).Text)), Decimal.Parse(Me.myTextBoxArray7(3).Text)), 2)
                ' Each quarter is rounded on its own, and the credit reduction inside TextBox24 is
                ' not spread over the quarters, so the quarterly sum can differ from the total.
                ' Any difference goes into the fourth quarter. For example, a total of 500.40
                ' against quarters of 100.10 each (400.40) makes the fourth quarter 200.10.
                If Decimal.Parse(TextBox24.Text) <> Decimal.Parse(Me.myTextBoxArray7(4).Text) Then
                    Me.myTextBoxArray7(3).Text = FormatNumber(Decimal.Add(Decimal.Parse(Me.myTextBoxArray7(3).Text), Decimal.Subtract(Decimal.Parse(TextBox24.Text), Decimal.Parse(myTextBoxArray7(4).Text))), 2)

                    Me.myTextBoxArray7(4).Text = TextBox24.Text
                End If

            End If

            ' Deposits are taken over the same year period for the FUTA subject, with an empty
            ' string and 0 as the last arguments.
            dblTaxDepositAmount = GetTaxesDepositPaid(g_Year, dteStart, dteEnd, PR_Subject._FUTA, String.Empty, 0)
            TextBox25.Text = FormatNumber(dblTaxDepositAmount, 2)

            ' The balance-due branch runs only when the total is strictly greater than the
            ' deposits. Equal amounts go to the overpayment branch and show 0.00 there.
            If Decimal.Parse(Me.TextBox24.Text) > Decimal.Parse(Me.TextBox25.Text) Then
                'Total Amount owe   
                Me.TextBox26.Text = FormatNumber(Decimal.Subtract(Decimal.Parse(Me.TextBox24.Text), Decimal.Parse(Me.TextBox25.Text)), 2)
                ' The balance is copied to TextBox70. With an amount due, both refund-choice boxes
                ' are cleared and locked.
                Me.TextBox70.Text = Me.TextBox26.Text

                Me.CheckBox2.Checked = False
                Me.CheckBox3.Checked = False
                Me.CheckBox2.Enabled = False
                Me.CheckBox3.Enabled = False


            Else
                'Overpayment 
                Me.TextBox27.Text = FormatNumber(Decimal.Subtract(Decimal.Parse(Me.TextBox25.Text), Decimal.Parse(Me.TextBox24.Text)), 2)
                ' On overpayment, nothing is shown as owed in TextBox70. CheckBox3 is preselected,
                ' and both choices are unlocked so the user can switch.
                Me.TextBox70.Text = "0.00"
                Me.CheckBox3.Checked = True
                Me.CheckBox2.Enabled = True
                Me.CheckBox3.Enabled = True

            End If

        Catch ex As Exception
            ' A parse failure anywhere above lands here. Boxes already written keep their new
            ' values, and later boxes stay unchanged.
            MsgBox(gstr_MSG_Abnormal_Ending & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

End Class
