' Saves an employee's vacation and sick settings from the form into the PR_VacationAndSick table,
' where VacationTime True marks the vacation row and False the sick row. The vacation row is
' filled from C1FlexGrid5, ComboBox19 and CheckBox28, and the sick row from C1FlexGrid6,
' ComboBox18, CheckBox32 and CheckBox29. When the employee has no rows yet, both rows are built
' and inserted together; otherwise each stored row is overwritten from its own grid. Figures are
' read from column 1, rows 1 to 6, and any failure is shown in a message box rather than thrown.
Imports System.Data.SqlServerCe
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Command
Imports System.Data.Linq
Imports C1.Win.C1Report
Imports C1.Win.C1List
Imports C1.C1Pdf
Partial Class PR_Employee
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' The id arrives as text and is converted with CType to Long for new rows, so text that is not
    ''' a whole number throws and ends in the error message at the bottom.
    ''' </summary>
    Private Sub UpdateEmployeeVacationAndSickInfo(id As String)
        ' Declared As Object so it can hold first the query's list and then single new records;
        ' its members are resolved late, at run time.
        Dim rs As Object
        Try
            ' Every change below is tracked by this context and reaches the database only when
            ' SubmitChanges runs.
            Dim db As New MyDatabaseContext(g_strConnectionString)
            rs = Nothing
            ' ToList runs the query at once, so rs holds the rows already stored for this
            ' employee.
            rs = (From D In db.PR_VacationAndSick Where (D.EmpID.Equals(id))).ToList
            ' No rows means a first save, so both rows are created. Any count above zero goes to
            ' the update branch, which changes only rows that exist and never adds a missing one.
            If rs.Count = 0 Then
                Dim record_VacationAndSick As PR_VacationAndSick
                record_VacationAndSick = New PR_VacationAndSick
                With record_VacationAndSick
                    .EmpID = CType(id, Long)
                    ' The update branch uses this same flag to choose between C1FlexGrid5 and
                    ' C1FlexGrid6.
                    .VacationTime = True
                End With
                ' rs now points at the new record, so the With block sets fields on the same
                ' object that is later passed to InsertOnSubmit.
                rs = record_VacationAndSick
                With rs
                    ' Each figure comes from column 1 of a grid row: a Nothing cell or empty text
                    ' gives 0, and any other text is passed to ConvertHoursToMinutes. For example,
                    ' a blank row 1 stores 0 in Value1.
                    If IsNothing(Me.C1FlexGrid5(1, 1)) = True Then
                        .Value1 = 0
                    Else
                        .Value1 = IIf(Me.C1FlexGrid5(1, 1).ToString.Length > 0, ConvertHoursToMinutes(Me.C1FlexGrid5(1, 1).ToString), 0)
                        If Me.C1FlexGrid5(1, 1).ToString.Length > 0 Then
                            .Value1 = ConvertHoursToMinutes(Me.C1FlexGrid5(1, 1).ToString)
                        Else
                            .Value1 = 0
                        End If
                    End If

                    If IsNothing(Me.C1FlexGrid5(2, 1)) = True Then
                        .Value2 = 0
                    ElseIf Me.C1FlexGrid5(2, 1).ToString.Length > 0 Then
                        .Value2 = ConvertHoursToMinutes(Me.C1FlexGrid5(2, 1).ToString)
                    Else
                        .Value2 = 0
                    End If

                    ' The combo box decides which rows after the first two are read: index 0 reads
                    ' rows 3 to 5, index 1 reads rows 3 to 6, and index 2 or above reads none of
                    ' them. With nothing selected the index is -1, which is also below 2. Fields
                    ' not read keep whatever the new object starts with.
                    If ComboBox19.SelectedIndex < 2 Then
                        If IsNothing(Me.C1FlexGrid5(3, 1)) = True Then
                            .Value3 = 0
                        ElseIf Me.C1FlexGrid5(3, 1).ToString.Length > 0 Then
                            .Value3 = ConvertHoursToMinutes(Me.C1FlexGrid5(3, 1).ToString)
                        Else
                            .Value3 = 0
                        End If
                        If IsNothing(Me.C1FlexGrid5(4, 1)) = True Then
                            .Value4 = 0
                        ElseIf Me.C1FlexGrid5(4, 1).ToString.Length > 0 Then
                            .Value4 = ConvertHoursToMinutes(Me.C1FlexGrid5(4, 1).ToString)
                        Else
                            .Value4 = 0
                        End If
                        If IsNothing(Me.C1FlexGrid5(5, 1)) = True Then
                            .Value5 = 0
                        ElseIf Me.C1FlexGrid5(5, 1).ToString.Length > 0 Then
                            .Value5 = ConvertHoursToMinutes(Me.C1FlexGrid5(5, 1).ToString)
                        Else
                            .Value5 = 0
                        End If
                    End If
                    ' Row 6 is read only at index 1, so index 0 fills Value1 to Value5 and leaves
                    ' Value6 untouched.
                    If ComboBox19.SelectedIndex = 1 Then
                        If IsNothing(Me.C1FlexGrid5(6, 1)) = True Then
                            .Value6 = 0
                        ElseIf Me.C1FlexGrid5(6, 1).ToString.Length > 0 Then
                            .Value6 = ConvertHoursToMinutes(Me.C1FlexGrid5(6, 1).ToString)
                        Else
                            .Value6 = 0
                        End If
                    End If
                    ' Value7 is set only when the row is created; the update branch never changes
                    ' it.
                    .Value7 = 0

                    ' Each row keeps its grid's figures in Value1 to Value6 (rows 1 to 6) and its
                    ' check box (CheckBox28 here, CheckBox32 on the sick row) in AllowedAccrue.
                    .AllowedAccrue = IIf(CheckBox28.Checked, True, False)
                    ' Only inserts stamp CreateDate; updates stamp ChangedDate instead.
                    .CreateDate = Now
                End With
                ' This only queues the vacation row; nothing is written until SubmitChanges runs
                ' after the sick row is queued too.
                db.PR_VacationAndSick.InsertOnSubmit(record_VacationAndSick)

                ' |||||||||||||||||||||sick time |||||||||||||||||||||||||||||||||
                record_VacationAndSick = New PR_VacationAndSick
                ' A fresh object is needed here, because changing the vacation object would alter
                ' the record already queued for insert.
                record_VacationAndSick.EmpID = CType(id, Long)
                record_VacationAndSick.VacationTime = False
                rs = record_VacationAndSick
                With rs
                    ' On the sick row, SelectedYear holds the current year when CheckBox29 is
                    ' checked, and 0 otherwise.
                    .SelectedYear = IIf(CheckBox29.Checked, Now.Year, 0)

                    If IsNothing(Me.C1FlexGrid6(1, 1)) = True Then
                        .Value1 = 0
                    ElseIf Me.C1FlexGrid6(1, 1).ToString.Length > 0 Then
                        .Value1 = ConvertHoursToMinutes(Me.C1FlexGrid6(1, 1).ToString)
                    Else
                        .Value1 = 0
                    End If

                    If IsNothing(Me.C1FlexGrid6(2, 1)) = True Then
                        .Value2 = 0
                    ElseIf Me.C1FlexGrid6(2, 1).ToString.Length > 0 Then
                        .Value2 = ConvertHoursToMinutes(Me.C1FlexGrid6(2, 1).ToString)
                    Else
                        .Value2 = 0
                    End If

                    ' The same rule applies, driven by ComboBox18: index 0 reads rows 3 to 5,
                    ' index 1 also reads row 6, and index 2 or above reads only rows 1 and 2.
                    If ComboBox18.SelectedIndex < 2 Then
                        If IsNothing(Me.C1FlexGrid6(3, 1)) = True Then
                            .Value3 = 0
                        ElseIf Me.C1FlexGrid6(3, 1).ToString.Length > 0 Then
                            .Value3 = ConvertHoursToMinutes(Me.C1FlexGrid6(3, 1).ToString)
                        Else
                            .Value3 = 0
                        End If
                        If IsNothing(Me.C1FlexGrid6(4, 1)) = True Then
                            .Value4 = 0
                        ElseIf Me.C1FlexGrid6(4, 1).ToString.Length > 0 Then
                            .Value4 = ConvertHoursToMinutes(Me.C1FlexGrid6(4, 1).ToString)
                        Else
                            .Value4 = 0
                        End If
                        If IsNothing(Me.C1FlexGrid6(5, 1)) = True Then
                            .Value5 = 0
                        ElseIf Me.C1FlexGrid6(5, 1).ToString.Length > 0 Then
                            .Value5 = ConvertHoursToMinutes(Me.C1FlexGrid6(5, 1).ToString)
                        Else
                            .Value5 = 0
                        End If
                    End If
                    If ComboBox18.SelectedIndex = 1 Then
                        If IsNothing(Me.C1FlexGrid6(6, 1)) = True Then
                            .Value6 = 0
                        ElseIf Me.C1FlexGrid6(6, 1).ToString.Length > 0 Then
                            .Value6 = ConvertHoursToMinutes(Me.C1FlexGrid6(6, 1).ToString)
                        Else
                            .Value6 = 0
                        End If
                    End If
                    .Value7 = 0

                    .AllowedAccrue = IIf(CheckBox32.Checked, True, False)
                    .CreateDate = Now
                End With
                db.PR_VacationAndSick.InsertOnSubmit(record_VacationAndSick)
                ' One SubmitChanges call writes both queued rows, and if it throws, the catch
                ' below shows the message.
                db.SubmitChanges()

            Else
                ' Each stored row is updated in place from the grid that matches its VacationTime
                ' flag.
                For Each record In rs
                    If record.VacationTime Then
                        record.AllowedAccrue = IIf(CheckBox28.Checked, True, False)
                        If IsNothing(Me.C1FlexGrid5(1, 1)) = True Then
                            record.Value1 = 0
                        Else
                            record.Value1 = IIf(Me.C1FlexGrid5(1, 1).ToString.Length > 0, ConvertHoursToMinutes(Me.C1FlexGrid5(1, 1).ToString), 0)
                            If Me.C1FlexGrid5(1, 1).ToString.Length > 0 Then
                                record.Value1 = ConvertHoursToMinutes(Me.C1FlexGrid5(1, 1).ToString)
                            Else
                                record.Value1 = 0
                            End If
                        End If

                        If IsNothing(Me.C1FlexGrid5(2, 1)) = True Then
                            record.Value2 = 0
                        ElseIf Me.C1FlexGrid5(2, 1).ToString.Length > 0 Then
                            record.Value2 = ConvertHoursToMinutes(Me.C1FlexGrid5(2, 1).ToString)
                        Else
                            record.Value2 = 0
                        End If

                        ' Unlike insert, values skipped here keep what was stored before. With
                        ' ComboBox19 at index 2, Value3 to Value6 stay as last saved, and at index
                        ' 0 Value6 does.
                        If ComboBox19.SelectedIndex < 2 Then
                            If IsNothing(Me.C1FlexGrid5(3, 1)) = True Then
                                record.Value3 = 0
                            ElseIf Me.C1FlexGrid5(3, 1).ToString.Length > 0 Then
                                record.Value3 = ConvertHoursToMinutes(Me.C1FlexGrid5(3, 1).ToString)
                            Else
                                record.Value3 = 0
                            End If
                            If IsNothing(Me.C1FlexGrid5(4, 1)) = True Then
                                record.Value4 = 0
                            ElseIf Me.C1FlexGrid5(4, 1).ToString.Length > 0 Then
                                record.Value4 = ConvertHoursToMinutes(Me.C1FlexGrid5(4, 1).ToString)
                            Else
                                record.Value4 = 0
                            End If
                            If IsNothing(Me.C1FlexGrid5(5, 1)) = True Then
                                record.Value5 = 0
                            ElseIf Me.C1FlexGrid5(5, 1).ToString.Length > 0 Then
                                record.Value5 = ConvertHoursToMinutes(Me.C1FlexGrid5(5, 1).ToString)
                            Else
                                record.Value5 = 0
                            End If
                        End If
                        If ComboBox19.SelectedIndex = 1 Then
                            If IsNothing(Me.C1FlexGrid5(6, 1)) = True Then
                                record.Value6 = 0
                            ElseIf Me.C1FlexGrid5(6, 1).ToString.Length > 0 Then
                                record.Value6 = ConvertHoursToMinutes(Me.C1FlexGrid5(6, 1).ToString)
                            Else
                                record.Value6 = 0
                            End If
                        End If

                    Else
                        ' The sick row takes CheckBox32 and C1FlexGrid6. SelectedYear, CreateDate
                        ' and Value7 are not touched here, so they keep the values set when the
                        ' row was created.
                        record.AllowedAccrue = IIf(CheckBox32.Checked, True, False)
                        If IsNothing(Me.C1FlexGrid6(1, 1)) = True Then
                            record.Value1 = 0
                        ElseIf Me.C1FlexGrid6(1, 1).ToString.Length > 0 Then
                            record.Value1 = ConvertHoursToMinutes(Me.C1FlexGrid6(1, 1).ToString)
                        Else
                            record.Value1 = 0
                        End If

                        If IsNothing(Me.C1FlexGrid6(2, 1)) = True Then
                            record.Value2 = 0
                        ElseIf Me.C1FlexGrid6(2, 1).ToString.Length > 0 Then
                            record.Value2 = ConvertHoursToMinutes(Me.C1FlexGrid6(2, 1).ToString)
                        Else
                            record.Value2 = 0
                        End If

                        ' ComboBox18 limits rows 3 to 6 here as ComboBox19 does for vacation, and
                        ' skipped values keep their stored figures.
                        If ComboBox18.SelectedIndex < 2 Then
                            If IsNothing(Me.C1FlexGrid6(3, 1)) = True Then
                                record.Value3 = 0
                            ElseIf Me.C1FlexGrid6(3, 1).ToString.Length > 0 Then
                                record.Value3 = ConvertHoursToMinutes(Me.C1FlexGrid6(3, 1).ToString)
                            Else
                                record.Value3 = 0
                            End If
                            If IsNothing(Me.C1FlexGrid6(4, 1)) = True Then
                                record.Value4 = 0
                            ElseIf Me.C1FlexGrid6(4, 1).ToString.Length > 0 Then
                                record.Value4 = ConvertHoursToMinutes(Me.C1FlexGrid6(4, 1).ToString)
                            Else
                                record.Value4 = 0
                            End If
                            If IsNothing(Me.C1FlexGrid6(5, 1)) = True Then
                                record.Value5 = 0
                            ElseIf Me.C1FlexGrid6(5, 1).ToString.Length > 0 Then
                                record.Value5 = ConvertHoursToMinutes(Me.C1FlexGrid6(5, 1).ToString)
                            Else
                                record.Value5 = 0
                            End If
                        End If
                        If ComboBox18.SelectedIndex = 1 Then
                            If IsNothing(Me.C1FlexGrid6(6, 1)) = True Then
                                record.Value6 = 0
                            ElseIf Me.C1FlexGrid6(6, 1).ToString.Length > 0 Then
                                record.Value6 = ConvertHoursToMinutes(Me.C1FlexGrid6(6, 1).ToString)
                            Else
                                record.Value6 = 0
                            End If
                        End If
                    End If
                    ' Every existing row gets this stamp, whichever flag it has.
                    record.ChangedDate = Now

                    ' Each record is submitted in its own pass, so if a later record fails, rows
                    ' submitted in earlier passes stay saved.
                    db.SubmitChanges()
                Next

            End If

        Catch ex As System.Exception
            ' Any failure ends here, whether it comes from the id conversion, the query, a grid
            ' read or the submit. The message is shown with g_MSGText as its title, and the method
            ' returns without rethrowing.
            MsgBox("Error On Update Vacation  =" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Exit Sub
        End Try


    End Sub

End Class
