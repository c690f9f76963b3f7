' A LINQ to SQL entity class maps one table row of named header and total values, account numbers,
' a SubGroup flag and a ConsolidateThru value, plus the set of GL_ChartOfAccounts rows that point
' back to it. Each column setter follows the same order: compare with the stored value, call the
' partial Changing hook, raise PropertyChanging, store, raise PropertyChanged with the property
' name, then call the partial Changed hook. The child EntitySet is created in the constructor with
' attach and detach callbacks. Adding or removing a child through it sets or clears that child's
' GL_GroupChartOfAccounts reference.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

<Table()>  _
Public Class GL_GroupChartOfAccounts
    Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	''' <summary>
	''' One shared args object with an empty property name is reused for every PropertyChanging
	''' event, so handlers cannot learn from it which property is about to change.
	''' </summary>
	Private Shared PropertyChangingEmpty As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _Id As Long
	
	Private _HeaderName As String
	
	Private _TotalName As String
	
	Private _HeaderAccount As System.Nullable(Of Double)
	
	Private _TotalAccount As System.Nullable(Of Double)
	
	Private _SubGroup As System.Nullable(Of Boolean)
	
	Private _ConsolidateThru As System.Nullable(Of Double)
	
	''' <summary>
	''' This field is assigned only in the constructor; the property setter copies into it rather
	''' than replacing the instance.
	''' </summary>
	Private _GL_ChartOfAccounts As EntitySet(Of GL_ChartOfAccounts)
	
	#Region "Extensibility Method Definitions"
	
	Partial Private Sub OnLoaded()

	End Sub
	
	Partial Private Sub OnValidate(ByVal action As System.Data.Linq.ChangeAction)

	End Sub
	
	Partial Private Sub OnCreated()

	End Sub
	
	Partial Private Sub On_HeaderNameChanging(ByVal value As String)

	End Sub
	
	Partial Private Sub On_HeaderNameChanged()

	End Sub
	
	Partial Private Sub On_TotalNameChanging(ByVal value As String)

	End Sub
	
	Partial Private Sub On_TotalNameChanged()

	End Sub
	
	Partial Private Sub On_HeaderAccountChanging(ByVal value As System.Nullable(Of Double))

	End Sub
	
	Partial Private Sub On_HeaderAccountChanged()

	End Sub
	
	Partial Private Sub On_TotalAccountChanging(ByVal value As System.Nullable(Of Double))

	End Sub
	
	Partial Private Sub On_TotalAccountChanged()

	End Sub
	
	Partial Private Sub On_SubGroupChanging(ByVal value As System.Nullable(Of Boolean))

	End Sub
	
	Partial Private Sub On_SubGroupChanged()

	End Sub
	
	Partial Private Sub On_ConsolidateThruChanging(ByVal value As System.Nullable(Of Double))

	End Sub
	
	Partial Private Sub On_ConsolidateThruChanged()

	End Sub
	
	#End Region
	
	Public Sub New()
		MyBase.New
		' The set must exist before any child is added, and its two callbacks run on add and
		' remove to keep each child's back-reference in step with this collection.
		Me._GL_ChartOfAccounts = New EntitySet(Of GL_ChartOfAccounts)(AddressOf Me.attach_GL_ChartOfAccounts, AddressOf Me.detach_GL_ChartOfAccounts)
		OnCreated
	End Sub
	
