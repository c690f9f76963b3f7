' Works out an annual federal unemployment (FUTA) return on this form. It loads the year's subject
' wages, derives taxable wages and FUTA tax at g_dblRateFUTA, adds a New Jersey amount for
' matching state rows, then compares total liability with deposits already paid. Each step stores
' results as formatted text that later steps parse back with CDec, so every box read this way must
' hold numeric text. Any exception shows a message box and skips the remaining steps.
Imports System.ComponentModel


Partial Class PR_940_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Calculate940 indexes these arrays directly, so they must be assigned before it runs;
    ''' myTextBoxArray6 and myTextBoxArray3 need at least 53 entries and myTextBoxArray7 at least
    ''' five.
    ''' </summary>
    Dim myTextBoxArray0() As TextBox
    Dim myTextBoxArray3() As TextBox
    Dim myTextBoxArray5() As TextBox
    Dim myTextBoxArray6() As TextBox
    Dim myTextBoxArray7() As TextBox
    ''' <summary>
    ''' Holds four quarterly amounts, all zero until set elsewhere; each is multiplied by
    ''' g_dblRateFUTA for the quarterly breakdown.
    ''' </summary>
    Dim myDoubleMonthArray() As Decimal = {0D, 0D, 0D, 0D}
    Private Sub Calculate940()
        Try

            Dim aPrepare6680 As Decimal = 0

            'get subject wages information
            Dim dtStart As Date = New Date(g_Year, 1, 1)
            ' The same full calendar-year range drives both the wage lookup and the deposit
            ' lookup.
            Dim dtEnd As Date = New Date(g_Year, 12, 31)

            Get940SubjestWagesInformation(dtStart, dtEnd)

            ' TextBox18 is the sum of TextBox57 and TextBox58, and TextBox19 is TextBox28 minus
            ' that sum; an empty box makes CDec throw into the Catch.
            TextBox18.Text = FormatNumber(CDec(TextBox57.Text) + CDec(TextBox58.Text), 2)
            TextBox19.Text = FormatNumber(CDec(TextBox28.Text) - CDec(TextBox18.Text), 2)

            TextBox20.Text = FormatNumber(CDec(TextBox19.Text) * g_dblRateFUTA, 2)

            TextBox21.Text = "0"    'Excess SUTA/UI Contributions (enter a negative value)
            TextBox22.Text = "0"    'State UI Contributions (if this is your only state, see instructions)

            Dim dblSUI_NJ As Decimal = 0.0
            Dim dblSUI_NJ_total As Decimal = 0
            Dim dblWage As Decimal = 0

            Dim nFlag As Integer = 0
            ' Scans rows 0 to 52 and handles only those whose state box reads "NJ".
            For k = 0 To 52
                If myTextBoxArray6(k).Text = "NJ" Then
                    nFlag = nFlag + 1
                    ' Each character of listState(k) goes into its own box, so a two-character
                    ' result fills boxes 0 and 1.
                    Dim result As String = listState(k)
                    For i As Integer = 0 To result.Length - 1
                        myTextBoxArray0(i).Text = result(i).ToString
                    Next
                    dblWage = FormatNumber(myTextBoxArray3(k).Text, 2)
                    Dim rate As Decimal = 0

                    ' The rate depends on the year offset from 2023 and only rows 4 and 34 get
                    ' one: 2023 gives 0.006 with a note, 2024 gives 0.009 and clears the note,
                    ' other years give 0. For example, wages of 10,000 on row 4 in 2024 give
                    ' 90.00.
                    Select Case g_Year - 2023
                        Case 1

                            Select Case k
                                Case 4
                                    rate = 0.009
                                    TextBox246.Text = ""
                                Case 34
                                    rate = 0.009
                                    TextBox247.Text = ""
                            End Select
                        Case 0

                            Select Case k
                                Case 4
                                    rate = 0.006
                                    TextBox246.Text = "Rate is 0.6%"
                                Case 34
                                    rate = 0.006
                                    TextBox247.Text = "Rate is 0.6%"
                            End Select
                        Case Else
                            rate = 0

                    End Select

                    dblSUI_NJ = dblWage * rate
                    myTextBoxArray5(k).Text = FormatNumber(dblSUI_NJ, 2)
                    dblSUI_NJ_total = dblSUI_NJ_total + dblSUI_NJ

                End If
            Next

            ' When more than one row matched, the boxes filled from listState are cleared and
            ' CheckBox1 is checked.
            If nFlag > 1 Then
                myTextBoxArray0(0).Text = ""
                myTextBoxArray0(1).Text = ""
                CheckBox1.Checked = True
            End If

            If dblSUI_NJ_total > 0 Then
                CheckBox16.Checked = True
            Else
                CheckBox16.Checked = False
            End If
            TextBox236.Text = FormatNumber(dblSUI_NJ_total, 2)

            'Other State(s) UI Contributions
            TextBox23.Text = TextBox236.Text

            'Total Contributions
            TextBox24.Text = FormatNumber(CDec(TextBox20.Text) + CDec(TextBox21.Text) + CDec(TextBox22.Text) + CDec(TextBox23.Text), 2)
            ' The quarterly breakdown is written only when the total exceeds
            ' g_dblAmount940LimitBox_12; otherwise myTextBoxArray7 is left as it was.
            If CDec(TextBox24.Text) > g_dblAmount940LimitBox_12 Then
                Dim i As Integer
                For i = 0 To 3
                    myTextBoxArray7(i).Text = FormatNumber(myDoubleMonthArray(i) * g_dblRateFUTA, 2)
                Next
                myTextBoxArray7(4).Text = FormatNumber(CDec(myTextBoxArray7(0).Text) + CDec(myTextBoxArray7(1).Text) + CDec(myTextBoxArray7(2).Text) + CDec(myTextBoxArray7(3).Text), 2)


                ' If the rounded quarters sum differs from TextBox24, the difference goes into the
                ' fourth quarter so the quarters match the total. For example, a 500.00 total
                ' against quarters summing to 420.00 adds 80.00 to quarter four.
                If CDec(TextBox24.Text) <> CDec(myTextBoxArray7(4).Text) Then
                    myTextBoxArray7(3).Text = FormatNumber(CDec(myTextBoxArray7(3).Text) + (CDec(TextBox24.Text) - CDec(myTextBoxArray7(4).Text)), 2)
                    myTextBoxArray7(4).Text = TextBox24.Text
                End If
            End If

            ' Fetches the FUTA deposits already paid for the year.
            aPrepare6680 = Module_Calculation.GetTaxesDepositPaid(g_Year, dtStart, dtEnd, PR_Subject._FUTA, "", 0)
            TextBox25.Text = FormatNumber(aPrepare6680, 2)
            CheckBox2.Enabled = True
            CheckBox3.Enabled = True


            ' Liability above deposits gives a balance due; equal or lower gives an overpayment,
            ' so equal amounts show an overpayment of 0.00 with CheckBox3 checked.
            If CDec(TextBox24.Text) > CDec(TextBox25.Text) Then
                TextBox26.Text = FormatNumber(CDec(TextBox24.Text) - CDec(TextBox25.Text), 2)
                TextBox70.Text = TextBox26.Text
                CheckBox2.Checked = False
                CheckBox3.Checked = False
            Else
                TextBox27.Text = FormatNumber(CDec(TextBox25.Text) - CDec(TextBox24.Text), 2)

                TextBox70.Text = "Overpayment: Select one: Apply to next return or Refund"
                CheckBox3.Checked = True

            End If

        Catch ex As Exception
            MsgBox("Error description for Sub Calculate 940 is: " + ex.Message(), MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

End Class
