' Maps a LINQ to SQL table of payments to an entity class that a DataContext can track and save.
' Each column property keeps its value in a private field and raises PropertyChanging before, and
' PropertyChanged after, a real change, so the tracker can record the edit. Two associations link
' the class to related rows: a set of AP_PaymentDetails children keyed on Id, and a single
' GL_Ledger parent keyed on IdLedger. The GL_Ledger setter and the attach and detach callbacks
' keep both ends of each link in step, and IdLedger may only be set directly while the ledger
' reference is still neither loaded nor assigned.
Namespace WindowsApplication_1099

#Region "Table AP_Payments"

    ''' <summary>
    ''' With no Name given, LINQ to SQL maps this class to a table of the same name as the class.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.TableAttribute()>
    Public Class AP_Payments
        Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' One shared instance with an empty property name is passed on every changing event, so
        ''' listeners learn that some edit is coming but not which property.
        ''' </summary>
        Private Shared emptyChangingEventArgs As New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

        Private _Id As Long

        Private _CheckNumber As String

        Private _CheckDate As System.Nullable(Of Date)

        Private _PostedGL As System.Nullable(Of Boolean)

        Private _DatePostedGL As System.Nullable(Of Date)

        Private _ChangedDate As System.Nullable(Of Date)

        Private _IdLedger As System.Nullable(Of Long)

        Private _AmtToPay As System.Nullable(Of Decimal)

        Private _CreatedDate As System.Nullable(Of Date)

        Private _VendorName As String

        Private _CheckingAccount As String

        Private _CheckVoid As System.Nullable(Of Boolean)

        ''' <summary>
        ''' Holds the detail rows of this payment; it is built in the constructor so the attach and
        ''' detach callbacks are wired before any detail is added.
        ''' </summary>
        Private _AP_PaymentDetails As System.Data.Linq.EntitySet(Of AP_PaymentDetails)

        ''' <summary>
        ''' Holds the parent ledger; it starts with no value, so HasLoadedOrAssignedValue is False
        ''' until a ledger is loaded or assigned.
        ''' </summary>
        Private _GL_Ledger As System.Data.Linq.EntityRef(Of GL_Ledger)

#Region "Extensibility Method Definitions"

