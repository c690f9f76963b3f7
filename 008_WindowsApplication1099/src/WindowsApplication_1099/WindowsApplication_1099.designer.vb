Option Infer On

Imports System
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Collections.Generic
Imports System.ComponentModel
Namespace WindowsApplication_1099
	
	<Table()>  _
	Partial Public Class PR_TaxDirectDepositInfo
		Implements INotifyPropertyChanging, INotifyPropertyChanged
		
		Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
		
		Private _Id As Long
		
		Private _State As String
		
		Private _RoutingNumber As String
		
		Private _AccountNumber As String
		
		Private _FederalTax As System.Nullable(Of Boolean)
		
		Private _CreateDate As System.Nullable(Of Date)
		
		Private _ChangedDate As System.Nullable(Of Date)
		
    #Region "Extensibility Method Definitions"
    Partial Private Sub OnLoaded()
    End Sub
    Partial Private Sub OnValidate(action As ChangeAction)
    End Sub
    Partial Private Sub OnCreated()
    End Sub
    #End Region
		
		Public Sub New()
			MyBase.New
			OnCreated
		End Sub
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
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
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_State", DbType:="NVarChar(2)")>  _
		Public Property State() As String
			Get
				Return Me._State
			End Get
			Set
				If (String.Equals(Me._State, value) = false) Then
					Me.SendPropertyChanging
					Me._State = value
					Me.SendPropertyChanged("State")
				End If
				
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RoutingNumber", DbType:="NVarChar(50)")>  _
		Public Property RoutingNumber() As String
			Get
				Return Me._RoutingNumber
			End Get
			Set
				If (String.Equals(Me._RoutingNumber, value) = false) Then
					Me.SendPropertyChanging
					Me._RoutingNumber = value
					Me.SendPropertyChanged("RoutingNumber")
				End If
				
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountNumber", DbType:="NVarChar(50)")>  _
		Public Property AccountNumber() As String
			Get
				Return Me._AccountNumber
			End Get
			Set
				If (String.Equals(Me._AccountNumber, value) = false) Then
					Me.SendPropertyChanging
					Me._AccountNumber = value
					Me.SendPropertyChanged("AccountNumber")
				End If
				
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FederalTax", DbType:="Bit")>  _
		Public Property FederalTax() As System.Nullable(Of Boolean)
			Get
				Return Me._FederalTax
			End Get
			Set
				If (Me._FederalTax.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._FederalTax = value
					Me.SendPropertyChanged("FederalTax")
				End If
				
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
		Public Property CreateDate() As System.Nullable(Of Date)
			Get
				Return Me._CreateDate
			End Get
			Set
				If (Me._CreateDate.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._CreateDate = value
					Me.SendPropertyChanged("CreateDate")
				End If
				
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>  _
		Public Property ChangedDate() As System.Nullable(Of Date)
			Get
				Return Me._ChangedDate
			End Get
			Set
				If (Me._ChangedDate.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._ChangedDate = value
					Me.SendPropertyChanged("ChangedDate")
				End If
				
			End Set
		End Property
		
		Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
		
		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
		
		Protected Overridable Sub SendPropertyChanging()
			If ((Me.PropertyChangingEvent Is Nothing)  _
						= false) Then
				RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
			End If
			
		End Sub
		
		Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
			If ((Me.PropertyChangedEvent Is Nothing)  _
						= false) Then
				RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
			End If
			
		End Sub
	End Class
	
	<Table()>  _
	Partial Public Class PR_TaxInformation
		Implements INotifyPropertyChanging, INotifyPropertyChanged
		
		Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
		
		Private _Quarter As System.Nullable(Of Short)
		
		Private _Year As System.Nullable(Of Short)
		
		Private _State As String
		
		Private _PostID As Long
		
		Private _Id As Long
		
		Private _IdDescription As System.Nullable(Of Long)
		
		Private _IdPayee As System.Nullable(Of Long)
		
		Private _TaxAmount As System.Nullable(Of Decimal)
		
		Private _CombinedStateElectronicDeposit As System.Nullable(Of Boolean)
		
		Private _Main_CheckRegister As EntityRef(Of Main_CheckRegister)
		
		Private _PR_Descriptions As EntityRef(Of PR_Descriptions)
		
		Private _PR_TaxDepositPayeeInformation As EntityRef(Of PR_TaxDepositPayeeInformation)
		
    #Region "Extensibility Method Definitions"
    Partial Private Sub OnLoaded()
    End Sub
    Partial Private Sub OnValidate(action As ChangeAction)
    End Sub
    Partial Private Sub OnCreated()
    End Sub
    #End Region
		
		Public Sub New()
			MyBase.New
			Me._Main_CheckRegister = New EntityRef(Of Main_CheckRegister)
			Me._PR_Descriptions = New EntityRef(Of PR_Descriptions)
			Me._PR_TaxDepositPayeeInformation = New EntityRef(Of PR_TaxDepositPayeeInformation)
			OnCreated
		End Sub
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Quarter", DbType:="SmallInt")>  _
		Public Property Quarter() As System.Nullable(Of Short)
			Get
				Return Me._Quarter
			End Get
			Set
				If (Me._Quarter.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._Quarter = value
					Me.SendPropertyChanged("Quarter")
				End If
				
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Year", DbType:="SmallInt")>  _
		Public Property Year() As System.Nullable(Of Short)
			Get
				Return Me._Year
			End Get
			Set
				If (Me._Year.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._Year = value
					Me.SendPropertyChanged("Year")
				End If
				
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_State", DbType:="NVarChar(2)")>  _
		Public Property State() As String
			Get
				Return Me._State
			End Get
			Set
				If (String.Equals(Me._State, value) = false) Then
					Me.SendPropertyChanging
					Me._State = value
					Me.SendPropertyChanged("State")
				End If
				
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostID", DbType:="BigInt NOT NULL")>  _
		Public Property PostID() As Long
			Get
				Return Me._PostID
			End Get
			Set
				If ((Me._PostID = value)  _
							= false) Then
					If (Me._Main_CheckRegister.HasLoadedOrAssignedValue = true) Then
						Throw New ForeignKeyReferenceAlreadyHasValueException()
					End If
					
					Me.SendPropertyChanging
					Me._PostID = value
					Me.SendPropertyChanged("PostID")
				End If
				
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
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
					Me.SendPropertyChanging
					Me._IdDescription = value
					Me.SendPropertyChanged("IdDescription")
				End If
				
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idPayee", Storage:="_IdPayee", DbType:="BigInt")>  _
		Public Property IdPayee() As System.Nullable(Of Long)
			Get
				Return Me._IdPayee
			End Get
			Set
				If (Me._IdPayee.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._IdPayee = value
					Me.SendPropertyChanged("IdPayee")
				End If
				
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxAmount", DbType:="Decimal(18,2)")>  _
		Public Property TaxAmount() As System.Nullable(Of Decimal)
			Get
				Return Me._TaxAmount
			End Get
			Set
				If (Me._TaxAmount.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._TaxAmount = value
					Me.SendPropertyChanged("TaxAmount")
				End If
				
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CombinedStateElectronicDeposit", DbType:="Bit")>  _
		Public Property CombinedStateElectronicDeposit() As System.Nullable(Of Boolean)
			Get
				Return Me._CombinedStateElectronicDeposit
			End Get
			Set
				If (Me._CombinedStateElectronicDeposit.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._CombinedStateElectronicDeposit = value
					Me.SendPropertyChanged("CombinedStateElectronicDeposit")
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
				If ((Object.Equals(previousValue, value)  _
							= false)  _
							OrElse (Me._Main_CheckRegister.HasLoadedOrAssignedValue = false)) Then
					Me.SendPropertyChanging
					If ((previousValue Is Nothing)  _
								= false) Then
						Me._Main_CheckRegister.Entity = Nothing
						previousValue.PR_TaxInformation.Remove(Me)
					End If
					
					Me._Main_CheckRegister.Entity = value
					If ((value Is Nothing)  _
								= false) Then
						value.PR_TaxInformation.Add(Me)
						Me._PostID = value.Id
						Me._PostID = value.Id
						Me._PostID = value.Id
					Else
						Me._PostID = CType(0,Long)
						Me._PostID = CType(0,Long)
						Me._PostID = CType(0,Long)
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
				If ((Object.Equals(previousValue, value)  _
							= false)  _
							OrElse (Me._PR_Descriptions.HasLoadedOrAssignedValue = false)) Then
					Me.SendPropertyChanging
					If ((previousValue Is Nothing)  _
								= false) Then
						Me._PR_Descriptions.Entity = Nothing
						previousValue.PR_TaxInformation.Remove(Me)
					End If
					
					Me._PR_Descriptions.Entity = value
					If ((value Is Nothing)  _
								= false) Then
						value.PR_TaxInformation.Add(Me)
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
		
		<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="PayeeID", Storage:="_PR_TaxDepositPayeeInformation", ThisKey:="IdPayee", OtherKey:="Id", IsForeignKey:=true)>  _
		Public Property PR_TaxDepositPayeeInformation() As PR_TaxDepositPayeeInformation
			Get
				Return Me._PR_TaxDepositPayeeInformation.Entity
			End Get
			Set
				Dim previousValue As PR_TaxDepositPayeeInformation = Me._PR_TaxDepositPayeeInformation.Entity
				If ((Object.Equals(previousValue, value)  _
							= false)  _
							OrElse (Me._PR_TaxDepositPayeeInformation.HasLoadedOrAssignedValue = false)) Then
					Me.SendPropertyChanging
					If ((previousValue Is Nothing)  _
								= false) Then
						Me._PR_TaxDepositPayeeInformation.Entity = Nothing
						previousValue.PR_TaxInformation.Remove(Me)
					End If
					
					Me._PR_TaxDepositPayeeInformation.Entity = value
					If ((value Is Nothing)  _
								= false) Then
						value.PR_TaxInformation.Add(Me)
						Me._IdPayee = value.Id
					Else
						Me._IdPayee = CType(Nothing,Long?)
					End If
					
					Me.SendPropertyChanged("PR_TaxDepositPayeeInformation")
				End If
				
			End Set
		End Property
		
		Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
		
		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
		
		Protected Overridable Sub SendPropertyChanging()
			If ((Me.PropertyChangingEvent Is Nothing)  _
						= false) Then
				RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
			End If
			
		End Sub
		
		Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
			If ((Me.PropertyChangedEvent Is Nothing)  _
						= false) Then
				RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
			End If
			
		End Sub
	End Class
	
End Namespace
