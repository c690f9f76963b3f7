' Looks up miscellaneous item IDs used for box 14 and defines the value types that carry W2 data.
' Each lookup runs a query held in the resources, scans every returned row and stores the matching
' IDs in module-level fields shared with the rest of Module_W2. The IDs must be loaded before code
' that relies on them runs. If nothing matches, a field keeps whatever value it held before.
Imports System.Data.SqlServerCe
Imports C1.C1Pdf

Partial Module Module_W2

#Region "14 - DESCRIPCION MISCELÁNEA"

    ''' <summary>
    ''' Obtiene los codigos de los miscelaneos
    ''' </summary>
    Private Sub GetMiscDescriptionInformationForBox_14()
        ' Each row is tested against all four name fragments independently, so one row can set
        ' more than one ID. When several rows match the same fragment, the last row read wins.
        Dim strSQLQuery As String = My.Resources.CO_W2_14_MISC_DESCRIPTION_FAMLI
        Using sqlConnection As New SqlCeConnection(g_strConnectionString)
            Using sqlCommand As New SqlCeCommand(strSQLQuery, sqlConnection)
                Try
                    sqlConnection.Open()
                    Using myReader As SqlCeDataReader = sqlCommand.ExecuteReader
                        While myReader.Read
                            ' String.Contains is an ordinal, case-sensitive test. For example, a
                            ' fragment "PFL" matches a name "NY PFL Tax" but not "ny pfl tax".
                            If myReader("MiscellaneousName").ToString().Contains(My.Resources.CO_W2_14_MISC_DESCRIPTION_FAMLI_QUERY) Then
                                ' CInt throws on a DBNull ID. The Catch block then ends the scan,
                                ' so IDs from rows read earlier stay set and later rows are never
                                ' checked.
                                intFAMLI_CO = CInt(myReader("MiscellaneousID"))
                            End If
                            If myReader("MiscellaneousName").ToString().Contains(My.Resources.CT_W2_14_MISC_DESCRIPTION_PFML_CT_QUERY) Then
                                intPFML_CT = CInt(myReader("MiscellaneousID"))
                            End If
                            If myReader("MiscellaneousName").ToString().Contains(My.Resources.NY_W2_14_MISC_DESCRIPTION_PFL_QUERY) Then
                                intPFL_NY = CInt(myReader("MiscellaneousID"))
                            End If
                            If myReader("MiscellaneousName").ToString().Contains(My.Resources.ME_W2_14_MISC_DESCRIPTION_FML_QUERY) Then
                                intFML_ME = CInt(myReader("MiscellaneousID"))
                            End If
                        End While
                    End Using
                Catch ex As Exception
                    ' The error is only shown to the user, not rethrown. The caller carries on
                    ' with whatever IDs were set before the failure.
                    MsgBox(ex.Message)
                Finally
                    sqlConnection.Close()
                End Try
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Follows the same scan-and-match pattern as the box 14 lookup above, but runs its own query
    ''' and fills three NJ IDs. A row can match more than one fragment here too, and the last
    ''' matching row wins.
    ''' </summary>
    Private Sub GetNJDescriptionInformationForBox_14()
        Dim strSQLQuery As String = My.Resources.NJ_W2_14_MISC_DESCRIPTION
        Using sqlConnection As New SqlCeConnection(g_strConnectionString)
            Using sqlCommand As New SqlCeCommand(strSQLQuery, sqlConnection)
                Try
                    sqlConnection.Open()
                    Using myReader As SqlCeDataReader = sqlCommand.ExecuteReader
                        While myReader.Read
                            If myReader("MiscellaneousName").ToString().Contains(My.Resources.NJ_W2_14_MISC_DESCRIPTION_WDIUHC_QUERY) Then
                                intWDUIHC_NJ = CInt(myReader("MiscellaneousID"))
                            End If
                            If myReader("MiscellaneousName").ToString().Contains(My.Resources.NJ_W2_14_MISC_DESCRIPTION_SDI_QUERY) Then
                                intSDI_NJ = CInt(myReader("MiscellaneousID"))
                            End If
                            If myReader("MiscellaneousName").ToString().Contains(My.Resources.NJ_W2_14_MISC_DESCRIPTION_FLI_QUERY) Then
                                intFLI_NJ = CInt(myReader("MiscellaneousID"))
                            End If
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    sqlConnection.Close()
                End Try
            End Using
        End Using
    End Sub

