Imports System.Math
Imports C1.C1Pdf
Imports System.IO
Imports System.Data.Linq.SqlClient
Imports System.Data.Linq
Imports System.Drawing
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Command
Imports System.Security.Cryptography
Imports System.Reflection


Partial Module Module_Main
#Region "Printing Pdf From Payroll Section"

	Friend Sub PrintPdfFileFromPayroll(ByVal strFileName As String)
		Dim strPathFile As String
		' Documents are looked up under the executable's folder and opened with the program
		' Windows associates with the file.
		strPathFile = My.Application.Info.DirectoryPath & "\Documents\" & strFileName
		If File.Exists(strPathFile) Then
			'Open File with existing program/application
			System.Diagnostics.Process.Start(strPathFile)
		Else
			strPathFile = My.Application.Info.DirectoryPath & "\Documents\Default.txt"
			System.Diagnostics.Process.Start(strPathFile)
		End If
	End Sub

#End Region
	Friend Function GetStateID(ByVal strState As String, ByVal StateType As PR_StateIDType) As String
		Dim _myDB As MyDatabaseContext
		Dim myState As PR_StateID
		Dim strStateID As String = String.Empty
		Try
			_myDB = New MyDatabaseContext(g_strConnectionString)
			' Tracking is switched off before the first query because LINQ to SQL rejects the
			' change once a query has run. These lookups only read.
			_myDB.ObjectTrackingEnabled = False
			' A state is kept under its postal code; a name asked for (the state tab's) is read
			' under its code too.
			Dim strCode As String = GetStateCode(strState)
			myState = (From C In _myDB.PR_StateID
					   Where C.StateCode.Equals(strState) Or C.StateCode.Equals(strCode)
					   Select C).FirstOrDefault
			If myState IsNot Nothing Then
				Select Case StateType
					Case PR_StateIDType.SUI
						strStateID = myState.SUIID
					Case PR_StateIDType.SWT
						strStateID = myState.SWTID
					Case PR_StateIDType.State
						strStateID = myState.AuxNumber
				End Select
			End If
			' Empty when no row matches the state code or the type is not SUI, SWT or State.
			Return strStateID
		Catch ex As Exception
			Return ""
		End Try
	End Function


	Friend Function GetPreTaxMethodType(ByVal lnID As Long) As Integer
		Dim _myDB As MyDatabaseContext
		Dim _nType As Integer = 0
		Dim _n As Short?
		Try
			_myDB = New MyDatabaseContext(g_strConnectionString)
			_myDB.ObjectTrackingEnabled = False
			_n = (From C In _myDB.PR_PreTaxDeduction
				  Where C.IdDescription.Equals(lnID)
				  Select C.TaxMethod).FirstOrDefault
			' A missing row and a null TaxMethod both give 0.
			If _n.HasValue Then _nType = _n.Value
			Return _nType
		Catch ex As Exception
			Return 0
		End Try
	End Function

	Friend Function GetStateTaxesInfo(ByVal strState As String, ByVal strYear As String, ByVal intPos As Integer) As Decimal
		Dim _myDB As MyDatabaseContext
		Dim _decValue As Decimal = 0
		Dim myInfo As PR_StateTaxes
		Try
			_myDB = New MyDatabaseContext(g_strConnectionString)
			_myDB.ObjectTrackingEnabled = False
			' If several rows match, FirstOrDefault has no ordering, so whichever one the database
			' returns first is used.
			' The rates screen keeps a state's rates under its postal code; a name asked for (the
			' state tab's) is read under its code too.
			Dim strCode As String = GetStateCode(strState)
			myInfo = (From C In _myDB.PR_StateTaxes
					  Where (C.State.Equals(strState) Or C.State.Equals(strCode)) _
					  And C.Year.Equals(strYear) _
					  And C.PosID.Equals(intPos)
					  Select C).FirstOrDefault

			If myInfo IsNot Nothing Then
				_decValue = myInfo.Rate
			End If
			Return _decValue
		Catch ex As Exception
			Return 0.0
		End Try
	End Function

	Friend Function GetStateMinimumWageInfo(ByVal strYear As String, ByVal strState As String) As Decimal
		Dim _myDB As MyDatabaseContext
		Dim _decValue As Decimal = 0
		Dim myInfo As PR_StateTaxes
		Dim _intPos As Integer = 0
		Try

			' The minimum wage sits in PR_StateTaxes under a PosID that differs by state, and any
			' state not listed reads PosID 4. A state given by its postal code (the entries') is
			' placed by its name.
			Select Case GetStateName(strState)
				Case "California", "Connecticut"
					_intPos = 2

				Case "Colorado", "Florida", "Idaho", "Kansas", "Maryland", "Minnesota", "North Carolina", "Tennessee", "State_Placeholder_01", "State_Placeholder_02", "State_Placeholder_03", "State_Placeholder_04"
					_intPos = 5

				Case "South Carolina", "South Caroline", "Utah", "State_Placeholder_05", "State_Placeholder_06", "State_Placeholder_07", "State_Placeholder_08"
					_intPos = 6

				Case "Virginia", "New Jersey", "State_Placeholder_09", "State_Placeholder_10", "State_Placeholder_11", "State_Placeholder_12"
					_intPos = 7
				Case "Pennsylvania"
					_intPos = 10
				Case "West Virginia", "New York"
					_intPos = 8
				Case "State_Placeholder_13"
					_intPos = 15

				Case Else
					_intPos = 4
			End Select

			_myDB = New MyDatabaseContext(g_strConnectionString)
			_myDB.ObjectTrackingEnabled = False
			Dim strCode As String = GetStateCode(strState)
			myInfo = (From C In _myDB.PR_StateTaxes
					  Where (C.State.Equals(strState) Or C.State.Equals(strCode)) _
					  And C.Year.Equals(strYear) _
					  And C.PosID.Equals(_intPos)
					  Select C).FirstOrDefault

			If myInfo IsNot Nothing Then
				_decValue = myInfo.Rate
			End If
			' Zero means either no row or a failed query; callers cannot tell which.
			Return _decValue
		Catch ex As Exception
			Return 0.0
		End Try
	End Function

End Module
