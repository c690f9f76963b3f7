' Builds a quarterly per-recipient report in a C1FlexGrid from a SQL Server Compact database. Five
' tables are first loaded into memory. Each transfer record dated within the quarter is then
' matched to its recipient summary row, and only recipients whose summary state equals g_strState
' are processed. For each of these, amounts from the matched detail rows are summed under flag
' rules, and a grid row is written when the total is positive. The caller's running total is added
' to, never reset.
Imports System.Data.SqlServerCe
Imports System.Reflection
Imports C1.Win.C1FlexGrid

Module Module_WI

#Region " Functions for Various Payroll Reports "

	''' <summary>
	''' Clears the grid, then appends one row per qualifying recipient: decrypted ID in column 1,
	''' name, first address line and formatted total. Each row's total is added to decTotalAmount,
	''' so a caller wanting only this quarter's sum passes it in as zero.
	''' </summary>
	Friend Sub Retrieve_WI_UC_7823E_Infomation(ByRef fg1 As C1.Win.C1FlexGrid.C1FlexGrid, ByRef decTotalAmount As Decimal, _
																					ByVal datQuarterFirstDay As Date, ByVal datQuarterLastDay As Date)
		Dim strState As String = g_strState
		fg1.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
		' With every row removed, each Rows.Add appends at the end, so the new row's index is
		' always Rows.Count - 1.
		fg1.Rows.Count = 0
		Dim strSQL As String = String.Empty
		' Quarter bounds are written as invariant yyyy-MM-dd text, so the filter does not depend
		' on the current culture.
		strSQL = "Select * From DLQY_Contributions " & _
						 "Where EncounterDate >= '" & datQuarterFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' " & _
						 "And EncounterDate <= '" & datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' " & _
						 "Order By RecipientID, EncounterDate, userOrder"
		Dim dtContributions As DataTable = QueryDatabaseForTable("DLQY_Contributions", strSQL)
		strSQL = "Select * From DLQY_Grants " & _
						 "Where EncounterDate >= '" & datQuarterFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' " & _
						 "And EncounterDate <= '" & datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' " & _
						 "Order By RecipientID, EncounterDate, ResolutionNumber"
		Dim dtGrants As DataTable = QueryDatabaseForTable("DLQY_Grants", strSQL)
		strSQL = "Select ReferenceID, SourceDefinitionID from DL_ListLineItems Order By ReferenceID, SourceDefinitionID"
		Dim dtGrantSources As DataTable = QueryDatabaseForTable("DLTR_ListLineItems", strSQL)
		strSQL = "Select ReferenceID, IncomeType from DL_ListLineItems Order By ReferenceID, IncomeType"
		Dim dtIncomeTypes As DataTable = QueryDatabaseForTable("DLIC_ListLineItems", strSQL)
		strSQL = "Select * from DL_RecipientSummaryInformation Order By hfID, State"
		Dim dtSummary As DataTable = QueryDatabaseForTable("DL_RecipientSummaryInformation", strSQL)
		Dim dtRows() As DataRow
		Dim dtGrantRows() As DataRow
		Dim dtContributionRows() As DataRow
		Dim dtSourceRows() As DataRow
		Dim blnNotDecember As Boolean = False
		Dim blnDecember As Boolean = False
		Dim strHFID As String = String.Empty
		Dim strRecipientID As String = String.Empty
		Dim strName As String = String.Empty
		Dim strAddr1 As String = String.Empty
		Dim strAddr2 As String = String.Empty
		Dim decQuarterTotal As Decimal = 00.00
		Dim decGrantTotal As Decimal = 00.00

		Dim objMainSecurityManager As New WELSANOR.MainSecurityManager

		strSQL = "SELECT * FROM ISBS_RecipientsTransferred " & _
						 "WHERE TransactonDateTime >= '" & datQuarterFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' " & _
						 "AND TransactonDateTime <= '" & datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' " & _
						 "ORDER By ISBS_ID"
		Using dbConnection As New SqlCeConnection(g_strConnectionString)
			Using dbCommand As New SqlCeCommand(strSQL, dbConnection)
				dbConnection.Open()
				Try
					Using drReader As SqlCeDataReader = dbCommand.ExecuteReader()
						Do While drReader.Read
							strHFID = "hfID = " & drReader("ISBS_ID").ToString
							' Only the first summary row matching the hfID is used.
							dtRows = dtSummary.Select(strHFID)
							If dtRows.Length <> 0 Then
								' Column 51 of the summary row is compared with the current state;
								' recipients in other states add nothing.
								If dtRows(0)(51) = strState Then
									' The total is reset for each recipient, while decQuarterTotal
									' is reset for each matched row below.
									decGrantTotal = 00.00
									strRecipientID = IIf(Not IsDBNull(dtRows(0)(4)), dtRows(0)(4), "")
									strName = IIf(Not IsDBNull(dtRows(0)(1)), dtRows(0)(1), "")
									strAddr1 = IIf(Not IsDBNull(dtRows(0)(2)), dtRows(0)(2), "")
									strAddr2 = IIf(Not IsDBNull(dtRows(0)(3)), dtRows(0)(3), "")
									strHFID = "RecipientID = " & drReader("ISBS_RecipientID").ToString
									' Each matched row's column 0 is then used as the ReferenceID
									' that selects its detail rows from dtGrants.
									dtGrantRows = dtContributions.Select(strHFID, "EncounterDate, ResolutionNumber")
									' Column 62 sets the December flag; a null value leaves it False.
									blnDecember = Not IsDBNull(dtRows(0)(62)) AndAlso CType(dtRows(0)(62), Boolean)
									For dtGrantIndex As Integer = 0 To dtGrantRows.GetUpperBound(0)
										strHFID = "ReferenceID = " & dtGrantRows(dtGrantIndex)(0).ToString
										dtContributionRows = dtGrants.Select(strHFID, "userOrder")
										decQuarterTotal = 00.00
										For dtContributionIndex As Integer = 0 To dtContributionRows.GetUpperBound(0)
											If CType(dtContributionRows(dtContributionIndex)(20), Boolean) Then
												strHFID = "ReferenceID = " & dtContributionRows(dtContributionIndex)(19).ToString
												dtSourceRows = dtGrantSources.Select(strHFID)
												' Not (... = False) holds only when summary column
												' 19 is set and either the December flag or source
												' column 5 is set; only then is detail column 11
												' added.
												If Not ((CType(dtRows(0)(19), Boolean) AndAlso (blnDecember Or dtSourceRows(0)(5))) = False) Then
													decQuarterTotal += dtContributionRows(dtContributionIndex)(11)
												End If
											Else
												strHFID = "ReferenceID = " & dtContributionRows(dtContributionIndex)(19).ToString
												dtSourceRows = dtIncomeTypes.Select(strHFID)
												' Income type 2 makes blnNotDecember False and any
												' other value makes it True; unless the December
												' flag is set, column 7 must equal this value.
												blnNotDecember = IIf(dtSourceRows(0)(1) = 2, False, True)
												If Not ((CType(dtRows(0)(19), Boolean) AndAlso (blnDecember Or (dtSourceRows(0)(7) = blnNotDecember))) = False) Then
													decQuarterTotal += dtContributionRows(dtContributionIndex)(11)
												End If
											End If
										Next
										decGrantTotal += decQuarterTotal
									Next  'Grant Rows
									' Recipients whose total is zero or negative get no grid row.
									' For example, detail amounts 100 and 50 that both qualify
									' give 150, which is shown as 150.00 and added to
									' decTotalAmount.
									If decGrantTotal > 00.00 Then
										fg1.Rows.Add()
										If strRecipientID.Length > 0 Then fg1.Item(fg1.Rows.Count - 1, 1) = objMainSecurityManager.StringDecrypt(strRecipientID, g_MSGText)
										fg1.Item(fg1.Rows.Count - 1, 2) = strName
										fg1.Item(fg1.Rows.Count - 1, 3) = strAddr1
										fg1.Item(fg1.Rows.Count - 1, 4) = FormatNumber(decGrantTotal, 2)
										decTotalAmount += decGrantTotal
									End If
								End If
							End If
						Loop
					End Using
				Catch ex As Exception
					' Any exception stops the whole reader loop, for example a detail row whose
					' ReferenceID finds no lookup row. Rows already added stay in the grid.
					AMEMessageBoxShow(0, ex.Message)
				Finally
					dbConnection.Close()
				End Try
			End Using
		End Using
	End Sub

#End Region

End Module
