<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class GL_ReservedAccountsPR
    Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Private _DepartmentID As String
    
    Private _CashInBank As Global.System.Nullable(Of Double)
    
    Private _FedWHPayable As Global.System.Nullable(Of Double)
    
    Private _FICAPayable As Global.System.Nullable(Of Double)
    
    Private _FUTAPayable As Global.System.Nullable(Of Double)
    
    Private _StateWHPayable As Global.System.Nullable(Of Double)
    
    Private _StateOtherPayable As Global.System.Nullable(Of Double)
    
    Private _SUIPayable As Global.System.Nullable(Of Double)
    
    Private _WorkersCompPayable As Global.System.Nullable(Of Double)
    
    Private _LocalPayable As Global.System.Nullable(Of Double)
    
    Private _PayrollExpense As Global.System.Nullable(Of Double)
    
    Private _FICAExpense As Global.System.Nullable(Of Double)
    
    Private _FUTAExpense As Global.System.Nullable(Of Double)
    
    Private _SUIExpense As Global.System.Nullable(Of Double)
    
    Private _WorkersCompExpense As Global.System.Nullable(Of Double)
    
    Private __401KExpense As Global.System.Nullable(Of Double)
    
    Private _StateOtherExpense As Global.System.Nullable(Of Double)
    
    Private _LocalExpense As Global.System.Nullable(Of Double)
    
    Private _Id As Long
    
    Public Sub New()
        MyBase.New()
    End Sub

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DepartmentID", DbType:="NVarChar(10)")>  _
    Public Property DepartmentID() As String
        Get
            Return Me._DepartmentID
        End Get
        Set
            ' Shared String.Equals treats two Nothing values as equal and does not throw when
            ' either side is Nothing. Assigning the current value raises no events.
            If (String.Equals(Me._DepartmentID, value) = false) Then
                ' Changing must fire before the field is written. The DataContext copies the
                ' original values when it sees this event, and it compares against that copy to
                ' build the UPDATE.
                Me.SendPropertyChanging
                Me._DepartmentID = value
                Me.SendPropertyChanged("DepartmentID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CashInBank", DbType:="Float")>  _
    Public Property CashInBank() As Global.System.Nullable(Of Double)
        Get
            Return Me._CashInBank
        End Get
        Set
            ' Nullable Equals counts Nothing = Nothing as equal and Nothing against 0 as
            ' different. Double.Equals also counts NaN as equal to NaN, so assigning NaN twice
            ' raises only one pair of events.
            If (Me._CashInBank.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CashInBank = value
                Me.SendPropertyChanged("CashInBank")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FedWHPayable", DbType:="Float")>  _
    Public Property FedWHPayable() As Global.System.Nullable(Of Double)
        Get
            Return Me._FedWHPayable
        End Get
        Set
            If (Me._FedWHPayable.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FedWHPayable = value
                Me.SendPropertyChanged("FedWHPayable")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FICAPayable", DbType:="Float")>  _
    Public Property FICAPayable() As Global.System.Nullable(Of Double)
        Get
            Return Me._FICAPayable
        End Get
        Set
            If (Me._FICAPayable.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FICAPayable = value
                Me.SendPropertyChanged("FICAPayable")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FUTAPayable", DbType:="Float")>  _
    Public Property FUTAPayable() As Global.System.Nullable(Of Double)
        Get
            Return Me._FUTAPayable
        End Get
        Set
            If (Me._FUTAPayable.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FUTAPayable = value
                Me.SendPropertyChanged("FUTAPayable")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StateWHPayable", DbType:="Float")>  _
    Public Property StateWHPayable() As Global.System.Nullable(Of Double)
        Get
            Return Me._StateWHPayable
        End Get
        Set
            If (Me._StateWHPayable.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._StateWHPayable = value
                Me.SendPropertyChanged("StateWHPayable")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StateOtherPayable", DbType:="Float")>  _
    Public Property StateOtherPayable() As Global.System.Nullable(Of Double)
        Get
            Return Me._StateOtherPayable
        End Get
        Set
            If (Me._StateOtherPayable.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._StateOtherPayable = value
                Me.SendPropertyChanged("StateOtherPayable")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SUIPayable", DbType:="Float")>  _
    Public Property SUIPayable() As Global.System.Nullable(Of Double)
        Get
            Return Me._SUIPayable
        End Get
        Set
            If (Me._SUIPayable.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SUIPayable = value
                Me.SendPropertyChanged("SUIPayable")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WorkersCompPayable", DbType:="Float")>  _
    Public Property WorkersCompPayable() As Global.System.Nullable(Of Double)
        Get
            Return Me._WorkersCompPayable
        End Get
        Set
            If (Me._WorkersCompPayable.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._WorkersCompPayable = value
                Me.SendPropertyChanged("WorkersCompPayable")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LocalPayable", DbType:="Float")>  _
    Public Property LocalPayable() As Global.System.Nullable(Of Double)
        Get
            Return Me._LocalPayable
        End Get
        Set
            If (Me._LocalPayable.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._LocalPayable = value
                Me.SendPropertyChanged("LocalPayable")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PayrollExpense", DbType:="Float")>  _
    Public Property PayrollExpense() As Global.System.Nullable(Of Double)
        Get
            Return Me._PayrollExpense
        End Get
        Set
            If (Me._PayrollExpense.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PayrollExpense = value
                Me.SendPropertyChanged("PayrollExpense")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FICAExpense", DbType:="Float")>  _
    Public Property FICAExpense() As Global.System.Nullable(Of Double)
        Get
            Return Me._FICAExpense
        End Get
        Set
            If (Me._FICAExpense.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FICAExpense = value
                Me.SendPropertyChanged("FICAExpense")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FUTAExpense", DbType:="Float")>  _
    Public Property FUTAExpense() As Global.System.Nullable(Of Double)
        Get
            Return Me._FUTAExpense
        End Get
        Set
            If (Me._FUTAExpense.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FUTAExpense = value
                Me.SendPropertyChanged("FUTAExpense")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SUIExpense", DbType:="Float")>  _
    Public Property SUIExpense() As Global.System.Nullable(Of Double)
        Get
            Return Me._SUIExpense
        End Get
        Set
            If (Me._SUIExpense.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SUIExpense = value
                Me.SendPropertyChanged("SUIExpense")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WorkersCompExpense", DbType:="Float")>  _
    Public Property WorkersCompExpense() As Global.System.Nullable(Of Double)
        Get
            Return Me._WorkersCompExpense
        End Get
        Set
            If (Me._WorkersCompExpense.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._WorkersCompExpense = value
                Me.SendPropertyChanged("WorkersCompExpense")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="401KExpense", Storage:="__401KExpense", DbType:="Float")>  _
    Public Property _401KExpense() As Global.System.Nullable(Of Double)
        Get
            Return Me.__401KExpense
        End Get
        Set
            If (Me.__401KExpense.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me.__401KExpense = value
                Me.SendPropertyChanged("_401KExpense")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StateOtherExpense", DbType:="Float")>  _
    Public Property StateOtherExpense() As Global.System.Nullable(Of Double)
        Get
            Return Me._StateOtherExpense
        End Get
        Set
            If (Me._StateOtherExpense.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._StateOtherExpense = value
                Me.SendPropertyChanged("StateOtherExpense")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LocalExpense", DbType:="Float")>  _
    Public Property LocalExpense() As Global.System.Nullable(Of Double)
        Get
            Return Me._LocalExpense
        End Get
        Set
            If (Me._LocalExpense.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._LocalExpense = value
                Me.SendPropertyChanged("LocalExpense")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            ' Long has no Nothing state, so a plain equality check decides whether anything
            ' changed.
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the hidden delegate field Visual Basic creates for the event.
        ' It is Nothing while no handler is attached, and then no event arguments are built.
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        ' A fresh PropertyChangedEventArgs carries the name given by the setter. Bound controls
        ' refresh only the member whose name matches.
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
