' Defines two LINQ to SQL entity classes, one per table, whose properties map to columns through
' Column attributes. Each property setter writes a private backing field and notifies change
' tracking. When a value really changes, the setter raises PropertyChanging before the write and
' PropertyChanged after it. A DataContext listens to these events to record original values, then
' builds INSERT and UPDATE statements from the mapped fields.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


Namespace WindowsApplication_1099
	
''' <summary>
''' A Table attribute with no Name maps this class to a table named like the class.
''' </summary>
<Table()>  _
Public Class Main_PostToGL
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	''' <summary>
	''' One shared, read-only-in-practice args object is reused for every PropertyChanging event on
	''' every instance. Its empty name means the event does not say which property is changing.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _Id As Long
	
	''' <summary>
	''' Nullable columns let Nothing stand for SQL NULL. A row with no entry date round-trips as
	''' Nothing, not as DateTime.MinValue.
	''' </summary>
	Private _EntryDate As Nullable(Of DateTime)
	
	Private _StartDate As Nullable(Of DateTime)
	
	Private _EndDate As Nullable(Of DateTime)
	
	Private _ARTypePost As Nullable(Of Short)
	
	Private _UserID As Nullable(Of Short)
	
	Private _UnPostGL As Nullable(Of Boolean)
	
	Private _ARPostSeparate As Nullable(Of Boolean)
	
	Private _LedgerTypeEntries As Nullable(Of Short)
	
	Private _PostByDepartments As Nullable(Of Boolean)
	
	Private _CreateDate As Nullable(Of DateTime)
	
	Private _ChangedDate As Nullable(Of DateTime)
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' IsDbGenerated and AutoSync.OnInsert mean the database assigns this identity key. After an
	''' insert, the DataContext reads the new id back into _Id, so callers should not set it for new
	''' rows.
	''' </summary>
	<Column(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set
			' The events are skipped when the value is unchanged. Assigning 5 over 5 therefore
			' marks nothing as modified.
			If ((Me._Id = value)  _
						= false) Then
				' PropertyChanging must fire before the field is overwritten. The change tracker
				' can then capture the old value. If the order were reversed, the snapshot would
				' hold the new value and the update could be missed.
				Me.SendPropertyChanging
				Me._Id = value
				Me.SendPropertyChanged("Id")
			End If
		End Set
	End Property
	
	<Column(Storage:="_EntryDate", DbType:="DateTime")>  _
	Public Property EntryDate() As Nullable(Of DateTime)
		Get
			Return Me._EntryDate
		End Get
		Set
			' Nullable Equals treats Nothing and Nothing as equal, and Nothing and a value as
			' different. Clearing a set date therefore raises both events, while clearing an
			' already empty date raises neither.
			If (Me._EntryDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._EntryDate = value
				Me.SendPropertyChanged("EntryDate")
			End If
		End Set
	End Property
	
	<Column(Storage:="_StartDate", DbType:="DateTime")>  _
	Public Property StartDate() As Nullable(Of DateTime)
		Get
			Return Me._StartDate
		End Get
		Set
			If (Me._StartDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._StartDate = value
				Me.SendPropertyChanged("StartDate")
			End If
		End Set
	End Property
	
	<Column(Storage:="_EndDate", DbType:="DateTime")>  _
	Public Property EndDate() As Nullable(Of DateTime)
		Get
			Return Me._EndDate
		End Get
		Set
			If (Me._EndDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._EndDate = value
				Me.SendPropertyChanged("EndDate")
			End If
		End Set
	End Property
	
	''' <summary>
	''' A SmallInt column maps to Short, so stored values must stay within -32768 to 32767.
	''' </summary>
	<Column(Storage:="_ARTypePost", DbType:="SmallInt")>  _
	Public Property ARTypePost() As Nullable(Of Short)
		Get
			Return Me._ARTypePost
		End Get
		Set
			If (Me._ARTypePost.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ARTypePost = value
				Me.SendPropertyChanged("ARTypePost")
			End If
		End Set
	End Property
	
	<Column(Storage:="_UserID", DbType:="SmallInt")>  _
	Public Property UserID() As Nullable(Of Short)
		Get
			Return Me._UserID
		End Get
		Set
			If (Me._UserID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._UserID = value
				Me.SendPropertyChanged("UserID")
			End If
		End Set
	End Property
	
	<Column(Storage:="_UnPostGL", DbType:="Bit")>  _
	Public Property UnPostGL() As Nullable(Of Boolean)
		Get
			Return Me._UnPostGL
		End Get
		Set
			If (Me._UnPostGL.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._UnPostGL = value
				Me.SendPropertyChanged("UnPostGL")
			End If
		End Set
	End Property
	
	<Column(Storage:="_ARPostSeparate", DbType:="Bit")>  _
	Public Property ARPostSeparate() As Nullable(Of Boolean)
		Get
			Return Me._ARPostSeparate
		End Get
		Set
			If (Me._ARPostSeparate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ARPostSeparate = value
				Me.SendPropertyChanged("ARPostSeparate")
			End If
		End Set
	End Property
	
	<Column(Storage:="_LedgerTypeEntries", DbType:="SmallInt")>  _
	Public Property LedgerTypeEntries() As Nullable(Of Short)
		Get
			Return Me._LedgerTypeEntries
		End Get
		Set
			If (Me._LedgerTypeEntries.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._LedgerTypeEntries = value
				Me.SendPropertyChanged("LedgerTypeEntries")
			End If
		End Set
	End Property
	
	<Column(Storage:="_PostByDepartments", DbType:="Bit")>  _
	Public Property PostByDepartments() As Nullable(Of Boolean)
		Get
			Return Me._PostByDepartments
		End Get
		Set
			If (Me._PostByDepartments.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PostByDepartments = value
				Me.SendPropertyChanged("PostByDepartments")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CreateDate", DbType:="DateTime")>  _
	Public Property CreateDate() As Nullable(Of DateTime)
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
	
	<Column(Storage:="_ChangedDate", DbType:="DateTime")>  _
	Public Property ChangedDate() As Nullable(Of DateTime)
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
	
	''' <summary>
	''' Overridable so a derived class can add work around notification. Each setter calls this
	''' before writing its field.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
	End Sub
	
	''' <summary>
	''' A new args object is built per call because, unlike the changing event, this one carries the
	''' property name.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
	End Sub
	
End Class

''' <summary>
''' Same notification pattern as Main_PostToGL, applied to a table that holds a described binary
''' image.
''' </summary>
<Table()>  _
Public Class Main_Signature
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _Description As String
	
	Private _SignatureImage As Binary
	
	Private _CreateDate As Nullable(Of DateTime)
	
	Private _ChangedDate As Nullable(Of DateTime)
	
	Private _Id As Long
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Column(Storage:="_Description", DbType:="NVarChar(50)")>  _
	Public Property Description() As String
		Get
			Return Me._Description
		End Get
		Set
			' The shared String.Equals accepts Nothing on either side and compares ordinally.
			' Changing "Sig" to "sig" therefore counts as a change.
			If (String.Equals(Me._Description, value) = false) Then
				Me.SendPropertyChanging
				Me._Description = value
				Me.SendPropertyChanged("Description")
			End If
		End Set
	End Property
	
	''' <summary>
	''' UpdateCheck.Never leaves this image column out of the optimistic-concurrency WHERE clause on
	''' updates. CanBeNull lets the row be stored without an image.
	''' </summary>
	<Column(Storage:="_SignatureImage", DbType:="Image", CanBeNull:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SignatureImage() As Binary
		Get
			Return Me._SignatureImage
		End Get
		Set
			' Object.Equals handles Nothing on either side before calling Binary's own Equals.
			If (Object.Equals(Me._SignatureImage, value) = false) Then
				Me.SendPropertyChanging
				Me._SignatureImage = value
				Me.SendPropertyChanged("SignatureImage")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CreateDate", DbType:="DateTime")>  _
	Public Property CreateDate() As Nullable(Of DateTime)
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
	
	<Column(Storage:="_ChangedDate", DbType:="DateTime")>  _
	Public Property ChangedDate() As Nullable(Of DateTime)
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
	
	''' <summary>
	''' Identity key, filled in by the database on insert as described for Main_PostToGL.Id.
	''' </summary>
	<Column(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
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
	
	''' <summary>
	''' Raised with the shared args object, which gives no property name.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
	End Sub
	
	''' <summary>
	''' Each property setter calls this after assigning its field, passing the property's own name
	''' so listeners can tell which column changed.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
	End Sub
	
End Class

End Namespace
