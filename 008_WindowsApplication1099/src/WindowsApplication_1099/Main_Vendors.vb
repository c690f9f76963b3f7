' Maps one vendor row to a LINQ to SQL entity. Each column is stored in a private field, and each
' property setter raises PropertyChanging before writing the field and PropertyChanged after, but
' only when the value really differs; this is how the DataContext's change tracking learns about
' edits. The nullable IdAddressInfo key is kept in step with the Main_AddressInfo reference. Four
' child collections use attach and detach callbacks to set each child's Main_Vendors
' back-reference, so both ends of a relationship change together.
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

Namespace WindowsApplication_1099
''' <summary>
''' With no Name given, the attribute maps the class to a table whose name is the class name.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class Main_Vendors
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared instance with an empty property name is reused for every changing notification,
    ''' so PropertyChanging listeners cannot tell which property is about to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _AccountNumber As String
    
    Private _Comments As String
    
    Private _FederalID As String
    
    Private _PaymentTermsDays As System.Nullable(Of Integer)
    
    Private _DiscountPercentage As System.Nullable(Of Single)
    
    Private _DaysForDiscount As System.Nullable(Of Integer)
    
    Private _Type1099 As String
    
    Private _BoxNumber1099 As String
    
    Private _VendorName As String
    
    Private _VendorID As String
    
    Private _Id As Long
    
    Private _IdAddressInfo As System.Nullable(Of Long)
    
    Private _ActiveVendor As System.Nullable(Of Boolean)
    
    Private _CreateDate As System.Nullable(Of Date)
    
    Private _ChangedDate As System.Nullable(Of Date)
    
    ''' <summary>
    ''' Holds the single related address entity; it stays unloaded until accessed or assigned, which
    ''' HasLoadedOrAssignedValue reports.
    ''' </summary>
    Private _Main_AddressInfo As EntityRef(Of Main_AddressInfo)
    
    ''' <summary>
    ''' Child rows whose key points back at this vendor's Id; the four sets are created in the
    ''' constructor together with their callbacks.
    ''' </summary>
    Private _AP_Ledger As EntitySet(Of AP_Ledger)
    
    Private _GL_Ledger As EntitySet(Of GL_Ledger)
    
    Private _GL_RecurringEntries As EntitySet(Of GL_RecurringEntries)
    
    Private _Main_VendorDetails As EntitySet(Of Main_VendorDetails)
    
    Public Sub New()
        MyBase.New
        ' A fresh EntityRef has no loaded or assigned value, so the IdAddressInfo setter may
        ' change the key until the reference is touched.
        Me._Main_AddressInfo = New EntityRef(Of Main_AddressInfo)()
        ' The attach and detach callbacks are what make Add and Remove on these collections also
        ' set or clear the child's Main_Vendors reference; a set created without them would not do
        ' that.
        Me._AP_Ledger = New EntitySet(Of AP_Ledger)(AddressOf Me.attach_AP_Ledger, AddressOf Me.detach_AP_Ledger)
        Me._GL_Ledger = New EntitySet(Of GL_Ledger)(AddressOf Me.attach_GL_Ledger, AddressOf Me.detach_GL_Ledger)
        Me._GL_RecurringEntries = New EntitySet(Of GL_RecurringEntries)(AddressOf Me.attach_GL_RecurringEntries, AddressOf Me.detach_GL_RecurringEntries)
        Me._Main_VendorDetails = New EntitySet(Of Main_VendorDetails)(AddressOf Me.attach_Main_VendorDetails, AddressOf Me.detach_Main_VendorDetails)
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountNumber", DbType:="NVarChar(50)")>  _
    Public Property AccountNumber() As String
        Get
            Return Me._AccountNumber
        End Get
        Set
            ' The shared String.Equals treats two Nothing values as equal but Nothing and "" as
            ' different, and compares case-sensitively, so changing "abc" to "ABC" raises both
            ' events.
            If (String.Equals(Me._AccountNumber, value) = false) Then
                Me.SendPropertyChanging
                Me._AccountNumber = value
                Me.SendPropertyChanged("AccountNumber")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Comments", DbType:="NVarChar(50)")>  _
    Public Property Comments() As String
        Get
            Return Me._Comments
        End Get
        Set
            If (String.Equals(Me._Comments, value) = false) Then
                Me.SendPropertyChanging
                Me._Comments = value
                Me.SendPropertyChanged("Comments")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FederalID", DbType:="NVarChar(30)")>  _
    Public Property FederalID() As String
        Get
            Return Me._FederalID
        End Get
        Set
            If (String.Equals(Me._FederalID, value) = false) Then
                Me.SendPropertyChanging
                Me._FederalID = value
                Me.SendPropertyChanged("FederalID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaymentTermsDays", DbType:="Int")>  _
    Public Property PaymentTermsDays() As System.Nullable(Of Integer)
        Get
            Return Me._PaymentTermsDays
        End Get
        Set
            ' Nullable Equals compares HasValue first, so Nothing to 30 counts as a change and 30
            ' to 30 does not; Nothing to Nothing raises nothing.
            If (Me._PaymentTermsDays.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PaymentTermsDays = value
                Me.SendPropertyChanged("PaymentTermsDays")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DiscountPercentage", DbType:="Real")>  _
    Public Property DiscountPercentage() As System.Nullable(Of Single)
        Get
            Return Me._DiscountPercentage
        End Get
        Set
            ' Nullable(Of Single) equality uses Single.Equals, so an exact repeat of the stored
            ' value raises no events.
            If (Me._DiscountPercentage.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DiscountPercentage = value
                Me.SendPropertyChanged("DiscountPercentage")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DaysForDiscount", DbType:="Int")>  _
    Public Property DaysForDiscount() As System.Nullable(Of Integer)
        Get
            Return Me._DaysForDiscount
        End Get
        Set
            If (Me._DaysForDiscount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DaysForDiscount = value
                Me.SendPropertyChanged("DaysForDiscount")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Type1099", DbType:="NVarChar(10)")>  _
    Public Property Type1099() As String
        Get
            Return Me._Type1099
        End Get
        Set
            If (String.Equals(Me._Type1099, value) = false) Then
                Me.SendPropertyChanging
                Me._Type1099 = value
                Me.SendPropertyChanged("Type1099")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BoxNumber1099", DbType:="NVarChar(5)")>  _
    Public Property BoxNumber1099() As String
        Get
            Return Me._BoxNumber1099
        End Get
        Set
            If (String.Equals(Me._BoxNumber1099, value) = false) Then
                Me.SendPropertyChanging
                Me._BoxNumber1099 = value
                Me.SendPropertyChanged("BoxNumber1099")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The setter itself does not reject Nothing; the NOT NULL column rule is only declared here,
    ''' in the mapping.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VendorName", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property VendorName() As String
        Get
            Return Me._VendorName
        End Get
        Set
            If (String.Equals(Me._VendorName, value) = false) Then
                Me.SendPropertyChanging
                Me._VendorName = value
                Me.SendPropertyChanged("VendorName")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VendorID", DbType:="NVarChar(20) NOT NULL", CanBeNull:=false)>  _
    Public Property VendorID() As String
        Get
            Return Me._VendorID
        End Get
        Set
            If (String.Equals(Me._VendorID, value) = false) Then
                Me.SendPropertyChanging
                Me._VendorID = value
                Me.SendPropertyChanged("VendorID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' With AutoSync OnInsert, the DataContext writes the database-generated identity into _Id
    ''' through the Storage field after an insert. Until then a new vendor's Id stays at its default
    ''' of 0.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            ' Plain Long comparison; the events fire only when the number actually changes.
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idAddressInfo", Storage:="_IdAddressInfo", DbType:="BigInt")>  _
    Public Property IdAddressInfo() As System.Nullable(Of Long)
        Get
            Return Me._IdAddressInfo
        End Get
        Set
            ' Setting only the key does not update or reload Main_AddressInfo, so the key cannot
            ' be changed once the reference has been loaded or assigned.
            If (Me._IdAddressInfo.Equals(value) = false) Then
                If Me._Main_AddressInfo.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                ' The changing notification comes only after the guard passes, so a rejected key
                ' change leaves no tracking trace.
                Me.SendPropertyChanging
                Me._IdAddressInfo = value
                Me.SendPropertyChanged("IdAddressInfo")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActiveVendor", DbType:="Bit")>  _
    Public Property ActiveVendor() As System.Nullable(Of Boolean)
        Get
            Return Me._ActiveVendor
        End Get
        Set
            If (Me._ActiveVendor.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ActiveVendor = value
                Me.SendPropertyChanged("ActiveVendor")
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
    
    ''' <summary>
    ''' Foreign-key side of the link to Main_AddressInfo, which in turn holds this vendor in its
    ''' Main_Vendors collection; the setter below keeps both sides and the key field consistent.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_Main_AddressInfo", ThisKey:="IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo", OtherKey:="Id,Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property Main_AddressInfo() As Main_AddressInfo
        Get
            Return Me._Main_AddressInfo.Entity
        End Get
        Set
            Dim previousValue As Main_AddressInfo = Me._Main_AddressInfo.Entity
            ' Even when the new value equals the current one, the body still runs if the reference
            ' was never loaded or assigned. For example, assigning Nothing to an untouched
            ' reference still marks it as assigned and clears the key.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Main_AddressInfo.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing) _
                            = false) Then
                    ' The reference is cleared before removing this vendor from the old address's
                    ' list. If that removal re-enters this setter with Nothing, it then sees no
                    ' change and does nothing.
                    Me._Main_AddressInfo.Entity = Nothing
                    previousValue.Main_Vendors.Remove(Me)
                End If
                Me._Main_AddressInfo.Entity = value
                If ((value Is Nothing) _
                            = false) Then
                    ' The entity is already set to the new address before the Add, so a re-entrant
                    ' assignment of the same address finds nothing to change.
                    value.Main_Vendors.Add(Me)
                    ' The key is written to the field directly, not through IdAddressInfo, whose
                    ' setter would throw now that the reference is assigned. For example, an
                    ' address with Id 42 leaves _IdAddressInfo at 42.
                    Me._IdAddressInfo = value.Id
                    Me._IdAddressInfo = value.Id
                    Me._IdAddressInfo = value.Id
                    Me._IdAddressInfo = value.Id
                    Me._IdAddressInfo = value.Id
                    Me._IdAddressInfo = value.Id
                Else
                    ' Removing the address also clears the foreign key, so the stored column
                    ' becomes NULL.
                    Me._IdAddressInfo = CType(Nothing, Nullable(Of Long))
                    Me._IdAddressInfo = CType(Nothing, Nullable(Of Long))
                    Me._IdAddressInfo = CType(Nothing, Nullable(Of Long))
                    Me._IdAddressInfo = CType(Nothing, Nullable(Of Long))
                    Me._IdAddressInfo = CType(Nothing, Nullable(Of Long))
                    Me._IdAddressInfo = CType(Nothing, Nullable(Of Long))
                End If
                ' Only a Main_AddressInfo change notification is raised; the key change made above
                ' produces no separate IdAddressInfo event.
                Me.SendPropertyChanged("Main_AddressInfo")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Links this vendor's Id to the IdVendor column of AP_Ledger rows. With NO ACTION on delete,
    ''' deleting the vendor does not cascade to those rows.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idVendor", Storage:="_AP_Ledger", ThisKey:="Id", OtherKey:="IdVendor", DeleteRule:="NO ACTION")>  _
    Public Property AP_Ledger() As EntitySet(Of AP_Ledger)
        Get
            Return Me._AP_Ledger
        End Get
        Set
            ' Assign replaces the collection's contents, and the attach and detach callbacks run
            ' for the items added and removed, so their back-references follow.
            Me._AP_Ledger.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Links this vendor's Id to the IdVendor column of GL_Ledger rows, one vendor to many ledger
    ''' lines.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="VendorId", Storage:="_GL_Ledger", ThisKey:="Id,Id,Id", OtherKey:="IdVendor,IdVendor,IdVendor", DeleteRule:="NO ACTION")>  _
    Public Property GL_Ledger() As EntitySet(Of GL_Ledger)
        Get
            Return Me._GL_Ledger
        End Get
        Set
            Me._GL_Ledger.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Links this vendor's Id to the IdVendor column of GL_RecurringEntries rows.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="VendorId", Storage:="_GL_RecurringEntries", ThisKey:="Id,Id,Id", OtherKey:="IdVendor,IdVendor,IdVendor", DeleteRule:="NO ACTION")>  _
    Public Property GL_RecurringEntries() As EntitySet(Of GL_RecurringEntries)
        Get
            Return Me._GL_RecurringEntries
        End Get
        Set
            Me._GL_RecurringEntries.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Joins this vendor's numeric Id to the child's VendorID column, not to this class's string
    ''' VendorID property.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="VendorId", Storage:="_Main_VendorDetails", ThisKey:="Id,Id,Id", OtherKey:="VendorID,VendorID,VendorID", DeleteRule:="NO ACTION")>  _
    Public Property Main_VendorDetails() As EntitySet(Of Main_VendorDetails)
        Get
            Return Me._Main_VendorDetails
        End Get
        Set
            Me._Main_VendorDetails.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Raised by SendPropertyChanging before any field or relationship change; the DataContext can
    ''' use it to capture original values.
    ''' </summary>
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        ' The VB-generated PropertyChangingEvent backing field is Nothing when no handler is
        ' attached; in that case no event is raised.
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            ' Unlike the changing event, each changed notification gets new arguments that carry
            ' the property's name.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
    
    ''' <summary>
    ''' Called when a child is added to AP_Ledger. The vendor first reports a change, and then the
    ''' child's reference is pointed at this vendor so both sides agree.
    ''' </summary>
    Private Sub attach_AP_Ledger(ByVal entity As AP_Ledger)
        Me.SendPropertyChanging
        entity.Main_Vendors = Me
    End Sub
    
    ''' <summary>
    ''' Called when a child leaves AP_Ledger; clearing the child's reference keeps it from still
    ''' pointing at this vendor.
    ''' </summary>
    Private Sub detach_AP_Ledger(ByVal entity As AP_Ledger)
        Me.SendPropertyChanging
        entity.Main_Vendors = Nothing
    End Sub
    
    ''' <summary>
    ''' Same pattern for GL_Ledger additions: the vendor reports a change, then the child's
    ''' reference is set to this vendor.
    ''' </summary>
    Private Sub attach_GL_Ledger(ByVal entity As GL_Ledger)
        Me.SendPropertyChanging
        entity.Main_Vendors = Me
    End Sub
    
    ''' <summary>
    ''' Clears the back-reference of a GL_Ledger row removed from the collection.
    ''' </summary>
    Private Sub detach_GL_Ledger(ByVal entity As GL_Ledger)
        Me.SendPropertyChanging
        entity.Main_Vendors = Nothing
    End Sub
    
    ''' <summary>
    ''' Sets the back-reference on a GL_RecurringEntries row added to this vendor, after notifying a
    ''' pending change.
    ''' </summary>
    Private Sub attach_GL_RecurringEntries(ByVal entity As GL_RecurringEntries)
        Me.SendPropertyChanging
        entity.Main_Vendors = Me
    End Sub
    
    ''' <summary>
    ''' Clears the back-reference of a GL_RecurringEntries row removed from this vendor.
    ''' </summary>
    Private Sub detach_GL_RecurringEntries(ByVal entity As GL_RecurringEntries)
        Me.SendPropertyChanging
        entity.Main_Vendors = Nothing
    End Sub
    
    ''' <summary>
    ''' Sets the back-reference on a Main_VendorDetails row added to this vendor's collection.
    ''' </summary>
    Private Sub attach_Main_VendorDetails(ByVal entity As Main_VendorDetails)
        Me.SendPropertyChanging
        entity.Main_Vendors = Me
    End Sub
    
    ''' <summary>
    ''' Clears the back-reference of a Main_VendorDetails row removed from this vendor's collection,
    ''' after the changing notification.
    ''' </summary>
    Private Sub detach_Main_VendorDetails(ByVal entity As Main_VendorDetails)
        Me.SendPropertyChanging
        entity.Main_Vendors = Nothing
    End Sub
End Class
End Namespace