''' <summary>
''' The key is an IDENTITY column filled by the database and copied back after insert. Unlike the
''' other setters, this one raises change events but calls no partial hooks.
''' </summary>
<Column(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set (ByVal value As Long)
			' Assigning the value already held does nothing, so no change events are raised.
			If ((Me._Id = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._Id = value
				Me.SendPropertyChanged("Id")
			End If
		End Set
	End Property
	
<Column(Storage:="_HeaderName", DbType:="NVarChar(50)")>  _
	Public Property HeaderName() As String
		Get
			Return Me._HeaderName
		End Get
		Set (ByVal value As String)
			' The shared String.Equals accepts Nothing on either side; Nothing replaced by Nothing
			' counts as no change, while Nothing replaced by an empty string does raise events.
			If (String.Equals(Me._HeaderName, value) = false) Then
				Me.On_HeaderNameChanging(value)
				Me.SendPropertyChanging
				Me._HeaderName = value
				Me.SendPropertyChanged("HeaderName")
				Me.On_HeaderNameChanged
			End If
		End Set
	End Property
	
<Column(Storage:="_TotalName", DbType:="NVarChar(50)")>  _
	Public Property TotalName() As String
		Get
			Return Me._TotalName
		End Get
		Set (ByVal value As String)
			If (String.Equals(Me._TotalName, value) = false) Then
				Me.On_TotalNameChanging(value)
				Me.SendPropertyChanging
				Me._TotalName = value
				Me.SendPropertyChanged("TotalName")
				Me.On_TotalNameChanged
			End If
		End Set
	End Property
	
<Column(Storage:="_HeaderAccount", DbType:="Float")>  _
	Public Property HeaderAccount() As System.Nullable(Of Double)
		Get
			Return Me._HeaderAccount
		End Get
		Set (ByVal value As System.Nullable(Of Double))
			' Nullable Equals treats two empty values as equal, but an empty value and 0.0 as
			' different, so setting 0 over Nothing raises both events.
			If (Me._HeaderAccount.Equals(value) = false) Then
				Me.On_HeaderAccountChanging(value)
				Me.SendPropertyChanging
				Me._HeaderAccount = value
				Me.SendPropertyChanged("HeaderAccount")
				Me.On_HeaderAccountChanged
			End If
		End Set
	End Property
	
<Column(Storage:="_TotalAccount", DbType:="Float")>  _
	Public Property TotalAccount() As System.Nullable(Of Double)
		Get
			Return Me._TotalAccount
		End Get
		Set (ByVal value As System.Nullable(Of Double))
			If (Me._TotalAccount.Equals(value) = false) Then
				Me.On_TotalAccountChanging(value)
				Me.SendPropertyChanging
				Me._TotalAccount = value
				Me.SendPropertyChanged("TotalAccount")
				Me.On_TotalAccountChanged
			End If
		End Set
	End Property
	
<Column(Storage:="_SubGroup", DbType:="Bit")>  _
	Public Property SubGroup() As System.Nullable(Of Boolean)
		Get
			Return Me._SubGroup
		End Get
		Set (ByVal value As System.Nullable(Of Boolean))
			If (Me._SubGroup.Equals(value) = false) Then
				Me.On_SubGroupChanging(value)
				Me.SendPropertyChanging
				Me._SubGroup = value
				Me.SendPropertyChanged("SubGroup")
				Me.On_SubGroupChanged
			End If
		End Set
	End Property
	
<Column(Storage:="_ConsolidateThru", DbType:="Float")>  _
	Public Property ConsolidateThru() As System.Nullable(Of Double)
		Get
			Return Me._ConsolidateThru
		End Get
		Set (ByVal value As System.Nullable(Of Double))
			If (Me._ConsolidateThru.Equals(value) = false) Then
				Me.On_ConsolidateThruChanging(value)
				Me.SendPropertyChanging
				Me._ConsolidateThru = value
				Me.SendPropertyChanged("ConsolidateThru")
				Me.On_ConsolidateThruChanged
			End If
		End Set
	End Property
	
	''' <summary>
	''' Children are the GL_ChartOfAccounts rows whose IdGroup equals this Id. The NO ACTION delete
	''' rule is part of the mapping.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="GroupAccountsID", Storage:="_GL_ChartOfAccounts", ThisKey:="Id", OtherKey:="IdGroup", DeleteRule:="NO ACTION")>  _
	Public Property GL_ChartOfAccounts() As EntitySet(Of GL_ChartOfAccounts)
		Get
			Return Me._GL_ChartOfAccounts
		End Get
		Set (ByVal value As EntitySet(Of GL_ChartOfAccounts))
			' Assign copies the contents of the given set into the existing instance, so the
			' attach and detach callbacks wired in the constructor stay in place.
			Me._GL_ChartOfAccounts.Assign(value)
		End Set
	End Property
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		' This is raised before the field is written, so a change tracker listening to it sees the
		' old values.
		RaiseEvent PropertyChanging(Me, PropertyChangingEmpty)
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		' Each call creates new args that carry the name of the changed property.
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
	End Sub
	
	Private Sub attach_GL_ChartOfAccounts(ByVal entity As GL_ChartOfAccounts)
		' This entity is marked as changing first; the child is then linked to this group through
		' its own reference property.
		Me.SendPropertyChanging
		entity.GL_GroupChartOfAccounts = Me
	End Sub
	
	Private Sub detach_GL_ChartOfAccounts(ByVal entity As GL_ChartOfAccounts)
		Me.SendPropertyChanging
		' Removing a child only clears its reference to Nothing; the child entity itself is not
		' deleted here.
		entity.GL_GroupChartOfAccounts = Nothing
	End Sub
	
End Class
