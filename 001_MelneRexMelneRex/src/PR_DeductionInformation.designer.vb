Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class PR_DeductionInformation
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = new PropertyChangingEventArgs(String.Empty)
	
	Private _Amount As System.Nullable(Of Decimal)
	
	Private _PostID As System.Nullable(Of Long)
	
	Private _StateCode As String
	
	Private _LocalID As System.Nullable(Of Long)
	
	Private _Id As Long
	
	Private _IdDescription As System.Nullable(Of Long)
	
	Private _AddCode As String
	
	Private _DeductionVendor As String
	
	Private _DeductionInsurance As String
	
	Private _DeductionBank As String
	
	Private _DeductionPay As System.Nullable(Of Decimal)
	
	Private _DeductionRunsID As System.Nullable(Of Integer)
	
	Private _CheckNumber As String
	
	Private _Main_CheckRegister As EntityRef(Of Main_CheckRegister)
	
	Private _PR_Descriptions As EntityRef(Of PR_Descriptions)
	
	Private _PR_LocalityCode As EntityRef(Of PR_LocalityCode)
	
	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
	Public Sub New()
		MyBase.New
		Me._Main_CheckRegister = CType(Nothing,EntityRef(Of Main_CheckRegister))
		Me._PR_Descriptions = CType(Nothing,EntityRef(Of PR_Descriptions))
		Me._PR_LocalityCode = CType(Nothing,EntityRef(Of PR_LocalityCode))
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Amount", DbType:="Decimal(18,2)")>  _
	Public Property Amount() As System.Nullable(Of Decimal)
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Get
			Return Me._Amount
		End Get
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Set
			If (Me._Amount.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Amount = value
				Me.SendPropertyChanged("Amount")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostID", DbType:="BigInt")>  _
	Public Property PostID() As System.Nullable(Of Long)
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Get
			Return Me._PostID
		End Get
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Set
			If (Me._PostID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PostID = value
				Me.SendPropertyChanged("PostID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StateCode", DbType:="NVarChar(2)")>  _
	Public Property StateCode() As String
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Get
			Return Me._StateCode
		End Get
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Set
			If (String.Equals(Me._StateCode, value) = false) Then
				Me.SendPropertyChanging
				Me._StateCode = value
				Me.SendPropertyChanged("StateCode")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LocalID", DbType:="BigInt")>  _
	Public Property LocalID() As System.Nullable(Of Long)
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Get
			Return Me._LocalID
		End Get
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Set
			If (Me._LocalID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._LocalID = value
				Me.SendPropertyChanged("LocalID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Get
			Return Me._Id
		End Get
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Set
			If ((Me._Id = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._Id = value
				Me.SendPropertyChanged("Id")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idDescription", Storage:="_IdDescription", DbType:="BigInt")>  _
	Public Property IdDescription() As System.Nullable(Of Long)
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Get
			Return Me._IdDescription
		End Get
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Set
			If (Me._IdDescription.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._IdDescription = value
				Me.SendPropertyChanged("IdDescription")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AddCode", DbType:="NVarChar(10)")>  _
	Public Property AddCode() As String
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Get
			Return Me._AddCode
		End Get
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Set
			If (String.Equals(Me._AddCode, value) = false) Then
				Me.SendPropertyChanging
				Me._AddCode = value
				Me.SendPropertyChanged("AddCode")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DeductionVendor", DbType:="NVarChar(50)")>  _
	Public Property DeductionVendor() As String
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Get
			Return Me._DeductionVendor
		End Get
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Set
			If (String.Equals(Me._DeductionVendor, value) = false) Then
				Me.SendPropertyChanging
				Me._DeductionVendor = value
				Me.SendPropertyChanged("DeductionVendor")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DeductionInsurance", DbType:="NVarChar(50)")>  _
	Public Property DeductionInsurance() As String
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Get
			Return Me._DeductionInsurance
		End Get
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Set
			If (String.Equals(Me._DeductionInsurance, value) = false) Then
				Me.SendPropertyChanging
				Me._DeductionInsurance = value
				Me.SendPropertyChanged("DeductionInsurance")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DeductionBank", DbType:="NVarChar(50)")>  _
	Public Property DeductionBank() As String
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Get
			Return Me._DeductionBank
		End Get
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Set
			If (String.Equals(Me._DeductionBank, value) = false) Then
				Me.SendPropertyChanging
				Me._DeductionBank = value
				Me.SendPropertyChanged("DeductionBank")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DeductionPay", DbType:="Decimal(18,2)")>  _
	Public Property DeductionPay() As System.Nullable(Of Decimal)
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Get
			Return Me._DeductionPay
		End Get
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Set
			If (Me._DeductionPay.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._DeductionPay = value
				Me.SendPropertyChanged("DeductionPay")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DeductionRunsID", DbType:="Int")>  _
	Public Property DeductionRunsID() As System.Nullable(Of Integer)
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Get
			Return Me._DeductionRunsID
		End Get
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Set
			If (Me._DeductionRunsID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._DeductionRunsID = value
				Me.SendPropertyChanged("DeductionRunsID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckNumber", DbType:="NVarChar(50)")>  _
	Public Property CheckNumber() As String
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Get
			Return Me._CheckNumber
		End Get
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Set
			If (String.Equals(Me._CheckNumber, value) = false) Then
				Me.SendPropertyChanging
				Me._CheckNumber = value
				Me.SendPropertyChanged("CheckNumber")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CheckID", Storage:="_Main_CheckRegister", ThisKey:="PostID,PostID,PostID", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
	Public Property Main_CheckRegister() As Main_CheckRegister
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Get
			Return Me._Main_CheckRegister.Entity
		End Get
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Set
			Dim previousValue As Main_CheckRegister = Me._Main_CheckRegister.Entity
			If ((previousValue Is value)  _
						= false) Then
				Me.SendPropertyChanging
				If (Not (previousValue) Is Nothing) Then
					Me._Main_CheckRegister.Entity = Nothing
					previousValue.PR_DeductionInformation.Remove(Me)
				End If
				Me._Main_CheckRegister.Entity = value
				If (Not (value) Is Nothing) Then
					value.PR_DeductionInformation.Add(Me)
					Me._PostID = value.Id
				Else
					Me._PostID = CType(Nothing,System.Nullable(Of Long))
				End If
				Me.SendPropertyChanged("Main_CheckRegister")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_Descriptions", ThisKey:="IdDescription,IdDescription,IdDescription,IdDescription,"& _ 
			"IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", OtherKey:="Id,Id,Id,Id,"& _ 
			"Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
	Public Property PR_Descriptions() As PR_Descriptions
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Get
			Return Me._PR_Descriptions.Entity
		End Get
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Set
			Dim previousValue As PR_Descriptions = Me._PR_Descriptions.Entity
			If ((previousValue Is value)  _
						= false) Then
				Me.SendPropertyChanging
				If (Not (previousValue) Is Nothing) Then
					Me._PR_Descriptions.Entity = Nothing
					previousValue.PR_DeductionInformation.Remove(Me)
				End If
				Me._PR_Descriptions.Entity = value
				If (Not (value) Is Nothing) Then
					value.PR_DeductionInformation.Add(Me)
					Me._IdDescription = value.Id
				Else
					Me._IdDescription = CType(Nothing,System.Nullable(Of Long))
				End If
				Me.SendPropertyChanged("PR_Descriptions")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LocalID", Storage:="_PR_LocalityCode", ThisKey:="LocalID,LocalID,LocalID", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
	Public Property PR_LocalityCode() As PR_LocalityCode
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Get
			Return Me._PR_LocalityCode.Entity
		End Get
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Set
			Dim previousValue As PR_LocalityCode = Me._PR_LocalityCode.Entity
			If ((previousValue Is value)  _
						= false) Then
				Me.SendPropertyChanging
				If (Not (previousValue) Is Nothing) Then
					Me._PR_LocalityCode.Entity = Nothing
					previousValue.PR_DeductionInformation.Remove(Me)
				End If
				Me._PR_LocalityCode.Entity = value
				If (Not (value) Is Nothing) Then
					value.PR_DeductionInformation.Add(Me)
					Me._LocalID = value.Id
				Else
					Me._LocalID = CType(Nothing,System.Nullable(Of Long))
				End If
				Me.SendPropertyChanged("PR_LocalityCode")
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
	End Sub
End Class