#End Region

        Public Sub New()
            MyBase.New()
            ' The EntitySet calls these two methods whenever a detail is added to or removed from
            ' the set, so the detail's back reference follows the set.
            Me._AP_PaymentDetails = New System.Data.Linq.EntitySet(Of AP_PaymentDetails)(AddressOf Me.attach_AP_PaymentDetails, AddressOf Me.detach_AP_PaymentDetails)
            ' Resets the structure to its default, an empty reference that is neither loaded nor
            ' assigned.
            Me._GL_Ledger = CType(Nothing, System.Data.Linq.EntityRef(Of GL_Ledger))
        End Sub

        ''' <summary>
        ''' The database generates this identity value; AutoSync.OnInsert copies it back into _Id
        ''' after the row is inserted.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
        Public Property Id() As Long
            Get
                Return Me._Id
            End Get
            Set(ByVal value As Long)
                ' Setting the same value again raises no events, so the tracker does not record it
                ' as a change.
                If ((Me._Id = value) _
                            = False) Then
                    Me.SendPropertyChanging()
                    Me._Id = value
                    Me.SendPropertyChanged("Id")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The column holds at most 20 characters.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckNumber", DbType:="NVarChar(20)")>
        Public Property CheckNumber() As String
            Get
                Return Me._CheckNumber
            End Get
            Set(ByVal value As String)
                ' The shared String.Equals accepts Nothing on either side: Nothing and Nothing are
                ' equal, but Nothing and an empty string are not, so switching between them counts
                ' as a change.
                If (String.Equals(Me._CheckNumber, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._CheckNumber = value
                    Me.SendPropertyChanged("CheckNumber")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckDate", DbType:="DateTime")>
        Public Property CheckDate() As System.Nullable(Of Date)
            Get
                Return Me._CheckDate
            End Get
            Set(ByVal value As System.Nullable(Of Date))
                ' Nullable Equals treats two empty values as equal and an empty value against a
                ' date as unequal, so clearing a set date raises both events.
                If (Me._CheckDate.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._CheckDate = value
                    Me.SendPropertyChanged("CheckDate")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostedGL", DbType:="Bit")>
        Public Property PostedGL() As System.Nullable(Of Boolean)
            Get
                Return Me._PostedGL
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me._PostedGL.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._PostedGL = value
                    Me.SendPropertyChanged("PostedGL")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DatePostedGL", DbType:="DateTime")>
        Public Property DatePostedGL() As System.Nullable(Of Date)
            Get
                Return Me._DatePostedGL
            End Get
            Set(ByVal value As System.Nullable(Of Date))
                If (Me._DatePostedGL.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._DatePostedGL = value
                    Me.SendPropertyChanged("DatePostedGL")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>
        Public Property ChangedDate() As System.Nullable(Of Date)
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

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdLedger", DbType:="BigInt")>
        Public Property IdLedger() As System.Nullable(Of Long)
            Get
                Return Me._IdLedger
            End Get
            Set(ByVal value As System.Nullable(Of Long))
                If (Me._IdLedger.Equals(value) = False) Then
                    ' Once the GL_Ledger reference is loaded or assigned, changing the key
                    ' directly throws ForeignKeyReferenceAlreadyHasValueException; change the link
                    ' through GL_Ledger instead.
                    If (Me._GL_Ledger.HasLoadedOrAssignedValue OrElse Me._GL_Ledger.HasLoadedOrAssignedValue OrElse Me._GL_Ledger.HasLoadedOrAssignedValue) Then
                        Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                    End If
                    Me.SendPropertyChanging()
                    Me._IdLedger = value
                    Me.SendPropertyChanged("IdLedger")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The column stores two decimal places.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AmtToPay", DbType:="Decimal(18,2)")>
        Public Property AmtToPay() As System.Nullable(Of Decimal)
            Get
                Return Me._AmtToPay
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._AmtToPay.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._AmtToPay = value
                    Me.SendPropertyChanged("AmtToPay")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreatedDate", DbType:="DateTime")>
        Public Property CreatedDate() As System.Nullable(Of Date)
            Get
                Return Me._CreatedDate
            End Get
            Set(ByVal value As System.Nullable(Of Date))
                If (Me._CreatedDate.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._CreatedDate = value
                    Me.SendPropertyChanged("CreatedDate")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VendorName", DbType:="NVarChar(100)")>
        Public Property VendorName() As String
            Get
                Return Me._VendorName
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._VendorName, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._VendorName = value
                    Me.SendPropertyChanged("VendorName")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckingAccount", DbType:="NVarChar(100)")>
        Public Property CheckingAccount() As String
            Get
                Return Me._CheckingAccount
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._CheckingAccount, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._CheckingAccount = value
                    Me.SendPropertyChanged("CheckingAccount")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckVoid", DbType:="Bit")>
        Public Property CheckVoid() As System.Nullable(Of Boolean)
            Get
                Return Me._CheckVoid
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me._CheckVoid.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._CheckVoid = value
                    Me.SendPropertyChanged("CheckVoid")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Links to every AP_PaymentDetails row whose IdAPPayments equals this Id; with the NO
        ''' ACTION rule, deleting a payment does not delete its details.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idAPPayments", Storage:="_AP_PaymentDetails", ThisKey:="Id", OtherKey:="IdAPPayments", DeleteRule:="NO ACTION")>
        Public Property AP_PaymentDetails() As System.Data.Linq.EntitySet(Of AP_PaymentDetails)
            Get
                Return Me._AP_PaymentDetails
            End Get
            Set(ByVal value As System.Data.Linq.EntitySet(Of AP_PaymentDetails))
                ' Assign replaces the contents of the existing set rather than the set object
                ' itself, so the attach and detach callbacks still run for each detail that is
                ' removed or added.
                Me._AP_PaymentDetails.Assign(value)
            End Set
        End Property

        ''' <summary>
        ''' Marks this side as the child: IdLedger is the foreign key to the ledger's Id.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="IdLedger", Storage:="_GL_Ledger", ThisKey:="IdLedger,IdLedger,IdLedger", OtherKey:="Id,Id,Id", IsForeignKey:=True)>
        Public Property GL_Ledger() As GL_Ledger
            Get
                Return Me._GL_Ledger.Entity
            End Get
            Set(ByVal value As GL_Ledger)
                Dim previousValue As GL_Ledger = Me._GL_Ledger.Entity
                ' The setter runs when the ledger differs, or when the reference is still
                ' unassigned, so assigning Nothing to an unloaded reference still marks it
                ' assigned and clears IdLedger.
                If ((Object.Equals(previousValue, value) = False) _
                            OrElse (Me._GL_Ledger.HasLoadedOrAssignedValue = False)) Then
                    Me.SendPropertyChanging()
                    ' The reference is emptied before the payment is removed from the old ledger's
                    ' AP_Payments, so any call back into this setter during Remove finds Nothing
                    ' and an assigned reference, and returns without doing anything.
                    If (Not (previousValue) Is Nothing) Then
                        Me._GL_Ledger.Entity = Nothing
                        previousValue.AP_Payments.Remove(Me)
                    End If
                    Me._GL_Ledger.Entity = value
                    ' For example, assigning a ledger whose Id is 7 adds this payment to that
                    ' ledger's AP_Payments and sets the key to 7 without raising IdLedger events;
                    ' assigning Nothing leaves the key empty.
                    If (Not (value) Is Nothing) Then
                        value.AP_Payments.Add(Me)
                        Me._IdLedger = CType(value.Id, Long)
                        Me._IdLedger = value.Id
                        Me._IdLedger = value.Id
                    Else
                        Me._IdLedger = CType(Nothing, System.Nullable(Of Long))
                        Me._IdLedger = Nothing
                        Me._IdLedger = Nothing
                    End If
                    Me.SendPropertyChanged("GL_Ledger")
                End If
            End Set
        End Property

        Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Raises the event only when at least one handler is subscribed; it is called before a
        ''' field changes, so the tracker can take a copy of the original values.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanging()
            If ((Me.PropertyChangingEvent Is Nothing) = False) Then
                RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
            End If
        End Sub

        ''' <summary>
        ''' Builds new arguments on each call so listeners learn which property changed.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
            If ((Me.PropertyChangedEvent Is Nothing) = False) Then
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub

        ''' <summary>
        ''' Called by the EntitySet when a detail is added. It raises changing on this payment, then
        ''' points the detail back at this payment so both sides agree.
        ''' </summary>
        Private Sub attach_AP_PaymentDetails(ByVal entity As AP_PaymentDetails)
            Me.SendPropertyChanging()
            entity.AP_Payments = Me
        End Sub

        ''' <summary>
        ''' Called by the EntitySet when a detail is removed; it clears the detail's back reference
        ''' so the detail no longer points at this payment.
        ''' </summary>
        Private Sub detach_AP_PaymentDetails(ByVal entity As AP_PaymentDetails)
            Me.SendPropertyChanging()
            entity.AP_Payments = Nothing
        End Sub
    End Class

#End Region

End Namespace
