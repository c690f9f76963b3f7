' Computes employee and employer industrial insurance amounts for a number of hours from the
' PR_RiskClass row matching a year and risk class code. Each function opens its own non-tracking
' context, picks a formula by whether Employer_Premium equals Portion_Per_Hour + Employee_Premium
' + Ben_Pd_FoDsIns_Eval, and rounds to two decimals. Any exception shows an ErrorForm and yields
' Nothing, which is 0 as a Decimal.
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports System.IO
Imports System.Security.Cryptography
Imports ErikEJ.SqlCe
Imports System.Drawing.Imaging

Partial Module Module_WA
    Friend Function CalculateWashigtonEmployeeIndustrialInsurance(ByVal strYear As String, ByVal dblHours As Decimal, ByVal strRiskClassCode As String) As Decimal
        Dim decIndustrialInsurance As Decimal = 0
        ' Declared as Object, so the premium fields below are accessed late-bound.
        Dim oPR_Setup As Object = Nothing
        Try
            Dim gcnDataCreation As New MyDatabaseContext(g_strConnectionString) With {.ObjectTrackingEnabled = False}

            ' SingleOrDefault gives Nothing when no row matches and throws when several do; the
            ' Catch handles that throw.
            oPR_Setup = (From p In gcnDataCreation.PR_RiskClass
                Where p.Year = strYear _
                    AndAlso p.RiskClass = strRiskClassCode
                Select p).SingleOrDefault
            If oPR_Setup IsNot Nothing Then
                If oPR_Setup.Employer_Premium <> oPR_Setup.Portion_Per_Hour + oPR_Setup.Employee_Premium + oPR_Setup.Ben_Pd_FoDsIns_Eval Then
                    ' Example: 10 hours at Portion_Per_Hour 0.5 gives 5.00.
                    decIndustrialInsurance = dblHours * oPR_Setup.Portion_Per_Hour
                Else
                    ' Averages the hourly portion and the employer premium. Example: Portion 0.5,
                    ' Employee 0.3, Ben 0.2, Employer 1.0, 10 hours gives (5 + 10) / 2 = 7.5.
                    decIndustrialInsurance += ((dblHours * oPR_Setup.Portion_Per_Hour) + (dblHours * oPR_Setup.Employer_Premium)) / 2
                End If
            Else
                Dim formError As New ErrorForm
                formError.g_strTextMSG = "Setup file doesn't contain item " & strRiskClassCode & " for the year "
                If formError.ShowDialog() = Windows.Forms.DialogResult.OK Then
                End If
            End If

            ' FormatNumber returns a two-decimal string that is converted back to Decimal on
            ' return.
            Return FormatNumber(decIndustrialInsurance, 2)
        Catch ex As Exception
            Dim formError As New ErrorForm
            formError.g_strTextMSG = "Industrial insurance for item " & strRiskClassCode & " could not be calculated: " & ex.Message
            formError.ShowDialog()
            Return Nothing
        End Try
    End Function

    Friend Function CalculateWashigtonIndustrialInsuranceForEmployer(ByVal strYear As String, ByVal dblHours As Decimal, ByVal strRiskClassCode As String) As Decimal
        Dim decIndustrialInsurance As Decimal = 0
        Dim oPR_Setup As Object = Nothing
        Try
            Dim gcnDataCreation As New MyDatabaseContext(g_strConnectionString) With {.ObjectTrackingEnabled = False}

            oPR_Setup = (From p In gcnDataCreation.PR_RiskClass
                Where p.Year = strYear _
                    AndAlso p.RiskClass = strRiskClassCode
                Select p).SingleOrDefault
            ' Unlike the employee version, a missing row returns 0 without any message.
            If oPR_Setup IsNot Nothing Then
                If oPR_Setup.Employer_Premium <> oPR_Setup.Portion_Per_Hour + oPR_Setup.Employee_Premium + oPR_Setup.Ben_Pd_FoDsIns_Eval Then
                    ' Example: 10 hours, Portion 0.5, Employee 0.3, Ben 0.2 gives 10 × 0.2 + 10 ×
                    ' 0.2 = 4.00.
                    decIndustrialInsurance = dblHours * (oPR_Setup.Portion_Per_Hour - oPR_Setup.Employee_Premium) + dblHours * oPR_Setup.Ben_Pd_FoDsIns_Eval
                Else
                    ' With the same rates this gives 5 + 3 + 2 = 10.00.
                    decIndustrialInsurance = dblHours * oPR_Setup.Portion_Per_Hour + dblHours * oPR_Setup.Employee_Premium + dblHours * oPR_Setup.Ben_Pd_FoDsIns_Eval
                End If

            End If

            Return FormatNumber(decIndustrialInsurance, 2)
        Catch ex As Exception
            Dim formError As New ErrorForm
            formError.g_strTextMSG = "Employer industrial insurance for item " & strRiskClassCode & " could not be calculated: " & ex.Message
            formError.ShowDialog()
            Return Nothing
        End Try
    End Function

End Module
