
''' <summary>
''' Adds up W-2 rows into a caller-supplied array of 19 summary text boxes and reports how many rows
''' were used. RetrieveInformationFrom_W2 first blanks every box and the count. It then scans the
''' distinct state pairs of the W-2 rows to fill the state and state ID boxes. Next it loads the
''' rows for g_Year and the given employee type and adds their amounts into the boxes one row at a
''' time. The running totals exist only as box text: each addition reads the text back with Val and
''' rewrites it with two decimals, so the reset has to come first.
''' </summary>
Module Module_W3

    ''' <summary>
    ''' The array must hold boxes at indexes 0 to 18. strEmployeeCount comes back as the number of
    ''' matching rows, written as text.
    ''' </summary>
    Friend Sub RetrieveInformationFrom_W2(ByVal intEmployeeType As PR_EmployeeType, ByRef myTextBoxArray() As TextBox, ByRef strEmployeeCount As String)

        ' Any exception is swallowed, so the boxes keep whatever had been written before the
        ' failure.
        Try
            Dim ctr As Integer

            With New MyDatabaseContext(g_strConnectionString)
                ' Only read queries run on this context, so change tracking is switched off.
                .ObjectTrackingEnabled = False

                'Reset all textboxes
                For ctr = 0 To 18
                    ' Blank text makes Val return 0, so the first addition into each box starts
                    ' from zero.
                    myTextBoxArray(ctr).Text = ""
                Next ctr
                strEmployeeCount = ""

                'check for multiple employee state ids in mulitple states, if only one set it accordingly.
                Dim uniqueStates = (From state In .PR_W2Information
                            Select New With {.state1 = state.Field15_1, .state2 = state.Field15_2}).Distinct

                Dim stateSWTIDs = (From state In .PR_StateID
                          Select New With {.SWTID = state.SWTID, .StateCode = state.StateCode}).ToList
                Dim strState As String = String.Empty
                Dim count As Integer = 0
                ' uniqueStates covers every W-2 row, not only those for g_Year or this employee
                ' type. count rises each time a non-empty state differs from the last one kept.
                ' For example, ("CA", Nothing) or ("CA", "CA") gives 1, while ("CA", "") and
                ' ("NY", "") give 2.
                For Each info In uniqueStates
                    If Not IsNothing(info.state1) Then
                        If strState <> info.state1 AndAlso info.state1.Length > 0 Then
                            strState = info.state1
                            count += 1
                        End If
                    End If
                    If Not IsNothing(info.state2) Then
                        If strState <> info.state2 AndAlso info.state2.Length > 0 Then
                            strState = info.state2
                            count += 1
                        End If
                    End If
                Next
                ' If no state was found, boxes 12 and 13 stay blank.
                If count > 1 Then
                    myTextBoxArray(12).Text = "*multiple*"
                ElseIf count = 1 Then
                    myTextBoxArray(12).Text = strState
                    ' Box 13 gets the SWTID of the first PR_StateID row whose StateCode matches,
                    ' and stays blank when none matches.
                    myTextBoxArray(13).Text = .PR_StateID.Where(Function(x) x.StateCode.Equals(strState)).Select(Function(id) id.SWTID).FirstOrDefault
                End If

                ' Year is compared as a string, so g_Year is converted once here.
                Dim strYear As String = g_Year.ToString

                ' Declared as Object, the list and its rows are bound late, and Field1 and the
                ' other members are resolved at run time.
                Dim listofW2Info As Object

                listofW2Info = _
                        (From General In .PR_W2Information
                         Where General.Year.Equals(strYear) _
                         Where General.PR_EmployeeInfo.EmpType.Equals(intEmployeeType) _
                         Select General).ToList

                ' The count is written before any sums, so it survives an exception raised later
                ' in the loop.
                strEmployeeCount = listofW2Info.Count.ToString

                ' Boxes 1 to 8 go to indexes 0 to 7, box 10 to index 8, box 12 to index 10, and the
                ' state and local boxes 16 to 19 to indexes 15 to 18.
                For index As Object = 0 To listofW2Info.Count - 1

                    ' Rows with a null field are skipped for that box. For example, with box text
                    ' "1234.50" and Field1 100.255, the new text is 1334.755 rounded to "1334.76".
                    If Not IsNothing(listofW2Info(index).Field1) Then
                        myTextBoxArray(0).Text = Math.Round(CDec(Val(myTextBoxArray(0).Text) + listofW2Info(index).Field1), 2).ToString("F2")
                    End If

                    If Not IsNothing(listofW2Info(index).Field2) Then
                        myTextBoxArray(1).Text = Math.Round(CDec(Val(myTextBoxArray(1).Text) + listofW2Info(index).Field2), 2).ToString("F2")
                    End If

                    If Not IsNothing(listofW2Info(index).Field3) Then
                        myTextBoxArray(2).Text = Math.Round(CDec(Val(myTextBoxArray(2).Text) + listofW2Info(index).Field3), 2).ToString("F2")
                    End If

                    If Not IsNothing(listofW2Info(index).Field4) Then
                        myTextBoxArray(3).Text = Math.Round(CDec(Val(myTextBoxArray(3).Text) + listofW2Info(index).Field4), 2).ToString("F2")
                    End If

                    If Not IsNothing(listofW2Info(index).Field5) Then
                        myTextBoxArray(4).Text = Math.Round(CDec(Val(myTextBoxArray(4).Text) + listofW2Info(index).Field5), 2).ToString("F2")
                    End If

                    If Not IsNothing(listofW2Info(index).Field6) Then
                        myTextBoxArray(5).Text = Math.Round(CDec(Val(myTextBoxArray(5).Text) + listofW2Info(index).Field6), 2).ToString("F2")
                    End If

                    If Not IsNothing(listofW2Info(index).Field7) Then
                        myTextBoxArray(6).Text = Math.Round(CDec(Val(myTextBoxArray(6).Text) + listofW2Info(index).Field7), 2).ToString("F2")
                    End If

                    If Not IsNothing(listofW2Info(index).Field8) Then
                        myTextBoxArray(7).Text = Math.Round(CDec(Val(myTextBoxArray(7).Text) + listofW2Info(index).Field8), 2).ToString("F2")
                    End If

                    If Not IsNothing(listofW2Info(index).Field10) Then
                        myTextBoxArray(8).Text = Math.Round(CDec(Val(myTextBoxArray(8).Text) + listofW2Info(index).Field10), 2).ToString("F2")
                    End If

                    'Box 11 isn't applicable.

                    '2017
                    If Not IsNothing(listofW2Info(index).Field12_1) Then
                        ' A box 12 amount is added only when its code is non-null and listed in
                        ' listBox12_W3. All three code slots feed the single total at index 10.
                        If Not IsNothing(listofW2Info(index).Field12_1Code) Then
                            If listBox12_W3.Contains(listofW2Info(index).Field12_1Code) Then
                                myTextBoxArray(10).Text = Math.Round(CDec(Val(myTextBoxArray(10).Text) + listofW2Info(index).Field12_1), 2).ToString("F2")
                            End If
                        End If
                    End If

                    If Not IsNothing(listofW2Info(index).Field12_2) Then
                        If Not IsNothing(listofW2Info(index).Field12_2Code) Then
                            If listBox12_W3.Contains(listofW2Info(index).Field12_2Code) Then
                                myTextBoxArray(10).Text = Math.Round(CDec(Val(myTextBoxArray(10).Text) + listofW2Info(index).Field12_2), 2).ToString("F2")
                            End If
                        End If
                    End If

                    If Not IsNothing(listofW2Info(index).Field12_3) Then
                        If Not IsNothing(listofW2Info(index).Field12_3Code) Then
                            If listBox12_W3.Contains(listofW2Info(index).Field12_3Code) Then
                                myTextBoxArray(10).Text = Math.Round(CDec(Val(myTextBoxArray(10).Text) + listofW2Info(index).Field12_3), 2).ToString("F2")
                            End If
                        End If
                    End If

                    'Box 14 is not applicable to us
                    If Not IsNothing(listofW2Info(index).Field16_1) Then
                        ' Both state lines of boxes 16 to 19 add into the same summary box.
                        myTextBoxArray(15).Text = Math.Round(CDec(Val(myTextBoxArray(15).Text) + listofW2Info(index).Field16_1), 2).ToString("F2")
                    End If
                    ' The second state line of box 16 adds into index 15 as well, so two states on
                    ' one row are summed together.
                    If Not IsNothing(listofW2Info(index).Field16_2) Then
                        myTextBoxArray(15).Text = Math.Round(CDec(Val(myTextBoxArray(15).Text) + listofW2Info(index).Field16_2), 2).ToString("F2")
                    End If
                    If Not IsNothing(listofW2Info(index).Field17_1) Then
                        myTextBoxArray(16).Text = Math.Round(CDec(Val(myTextBoxArray(16).Text) + listofW2Info(index).Field17_1), 2).ToString("F2")
                    End If
                    If Not IsNothing(listofW2Info(index).Field17_2) Then
                        myTextBoxArray(16).Text = Math.Round(CDec(Val(myTextBoxArray(16).Text) + listofW2Info(index).Field17_2), 2).ToString("F2")
                    End If
                    If Not IsNothing(listofW2Info(index).Field18_1) Then
                        myTextBoxArray(17).Text = Math.Round(CDec(Val(myTextBoxArray(17).Text) + listofW2Info(index).Field18_1), 2).ToString("F2")
                    End If
                    If Not IsNothing(listofW2Info(index).Field18_2) Then
                        myTextBoxArray(17).Text = Math.Round(CDec(Val(myTextBoxArray(17).Text) + listofW2Info(index).Field18_2), 2).ToString("F2")
                    End If
                    If Not IsNothing(listofW2Info(index).Field19_1) Then
                        myTextBoxArray(18).Text = Math.Round(CDec(Val(myTextBoxArray(18).Text) + listofW2Info(index).Field19_1), 2).ToString("F2")
                    End If
                    If Not IsNothing(listofW2Info(index).Field19_2) Then
                        ' Indexes 9, 11 and 14 are only reset in this method and stay blank.
                        myTextBoxArray(18).Text = Math.Round(CDec(Val(myTextBoxArray(18).Text) + listofW2Info(index).Field19_2), 2).ToString("F2")
                    End If

                Next index

            End With

        Catch ex As Exception
        End Try

    End Sub

End Module
