Option Strict Off
Option Explicit On

Namespace WindowsApplication_1099
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class PR_DeductionInformation
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	Private _Amount As System.Nullable(Of Decimal)
	
	Private _PostID As System.Nullable(Of Long)
	
	Private _StateCode As String
	
	Private _LocalID As System.Nullable(Of Long)
	
	Private _Id As Long
	
	Private _IdDescription As System.Nullable(Of Long)
	
	Private _AddCode As String
	
	Private _Main_CheckRegister As System.Data.Linq.EntityRef(Of Main_CheckRegister)
	
	Private _PR_Descriptions As System.Data.Linq.EntityRef(Of PR_Descriptions)
	
	Private _PR_LocalityCode As System.Data.Linq.EntityRef(Of PR_LocalityCode)
	
	Public Sub New()
		MyBase.New
		Me._Main_CheckRegister = New System.Data.Linq.EntityRef(Of Main_CheckRegister)
		Me._PR_Descriptions = New System.Data.Linq.EntityRef(Of PR_Descriptions)
		Me._PR_LocalityCode = New System.Data.Linq.EntityRef(Of PR_LocalityCode)
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Amount", DbType:="Decimal(18,2)")>  _
	Public Property Amount() As System.Nullable(Of Decimal)
		Get
			Return Me._Amount
		End Get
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
		Get
			Return Me._PostID
		End Get
		Set
			If (Me._PostID.Equals(value) = false) Then
				If Me._Main_CheckRegister.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._PostID = value
				Me.SendPropertyChanged("PostID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StateCode", DbType:="NVarChar(2)")>  _
	Public Property StateCode() As String
		Get
			Return Me._StateCode
		End Get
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
		Get
			Return Me._LocalID
		End Get
		Set
			If (Me._LocalID.Equals(value) = false) Then
				If Me._PR_LocalityCode.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._LocalID = value
				Me.SendPropertyChanged("LocalID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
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
		Get
			Return Me._IdDescription
		End Get
		Set
			If (Me._IdDescription.Equals(value) = false) Then
				If Me._PR_Descriptions.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._IdDescription = value
				Me.SendPropertyChanged("IdDescription")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AddCode", DbType:="NVarChar(10)")>  _
	Public Property AddCode() As String
		Get
			Return Me._AddCode
		End Get
		Set
			If (String.Equals(Me._AddCode, value) = false) Then
				Me.SendPropertyChanging
				Me._AddCode = value
				Me.SendPropertyChanged("AddCode")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CheckID", Storage:="_Main_CheckRegister", ThisKey:="PostID,PostID,PostID", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
	Public Property Main_CheckRegister() As Main_CheckRegister
		Get
			Return Me._Main_CheckRegister.Entity
		End Get
		Set
			Dim previousValue As Main_CheckRegister = Me._Main_CheckRegister.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._Main_CheckRegister.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._Main_CheckRegister.Entity = Nothing
					previousValue.PR_DeductionInformation.Remove(Me)
				End If
				Me._Main_CheckRegister.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.PR_DeductionInformation.Add(Me)
					Me._PostID = value.Id
					Me._PostID = value.Id
					Me._PostID = value.Id
				Else
					Me._PostID = CType(Nothing,Long?)
					Me._PostID = CType(Nothing,Long?)
					Me._PostID = CType(Nothing,Long?)
				End If
				Me.SendPropertyChanged("Main_CheckRegister")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_Descriptions", ThisKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", OtherKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
	Public Property PR_Descriptions() As PR_Descriptions
		Get
			Return Me._PR_Descriptions.Entity
		End Get
		Set
			Dim previousValue As PR_Descriptions = Me._PR_Descriptions.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._PR_Descriptions.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._PR_Descriptions.Entity = Nothing
					previousValue.PR_DeductionInformation.Remove(Me)
				End If
				Me._PR_Descriptions.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.PR_DeductionInformation.Add(Me)
					Me._IdDescription = value.Id
					Me._IdDescription = value.Id
					Me._IdDescription = value.Id
					Me._IdDescription = value.Id
					Me._IdDescription = value.Id
					Me._IdDescription = value.Id
					Me._IdDescription = value.Id
					Me._IdDescription = value.Id
					Me._IdDescription = value.Id
				Else
					Me._IdDescription = CType(Nothing,Long?)
					Me._IdDescription = CType(Nothing,Long?)
					Me._IdDescription = CType(Nothing,Long?)
					Me._IdDescription = CType(Nothing,Long?)
					Me._IdDescription = CType(Nothing,Long?)
					Me._IdDescription = CType(Nothing,Long?)
					Me._IdDescription = CType(Nothing,Long?)
					Me._IdDescription = CType(Nothing,Long?)
					Me._IdDescription = CType(Nothing,Long?)
				End If
				Me.SendPropertyChanged("PR_Descriptions")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LocalID", Storage:="_PR_LocalityCode", ThisKey:="LocalID,LocalID,LocalID", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
	Public Property PR_LocalityCode() As PR_LocalityCode
		Get
			Return Me._PR_LocalityCode.Entity
		End Get
		Set
			Dim previousValue As PR_LocalityCode = Me._PR_LocalityCode.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._PR_LocalityCode.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._PR_LocalityCode.Entity = Nothing
					previousValue.PR_DeductionInformation.Remove(Me)
				End If
				Me._PR_LocalityCode.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.PR_DeductionInformation.Add(Me)
					Me._LocalID = value.Id
					Me._LocalID = value.Id
					Me._LocalID = value.Id
				Else
					Me._LocalID = CType(Nothing,Long?)
					Me._LocalID = CType(Nothing,Long?)
					Me._LocalID = CType(Nothing,Long?)
				End If
				Me.SendPropertyChanged("PR_LocalityCode")
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		If (Not (Me.PropertyChangingEvent) Is Nothing) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If (Not (Me.PropertyChangedEvent) Is Nothing) Then
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class
End Namespace
