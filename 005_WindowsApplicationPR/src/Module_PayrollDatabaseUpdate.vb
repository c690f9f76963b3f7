Imports System.Data.SqlServerCe

Module Module_PayrollDatabaseUpdate

    Friend Sub Update_Payroll_Tables()
        Dim dblCurrentVersionFromDB As Decimal = GetAmeVersion()
        ' Older stored versions run more steps, and every upgrading branch ends with
        ' Update_AmeVersion so the new version is written only after its schema steps have
        ' returned.
        Select Case dblCurrentVersionFromDB
            Case 3.3D
            Case 3.2D
                Update_W_2_Table()
                Update_AmeVersion()
            Case 3.1D
                UpdatePR_StateIDTable()
                Update_W_2_Table()
                Update_AmeVersion()
            Case Else
                ' This branch also runs when GetAmeVersion returns 0. If AccountNumber already
                ' exists the ALTER throws out of this sub, and the later steps and the version
                ' write do not run.
                UpdateAccountNumberInDirectDepositTable()
                UpdatePR_StateIDTable()
                Update_W_2_Table()
                Update_AmeVersion()
        End Select
    End Sub

    Friend Sub Update_W_2_Table()
        Dim strFieldList As String = "Id,W_2_FormYear,FirstName,LastName,MiddleInit,City,State,Zip,EictPayment,DefComp,StateWages,StateIncTax,StateAbbrev,StateCode,AdjStateWages,AdjStateIncTax,1Amount,2Amount,3Amount,4Amount,5Amount,6Amount,7Amount,8Amount,9Amount,10Amount,11Amount,12Amount,13Amount,14Amount,15Amount,16Amount,17Amount,18Amount,19Amount,20Amount,21Amount,AddressLine1,AddressLine2,AddressLine3,Box13,Other,CompanyAddress,CompanyCity,CompanyState,CompanyZip,Box13LocalCode,ReportTip,ReportAllocatedTip,ReportDependentCare,ReportNonDeferredComp,Box14Other1Code,Box14Other1Amount,Box14Other2Code,Box14Other2Amount,Box14Other3Code,Box14Other3Amount,Box14Other4Code,Box14Other4Amount,EmployeeID"

        ' The table's version is the number of columns it has, one row each here (none when
        ' the table is absent); the list above names the columns of the newest version.
        Dim dt_W_2 As DataTable = QueryDatabaseForTable("W_2", "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'W_2'")

        ' The ALTER adds 11 columns, so a 49-column table becomes 60, the length of strFieldList,
        ' and a later run does not match and does not add them twice.
        If dt_W_2.Rows.Count = 49 Then
            Using Gdb = New MyDatabaseContext(g_strConnectionString)

                Gdb.ExecuteCommand("ALTER TABLE W_2 ADD ReportAllocatedTip BIT, ReportDependentCare BIT, ReportNonDeferredComp BIT, Box14Other1Code nvarchar(255), Box14Other1Amount nvarchar(255), Box14Other2Code nvarchar(255), Box14Other2Amount nvarchar(255), Box14Other3Code nvarchar(255), Box14Other3Amount nvarchar(255), Box14Other4Code nvarchar(255), Box14Other4Amount nvarchar(255)")
                ' The new columns are NULL on existing rows; this fills them with false and empty
                ' strings.
                Gdb.ExecuteCommand("UPDATE W_2 SET ReportAllocatedTip = '0', ReportDependentCare = '0', ReportNonDeferredComp = '0', Box14Other1Code = '', Box14Other1Amount = '', Box14Other2Code = '', Box14Other2Amount = '', Box14Other3Code = '', Box14Other3Amount = '', Box14Other4Code = '', Box14Other4Amount = ''")

            End Using
        End If
    End Sub

    Friend Function GetAmeVersion() As Decimal
        ' Returns the AME Version form the Main_SystemInfo table.
        Dim dblAmeVersion As Decimal = 0
        Using Gdb = New MyDatabaseContext(g_strConnectionString)
        Gdb.ObjectTrackingEnabled = False
        Dim mysysinfo = (From mysysinfo1 In Gdb.Main_SystemInfo
        Where mysysinfo1.Id = 1
        Select mysysinfo1).FirstOrDefault
        If mysysinfo IsNot Nothing Then
            ' A numeric AmeVersion of zero is False here, so it stays 0 as when no row with Id 1
            ' exists. FormatNumber rounds to two places, e.g. 3.149 becomes 3.15.
            If mysysinfo.AmeVersion Then dblAmeVersion = FormatNumber(mysysinfo.AmeVersion, 2)
        End If
        End Using

        Return dblAmeVersion
    End Function

    Private Sub UpdateRegHoursInPR_PayInformationTable()
        Using Gdb = New MyDatabaseContext(g_strConnectionString)
            ' There is no check for an existing column; running this twice makes ExecuteCommand
            ' throw.
            Gdb.ExecuteCommand("ALTER TABLE PR_PayInformation ADD RegHours_Field_Pos INTEGER")
        End Using
    End Sub

    Private Sub UpdateOTHoursInPR_PayInformationTable()
        Using Gdb = New MyDatabaseContext(g_strConnectionString)
            Gdb.ExecuteCommand("ALTER TABLE PR_PayInformation ADD OTHours_Field_Pos INTEGER")
        End Using

    End Sub

    Private Sub UpdateDTHoursInPR_PayInformationTable()
        Using Gdb = New MyDatabaseContext(g_strConnectionString)
            Gdb.ExecuteCommand("ALTER TABLE PR_PayInformation ADD DTHours_Field_Pos INTEGER")
        End Using
    End Sub

    Private Sub UpdateABANumberInDirectDepositTable()
        Using Gdb = New MyDatabaseContext(g_strConnectionString)
            Gdb.ExecuteCommand("ALTER TABLE DirectDeposit ADD ABANumber nvarchar(255)")
        End Using
    End Sub

    Private Sub UpdateAccountNumberInDirectDepositTable()
        Using Gdb = New MyDatabaseContext(g_strConnectionString)
            Gdb.ExecuteCommand("ALTER TABLE DirectDeposit ADD AccountNumber nvarchar(255)")
        End Using
    End Sub


    Private Sub UpdatePR_StateIDTable()
        Using sqlCeConnection1 As New SqlCeConnection(g_strConnectionString)
            Try
                'Need to remove the '-' from the State.States column and change it to ' ' to later support the TX State Code
                sqlCeConnection1.Open()
                Dim strselectCmd As String = "UPDATE PR_StateInformation SET States = 'TX' WHERE States = 'TX-'"
                Using sqlCommand As New SqlCeCommand(strselectCmd, sqlCeConnection1)
                    sqlCommand.ExecuteNonQuery()
                    Console.WriteLine("Update of Table Completed.")
                End Using
            Catch ex As Exception
                ' Errors are written to the console and not rethrown, so the upgrade continues.
                Console.WriteLine("Error Changing Column Information: " + ex.Message)
            End Try
        End Using
    End Sub

    Private Sub Update_AmeVersion()
        Try
            Using Gdb = New MyDatabaseContext(g_strConnectionString)
                ' No WHERE clause, so every row of Main_SystemInfo is set, while GetAmeVersion
                ' reads only Id 1. Errors are swallowed; the stored version then stays old and the
                ' same steps run again next start.
                Gdb.ExecuteCommand("UPDATE Main_SystemInfo SET AmeVersion = " & g_NewVersion)
            End Using
        Catch ex As Exception

        End Try
    End Sub

    Friend Sub ResetAutoIncrementID(strTableName As String)
        Using Gdb = New MyDatabaseContext(g_strConnectionString)
            ' strTableName goes into the SQL text as given, so it must name a table with an Id
            ' identity column. The seed restarts at 1 with step 1.
            Gdb.ExecuteCommand("ALTER TABLE " & strTableName & " ALTER COLUMN Id IDENTITY (1,1)")
        End Using

    End Sub

    Friend Sub UpdateEmployeeTable()
        Dim strFieldsList As String = "Id,EmployeeFirstName,EmployeeLastName,EmployeeMiddleName,Title,Sex,SocSecNum,Active,Address1,Address2,City,State,Zip,Phone,EmployeeID,Reason,Birthdate,YearsWorked,MaritalStatus,Freeze,AverageDeductionMonth,AverageDeductionYear,OvertimeAdjustment,LongevityMonth,LongevityYear,LongevityOnly,LongevityMonthlyAmount,VacationPlan,SickLeavePlan,StandardHours,WorkSunHours,WorkMonHours,WorkTueHours,WorkWedHours,WorkThuHours,WorkFriHours,WorkSatHours,ResidencyCity,ResidencyState,WorkCity,WorkState,State_W_2_Code,PR_WorkerClass,EmployeeEmail,EmployeePager,EmergencyContactPerson,EmergencyContactPhone,Prefix,Suffix,ReportInGroupTermLife,sec125state,SecAlien,EicItem,OkToPay,ReportTips,UniformTips,ReportAllocatedTips,ReportDependentCare,Id_Int"
        ' The table's version is the number of columns it has, one row each here (none when
        ' the table is absent); the list above names the columns of the newest version.
        Dim dt_PR_EmployeePersonnel As DataTable = QueryDatabaseForTable("PR_EmployeePersonnel", "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'PR_EmployeePersonnel'")

        ' Each count adds only the columns still missing. Id_Int is filled from EmployeeID only in
        ' the 71, 72 and 73 branches; the 69 branch leaves it at 0.
        If dt_PR_EmployeePersonnel.Rows.Count = 69 Then
            'Need to add 2 columns in the table
            Using Gdb = New MyDatabaseContext(g_strConnectionString)
                Gdb.ExecuteCommand("ALTER TABLE PR_EmployeePersonnel ADD ReportDependentCare  BIT, Id_Int INTEGER")
                Gdb.ExecuteCommand("UPDATE PR_EmployeePersonnel SET ReportDependentCare = '0', Id_Int ='0'")
            End Using
        ElseIf dt_PR_EmployeePersonnel.Rows.Count = 70 Then
            Using Gdb = New MyDatabaseContext(g_strConnectionString)
                Gdb.ExecuteCommand("ALTER TABLE PR_EmployeePersonnel ADD Id_Int INTEGER")
            End Using
        ElseIf dt_PR_EmployeePersonnel.Rows.Count = 71 Then
            Using Gdb = New MyDatabaseContext(g_strConnectionString)
                If dt_PR_EmployeePersonnel.Select("COLUMN_NAME = 'ReportDependentCare'").Length = 0 Then Gdb.ExecuteCommand("ALTER TABLE PR_EmployeePersonnel ADD ReportDependentCare BIT")
                UpdateEmployeeTableWithIntegerID()
            End Using
        ElseIf dt_PR_EmployeePersonnel.Rows.Count = 72 Then
            Using Gdb = New MyDatabaseContext(g_strConnectionString)
                Gdb.ExecuteCommand("ALTER TABLE PR_EmployeePersonnel ADD ReportAllocatedTips BIT")
                Gdb.ExecuteCommand("UPDATE PR_EmployeePersonnel SET ReportAllocatedTips = '0'")
                UpdateEmployeeTableWithIntegerID()
            End Using
        ElseIf dt_PR_EmployeePersonnel.Rows.Count = 73 Then
            Using Gdb = New MyDatabaseContext(g_strConnectionString)
                Gdb.ExecuteCommand("UPDATE PR_EmployeePersonnel SET ReportAllocatedTips = 0 WHERE ReportAllocatedTips is NULL")
            End Using
            UpdateEmployeeTableWithIntegerID()
        End If
    End Sub

    ''' <summary>
    ''' Copies numeric EmployeeID text into Id_Int for every employee row.
    ''' </summary>
    Private Sub UpdateEmployeeTableWithIntegerID()
        Dim strQuery As String = "SELECT * FROM PR_EmployeePersonnel"
        Using Gdb As New MyDatabaseContext(g_strConnectionString)
            Dim lnIDInt As Integer
            Using sqlCommand As New SqlCeCommand(strQuery, Gdb.Connection)

                ' The connection is opened by hand here, so the Finally must close it.
                Gdb.Connection.Open()
                Try
                    Using reader As SqlCeDataReader = sqlCommand.ExecuteReader()

                        While reader.Read()
                            'Updating all EmployeeID from text to integer
                            If IsNumeric(reader("EmployeeID")) Then
                                lnIDInt = Int32.Parse(CStr(reader("EmployeeID")))
                                ' An EmployeeID of 0 is skipped, so that row keeps its existing
                                ' Id_Int.
                                If lnIDInt <> 0 Then
                                    ' Each row is written through a separate context while this
                                    ' reader is still open.
                                    UpdateIDInt(reader("Id"), lnIDInt)
                                End If
                            End If
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)

                Finally
                    Gdb.Connection.Close()
                End Try
            End Using
        End Using
    End Sub

    Friend Sub UpdateIDInt(EmployeeId As Long, IdInt As Integer)
        ' A database without the PR_EmployeePersonnel table keeps no Id_Int; the employee's save
        ' goes on without it.
        Try
            Using Gdb = New MyDatabaseContext(g_strConnectionString)
                ' Both values are numeric types, so they appear in the SQL as plain numbers.
                Gdb.ExecuteCommand("UPDATE PR_EmployeePersonnel SET Id_Int = " & IdInt & " WHERE Id = " & EmployeeId)
            End Using
        Catch ex As Exception

        End Try
    End Sub

    Friend Sub UpdatePayTypeTable()
        Dim strFieldsList As String = "Id,Ty_Pay_Item_Code,Ty_Pay_Item_Description, Ty_Deduction_Type, Osha_Hours, Regular_Hours, OT_Hours, DT_Hours, Tips, ManualHours,IsAccrued,ReportInGrid,AllocateTip,OvertimeRate,Hours_Grid_Pos,DTMultiplier,PayPeriodID,TypeId,UseInPayroll"
        ' The table's version is the number of columns it has, one row each here (none when
        ' the table is absent); the list above names the columns of the newest version.
        Dim dt_pay_Tytpe As DataTable = QueryDatabaseForTable("PayType", "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'PayType'")

        If dt_pay_Tytpe.Rows.Count = 19 Then
            Using Gdb = New MyDatabaseContext(g_strConnectionString)
                Gdb.ExecuteCommand("ALTER TABLE PayType ADD DTMultiplier float")
            End Using
        End If

    End Sub

    Friend Sub UpdatePreTaxDeductionTable()
        Dim strFieldsList As String = "Id,Ty_DeductionCode,Ty_DeductionCodeId,Ty_Deduction_Description,Employer_Match,TaxFedWH,TaxSSWH,TaxMedWH,TaxStWH,Active,Deduct125Flag,Deduct401Flag,Deduct125Explanation,Deduct401Explanation,Box14Description,Emp_SSMedsubject,Emp_SSsubject,Emp_Statesubject,Emp_Empr_Occ_Code,Empr_SSMedsubject,Empr_SSsubject, ObjectName"
        ' The table's version is the number of columns it has, one row each here (none when
        ' the table is absent); the list above names the columns of the newest version.
        Dim dt_PR_DeductionCode As DataTable = QueryDatabaseForTable("PR_DeductionCode", "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'PR_DeductionCode'")

        If dt_PR_DeductionCode.Rows.Count = 23 Then
            'Need to add 1 columns in the table
            Using Gdb = New MyDatabaseContext(g_strConnectionString)
                Gdb.ExecuteCommand("ALTER TABLE PR_DeductionCode ADD ObjectName nvarchar(255)")
            End Using
        End If
    End Sub

    Friend Sub FixedDescriptionForMiscDeduction()
        'This sub fixed the Description column value for the Deduction where the system created
        'If exists then update it to MiscDeduction from Misc. This step will fix a bug that cause
        'the System hanging when user open Tax Report.
        Try
            Dim strSelectCmd As String = "Id,Description"
            Dim dt_MiscDeduc As DataTable = QueryDatabaseForTable("PR_DeductionInformation", strSelectCmd)

            ' Only the first row is checked, and when it matches every row described "Misc." is
            ' renamed. An empty table makes Rows(0) throw, which is caught, so nothing
            ' changes.
            If dt_MiscDeduc.Rows(0)("Description") = "Misc." Then
                Using Gdb = New MyDatabaseContext(g_strConnectionString)
                    Gdb.ExecuteCommand("UPDATE PR_DeductionInformation SET Description = 'MiscDeduction' WHERE Description = 'Misc.'")
                End Using
            End If
        Catch ex As Exception

        End Try
    End Sub

    Friend Sub FixedDuplicateLocalID()
        Try
            Dim lnIDForEmp As Long = 0
            Dim lnNewLocalID As Long = 0

            Dim strSelectCmd As String = "SELECT LocalID,COUNT(Id) As C FROM PR_LocalityCodeLookup GROUP BY LocalID"
            Dim dtLocalities As DataTable = QueryDatabaseForTable("PR_LocalityCodeLookup", strSelectCmd)

            If dtLocalities.Rows.Count > 0 Then
                For I As Integer = 0 To dtLocalities.Rows.Count - 1
                    ' Column 1 is the group count C, so only LocalID values with more than one
                    ' lookup row are repaired.
                    If dtLocalities.Rows(I)(1) > 1 Then
                        'There are duplicate localID record so we need to fixed it here.
                        ' for each duplicated LocalID do the following steps
                        ' a. Select all record related to a specific LocalID and delete all but one
                        '' and reserve the ID of the record we left.
                        strSelectCmd = "SELECT Id FROM PR_LocalityCodeLookup where LocalID = " & dtLocalities.Rows(I)("LocalID")

                        Dim dtDuplicateLocality As DataTable = QueryDatabaseForTable("PR_LocalityCodeLookup", strSelectCmd)

                        ' The first Id returned is kept; the query has no ORDER BY, so which
                        ' duplicate survives is whatever order the engine returns. Example:
                        ' LocalID 7 with Ids 4, 9, 12 keeps 4, repoints rows using 9 and 12 to 4,
                        ' then deletes 9 and 12.
                        lnNewLocalID = dtDuplicateLocality.Rows(0)(0)

                        'b. We will remove the remaining record but update all Employees and rates where LocalID = id of the record.
                        For J As Integer = 1 To dtDuplicateLocality.Rows.Count - 1
                            lnIDForEmp = dtDuplicateLocality.Rows(J)(0)

                            UpdateLocalIDForEmployeeInformation(lnIDForEmp, lnNewLocalID)
                            UpdateLocalIDForPayInformation(lnIDForEmp, lnNewLocalID)
                            UpdateLocalIDForDeductionInformation(lnIDForEmp, lnNewLocalID)
                            UpdateLocalIDForLocalityRateInformation(lnIDForEmp, lnNewLocalID)
                            ' The delete comes after the four repoints so no employee, pay,
                            ' deduction or rate row is left pointing at a removed Id. Each helper catches its
                            ' own errors, so the delete still runs if a repoint fails.
                            DeleteLocalIDForLocalityCode(lnIDForEmp)

                        Next
                    End If

                Next

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub UpdateLocalIDForEmployeeInformation(lnOldID As Long, lnNewID As Long)
        Try
            Using Gdb = New MyDatabaseContext(g_strConnectionString)
                Gdb.ExecuteCommand("UPDATE PR_EmployeePersonnel SET ResidencyLocality = " & lnNewID & " WHERE ResidencyLocality = " & lnOldID)
                Gdb.ExecuteCommand("UPDATE PR_EmployeePersonnel SET WorkLocality = " & lnNewID & " WHERE WorkLocality = " & lnOldID)

            End Using
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UpdateLocalIDForPayInformation(lnOldID As Long, lnNewID As Long)
        Try
            Using Gdb = New MyDatabaseContext(g_strConnectionString)
                Gdb.ExecuteCommand("UPDATE PR_PayInformation SET ResidencyLocality = " & lnNewID & " WHERE ResidencyLocality = " & lnOldID)
                Gdb.ExecuteCommand("UPDATE PR_PayInformation SET WorkLocality = " & lnNewID & " WHERE WorkLocality = " & lnOldID)

            End Using
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UpdateLocalIDForDeductionInformation(lnOldID As Long, lnNewID As Long)
        Try
            Using Gdb = New MyDatabaseContext(g_strConnectionString)
                Gdb.ExecuteCommand("UPDATE PR_DeductionInformation SET ResidencyLocality = " & lnNewID & " WHERE ResidencyLocality = " & lnOldID)

            End Using
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UpdateLocalIDForLocalityRateInformation(lnOldID As Long, lnNewID As Long)
        Try
            Using Gdb = New MyDatabaseContext(g_strConnectionString)
                Gdb.ExecuteCommand("UPDATE PR_LocalityTaxRatesInformation SET LocalCodeId = " & lnNewID & " WHERE LocalCodeId = " & lnOldID)

            End Using
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DeleteLocalIDForLocalityCode(lnOldID As Long)
        Try
            Using Gdb = New MyDatabaseContext(g_strConnectionString)
                Gdb.ExecuteCommand("DELETE FROM PR_LocalityCodeLookup WHERE Id = " & lnOldID)
            End Using
        Catch ex As Exception

        End Try
    End Sub

    Friend Sub DeleteEmployeeDDInformation(lnID As Long)
        Try
            Using Gdb = New MyDatabaseContext(g_strConnectionString)
                ' Removes every direct deposit row for the employee; errors are swallowed, so a
                ' failed delete is silent.
                Gdb.ExecuteCommand("DELETE FROM DirectDeposit WHERE PR_EmployeePersonnelID = " & lnID)

            End Using
        Catch ex As Exception

        End Try
    End Sub


End Module
