' Fills the PR_941_24 form's boxes from company and preparer hashtables, then computes one
' quarter's tax lines on the form. RetrieveGeneralInfomation only copies stored identity, year and
' signer values. Calculate941 derives the quarter's dates, fills the wage and tax boxes, and
' reconciles them against deposits paid. If the deposits differ from the liability by under one
' unit, it can fold that gap into the last filled month and day. Later lines read earlier boxes
' back with ToDecimal, so the order of the assignments matters.
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Report

Partial Class PR_941_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Any exception shows a message naming this method and stops the copying, so boxes after the
    ''' failing one keep their old text.
    ''' </summary>
    Private Sub RetrieveGeneralInfomation()
        Try
            Dim l_localhash As New Hashtable
            Dim l_EFTPS As String
            Dim l_iCount As Integer

            RetrieveCompanyInfomation(l_localhash)

            ' Entry 0 is trimmed and stripped of dashes, then spread one character per box into
            ' two box arrays. Each array needs at least as many boxes as there are characters, or
            ' the index error ends the method through the Catch.
            l_EFTPS = l_localhash(0)
            If Len(l_EFTPS) <> 0 Then
                l_EFTPS = Trim(l_EFTPS)
                l_EFTPS = Replace(l_EFTPS, "-", "")
                For l_iCount = 0 To l_EFTPS.Length - 1
                    myTextBoxArray1(l_iCount).Text = l_EFTPS.Chars(l_iCount).ToString
                    myTextBoxArray2(l_iCount).Text = l_EFTPS.Chars(l_iCount).ToString
                Next
            End If

            ' A setting of 1 swaps entries 1 and 2 between TextBox2 and TextBox3; any other value
            ' keeps them in key order.
            If g_intDefaultPrintOwnerNameFirst_Setup = 1 Then
                TextBox2.Text = l_localhash(2)
                TextBox3.Text = l_localhash(1)
            Else
                TextBox2.Text = l_localhash(1)
                TextBox3.Text = l_localhash(2)
            End If
            TextBox4.Text = l_localhash(3)
            TextBox5.Text = l_localhash(5)
            TextBox6.Text = l_localhash(6)
            TextBox7.Text = l_localhash(7)

            TextBox29.Text = l_localhash(1)
            TextBox30.Text = Replace(l_localhash(0), "-", "")

            TextBox54.Text = l_localhash(1)

            ' The year is split into digits the same way, so a four-digit year fills boxes 0 to 3
            ' of myTextBoxArray3.
            l_EFTPS = g_Year.ToString

            For l_iCount = 0 To l_EFTPS.Length - 1
                myTextBoxArray3(l_iCount).Text = l_EFTPS.Chars(l_iCount).ToString
            Next


            TextBox160.Text = l_localhash(0)
            TextBox159.Text = l_localhash(1)
            TextBox158.Text = l_localhash(2)
            TextBox157.Text = l_localhash(3)
            TextBox156.Text = l_localhash(5)
            TextBox155.Text = l_localhash(6)
            TextBox154.Text = l_localhash(7)


            Dim preparer_hash As New Hashtable

            RetrievePreparerInformation(preparer_hash)

            TextBox36.Text = preparer_hash(17)
            TextBox37.Text = preparer_hash(18)
            ' Trim turns a missing entry into an empty string, so the loop below then runs zero
            ' times. A value over five characters goes whole into the first box, while "12345"
            ' would take one box per character.
            l_EFTPS = preparer_hash(19)
            l_EFTPS = Trim(l_EFTPS)
            If l_EFTPS.Length > 5 Then
                myTextBoxArray4(0).Text = l_EFTPS
            Else
                For l_iCount = 0 To l_EFTPS.Length - 1
                    myTextBoxArray4(l_iCount).Text = l_EFTPS.Chars(l_iCount).ToString
                Next
            End If

            ' The signer's three boxes come from company entries 12–14 when this setting is on,
            ' otherwise from preparer entries 20–22.
            If g_blnDefaultUseCompanyPreparerInformationForSigner_Setup Then
                TextBox39.Text = l_localhash(12)
                TextBox40.Text = l_localhash(13)
                TextBox41.Text = l_localhash(14)
            Else
                TextBox39.Text = preparer_hash(20)
                TextBox40.Text = preparer_hash(21)
                TextBox41.Text = preparer_hash(22)
            End If

            TextBox43.Text = preparer_hash(1)
            TextBox44.Text = preparer_hash(0)
            TextBox45.Text = preparer_hash(3)
            TextBox46.Text = preparer_hash(5)
            TextBox47.Text = preparer_hash(23)
            TextBox48.Text = preparer_hash(24)
            TextBox49.Text = preparer_hash(7)
            TextBox50.Text = preparer_hash(10)
            TextBox52.Text = preparer_hash(6)

        Catch ex As Exception
            MsgBox("RetrieveGeneralInfomation  " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    ''' <summary>
    ''' strQuarter must be 1–4 and strYear a valid year, or a Date constructor throws; nothing here
    ''' catches it.
    ''' </summary>
    Private Sub Calculate941(ByVal strYear As String, ByVal strQuarter As String)

        ' The start month is 3*(q-1)+1, so quarter 3 starts in month 7.
        Dim qStartDate1 As Date = New Date(Val(strYear), CInt((3 * (Val(strQuarter) - 1)) + 1), 1)

        Dim qEndDate1 As Date
        Dim qDate12 As Date

        ' The end is the last day of the start month plus two, at 23:59; quarter 3 ends on day 30
        ' of month 9. qDate12 is the 12th of that third month.
        Dim tmpDate As Date = New Date(qStartDate1.Year, qStartDate1.Month + 2, 1)
        qEndDate1 = tmpDate.AddMonths(1).AddDays(-1)
        qEndDate1 = qEndDate1.AddHours(23)
        qEndDate1 = qEndDate1.AddMinutes(59)
        qDate12 = New Date(qStartDate1.Year, qStartDate1.Month + 2, 12)

        Dim dblWage As Decimal
        dblWage = 0

        GetWagesToTax(qStartDate1, qEndDate1)

        ' Each quarter checks one button in each of three groups.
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


        Dim l_localhash As New Hashtable
        GetSubjectWagesOfChecks(qStartDate1, qEndDate1, l_localhash, PR_EmployeeType._941)

        TextBox8.Text = GetNumberOfEmployeesForPayPeriod(qStartDate1, qDate12, 0)

        TextBox9.Text = FormatNumber(l_localhash(0), 2)

        TextBox10.Text = FormatNumber(GetFederalDeductionAmount(qStartDate1, qEndDate1, PR_DeductionDefault._FederalWT, PR_EmployeeType._941), 2)

        TextBox11.Text = FormatNumber(l_localhash(1), 2)

        TextBox13.Text = FormatNumber(l_localhash(3), 2)

        TextBox15.Text = FormatNumber(l_localhash(5), 2)

        TextBox17.Text = FormatNumber(l_localhash(6), 2)

        ' Each tax line multiplies the wage box's already rounded text, not the raw hashtable
        ' value, by its rate.
        TextBox12.Text = FormatNumber(ToDecimal(TextBox11.Text) * m_dblRate1, 2)

        TextBox14.Text = FormatNumber(ToDecimal(TextBox13.Text) * m_dblRate1, 2)

        TextBox16.Text = FormatNumber(ToDecimal(TextBox15.Text) * m_dblRate2, 2)

        TextBox18.Text = FormatNumber(ToDecimal(TextBox17.Text) * m_dblRate3, 2)

        TextBox19.Text = FormatNumber(ToDecimal(TextBox12.Text) + ToDecimal(TextBox14.Text) + ToDecimal(TextBox16.Text) + ToDecimal(TextBox18.Text), 2)

        ' CheckBox1 is checked exactly when the four tax lines sum to zero.
        CheckBox1.Checked = IIf(ToDecimal(TextBox19.Text) = 0, True, False)

        TextBox20.Text = "0.00"

        TextBox21.Text = FormatNumber(ToDecimal(TextBox10.Text) + ToDecimal(TextBox19.Text) + ToDecimal(TextBox20.Text), 2)

        ' TextBox22 takes the signed gap between TextBox152 and the computed total TextBox21. For
        ' example, 5000.00 against 4999.50 gives 0.50.
        If ToDecimal(TextBox152.Text) <> ToDecimal(TextBox21.Text) Then
            TextBox22.Text = FormatNumber(ToDecimal(TextBox152.Text) - ToDecimal(TextBox21.Text), 2)
        Else
            TextBox22.Text = "0.00"
        End If

        TextBox23.Text = "0.00"
        TextBox24.Text = "0.00"

        Dim dblSecondMonth As Decimal
        Dim dblTotal As Decimal
        dblTotal = 0

        dblSecondMonth = ToDecimal(TextBox21.Text) + ToDecimal(TextBox22.Text) + ToDecimal(TextBox23.Text) + ToDecimal(TextBox24.Text)

        ' TextBox25 and TextBox187 both carry TextBox152 forward, and later steps compare deposits
        ' against TextBox187.
        TextBox25.Text = TextBox152.Text

        TextBox188.Text = "0.00"

        TextBox187.Text = TextBox25.Text

        ' Deposits are the sum of what GetTaxesDepositPaid returns for the FWT and FICA subjects
        ' over the same date range.
        dblTotal = GetTaxesDepositPaid(g_Year, qStartDate1, qEndDate1, PR_Subject._FWT, "", 0) + GetTaxesDepositPaid(g_Year, qStartDate1, qEndDate1, PR_Subject._FICA, "", 0)

        TextBox26.Text = FormatNumber(dblTotal, 2)

        CheckBox4.Checked = False
        CheckBox5.Checked = False
        CheckBox6.Checked = False


        TextBox31.Text = ""
        TextBox32.Text = ""
        TextBox33.Text = ""
        TextBox34.Text = ""

        ' With ComboBox1 at index 0, a TextBox187 below m_dblMaxLine_10 checks CheckBox4.
        ' Otherwise CheckBox5 is checked and TextBox87, TextBox119, TextBox151 and TextBox152 are
        ' copied into TextBox31–34.
        If ComboBox1.SelectedIndex = 0 Then
            If ToDecimal(TextBox187.Text) < m_dblMaxLine_10 Then
                CheckBox4.Checked = True
            Else
                CheckBox5.Checked = True

                TextBox31.Text = TextBox87.Text
                TextBox32.Text = TextBox119.Text
                TextBox33.Text = TextBox151.Text
                TextBox34.Text = TextBox152.Text
            End If
        Else
            CheckBox6.Checked = True
        End If

        Dim tmpDiff As Boolean = False
        Dim dblAdjust As Decimal
        ' FormatNumber rounds the difference to two places before it is converted back into the
        ' Decimal.
        dblAdjust = FormatNumber(ToDecimal(TextBox26.Text) - ToDecimal(TextBox187.Text), 2)

        ' Only a nonzero gap under 1 in size, such as -0.40, asks the user whether to absorb it.
        If dblAdjust <> 0 AndAlso Math.Abs(dblAdjust) < 1 Then
            Dim frmError As New ErrorForm
            frmError.g_blnFlagYes = True
            frmError.g_strTextMSG = g_ComfirmMsgString1 & dblAdjust & g_ComfirmMsgString2
            If frmError.ShowDialog() = DialogResult.Yes Then

                ' Deposits become the liability. With deposits of 1000.40 and TextBox21 at
                ' 1000.00, TextBox22 becomes 0.40; a shortfall gives a negative value instead.
                If ToDecimal(TextBox26.Text) > ToDecimal(TextBox21.Text) Then
                    TextBox22.Text = FormatNumber(ToDecimal(TextBox26.Text) - ToDecimal(TextBox21.Text), 2)
                Else
                    TextBox22.Text = (FormatNumber(ToDecimal(TextBox21.Text) - ToDecimal(TextBox26.Text), 2)) * -1
                End If

                TextBox25.Text = TextBox26.Text
                TextBox187.Text = TextBox26.Text
                TextBox152.Text = TextBox26.Text


                ' The gap goes to the latest month whose box is above zero: TextBox151 with
                ' Month_3, then TextBox119 with Month_2, else TextBox87 with Month_1. Within that
                ' month, it goes to the highest-numbered day box that has text, found by searching
                ' down from 31.
                If Not (TextBox151.TextLength = 0 OrElse Not FormatNumber(TextBox151.Text, 2) > 0) Then
                    TextBox151.Text = FormatNumber(ToDecimal(TextBox151.Text) + dblAdjust, 2)
                    For iTextIndex = 31 To 1 Step -1
                        If Month_3(iTextIndex).Text.ToString.Length > 0 Then
                            Month_3(iTextIndex).Text = FormatNumber(ToDecimal(CStr(Month_3(iTextIndex).Text)) + dblAdjust, 2)
                            Exit For
                        End If
                    Next
                Else
                    If FormatNumber(ToDecimal(TextBox119.Text), 2) > 0 Then
                        TextBox119.Text = FormatNumber(ToDecimal(TextBox119.Text) + dblAdjust, 2)
                        For iTextIndex = 31 To 1 Step -1
                            If Month_2(iTextIndex).Text.ToString.Length > 0 Then
                                Month_2(iTextIndex).Text = FormatNumber(ToDecimal(CStr(Month_2(iTextIndex).Text)) + dblAdjust, 2)
                                Exit For
                            End If
                        Next
                    Else
                        TextBox87.Text = FormatNumber(ToDecimal(TextBox87.Text) + dblAdjust, 2)
                        For iTextIndex = 31 To 1 Step -1
                            If Month_1(iTextIndex).Text.ToString.Length > 0 Then
                                Month_1(iTextIndex).Text = FormatNumber(ToDecimal(CStr(Month_1(iTextIndex).Text)) + dblAdjust, 2)
                                Exit For
                            End If
                        Next
                    End If

                End If
                ' The copies into TextBox31–34 are refreshed because a month box may just have
                ' changed. The check boxes are left as set above.
                If ComboBox1.SelectedIndex = 0 Then
                    If ToDecimal(TextBox187.Text) < m_dblMaxLine_10 Then
                    Else
                        TextBox31.Text = TextBox87.Text
                        TextBox32.Text = TextBox119.Text
                        TextBox33.Text = TextBox151.Text
                        TextBox34.Text = TextBox152.Text
                    End If
                End If

                TextBox28.Text = ""
                TextBox27.Text = "0.00"

            End If
        End If

        CheckBox2.Enabled = True
        CheckBox3.Enabled = True

        ' After an accepted adjustment TextBox26 equals TextBox187, so the Else branch runs and
        ' TextBox27 and TextBox153 both become 0.00. An excess of deposits goes into TextBox28 and
        ' checks CheckBox3. Otherwise the amount still owed fills TextBox27 and TextBox153.
        ' CheckBox2 is only ever enabled or unchecked in this method.
        If ToDecimal(TextBox26.Text) > ToDecimal(TextBox187.Text) Then
            TextBox28.Text = FormatNumber(ToDecimal(TextBox26.Text) - ToDecimal(TextBox187.Text), 2)
            TextBox153.Text = "0.00"
            CheckBox3.Checked = True
        Else
            TextBox28.Text = ""
            TextBox27.Text = FormatNumber(ToDecimal(TextBox187.Text) - ToDecimal(TextBox26.Text), 2)
            TextBox153.Text = TextBox27.Text
            CheckBox2.Checked = False
            CheckBox3.Checked = False
        End If

    End Sub

End Class
