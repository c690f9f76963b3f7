Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class GL_Assets
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _AssetID As String
    
    Private _AssetName As String
    
    Private _PurchaseDate As System.Nullable(Of Date)
    
    Private _BookValue As System.Nullable(Of Decimal)
    
    Private _NumberOfMonth As System.Nullable(Of Integer)
    
    Private _ContraAccount As System.Nullable(Of Long)
    
    Private _ExpenseAccount As System.Nullable(Of Long)
    
    Private _ResidualValue As System.Nullable(Of Decimal)
    
    Private _MonthlyDepreciation As System.Nullable(Of Decimal)
    
    Private _AccumDepreciation As System.Nullable(Of Decimal)
    
    Private _SaleDate As System.Nullable(Of Date)
    
    Private _LastPosted As Date
    
    Private _DepartmentID As System.Nullable(Of Long)
    
    Private _Id As Long
    
    Private _GL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)
    
    Private _ExpenseAccountGL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)
    
    Private _Main_Departments As EntityRef(Of Main_Departments)
    
    #Region "Extensibility Method Declarations"
    Partial Private Sub OnLoaded()
    End Sub
    Partial Private Sub OnValidate(ByVal action As System.Data.Linq.ChangeAction)
    End Sub
    Partial Private Sub OnCreated()
    End Sub
    Partial Private Sub OnAssetIDChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnAssetIDChanged()
    End Sub
    Partial Private Sub OnAssetNameChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnAssetNameChanged()
    End Sub
    Partial Private Sub OnPurchaseDateChanging(ByVal value As System.Nullable(Of Date))
    End Sub
    Partial Private Sub OnPurchaseDateChanged()
    End Sub
    Partial Private Sub OnBookValueChanging(ByVal value As System.Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnBookValueChanged()
    End Sub
    Partial Private Sub OnNumberOfMonthChanging(ByVal value As System.Nullable(Of Integer))
    End Sub
    Partial Private Sub OnNumberOfMonthChanged()
    End Sub
    Partial Private Sub OnContraAccountChanging(ByVal value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnContraAccountChanged()
    End Sub
    Partial Private Sub OnExpenseAccountChanging(ByVal value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnExpenseAccountChanged()
    End Sub
    Partial Private Sub OnResidualValueChanging(ByVal value As System.Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnResidualValueChanged()
    End Sub
    Partial Private Sub OnMonthlyDepreciationChanging(ByVal value As System.Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnMonthlyDepreciationChanged()
    End Sub
    Partial Private Sub OnAccumDepreciationChanging(ByVal value As System.Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnAccumDepreciationChanged()
    End Sub
    Partial Private Sub OnSaleDateChanging(ByVal value As System.Nullable(Of Date))
    End Sub
    Partial Private Sub OnSaleDateChanged()
    End Sub
    Partial Private Sub OnLastPostedChanging(ByVal value As Date)
    End Sub
    Partial Private Sub OnLastPostedChanged()
    End Sub
    Partial Private Sub OnDepartmentIDChanging(ByVal value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnDepartmentIDChanged()
    End Sub
    Partial Private Sub OnIdChanging(ByVal value As Long)
    End Sub
    Partial Private Sub OnIdChanged()
    End Sub
    #End Region
    
    Public Sub New()
        MyBase.New
        Me._GL_ChartOfAccounts = CType(Nothing,EntityRef(Of GL_ChartOfAccounts))
        Me._ExpenseAccountGL_ChartOfAccounts = CType(Nothing,EntityRef(Of GL_ChartOfAccounts))
        Me._Main_Departments = CType(Nothing,EntityRef(Of Main_Departments))
        OnCreated
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AssetID", DbType:="NVarChar(10)")>  _
    Public Property AssetID() As String
        Get
            Return Me._AssetID
        End Get
        Set
            If (String.CompareOrdinal(Me._AssetID, value) <> 0) Then
                Me.OnAssetIDChanging(value)
                Me.SendPropertyChanging
                Me._AssetID = value
                Me.SendPropertyChanged("AssetID")
                Me.OnAssetIDChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AssetName", DbType:="NVarChar(50)")>  _
    Public Property AssetName() As String
        Get
            Return Me._AssetName
        End Get
        Set
            If (String.CompareOrdinal(Me._AssetName, value) <> 0) Then
                Me.OnAssetNameChanging(value)
                Me.SendPropertyChanging
                Me._AssetName = value
                Me.SendPropertyChanged("AssetName")
                Me.OnAssetNameChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PurchaseDate", DbType:="DateTime")>  _
    Public Property PurchaseDate() As System.Nullable(Of Date)
        Get
            Return Me._PurchaseDate
        End Get
        Set
            If (Me._PurchaseDate.Equals(value) = false) Then
                Me.OnPurchaseDateChanging(value)
                Me.SendPropertyChanging
                Me._PurchaseDate = value
                Me.SendPropertyChanged("PurchaseDate")
                Me.OnPurchaseDateChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BookValue", DbType:="Decimal(18,2)")>  _
    Public Property BookValue() As System.Nullable(Of Decimal)
        Get
            Return Me._BookValue
        End Get
        Set
            If (Me._BookValue.Equals(value) = false) Then
                Me.OnBookValueChanging(value)
                Me.SendPropertyChanging
                Me._BookValue = value
                Me.SendPropertyChanged("BookValue")
                Me.OnBookValueChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NumberOfMonth", DbType:="Int")>  _
    Public Property NumberOfMonth() As System.Nullable(Of Integer)
        Get
            Return Me._NumberOfMonth
        End Get
        Set
            If (Me._NumberOfMonth.Equals(value) = false) Then
                Me.OnNumberOfMonthChanging(value)
                Me.SendPropertyChanging
                Me._NumberOfMonth = value
                Me.SendPropertyChanged("NumberOfMonth")
                Me.OnNumberOfMonthChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ContraAccount", DbType:="BigInt")>  _
    Public Property ContraAccount() As System.Nullable(Of Long)
        Get
            Return Me._ContraAccount
        End Get
        Set
            If (Me._ContraAccount.Equals(value) = false) Then
                Me.OnContraAccountChanging(value)
                Me.SendPropertyChanging
                Me._ContraAccount = value
                Me.SendPropertyChanged("ContraAccount")
                Me.OnContraAccountChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ExpenseAccount", DbType:="BigInt")>  _
    Public Property ExpenseAccount() As System.Nullable(Of Long)
        Get
            Return Me._ExpenseAccount
        End Get
        Set
            If (Me._ExpenseAccount.Equals(value) = false) Then
                Me.OnExpenseAccountChanging(value)
                Me.SendPropertyChanging
                Me._ExpenseAccount = value
                Me.SendPropertyChanged("ExpenseAccount")
                Me.OnExpenseAccountChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ResidualValue", DbType:="Decimal(18,2)")>  _
    Public Property ResidualValue() As System.Nullable(Of Decimal)
        Get
            Return Me._ResidualValue
        End Get
        Set
            If (Me._ResidualValue.Equals(value) = false) Then
                Me.OnResidualValueChanging(value)
                Me.SendPropertyChanging
                Me._ResidualValue = value
                Me.SendPropertyChanged("ResidualValue")
                Me.OnResidualValueChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MonthlyDepreciation", DbType:="Decimal(18,2)")>  _
    Public Property MonthlyDepreciation() As System.Nullable(Of Decimal)
        Get
            Return Me._MonthlyDepreciation
        End Get
        Set
            If (Me._MonthlyDepreciation.Equals(value) = false) Then
                Me.OnMonthlyDepreciationChanging(value)
                Me.SendPropertyChanging
                Me._MonthlyDepreciation = value
                Me.SendPropertyChanged("MonthlyDepreciation")
                Me.OnMonthlyDepreciationChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccumDepreciation", DbType:="Decimal(18,2)")>  _
    Public Property AccumDepreciation() As System.Nullable(Of Decimal)
        Get
            Return Me._AccumDepreciation
        End Get
        Set
            If (Me._AccumDepreciation.Equals(value) = false) Then
                Me.OnAccumDepreciationChanging(value)
                Me.SendPropertyChanging
                Me._AccumDepreciation = value
                Me.SendPropertyChanged("AccumDepreciation")
                Me.OnAccumDepreciationChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SaleDate", DbType:="DateTime")>  _
    Public Property SaleDate() As System.Nullable(Of Date)
        Get
            Return Me._SaleDate
        End Get
        Set
            If (Me._SaleDate.Equals(value) = false) Then
                Me.OnSaleDateChanging(value)
                Me.SendPropertyChanging
                Me._SaleDate = value
                Me.SendPropertyChanged("SaleDate")
                Me.OnSaleDateChanged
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
                Me.OnLastPostedChanging(value)
                Me.SendPropertyChanging
                Me._LastPosted = value
                Me.SendPropertyChanged("LastPosted")
                Me.OnLastPostedChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DepartmentID", DbType:="BigInt")>  _
    Public Property DepartmentID() As System.Nullable(Of Long)
        Get
            Return Me._DepartmentID
        End Get
        Set
            If (Me._DepartmentID.Equals(value) = false) Then
                Me.OnDepartmentIDChanging(value)
                Me.SendPropertyChanging
                Me._DepartmentID = value
                Me.SendPropertyChanged("DepartmentID")
                Me.OnDepartmentIDChanged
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
                Me.OnIdChanging(value)
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
                Me.OnIdChanged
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
            If ((previousValue Is value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._GL_ChartOfAccounts.Entity = Nothing
                If (Not (previousValue) Is Nothing) Then
                    previousValue.GL_Assets.Remove(Me)
                End If
                Me._GL_ChartOfAccounts.Entity = value
                If (Not (value) Is Nothing) Then
                    value.GL_Assets.Add(Me)
                    Me._ContraAccount = value.Id
                Else
                    Me._ContraAccount = CType(Nothing,Long?)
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
            If ((previousValue Is value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._ExpenseAccountGL_ChartOfAccounts.Entity = Nothing
                If (Not (previousValue) Is Nothing) Then
                    previousValue.ExpenseAccountRelation.Remove(Me)
                End If
                Me._ExpenseAccountGL_ChartOfAccounts.Entity = value
                If (Not (value) Is Nothing) Then
                    value.ExpenseAccountRelation.Add(Me)
                    Me._ExpenseAccount = value.Id
                Else
                    Me._ExpenseAccount = CType(Nothing,Long?)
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
            If ((previousValue Is value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Main_Departments.Entity = Nothing
                If (Not (previousValue) Is Nothing) Then
                    previousValue.GL_Assets.Remove(Me)
                End If
                Me._Main_Departments.Entity = value
                If (Not (value) Is Nothing) Then
                    value.GL_Assets.Add(Me)
                    Me._DepartmentID = value.Id
                Else
                    Me._DepartmentID = CType(Nothing,Long?)
                End If
                Me.SendPropertyChanged("Main_Departments")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
