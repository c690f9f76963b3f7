Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


Namespace WindowsApplication_1099
    
    <Table()>  _
    Public Class GL_Assets
        Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
        
        Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
        
        Private _AssetID As String
        
        Private _AssetName As String
        
        Private _PurchaseDate As Nullable(Of Date)
        
        Private _BookValue As Nullable(Of Decimal)
        
        Private _NumberOfMonth As Nullable(Of Integer)
        
        Private _ContraAccount As Nullable(Of Long)
        
        Private _ExpenseAccount As Nullable(Of Long)
        
        Private _ResidualValue As Nullable(Of Decimal)
        
        Private _MonthlyDepreciation As Nullable(Of Decimal)
        
        Private _AccumDepreciation As Nullable(Of Decimal)
        
        Private _SaleDate As Nullable(Of Date)
        
        Private _LastPosted As Date
        
        Private _DepartmentID As Nullable(Of Long)
        
        Private _Id As Long
        
        Private _GL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)
        
        Private _ExpenseAccountGL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)
        
        Private _Main_Departments As EntityRef(Of Main_Departments)
        
        Public Sub New()
            MyBase.New
            Me._GL_ChartOfAccounts = CType(Nothing,EntityRef(Of GL_ChartOfAccounts))
            Me._ExpenseAccountGL_ChartOfAccounts = CType(Nothing,EntityRef(Of GL_ChartOfAccounts))
            Me._Main_Departments = CType(Nothing,EntityRef(Of Main_Departments))
        End Sub
        
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AssetID", DbType:="NVarChar(10)")>  _
        Public Property AssetID() As String
            Get
                Return Me._AssetID
            End Get
            Set
                If (String.Equals(Me._AssetID, value) = false) Then
                    Me.SendPropertyChanging
                    Me._AssetID = value
                    Me.SendPropertyChanged("AssetID")
                End If
            End Set
        End Property
        
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AssetName", DbType:="NVarChar(50)")>  _
        Public Property AssetName() As String
            Get
                Return Me._AssetName
            End Get
            Set
                If (String.Equals(Me._AssetName, value) = false) Then
                    Me.SendPropertyChanging
                    Me._AssetName = value
                    Me.SendPropertyChanged("AssetName")
                End If
            End Set
        End Property
        
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PurchaseDate", DbType:="DateTime")>  _
        Public Property PurchaseDate() As Nullable(Of Date)
            Get
                Return Me._PurchaseDate
            End Get
            Set
                If (Me._PurchaseDate.Equals(value) = false) Then
                    Me.SendPropertyChanging
                    Me._PurchaseDate = value
                    Me.SendPropertyChanged("PurchaseDate")
                End If
            End Set
        End Property
        
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BookValue", DbType:="Decimal(18,2)")>  _
        Public Property BookValue() As Nullable(Of Decimal)
            Get
                Return Me._BookValue
            End Get
            Set
                If (Me._BookValue.Equals(value) = false) Then
                    Me.SendPropertyChanging
                    Me._BookValue = value
                    Me.SendPropertyChanged("BookValue")
                End If
            End Set
        End Property
        
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NumberOfMonth", DbType:="Int")>  _
        Public Property NumberOfMonth() As Nullable(Of Integer)
            Get
                Return Me._NumberOfMonth
            End Get
            Set
                If (Me._NumberOfMonth.Equals(value) = false) Then
                    Me.SendPropertyChanging
                    Me._NumberOfMonth = value
                    Me.SendPropertyChanged("NumberOfMonth")
                End If
            End Set
        End Property
        
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ContraAccount", DbType:="BigInt")>  _
        Public Property ContraAccount() As Nullable(Of Long)
            Get
                Return Me._ContraAccount
            End Get
            Set
                If (Me._ContraAccount.Equals(value) = false) Then
                    If Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue Then
                        Throw New ForeignKeyReferenceAlreadyHasValueException()
                    End If
                    Me.SendPropertyChanging
                    Me._ContraAccount = value
                    Me.SendPropertyChanged("ContraAccount")
                End If
            End Set
        End Property
        
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ExpenseAccount", DbType:="BigInt")>  _
        Public Property ExpenseAccount() As Nullable(Of Long)
            Get
                Return Me._ExpenseAccount
            End Get
            Set
                If (Me._ExpenseAccount.Equals(value) = false) Then
                    If Me._ExpenseAccountGL_ChartOfAccounts.HasLoadedOrAssignedValue Then
                        Throw New ForeignKeyReferenceAlreadyHasValueException()
                    End If
                    Me.SendPropertyChanging
                    Me._ExpenseAccount = value
                    Me.SendPropertyChanged("ExpenseAccount")
                End If
            End Set
        End Property
        
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ResidualValue", DbType:="Decimal(18,2)")>  _
        Public Property ResidualValue() As Nullable(Of Decimal)
            Get
                Return Me._ResidualValue
            End Get
            Set
                If (Me._ResidualValue.Equals(value) = false) Then
                    Me.SendPropertyChanging
                    Me._ResidualValue = value
                    Me.SendPropertyChanged("ResidualValue")
                End If
            End Set
        End Property
        
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MonthlyDepreciation", DbType:="Decimal(18,2)")>  _
        Public Property MonthlyDepreciation() As Nullable(Of Decimal)
            Get
                Return Me._MonthlyDepreciation
            End Get
            Set
                If (Me._MonthlyDepreciation.Equals(value) = false) Then
                    Me.SendPropertyChanging
                    Me._MonthlyDepreciation = value
                    Me.SendPropertyChanged("MonthlyDepreciation")
                End If
            End Set
        End Property
        
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccumDepreciation", DbType:="Decimal(18,2)")>  _
        Public Property AccumDepreciation() As Nullable(Of Decimal)
            Get
                Return Me._AccumDepreciation
            End Get
            Set
                If (Me._AccumDepreciation.Equals(value) = false) Then
                    Me.SendPropertyChanging
                    Me._AccumDepreciation = value
                    Me.SendPropertyChanged("AccumDepreciation")
                End If
            End Set
        End Property
        
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SaleDate", DbType:="DateTime")>  _
        Public Property SaleDate() As Nullable(Of Date)
            Get
                Return Me._SaleDate
            End Get
            Set
                If (Me._SaleDate.Equals(value) = false) Then
                    Me.SendPropertyChanging
                    Me._SaleDate = value
                    Me.SendPropertyChanged("SaleDate")
                End If
            End Set
        End Property
        
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LastPosted", DbType:="DateTime NOT NULL")>  _
        Public Property LastPosted() As Date
            Get
                Return Me._LastPosted
            End Get
            Set
                If ((Me._LastPosted = value)  _
                            = false) Then
                    Me.SendPropertyChanging
                    Me._LastPosted = value
                    Me.SendPropertyChanged("LastPosted")
                End If
            End Set
        End Property
        
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DepartmentID", DbType:="BigInt")>  _
        Public Property DepartmentID() As Nullable(Of Long)
            Get
                Return Me._DepartmentID
            End Get
            Set
                If (Me._DepartmentID.Equals(value) = false) Then
                    If Me._Main_Departments.HasLoadedOrAssignedValue Then
                        Throw New ForeignKeyReferenceAlreadyHasValueException()
                    End If
                    Me.SendPropertyChanging
                    Me._DepartmentID = value
                    Me.SendPropertyChanged("DepartmentID")
                End If
            End Set
        End Property
        
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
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
        
        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ContraAccountRelation", Storage:="_GL_ChartOfAccounts", ThisKey:="ContraAccount", OtherKey:="Id", IsForeignKey:=true)>  _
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
                        previousValue.GL_Assets.Remove(Me)
                    End If
                    Me._GL_ChartOfAccounts.Entity = value
                    If ((value Is Nothing)  _
                                = false) Then
                        value.GL_Assets.Add(Me)
                        Me._ContraAccount = value.Id
                    Else
                        Me._ContraAccount = CType(Nothing,Nullable(Of Long))
                    End If
                    Me.SendPropertyChanged("GL_ChartOfAccounts")
                End If
            End Set
        End Property
        
        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ExpenseAccountRelation", Storage:="_ExpenseAccountGL_ChartOfAccounts", ThisKey:="ExpenseAccount", OtherKey:="Id", IsForeignKey:=true)>  _
        Public Property ExpenseAccountGL_ChartOfAccounts() As GL_ChartOfAccounts
            Get
                Return Me._ExpenseAccountGL_ChartOfAccounts.Entity
            End Get
            Set
                Dim previousValue As GL_ChartOfAccounts = Me._ExpenseAccountGL_ChartOfAccounts.Entity
                If ((Object.Equals(previousValue, value) = false)  _
                            OrElse (Me._ExpenseAccountGL_ChartOfAccounts.HasLoadedOrAssignedValue = false)) Then
                    Me.SendPropertyChanging
                    If ((previousValue Is Nothing)  _
                                = false) Then
                        Me._ExpenseAccountGL_ChartOfAccounts.Entity = Nothing
                        previousValue.ExpenseAccountRelation.Remove(Me)
                    End If
                    Me._ExpenseAccountGL_ChartOfAccounts.Entity = value
                    If ((value Is Nothing)  _
                                = false) Then
                        value.ExpenseAccountRelation.Add(Me)
                        Me._ExpenseAccount = value.Id
                    Else
                        Me._ExpenseAccount = CType(Nothing,Nullable(Of Long))
                    End If
                    Me.SendPropertyChanged("ExpenseAccountGL_ChartOfAccounts")
                End If
            End Set
        End Property
        
        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="IdDepartment", Storage:="_Main_Departments", ThisKey:="DepartmentID", OtherKey:="Id", IsForeignKey:=true)>  _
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
                        previousValue.GL_Assets.Remove(Me)
                    End If
                    Me._Main_Departments.Entity = value
                    If ((value Is Nothing)  _
                                = false) Then
                        value.GL_Assets.Add(Me)
                        Me._DepartmentID = value.Id
                    Else
                        Me._DepartmentID = CType(Nothing,Nullable(Of Long))
                    End If
                    Me.SendPropertyChanged("Main_Departments")
                End If
            End Set
        End Property
        
        Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
        
        Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Overridable Sub SendPropertyChanging()
            If ((Me.PropertyChangingEvent Is Nothing) _
                        = false) Then
                RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
            End If
        End Sub
        
        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
            If ((Me.PropertyChangedEvent Is Nothing) _
                        = false) Then
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
