' Maps one row of the AP_Setup table to an object that LINQ to SQL can load, track and save. The
' row holds nullable setting flags, three aging and three projection interval numbers, and an
' optional link to a GL_ChartOfAccounts row. Every settable property except Id follows one order:
' skip an unchanged value, call the partial Changing hook, raise PropertyChanging, store the
' value, raise PropertyChanged, then call the Changed hook. The IdCoa key and the
' GL_ChartOfAccounts reference share state: setting the reference writes the key, and once the
' reference is loaded or assigned, the key can no longer be set directly.
Imports System.ComponentModel
Imports System.Data.Linq.Mapping
Imports System.Data.Linq

''' <summary>
''' With no Name given, the Table attribute maps this class to a table named after the class.
''' </summary>
<Table()> _
Public Class AP_Setup
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' One instance is built once and raised for every property, so PropertyChanging handlers
    ''' receive the same args whichever property is about to change; only PropertyChanged says which
    ''' one.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _Id As Long

    Private _UseDiscount As System.Nullable(Of Boolean)

    Private _AgingInterval1 As System.Nullable(Of Integer)

    Private _AgingInterval2 As System.Nullable(Of Integer)

    Private _AgingInterval3 As System.Nullable(Of Integer)

    Private _ProjectionInterval1 As System.Nullable(Of Integer)

    Private _ProjectionInterval2 As System.Nullable(Of Integer)

    Private _ProjectionInterval3 As System.Nullable(Of Integer)

    Private _RetainDisplayedPeriod As System.Nullable(Of Boolean)

    Private _AccrualTransaction As System.Nullable(Of Boolean)

    Private _CashTransaction As System.Nullable(Of Boolean)

    Private _UseVendorPaymentTerms As System.Nullable(Of Boolean)

    Private _AllowDuplicateInvoiceNumber As System.Nullable(Of Boolean)

    Private _UseCurrentDateForInvoiceDate As System.Nullable(Of Boolean)

    Private _UseCheckContinuationSheet As System.Nullable(Of Boolean)

    Private _PreviewChecks As System.Nullable(Of Boolean)

    ''' <summary>
    ''' Foreign key to the related chart-of-accounts row; Nothing means no account is linked and
    ''' maps to a NULL column.
    ''' </summary>
    Private _IdCoa As System.Nullable(Of Long)

    ''' <summary>
    ''' Holds the related entity; its HasLoadedOrAssignedValue flag is what the IdCoa setter checks
    ''' before it allows a direct key change.
    ''' </summary>
    Private _GL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)

#Region "Extensibility Method Definitions"
    Partial Private Sub OnCreated()
    End Sub
    Partial Private Sub OnUseDiscountChanging(value As System.Nullable(Of Boolean))
    End Sub
    Partial Private Sub OnUseDiscountChanged()
    End Sub
    Partial Private Sub OnAgingInterval1Changing(value As System.Nullable(Of Integer))
    End Sub
    Partial Private Sub OnAgingInterval1Changed()
    End Sub
    Partial Private Sub OnAgingInterval2Changing(value As System.Nullable(Of Integer))
    End Sub
    Partial Private Sub OnAgingInterval2Changed()
    End Sub
    Partial Private Sub OnAgingInterval3Changing(value As System.Nullable(Of Integer))
    End Sub
    Partial Private Sub OnAgingInterval3Changed()
    End Sub
    Partial Private Sub OnProjectionInterval1Changing(value As System.Nullable(Of Integer))
    End Sub
    Partial Private Sub OnProjectionInterval1Changed()
    End Sub
    Partial Private Sub OnProjectionInterval2Changing(value As System.Nullable(Of Integer))
    End Sub
    Partial Private Sub OnProjectionInterval2Changed()
    End Sub
    Partial Private Sub OnProjectionInterval3Changing(value As System.Nullable(Of Integer))
    End Sub
    Partial Private Sub OnProjectionInterval3Changed()
    End Sub
    Partial Private Sub OnRetainDisplayedPeriodChanging(value As System.Nullable(Of Boolean))
    End Sub
    Partial Private Sub OnRetainDisplayedPeriodChanged()
    End Sub
    Partial Private Sub OnAccrualTransactionChanging(value As System.Nullable(Of Boolean))
    End Sub
    Partial Private Sub OnAccrualTransactionChanged()
    End Sub
    Partial Private Sub OnCashTransactionChanging(value As System.Nullable(Of Boolean))
    End Sub
    Partial Private Sub OnCashTransactionChanged()
    End Sub
    Partial Private Sub OnUseVendorPaymentTermsChanging(value As System.Nullable(Of Boolean))
    End Sub
    Partial Private Sub OnUseVendorPaymentTermsChanged()
    End Sub
    Partial Private Sub OnAllowDuplicateInvoiceNumberChanging(value As System.Nullable(Of Boolean))
    End Sub
    Partial Private Sub OnAllowDuplicateInvoiceNumberChanged()
    End Sub
    Partial Private Sub OnUseCurrentDateForInvoiceDateChanging(value As System.Nullable(Of Boolean))
    End Sub
    Partial Private Sub OnUseCurrentDateForInvoiceDateChanged()
    End Sub
    Partial Private Sub OnUseCheckContinuationSheetChanging(value As System.Nullable(Of Boolean))
    End Sub
    Partial Private Sub OnUseCheckContinuationSheetChanged()
    End Sub
    Partial Private Sub OnPreviewChecksChanging(value As System.Nullable(Of Boolean))
    End Sub
    Partial Private Sub OnPreviewChecksChanged()
    End Sub
    Partial Private Sub OnIdCoaChanging(value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnIdCoaChanged()
    End Sub
#End Region

    Public Sub New()
        MyBase.New()
        ' OnCreated is a partial hook; if no implementing declaration exists elsewhere in the
        ' class, this call does nothing, so construction has no other side effects.
        Me.OnCreated()
    End Sub

    ''' <summary>
    ''' The database generates this identity; AutoSync.OnInsert copies the generated value back into
    ''' _Id after the insert, so a new object reads 0 until then.
    ''' </summary>
    <Column(Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set(ByVal value As Long)
            ' Unlike the other setters, this one calls no partial hooks, and because the type is a
            ' plain Long it compares with <> instead of Equals.
            If Me._Id <> value Then
                Call Me.SendPropertyChanging()
                Me._Id = value
                Call Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    <Column(Storage:="_UseDiscount", DbType:="Bit")> _
    Public Property UseDiscount() As System.Nullable(Of Boolean)
        Get
            Return Me._UseDiscount
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            ' Nullable Equals treats two Nothing values as equal and Nothing as unequal to any
            ' value, so setting the current value again raises no events and marks nothing as
            ' changed.
            If (Me._UseDiscount.Equals(value) = False) Then
                Me.OnUseDiscountChanging(value)
                ' PropertyChanging must fire before the field is overwritten so that a change
                ' tracker listening to it can still see the old value.
                Me.SendPropertyChanging()
                Me._UseDiscount = value
                Me.SendPropertyChanged("UseDiscount")
                ' The Changed hook runs last, after listeners have been told, so any code in it
                ' sees the new value already stored.
                Me.OnUseDiscountChanged()
            End If
        End Set
    End Property

    ''' <summary>
    ''' For nullable Int columns, a null value and 0 are different values: setting AgingInterval1
    ''' from Nothing to 0 raises both events, while setting it from 30 to 30 raises neither.
    ''' </summary>
    <Column(Storage:="_AgingInterval1", DbType:="Int")> _
    Public Property AgingInterval1() As System.Nullable(Of Integer)
        Get
            Return Me._AgingInterval1
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._AgingInterval1.Equals(value) = False) Then
                Me.OnAgingInterval1Changing(value)
                Me.SendPropertyChanging()
                Me._AgingInterval1 = value
                Me.SendPropertyChanged("AgingInterval1")
                Me.OnAgingInterval1Changed()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as AgingInterval1; nothing in this class checks that the three aging intervals
    ''' are ordered or positive.
    ''' </summary>
    <Column(Storage:="_AgingInterval2", DbType:="Int")> _
    Public Property AgingInterval2() As System.Nullable(Of Integer)
        Get
            Return Me._AgingInterval2
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._AgingInterval2.Equals(value) = False) Then
                Me.OnAgingInterval2Changing(value)
                Me.SendPropertyChanging()
                Me._AgingInterval2 = value
                Me.SendPropertyChanged("AgingInterval2")
                Me.OnAgingInterval2Changed()
            End If
        End Set
    End Property

    <Column(Storage:="_AgingInterval3", DbType:="Int")> _
    Public Property AgingInterval3() As System.Nullable(Of Integer)
        Get
            Return Me._AgingInterval3
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._AgingInterval3.Equals(value) = False) Then
                Me.OnAgingInterval3Changing(value)
                Me.SendPropertyChanging()
                Me._AgingInterval3 = value
                Me.SendPropertyChanged("AgingInterval3")
                Me.OnAgingInterval3Changed()
            End If
        End Set
    End Property

    ''' <summary>
    ''' The projection intervals follow the same rules as the aging intervals, with no range or
    ''' ordering check of their own.
    ''' </summary>
    <Column(Storage:="_ProjectionInterval1", DbType:="Int")> _
    Public Property ProjectionInterval1() As System.Nullable(Of Integer)
        Get
            Return Me._ProjectionInterval1
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._ProjectionInterval1.Equals(value) = False) Then
                Me.OnProjectionInterval1Changing(value)
                Me.SendPropertyChanging()
                Me._ProjectionInterval1 = value
                Me.SendPropertyChanged("ProjectionInterval1")
                Me.OnProjectionInterval1Changed()
            End If
        End Set
    End Property

    <Column(Storage:="_ProjectionInterval2", DbType:="Int")> _
    Public Property ProjectionInterval2() As System.Nullable(Of Integer)
        Get
            Return Me._ProjectionInterval2
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._ProjectionInterval2.Equals(value) = False) Then
                Me.OnProjectionInterval2Changing(value)
                Me.SendPropertyChanging()
                Me._ProjectionInterval2 = value
                Me.SendPropertyChanged("ProjectionInterval2")
                Me.OnProjectionInterval2Changed()
            End If
        End Set
    End Property

    <Column(Storage:="_ProjectionInterval3", DbType:="Int")> _
    Public Property ProjectionInterval3() As System.Nullable(Of Integer)
        Get
            Return Me._ProjectionInterval3
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._ProjectionInterval3.Equals(value) = False) Then
                Me.OnProjectionInterval3Changing(value)
                Me.SendPropertyChanging()
                Me._ProjectionInterval3 = value
                Me.SendPropertyChanged("ProjectionInterval3")
                Me.OnProjectionInterval3Changed()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Bit columns map to Nullable(Of Boolean), so three states are kept: True, False and Nothing
    ''' for NULL; changing False to Nothing counts as a change.
    ''' </summary>
    <Column(Storage:="_RetainDisplayedPeriod", DbType:="Bit")> _
    Public Property RetainDisplayedPeriod() As System.Nullable(Of Boolean)
        Get
            Return Me._RetainDisplayedPeriod
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            If (Me._RetainDisplayedPeriod.Equals(value) = False) Then
                Me.OnRetainDisplayedPeriodChanging(value)
                Me.SendPropertyChanging()
                Me._RetainDisplayedPeriod = value
                Me.SendPropertyChanged("RetainDisplayedPeriod")
                Me.OnRetainDisplayedPeriodChanged()
            End If
        End Set
    End Property

    ''' <summary>
    ''' AccrualTransaction and CashTransaction are separate columns, and nothing in this class ties
    ''' them together, so both may be True, both False or both Nothing at once.
    ''' </summary>
    <Column(Storage:="_AccrualTransaction", DbType:="Bit")> _
    Public Property AccrualTransaction() As System.Nullable(Of Boolean)
        Get
            Return Me._AccrualTransaction
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            If (Me._AccrualTransaction.Equals(value) = False) Then
                Me.OnAccrualTransactionChanging(value)
                Me.SendPropertyChanging()
                Me._AccrualTransaction = value
                Me.SendPropertyChanged("AccrualTransaction")
                Me.OnAccrualTransactionChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_CashTransaction", DbType:="Bit")> _
    Public Property CashTransaction() As System.Nullable(Of Boolean)
        Get
            Return Me._CashTransaction
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            If (Me._CashTransaction.Equals(value) = False) Then
                Me.OnCashTransactionChanging(value)
                Me.SendPropertyChanging()
                Me._CashTransaction = value
                Me.SendPropertyChanged("CashTransaction")
                Me.OnCashTransactionChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_UseVendorPaymentTerms", DbType:="Bit")> _
    Public Property UseVendorPaymentTerms() As System.Nullable(Of Boolean)
        Get
            Return Me._UseVendorPaymentTerms
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            If (Me._UseVendorPaymentTerms.Equals(value) = False) Then
                Me.OnUseVendorPaymentTermsChanging(value)
                Me.SendPropertyChanging()
                Me._UseVendorPaymentTerms = value
                Me.SendPropertyChanged("UseVendorPaymentTerms")
                Me.OnUseVendorPaymentTermsChanged()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Storing this flag does not by itself check invoice numbers; anything that acts on it reads
    ''' the property.
    ''' </summary>
    <Column(Storage:="_AllowDuplicateInvoiceNumber", DbType:="Bit")> _
    Public Property AllowDuplicateInvoiceNumber() As System.Nullable(Of Boolean)
        Get
            Return Me._AllowDuplicateInvoiceNumber
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            If (Me._AllowDuplicateInvoiceNumber.Equals(value) = False) Then
                Me.OnAllowDuplicateInvoiceNumberChanging(value)
                Me.SendPropertyChanging()
                Me._AllowDuplicateInvoiceNumber = value
                Me.SendPropertyChanged("AllowDuplicateInvoiceNumber")
                Me.OnAllowDuplicateInvoiceNumberChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_UseCurrentDateForInvoiceDate", DbType:="Bit")> _
    Public Property UseCurrentDateForInvoiceDate() As System.Nullable(Of Boolean)
        Get
            Return Me._UseCurrentDateForInvoiceDate
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            If (Me._UseCurrentDateForInvoiceDate.Equals(value) = False) Then
                Me.OnUseCurrentDateForInvoiceDateChanging(value)
                Me.SendPropertyChanging()
                Me._UseCurrentDateForInvoiceDate = value
                Me.SendPropertyChanged("UseCurrentDateForInvoiceDate")
                Me.OnUseCurrentDateForInvoiceDateChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_UseCheckContinuationSheet", DbType:="Bit")> _
    Public Property UseCheckContinuationSheet() As System.Nullable(Of Boolean)
        Get
            Return Me._UseCheckContinuationSheet
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            If (Me._UseCheckContinuationSheet.Equals(value) = False) Then
                Me.OnUseCheckContinuationSheetChanging(value)
                Me.SendPropertyChanging()
                Me._UseCheckContinuationSheet = value
                Me.SendPropertyChanged("UseCheckContinuationSheet")
                Me.OnUseCheckContinuationSheetChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_PreviewChecks", DbType:="Bit")> _
    Public Property PreviewChecks() As System.Nullable(Of Boolean)
        Get
            Return Me._PreviewChecks
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            If (Me._PreviewChecks.Equals(value) = False) Then
                Me.OnPreviewChecksChanging(value)
                Me.SendPropertyChanging()
                Me._PreviewChecks = value
                Me.SendPropertyChanged("PreviewChecks")
                Me.OnPreviewChecksChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_IdCoa", DbType:="BigInt")> _
    Public Property IdCoa() As System.Nullable(Of Long)
        Get
            Return Me._IdCoa
        End Get
        Set(ByVal value As System.Nullable(Of Long))
            ' The key can only be set directly while the related entity has been neither loaded
            ' nor assigned; after that, the IdCoa setter throws before any hook or event runs.
            If (Me._IdCoa.Equals(value) = False) Then
                If Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.OnIdCoaChanging(value)
                Me.SendPropertyChanging()
                Me._IdCoa = value
                Me.SendPropertyChanged("IdCoa")
                Me.OnIdCoaChanged()
            End If
        End Set
    End Property

    ''' <summary>
    ''' IsForeignKey marks this side as holding the key: IdCoa here matches Id on
    ''' GL_ChartOfAccounts.
    ''' </summary>
    <Association(Name:="idCoa", Storage:="_GL_ChartOfAccounts", ThisKey:="IdCoa", OtherKey:="Id", IsForeignKey:=True)> _
    Public Property GL_ChartOfAccounts() As GL_ChartOfAccounts
        Get
            ' Reading Entity returns whatever the EntityRef holds, which LINQ to SQL may fetch on
            ' first access when the object came from a DataContext with deferred loading.
            Return Me._GL_ChartOfAccounts.Entity
        End Get
        Set(ByVal value As GL_ChartOfAccounts)
            Dim previousValue As GL_ChartOfAccounts = Me._GL_ChartOfAccounts.Entity
            ' The comparison is by reference, so assigning a different object that carries the
            ' same Id still counts as a change and raises the events.
            If ((previousValue Is value) _
                        = False) Then
                Me.SendPropertyChanging()
                ' The reference is cleared before the new value is stored, so the EntityRef moves
                ' through Nothing on every change.
                Me._GL_ChartOfAccounts.Entity = Nothing
                Me._GL_ChartOfAccounts.Entity = value
                If (Not (value Is Nothing)) Then
                    ' The key is written straight to the backing field, bypassing the IdCoa
                    ' setter, which would throw here because the reference now counts as assigned;
                    ' for the same reason, no IdCoa hooks or IdCoa notification run. For example,
                    ' assigning an account whose Id is 7 leaves IdCoa reading 7.
                    Me._IdCoa = value.Id
                Else
                    ' Clearing the reference also clears the key, so the row is saved with a NULL
                    ' account link.
                    Me._IdCoa = CType(Nothing, System.Nullable(Of Long))
                End If
                ' Only GL_ChartOfAccounts is reported as changed, even though IdCoa changed with
                ' it; listeners bound to IdCoa are not told.
                Me.SendPropertyChanged("GL_ChartOfAccounts")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Overridable so that a subclass can change how the shared change-pending notice is raised.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub

    ''' <summary>
    ''' Unlike SendPropertyChanging, this method builds new args on each call, carrying the name of
    ''' the property that changed.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub

End Class
