' Checks whether an SSN is already on file by encrypting it with StringEncrypt and g_MSGText, then
' counting PR_EmployeeInfo rows whose SSN column equals that ciphertext.
Imports System.Data.SqlServerCe
Imports C1.Win

Imports WELSANOR
Imports C1.Win.C1Command
Imports C1.Win.C1Report
Imports ErikEJ.SqlCe

Partial Module Module_Main

    Friend Function CheckForDuplicateSSN(ByVal strTemp As String) As Boolean

        Try

            Dim objSecurityManager As New MainSecurityManager

            Dim strSSNtemp As String
            Dim blnIfExist As Boolean
            Dim objDatabaseSqlCeAdapter As Module_DatabaseSqlCeAdapter

            strSSNtemp = objSecurityManager.StringEncrypt(strTemp, g_MSGText)

            blnIfExist = False

            objDatabaseSqlCeAdapter = New Module_DatabaseSqlCeAdapter(Utility.g_strConnectionString)

            ' A null ciphertext becomes empty and single quotes are doubled before embedding;
            ' CBool turns any nonzero count into True.
            blnIfExist = CBool(objDatabaseSqlCeAdapter.QueryDBForScalar("SELECT COUNT(*) FROM PR_EmployeeInfo WHERE PR_EmployeeInfo.SSN = '" + If(strSSNtemp, "").Replace("'", "''") + "'"))

            Return blnIfExist

        Catch
            ' Any failure in encryption, connection or query reports no duplicate.
            Return False
        End Try

    End Function

End Module
