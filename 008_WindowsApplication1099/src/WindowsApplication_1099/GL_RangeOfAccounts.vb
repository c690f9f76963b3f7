' Maps one database row of thirteen nullable floating-point columns plus a database-generated
' identity key for use with LINQ to SQL. Every property setter compares the incoming value with
' the stored one and does nothing if they are equal. Otherwise it raises PropertyChanging, stores
' the value, then raises PropertyChanged with the property's name. That order lets a DataContext,
' or any other listener, capture the row's prior state before it is modified.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

Namespace WindowsApplication_1099
''' <summary>
''' With no Name argument the attribute maps this class to a table with the same name as the class.
''' </summary>
<Table()>
Public Class GL_RangeOfAccounts
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged


#Region "Class Variables"
    ''' <summary>
    ''' Backing fields are named in each Column's Storage argument, so LINQ to SQL fills them
    ''' directly when loading rows and no change events fire during materialization; a database NULL
    ''' arrives as Nothing.
    ''' </summary>
    Private _CurrentAssets As Double?
    Private _FixedAssets As Double?
    Private _OtherAssets As Double?
    Private _CurrentLiabilities As Double?
    Private _LongLiabilities As Double?
    Private _CapitalEquity As Double?
    Private _SalesIncome As Double?
    Private _CostSales As Double?
    Private _OperatingExpenses As Double?
    Private _OtherIncome As Double?
    Private _OtherExpenses As Double?
    Private _TaxMisc As Double?
    ''' <summary>
    ''' LastAccount is stored as a Float like the other range columns, not as an integer.
    ''' </summary>
    Private _LastAccount As Double?
    ''' <summary>
    ''' Stays 0 (the Long default) on a new instance until an insert is submitted and the generated
    ''' identity is read back.
    ''' </summary>
    Private _Id As Long

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' The pattern here is repeated by all the Double? properties below: equality check, changing
    ''' event, store, changed event.
    ''' </summary>
    <Column(Storage:="_CurrentAssets", DBType:="Float")> _
    Public Property CurrentAssets() As Double?
        Get
            Return Me._CurrentAssets
        End Get
        Set(ByVal value As Double?)
            ' Object.Equals on two Double? values treats Nothing and Nothing as equal and Nothing
            ' and 0.0 as different, so assigning 5.0 over 5.0 raises nothing, while assigning
            ' Nothing over 0.0 raises both events.
            If (Not Object.Equals(Me._CurrentAssets, value)) Then
                ' Raised before the field is written so a change tracker can still read the old
                ' value; moving it after the assignment would leave the tracker only the new
                ' value.
                Me.SendPropertyChanging()
                Me._CurrentAssets = value
                ' The literal must match the property name exactly, or bound listeners will not
                ' refresh this property.
                Me.SendPropertyChanged("CurrentAssets")
            End If
        End Set
    End Property

    <Column(Storage:="_FixedAssets", DBType:="Float")> _
    Public Property FixedAssets() As Double?
        Get
            Return Me._FixedAssets
        End Get
        Set(ByVal value As Double?)
            If (Not Object.Equals(Me._FixedAssets, value)) Then
                Me.SendPropertyChanging()
                Me._FixedAssets = value
                Me.SendPropertyChanged("FixedAssets")
            End If
        End Set
    End Property

    <Column(Storage:="_OtherAssets", DBType:="Float")> _
    Public Property OtherAssets() As Double?
        Get
            Return Me._OtherAssets
        End Get
        Set(ByVal value As Double?)
            If (Not Object.Equals(Me._OtherAssets, value)) Then
                Me.SendPropertyChanging()
                Me._OtherAssets = value
                Me.SendPropertyChanged("OtherAssets")
            End If
        End Set
    End Property

    <Column(Storage:="_CurrentLiabilities", DBType:="Float")> _
    Public Property CurrentLiabilities() As Double?
        Get
            Return Me._CurrentLiabilities
        End Get
        Set(ByVal value As Double?)
            If (Not Object.Equals(Me._CurrentLiabilities, value)) Then
                Me.SendPropertyChanging()
                Me._CurrentLiabilities = value
                Me.SendPropertyChanged("CurrentLiabilities")
            End If
        End Set
    End Property

    <Column(Storage:="_LongLiabilities", DBType:="Float")> _
    Public Property LongLiabilities() As Double?
        Get
            Return Me._LongLiabilities
        End Get
        Set(ByVal value As Double?)
            If (Not Object.Equals(Me._LongLiabilities, value)) Then
                Me.SendPropertyChanging()
                Me._LongLiabilities = value
                Me.SendPropertyChanged("LongLiabilities")
            End If
        End Set
    End Property

    <Column(Storage:="_CapitalEquity", DBType:="Float")> _
    Public Property CapitalEquity() As Double?
        Get
            Return Me._CapitalEquity
        End Get
        Set(ByVal value As Double?)
            If (Not Object.Equals(Me._CapitalEquity, value)) Then
                Me.SendPropertyChanging()
                Me._CapitalEquity = value
                Me.SendPropertyChanged("CapitalEquity")
            End If
        End Set
    End Property

    <Column(Storage:="_SalesIncome", DBType:="Float")> _
    Public Property SalesIncome() As Double?
        Get
            Return Me._SalesIncome
        End Get
        Set(ByVal value As Double?)
            If (Not Object.Equals(Me._SalesIncome, value)) Then
                Me.SendPropertyChanging()
                Me._SalesIncome = value
                Me.SendPropertyChanged("SalesIncome")
            End If
        End Set
    End Property

    <Column(Storage:="_CostSales", DBType:="Float")> _
    Public Property CostSales() As Double?
        Get
            Return Me._CostSales
        End Get
        Set(ByVal value As Double?)
            If (Not Object.Equals(Me._CostSales, value)) Then
                Me.SendPropertyChanging()
                Me._CostSales = value
                Me.SendPropertyChanged("CostSales")
            End If
        End Set
    End Property

    <Column(Storage:="_OperatingExpenses", DBType:="Float")> _
    Public Property OperatingExpenses() As Double?
        Get
            Return Me._OperatingExpenses
        End Get
        Set(ByVal value As Double?)
            If (Not Object.Equals(Me._OperatingExpenses, value)) Then
                Me.SendPropertyChanging()
                Me._OperatingExpenses = value
                Me.SendPropertyChanged("OperatingExpenses")
            End If
        End Set
    End Property


    ''' <summary>
    ''' OtherIncome and OtherExpenses follow the same setter sequence as the balance-sheet columns
    ''' above.
    ''' </summary>
    <Column(Storage:="_OtherIncome", DBType:="Float")> _
    Public Property OtherIncome() As Double?
        Get
            Return Me._OtherIncome
        End Get
        Set(ByVal value As Double?)
            If (Not Object.Equals(Me._OtherIncome, value)) Then
                Me.SendPropertyChanging()
                Me._OtherIncome = value
                Me.SendPropertyChanged("OtherIncome")
            End If
        End Set
    End Property

    <Column(Storage:="_OtherExpenses", DBType:="Float")> _
    Public Property OtherExpenses() As Double?
        Get
            Return Me._OtherExpenses
        End Get
        Set(ByVal value As Double?)
            If (Not Object.Equals(Me._OtherExpenses, value)) Then
                Me.SendPropertyChanging()
                Me._OtherExpenses = value
                Me.SendPropertyChanged("OtherExpenses")
            End If
        End Set
    End Property

    <Column(Storage:="_TaxMisc", DBType:="Float")> _
    Public Property TaxMisc() As Double?
        Get
            Return Me._TaxMisc
        End Get
        Set(ByVal value As Double?)
            If (Not Object.Equals(Me._TaxMisc, value)) Then
                Me.SendPropertyChanging()
                Me._TaxMisc = value
                Me.SendPropertyChanged("TaxMisc")
            End If
        End Set
    End Property


    <Column(Storage:="_LastAccount", DBType:="Float")> _
    Public Property LastAccount() As Double?
        Get
            Return Me._LastAccount
        End Get
        Set(ByVal value As Double?)
            If (Not Object.Equals(Me._LastAccount, value)) Then
                Me.SendPropertyChanging()
                Me._LastAccount = value
                Me.SendPropertyChanged("LastAccount")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The column is named "id" in the database. IsDbGenerated means the insert omits this value,
    ''' and AutoSync.OnInsert copies the identity the server assigns back into _Id after
    ''' SubmitChanges.
    ''' </summary>
    <Column(Storage:="_Id", AutoSync:=AutoSync.OnInsert, DBType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, Name:="id")> _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set(ByVal value As Long)
            ' Long is not nullable, so a plain inequality is enough here, unlike the Object.Equals
            ' checks used for the Double? columns.
            If (Me._Id <> value) Then
                Me.SendPropertyChanging()
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

#End Region

#Region "INotifyPropertyChanged and INotifyPropertyChanging Support"
    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' One shared instance with an empty property name serves every changing notification, so
    ''' PropertyChanging never says which property is about to change and no arguments object is
    ''' allocated per call.
    ''' </summary>
    Private Shared emptyChangingEventArgs As New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' Overridable so a derived class can add to or replace how pre-change notification is
    ''' delivered; every setter calls this before mutating a field.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the delegate field Visual Basic generates for the event; it is
        ' Nothing when no handler is attached.
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Receives the property name from each setter, so listeners such as data bindings can refresh
    ''' just that property.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        ' The arguments object is only created when at least one handler is attached.
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
#End Region
End Class
End Namespace
