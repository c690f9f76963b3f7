' Maps one table row to a LINQ to SQL entity that reports every column edit, and ties each row to
' a parent PR_Descriptions record. Each column setter ignores writes that equal the stored value.
' Otherwise it calls the matching partial OnXChanging hook, raises PropertyChanging, stores the
' value, raises PropertyChanged with the property name, and ends with the OnXChanged hook. The
' PR_Descriptions setter does the same for the parent link: it moves this row between parents'
' PR_StateTaxInfo collections and copies the parent's Id into the TaxID foreign key.
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class PR_StateTaxInfo
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	''' <summary>
	''' One shared instance serves every PropertyChanging raise on every object of this class. Its
	''' property name is empty, so a listener learns only that something on this object is about to
	''' change, not which property.
	''' </summary>
	Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	Private _State As String
	
	Private _TaxID As Global.System.Nullable(Of Long)
	
	Private _Id As Long
	
	Private _Description As String
	
	Private _CreateDate As Global.System.Nullable(Of Date)
	
	Private _ChangedDate As Global.System.Nullable(Of Date)
	
	''' <summary>
	''' Holds the parent row. The PR_Descriptions setter keeps this and _TaxID in step.
	''' </summary>
	Private _PR_Descriptions As Global.System.Data.Linq.EntityRef(Of PR_Descriptions)
	
	#Region "Extensibility Method Definitions"
	Partial Private Sub OnLoaded()
	End Sub
	
	Partial Private Sub OnValidate(ByVal action As System.Data.Linq.ChangeAction)
	End Sub
	
	Partial Private Sub OnCreated()
	End Sub
	
	Partial Private Sub OnStateChanging(ByVal value As String)
	End Sub
	
	Partial Private Sub OnStateChanged()
	End Sub
	
	Partial Private Sub OnTaxIDChanging(ByVal value As Global.System.Nullable(Of Long))
	End Sub
	
	Partial Private Sub OnTaxIDChanged()
	End Sub
	
	Partial Private Sub OnIdChanging(ByVal value As Long)
	End Sub
	
	Partial Private Sub OnIdChanged()
	End Sub
	
	Partial Private Sub OnDescriptionChanging(ByVal value As String)
	End Sub
	
	Partial Private Sub OnDescriptionChanged()
	End Sub
	
	Partial Private Sub OnCreateDateChanging(ByVal value As Global.System.Nullable(Of Date))
	End Sub
	
	Partial Private Sub OnCreateDateChanged()
	End Sub
	
	Partial Private Sub OnChangedDateChanging(ByVal value As Global.System.Nullable(Of Date))
	End Sub
	
	Partial Private Sub OnChangedDateChanged()
	End Sub
	#End Region
	
	Public Sub New()
		MyBase.New
		' Starts the association as an empty reference, so HasLoadedOrAssignedValue is False until
		' a parent is loaded or assigned.
		Me._PR_Descriptions = CType(Nothing,Global.System.Data.Linq.EntityRef(Of PR_Descriptions))
		Me.OnCreated
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_State", DbType:="NVarChar(2)")>  _
	Public Property State() As String
		Get
			Return Me._State
		End Get
		Set
			' String.Equals compares case-sensitively and treats Nothing and "" as different.
			' Changing "ca" to "CA", or Nothing to "", therefore raises both events.
			If (String.Equals(Me._State, value) = false) Then
				' The order matters: the hook and PropertyChanging run while the old value is
				' still stored, and PropertyChanged runs only after the new value is in place.
				Me.OnStateChanging(value)
				Me.SendPropertyChanging
				Me._State = value
				Me.SendPropertyChanged("State")
				Me.OnStateChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxID", DbType:="BigInt")>  _
	Public Property TaxID() As Global.System.Nullable(Of Long)
		Get
			Return Me._TaxID
		End Get
		Set
			' Nullable equality treats two Nothing values as equal. Setting Nothing over Nothing,
			' or 5 over 5, raises no events.
			If (Me._TaxID.Equals(value) = false) Then
				Me.OnTaxIDChanging(value)
				Me.SendPropertyChanging
				Me._TaxID = value
				Me.SendPropertyChanged("TaxID")
				Me.OnTaxIDChanged
			End If
		End Set
	End Property
	
	''' <summary>
	''' The database generates this identity key. AutoSync.OnInsert makes LINQ to SQL read the new
	''' value back into _Id after an insert.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set
			If ((Me._Id = value)  _
						= false) Then
				Me.OnIdChanging(value)
				Me.SendPropertyChanging
				Me._Id = value
				Me.SendPropertyChanged("Id")
				Me.OnIdChanged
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
				Me.OnDescriptionChanging(value)
				Me.SendPropertyChanging
				Me._Description = value
				Me.SendPropertyChanged("Description")
				Me.OnDescriptionChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
	Public Property CreateDate() As Global.System.Nullable(Of Date)
		Get
			Return Me._CreateDate
		End Get
		Set
			If (Me._CreateDate.Equals(value) = false) Then
				Me.OnCreateDateChanging(value)
				Me.SendPropertyChanging
				Me._CreateDate = value
				Me.SendPropertyChanged("CreateDate")
				Me.OnCreateDateChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>  _
	Public Property ChangedDate() As Global.System.Nullable(Of Date)
		Get
			Return Me._ChangedDate
		End Get
		Set
			If (Me._ChangedDate.Equals(value) = false) Then
				Me.OnChangedDateChanging(value)
				Me.SendPropertyChanging
				Me._ChangedDate = value
				Me.SendPropertyChanged("ChangedDate")
				Me.OnChangedDateChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="TypeID", Storage:="_PR_Descriptions", ThisKey:="TaxID,TaxID", OtherKey:="Id,Id", IsForeignKey:=true)>  _
	Public Property PR_Descriptions() As PR_Descriptions
		Get
			Return Me._PR_Descriptions.Entity
		End Get
		Set(ByVal value As PR_Descriptions)
			Dim previousValue As PR_Descriptions = Me._PR_Descriptions.Entity
			' Runs when the parent differs, or when nothing has yet been loaded or assigned.
			' Assigning Nothing to a fresh object still proceeds and clears _TaxID.
			If ((Object.Equals(previousValue, value) = False) _
						OrElse (Me._PR_Descriptions.HasLoadedOrAssignedValue = False)) Then
				Me.SendPropertyChanging()
				If ((previousValue Is Nothing) _
							= False) Then
					' The reference is cleared before Remove. If that removal leads back into this
					' setter, the Object.Equals check then finds nothing left to change.
					Me._PR_Descriptions.Entity = Nothing
					previousValue.PR_StateTaxInfo.Remove(Me)
				End If
				Me._PR_Descriptions.Entity = value
				If ((value Is Nothing) _
							= False) Then
					value.PR_StateTaxInfo.Add(Me)
					' Writes the field directly, not through TaxID, so the TaxID hooks and
					' notifications do not fire. Only "PR_Descriptions" is reported. A parent with
					' Id 7 leaves _TaxID at 7.
					Me._TaxID = value.Id
					Me._TaxID = value.Id
				Else
					' With no parent, the foreign key becomes Nothing.
					Me._TaxID = Nothing
					Me._TaxID = Nothing
				End If
				Me.SendPropertyChanged("PR_Descriptions")
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
	End Sub
	
	''' <summary>
	''' Unlike SendPropertyChanging, this builds new event arguments on every call so that the
	''' changed property's name reaches listeners.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
	End Sub
End Class