#End Region

#Region "CLASES Y ESTRUCTURAS PARA EL MANEJO DE OPERACIONES W2"

    ''' <summary>
    ''' Holds one employee's W2 values keyed by box number: box 12 and box 14 each have four
    ''' code/amount pairs, and there are two state slots and two locality slots. Because it is a
    ''' Structure, assigning it to another variable copies all of these fields.
    ''' </summary>
    Friend Structure EmployeeW2Info
        Public lnEmployeeID As Long
        Public Box1 As Decimal
        Public Box2 As Decimal
        Public Box3 As Decimal
        Public Box4 As Decimal
        Public Box5 As Decimal
        Public Box6 As Decimal
        Public Box7 As Decimal
        Public Box8 As Decimal
        Public Box9 As Decimal
        Public Box10 As Decimal
        Public Box11 As String

        Public Box12_Code_A As String
        Public Box12_A As Decimal
        Public Box12_Code_B As String
        Public Box12_B As Decimal
        Public Box12_Code_C As String
        Public Box12_C As Decimal
        Public Box12_Code_D As String
        Public Box12_D As Decimal

        ''' <summary>
        ''' Box 13 is stored as three separate flags rather than coded values.
        ''' </summary>
        Public Box13_1 As Boolean
        Public Box13_2 As Boolean
        Public Box13_3 As Boolean

        Public Box14_Code_1 As String
        Public Box14_1 As Decimal
        Public Box14_Code_2 As String
        Public Box14_2 As Decimal
        Public Box14_Code_3 As String
        Public Box14_3 As Decimal
        Public Box14_Code_4 As String
        Public Box14_4 As Decimal

        Public Box15_1_State As String
        Public Box15_1_ID As String
        Public Box16_1_Amount As Decimal
        Public Box17_1_Taxes As Decimal

        Public Box15_2_State As String
        Public Box15_2_ID As String
        Public Box16_2_Amount As Decimal
        Public Box17_2_Taxes As Decimal

        Public Box18_1_Amount As Decimal
        Public Box19_1_Taxes As Decimal
        Public Box20_1_Locality As String

        Public Box18_2_Amount As Decimal
        Public Box19_2_Taxes As Decimal
        Public Box20_2_Locality As String

        Public blnAUX As Boolean

        ''' <summary>
        ''' Box 14b has code fields only, with no matching amount fields.
        ''' </summary>
        Public Box14b_Code_1 As String
        Public Box14b_Code_2 As String
    End Structure

    ''' <summary>
    ''' Pairs one code with its amount, the same shape as each box 12 or box 14 slot in
    ''' EmployeeW2Info.
    ''' </summary>
    Friend Structure W2BoxInfo
        Public BoxCode As String
        Public BoxAmount As Decimal
    End Structure

    ''' <summary>
    ''' Groups one state's entry (boxes 15 to 17) into a single value, matching one state slot in
    ''' EmployeeW2Info.
    ''' </summary>
    Friend Structure W2StateInfo
        Public strStateCode As String
        Public strStateID As String
        Public decStateWages As Decimal
        Public decStateTaxes As Decimal
    End Structure

    ''' <summary>
    ''' Groups one locality's wages and taxes (boxes 18 to 20), matching one locality slot in
    ''' EmployeeW2Info.
    ''' </summary>
    Friend Structure W2LocalityInfo
        Public strLocalityCode As String
        Public decLocalityWages As Decimal
        Public decLocalityTaxes As Decimal
    End Structure


#End Region


End Module
