' Fills a quarterly payroll tax form: RetrieveGeneralInfomation copies company and preparer
' details from two integer-keyed hashtables into the header, signer and preparer boxes. It splits
' the identification number, the year and a short preparer value into one character per box
' through the four TextBox arrays, so those arrays must be built before it runs. Calculate_941
' turns a year and quarter into a date range and fills the wage, withholding and tax lines from
' payroll queries. It then totals deposits and calls ReCalculate_941. Afterwards it picks one of
' three checkboxes and, when TextBox215 and TextBox198 differ by less than one, offers to push
' that difference into several totals and the last filled day box.
Option Explicit On
Imports C1.Win.C1FlexGrid
Imports System.Math
Imports eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv
''' <summary>
''' 941-2022
''' </summary>
Partial Class PR_941_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' the array to store the text boxes in Employer Identification Number.
    ''' </summary>
    Dim myTextBoxArray1() As TextBox
    ''' <summary>
    ''' the second array to store the text boxes in Employer Identification Number.
    ''' </summary>
    Dim myTextBoxArray2() As TextBox
    ''' <summary>
    ''' the array to store the text boxes in Year.
    ''' </summary>
    Dim myTextBoxArray3() As TextBox
    ''' <summary>
    ''' the array to store the text boxes in preparer's SSN.
    ''' </summary>
    Dim myTextBoxArray4() As TextBox

    ''' <summary>
    ''' The controls are declared WithEvents so that Handles clauses elsewhere in the partial class
    ''' can bind to their events.
    ''' </summary>
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox119 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox87 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox154 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox155 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox156 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox157 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox158 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox159 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox160 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox202 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox203 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox199 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox198 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox196 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox187 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' display payer's name and other related information.
    ''' </summary>
    Private Sub RetrieveGeneralInfomation()
        ' An exception in any step below jumps straight to the message box, so boxes after the
        ' failing step keep whatever text they already had.
        Try
            Dim myHashTable As Hashtable
            Dim myHashTable1 As Hashtable
            Dim strTemp As String
            Dim i As Integer

            myHashTable = New Hashtable()
            ' Keys are read as integers, 0 to 7 and 12 to 14, and a key the call did not add reads
            ' as Nothing.
            RetrieveCompanyInfomation(myHashTable)

            ' A missing item is Nothing, which has length 0, so the split is skipped.
            strTemp = myHashTable.Item(0)
            If Len(strTemp) <> 0 Then
                strTemp = Trim(strTemp)
                ' Every occurrence of the eVGQMKQ string is removed before splitting, so only the
                ' remaining characters take up boxes.
                strTemp = Replace(strTemp, eVGQMKQ, "", 1, -1, CompareMethod.Binary)
                ' Characters past the ninth box are left out.
                For i = 0 To Math.Min(strTemp.Length, myTextBoxArray1.Length) - 1
                    myTextBoxArray1(i).Text = strTemp.Chars(i).ToString
                    myTextBoxArray2(i).Text = strTemp.Chars(i).ToString
                Next
            End If
            ' A setting of 1 reverses the two name parts: TextBox2 gets key 2 and TextBox3 gets
            ' key 1; any other value puts key 1 first.
            If g_intDefaultPrintOwnerNameFirst_Setup = 1 Then
                TextBox2.Text = myHashTable.Item(2)
                TextBox3.Text = myHashTable.Item(1)
            Else
                TextBox2.Text = myHashTable.Item(1)
                TextBox3.Text = myHashTable.Item(2)
            End If
            TextBox4.Text = myHashTable.Item(3)
            TextBox5.Text = myHashTable.Item(5)
            TextBox6.Text = myHashTable.Item(6)
            TextBox7.Text = myHashTable.Item(7)

            ' Keys 0 and 1 are copied again into further boxes, so one company record feeds
            ' several parts of the form.
            TextBox203.Text = myHashTable.Item(1)
            TextBox202.Text = myHashTable.Item(0)

            '// WEB
            TextBox29.Text = myHashTable.Item(1)
            TextBox30.Text = myHashTable.Item(0)
            TextBox54.Text = myHashTable.Item(1)

            strTemp = g_Year.ToString
            ' Each digit of g_Year gets its own box: a four-digit year fills boxes 0 to 3, so
            ' myTextBoxArray3 needs at least that many.
            For i = 0 To strTemp.Length - 1
                myTextBoxArray3(i).Text = strTemp.Chars(i).ToString
            Next

            '// WEB
            TextBox160.Text = myHashTable.Item(0)
            TextBox159.Text = myHashTable.Item(1)
            TextBox158.Text = myHashTable.Item(2)
            TextBox157.Text = myHashTable.Item(3)
            TextBox156.Text = myHashTable.Item(5)
            TextBox155.Text = myHashTable.Item(6)
            TextBox154.Text = myHashTable.Item(7)

            myHashTable1 = New Hashtable()
            ' Preparer details come from a second table, read at keys 0 to 10 and 17 to 24.
            RetrievePreparerInformation(myHashTable1)

            TextBox36.Text = myHashTable1.Item(17)
            TextBox37.Text = myHashTable1.Item(18)

            strTemp = myHashTable1.Item(19)
            strTemp = Trim(strTemp)
            ' A value of six or more characters goes whole into the first box. Up to five
            ' characters are spread one per box, for example "12345" fills boxes 0 to 4, so
            ' myTextBoxArray4 needs five boxes.
            If strTemp.Length > 5 Then
                myTextBoxArray4(0).Text = strTemp
            Else
                For i = 0 To strTemp.Length - 1
                    myTextBoxArray4(i).Text = strTemp.Chars(i).ToString
                Next
            End If

            ' The same three signer boxes come from company keys 12 to 14 when the setup flag is
            ' set, otherwise from preparer keys 20 to 22.
            If g_blnDefaultUseCompanyPreparerInformationForSigner_Setup Then
                TextBox39.Text = myHashTable.Item(12)
                TextBox40.Text = myHashTable.Item(13)
                TextBox41.Text = myHashTable.Item(14)
            Else
                TextBox39.Text = myHashTable1.Item(20)
                TextBox40.Text = myHashTable1.Item(21)
                TextBox41.Text = myHashTable1.Item(22)
            End If

            TextBox43.Text = myHashTable1.Item(1)
            TextBox44.Text = myHashTable1.Item(0)
            TextBox45.Text = myHashTable1.Item(3)
            TextBox46.Text = myHashTable1.Item(5)
            TextBox47.Text = myHashTable1.Item(23)
            TextBox48.Text = myHashTable1.Item(24)
            TextBox49.Text = myHashTable1.Item(7)
            TextBox50.Text = myHashTable1.Item(10)
            TextBox52.Text = myHashTable1.Item(6)
        Catch ex As Exception
            MsgBox(emDe3 & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' calculate form 941
    ''' </summary>
    Private Sub Calculate_941(ByVal strYear As String, ByVal strQuarter As String)
        Dim dtmFrom, dtmTo, dtmEndDate As Date
        Dim dblTemp As Decimal
        Dim adjustedWages As Decimal
        Dim intTemp As Integer

        Dim myHashTable As Hashtable


        ' Quarter q starts on the first of month 3q−2, so quarter 2 gives April 1. strQuarter must
        ' evaluate to 1 to 4 and strYear to a valid year, or the Date constructor throws; nothing
        ' in this method catches it.
        dtmFrom = New Date(Val(strYear), 3 * Val(strQuarter) - 2, 1)
        ' The first of the quarter's third month plus one month minus one day gives the quarter's
        ' last day: June 1 becomes July 1, then June 30.
        dtmEndDate = New Date(dtmFrom.Year, dtmFrom.Month + 2, 1)
        dtmTo = dtmEndDate.AddMonths(1).AddDays(-1)

        ' dtmEndDate is reused as the 12th of the third month, June 12 for quarter 2, and is
        ' passed only to the employee count.
        dtmEndDate = New Date(dtmFrom.Year, dtmFrom.Month + 2, 12)

        ' Moving dtmTo to 23:59 on the last day lets the range take in entries timed during that
        ' day instead of stopping at its midnight.
        dtmTo = dtmTo.AddHours(23)
        dtmTo = dtmTo.AddMinutes(59)

        GetWagesToTax(dtmFrom, dtmTo)
        ' Each quarter checks one radio button in each of three sets; a value outside 1 to 4 would
        ' already have failed at the date step.
        Select Case Val(strQuarter)
            Case 1
                RadioButton1.Checked = True
                RadioButton12.Checked = True
                RadioButton8.Checked = True
            Case 2
                RadioButton2.Checked = True
                RadioButton11.Checked = True
                RadioButton7.Checked = True
            Case 3
                RadioButton3.Checked = True
                RadioButton10.Checked = True
                RadioButton6.Checked = True
            Case 4
                RadioButton4.Checked = True
                RadioButton9.Checked = True
                RadioButton5.Checked = True
        End Select



        'Calculate Amount to enter in Line 2
        myHashTable = New Hashtable()
        GetSubjectWagesOfChecks(dtmFrom, dtmTo, myHashTable, PR_EmployeeType._941)

        TextBox8.Text = GetNumberOfEmployeesForPayPeriod(dtmFrom, dtmEndDate, 0)
        TextBox9.Text = FormatNumber(myHashTable.Item(0), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        'Line 3 
        TextBox10.Text = FormatNumber(GetFederalDeductionAmount(dtmFrom, dtmTo, PR_DeductionDefault._FederalWT, PR_EmployeeType._941), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

        'Line 5a
        TextBox11.Text = FormatNumber(myHashTable.Item(1), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        m_dblBox_5a = FormatNumber(myHashTable.Item(1), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

        TextBox13.Text = FormatNumber(myHashTable.Item(3), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

        TextBox15.Text = FormatNumber(myHashTable.Item(5), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

        TextBox17.Text = FormatNumber(myHashTable.Item(6), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

        ' Each tax box multiplies the rounded text of its wage box by a rate field, not the raw
        ' hashtable value. "1,234.56" is parsed back to 1234.56, multiplied, and FormatNumber
        ' rounds the product to two decimals. TextBox11 and TextBox13 share m_dblRate1; TextBox15
        ' uses m_dblRate2 and TextBox17 uses m_dblRate3.
        TextBox12.Text = FormatNumber(ToDecimal(TextBox11.Text) * m_dblRate1, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        TextBox14.Text = FormatNumber(ToDecimal(TextBox13.Text) * m_dblRate1, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        TextBox16.Text = FormatNumber(ToDecimal(TextBox15.Text) * m_dblRate2, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        TextBox18.Text = FormatNumber(ToDecimal(TextBox17.Text) * m_dblRate3, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

        'deposit
        dblTemp = 0
        ' Deposits paid for the two subjects over the same date range are added into one total.
        dblTemp = dblTemp + GetTaxesDepositPaid(g_Year, dtmFrom, dtmTo, PR_Subject._FWT, "", 0)
        dblTemp = dblTemp + GetTaxesDepositPaid(g_Year, dtmFrom, dtmTo, PR_Subject._FICA, "", 0)
        TextBox199.Text = FormatNumber(dblTemp, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

        ' This call comes after every box above is filled. The checks below read TextBox198 and
        ' TextBox215, which this method has not set before this point.
        ReCalculate_941()

        ' Clearing all three checkboxes and the four boxes first means exactly one checkbox ends
        ' up checked. TextBox31 to TextBox34 stay empty unless the CheckBox5 branch copies into
        ' them.
        CheckBox4.Checked = False
        CheckBox5.Checked = False
        CheckBox6.Checked = False


        TextBox31.Text = ""
        TextBox32.Text = ""
        TextBox33.Text = ""
        TextBox34.Text = ""

        ' With the first combo entry, TextBox198 below m_dblMaxLine_10 checks CheckBox4. A value
        ' at or above it checks CheckBox5 and copies the four totals across. Any other index,
        ' including −1 when nothing is selected, checks CheckBox6.
        If ComboBox1.SelectedIndex = 0 Then
            'First Month
            If ToDecimal(TextBox198.Text) < m_dblMaxLine_10 Then
                CheckBox4.Checked = True
            Else
                CheckBox5.Checked = True
                TextBox31.Text = TextBox87.Text
                TextBox32.Text = TextBox119.Text
                TextBox33.Text = TextBox151.Text
                TextBox34.Text = TextBox152.Text
            End If
        Else
            'other month
            CheckBox6.Checked = True
        End If
        ' The difference is rounded to two decimals. For example, 5,000.40 − 5,000.00 = 0.40
        ' raises the prompt, while a difference of 0 or of 1.00 or more does not.
        adjustedWages = FormatNumber(ToDecimal(TextBox215.Text) - ToDecimal(TextBox198.Text), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        If adjustedWages <> 0 AndAlso Abs(adjustedWages) < 1 Then
            Dim frm As New ErrorForm()
            frm.g_blnFlagYes = True
            frm.g_strTextMSG = emozA0x & adjustedWages & emX9ThM
            ' Only a Yes answer changes anything; any other result leaves every box as computed.
            If frm.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                ' Both branches give the same signed value, TextBox215 − TextBox21: 100.00 against
                ' 120.00 yields −20.00.
                If ToDecimal(TextBox215.Text) > ToDecimal(TextBox21.Text) Then
                    TextBox22.Text = FormatNumber(ToDecimal(TextBox215.Text) - ToDecimal(TextBox21.Text), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Else
                    TextBox22.Text = FormatNumber(ToDecimal(TextBox21.Text) - ToDecimal(TextBox215.Text), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault) * (-1)
                End If

                ' TextBox25 must take TextBox215's text first, because TextBox198 is then
                ' recomputed as TextBox25 − TextBox196.
                TextBox25.Text = TextBox215.Text
                TextBox198.Text = FormatNumber(ToDecimal(TextBox25.Text) - ToDecimal(TextBox196.Text), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                ' Only quarter 1 also copies the total into TextBox187.
                If Val(strQuarter) = 1 Then
                    TextBox187.Text = TextBox215.Text
                End If
                TextBox152.Text = TextBox215.Text
                ' The difference goes into the latest month whose total is positive: the third
                ' (TextBox151), then the second (TextBox119), then the first (TextBox87). AndAlso
                ' skips FormatNumber when a box is empty. If no month total is positive, no month
                ' or day box changes.
                If TextBox151.TextLength <> 0 AndAlso FormatNumber(TextBox151.Text, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault) > 0 Then
                    TextBox151.Text = FormatNumber(ToDecimal(TextBox151.Text) + adjustedWages, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                    ' Days are scanned from 31 down to 1, so the last non-empty day box gets the
                    ' difference. Month_3 must accept indexes 1 to 31. For example, a month total
                    ' of 2,000.00 with a last entry of 500.00 on day 28 and a difference of 0.40
                    ' becomes 2,000.40 and 500.40.
                    For intTemp = 31 To 1 Step -1
                        If Month_3(intTemp).Text.ToString.Length > 0 Then
                            Month_3(intTemp).Text = FormatNumber(ToDecimal(Month_3(intTemp).Text) + adjustedWages, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            Exit For
                        End If
                    Next
                ElseIf TextBox119.TextLength <> 0 AndAlso FormatNumber(TextBox119.Text, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault) > 0 Then
                    TextBox119.Text = FormatNumber(ToDecimal(TextBox119.Text) + adjustedWages, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                    ' The same last-filled-day scan runs over Month_2 when the second month takes
                    ' the difference.
                    For intTemp = 31 To 1 Step -1
                        If Month_2(intTemp).Text.ToString.Length > 0 Then
                            Month_2(intTemp).Text = FormatNumber(ToDecimal(Month_2(intTemp).Text) + adjustedWages, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            Exit For
                        End If
                    Next
                ElseIf TextBox87.TextLength <> 0 AndAlso FormatNumber(TextBox87.Text, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault) > 0 Then
                    TextBox87.Text = FormatNumber(ToDecimal(TextBox87.Text) + adjustedWages, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                    ' The same scan runs over Month_1 when only the first month total is positive.
                    For intTemp = 31 To 1 Step -1
                        If Month_1(intTemp).Text.ToString.Length > 0 Then
                            Month_1(intTemp).Text = FormatNumber(ToDecimal(Month_1(intTemp).Text) + adjustedWages, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            Exit For
                        End If
                    Next
                End If
                ' Once the adjustment is accepted, TextBox28 is cleared and TextBox27 gets fixed
                ' text, whichever month took the difference.
                TextBox28.Text = ""
                TextBox27.Text = ek1Txg1
            End If

        End If
    End Sub
End Class
