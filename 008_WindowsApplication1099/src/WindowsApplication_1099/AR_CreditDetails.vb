' Maps one row of a credit-detail table to a LINQ to SQL entity whose properties each hold a
' column value and report their changes. Every setter compares the incoming value with the stored
' one, and only when they differ does it raise PropertyChanging before the assignment and
' PropertyChanged after it, so listeners such as a DataContext change tracker can see the old
' state before it is overwritten. The CreditID key and the AR_Credits reference share state:
' assigning the reference rewrites CreditID and keeps the parent's AR_CreditDetails collection in
' step, while setting CreditID directly is refused once the reference holds a loaded or assigned
' entity.
Option Strict On
Namespace WindowsApplication_1099
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class AR_CreditDetails
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' One shared instance with an empty property name is passed for every PropertyChanging event,
    ''' so handlers learn that some property is about to change but not which one.
    ''' </summary>
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Public Sub New()
        MyBase.New
        ' CType(Nothing, ...) gives the default EntityRef, an empty reference with no loaded or
        ' assigned entity, so HasLoadedOrAssignedValue starts out False and CreditID can be set
        ' freely until the reference is first touched.
        Me._AR_Credits = CType(Nothing, System.Data.Linq.EntityRef(Of AR_Credits))
    End Sub

    ''' <summary>
    ''' Nullable fields stand for nullable columns, with Nothing meaning SQL NULL.
    ''' </summary>
    Private _Amount As System.Nullable(Of Decimal)
    Private _Date As System.Nullable(Of Date)
    Private _CheckNumber As String
    Private _InvoiceNumber As String
    Private _InvoicePostID As String
    Private _AppliedToPaymentID As String
    Private _OriginatedFromInvoiceID As String
    Private _PaymentPostID As String
    Private _OriginatedFromInvoiceNumber As String
    Private _GLPostDate As System.Nullable(Of Date)
    Private _GLPostID As String
    Private _PostedGL As System.Nullable(Of Boolean)
    Private _CreditMemo As String
    Private _Id As Long
    Private _CreditID As System.Nullable(Of Long)
    Private _AR_Credits As System.Data.Linq.EntityRef(Of AR_Credits)
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Amount", DbType:="Decimal(18,2)")>  _
    Public Property Amount() As System.Nullable(Of Decimal)
        Get
            Return Me._Amount
        End Get
        Set
            ' Nullable Equals treats two Nothing values as equal and compares decimals by value,
            ' so changing 10.5 to 10.50 or Nothing to Nothing raises no events and leaves the
            ' field untouched.
            If ((Me._Amount.Equals(value) = false)) Then
                Me.SendPropertyChanging
                Me._Amount = value
                Me.SendPropertyChanged("Amount")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Date", Storage:="_Date", DbType:="DateTime")>  _
    Public Property [Date]() As System.Nullable(Of Date)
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
            ' The shared String.Equals accepts Nothing on either side and compares ordinally with
            ' case, so "abc" to "ABC" counts as a change, and so does Nothing to an empty string.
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
    Public Property GLPostDate() As System.Nullable(Of Date)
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
    Public Property PostedGL() As System.Nullable(Of Boolean)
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
    
    ''' <summary>
    ''' The database generates this key on insert, and AutoSync.OnInsert reads the new value back
    ''' into _Id once the insert completes.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            ' Id is a plain Long, so the comparison uses = instead of Equals, and it has no null
            ' case.
            If ((Me._Id = value) = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreditID", DbType:="BigInt")>  _
    Public Property CreditID() As System.Nullable(Of Long)
        Get
            Return Me._CreditID
        End Get
        Set
            If ((Me._CreditID.Equals(value) = false)) Then
                ' When the reference already holds an entity, changing only the key would leave
                ' the two out of agreement, so the change is refused. Assigning AR_Credits is the
                ' way to move this row to another credit. Re-assigning the same key passes because
                ' this check runs only after the values are found to differ.
                If Me._AR_Credits.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._CreditID = value
                Me.SendPropertyChanged("CreditID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Links CreditID on this row to Id on AR_Credits. The reference is the owning side of the
    ''' foreign key.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CreditID", Storage:="_AR_Credits", ThisKey:="CreditID", OtherKey:="Id", IsForeignKey:=true)>  _
    Public Property AR_Credits() As AR_Credits
        Get
            Return Me._AR_Credits.Entity
        End Get
        Set
            Dim previousValue As AR_Credits = Me._AR_Credits.Entity
            ' The body is skipped only when the same object is assigned again and the reference is
            ' already loaded or assigned. Assigning Nothing to a reference that was never loaded
            ' still runs the body and clears CreditID.
            If ((Object.Equals(previousValue, value)  _
                        AndAlso Me._AR_Credits.HasLoadedOrAssignedValue) = false) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    ' The reference is cleared before this row is removed from the old parent's
                    ' collection. If that removal calls back into this setter with Nothing, the
                    ' call finds an equal, already-assigned value and returns instead of repeating
                    ' the work.
                    Me._AR_Credits.Entity = Nothing
                    previousValue.AR_CreditDetails.Remove(Me)
                End If
                Me._AR_Credits.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    ' The row joins the new parent's collection, and the parent's current Id is
                    ' then copied straight into the field. For example, a parent with Id 42 leaves
                    ' CreditID at 42. Writing the field bypasses the CreditID setter, which would
                    ' otherwise throw because the reference is now assigned.
                    value.AR_CreditDetails.Add(Me)
                    Me._CreditID = value.Id
                Else
                    ' Detaching from the parent turns the foreign key into NULL.
                    Me._CreditID = CType(Nothing,Long?)
                End If
                ' Only an "AR_Credits" notification is raised here. CreditID changes during this
                ' setter without its own PropertyChanging or PropertyChanged event.
                Me.SendPropertyChanged("AR_Credits")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Called before each field is written, so subscribers see the value that is about to be
    ''' replaced. Subclasses can override it to add their own behaviour.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
                    AndAlso (Not (Me.PropertyChangingEvent) Is Nothing)) Then
            RaiseEvent PropertyChanging(Me,AR_CreditDetails.emptyChangingEventArgs)
        End If
        
    End Sub
    
    ''' <summary>
    ''' Unlike the changing event, each call builds new arguments that carry the name of the
    ''' property that changed. It is called after the field holds the new value.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
                    AndAlso (Not (Me.PropertyChangedEvent) Is Nothing)) Then
            RaiseEvent PropertyChanged(Me,New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
        
    End Sub
End Class
End Namespace
