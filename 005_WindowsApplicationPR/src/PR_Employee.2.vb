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
    ''' Each employee has two rows in PR_VacationAndSick. VacationTime True holds the vacation
    ''' figures and False holds the sick figures. Any exception, including a non-numeric id, is only
    ''' shown in a message box and never reaches the caller.
    ''' </summary>
    Private Sub UpdateEmployeeVacationAndSickInfo(id As String)
        Dim rs As Object
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            rs = Nothing
            ' rs is declared as Object, so Count, the loop and the property settings below are
            ' late-bound and resolved at run time.
            rs = (From D In db.PR_VacationAndSick Where (D.EmpID.Equals(id))).ToList
            ' Both rows are created only when none exist. If just one row is found, the update
            ' branch refreshes that row and no second row is added.
            If rs.Count = 0 Then
                Dim record_VacationAndSick As PR_VacationAndSick
                record_VacationAndSick = New PR_VacationAndSick
                With record_VacationAndSick
                    .EmpID = CType(id, Long)
                    .VacationTime = True
                End With
                rs = record_VacationAndSick
                With rs
                    ' A cell that is Nothing or has empty text counts as 0 for every figure read
                    ' from the grids. The figures sit in column 1, and the row number picks the
                    ' item.
                    If IsNothing(Me.C1FlexGrid5(1, 1)) = True Then
                        .VacationTotal_Last = 0
                    Else
                        ' IIf evaluates both branches, so ConvertHoursToMinutes is called on the
                        ' cell text even when it is empty. It must accept an empty string without
                        ' failing.
                        .VacationTotal_Last = IIf(Me.C1FlexGrid5(1, 1).ToString.Length > 0, ConvertHoursToMinutes(Me.C1FlexGrid5(1, 1).ToString), 0)
                        If Me.C1FlexGrid5(1, 1).ToString.Length > 0 Then
                            .VacationTotal_Hours = ConvertHoursToMinutes(Me.C1FlexGrid5(1, 1).ToString)
                        Else
                            .VacationTotal_Hours = 0
                        End If
                    End If

                    If IsNothing(Me.C1FlexGrid5(2, 1)) = True Then
                        .VacationUsed_Last = 0
                    ElseIf Me.C1FlexGrid5(2, 1).ToString.Length > 0 Then
                        .VacationUsed_Last = ConvertHoursToMinutes(Me.C1FlexGrid5(2, 1).ToString)
                    Else
                        .VacationUsed_Last = 0
                    End If

                    ' ComboBox19 decides which months are written. Index 0 writes May to July,
                    ' index 1 writes May to July and Dec, and 2 or more writes none of them. An
                    ' index of -1 also passes this test.
                    If ComboBox19.SelectedIndex < 2 Then
                        If IsNothing(Me.C1FlexGrid5(3, 1)) = True Then
                            .VacationUsed_May = 0
                        ElseIf Me.C1FlexGrid5(3, 1).ToString.Length > 0 Then
                            .VacationUsed_May = ConvertHoursToMinutes(Me.C1FlexGrid5(3, 1).ToString)
                        Else
                            .VacationUsed_May = 0
                        End If
                        If IsNothing(Me.C1FlexGrid5(4, 1)) = True Then
                            .VacationUsed_June = 0
                        ElseIf Me.C1FlexGrid5(4, 1).ToString.Length > 0 Then
                            .VacationUsed_June = ConvertHoursToMinutes(Me.C1FlexGrid5(4, 1).ToString)
                        Else
                            .VacationUsed_June = 0
                        End If
                        If IsNothing(Me.C1FlexGrid5(5, 1)) = True Then
                            .VacationUsed_July = 0
                        ElseIf Me.C1FlexGrid5(5, 1).ToString.Length > 0 Then
                            .VacationUsed_July = ConvertHoursToMinutes(Me.C1FlexGrid5(5, 1).ToString)
                        Else
                            .VacationUsed_July = 0
                        End If
                    End If
                    ' Only index 1 writes Dec. For other indexes a new row keeps the entity's
                    ' default there.
                    If ComboBox19.SelectedIndex = 1 Then
                        If IsNothing(Me.C1FlexGrid5(6, 1)) = True Then
                            .VacationUsed_Dec = 0
                        ElseIf Me.C1FlexGrid5(6, 1).ToString.Length > 0 Then
                            .VacationUsed_Dec = ConvertHoursToMinutes(Me.C1FlexGrid5(6, 1).ToString)
                        Else
                            .VacationUsed_Dec = 0
                        End If
                    End If
                    .SickTotal_Last = 0

                    ' On the vacation row, SickUsed_May stores the CheckBox28 state instead of an
                    ' hour figure. The sick row stores CheckBox32 in VacationUsed_May the same
                    ' way, so readers must use VacationTime to tell what a field means.
                    .SickUsed_May = IIf(CheckBox28.Checked, True, False)
                    .DateSaved = Now
                End With
                db.PR_VacationAndSick.InsertOnSubmit(record_VacationAndSick)

                ' |||||||||||||||||||||sick time |||||||||||||||||||||||||||||||||
                record_VacationAndSick = New PR_VacationAndSick
                record_VacationAndSick.EmpID = CType(id, Long)
                record_VacationAndSick.VacationTime = False
                rs = record_VacationAndSick
                With rs
                    ' On the sick row, VacationTotal_Last holds the current year when CheckBox29
                    ' is checked, and 0 otherwise.
                    .VacationTotal_Last = IIf(CheckBox29.Checked, Now.Year, 0)

                    If IsNothing(Me.C1FlexGrid6(1, 1)) = True Then
                        .SickTotal_Hours = 0
                    ElseIf Me.C1FlexGrid6(1, 1).ToString.Length > 0 Then
                        .SickTotal_Hours = ConvertHoursToMinutes(Me.C1FlexGrid6(1, 1).ToString)
                    Else
                        .SickTotal_Hours = 0
                    End If

                    If IsNothing(Me.C1FlexGrid6(2, 1)) = True Then
                        .SickUsed_Last = 0
                    ElseIf Me.C1FlexGrid6(2, 1).ToString.Length > 0 Then
                        .SickUsed_Last = ConvertHoursToMinutes(Me.C1FlexGrid6(2, 1).ToString)
                    Else
                        .SickUsed_Last = 0
                    End If

                    ' ComboBox18 selects the sick months by the same index rule that ComboBox19
                    ' applies to vacation.
                    If ComboBox18.SelectedIndex < 2 Then
                        If IsNothing(Me.C1FlexGrid6(3, 1)) = True Then
                            .SickUsed_May = 0
                        ElseIf Me.C1FlexGrid6(3, 1).ToString.Length > 0 Then
                            .SickUsed_May = ConvertHoursToMinutes(Me.C1FlexGrid6(3, 1).ToString)
                        Else
                            .SickUsed_May = 0
                        End If
                        If IsNothing(Me.C1FlexGrid6(4, 1)) = True Then
                            .SickUsed_June = 0
                        ElseIf Me.C1FlexGrid6(4, 1).ToString.Length > 0 Then
                            .SickUsed_June = ConvertHoursToMinutes(Me.C1FlexGrid6(4, 1).ToString)
                        Else
                            .SickUsed_June = 0
                        End If
                        If IsNothing(Me.C1FlexGrid6(5, 1)) = True Then
                            .SickUsed_July = 0
                        ElseIf Me.C1FlexGrid6(5, 1).ToString.Length > 0 Then
                            .SickUsed_July = ConvertHoursToMinutes(Me.C1FlexGrid6(5, 1).ToString)
                        Else
                            .SickUsed_July = 0
                        End If
                    End If
                    If ComboBox18.SelectedIndex = 1 Then
                        If IsNothing(Me.C1FlexGrid6(6, 1)) = True Then
                            .SickUsed_Dec = 0
                        ElseIf Me.C1FlexGrid6(6, 1).ToString.Length > 0 Then
                            .SickUsed_Dec = ConvertHoursToMinutes(Me.C1FlexGrid6(6, 1).ToString)
                        Else
                            .SickUsed_Dec = 0
                        End If
                    End If
                    .VacationTotal_Hours = 0

                    .VacationUsed_May = IIf(CheckBox32.Checked, True, False)
                    .DateSaved = Now
                End With
                db.PR_VacationAndSick.InsertOnSubmit(record_VacationAndSick)
                ' A single SubmitChanges sends both inserts together, so a failure leaves neither
                ' row saved.
                db.SubmitChanges()

            Else
                For Each record In rs
                    ' The update branch repeats the insert rules field by field. A change to one
                    ' path has to be made in the other as well.
                    If record.VacationTime Then
                        record.SickUsed_May = IIf(CheckBox28.Checked, True, False)
                        If IsNothing(Me.C1FlexGrid5(1, 1)) = True Then
                            record.VacationTotal_Last = 0
                        Else
                            record.VacationTotal_Last = IIf(Me.C1FlexGrid5(1, 1).ToString.Length > 0, ConvertHoursToMinutes(Me.C1FlexGrid5(1, 1).ToString), 0)
                            If Me.C1FlexGrid5(1, 1).ToString.Length > 0 Then
                                record.VacationTotal_Hours = ConvertHoursToMinutes(Me.C1FlexGrid5(1, 1).ToString)
                            Else
                                record.VacationTotal_Hours = 0
                            End If
                        End If

                        If IsNothing(Me.C1FlexGrid5(2, 1)) = True Then
                            record.VacationUsed_Last = 0
                        ElseIf Me.C1FlexGrid5(2, 1).ToString.Length > 0 Then
                            record.VacationUsed_Last = ConvertHoursToMinutes(Me.C1FlexGrid5(2, 1).ToString)
                        Else
                            record.VacationUsed_Last = 0
                        End If

                        ' Months outside the selected range are not assigned here, so they keep
                        ' the values already stored.
                        If ComboBox19.SelectedIndex < 2 Then
                            If IsNothing(Me.C1FlexGrid5(3, 1)) = True Then
                                record.VacationUsed_May = 0
                            ElseIf Me.C1FlexGrid5(3, 1).ToString.Length > 0 Then
                                record.VacationUsed_May = ConvertHoursToMinutes(Me.C1FlexGrid5(3, 1).ToString)
                            Else
                                record.VacationUsed_May = 0
                            End If
                            If IsNothing(Me.C1FlexGrid5(4, 1)) = True Then
                                record.VacationUsed_June = 0
                            ElseIf Me.C1FlexGrid5(4, 1).ToString.Length > 0 Then
                                record.VacationUsed_June = ConvertHoursToMinutes(Me.C1FlexGrid5(4, 1).ToString)
                            Else
                                record.VacationUsed_June = 0
                            End If
                            If IsNothing(Me.C1FlexGrid5(5, 1)) = True Then
                                record.VacationUsed_July = 0
                            ElseIf Me.C1FlexGrid5(5, 1).ToString.Length > 0 Then
                                record.VacationUsed_July = ConvertHoursToMinutes(Me.C1FlexGrid5(5, 1).ToString)
                            Else
                                record.VacationUsed_July = 0
                            End If
                        End If
                        If ComboBox19.SelectedIndex = 1 Then
                            If IsNothing(Me.C1FlexGrid5(6, 1)) = True Then
                                record.VacationUsed_Dec = 0
                            ElseIf Me.C1FlexGrid5(6, 1).ToString.Length > 0 Then
                                record.VacationUsed_Dec = ConvertHoursToMinutes(Me.C1FlexGrid5(6, 1).ToString)
                            Else
                                record.VacationUsed_Dec = 0
                            End If
                        End If

                    Else
                        record.VacationUsed_May = IIf(CheckBox32.Checked, True, False)
                        If IsNothing(Me.C1FlexGrid6(1, 1)) = True Then
                            record.SickTotal_Hours = 0
                        ElseIf Me.C1FlexGrid6(1, 1).ToString.Length > 0 Then
                            record.SickTotal_Hours = ConvertHoursToMinutes(Me.C1FlexGrid6(1, 1).ToString)
                        Else
                            record.SickTotal_Hours = 0
                        End If

                        If IsNothing(Me.C1FlexGrid6(2, 1)) = True Then
                            record.SickUsed_Last = 0
                        ElseIf Me.C1FlexGrid6(2, 1).ToString.Length > 0 Then
                            record.SickUsed_Last = ConvertHoursToMinutes(Me.C1FlexGrid6(2, 1).ToString)
                        Else
                            record.SickUsed_Last = 0
                        End If

                        If ComboBox18.SelectedIndex < 2 Then
                            If IsNothing(Me.C1FlexGrid6(3, 1)) = True Then
                                record.SickUsed_May = 0
                            ElseIf Me.C1FlexGrid6(3, 1).ToString.Length > 0 Then
                                record.SickUsed_May = ConvertHoursToMinutes(Me.C1FlexGrid6(3, 1).ToString)
                            Else
                                record.SickUsed_May = 0
                            End If
                            If IsNothing(Me.C1FlexGrid6(4, 1)) = True Then
                                record.SickUsed_June = 0
                            ElseIf Me.C1FlexGrid6(4, 1).ToString.Length > 0 Then
                                record.SickUsed_June = ConvertHoursToMinutes(Me.C1FlexGrid6(4, 1).ToString)
                            Else
                                record.SickUsed_June = 0
                            End If
                            If IsNothing(Me.C1FlexGrid6(5, 1)) = True Then
                                record.SickUsed_July = 0
                            ElseIf Me.C1FlexGrid6(5, 1).ToString.Length > 0 Then
                                record.SickUsed_July = ConvertHoursToMinutes(Me.C1FlexGrid6(5, 1).ToString)
                            Else
                                record.SickUsed_July = 0
                            End If
                        End If
                        If ComboBox18.SelectedIndex = 1 Then
                            If IsNothing(Me.C1FlexGrid6(6, 1)) = True Then
                                record.SickUsed_Dec = 0
                            ElseIf Me.C1FlexGrid6(6, 1).ToString.Length > 0 Then
                                record.SickUsed_Dec = ConvertHoursToMinutes(Me.C1FlexGrid6(6, 1).ToString)
                            Else
                                record.SickUsed_Dec = 0
                            End If
                        End If
                    End If
                    record.DateSaved = Now

                    ' Submitting inside the loop saves each row on its own. An error on the second
                    ' row leaves the first one already written.
                    db.SubmitChanges()
                Next

            End If

        Catch ex As System.Exception
            MsgBox("Error On Update Vacation  =" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Exit Sub
        End Try


    End Sub

End Class
