
''' <summary>
''' Reads and updates New York payroll tax data in a SQL Server Compact database through the global
''' connection string. One routine scans MainExtraInfo for an item containing "FML" and returns its
''' Id. Another sets the state code on deduction rows whose tax code starts with NY. The third
''' totals NY state, New York City and Yonkers withholding on wage checks in a date range. Each
''' routine shows errors in a message box instead of raising them, so callers keep whatever values
''' were set before the failure.
''' </summary>
Module Module_NY
    Public Sub GetNY_IDForFML(ByRef idFML As Long)
        Dim strSQL As String
        strSQL = "SELECT * FROM MainExtraInfo"

        Dim cn As New SqlServerCe.SqlCeConnection(g_strConnectionString)
        Using cn

            Using cmd As New SqlServerCe.SqlCeCommand(strSQL, cn)
                cn.Open()
                Try
                    Using rd As SqlServerCe.SqlCeDataReader = cmd.ExecuteReader
                        Do While rd.Read
                            If rd("Item").ToString().Contains("FML") Then
                                ' If several rows match, the last one read wins. If none match,
                                ' idFML keeps the caller's value.
                                idFML = rd("Id")

                            End If
                        Loop
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    cn.Close()
                End Try
            End Using
        End Using


    End Sub

    Public Sub UpdateStateCodeNY()
        Try
            Using dataContext = New MyDatabaseContext(g_strConnectionString)
                ' Compares only the first two characters, so tax codes such as "NY" and "NYC" both
                ' get state code NY.
                dataContext.ExecuteCommand("Update PR_DeductionInformation set stateCode = 'NY' where SUBSTRING(taxcode,1,2) = 'NY'")
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally

        End Try
    End Sub

    Public Sub GetNYWitholdingTaxInformation(ByRef dblNYStateTaxWithheld As Decimal, ByRef dblNYCityTaxWithheld As Decimal, ByRef dblYonkersTaxWithheld As Decimal, datFirstDay As Date, datLastDay As Date)
        Dim strNYStateCode As String = "NY"
        Dim dataContext As New MyDatabaseContext(g_strConnectionString) With {.ObjectTrackingEnabled = False}
        Try
            ' Keeps non-void wage checks for non-1099 employees dated within both bounds, joined
            ' to their NY state, local or local-other deductions. TaxCode comes from the locality
            ' and can be Nothing.
            Dim listCheckRegisterWithDeduction = (From misc In dataContext.Main_CheckRegister
                                                  Join ded In dataContext.PR_DeductionInformation On misc.Id Equals ded.PostID
                                                  Where misc.CheckDate >= datFirstDay And misc.CheckDate <= datLastDay And misc.CheckVoid = Not True And misc.CheckType = CheckTypeEnum.Wages And misc.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 And ded.StateCode = strNYStateCode And ((ded.IdDescription = PR_DeductionDefault._StateWT) Or (ded.IdDescription = PR_DeductionDefault._Local) Or (ded.IdDescription = PR_DeductionDefault._LocalOther))
                                  Select ded.StateCode, ded.IdDescription, ded.PR_LocalityCode.TaxCode, ded.Amount).ToList
            For i = 0 To listCheckRegisterWithDeduction.Count - 1
                If listCheckRegisterWithDeduction(i).StateCode = strNYStateCode Then
                    ' Amounts are added to the ByRef totals as passed in, so a caller passing 10
                    ' gets 10 plus the sum.
                    If listCheckRegisterWithDeduction(i).IdDescription = PR_DeductionDefault._StateWT Then
                        dblNYStateTaxWithheld = dblNYStateTaxWithheld + listCheckRegisterWithDeduction(i).Amount
                    Else
                        If IsNothing(listCheckRegisterWithDeduction(i).TaxCode) Then
                            Continue For
                        End If
                        ' Matching is case-insensitive ("yo" counts as Yonkers). Local codes other
                        ' than NYC and YO are not counted.
                        Select Case listCheckRegisterWithDeduction(i).TaxCode.ToUpper
                            Case "NYC"
                                dblNYCityTaxWithheld = dblNYCityTaxWithheld + listCheckRegisterWithDeduction(i).Amount
                            Case "YO"
                                dblYonkersTaxWithheld = dblYonkersTaxWithheld + listCheckRegisterWithDeduction(i).Amount
                        End Select
                    End If
                End If

            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Disposed here because the context is not in a Using block.
            dataContext.Dispose()
        End Try

    End Sub
End Module
