' Fills the form's summary boxes for the year in Utility.g_Year, covering January 1 to December
' 31. Calculate940 first calls Get940SubjestWagesInformation, then derives taxable wages and tax
' at g_dblRateFUTA from the boxes that call fills. It walks 53 rows (indexes 0 to 52) held in the
' parallel myTextBoxArray fields and adds a per-row amount for each flagged row. The grand total
' goes into TextBox24, which drives an optional quarterly split in myTextBoxArray7 and a
' comparison with deposits already paid.
Partial Class PR_940_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Indexed by row are myTextBoxArray6 (flag), 3 (wages) and 5 (amount), so each needs at least
    ''' 53 boxes. myTextBoxArray0 is indexed by character position, and myTextBoxArray7 holds four
    ''' quarters plus their total at index 4.
    ''' </summary>
    Dim myTextBoxArray0() As TextBox
    Dim myTextBoxArray3() As TextBox
    Dim myTextBoxArray5() As TextBox
    Dim myTextBoxArray6() As TextBox
    Dim myTextBoxArray7() As TextBox

    Private Sub Calculate940()
        Dim dtmPeriodStart, dtmPeriodEnd As Date
        Dim dlbTax940, dlbTax940_25, dbDepositAmount, dbRate As Decimal
        Dim strStates As String
        Dim i As Integer
        Dim lists As Hashtable
        Dim j As Integer

        Try
            dlbTax940 = 0.0
            dtmPeriodStart = New Date(Utility.g_Year, 1, 1)
            dtmPeriodEnd = New Date(Utility.g_Year, 12, 31)
            ' Must run before the parses below, which read TextBox57, TextBox58 and TextBox28. An
            ' empty or non-numeric box makes Decimal.Parse throw and jumps to the Catch.
            Get940SubjestWagesInformation(dtmPeriodStart, dtmPeriodEnd)

            ' With TextBox28 at 50,000, TextBox57 at 10,000 and TextBox58 at 5,000, TextBox18 gets
            ' 15,000.00, TextBox19 gets 35,000.00 and TextBox20 gets 35,000 times the rate.
            TextBox18.Text = FormatNumber(Decimal.Add(Decimal.Parse(TextBox57.Text), Decimal.Parse(TextBox58.Text)), 2)
            TextBox19.Text = FormatNumber(Decimal.Subtract(Decimal.Parse(TextBox28.Text), Decimal.Parse(TextBox18.Text)), 2)
            TextBox20.Text = FormatNumber(Decimal.Multiply(Decimal.Parse(TextBox19.Text), g_dblRateFUTA), 2)

            TextBox21.Text = StringProtector.GetText(473310)
            TextBox22.Text = StringProtector.GetText(473322)
            Dim intTotalCount As Integer = 0

            For i = 0 To 52 Step 1
                If myTextBoxArray6(i).Text = StringProtector.GetText(473334) Then
                    intTotalCount += 1
                    strStates = listState(i)
                    ' Writes each character of the row's listState entry into its own box of
                    ' myTextBoxArray0, so that array needs as many boxes as the entry is long.
                    For j = 0 To strStates.Length - 1 Step 1
                        myTextBoxArray0(j).Text = strStates.Chars(j).ToString
                    Next

                    dbRate = 0.0
                    ' Only the 2025 year and row 4 set a nonzero rate. Every other flagged row
                    ' still counts in intTotalCount and gets an amount of 0.00.
                    Select Case Utility.g_Year
                        Case 2025
                            Select Case i
                                Case 4
                                    dbRate = 0.012D
                                    TextBox246.Text = StringProtector.GetText(473340)

                                    lists = New Hashtable
                                    GetPayrollSubjestWagesNew(dtmPeriodStart, dtmPeriodEnd,
                                                               7000, 0.0,
                                                               lists, StringProtector.GetText(473354), 0, False)
                                    ' Reads the Hashtable entry keyed by the integer 3 that the
                                    ' call filled. If that entry is absent, ToString throws and
                                    ' the Catch runs.
                                    myTextBoxArray3(i).Text = lists(3).ToString
                                    dlbTax940_25 = CDec(FormatNumber(myTextBoxArray3(i).Text, 2))


                            End Select


                        Case Else
                            dbRate = 0.0
                    End Select
                    ' For example, 10,000.00 in wages times 0.012 gives 120.00, which is shown for
                    ' the row and added to the running sum.
                    dbDepositAmount = Decimal.Multiply(dlbTax940_25, dbRate)
                    myTextBoxArray5(i).Text = FormatNumber(dbDepositAmount, 2)
                    dlbTax940 = Decimal.Add(dlbTax940, dbDepositAmount)

                End If
            Next


            ' With more than one flagged row, the first two character boxes are blanked and
            ' CheckBox1 is set.
            If intTotalCount > 1 Then

                myTextBoxArray0(0).Text = ""
                myTextBoxArray0(1).Text = ""

                CheckBox1.Checked = True

            End If

            If Decimal.Compare(dlbTax940, 0.0) > 0 Then
                CheckBox16.Checked = True
            Else
                CheckBox16.Checked = False
            End If


            TextBox236.Text = FormatNumber(dlbTax940, 2)
            TextBox23.Text = TextBox236.Text

            ' The total is the sum of TextBox20 through TextBox23, each parsed back from its
            ' formatted text.
            TextBox24.Text = FormatNumber(Decimal.Add(Decimal.Add(Decimal.Add(Decimal.Parse(TextBox20.Text), Decimal.Parse(TextBox21.Text)), Decimal.Parse(TextBox22.Text)), Decimal.Parse(TextBox23.Text)), 2)

            ' Below or at g_dblAmount940LimitBox_12, the quarterly boxes are not touched and keep
            ' whatever they held.
            If Decimal.Compare(Decimal.Parse(TextBox24.Text), g_dblAmount940LimitBox_12) > 0 Then

                For i = 0 To 3 Step 1
                    ' Each quarter is its myDoubleMonthArray entry times g_dblRateFUTA, rounded to
                    ' two places on its own.
                    myTextBoxArray7(i).Text = FormatNumber(Decimal.Multiply(myDoubleMonthArray(i), g_dblRateFUTA), 2)
                Next
                myTextBoxArray7(4).Text = FormatNumber(Decimal.Add(Decimal.Add(Decimal.Add(Decimal.Parse(myTextBoxArray7(0).Text), Decimal.Parse(myTextBoxArray7(1).Text)), Decimal.Parse(myTextBoxArray7(2).Text)), Decimal.Parse(myTextBoxArray7(3).Text)), 2)


                ' Quarters are rounded one by one and leave out the credit-reduction amount, so
                ' their sum can differ from the total. For example, a total of 1,260.00 against
                ' quarters summing to 1,259.98 adds 0.02 to the fourth quarter. Any difference
                ' goes to the fourth quarter, so the quarters add up to the total.
                If Not Decimal.Compare(Decimal.Parse(TextBox24.Text), Decimal.Parse(myTextBoxArray7(4).Text)) = 0 Then

                    myTextBoxArray7(3).Text = FormatNumber(Decimal.Add(Decimal.Parse(myTextBoxArray7(3).Text), Decimal.Subtract(Decimal.Parse(TextBox24.Text), Decimal.Parse(myTextBoxArray7(4).Text))), 2)
                    myTextBoxArray7(4).Text = TextBox24.Text
                End If

            End If

            ' dlbTax940 is reused here for deposits already paid. The earlier sum is kept only in
            ' TextBox236 and TextBox23.
            dlbTax940 = GetTaxesDepositPaid(Utility.g_Year, dtmPeriodStart, dtmPeriodEnd, PR_Subject._FUTA, "", 0)
            TextBox25.Text = FormatNumber(dlbTax940, 2)
            CheckBox2.Enabled = True
            CheckBox3.Enabled = True
            ' With a total of 1,260.00 and 1,000.00 paid, TextBox26 and TextBox70 get 260.00. With
            ' 1,300.00 paid, TextBox27 gets 40.00. Equal amounts take the Else branch, so
            ' TextBox27 gets 0.00.
            If Decimal.Compare(Decimal.Parse(TextBox24.Text), Decimal.Parse(TextBox25.Text)) > 0 Then

                TextBox26.Text = FormatNumber(Decimal.Subtract(Decimal.Parse(TextBox24.Text), Decimal.Parse(TextBox25.Text)), 2)
                TextBox70.Text = TextBox26.Text
                CheckBox2.Checked = False
                CheckBox3.Checked = False
            Else
                TextBox27.Text = FormatNumber(Decimal.Subtract(Decimal.Parse(TextBox25.Text), Decimal.Parse(TextBox24.Text)), 2)
                TextBox70.Text = StringProtector.GetText(473362)
                CheckBox3.Checked = True
            End If


        Catch ex As Exception
            ' Any failure stops the calculation where it occurred, leaving the boxes filled so
            ' far, and shows the exception message.
            MsgBox(StringProtector.GetText(473374) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        End Try
    End Sub

End Class
