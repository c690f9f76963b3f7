' Provides shared helpers: one loads check-register memo texts into a combo box, two convert
' between binary digit strings and Long values, and one rewrites employees' WC rates. Each
' database helper opens its own context from g_strConnectionString, and the rate update stages
' every edit before saving.
Imports System.Data.SqlClient
Imports System.IO.File
Imports C1.C1Pdf
Imports WindowsApplication_PR.Utility
Imports C1.Win.C1Report
Imports System.ComponentModel
Imports System.Math
Imports System.Net.Mail
Imports Microsoft.Office.Interop
Imports C1.C1Excel


Partial Module Module_Main


    Friend Sub GetTaxDepositMemoInformation(ByRef cmbBox As Object)
        Dim intCntr As Integer = 0
        Dim db As New MyDatabaseContext(g_strConnectionString)

        ' The lookup is read-only, so change tracking is switched off.
        db.ObjectTrackingEnabled = False

        Dim mQue = (From a In db.Main_CheckRegister
                     Where a.MemoCheck.Length > 0
                     Order By a.MemoCheck
                    Select New With {.Check_Number = a.CheckNumber, Key .Description = a.MemoCheck}).Distinct

        If mQue IsNot Nothing Then
            ' cmbBox is late-bound, so these members resolve at run time and must match the
            ' anonymous property names.
            cmbBox.DataSource = mQue
            cmbBox.ValueMember = "Check_Number"
            cmbBox.DisplayMember = "Description"
        End If

    End Sub
    Friend Function BinaryToDecimal(ByVal Binary As String) As Long

        Dim intIndex As Integer
        For intIndex = 1 To Len(Binary)
            ' Reads digits right to left and weights each by 2^(position-1); "101" gives 1*1 + 0*2
            ' + 1*4 = 5.
            BinaryToDecimal = BinaryToDecimal + Mid$(Binary, Len(Binary) - intIndex + 1, 1) * (2 ^ (intIndex - 1))
        Next intIndex
    End Function


    Friend Function DecimalToBinary(ByVal DecimalNum As Long) As String

        Dim ll_Decimal As Long
        Dim ls_Binary As String
        ll_Decimal = DecimalNum
        ' Str pads non-negative numbers with a leading space, hence Trim; input 0 returns "0"
        ' because the loop never runs.
        ls_Binary = Trim(Str(ll_Decimal Mod 2))
        ll_Decimal = ll_Decimal \ 2

        ' Prepends each remainder, so 6 builds "0", then "10", then "110".
        Do While ll_Decimal
            ls_Binary = Trim(Str(ll_Decimal Mod 2)) & ls_Binary
            ll_Decimal = ll_Decimal \ 2

        Loop
        DecimalToBinary = ls_Binary

    End Function

    Friend Sub SetNewEmployeeWCRate(ByVal dblOldRate As Decimal, ByVal dblNewRate As Decimal, ByVal blnResetAllRates As Boolean, Optional ByVal strEmployeeID As String = "")
        'WEEK 20 WC RATE THIS IS THE ANALYSIS .2 .4 .6 .8 1.0 
        'WEEK 21 WC RATE This is the SUPERVISOR RATING

        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim que As Object

            ' Reset overrides both filters; otherwise a non-empty ID narrows the old-rate match to
            ' that one employee.
            If blnResetAllRates = True Then
                que = (From a In db.PR_EmployeeInfo
                       Select a).ToList
            ElseIf strEmployeeID.Length <> 0 Then
                que = (From a In db.PR_EmployeeInfo
                       Where a.WCRate = CSng(dblOldRate) AndAlso a.EmpID = strEmployeeID
                       Select a).ToList
            Else
                que = (From a In db.PR_EmployeeInfo
                              Where a.WCRate = CSng(dblOldRate)
                              Select a).ToList
            End If
            For Each emp In que
                With emp
                    .WCRate = dblNewRate
                    .DateChanged = Now
                End With
            Next
            db.SubmitChanges()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

End Module
