Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


Namespace WindowsApplication_1099
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class GL_RecurringEntries
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _CheckNumber As String
	
	Private _TotalAmount As System.Nullable(Of Decimal)
	
	Private _VendorItemDesc As String
	
	Private _AdditionalEntryDesc As String
	
	Private _Id As Long
	
	Private _EntryDate As System.Nullable(Of Date)
	
	Private _IdVendor As System.Nullable(Of Long)
	
	Private _IdJournal As System.Nullable(Of Long)
	
	Private _IdLedger As System.Nullable(Of Long)
	
	Private _GL_Ledger As EntityRef(Of GL_Ledger)
	
	Private _GL_Journal As EntityRef(Of GL_Journal)
	
	Private _GL_RecurringEntriesDetails As EntitySet(Of GL_RecurringEntriesDetails)
	
	Private _Main_Vendors As EntityRef(Of Main_Vendors)
	
    Public Sub New()
        MyBase.New
        Me._GL_Ledger = CType(Nothing,EntityRef(Of GL_Ledger))
        Me._GL_Journal = CType(Nothing,EntityRef(Of GL_Journal))
        Me._GL_RecurringEntriesDetails = New EntitySet(Of GL_RecurringEntriesDetails)(AddressOf Me.attach_GL_RecurringEntriesDetails, AddressOf Me.detach_GL_RecurringEntriesDetails)
        Me._Main_Vendors = CType(Nothing,EntityRef(Of Main_Vendors))
    End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckNumber", DbType:="NVarChar(10)")>  _
	Public Property CheckNumber() As String
		Get
			Return Me._CheckNumber
		End Get
		Set
			If (String.Equals(Me._CheckNumber, value) = false) Then
				Me.SendPropertyChanging
				Me._CheckNumber = value
				Me.SendPropertyChanged("CheckNumber")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TotalAmount", DbType:="Decimal(18,2)")>  _
	Public Property TotalAmount() As System.Nullable(Of Decimal)
		Get
			Return Me._TotalAmount
		End Get
		Set
			If (Me._TotalAmount.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._TotalAmount = value
				Me.SendPropertyChanged("TotalAmount")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VendorItemDesc", DbType:="NVarChar(50)")>  _
	Public Property VendorItemDesc() As String
		Get
			Return Me._VendorItemDesc
		End Get
		Set
			If (String.Equals(Me._VendorItemDesc, value) = false) Then
				Me.SendPropertyChanging
				Me._VendorItemDesc = value
				Me.SendPropertyChanged("VendorItemDesc")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdditionalEntryDesc", DbType:="NVarChar(100)")>  _
	Public Property AdditionalEntryDesc() As String
		Get
			Return Me._AdditionalEntryDesc
		End Get
		Set
			If (String.Equals(Me._AdditionalEntryDesc, value) = false) Then
				Me.SendPropertyChanging
				Me._AdditionalEntryDesc = value
				Me.SendPropertyChanged("AdditionalEntryDesc")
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EntryDate", DbType:="DateTime")>  _
	Public Property EntryDate() As System.Nullable(Of Date)
		Get
			Return Me._EntryDate
		End Get
		Set
			If (Me._EntryDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._EntryDate = value
				Me.SendPropertyChanged("EntryDate")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idVendor", Storage:="_IdVendor", DbType:="BigInt")>  _
	Public Property IdVendor() As System.Nullable(Of Long)
		Get
			Return Me._IdVendor
		End Get
		Set
			If (Me._IdVendor.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._IdVendor = value
				Me.SendPropertyChanged("IdVendor")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idJournal", Storage:="_IdJournal", DbType:="BigInt")>  _
	Public Property IdJournal() As System.Nullable(Of Long)
		Get
			Return Me._IdJournal
		End Get
		Set
			If (Me._IdJournal.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._IdJournal = value
				Me.SendPropertyChanged("IdJournal")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idLedger", Storage:="_IdLedger", DbType:="BigInt")>  _
	Public Property IdLedger() As System.Nullable(Of Long)
		Get
			Return Me._IdLedger
		End Get
		Set
			If (Me._IdLedger.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._IdLedger = value
				Me.SendPropertyChanged("IdLedger")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="IdLedger", Storage:="_GL_Ledger", ThisKey:="IdLedger,IdLedger,IdLedger", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
	Public Property GL_Ledger() As GL_Ledger
		Get
			Return Me._GL_Ledger.Entity
		End Get
		Set
			Dim previousValue As GL_Ledger = Me._GL_Ledger.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._GL_Ledger.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._GL_Ledger.Entity = Nothing
					previousValue.GL_RecurringEntries.Remove(Me)
				End If
				Me._GL_Ledger.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.GL_RecurringEntries.Add(Me)
					Me._IdLedger = value.Id
                    Me._IdLedger = value.Id
                    Me._IdLedger = value.Id
                Else
                    Me._IdLedger = CType(Nothing, Long?)
                    Me._IdLedger = CType(Nothing, Long?)
                    Me._IdLedger = CType(Nothing, Long?)
                End If
                Me.SendPropertyChanged("GL_Ledger")
            End If
        End Set
    End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="JournalId", Storage:="_GL_Journal", ThisKey:="IdJournal,IdJournal", OtherKey:="Id,Id", IsForeignKey:=true)>  _
	Public Property GL_Journal() As GL_Journal
		Get
			Return Me._GL_Journal.Entity
		End Get
		Set
			Dim previousValue As GL_Journal = Me._GL_Journal.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._GL_Journal.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._GL_Journal.Entity = Nothing
					previousValue.GL_RecurringEntries.Remove(Me)
				End If
				Me._GL_Journal.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.GL_RecurringEntries.Add(Me)
					Me._IdJournal = value.Id
                    Me._IdJournal = value.Id
                Else
                    Me._IdJournal = CType(Nothing, Long?)
                    Me._IdJournal = CType(Nothing, Long?)
                End If
                Me.SendPropertyChanged("GL_Journal")
            End If
        End Set
    End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="RecurringEntryId", Storage:="_GL_RecurringEntriesDetails", ThisKey:="Id", OtherKey:="IdRecurringEntries", DeleteRule:="NO ACTION")>  _
	Public Property GL_RecurringEntriesDetails() As EntitySet(Of GL_RecurringEntriesDetails)
		Get
			Return Me._GL_RecurringEntriesDetails
		End Get
		Set
			Me._GL_RecurringEntriesDetails.Assign(value)
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="VendorId", Storage:="_Main_Vendors", ThisKey:="IdVendor,IdVendor,IdVendor", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
	Public Property Main_Vendors() As Main_Vendors
		Get
			Return Me._Main_Vendors.Entity
		End Get
		Set
			Dim previousValue As Main_Vendors = Me._Main_Vendors.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._Main_Vendors.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._Main_Vendors.Entity = Nothing
					previousValue.GL_RecurringEntries.Remove(Me)
				End If
				Me._Main_Vendors.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.GL_RecurringEntries.Add(Me)
					Me._IdVendor = value.Id
                    Me._IdVendor = value.Id
                    Me._IdVendor = value.Id
                Else
                    Me._IdVendor = CType(Nothing, Long?)
                    Me._IdVendor = CType(Nothing, Long?)
                    Me._IdVendor = CType(Nothing, Long?)
                End If
                Me.SendPropertyChanged("Main_Vendors")
            End If
        End Set
    End Property
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		If ((Me.PropertyChangingEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		If ((Me.PropertyChangedEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	
	Private Sub attach_GL_RecurringEntriesDetails(ByVal entity As GL_RecurringEntriesDetails)
		Me.SendPropertyChanging
		entity.GL_RecurringEntries = Me
	End Sub
	
	Private Sub detach_GL_RecurringEntriesDetails(ByVal entity As GL_RecurringEntriesDetails)
		Me.SendPropertyChanging
		entity.GL_RecurringEntries = Nothing
	End Sub
End Class
End Namespace
