Imports System.ComponentModel
Imports System.Data.Linq

Namespace WindowsApplication_1099
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class PR_PreTaxDeduction
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
    Private _TaxType As Nullable(Of Short)
	
	Private _TaxMethod As Nullable(Of Short)
	
	Private _FWT As Nullable(Of Boolean)
	
	Private _FICA As Nullable(Of Boolean)
	
	Private _FUTA As Nullable(Of Boolean)
	
	Private _MED As Nullable(Of Boolean)
	
	Private _SWT As Nullable(Of Boolean)
	
	Private _SUI As Nullable(Of Boolean)
	
	Private _SDI As Nullable(Of Boolean)
	
	Private _Local As Nullable(Of Boolean)
	
	Private _OLocal As Nullable(Of Boolean)
	
	Private _EFICA As Nullable(Of Boolean)
	
	Private _EMED As Nullable(Of Boolean)
	
	Private _WC As Nullable(Of Boolean)
	
	Private _W2Field1 As String
	
	Private _W2Field2 As String
	
	Private _AllowChange As Nullable(Of Boolean)
	
	Private _Limit As Nullable(Of Decimal)
	
	Private _Id As Long
	
	Private _IdDescription As Nullable(Of Long)
	
	Private _CreateDate As Nullable(Of Date)
	
	Private _ChangedDate As Nullable(Of Date)
	
	Private _PreTaxFlagInfo As Nullable(Of Integer)
	
	Private _FML As Nullable(Of Boolean)
	
	Private _PR_Descriptions As EntityRef(Of PR_Descriptions)
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Public Sub New()
		MyBase.New
		Me._PR_Descriptions = CType(Nothing,EntityRef(Of PR_Descriptions))
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxType", DbType:="SmallInt")>  _
	Public Property TaxType() As Nullable(Of Short)
		Get
			Return Me._TaxType
		End Get
		Set
			If (Me._TaxType.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._TaxType = value
				Me.SendPropertyChanged("TaxType")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxMethod", DbType:="SmallInt")>  _
	Public Property TaxMethod() As Nullable(Of Short)
		Get
			Return Me._TaxMethod
		End Get
		Set
			If (Me._TaxMethod.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._TaxMethod = value
				Me.SendPropertyChanged("TaxMethod")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FWT", DbType:="Bit")>  _
	Public Property FWT() As Nullable(Of Boolean)
		Get
			Return Me._FWT
		End Get
		Set
			If (Me._FWT.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._FWT = value
				Me.SendPropertyChanged("FWT")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FICA", DbType:="Bit")>  _
	Public Property FICA() As Nullable(Of Boolean)
		Get
			Return Me._FICA
		End Get
		Set
			If (Me._FICA.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._FICA = value
				Me.SendPropertyChanged("FICA")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FUTA", DbType:="Bit")>  _
	Public Property FUTA() As Nullable(Of Boolean)
		Get
			Return Me._FUTA
		End Get
		Set
			If (Me._FUTA.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._FUTA = value
				Me.SendPropertyChanged("FUTA")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MED", DbType:="Bit")>  _
	Public Property MED() As Nullable(Of Boolean)
		Get
			Return Me._MED
		End Get
		Set
			If (Me._MED.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._MED = value
				Me.SendPropertyChanged("MED")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SWT", DbType:="Bit")>  _
	Public Property SWT() As Nullable(Of Boolean)
		Get
			Return Me._SWT
		End Get
		Set
			If (Me._SWT.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._SWT = value
				Me.SendPropertyChanged("SWT")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SUI", DbType:="Bit")>  _
	Public Property SUI() As Nullable(Of Boolean)
		Get
			Return Me._SUI
		End Get
		Set
			If (Me._SUI.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._SUI = value
				Me.SendPropertyChanged("SUI")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SDI", DbType:="Bit")>  _
	Public Property SDI() As Nullable(Of Boolean)
		Get
			Return Me._SDI
		End Get
		Set
			If (Me._SDI.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._SDI = value
				Me.SendPropertyChanged("SDI")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Local", DbType:="Bit")>  _
	Public Property Local() As Nullable(Of Boolean)
		Get
			Return Me._Local
		End Get
		Set
			If (Me._Local.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Local = value
				Me.SendPropertyChanged("Local")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OLocal", DbType:="Bit")>  _
	Public Property OLocal() As Nullable(Of Boolean)
		Get
			Return Me._OLocal
		End Get
		Set
			If (Me._OLocal.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._OLocal = value
				Me.SendPropertyChanged("OLocal")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EFICA", DbType:="Bit")>  _
	Public Property EFICA() As Nullable(Of Boolean)
		Get
			Return Me._EFICA
		End Get
		Set
			If (Me._EFICA.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._EFICA = value
				Me.SendPropertyChanged("EFICA")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EMED", DbType:="Bit")>  _
	Public Property EMED() As Nullable(Of Boolean)
		Get
			Return Me._EMED
		End Get
		Set
			If (Me._EMED.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._EMED = value
				Me.SendPropertyChanged("EMED")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WC", DbType:="Bit")>  _
	Public Property WC() As Nullable(Of Boolean)
		Get
			Return Me._WC
		End Get
		Set
			If (Me._WC.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._WC = value
				Me.SendPropertyChanged("WC")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_W2Field1", DbType:="NVarChar(20)")>  _
	Public Property W2Field1() As String
		Get
			Return Me._W2Field1
		End Get
		Set
			If (String.Equals(Me._W2Field1, value) = false) Then
				Me.SendPropertyChanging
				Me._W2Field1 = value
				Me.SendPropertyChanged("W2Field1")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_W2Field2", DbType:="NVarChar(20)")>  _
	Public Property W2Field2() As String
		Get
			Return Me._W2Field2
		End Get
		Set
			If (String.Equals(Me._W2Field2, value) = false) Then
				Me.SendPropertyChanging
				Me._W2Field2 = value
				Me.SendPropertyChanged("W2Field2")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AllowChange", DbType:="Bit")>  _
	Public Property AllowChange() As Nullable(Of Boolean)
		Get
			Return Me._AllowChange
		End Get
		Set
			If (Me._AllowChange.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._AllowChange = value
				Me.SendPropertyChanged("AllowChange")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Limit", DbType:="Decimal(18,2)")>  _
	Public Property Limit() As Nullable(Of Decimal)
		Get
			Return Me._Limit
		End Get
		Set
			If (Me._Limit.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Limit = value
				Me.SendPropertyChanged("Limit")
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
	Public Property IdDescription() As Nullable(Of Long)
		Get
			Return Me._IdDescription
		End Get
		Set
			If (Me._IdDescription.Equals(value) = false) Then
				If Me._PR_Descriptions.HasLoadedOrAssignedValue Then
					Throw New ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._IdDescription = value
				Me.SendPropertyChanged("IdDescription")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
	Public Property CreateDate() As Nullable(Of Date)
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
	Public Property ChangedDate() As Nullable(Of Date)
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PreTaxFlagInfo", DbType:="Int")>  _
	Public Property PreTaxFlagInfo() As Nullable(Of Integer)
		Get
			Return Me._PreTaxFlagInfo
		End Get
		Set
			If (Me._PreTaxFlagInfo.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PreTaxFlagInfo = value
				Me.SendPropertyChanged("PreTaxFlagInfo")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FML", DbType:="Bit")>  _
	Public Property FML() As Nullable(Of Boolean)
		Get
			Return Me._FML
		End Get
		Set
			If (Me._FML.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._FML = value
				Me.SendPropertyChanged("FML")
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
			If (((previousValue Is value)  _
						= false)  _
						OrElse (Me._PR_Descriptions.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._PR_Descriptions.Entity = Nothing
					previousValue.PR_PreTaxDeduction.Remove(Me)
				End If
				Me._PR_Descriptions.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.PR_PreTaxDeduction.Add(Me)
                    Me._IdDescription =  value.Id
                    Me._IdDescription =  value.Id
                    Me._IdDescription =  value.Id
                    Me._IdDescription =  value.Id
                    Me._IdDescription =  value.Id
                    Me._IdDescription =  value.Id
                    Me._IdDescription =  value.Id
                    Me._IdDescription =  value.Id
                    Me._IdDescription =  value.Id
                Else
                    Me._IdDescription =  Nothing
                    Me._IdDescription =  Nothing
                    Me._IdDescription =  Nothing
                    Me._IdDescription =  Nothing
                    Me._IdDescription =  Nothing
                    Me._IdDescription =  Nothing
                    Me._IdDescription =  Nothing
                    Me._IdDescription =  Nothing
                    Me._IdDescription =  Nothing
				End If
				Me.SendPropertyChanged("PR_Descriptions")
			End If
		End Set
	End Property
	
	Protected Overridable Sub SendPropertyChanging()
		If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
					= true) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
					= true) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class

End Namespace
