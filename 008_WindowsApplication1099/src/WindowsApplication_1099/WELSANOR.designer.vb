Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


Namespace WindowsApplication_1099
	
	<Global.System.Data.Linq.Mapping.TableAttribute()>  _
	Public Class Main_SpecialFiles
		Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged
		
		Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
		
		Private _Id As Long
		
		Private _Description As String
		
		Private _ModuleID As System.Nullable(Of Short)
		
		Private _Img_File As Global.System.Data.Linq.Binary
		
		Private _XML_FileName As String
		
		Private _CreateDate As System.Nullable(Of Date)
		
		Private _ChangedDate As System.Nullable(Of Date)
		
		Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
		
		Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
		
		Public Sub New()
			MyBase.New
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
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Description", DbType:="NVarChar(50)")>  _
		Public Property Description() As String
			Get
				Return Me._Description
			End Get
			Set
				If (String.Equals(Me._Description, value) = false) Then
					Me.SendPropertyChanging
					Me._Description = value
					Me.SendPropertyChanged("Description")
				End If
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ModuleID", DbType:="SmallInt")>  _
		Public Property ModuleID() As System.Nullable(Of Short)
			Get
				Return Me._ModuleID
			End Get
			Set
				If (Me._ModuleID.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._ModuleID = value
					Me.SendPropertyChanged("ModuleID")
				End If
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Img_File", DbType:="Image", CanBeNull:=true, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
		Public Property Img_File() As Global.System.Data.Linq.Binary
			Get
				Return Me._Img_File
			End Get
			Set
				If (Object.Equals(Me._Img_File, value) = false) Then
					Me.SendPropertyChanging
					Me._Img_File = value
					Me.SendPropertyChanged("Img_File")
				End If
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_XML_FileName", DbType:="NVarChar(50)")>  _
		Public Property XML_FileName() As String
			Get
				Return Me._XML_FileName
			End Get
			Set
				If (String.Equals(Me._XML_FileName, value) = false) Then
					Me.SendPropertyChanging
					Me._XML_FileName = value
					Me.SendPropertyChanged("XML_FileName")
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
	
	<Global.System.Data.Linq.Mapping.TableAttribute()>  _
	Public Class Main_SystemInfo
		Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged
		
		Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
		
		Private _Id As Long
		
		Private _AmeVersion As System.Nullable(Of Double)
		
		Private _CustomerID As System.Nullable(Of Long)
		
		Private _UsedID As System.Nullable(Of Long)
		
		Private _Module_GL As System.Nullable(Of Integer)
		
		Private _Module_PR As System.Nullable(Of Integer)
		
		Private _Module_AR As System.Nullable(Of Integer)
		
		Private _Module_AP As System.Nullable(Of Integer)
		
		Private _Module_EF As System.Nullable(Of Integer)
		
		Private _Module_ES As System.Nullable(Of Integer)
		
		Private _Module_1099 As System.Nullable(Of Integer)
		
		Private _CreateDate As System.Nullable(Of Date)
		
		Private _ChangedDate As System.Nullable(Of Date)
		
		Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
		
		Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
		
		Public Sub New()
			MyBase.New
		End Sub
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", DbType:="BigInt NOT NULL", IsPrimaryKey:=true)>  _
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
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AmeVersion", DbType:="Float")>  _
		Public Property AmeVersion() As System.Nullable(Of Double)
			Get
				Return Me._AmeVersion
			End Get
			Set
				If (Me._AmeVersion.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._AmeVersion = value
					Me.SendPropertyChanged("AmeVersion")
				End If
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CustomerID", DbType:="BigInt")>  _
		Public Property CustomerID() As System.Nullable(Of Long)
			Get
				Return Me._CustomerID
			End Get
			Set
				If (Me._CustomerID.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._CustomerID = value
					Me.SendPropertyChanged("CustomerID")
				End If
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UsedID", DbType:="BigInt")>  _
		Public Property UsedID() As System.Nullable(Of Long)
			Get
				Return Me._UsedID
			End Get
			Set
				If (Me._UsedID.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._UsedID = value
					Me.SendPropertyChanged("UsedID")
				End If
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Module_GL", DbType:="Int")>  _
		Public Property Module_GL() As System.Nullable(Of Integer)
			Get
				Return Me._Module_GL
			End Get
			Set
				If (Me._Module_GL.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._Module_GL = value
					Me.SendPropertyChanged("Module_GL")
				End If
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Module_PR", DbType:="Int")>  _
		Public Property Module_PR() As System.Nullable(Of Integer)
			Get
				Return Me._Module_PR
			End Get
			Set
				If (Me._Module_PR.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._Module_PR = value
					Me.SendPropertyChanged("Module_PR")
				End If
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Module_AR", DbType:="Int")>  _
		Public Property Module_AR() As System.Nullable(Of Integer)
			Get
				Return Me._Module_AR
			End Get
			Set
				If (Me._Module_AR.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._Module_AR = value
					Me.SendPropertyChanged("Module_AR")
				End If
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Module_AP", DbType:="Int")>  _
		Public Property Module_AP() As System.Nullable(Of Integer)
			Get
				Return Me._Module_AP
			End Get
			Set
				If (Me._Module_AP.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._Module_AP = value
					Me.SendPropertyChanged("Module_AP")
				End If
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Module_EF", DbType:="Int")>  _
		Public Property Module_EF() As System.Nullable(Of Integer)
			Get
				Return Me._Module_EF
			End Get
			Set
				If (Me._Module_EF.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._Module_EF = value
					Me.SendPropertyChanged("Module_EF")
				End If
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Module_ES", DbType:="Int")>  _
		Public Property Module_ES() As System.Nullable(Of Integer)
			Get
				Return Me._Module_ES
			End Get
			Set
				If (Me._Module_ES.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._Module_ES = value
					Me.SendPropertyChanged("Module_ES")
				End If
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Module_1099", DbType:="Int")>  _
		Public Property Module_1099() As System.Nullable(Of Integer)
			Get
				Return Me._Module_1099
			End Get
			Set
				If (Me._Module_1099.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._Module_1099 = value
					Me.SendPropertyChanged("Module_1099")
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
