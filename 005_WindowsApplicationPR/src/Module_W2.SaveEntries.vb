' Turns a list of per-employee W-2 figures for one year into new PR_W2Information rows and writes
' them in one batch. SaveEntires_W2 reads the year's employer social security tax limit once. It
' then builds a record for each list item: it caps and splits the social security amounts against
' that limit, copies the other amounts and codes, and resolves a second state and locality by ID
' from rows already in PR_W2Information. All records are queued on one MyDatabaseContext, and
' DeletePrevEntires_W2 runs after queueing and before SubmitChanges, so none of the new rows is
' written if an earlier step throws. Errors are shown in a message box and not passed to the
' caller.
Imports System.Data.SqlServerCe
Imports C1.Win.C1FlexGrid
Imports System.Math


Partial Module Module_W2
    ''' <summary>
    ''' Each item of alEmployeesW2Info is read by late binding, so it must expose every member named
    ''' below, or a runtime error lands in the Catch. strYear feeds both the tax-limit lookup and,
    ''' through Val, the numeric YearX. An empty list queues no rows but still calls
    ''' DeletePrevEntires_W2 and SubmitChanges.
    ''' </summary>
    Friend Sub SaveEntires_W2(ByVal strYear As String, ByVal alEmployeesW2Info As ArrayList)
        Try
            ' One context collects every insert, so the single SubmitChanges at the end commits
            ' them together.
            Dim dc As New MyDatabaseContext(g_strConnectionString)
            ' Declared as Object, so its properties are set by late binding; a fresh
            ' PR_W2Information instance is assigned on each pass.
            Dim r As Object = Nothing



            ' Read once before the loop; it caps the regular social security tax and is the total
            ' the regular and additional amounts are fitted into below.
            Dim decEmployerSSTaxLimit As Decimal = GetEmployerSocialSecurityTaxLimit(strYear)

            For i As Integer = 0 To alEmployeesW2Info.Count - 1
                Dim strFileds As String = PR_W2Information_strFields
                ' The whole table is read again on every pass, before any delete or submit, so the
                ' State2 and Local2 lookups see the rows that existed when the method started, not
                ' the ones queued here.
                Dim dtW2Info As DataTable = QueryDatabaseForTable("select " + strFileds + " from PR_W2Information", strFileds)
                Dim strRowFilter As String = String.Empty
                Dim drRows() As DataRow

                r = New PR_W2Information With {.CreateDate = Date.Today}
                r.EmployeeID = 0
                r.eid = alEmployeesW2Info(i).eid
                ' Val takes the leading number of the text, so a non-numeric year becomes 0 rather
                ' than raising an error.
                r.YearX = Val(strYear)

                ' Zero amounts are left unset on the record instead of being stored as 0, and
                ' nonzero ones are stored as text rounded to two decimals by FormatNumber; most
                ' amounts below follow this pattern.
                If alEmployeesW2Info(i).Federal_Tax <> 0 Then r.Federal_Tax = FormatNumber(alEmployeesW2Info(i).Federal_Tax, 2)
                If alEmployeesW2Info(i).Medicare_Tax <> 0 Then r.Medicare_Tax = FormatNumber(alEmployeesW2Info(i).Medicare_Tax, 2)
                ' The regular amount is capped at the limit: with a limit of 1000 and SS_Tax 1200,
                ' r.SS_Tax becomes 1000.00.
                If alEmployeesW2Info(i).SS_Tax <> 0 Then
                    If decEmployerSSTaxLimit < alEmployeesW2Info(i).SS_Tax Then
                        r.SS_Tax = FormatNumber(decEmployerSSTaxLimit, 2)
                    Else
                        r.SS_Tax = FormatNumber(alEmployeesW2Info(i).SS_Tax, 2)
                    End If
                End If
                ' With an additional amount present, the regular and additional values are
                ' rebalanced against the same limit, depending on where the capped regular amount
                ' ended up.
                If alEmployeesW2Info(i).Add_SS_Tax <> 0 Then
                    ' Regular tax already sits at the limit, so the additional amount is carved
                    ' out of it. A limit of 1000, SS_Tax 1200 and Add_SS_Tax 300 gives SS_Tax
                    ' 700.00 and Additional_SS_Tax 300.00. An additional amount above the limit
                    ' moves the whole limit to Additional_SS_Tax and zeroes SS_Tax.
                    If decEmployerSSTaxLimit = r.SS_Tax Then
                        If decEmployerSSTaxLimit < alEmployeesW2Info(i).Add_SS_Tax Then
                            r.SS_Tax = 0
                            r.Additional_SS_Tax = FormatNumber(decEmployerSSTaxLimit, 2)
                        Else
                            r.SS_Tax = FormatNumber(decEmployerSSTaxLimit - alEmployeesW2Info(i).Add_SS_Tax, 2)
                            r.Additional_SS_Tax = FormatNumber(alEmployeesW2Info(i).Add_SS_Tax, 2)
                        End If
                    Else
                        ' When the regular tax compares equal to zero, each amount is capped at
                        ' the limit on its own rather than split.
                        If r.SS_Tax = 0 Then
                            If decEmployerSSTaxLimit < alEmployeesW2Info(i).SS_Tax Then
                                ' FormatNumber with -1 digits uses the default digit count from
                                ' regional settings, not the fixed two used elsewhere.
                                r.SS_Tax = FormatNumber(decEmployerSSTaxLimit, -1)
                            Else
                                r.SS_Tax = FormatNumber(alEmployeesW2Info(i).SS_Tax, 2)
                            End If
                            If decEmployerSSTaxLimit < alEmployeesW2Info(i).Add_SS_Tax Then
                                r.Additional_SS_Tax = FormatNumber(decEmployerSSTaxLimit, 2)
                            Else
                                r.Additional_SS_Tax = FormatNumber(alEmployeesW2Info(i).Add_SS_Tax, 2)
                            End If
                        Else
                            ' Regular tax here is nonzero but below the limit.
                            If decEmployerSSTaxLimit < alEmployeesW2Info(i).Add_SS_Tax Then
                                r.SS_Tax = 0
                                r.Additional_SS_Tax = FormatNumber(decEmployerSSTaxLimit, 2)
                            Else
                                ' SS_Tax is reduced only when the sum passes the limit. A limit of
                                ' 1000, SS_Tax 800 and Add_SS_Tax 300 gives 700.00 and 300.00.
                                ' With SS_Tax 600 the sum 900 fits, so SS_Tax stays 600.00.
                                If decEmployerSSTaxLimit < (alEmployeesW2Info(i).SS_Tax + alEmployeesW2Info(i).Add_SS_Tax) Then
                                    r.SS_Tax = FormatNumber(decEmployerSSTaxLimit - alEmployeesW2Info(i).Add_SS_Tax, 2)
                                    r.Additional_SS_Tax = FormatNumber(alEmployeesW2Info(i).Add_SS_Tax, 2)
                                Else
                                    r.Additional_SS_Tax = FormatNumber(alEmployeesW2Info(i).Add_SS_Tax, 2)
                                End If
                            End If
                        End If
                    End If
                End If

                If alEmployeesW2Info(i).Medicare_Wages <> 0 Then r.Medicare_Wages = FormatNumber(alEmployeesW2Info(i).Medicare_Wages, 2)
                If alEmployeesW2Info(i).SS_Wages <> 0 Then r.SS_Wages = FormatNumber(alEmployeesW2Info(i).SS_Wages, 2)
                If alEmployeesW2Info(i).Gross_PayX <> 0 Then r.Gross_Pay = FormatNumber(alEmployeesW2Info(i).Gross_PayX, 2)
                If alEmployeesW2Info(i).SS_Tips <> 0 Then r.SS_Tips = FormatNumber(alEmployeesW2Info(i).SS_Tips, 2)
                If alEmployeesW2Info(i).Uncollected_Tax <> 0 Then r.Uncollected_Tax = FormatNumber(alEmployeesW2Info(i).Uncollected_Tax, 2)

                ' Stored as text only when present and non-empty.
                If Not IsNothing(alEmployeesW2Info(i).Nonqualified_Plans) Then
                    If alEmployeesW2Info(i).Nonqualified_Plans.ToString.Length > 0 Then
                        r.Nonqualified_Plans = alEmployeesW2Info(i).Nonqualified_Plans.ToString
                    End If
                End If

                ' For this item and the next three, the code text is stored only alongside a
                ' nonzero amount, and a Nothing code is saved as an empty string, so the amount is
                ' still kept.
                If Not IsNothing(alEmployeesW2Info(i).Nonqualified_Plans_Info) Then
                    If alEmployeesW2Info(i).Nonqualified_Plans_Info <> 0 Then
                        If Not IsNothing(alEmployeesW2Info(i).Nonqualified_Plans_str) Then
                            r.Nonqualified_Plans_Info_str = alEmployeesW2Info(i).Nonqualified_Plans_str.ToString
                        Else
                            r.Nonqualified_Plans_Info_str = ""
                        End If
                        r.Nonqualified_Plans_Info = FormatNumber(alEmployeesW2Info(i).Nonqualified_Plans_Info, 2)
                    End If
                End If
                If Not IsNothing(alEmployeesW2Info(i).Deferred_Compensation) Then
                    If alEmployeesW2Info(i).Deferred_Compensation <> 0 Then
                        If Not IsNothing(alEmployeesW2Info(i).Deferred_Compensation_str) Then
                            r.Deferred_Compensation_str = alEmployeesW2Info(i).Deferred_Compensation_str.ToString
                        Else
                            r.Deferred_Compensation_str = ""
                        End If
                        r.Deferred_Compensation = FormatNumber(alEmployeesW2Info(i).Deferred_Compensation, 2)
                    End If
                End If

                If Not IsNothing(alEmployeesW2Info(i).Dependent_Care) Then
                    If alEmployeesW2Info(i).Dependent_Care <> 0 Then
                        If Not IsNothing(alEmployeesW2Info(i).Dependent_Care_str) Then
                            r.Dependent_Care_str = alEmployeesW2Info(i).Dependent_Care_str.ToString
                        Else
                            r.Dependent_Care_str = ""
                        End If
                        r.Dependent_Care = FormatNumber(alEmployeesW2Info(i).Dependent_Care, 2)
                    End If
                End If

                If Not IsNothing(alEmployeesW2Info(i).Pension_Plan) Then
                    If alEmployeesW2Info(i).Pension_Plan <> 0 Then
                        If Not IsNothing(alEmployeesW2Info(i).Pension_Plan_str) Then
                            r.Pension_Plan_str = alEmployeesW2Info(i).Pension_Plan_str.ToString
                        Else
                            r.Pension_Plan_str = ""
                        End If
                        r.Pension_Plan = FormatNumber(alEmployeesW2Info(i).Pension_Plan, 2)
                    End If
                End If

                ' For these four items the code goes through GetStateSDIDescription, and the
                ' amount is saved only when a code is present. A nonzero amount with a Nothing
                ' code is skipped like one with an empty code.
                If Not IsNothing(alEmployeesW2Info(i).AllocatedTips) Then
                    If alEmployeesW2Info(i).AllocatedTips <> 0 Then
                        If Not IsNothing(alEmployeesW2Info(i).AllocatedTips_str) AndAlso alEmployeesW2Info(i).AllocatedTips_str.ToString.Length <> 0 Then
                            r.AllocatedTips_str = GetStateSDIDescription(alEmployeesW2Info(i).AllocatedTips_str.ToString)
                            r.AllocatedTips = FormatNumber(alEmployeesW2Info(i).AllocatedTips, 2)
                        End If
                    End If
                End If

                If Not IsNothing(alEmployeesW2Info(i).EmployerSponsoredHealthCoverage) Then
                    If alEmployeesW2Info(i).EmployerSponsoredHealthCoverage <> 0 Then
                        If Not IsNothing(alEmployeesW2Info(i).EmployerSponsoredHealthCoverage_str) AndAlso alEmployeesW2Info(i).EmployerSponsoredHealthCoverage_str.ToString.Length <> 0 Then
                            r.EmployerSponsoredHealthCoverage_str = GetStateSDIDescription(alEmployeesW2Info(i).EmployerSponsoredHealthCoverage_str.ToString)
                            r.EmployerSponsoredHealthCoverage = FormatNumber(alEmployeesW2Info(i).EmployerSponsoredHealthCoverage, 2)
                        End If
                    End If
                End If

                If Not IsNothing(alEmployeesW2Info(i).Distribution_Health_Savings) Then
                    If alEmployeesW2Info(i).Distribution_Health_Savings <> 0 Then
                        If Not IsNothing(alEmployeesW2Info(i).Distribution_Health_Savings_str) AndAlso alEmployeesW2Info(i).Distribution_Health_Savings_str.ToString.Length <> 0 Then
                            r.Distribution_Health_Savings_str = GetStateSDIDescription(alEmployeesW2Info(i).Distribution_Health_Savings_str.ToString)
                            r.Distribution_Health_Savings = FormatNumber(alEmployeesW2Info(i).Distribution_Health_Savings, 2)
                        End If
                    End If
                End If

                If Not IsNothing(alEmployeesW2Info(i).NonQualified_Deferred_Compensation) Then
                    If alEmployeesW2Info(i).NonQualified_Deferred_Compensation <> 0 Then
                        If Not IsNothing(alEmployeesW2Info(i).NonQualified_Deferred_Compensation_str) AndAlso alEmployeesW2Info(i).NonQualified_Deferred_Compensation_str.ToString.Length <> 0 Then
                            r.NonQualified_Deferred_Compensation_str = GetStateSDIDescription(alEmployeesW2Info(i).NonQualified_Deferred_Compensation_str.ToString)
                            r.NonQualified_Deferred_Compensation = FormatNumber(alEmployeesW2Info(i).NonQualified_Deferred_Compensation, 2)
                        End If
                    End If
                End If

                ' Name fields are copied as given, with no Nothing checks.
                r.Last_Name = alEmployeesW2Info(i).Last_Name
                r.First_Name = alEmployeesW2Info(i).First_Name
                r.MI = alEmployeesW2Info(i).MI

                ' State wages and state tax are saved only when a state ID number is present, even
                ' if the amounts are nonzero.
                If Not IsNothing(alEmployeesW2Info(i).State_Empl_State_Id_No) Then
                    r.State_Empl_State_Id_No = alEmployeesW2Info(i).State_Empl_State_Id_No.ToString

                    If alEmployeesW2Info(i).State_Wages_tips_Etc <> 0 Then
                        r.State_Wages_tips_Etc = FormatNumber(alEmployeesW2Info(i).State_Wages_tips_Etc, 2)
                    End If

                    If alEmployeesW2Info(i).State_Income_Tax <> 0 Then
                        r.State_Income_Tax = FormatNumber(alEmployeesW2Info(i).State_Income_Tax, 2)
                    End If
                End If

                ' Local wages and local tax likewise depend on Locality_Name not being Nothing.
                If Not IsNothing(alEmployeesW2Info(i).Locality_Name) Then
                    r.Locality_Name = alEmployeesW2Info(i).Locality_Name.ToString

                    If alEmployeesW2Info(i).Local_Wages_tips_Etc <> 0 Then
                        r.Local_Wages_tips_Etc = FormatNumber(alEmployeesW2Info(i).Local_Wages_tips_Etc, 2)
                    End If

                    If alEmployeesW2Info(i).Local_Income_Tax <> 0 Then
                        r.Local_Income_Tax = FormatNumber(alEmployeesW2Info(i).Local_Income_Tax, 2)
                    End If
                End If

                If Not IsNothing(alEmployeesW2Info(i).State2_ID) Then
                    If alEmployeesW2Info(i).State2_ID <> 0 Then
                        ' State2_ID names an ID in PR_W2Information, and the State column of the
                        ' first matching row, upper-cased, becomes State2. No match, an empty
                        ' state or N/A leaves State2 and its amounts unset.
                        strRowFilter = "ID = " + alEmployeesW2Info(i).State2_ID.ToString
                        drRows = dtW2Info.Select(strRowFilter)
                        If drRows.Length > 0 Then
                            ' Both tests compare the upper-cased text, so a lower-case n/a is
                            ' skipped too; And evaluates both sides.
                            If Not (drRows(0)("State").ToString.ToUpper = "") And Not (drRows(0)("State").ToString.ToUpper = "N/A") Then
                                r.State2 = drRows(0)("State").ToString.ToUpper

                                If alEmployeesW2Info(i).State2_Wages_tips_Etc <> 0 Then
                                    r.State2_Wages_tips_Etc = FormatNumber(alEmployeesW2Info(i).State2_Wages_tips_Etc, 2)
                                End If

                                If alEmployeesW2Info(i).State2_Income_Tax <> 0 Then
                                    r.State2_Income_Tax = FormatNumber(alEmployeesW2Info(i).State2_Income_Tax, 2)
                                End If
                            End If
                        End If
                    End If
                End If

                If Not IsNothing(alEmployeesW2Info(i).Local2_ID) Then
                    If alEmployeesW2Info(i).Local2_ID <> 0 Then
                        ' Local2_ID is resolved the same way through the Locality column, giving
                        ' Locality2_Name and gating the second local amounts.
                        strRowFilter = "ID = " + alEmployeesW2Info(i).Local2_ID.ToString
                        drRows = dtW2Info.Select(strRowFilter)
                        If drRows.Length > 0 Then
                            If Not (drRows(0)("Locality").ToString.ToUpper = "") And Not (drRows(0)("Locality").ToString.ToUpper = "N/A") Then
                                r.Locality2_Name = drRows(0)("Locality").ToString.ToUpper

                                If alEmployeesW2Info(i).Local2_Wages_tips_Etc <> 0 Then
                                    r.Local2_Wages_tips_Etc = FormatNumber(alEmployeesW2Info(i).Local2_Wages_tips_Etc, 2)
                                End If

                                If alEmployeesW2Info(i).Local2_Income_Tax <> 0 Then
                                    r.Local2_Income_Tax = FormatNumber(alEmployeesW2Info(i).Local2_Income_Tax, 2)
                                End If
                            End If
                        End If
                    End If
                End If

                ' Address fields are copied as given, whatever the branches above decided.
                r.Address = alEmployeesW2Info(i).Address
                r.City = alEmployeesW2Info(i).City
                r.State = alEmployeesW2Info(i).State

                ' The record is only queued here; no row reaches the database until SubmitChanges.
                dc.PR_W2Information.InsertOnSubmit(r)
            Next
            ' This call comes after every row is queued and before the submit, so if it throws,
            ' SubmitChanges is skipped and the queued rows go unwritten.
            Call DeletePrevEntires_W2(strYear)

            ' Commits all queued inserts together.
            dc.SubmitChanges()
        Catch ex As Exception
            ' The error is shown and not rethrown, so the caller cannot tell a failed save from a
            ' successful one.
            MsgBox(ex.Message)
        Finally

        End Try
    End Sub

End Module
