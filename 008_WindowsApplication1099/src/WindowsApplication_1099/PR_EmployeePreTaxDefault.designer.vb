Option Strict Off
Option Explicit On

Namespace WindowsApplication_1099
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class PR_EmployeePreTaxDefault
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Private _EmpID As System.Nullable(Of Long)

    Private _PreTaxID As System.Nullable(Of Long)

    Private _Amount As System.Nullable(Of Decimal)

    Private _PreTaxType As System.Nullable(Of Short)

    Private _Id As Long

    Private _CreateDate As System.Nullable(Of Date)

    Private _ChangedDate As System.Nullable(Of Date)

    Private _PR_Descriptions As System.Data.Linq.EntityRef(Of PR_Descriptions)

    Private _PR_EmployeeInfo As System.Data.Linq.EntityRef(Of PR_EmployeeInfo)

    Public Sub New()
        MyBase.New
        Me._PR_Descriptions = New System.Data.Linq.EntityRef(Of PR_Descriptions)()
        Me._PR_EmployeeInfo = New System.Data.Linq.EntityRef(Of PR_EmployeeInfo)()
    End Sub

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmpID", DbType:="BigInt")>  _
    Public Property EmpID() As System.Nullable(Of Long)
        Get
            Return Me._EmpID
        End Get
        Set
            If (Me._EmpID.Equals(value) = false) Then
                If Me._PR_EmployeeInfo.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._EmpID = value
                Me.SendPropertyChanged("EmpID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PreTaxID", DbType:="BigInt")>  _
    Public Property PreTaxID() As System.Nullable(Of Long)
        Get
            Return Me._PreTaxID
        End Get
        Set
            If (Me._PreTaxID.Equals(value) = false) Then
                If Me._PR_Descriptions.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._PreTaxID = value
                Me.SendPropertyChanged("PreTaxID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Amount", DbType:="Decimal(18,2)")>  _
    Public Property Amount() As System.Nullable(Of Decimal)
        Get
            Return Me._Amount
        End Get
        Set
            If (Me._Amount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Amount = value
                Me.SendPropertyChanged("Amount")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PreTaxType", DbType:="SmallInt")>  _
    Public Property PreTaxType() As System.Nullable(Of Short)
        Get
            Return Me._PreTaxType
        End Get
        Set
            If (Me._PreTaxType.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PreTaxType = value
                Me.SendPropertyChanged("PreTaxType")
            End If
        End Set
    End Property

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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
    Public Property CreateDate() As System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set
            If (Me._CreateDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>  _
    Public Property ChangedDate() As System.Nullable(Of Date)
        Get
            Return Me._ChangedDate
        End Get
        Set
            If (Me._ChangedDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_Descriptions", ThisKey:="PreTaxID,PreTaxID,PreTaxID,PreTaxID,PreTaxID,PreTaxID,PreTaxID,PreTaxID,PreTaxID", OtherKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property PR_Descriptions() As PR_Descriptions
        Get
            Return Me._PR_Descriptions.Entity
        End Get
        Set
            Dim previousValue As PR_Descriptions = Me._PR_Descriptions.Entity
            If (((previousValue Is value)  _
                        = false)  _
                        OrElse (Me._PR_Descriptions.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    Me._PR_Descriptions.Entity = Nothing
                    previousValue.PR_EmployeePreTaxDefault.Remove(Me)
                End If
                Me._PR_Descriptions.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.PR_EmployeePreTaxDefault.Add(Me)
                    Me._PreTaxID = value.Id
                    Me._PreTaxID = value.Id
                    Me._PreTaxID = value.Id
                    Me._PreTaxID = value.Id
                    Me._PreTaxID = value.Id
                    Me._PreTaxID = value.Id
                    Me._PreTaxID = value.Id
                    Me._PreTaxID = value.Id
                    Me._PreTaxID = value.Id
                Else
                    Me._PreTaxID = New System.Nullable(Of Long)()
                    Me._PreTaxID = New System.Nullable(Of Long)()
                    Me._PreTaxID = New System.Nullable(Of Long)()
                    Me._PreTaxID = New System.Nullable(Of Long)()
                    Me._PreTaxID = New System.Nullable(Of Long)()
                    Me._PreTaxID = New System.Nullable(Of Long)()
                    Me._PreTaxID = New System.Nullable(Of Long)()
                    Me._PreTaxID = New System.Nullable(Of Long)()
                    Me._PreTaxID = New System.Nullable(Of Long)()
                End If
                Me.SendPropertyChanged("PR_Descriptions")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmployeeID", Storage:="_PR_EmployeeInfo", ThisKey:="EmpID,EmpID,EmpID,EmpID", OtherKey:="Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property PR_EmployeeInfo() As PR_EmployeeInfo
        Get
            Return Me._PR_EmployeeInfo.Entity
        End Get
        Set
            Dim previousValue As PR_EmployeeInfo = Me._PR_EmployeeInfo.Entity
            If (((previousValue Is value)  _
                        = false)  _
                        OrElse (Me._PR_EmployeeInfo.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    Me._PR_EmployeeInfo.Entity = Nothing
                    previousValue.PR_EmployeePreTaxDefault.Remove(Me)
                End If
                Me._PR_EmployeeInfo.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.PR_EmployeePreTaxDefault.Add(Me)
                    Me._EmpID = value.Id
                    Me._EmpID = value.Id
                    Me._EmpID = value.Id
                    Me._EmpID = value.Id
                Else
                    Me._EmpID = New System.Nullable(Of Long)()
                    Me._EmpID = New System.Nullable(Of Long)()
                    Me._EmpID = New System.Nullable(Of Long)()
                    Me._EmpID = New System.Nullable(Of Long)()
                End If
                Me.SendPropertyChanged("PR_EmployeeInfo")
            End If
        End Set
    End Property

    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
End Namespace
