' Fills the wage-sheet grid with one row per employee taken from codes_state_zip_portions. It
' first loads the codes whose fk_codes_id is '13' into memory. One of four query texts is chosen
' from the global setup flag and blnIncludeTerminatedEmployee. Each row read is then written to
' the grid as name, decrypted EE_Number, code_number and department name, with employee_id in
' column 5. Read errors are shown in a message box, and rows already added stay in the grid.
Imports System.Data.SqlServerCe

Module Module_EmployeeInformation
    Friend Sub RetrieveEmployeeInfomationForWageSheet(ByRef fg As C1.Win.C1FlexGrid.C1FlexGrid, ByVal blnIncludeTerminatedEmployee As Boolean)
        Dim strQuery1 As String
        Dim strMunicipality As String = String.Empty

        Dim strMSG As String = String.Empty
        Dim strDepartment As String = String.Empty
        Dim strMainQuery As String
        Dim strMSGQuery As String
        Dim objSecurity As New WELSANOR.MainSecurityManager

        ' Clearing user data and cutting the grid to one row keeps only row 0, so every call
        ' starts from an empty grid and data rows begin at index 1.
        fg.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        fg.Rows.Count = 1

        ' This lookup table is loaded once and searched in memory for each employee below, so the
        ' loop runs no query per row.
        strMSGQuery = "SELECT code_name,code_number FROM Codes WHERE fk_codes_id='13'"
        Dim dtblMSGCodes As DataTable = Module_DataTable.QueryDatabaseForTable("dtblMSGCodes", strMSGQuery)

        ' The four query texts differ only in their WHERE clause. Every one keeps
        ' eligible_for_quarterly_import = 'true' and leaves out state 'PR'.
        If Utility.g_blnDefaultInclude1099EmployeesOnPayrollReports_Setup = True Then
            If blnIncludeTerminatedEmployee Then
                strMainQuery = "SELECT csz.employee_id,csz.firstname, csz.middlename, csz.lastname, csz.department_code, dep.codes, " & _
                    "csz.EE_Number,csz.default_municipality_code, cod.code_number FROM codes_state_zip_portions csz " & _
                    "LEFT OUTER JOIN department_codes dep ON csz.department_code=dep.department_code " & _
                    "LEFT OUTER JOIN CODES cod ON csz.default_municipality_code=cod.code_number " & _
                    "LEFT OUTER JOIN employee_leave_balances elb ON csz.employee_id=elb.employee_id " & _
                    "WHERE((csz.termination_date IS NULL) OR (csz.termination_date > @allowdate)) AND csz.eligible_for_quarterly_import = 'true' AND NOT csz.state = 'PR'"
            Else
                ' Besides the termination filter, this variant admits a rehired employee only when
                ' rehire_date is on or before @allowdate.
                strMainQuery = "SELECT csz.employee_id,csz.firstname, csz.middlename, csz.lastname, csz.department_code, dep.codes, " & _
                    "csz.EE_Number,csz.default_municipality_code, cod.code_number FROM codes_state_zip_portions csz " & _
                    "LEFT OUTER JOIN department_codes dep ON csz.department_code=dep.department_code " & _
                    "LEFT OUTER JOIN CODES cod ON csz.default_municipality_code=cod.code_number " & _
                    "LEFT OUTER JOIN employee_leave_balances elb ON csz.employee_id=elb.employee_id " & _
                    "WHERE ((csz.termination_date IS NULL) OR (csz.termination_date > @allowdate)) AND csz.eligible_for_quarterly_import = 'true' And NOT csz.state = 'PR' AND (csz.rehire_date IS NULL OR (csz.rehire_date IS Not NULL AND csz.rehire_date <= @allowdate))"
            End If
        Else
            ' With the setup flag off and terminated employees included, no date filter is applied
            ' at all.
            If blnIncludeTerminatedEmployee Then
                strMainQuery = "SELECT csz.employee_id,csz.firstname, csz.middlename, csz.lastname, csz.department_code, dep.codes, " & _
                    "csz.EE_Number,csz.default_municipality_code, cod.code_number FROM codes_state_zip_portions csz " & _
                    "LEFT OUTER JOIN department_codes dep ON csz.department_code=dep.department_code " & _
                    "LEFT OUTER JOIN CODES cod ON csz.default_municipality_code=cod.code_number " & _
                    "LEFT OUTER JOIN employee_leave_balances elb ON csz.employee_id=elb.employee_id " & _
                    "WHERE(csz.eligible_for_quarterly_import = 'true') AND NOT csz.state = 'PR' "
            Else
                ' This variant adds did_not_work_during_quarter = 'false' to the termination-date
                ' filter.
                strMainQuery = "SELECT csz.employee_id,csz.firstname, csz.middlename, csz.lastname, csz.department_code, dep.codes, " & _
                    "csz.EE_Number,csz.default_municipality_code, cod.code_number FROM codes_state_zip_portions csz " & _
                    "LEFT OUTER JOIN department_codes dep ON csz.department_code=dep.department_code " & _
                    "LEFT OUTER JOIN CODES cod ON csz.default_municipality_code=cod.code_number " & _
                    "LEFT OUTER JOIN employee_leave_balances elb ON csz.employee_id=elb.employee_id " & _
                    "WHERE ((csz.termination_date IS NULL) OR (csz.termination_date > @allowdate)) AND did_not_work_during_quarter = 'false' AND csz.eligible_for_quarterly_import = 'true' AND NOT csz.state = 'PR' "
            End If
        End If


        Using objConnection As New SqlCeConnection(Utility.g_strConnectionString)
            Using objCommand As New SqlCeCommand(strMainQuery, objConnection)
                objConnection.Open()
                Try
                    Using objDataReader As SqlCeDataReader = objCommand.ExecuteReader

                        ' Because of the LEFT OUTER JOIN to employee_leave_balances, an employee
                        ' with several balance rows is read, and added to the grid, once for each
                        ' of those rows.
                        Do While objDataReader.Read ' Read all available data
                            If IsNothing(objDataReader.Item("employee_id")) = False Then

                            Else

                            End If
                            ' DBNull parts become empty strings, so a missing middle name still
                            ' leaves both spaces, e.g. "Ana", null, "Ruiz" gives "Ana  Ruiz".
                            strMunicipality = objDataReader.Item("firstname").ToString & " " & objDataReader.Item("middlename").ToString & " " & objDataReader.Item("lastname").ToString
                            ' code_number comes from the CODES join, so an employee with no
                            ' matching municipality code gets an empty string here.
                            strMSG = objDataReader.Item("code_number").ToString

                            ' The department name is reset for every row. A department_code such
                            ' as 07 builds the filter code_number='07', and the first matching
                            ' code's code_name is used; no match or an empty code gives "".
                            If objDataReader.Item("department_code").ToString.Length > 0 Then
                                strQuery1 = "code_number='" & objDataReader.Item("department_code").ToString & "'"
                                Dim draFound As DataRow() = dtblMSGCodes.Select(strQuery1)
                                If Not draFound.Length = 0 Then
                                    strDepartment = CStr(draFound(0)("code_name") & "")
                                Else
                                    strDepartment = ""
                                End If
                            Else
                                strDepartment = ""
                            End If

                            ' Rows.Count - 1 addresses the row just added. Column 0 is left empty
                            ' and the data fills columns 1 to 5.
                            fg.Rows.Add()
                            fg.Item(fg.Rows.Count - 1, 1) = strMunicipality
                            If IsDBNull(objDataReader.Item("EE_Number")) = False Then
                                ' EE_Number is stored encrypted and is decrypted with the key held
                                ' in Module_MSG.g_MSGText; a null value shows as an empty cell.
                                fg.Item(fg.Rows.Count - 1, 2) = objSecurity.StringDecrypt(objDataReader.Item("EE_Number").ToString, Module_MSG.g_MSGText)
                            Else
                                fg.Item(fg.Rows.Count - 1, 2) = ""
                            End If
                            fg.Item(fg.Rows.Count - 1, 3) = strMSG
                            fg.Item(fg.Rows.Count - 1, 4) = strDepartment
                            fg.Item(fg.Rows.Count - 1, 5) = objDataReader.Item("employee_id")
                        Loop

                    End Using
                Catch ex As Exception
                    ' The message replaces any exception from the read loop, and the Finally block
                    ' still closes the connection.
                    MsgBox(ex.Message)
                Finally
                    objConnection.Close()
                End Try
            End Using
        End Using

    End Sub
End Module
