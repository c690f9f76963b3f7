' Maps one row of a business-information table to an object that LINQ to SQL can query, track and
' save: identification, banking, electronic-payment and signer columns, plus a link to one address
' row. Every mapped property setter works the same way. It compares the new value with the stored
' one, and only if they differ it calls SendPropertyChanging, writes the private field, then calls
' SendPropertyChanged with the property name. The address link is held twice, as the nullable key
' IdAddressInfo and as the EntityRef behind Main_AddressInfo, and the setters keep the two in
' step. Assigning an address also adds this object to, or removes it from, that address's
' Main_BusinessInfo collection.
Namespace WindowsApplication_1099
''' <summary>
''' With no Name given, LINQ to SQL takes the table name from the class name.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()>
Public Class Main_BusinessInfo
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged


    ''' <summary>
    ''' One shared instance serves every PropertyChanging notification, so no allocation happens per
    ''' change. Its property name is String.Empty, so listeners learn only that this object is about
    ''' to change, not which property.
    ''' </summary>
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' Each private field is the Storage target named in its property's ColumnAttribute. LINQ to
    ''' SQL therefore writes loaded values straight into the field, bypassing the setter and its
    ''' change events.
    ''' </summary>
    Private _BusinessID As String

    Private _FederalID As String

    Private _BusinessName As String

    Private _OwnerName As String

    ''' <summary>
    ''' Foreign key to the address row; Nothing means no address is linked. The Main_AddressInfo
    ''' setter writes this field directly, without going through the IdAddressInfo property.
    ''' </summary>
    Private _IdAddressInfo As System.Nullable(Of Long)

    Private _CustomerOwner As String

    Private _ActiveCompany As System.Nullable(Of Boolean)

    Private _CreateDate As System.Nullable(Of Date)

    Private _ChangedDate As System.Nullable(Of Date)

    Private _AlternativeCompanyID As String

    Private _NameOfBank As String

    Private _RoutingOrTransitNumber As String

    Private _AccountNumber As String

    Private _OverrideOriginName As String

    Private _OverrideOriginNumber As String

    Private _OverrideRoutingOrTransitNumber As String

    Private _FederalReserveNumber As String

    Private _EFTPSPhone As String

    Private _EFTPSPin As String

    Private _DirectDepositName As String

    ''' <summary>
    ''' Primary key value, held as a non-nullable Long, so a new object starts at 0 until it is
    ''' assigned.
    ''' </summary>
    Private _Id As Long

    Private _SignerName As String

    Private _SignerTitle As String

    Private _SignerPhome As String

    Private _SoleProprietorSSN As String

    ''' <summary>
    ''' Holds the linked address and records whether it has been loaded or assigned. The
    ''' IdAddressInfo setter and the Main_AddressInfo setter both consult that flag.
    ''' </summary>
    Private _Main_AddressInfo As System.Data.Linq.EntityRef(Of Main_AddressInfo)

    Public Sub New()
        MyBase.New()
        ' A fresh EntityRef has nothing loaded or assigned, so IdAddressInfo can still be set
        ' freely until an address is attached.
        Me._Main_AddressInfo = New System.Data.Linq.EntityRef(Of Main_AddressInfo)()
    End Sub

    ''' <summary>
    ''' The mapping declares this column NOT NULL with CanBeNull False. The setter below does no
    ''' null check of its own, so an in-memory Nothing is accepted here.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BusinessID", DbType:="NVarChar(8) NOT NULL", CanBeNull:=False)>
    Public Property BusinessID As String
        Get
            Return Me._BusinessID
        End Get
        Set(ByVal value As String)
            ' Shared String.Equals is ordinal and case-sensitive and accepts Nothing on either
            ' side. For example, "ab" to "AB" raises both events, Nothing to Nothing raises none,
            ' and Nothing to "" counts as a change.
            If (String.Equals(Me._BusinessID, value) = False) Then
                Me.SendPropertyChanging()
                Me._BusinessID = value
                Me.SendPropertyChanged("BusinessID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FederalID", DbType:="NVarChar(12)")>
    Public Property FederalID As String
        Get
            Return Me._FederalID
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._FederalID, value) = False) Then
                Me.SendPropertyChanging()
                Me._FederalID = value
                Me.SendPropertyChanged("FederalID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BusinessName", DbType:="NVarChar(40)")>
    Public Property BusinessName As String
        Get
            Return Me._BusinessName
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._BusinessName, value) = False) Then
                Me.SendPropertyChanging()
                Me._BusinessName = value
                Me.SendPropertyChanged("BusinessName")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OwnerName", DbType:="NVarChar(40)")>
    Public Property OwnerName As String
        Get
            Return Me._OwnerName
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._OwnerName, value) = False) Then
                Me.SendPropertyChanging()
                Me._OwnerName = value
                Me.SendPropertyChanged("OwnerName")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdAddressInfo", DbType:="BigInt", Name:="idAddressInfo")>
    Public Property IdAddressInfo As System.Nullable(Of Long)
        Get
            Return Me._IdAddressInfo
        End Get
        Set(ByVal value As System.Nullable(Of Long))
            ' Nullable equality treats two Nothing values as equal and compares contents
            ' otherwise. Setting 5 over 5 does nothing, while setting Nothing over 5 goes on to
            ' the checks below.
            If (Me._IdAddressInfo.Equals(value) = False) Then
                ' This check runs only for a real change, so writing back the same key never
                ' throws. It also throws before SendPropertyChanging, so a rejected change raises
                ' no event.
                If Me._Main_AddressInfo.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging()
                ' Once an address is loaded into or assigned to Main_AddressInfo, the key cannot
                ' be changed on its own; change Main_AddressInfo instead.
                Me._IdAddressInfo = value
                Me.SendPropertyChanged("IdAddressInfo")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CustomerOwner", DbType:="NVarChar(10)")>
    Public Property CustomerOwner As String
        Get
            Return Me._CustomerOwner
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CustomerOwner, value) = False) Then
                Me.SendPropertyChanging()
                Me._CustomerOwner = value
                Me.SendPropertyChanged("CustomerOwner")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActiveCompany", DbType:="Bit")>
    Public Property ActiveCompany As System.Nullable(Of Boolean)
        Get
            Return Me._ActiveCompany
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            ' The value can be True, False or Nothing; a change between any two of these raises
            ' the events.
            If (Me._ActiveCompany.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._ActiveCompany = value
                Me.SendPropertyChanged("ActiveCompany")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Date equality compares the full date-and-time value, so a change of even one tick
    ''' counts as a change.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>
    Public Property CreateDate As System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._CreateDate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>
    Public Property ChangedDate As System.Nullable(Of Date)
        Get
            Return Me._ChangedDate
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._ChangedDate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AlternativeCompanyID", DbType:="NVarChar(15)")>
    Public Property AlternativeCompanyID As String
        Get
            Return Me._AlternativeCompanyID
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._AlternativeCompanyID, value) = False) Then
                Me.SendPropertyChanging()
                Me._AlternativeCompanyID = value
                Me.SendPropertyChanged("AlternativeCompanyID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NameOfBank", DbType:="NVarChar(30)")>
    Public Property NameOfBank As String
        Get
            Return Me._NameOfBank
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._NameOfBank, value) = False) Then
                Me.SendPropertyChanging()
                Me._NameOfBank = value
                Me.SendPropertyChanged("NameOfBank")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RoutingOrTransitNumber", DbType:="NVarChar(30)")>
    Public Property RoutingOrTransitNumber As String
        Get
            Return Me._RoutingOrTransitNumber
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._RoutingOrTransitNumber, value) = False) Then
                Me.SendPropertyChanging()
                Me._RoutingOrTransitNumber = value
                Me.SendPropertyChanged("RoutingOrTransitNumber")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountNumber", DbType:="NVarChar(30)")>
    Public Property AccountNumber As String
        Get
            Return Me._AccountNumber
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._AccountNumber, value) = False) Then
                Me.SendPropertyChanging()
                Me._AccountNumber = value
                Me.SendPropertyChanged("AccountNumber")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OverrideOriginName", DbType:="NVarChar(30)")>
    Public Property OverrideOriginName As String
        Get
            Return Me._OverrideOriginName
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._OverrideOriginName, value) = False) Then
                Me.SendPropertyChanging()
                Me._OverrideOriginName = value
                Me.SendPropertyChanged("OverrideOriginName")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OverrideOriginNumber", DbType:="NVarChar(30)")>
    Public Property OverrideOriginNumber As String
        Get
            Return Me._OverrideOriginNumber
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._OverrideOriginNumber, value) = False) Then
                Me.SendPropertyChanging()
                Me._OverrideOriginNumber = value
                Me.SendPropertyChanged("OverrideOriginNumber")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OverrideRoutingOrTransitNumber", DbType:="NVarChar(30)")>
    Public Property OverrideRoutingOrTransitNumber As String
        Get
            Return Me._OverrideRoutingOrTransitNumber
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._OverrideRoutingOrTransitNumber, value) = False) Then
                Me.SendPropertyChanging()
                Me._OverrideRoutingOrTransitNumber = value
                Me.SendPropertyChanged("OverrideRoutingOrTransitNumber")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FederalReserveNumber", DbType:="NVarChar(15)")>
    Public Property FederalReserveNumber As String
        Get
            Return Me._FederalReserveNumber
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._FederalReserveNumber, value) = False) Then
                Me.SendPropertyChanging()
                Me._FederalReserveNumber = value
                Me.SendPropertyChanged("FederalReserveNumber")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EFTPSPhone", DbType:="NVarChar(30)")>
    Public Property EFTPSPhone As String
        Get
            Return Me._EFTPSPhone
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._EFTPSPhone, value) = False) Then
                Me.SendPropertyChanging()
                Me._EFTPSPhone = value
                Me.SendPropertyChanged("EFTPSPhone")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EFTPSPin", DbType:="NVarChar(4)")>
    Public Property EFTPSPin As String
        Get
            Return Me._EFTPSPin
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._EFTPSPin, value) = False) Then
                Me.SendPropertyChanging()
                Me._EFTPSPin = value
                Me.SendPropertyChanged("EFTPSPin")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DirectDepositName", DbType:="NVarChar(30)")>
    Public Property DirectDepositName As String
        Get
            Return Me._DirectDepositName
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._DirectDepositName, value) = False) Then
                Me.SendPropertyChanging()
                Me._DirectDepositName = value
                Me.SendPropertyChanged("DirectDepositName")
            End If
        End Set
    End Property

    ''' <summary>
    ''' IsPrimaryKey marks this as the identity LINQ to SQL uses to match the object to its row, and
    ''' Name maps it to the column "id".
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="BigInt NOT NULL", IsPrimaryKey:=True, Name:="id")>
    Public Property Id As Long
        Get
            Return Me._Id
        End Get
        Set(ByVal value As Long)
            ' Plain Long comparison; there is no Nothing case here, unlike the nullable
            ' properties.
            If ((Me._Id = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SignerName", DbType:="NVarChar(30)")>
    Public Property SignerName As String
        Get
            Return Me._SignerName
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SignerName, value) = False) Then
                Me.SendPropertyChanging()
                Me._SignerName = value
                Me.SendPropertyChanged("SignerName")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SignerTitle", DbType:="NVarChar(30)")>
    Public Property SignerTitle As String
        Get
            Return Me._SignerTitle
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SignerTitle, value) = False) Then
                Me.SendPropertyChanging()
                Me._SignerTitle = value
                Me.SendPropertyChanged("SignerTitle")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The property name is passed to SendPropertyChanged exactly as spelled, so bound listeners
    ''' must use that same spelling.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SignerPhome", DbType:="NVarChar(30)")>
    Public Property SignerPhome As String
        Get
            Return Me._SignerPhome
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SignerPhome, value) = False) Then
                Me.SendPropertyChanging()
                Me._SignerPhome = value
                Me.SendPropertyChanged("SignerPhome")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SoleProprietorSSN", DbType:="NVarChar(30)")>
    Public Property SoleProprietorSSN As String
        Get
            Return Me._SoleProprietorSSN
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SoleProprietorSSN, value) = False) Then
                Me.SendPropertyChanging()
                Me._SoleProprietorSSN = value
                Me.SendPropertyChanged("SoleProprietorSSN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' IsForeignKey marks this class as the side that holds the key. ThisKey names IdAddressInfo
    ''' here, matched against Id on Main_AddressInfo.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_Main_AddressInfo", ThisKey:="IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo", OtherKey:="Id,Id,Id,Id,Id,Id", IsForeignKey:=True)>
    Public Property Main_AddressInfo As Main_AddressInfo
        Get
            ' Returns the associated address held by the EntityRef. Reading Entity can make the
            ' EntityRef fetch the address when it was set up for deferred loading and has not yet
            ' loaded.
            Return Me._Main_AddressInfo.Entity
        End Get
        Set(ByVal value As Main_AddressInfo)
            Dim previousValue As Main_AddressInfo = Me._Main_AddressInfo.Entity
            ' The body also runs when the value is unchanged but nothing has been loaded or
            ' assigned yet. For example, assigning Nothing to a never-touched reference still
            ' marks it assigned, which then blocks direct IdAddressInfo changes.
            If ((Object.Equals(previousValue, value) = False) _
                        OrElse (Me._Main_AddressInfo.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                ' Detaches from the old address first. Clearing Entity before calling Remove means
                ' that if the removal re-enters this setter with Nothing, it finds the value
                ' already matching and does nothing.
                If ((previousValue Is Nothing) _
                            = False) Then
                    Me._Main_AddressInfo.Entity = Nothing
                    previousValue.Main_BusinessInfo.Remove(Me)
                End If
                ' The new address is stored before it is added to its collection. A re-entrant
                ' assignment of the same address from that collection therefore sees no change.
                Me._Main_AddressInfo.Entity = value
                If ((value Is Nothing) _
                            = False) Then
                    ' Keeps the other side of the link in step, so the address's Main_BusinessInfo
                    ' collection lists this object.
                    value.Main_BusinessInfo.Add(Me)
                    ' The key is copied from the address's Id at the moment of assignment. An
                    ' address with Id 42 sets the key to 42, while an address not yet given an Id
                    ' leaves it at 0. The field is written directly because the IdAddressInfo
                    ' setter would throw now that a value is assigned, and no IdAddressInfo events
                    ' are raised.
                    Me._IdAddressInfo = value.Id
                    Me._IdAddressInfo = value.Id
                    Me._IdAddressInfo = value.Id
                    Me._IdAddressInfo = value.Id
                    Me._IdAddressInfo = value.Id
                    Me._IdAddressInfo = value.Id
                Else
                    ' Unlinking clears the key to Nothing, so the saved row carries no address
                    ' reference.
                    Me._IdAddressInfo = CType(Nothing, System.Nullable(Of Long))
                    Me._IdAddressInfo = CType(Nothing, System.Nullable(Of Long))
                    Me._IdAddressInfo = CType(Nothing, System.Nullable(Of Long))
                    Me._IdAddressInfo = CType(Nothing, System.Nullable(Of Long))
                    Me._IdAddressInfo = CType(Nothing, System.Nullable(Of Long))
                    Me._IdAddressInfo = CType(Nothing, System.Nullable(Of Long))
                End If
                ' Only a "Main_AddressInfo" change is announced, even though the key field also
                ' changed.
                Me.SendPropertyChanged("Main_AddressInfo")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Raised before a value is written, always with the shared empty-name arguments.
    ''' </summary>
    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    ''' <summary>
    ''' Raised after a value is written, carrying the name of the property that changed.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Overridable, so a derived class can add work to, or replace, the before-change notification
    ''' that every setter relies on.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the hidden field that holds the event's handlers; when no
        ' handler is attached it is Nothing and no event is raised.
        If ((Me.PropertyChangingEvent Is Nothing) _
                    = False) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Called by every setter only after its field has been updated, so handlers reading the
    ''' property see the new value.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing) _
                    = False) Then
            ' A new argument object is created for each call because the property name differs
            ' from call to call.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub

End Class
End Namespace
