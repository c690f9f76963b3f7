Option Strict On
Option Explicit On


Namespace WindowsApplication_1099
	<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class PR_TimeCardDetails
		Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged
		
		Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
		
		Private _Id As Long
		
		Private _PostID As Global.System.Nullable(Of Long)
		
		Private _DateTimeCard As Global.System.Nullable(Of Date)
		
		Private _DateTimeIn1 As Global.System.Nullable(Of Date)
		
		Private _DateTimeOut1 As Global.System.Nullable(Of Date)
		
		Private _DateTimeIn2 As Global.System.Nullable(Of Date)
		
		Private _DateTimeOut2 As Global.System.Nullable(Of Date)
		
		Private _TotalTime As Global.System.Nullable(Of Integer)
		
		Private _BreakTime As Global.System.Nullable(Of Integer)
		
		Private _RegHours As Global.System.Nullable(Of Integer)
		
		Private _OTHours As Global.System.Nullable(Of Integer)
		
		Private _DTHours As Global.System.Nullable(Of Integer)
		
		Private _PR_TimeCard As Global.System.Data.Linq.EntityRef(Of PR_TimeCard)
		
		Public Sub New()
			MyBase.New
			Me._PR_TimeCard = CType(Nothing,Global.System.Data.Linq.EntityRef(Of PR_TimeCard))
		End Sub
		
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
		
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostID", DbType:="BigInt")>  _
		Public Property PostID() As Global.System.Nullable(Of Long)
			Get
				Return Me._PostID
			End Get
			Set
				If (Me._PostID.Equals(value) = false) Then
					If Me._PR_TimeCard.HasLoadedOrAssignedValue Then
						Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
					End If
					Me.SendPropertyChanging
					Me._PostID = value
					Me.SendPropertyChanged("PostID")
				End If
				
			End Set
		End Property
		
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateTimeCard", DbType:="DateTime")>  _
		Public Property DateTimeCard() As Global.System.Nullable(Of Date)
			Get
				Return Me._DateTimeCard
			End Get
			Set
				If (Me._DateTimeCard.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._DateTimeCard = value
					Me.SendPropertyChanged("DateTimeCard")
				End If
				
			End Set
		End Property
		
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateTimeIn1", DbType:="DateTime")>  _
		Public Property DateTimeIn1() As Global.System.Nullable(Of Date)
			Get
				Return Me._DateTimeIn1
			End Get
			Set
				If (Me._DateTimeIn1.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._DateTimeIn1 = value
					Me.SendPropertyChanged("DateTimeIn1")
				End If
				
			End Set
		End Property
		
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateTimeOut1", DbType:="DateTime")>  _
		Public Property DateTimeOut1() As Global.System.Nullable(Of Date)
			Get
				Return Me._DateTimeOut1
			End Get
			Set
				If (Me._DateTimeOut1.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._DateTimeOut1 = value
					Me.SendPropertyChanged("DateTimeOut1")
				End If
				
			End Set
		End Property
		
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateTimeIn2", DbType:="DateTime")>  _
		Public Property DateTimeIn2() As Global.System.Nullable(Of Date)
			Get
				Return Me._DateTimeIn2
			End Get
			Set
				If (Me._DateTimeIn2.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._DateTimeIn2 = value
					Me.SendPropertyChanged("DateTimeIn2")
				End If
				
			End Set
		End Property
		
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateTimeOut2", DbType:="DateTime")>  _
		Public Property DateTimeOut2() As Global.System.Nullable(Of Date)
			Get
				Return Me._DateTimeOut2
			End Get
			Set
				If (Me._DateTimeOut2.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._DateTimeOut2 = value
					Me.SendPropertyChanged("DateTimeOut2")
				End If
				
			End Set
		End Property
		
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TotalTime", DbType:="Int")>  _
		Public Property TotalTime() As Global.System.Nullable(Of Integer)
			Get
				Return Me._TotalTime
			End Get
			Set
				If (Me._TotalTime.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._TotalTime = value
					Me.SendPropertyChanged("TotalTime")
				End If
				
			End Set
		End Property
		
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BreakTime", DbType:="Int")>  _
		Public Property BreakTime() As Global.System.Nullable(Of Integer)
			Get
				Return Me._BreakTime
			End Get
			Set
				If (Me._BreakTime.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._BreakTime = value
					Me.SendPropertyChanged("BreakTime")
				End If
				
			End Set
		End Property
		
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RegHours", DbType:="Int")>  _
		Public Property RegHours() As Global.System.Nullable(Of Integer)
			Get
				Return Me._RegHours
			End Get
			Set
				If (Me._RegHours.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._RegHours = value
					Me.SendPropertyChanged("RegHours")
				End If
				
			End Set
		End Property
		
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OTHours", DbType:="Int")>  _
		Public Property OTHours() As Global.System.Nullable(Of Integer)
			Get
				Return Me._OTHours
			End Get
			Set
				If (Me._OTHours.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._OTHours = value
					Me.SendPropertyChanged("OTHours")
				End If
				
			End Set
		End Property
		
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DTHours", DbType:="Int")>  _
		Public Property DTHours() As Global.System.Nullable(Of Integer)
			Get
				Return Me._DTHours
			End Get
			Set
				If (Me._DTHours.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._DTHours = value
					Me.SendPropertyChanged("DTHours")
				End If
				
			End Set
		End Property
		
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="TimeCardID", Storage:="_PR_TimeCard", ThisKey:="PostID", OtherKey:="Id", IsForeignKey:=true)>  _
		Public Property PR_TimeCard() As PR_TimeCard
			Get
				Return Me._PR_TimeCard.Entity
			End Get
			Set
				Dim previousValue As PR_TimeCard = Me._PR_TimeCard.Entity
				If ((Object.Equals(previousValue, value) = false)  _
							OrElse (Me._PR_TimeCard.HasLoadedOrAssignedValue = false)) Then
					Me.SendPropertyChanging
					If ((previousValue Is Nothing)  _
								= false) Then
						Me._PR_TimeCard.Entity = Nothing
						previousValue.PR_TimeCardDetails.Remove(Me)
					End If
					Me._PR_TimeCard.Entity = value
					If ((value Is Nothing)  _
								= false) Then
						value.PR_TimeCardDetails.Add(Me)
						Me._PostID = value.Id
					Else
						Me._PostID = CType(Nothing, Global.System.Nullable(Of Long))
					End If
					Me.SendPropertyChanged("PR_TimeCard")
				End If
				
			End Set
		End Property
		
    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
		
		Protected Overridable Sub SendPropertyChanging()
			If ((Me.PropertyChangingEvent Is Nothing)  _
						= false) Then
				RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
			End If
			
		End Sub
		
		Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
			If ((Me.PropertyChangedEvent Is Nothing)  _
						= false) Then
				RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
			End If
			
		End Sub
		
	End Class
	
End Namespace
