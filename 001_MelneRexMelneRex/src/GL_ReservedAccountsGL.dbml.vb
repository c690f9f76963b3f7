' Maps a table of ledger settings to LINQ to SQL: a DepartmentID string, a nullable Double for
' each named item such as cash in bank, receivables, inventory, payables, sales tax, customer
' credit and miscellaneous income, and a database-generated Id that is the primary key. Each
' setter compares the new value with the stored one. If that counts as a change, it raises
' PropertyChanging, writes the field and raises PropertyChanged with the property name, so a
' tracking DataContext can capture the original state first. The class has no associations, and
' each column is read and written on its own.
Option Strict On
Option Explicit On

''' <summary>
''' With no Name given, the table name is taken from the class name.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class GL_ReservedAccountsGL
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared instance with an empty property name serves every changing notification, so a
    ''' PropertyChanging listener cannot tell which column is about to change and has to treat the
    ''' whole object as changing.
    ''' </summary>
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Private _DepartmentID As String
    
    Private _CashInBank As System.Nullable(Of Double)
    
    Private _ARPrimary As System.Nullable(Of Double)
    
    Private _ARCreditCard As System.Nullable(Of Double)
    
    Private _AdjustmentsToAR As System.Nullable(Of Double)
    
    Private _InventoryPrimary As System.Nullable(Of Double)
    
    Private _BeginningInventory As System.Nullable(Of Double)
    
    Private _EndingInventory As System.Nullable(Of Double)
    
    Private _AP As System.Nullable(Of Double)
    
    Private _APDiscountsTaken As System.Nullable(Of Double)
    
    Private _SalesTaxPayable As System.Nullable(Of Double)
    
    Private _CustomerCredit As System.Nullable(Of Double)
    
    Private _DiscountsGivenOnSale As System.Nullable(Of Double)
    
    Private _FreightChargesCollected As System.Nullable(Of Double)
    
    Private _ARDefaultSalesAccount As System.Nullable(Of Double)
    
    Private _MiscIncome As System.Nullable(Of Double)
    
    Private _ARDepositOnSale As System.Nullable(Of Double)
    
    Private _ARCashCredit As System.Nullable(Of Double)
    
    Private _Id As Long
    
    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' NVarChar(10) allows ten characters in the column; the property itself does not check the
    ''' length of what it is given.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DepartmentID", DbType:="NVarChar(10)")>  _
    Public Property DepartmentID() As String
        Get
            Return Me._DepartmentID
        End Get
        Set
            ' String.Equals treats two Nothing values as equal, so unlike the nullable properties,
            ' assigning Nothing over Nothing raises no events. The comparison is ordinal and
            ' case-sensitive, so changing "a" to "A" does notify.
            If (String.Equals(Me._DepartmentID, value) = false) Then
                Me.SendPropertyChanging
                Me._DepartmentID = value
                Me.SendPropertyChanged("DepartmentID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Float maps to Double. With no Name in the attribute, the column name is taken from the
    ''' property name, which holds for every column here except Id.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CashInBank", DbType:="Float")>  _
    Public Property CashInBank() As System.Nullable(Of Double)
        Get
            Return Me._CashInBank
        End Get
        Set
            ' Nullable Equals defers to Double.Equals. With 5.0 stored, assigning 5.0 is skipped,
            ' and assigning Nothing fires because Equals is false. With Nothing stored, the
            ' HasValue test makes every assignment fire, even Nothing again.
            If ((Me._CashInBank.Equals(value) = false)  _
                        OrElse (Me._CashInBank.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._CashInBank = value
                ' The field is already written when PropertyChanged goes out, so a handler reading
                ' CashInBank sees the new value.
                Me.SendPropertyChanged("CashInBank")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ARPrimary", DbType:="Float")>  _
    Public Property ARPrimary() As System.Nullable(Of Double)
        Get
            Return Me._ARPrimary
        End Get
        Set
            If ((Me._ARPrimary.Equals(value) = false)  _
                        OrElse (Me._ARPrimary.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._ARPrimary = value
                Me.SendPropertyChanged("ARPrimary")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ARCreditCard", DbType:="Float")>  _
    Public Property ARCreditCard() As System.Nullable(Of Double)
        Get
            Return Me._ARCreditCard
        End Get
        Set
            If ((Me._ARCreditCard.Equals(value) = false)  _
                        OrElse (Me._ARCreditCard.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._ARCreditCard = value
                Me.SendPropertyChanged("ARCreditCard")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdjustmentsToAR", DbType:="Float")>  _
    Public Property AdjustmentsToAR() As System.Nullable(Of Double)
        Get
            Return Me._AdjustmentsToAR
        End Get
        Set
            If ((Me._AdjustmentsToAR.Equals(value) = false)  _
                        OrElse (Me._AdjustmentsToAR.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._AdjustmentsToAR = value
                Me.SendPropertyChanged("AdjustmentsToAR")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InventoryPrimary", DbType:="Float")>  _
    Public Property InventoryPrimary() As System.Nullable(Of Double)
        Get
            Return Me._InventoryPrimary
        End Get
        Set
            ' Double.Equals counts 0.0 and -0.0 as equal, so assigning one over the other raises
            ' no events and leaves the stored sign unchanged.
            If ((Me._InventoryPrimary.Equals(value) = false)  _
                        OrElse (Me._InventoryPrimary.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._InventoryPrimary = value
                Me.SendPropertyChanged("InventoryPrimary")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BeginningInventory", DbType:="Float")>  _
    Public Property BeginningInventory() As System.Nullable(Of Double)
        Get
            Return Me._BeginningInventory
        End Get
        Set
            If ((Me._BeginningInventory.Equals(value) = false)  _
                        OrElse (Me._BeginningInventory.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._BeginningInventory = value
                Me.SendPropertyChanged("BeginningInventory")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EndingInventory", DbType:="Float")>  _
    Public Property EndingInventory() As System.Nullable(Of Double)
        Get
            Return Me._EndingInventory
        End Get
        Set
            ' Double.Equals also counts NaN as equal to NaN, so assigning NaN to a field that
            ' already holds NaN sends no second pair of notifications.
            If ((Me._EndingInventory.Equals(value) = false)  _
                        OrElse (Me._EndingInventory.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._EndingInventory = value
                Me.SendPropertyChanged("EndingInventory")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AP", DbType:="Float")>  _
    Public Property AP() As System.Nullable(Of Double)
        Get
            Return Me._AP
        End Get
        Set
            If ((Me._AP.Equals(value) = false)  _
                        OrElse (Me._AP.HasValue = false)) Then
                ' PropertyChanging goes out before the write, while the field still holds the old
                ' figure, so a listener reading AP at that moment sees the previous value.
                Me.SendPropertyChanging
                Me._AP = value
                ' The string must match the property name for binding listeners to refresh the
                ' right value; renaming the property means changing this literal too.
                Me.SendPropertyChanged("AP")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_APDiscountsTaken", DbType:="Float")>  _
    Public Property APDiscountsTaken() As System.Nullable(Of Double)
        Get
            Return Me._APDiscountsTaken
        End Get
        Set
            If ((Me._APDiscountsTaken.Equals(value) = false)  _
                        OrElse (Me._APDiscountsTaken.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._APDiscountsTaken = value
                Me.SendPropertyChanged("APDiscountsTaken")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalesTaxPayable", DbType:="Float")>  _
    Public Property SalesTaxPayable() As System.Nullable(Of Double)
        Get
            Return Me._SalesTaxPayable
        End Get
        Set
            If ((Me._SalesTaxPayable.Equals(value) = false)  _
                        OrElse (Me._SalesTaxPayable.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._SalesTaxPayable = value
                Me.SendPropertyChanged("SalesTaxPayable")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CustomerCredit", DbType:="Float")>  _
    Public Property CustomerCredit() As System.Nullable(Of Double)
        Get
            Return Me._CustomerCredit
        End Get
        Set
            If ((Me._CustomerCredit.Equals(value) = false)  _
                        OrElse (Me._CustomerCredit.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._CustomerCredit = value
                Me.SendPropertyChanged("CustomerCredit")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DiscountsGivenOnSale", DbType:="Float")>  _
    Public Property DiscountsGivenOnSale() As System.Nullable(Of Double)
        Get
            Return Me._DiscountsGivenOnSale
        End Get
        Set
            If ((Me._DiscountsGivenOnSale.Equals(value) = false)  _
                        OrElse (Me._DiscountsGivenOnSale.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._DiscountsGivenOnSale = value
                Me.SendPropertyChanged("DiscountsGivenOnSale")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FreightChargesCollected", DbType:="Float")>  _
    Public Property FreightChargesCollected() As System.Nullable(Of Double)
        Get
            Return Me._FreightChargesCollected
        End Get
        Set
            ' Nothing here is stored as a database NULL, which is distinct from 0.0; replacing
            ' Nothing with 0.0, or 0.0 with Nothing, counts as a change and raises both events.
            If ((Me._FreightChargesCollected.Equals(value) = false)  _
                        OrElse (Me._FreightChargesCollected.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._FreightChargesCollected = value
                Me.SendPropertyChanged("FreightChargesCollected")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ARDefaultSalesAccount", DbType:="Float")>  _
    Public Property ARDefaultSalesAccount() As System.Nullable(Of Double)
        Get
            Return Me._ARDefaultSalesAccount
        End Get
        Set
            If ((Me._ARDefaultSalesAccount.Equals(value) = false)  _
                        OrElse (Me._ARDefaultSalesAccount.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._ARDefaultSalesAccount = value
                Me.SendPropertyChanged("ARDefaultSalesAccount")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MiscIncome", DbType:="Float")>  _
    Public Property MiscIncome() As System.Nullable(Of Double)
        Get
            Return Me._MiscIncome
        End Get
        Set
            If ((Me._MiscIncome.Equals(value) = false)  _
                        OrElse (Me._MiscIncome.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._MiscIncome = value
                Me.SendPropertyChanged("MiscIncome")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ARDepositOnSale", DbType:="Float")>  _
    Public Property ARDepositOnSale() As System.Nullable(Of Double)
        Get
            Return Me._ARDepositOnSale
        End Get
        Set
            If ((Me._ARDepositOnSale.Equals(value) = false)  _
                        OrElse (Me._ARDepositOnSale.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._ARDepositOnSale = value
                Me.SendPropertyChanged("ARDepositOnSale")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ARCashCredit", DbType:="Float")>  _
    Public Property ARCashCredit() As System.Nullable(Of Double)
        Get
            Return Me._ARCashCredit
        End Get
        Set
            If ((Me._ARCashCredit.Equals(value) = false)  _
                        OrElse (Me._ARCashCredit.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._ARCashCredit = value
                Me.SendPropertyChanged("ARCashCredit")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The database fills this identity key on insert and AutoSync.OnInsert copies it back into the
    ''' object; before that it holds whatever was assigned, 0 by default.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            ' Id is a plain Long, so a direct equality test is enough and there is no HasValue
            ' case to force an event.
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Overridable so a subclass can change or extend the notification; every setter calls it
    ''' before writing its field, never after.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, Me.emptyChangingEventArgs)
    End Sub
    
    ''' <summary>
    ''' A new event-args object is built per call because this event carries the property name,
    ''' unlike the shared changing args.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(propertyName As [String])
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
