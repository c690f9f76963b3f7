' Fills combo boxes, and a caller-supplied map, with lookup lists for payroll screens: locality
' tax codes for a state, checking accounts, an employee's past checks, a range of years and
' vacation/sick types. The database methods open a context or connection on g_strConnectionString,
' read rows and either bind them as DataSource with display and value members or add items one by
' one. The year and vacation/sick lists read only module-level values. Most methods swallow
' exceptions, so a failed read leaves the control empty or partly filled.
Imports C1.Win.C1Command
Imports C1.Win.C1Ribbon
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports System.Data.Common
Imports Microsoft.VisualBasic.CompilerServices

Partial Module Module_Main

    ''' <summary>
    ''' Adds one entry per matching code to map, keyed by Id, with the label "n - TaxCode". The
    ''' counter n rises only for rows actually added. blnLocal True keeps rows whose TaxType is
    ''' True, and False keeps the rest. For example, codes A (True), B (False) and C (True) with
    ''' blnLocal True give "1 - A" and "2 - C". Any error stops the fill silently and keeps the
    ''' entries added so far.
    ''' </summary>
    Friend Sub GetLocalityList(ByRef map As Object, _
                               ByVal strState As String, _
                               Optional ByVal blnLocal As Boolean = True)

        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)

            ' Rows are only read, so change tracking is switched off.
            db.ObjectTrackingEnabled = False

            ' The query does not run until the loop enumerates it, so database errors surface
            ' inside the Try.
            Dim query = (From item In db.PR_LocalityCode _
                         Order By item.TaxCode
                         Where item.State = strState
                         Select New With _
                                {.Id = item.Id, _
                                 .TaxCode = item.TaxCode, _
                                 .TaxType = item.TaxType}).AsQueryable

            If query Is Nothing = False Then
                Dim intIndexNumber As Integer = 1
                For Each row In query: With row
                        If blnLocal = True Then
                            If .TaxType = True Then
                                map.Add(.Id, intIndexNumber.ToString & " - " & .TaxCode.ToString)
                                intIndexNumber += 1
                            End If
                        Else
                            If .TaxType = True Then Continue For
                            map.Add(.Id, intIndexNumber.ToString & " - " & .TaxCode.ToString)
                            intIndexNumber += 1
                        End If
                    End With
                Next
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Binds this state's codes whose TaxType is False directly as the data source, without
    ''' numbering. There is no Try here, so query errors reach the caller.
    ''' </summary>
    Friend Sub GetOtherLocalityList(ByRef cmbBox As ComboBox, _
                               ByVal strState As String)

        cmbBox.Items.Clear()

        Dim db As New MyDatabaseContext(g_strConnectionString)

        db.ObjectTrackingEnabled = False

        Dim query = (From item In db.PR_LocalityCode _
                     Order By item.TaxCode
                     Where item.TaxType = False _
                         AndAlso item.State = strState
                     Select New With _
                            {.Id = item.Id, _
                             .TaxCode = item.TaxCode}).AsQueryable

        If query Is Nothing = False Then

            With cmbBox
                .DataSource = query
                .DisplayMember = "TaxCode"
                .ValueMember = "Id"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Shows accounts whose AccountType is above zero, sorted by BankName, with Id as the selected
    ''' value. Errors are swallowed.
    ''' </summary>
    Friend Sub GetCheckingAccountList(ByRef cmbBox As ComboBox)

        cmbBox.Items.Clear()

        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)

            db.ObjectTrackingEnabled = False

            Dim query = (From item In db.Main_CheckingAccounts _
                         Where item.AccountType > 0).AsQueryable

            If query Is Nothing = False Then

                Dim itemList = (From item In query Order By item.BankName _
                            Select New With _
                                   {.Id = item.Id, _
                                    .BankName = item.BankName}).AsQueryable

                With cmbBox
                    .DataSource = itemList
                    .DisplayMember = "BankName"
                    .ValueMember = "Id"
                End With

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lists the employee's past checks with the newest year first and, within a year, the highest
    ''' Id first. Year is shown and Id is the value. idEmployee is written into the SQL text as a
    ''' number.
    ''' </summary>
    Friend Sub GetPrevChecksListForATF(ByRef cmbBox As ComboBox, ByVal idEmployee As Long)
        cmbBox.Items.Clear()

        Dim strQuery As String = "SELECT [Main_Hist_PayrollInfo].[Id], " & _
                                 "[Main_Hist_PayrollInfo].[Year_Number] AS Year, " & _
                                 "[Main_Hist_PayrollInfo].[Period_Number] AS Period, " & _
                                 "[Main_Hist_PayrollInfo].[Check_Number] " & _
                                 "FROM [Main_Hist_PayrollInfo] WHERE [Main_Hist_PayrollInfo].[Id_Employee] = " & _
                                 idEmployee & " ORDER BY [Main_Hist_PayrollInfo].[Year_Number] DESC, " & _
                                 "[Main_Hist_PayrollInfo].[Id] DESC"

        Using sqlConnection As New SqlCeConnection(g_strConnectionString),
         sqlCommand As New SqlCeCommand(strQuery, sqlConnection)

            ' Open sits outside the Try, so a connection failure goes to the caller while read
            ' errors are swallowed.
            sqlConnection.Open()

            Try
                Using rdr As SqlCeDataReader = sqlCommand.ExecuteReader()
                    Dim dt As New System.Data.DataTable()
                    dt.Load(rdr)
                    cmbBox.DataSource = dt

                    cmbBox.DisplayMember = "Year"
                    cmbBox.ValueMember = "Id"
                End Using
            Catch ex As Exception

            Finally
                sqlConnection.Close()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Adds years as strings from g_YearNumericBoxMaximum down to g_YearNumericBoxMinimum
    ''' inclusive. For example, a maximum of 5 and a minimum of 3 give "5", "4", "3". If the maximum
    ''' is below the minimum, nothing is added.
    ''' </summary>
    Friend Sub GetYearList(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()

        Dim intYear, intMaxPeriodNumericBox, intMinPeriodNumericBox As Long

        intMaxPeriodNumericBox = g_YearNumericBoxMaximum
        intMinPeriodNumericBox = g_YearNumericBoxMinimum

        For intYear = intMaxPeriodNumericBox To intMinPeriodNumericBox Step -1
            cmbBox.Items.Add(intYear.ToString)
        Next

    End Sub

    ''' <summary>
    ''' Copies each element of listVacationAndSickType into the box in list order.
    ''' </summary>
    Friend Sub GetVacationAndSickTypeList(ByRef cmbBox As ComboBox)

        cmbBox.Items.Clear()

        For Each value In listVacationAndSickType
            cmbBox.Items.Add(value)

        Next
    End Sub

End Module
