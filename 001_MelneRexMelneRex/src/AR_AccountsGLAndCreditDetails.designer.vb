Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class AR_AccountsGL
    Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _Id As Long

    Private _Debit As Global.System.Nullable(Of Long)

    Private _Credit As Global.System.Nullable(Of Long)

    Private _CreateDate As Global.System.Nullable(Of Date)

    Private _ChangeDate As Global.System.Nullable(Of Date)

    Private _GL_ChartOfAccounts As Global.System.Data.Linq.EntityRef(Of GL_ChartOfAccounts)

    Private _DebitGL_ChartOfAccounts As Global.System.Data.Linq.EntityRef(Of GL_ChartOfAccounts)

    Public Sub New()
        MyBase.New()
        Me._GL_ChartOfAccounts = New EntityRef(Of GL_ChartOfAccounts)
        Me._DebitGL_ChartOfAccounts = New EntityRef(Of GL_ChartOfAccounts)

    End Sub


    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set(ByVal value As Long)
            If (Me._Id <> value) Then
                Me.SendPropertyChanging()
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Debit", DbType:="BigInt")>  _
    Public Property Debit() As Global.System.Nullable(Of Long)
        Get
            Return Me._Debit
        End Get
        Set(ByVal value As Nullable(Of Long))
            ' Nullable Equals treats two Nothing values as equal, so Nothing to Nothing raises
            ' no events.
            If (Me._Debit.Equals(value) = False) Then
                ' Once the debit account reference has been loaded or assigned, the raw key is
                ' locked and this throws. Change the account through DebitGL_ChartOfAccounts
                ' instead, which keeps the key and the reference in step.
                If Me._DebitGL_ChartOfAccounts.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging()
                Me._Debit = value
                Me.SendPropertyChanged("Debit")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Credit", DbType:="BigInt")>  _
    Public Property Credit() As Global.System.Nullable(Of Long)
        Get
            Return Me._Credit
        End Get
        Set(ByVal value As Nullable(Of Long))
            If (Me._Credit.Equals(value) = False) Then
                ' Same lock as Debit: after GL_ChartOfAccounts is loaded or assigned, Credit
                ' can only change through that property.
                If Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging()
                Me._Credit = value
                Me.SendPropertyChanged("Credit")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
    Public Property CreateDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set(ByVal value As Nullable(Of Date))
            If (Me._CreateDate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangeDate", DbType:="DateTime")>  _
    Public Property ChangeDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._ChangeDate
        End Get
        Set(ByVal value As Nullable(Of Date))
            If (Me._ChangeDate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._ChangeDate = value
                Me.SendPropertyChanged("ChangeDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AR_CreditID", Storage:="_GL_ChartOfAccounts", ThisKey:="Credit", OtherKey:="Id", IsForeignKey:=True)>
    Public Property GL_ChartOfAccounts As GL_ChartOfAccounts
        Get
            Return Me._GL_ChartOfAccounts.Entity
        End Get
        Set(ByVal value As GL_ChartOfAccounts)
            Dim previousValue As GL_ChartOfAccounts = Me._GL_ChartOfAccounts.Entity
            ' This also runs when the reference was never loaded, even for an equal value.
            ' Assigning Nothing then still marks it assigned and clears Credit.
            If ((Object.Equals(previousValue, value) = False) OrElse (Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                ' The reference is cleared before leaving the old account's collection, so
                ' this record no longer points at that account while the collection changes.
                If (Not (previousValue) Is Nothing) Then
                    Me._GL_ChartOfAccounts.Entity = Nothing
                    previousValue.AR_AccountsGL.Remove(Me)
                End If
                Me._GL_ChartOfAccounts.Entity = value
                If (Not (value) Is Nothing) Then
                    value.AR_AccountsGL.Add(Me)
                    ' This writes the field directly because the Credit setter would throw now
                    ' that the reference is assigned. No separate "Credit" change event is
                    ' raised.
                    Me._Credit = value.Id
                Else
                    Me._Credit = CType(Nothing, Nullable(Of Long))
                End If
                Me.SendPropertyChanged("GL_ChartOfAccounts")
            End If
        End Set
    End Property


    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AR_DebitID", Storage:="_DebitGL_ChartOfAccounts", ThisKey:="Debit", OtherKey:="Id", IsForeignKey:=True)>
    Public Property DebitGL_ChartOfAccounts As GL_ChartOfAccounts
        Get
            Return Me._DebitGL_ChartOfAccounts.Entity
        End Get
        Set(ByVal value As GL_ChartOfAccounts)
            Dim previousValue As GL_ChartOfAccounts = Me._DebitGL_ChartOfAccounts.Entity
            If ((Object.Equals(previousValue, value) = False) OrElse (Me._DebitGL_ChartOfAccounts.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                If (Not (previousValue) Is Nothing) Then
                    Me._DebitGL_ChartOfAccounts.Entity = Nothing
                    previousValue.AR_DebitID.Remove(Me)
                End If
                Me._DebitGL_ChartOfAccounts.Entity = value
                If (Not (value) Is Nothing) Then
                    value.AR_DebitID.Add(Me)
                    ' This writes the field directly for the same reason as Credit. Only
                    ' "DebitGL_ChartOfAccounts" is announced.
                    Me._Debit = value.Id
                Else
                    Me._Debit = CType(Nothing, Nullable(Of Long))
                End If
                Me.SendPropertyChanged("DebitGL_ChartOfAccounts")
            End If
        End Set
    End Property
End Class

<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class AR_CreditDetails
    Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _Amount As Global.System.Nullable(Of Decimal)

    Private _Date As Global.System.Nullable(Of Date)

    Private _CheckNumber As String

    Private _InvoiceNumber As String

    Private _InvoicePostID As String

    Private _AppliedToPaymentID As String

    Private _OriginatedFromInvoiceID As String

    Private _PaymentPostID As String

    Private _OriginatedFromInvoiceNumber As String

    Private _GLPostDate As Global.System.Nullable(Of Date)

    Private _GLPostID As String

    Private _PostedGL As Global.System.Nullable(Of Boolean)

    Private _CreditMemo As String

    Private _Id As Long

    Private _CreditID As Global.System.Nullable(Of Long)

    Private _AR_Credits As Global.System.Data.Linq.EntityRef(Of AR_Credits)

    Public Sub New()
        MyBase.New
        ' A default EntityRef holds no entity and counts as neither loaded nor assigned, so
        ' CreditID stays settable until a parent is attached.
        Me._AR_Credits = CType(Nothing, System.Data.Linq.EntityRef(Of AR_Credits))
    End Sub


    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
                    AndAlso (Not (Me.PropertyChangingEvent) Is Nothing)) Then
            RaiseEvent PropertyChanging(Me,AR_CreditDetails.emptyChangingEventArgs)
        End If

    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
                    AndAlso (Not (Me.PropertyChangedEvent) Is Nothing)) Then
            ' Unlike Changing, each Changed event carries the name of the property that changed.
            RaiseEvent PropertyChanged(Me,New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If

    End Sub

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Amount", DbType:="Decimal(18,2)")>  _
    Public Property Amount() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._Amount
        End Get
        Set
            ' Setting an equal value raises no events and leaves the record unchanged. Two Nothing
            ' values count as equal.
            If ((Me._Amount.Equals(value) = false)) Then
                ' Changing is raised before the field is written so the data context can record
                ' the original value for change tracking.
                Me.SendPropertyChanging
                Me._Amount = value
                Me.SendPropertyChanged("Amount")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Date", Storage:="_Date", DbType:="DateTime")>  _
    Public Property [Date]() As Global.System.Nullable(Of Date)
        Get
            Return Me._Date
        End Get
        Set
            If ((Me._Date.Equals(value) = false)) Then
                Me.SendPropertyChanging
                Me._Date = value
                Me.SendPropertyChanged("Date")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckNumber", DbType:="NVarChar(20)")>  _
    Public Property CheckNumber() As String
        Get
            Return Me._CheckNumber
        End Get
        Set
            ' This comparison is ordinal and case-sensitive, so "a" replacing "A" counts as a
            ' change. Nothing and an empty string also count as different values.
            If ((String.Equals(Me._CheckNumber, value) = false)) Then
                Me.SendPropertyChanging
                Me._CheckNumber = value
                Me.SendPropertyChanged("CheckNumber")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceNumber", DbType:="NVarChar(20)")>  _
    Public Property InvoiceNumber() As String
        Get
            Return Me._InvoiceNumber
        End Get
        Set
            If ((String.Equals(Me._InvoiceNumber, value) = false)) Then
                Me.SendPropertyChanging
                Me._InvoiceNumber = value
                Me.SendPropertyChanged("InvoiceNumber")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoicePostID", DbType:="NVarChar(20)")>  _
    Public Property InvoicePostID() As String
        Get
            Return Me._InvoicePostID
        End Get
        Set
            If ((String.Equals(Me._InvoicePostID, value) = false)) Then
                Me.SendPropertyChanging
                Me._InvoicePostID = value
                Me.SendPropertyChanged("InvoicePostID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AppliedToPaymentID", DbType:="NVarChar(20)")>  _
    Public Property AppliedToPaymentID() As String
        Get
            Return Me._AppliedToPaymentID
        End Get
        Set
            If ((String.Equals(Me._AppliedToPaymentID, value) = false)) Then
                Me.SendPropertyChanging
                Me._AppliedToPaymentID = value
                Me.SendPropertyChanged("AppliedToPaymentID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OriginatedFromInvoiceID", DbType:="NVarChar(20)")>  _
    Public Property OriginatedFromInvoiceID() As String
        Get
            Return Me._OriginatedFromInvoiceID
        End Get
        Set
            If ((String.Equals(Me._OriginatedFromInvoiceID, value) = false)) Then
                Me.SendPropertyChanging
                Me._OriginatedFromInvoiceID = value
                Me.SendPropertyChanged("OriginatedFromInvoiceID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaymentPostID", DbType:="NVarChar(20)")>  _
    Public Property PaymentPostID() As String
        Get
            Return Me._PaymentPostID
        End Get
        Set
            If ((String.Equals(Me._PaymentPostID, value) = false)) Then
                Me.SendPropertyChanging
                Me._PaymentPostID = value
                Me.SendPropertyChanged("PaymentPostID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OriginatedFromInvoiceNumber", DbType:="NVarChar(20)")>  _
    Public Property OriginatedFromInvoiceNumber() As String
        Get
            Return Me._OriginatedFromInvoiceNumber
        End Get
        Set
            If ((String.Equals(Me._OriginatedFromInvoiceNumber, value) = false)) Then
                Me.SendPropertyChanging
                Me._OriginatedFromInvoiceNumber = value
                Me.SendPropertyChanged("OriginatedFromInvoiceNumber")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GLPostDate", DbType:="DateTime")>  _
    Public Property GLPostDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._GLPostDate
        End Get
        Set
            If ((Me._GLPostDate.Equals(value) = false)) Then
                Me.SendPropertyChanging
                Me._GLPostDate = value
                Me.SendPropertyChanged("GLPostDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GLPostID", DbType:="NVarChar(15)")>  _
    Public Property GLPostID() As String
        Get
            Return Me._GLPostID
        End Get
        Set
            If ((String.Equals(Me._GLPostID, value) = false)) Then
                Me.SendPropertyChanging
                Me._GLPostID = value
                Me.SendPropertyChanged("GLPostID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostedGL", DbType:="Bit")>  _
    Public Property PostedGL() As Global.System.Nullable(Of Boolean)
        Get
            Return Me._PostedGL
        End Get
        Set
            If ((Me._PostedGL.Equals(value) = false)) Then
                Me.SendPropertyChanging
                Me._PostedGL = value
                Me.SendPropertyChanged("PostedGL")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreditMemo", DbType:="NVarChar(250)")>  _
    Public Property CreditMemo() As String
        Get
            Return Me._CreditMemo
        End Get
        Set
            If ((String.Equals(Me._CreditMemo, value) = false)) Then
                Me.SendPropertyChanging
                Me._CreditMemo = value
                Me.SendPropertyChanged("CreditMemo")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            If ((Me._Id = value) = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreditID", DbType:="BigInt")>  _
    Public Property CreditID() As Global.System.Nullable(Of Long)
        Get
            Return Me._CreditID
        End Get
        Set
            If ((Me._CreditID.Equals(value) = false)) Then
                ' Once the parent reference has been loaded or assigned, the key can no longer be
                ' changed directly and this throws. Change the parent through AR_Credits instead,
                ' which keeps the key and the reference in step.
                If Me._AR_Credits.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._CreditID = value
                Me.SendPropertyChanged("CreditID")
            End If
        End Set
    End Property


    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CreditID", Storage:="_AR_Credits", ThisKey:="CreditID", OtherKey:="Id", IsForeignKey:=True)>
    Public Property AR_Credits As AR_Credits
        Get
            Return Me._AR_Credits.Entity
        End Get
        Set
            Dim previousValue As AR_Credits = Me._AR_Credits.Entity
            ' Returns early only when the value is the same entity and the reference is already
            ' loaded or assigned. Assigning Nothing to a reference that was never loaded still
            ' runs, and it marks the reference as assigned.
            If ((Object.Equals(previousValue, value)  _
                        AndAlso Me._AR_Credits.HasLoadedOrAssignedValue) = false) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    ' The reference is cleared before the detail leaves the old parent's
                    ' collection. If that removal sets this property back to Nothing, the call
                    ' finds an equal, assigned value and changes nothing.
                    Me._AR_Credits.Entity = Nothing
                    previousValue.AR_CreditDetails.Remove(Me)
                End If
                Me._AR_Credits.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.AR_CreditDetails.Add(Me)
                    ' The key is written to the field directly because the CreditID setter would
                    ' throw now that the reference has a value. For example, a parent with Id 42
                    ' gives CreditID 42.
                    Me._CreditID = value.Id
                Else
                    ' Detaching from the parent also clears the foreign key, so no stale credit id
                    ' is left behind.
                    Me._CreditID = CType(Nothing,Long?)
                End If
                Me.SendPropertyChanged("AR_Credits")
            End If
        End Set
    End Property

End Class
