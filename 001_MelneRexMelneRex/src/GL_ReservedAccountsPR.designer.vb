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
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CashInBank", DbType:="Float")>  _
    Public Property CashInBank() As Global.System.Nullable(Of Double)
        Get
            Return Me._CashInBank
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FedWHPayable", DbType:="Float")>  _
    Public Property FedWHPayable() As Global.System.Nullable(Of Double)
        Get
            Return Me._FedWHPayable
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FICAPayable", DbType:="Float")>  _
    Public Property FICAPayable() As Global.System.Nullable(Of Double)
        Get
            Return Me._FICAPayable
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FUTAPayable", DbType:="Float")>  _
    Public Property FUTAPayable() As Global.System.Nullable(Of Double)
        Get
            Return Me._FUTAPayable
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StateWHPayable", DbType:="Float")>  _
    Public Property StateWHPayable() As Global.System.Nullable(Of Double)
        Get
            Return Me._StateWHPayable
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StateOtherPayable", DbType:="Float")>  _
    Public Property StateOtherPayable() As Global.System.Nullable(Of Double)
        Get
            Return Me._StateOtherPayable
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SUIPayable", DbType:="Float")>  _
    Public Property SUIPayable() As Global.System.Nullable(Of Double)
        Get
            Return Me._SUIPayable
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WorkersCompPayable", DbType:="Float")>  _
    Public Property WorkersCompPayable() As Global.System.Nullable(Of Double)
        Get
            Return Me._WorkersCompPayable
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LocalPayable", DbType:="Float")>  _
    Public Property LocalPayable() As Global.System.Nullable(Of Double)
        Get
            Return Me._LocalPayable
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PayrollExpense", DbType:="Float")>  _
    Public Property PayrollExpense() As Global.System.Nullable(Of Double)
        Get
            Return Me._PayrollExpense
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FICAExpense", DbType:="Float")>  _
    Public Property FICAExpense() As Global.System.Nullable(Of Double)
        Get
            Return Me._FICAExpense
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FUTAExpense", DbType:="Float")>  _
    Public Property FUTAExpense() As Global.System.Nullable(Of Double)
        Get
            Return Me._FUTAExpense
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SUIExpense", DbType:="Float")>  _
    Public Property SUIExpense() As Global.System.Nullable(Of Double)
        Get
            Return Me._SUIExpense
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WorkersCompExpense", DbType:="Float")>  _
    Public Property WorkersCompExpense() As Global.System.Nullable(Of Double)
        Get
            Return Me._WorkersCompExpense
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="401KExpense", Storage:="__401KExpense", DbType:="Float")>  _
    Public Property _401KExpense() As Global.System.Nullable(Of Double)
        Get
            Return Me.__401KExpense
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StateOtherExpense", DbType:="Float")>  _
    Public Property StateOtherExpense() As Global.System.Nullable(Of Double)
        Get
            Return Me._StateOtherExpense
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LocalExpense", DbType:="Float")>  _
    Public Property LocalExpense() As Global.System.Nullable(Of Double)
        Get
            Return Me._LocalExpense
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
        End Set
    End Property
    
    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
    End Sub
End Class
