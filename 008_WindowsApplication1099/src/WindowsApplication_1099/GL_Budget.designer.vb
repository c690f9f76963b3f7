Option Strict On
Option Explicit On


Namespace WindowsApplication_1099
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class GL_Budget
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Private _Id As Long
    
    Private _IdChartOfAccounts As System.Nullable(Of Long)
    
    Private _IdDepartment As System.Nullable(Of Long)
    
    Private _MonthlyAmount As System.Nullable(Of Decimal)
    
    Private _YearlyAmount As System.Nullable(Of Decimal)
    
    Private _Year As System.Nullable(Of Integer)
    
    Private _Month As System.Nullable(Of Integer)
    
    Private _GL_ChartOfAccounts As System.Data.Linq.EntityRef(Of GL_ChartOfAccounts)
    
    Private _Main_Departments As System.Data.Linq.EntityRef(Of Main_Departments)
    
    Public Sub New()
        MyBase.New
        Me._GL_ChartOfAccounts = CType(Nothing,System.Data.Linq.EntityRef(Of GL_ChartOfAccounts))
        Me._Main_Departments = CType(Nothing,System.Data.Linq.EntityRef(Of Main_Departments))
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idChartOfAccounts", Storage:="_IdChartOfAccounts", DbType:="BigInt")>  _
    Public Property IdChartOfAccounts() As System.Nullable(Of Long)
        Get
            Return Me._IdChartOfAccounts
        End Get
        Set
            If (Me._IdChartOfAccounts.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._IdChartOfAccounts = value
                Me.SendPropertyChanged("IdChartOfAccounts")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idDepartment", Storage:="_IdDepartment", DbType:="BigInt")>  _
    Public Property IdDepartment() As System.Nullable(Of Long)
        Get
            Return Me._IdDepartment
        End Get
        Set
            If (Me._IdDepartment.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._IdDepartment = value
                Me.SendPropertyChanged("IdDepartment")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MonthlyAmount", DbType:="Decimal(18,2)")>  _
    Public Property MonthlyAmount() As System.Nullable(Of Decimal)
        Get
            Return Me._MonthlyAmount
        End Get
        Set
            If (Me._MonthlyAmount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._MonthlyAmount = value
                Me.SendPropertyChanged("MonthlyAmount")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_YearlyAmount", DbType:="Decimal(18,2)")>  _
    Public Property YearlyAmount() As System.Nullable(Of Decimal)
        Get
            Return Me._YearlyAmount
        End Get
        Set
            If (Me._YearlyAmount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._YearlyAmount = value
                Me.SendPropertyChanged("YearlyAmount")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Year", DbType:="Int")>  _
    Public Property Year() As System.Nullable(Of Integer)
        Get
            Return Me._Year
        End Get
        Set
            If (Me._Year.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Year = value
                Me.SendPropertyChanged("Year")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Month", DbType:="Int")>  _
    Public Property Month() As System.Nullable(Of Integer)
        Get
            Return Me._Month
        End Get
        Set
            If (Me._Month.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Month = value
                Me.SendPropertyChanged("Month")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ChartOfAccountsId", Storage:="_GL_ChartOfAccounts", ThisKey:="IdChartOfAccounts,IdChartOfAccounts,IdChartOfAccounts", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
    Public Property GL_ChartOfAccounts() As GL_ChartOfAccounts
        Get
            Return Me._GL_ChartOfAccounts.Entity
        End Get
        Set
            Dim previousValue As GL_ChartOfAccounts = Me._GL_ChartOfAccounts.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    Me._GL_ChartOfAccounts.Entity = Nothing
                    previousValue.GL_Budget.Remove(Me)
                End If
                Me._GL_ChartOfAccounts.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.GL_Budget.Add(Me)
                    Me._IdChartOfAccounts = New System.Nullable(Of Long)(value.Id)
                    Me._IdChartOfAccounts = New System.Nullable(Of Long)(value.Id)
                    Me._IdChartOfAccounts = New System.Nullable(Of Long)(value.Id)
                Else
                    Me._IdChartOfAccounts = CType(Nothing,System.Nullable(Of Long))
                    Me._IdChartOfAccounts = CType(Nothing,System.Nullable(Of Long))
                    Me._IdChartOfAccounts = CType(Nothing,System.Nullable(Of Long))
                End If
                Me.SendPropertyChanged("GL_ChartOfAccounts")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DepartmentID", Storage:="_Main_Departments", ThisKey:="IdDepartment,IdDepartment,IdDepartment,IdDepartment,IdDepartment", OtherKey:="Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property Main_Departments() As Main_Departments
        Get
            Return Me._Main_Departments.Entity
        End Get
        Set
            Dim previousValue As Main_Departments = Me._Main_Departments.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Main_Departments.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    Me._Main_Departments.Entity = Nothing
                    previousValue.GL_Budget.Remove(Me)
                End If
                Me._Main_Departments.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.GL_Budget.Add(Me)
                    Me._IdDepartment = New System.Nullable(Of Long)(value.Id)
                    Me._IdDepartment = New System.Nullable(Of Long)(value.Id)
                    Me._IdDepartment = New System.Nullable(Of Long)(value.Id)
                    Me._IdDepartment = New System.Nullable(Of Long)(value.Id)
                    Me._IdDepartment = New System.Nullable(Of Long)(value.Id)
                Else
                    Me._IdDepartment = CType(Nothing,System.Nullable(Of Long))
                    Me._IdDepartment = CType(Nothing,System.Nullable(Of Long))
                    Me._IdDepartment = CType(Nothing,System.Nullable(Of Long))
                    Me._IdDepartment = CType(Nothing,System.Nullable(Of Long))
                    Me._IdDepartment = CType(Nothing,System.Nullable(Of Long))
                End If
                Me.SendPropertyChanged("Main_Departments")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
End Namespace
