Imports WindowsApplication_PR.WindowsApplication_PR
Imports System.Data.SqlServerCe
Imports C1.Win.C1FlexGrid
Imports System.Math


Partial Module Module_W2
    ''' <summary>
    ''' Writes one PR_W2Information row per statement (EmployeeW2Info) of alEmployeesW2Info for
    ''' strYear, box n into Fieldn, after removing the rows the year had.
    ''' </summary>
    Friend Sub SaveEntires_W2(ByVal strYear As String, ByVal alEmployeesW2Info As ArrayList)
        Try
            Call DeletePrevEntires_W2(strYear)

            Using dc As New MyDatabaseContext(g_strConnectionString)
                For Each w As EmployeeW2Info In alEmployeesW2Info
                    Dim r As New PR_W2Information With {.CreateDate = Date.Today, .ChangedDate = Date.Today, .EmpID = w.lnEmployeeID, .Year = CInt(Val(strYear)),
                        .Field1 = w.Box1, .Field2 = w.Box2, .Field3 = w.Box3, .Field4 = w.Box4, .Field5 = w.Box5, .Field6 = w.Box6,
                        .Field7 = w.Box7, .Field8 = w.Box8, .Field9 = w.Box9, .Field10 = w.Box10, .Field11 = Val(w.Box11 & ""),
                        .Field12_1Code = w.Box12_Code_A, .Field12_1 = w.Box12_A, .Field12_2Code = w.Box12_Code_B, .Field12_2 = w.Box12_B,
                        .Field12_3Code = w.Box12_Code_C, .Field12_3 = w.Box12_C, .Field12_4Code = w.Box12_Code_D, .Field12_4 = w.Box12_D,
                        .Field13_1 = w.Box13_1, .Field13_2 = w.Box13_2, .Field13_3 = w.Box13_3,
                        .Field14_1Code = w.Box14_Code_1, .Field14_1 = w.Box14_1, .Field14_2Code = w.Box14_Code_2, .Field14_2 = w.Box14_2,
                        .Field14_3Code = w.Box14_Code_3, .Field14_3 = w.Box14_3, .Field14_4Code = w.Box14_Code_4, .Field14_4 = w.Box14_4,
                        .Field14b_1Code = w.Box14b_Code_1 & "", .Field14b_2Code = w.Box14b_Code_2 & "",
                        .Field15_1 = w.Box15_1_State, .Field16_1 = w.Box16_1_Amount, .Field17_1 = w.Box17_1_Taxes,
                        .Field15_2 = w.Box15_2_State, .Field16_2 = w.Box16_2_Amount, .Field17_2 = w.Box17_2_Taxes,
                        .Field18_1 = w.Box18_1_Amount, .Field19_1 = w.Box19_1_Taxes, .Field20_1 = w.Box20_1_Locality,
                        .Field18_2 = w.Box18_2_Amount, .Field19_2 = w.Box19_2_Taxes, .Field20_2 = w.Box20_2_Locality,
                        .AUXW2 = w.blnAUX, .FieldVoid = False}
                    dc.PR_W2Information.InsertOnSubmit(r)
                Next
                dc.SubmitChanges()
            End Using
        Catch ex As Exception
            ' The caller gets no signal of failure. The only report is this message box.
            MsgBox(ex.Message)
        End Try
    End Sub


End Module
