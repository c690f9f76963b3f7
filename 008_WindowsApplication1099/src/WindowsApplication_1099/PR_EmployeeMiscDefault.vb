' Maps one database row that holds default amount settings for an employee as a LINQ to SQL
' entity: an employee key, a deduction-type key, amount, balance, a decrease-pay flag, a type
' code, create and change dates, and a database-generated Id. Each property setter raises
' PropertyChanging before it stores a value and PropertyChanged after, which lets a DataContext
' track edits. Two association properties link the row to PR_Descriptions and PR_EmployeeInfo.
' They keep the parent's child collection and the matching foreign-key field in step with the
' chosen parent.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


Namespace WindowsApplication_1099
''' <summary>
''' With no Name given, LINQ to SQL maps the class to a table of the same name.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()> _
Public Class PR_EmployeeMiscDefault
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' One shared instance with an empty property name serves every PropertyChanging event, so
    ''' raising it allocates nothing.
    ''' </summary>
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _EmpID As System.Nullable(Of Long)

    Private _DedTypeID As System.Nullable(Of Long)

    Private _Amount As System.Nullable(Of Decimal)

    Private _Balance As System.Nullable(Of Decimal)

    Private _DecreasePay As System.Nullable(Of Boolean)

    Private _Id As Long

    Private _MiscType As System.Nullable(Of Short)

    Private _CreateDate As System.Nullable(Of Date)

    Private _ChangedDate As System.Nullable(Of Date)

    ''' <summary>
    ''' Holds the lazily loaded or assigned PR_Descriptions parent that DedTypeID points to.
    ''' </summary>
    Private _PR_Descriptions As EntityRef(Of PR_Descriptions)

    Private _PR_EmployeeInfo As EntityRef(Of PR_EmployeeInfo)


    Public Sub New()
        MyBase.New
        ' The default EntityRef is empty, so HasLoadedOrAssignedValue starts out False and the raw
        ' key setters are allowed until a parent is loaded or assigned.
        Me._PR_Descriptions = CType(Nothing, EntityRef(Of PR_Descriptions))
        Me._PR_EmployeeInfo = CType(Nothing, EntityRef(Of PR_EmployeeInfo))
    End Sub


    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmpID", DbType:="BigInt")>
    Public Property EmpID() As System.Nullable(Of Long)
        Get
            Return Me._EmpID
        End Get
        Set
            ' Nullable Equals treats two Nothing values as equal, so assigning the current value
            ' raises no events.
            If Not (Me._EmpID.Equals(value)) Then
                ' After the PR_EmployeeInfo reference has been loaded or assigned, the raw key is
                ' locked and must be changed through the PR_EmployeeInfo property instead.
                If Me._PR_EmployeeInfo.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
                End If
                ' Raised before the store so that change tracking can capture the original value.
                Me.SendPropertyChanging
                Me._EmpID = value
                Me.SendPropertyChanged("EmpID")
            End If
        End Set
    End Property


    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DedTypeID", DbType:="BigInt")>
    Public Property DedTypeID() As System.Nullable(Of Long)
        Get
            Return Me._DedTypeID
        End Get
        Set
            If Not (Me._DedTypeID.Equals(value)) Then
                ' Same lock as EmpID: once PR_Descriptions is loaded or assigned, change the key
                ' through that property.
                If Me._PR_Descriptions.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._DedTypeID = value
                Me.SendPropertyChanged("DedTypeID")
            End If
        End Set
    End Property


    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Amount", DbType:="Decimal(18,2)")>
    Public Property Amount() As System.Nullable(Of Decimal)
        Get
            Return Me._Amount
        End Get
        Set
            If Not (Me._Amount.Equals(value)) Then
                Me.SendPropertyChanging
                Me._Amount = value
                Me.SendPropertyChanged("Amount")
            End If
        End Set
    End Property


    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Balance", DbType:="Decimal(18,2)")>
    Public Property Balance() As System.Nullable(Of Decimal)
        Get
            Return Me._Balance
        End Get
        Set
            If Not (Me._Balance.Equals(value)) Then
                Me.SendPropertyChanging
                Me._Balance = value
                Me.SendPropertyChanged("Balance")
            End If
        End Set
    End Property


    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DecreasePay", DbType:="Bit")>
    Public Property DecreasePay() As System.Nullable(Of Boolean)
        Get
            Return Me._DecreasePay
        End Get
        Set
            If Not (Me._DecreasePay.Equals(value)) Then
                Me.SendPropertyChanging
                Me._DecreasePay = value
                Me.SendPropertyChanged("DecreasePay")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The key comes from the IDENTITY column "id" and is read back after insert because of
    ''' AutoSync.OnInsert, so a new row holds 0 until it is submitted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            If (Me._Id <> value) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property


    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MiscType", DbType:="SmallInt")>
    Public Property MiscType() As System.Nullable(Of Short)
        Get
            Return Me._MiscType
        End Get
        Set
            If Not (Me._MiscType.Equals(value)) Then
                Me.SendPropertyChanging
                Me._MiscType = value
                Me.SendPropertyChanged("MiscType")
            End If
        End Set
    End Property


    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>
    Public Property CreateDate() As System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set
            If Not (Me._CreateDate.Equals(value)) Then
                Me.SendPropertyChanging
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
            End If
        End Set
    End Property


    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>
    Public Property ChangedDate() As System.Nullable(Of Date)
        Get
            Return Me._ChangedDate
        End Get
        Set
            If Not (Me._ChangedDate.Equals(value)) Then
                Me.SendPropertyChanging
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Joins DedTypeID on this row to Id on PR_Descriptions, and this row holds the foreign key.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_Descriptions", ThisKey:="DedTypeID", OtherKey:="Id", IsForeignKey:=true)>
    Public Property PR_Descriptions() As PR_Descriptions
        Get
            Return Me._PR_Descriptions.Entity
        End Get
        Set
            Dim previousValue as PR_Descriptions = Me._PR_Descriptions.Entity
            ' The setter also runs when the reference was never loaded or assigned, so assigning
            ' Nothing to a fresh row still marks it as assigned and raises the events.
            If (Not (object.Equals(previousValue, value)) OrElse (Me._PR_Descriptions.HasLoadedOrAssignedValue = false))  Then
                Me.SendPropertyChanging
                ' The old reference is cleared before the row leaves the old parent's collection.
                ' The new one is stored before the row joins the new parent's collection. This way
                ' the reference already matches by the time each collection changes.
                If (Not (previousValue) Is Nothing)  Then
                    Me._PR_Descriptions.Entity = Nothing
                    previousValue.PR_EmployeeMiscDefault.Remove(Me)
                End If
                Me._PR_Descriptions.Entity = value
                If (Not (value) Is Nothing)  Then
                    value.PR_EmployeeMiscDefault.Add(Me)
                    ' Writes the field directly, because the DedTypeID setter would throw now that
                    ' the reference is assigned. For example, assigning a description whose Id is
                    ' 7 makes DedTypeID 7, and no separate DedTypeID change event is raised.
                    Me._DedTypeID = CType(value.Id,Long)
                Else
                    ' Clearing the parent also clears the foreign key to Nothing.
                    Me._DedTypeID = CType(Nothing,System.Nullable(Of Long))
                End If
                Me.SendPropertyChanged("PR_Descriptions")
            End If
        End Set
    End Property


    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmpID", Storage:="_PR_EmployeeInfo", ThisKey:="EmpID", OtherKey:="Id", IsForeignKey:=true)>
    Public Property PR_EmployeeInfo() As PR_EmployeeInfo
        Get
            Return Me._PR_EmployeeInfo.Entity
        End Get
        Set
            Dim previousValue as PR_EmployeeInfo = Me._PR_EmployeeInfo.Entity
            ' Works the same way as the PR_Descriptions setter, but for the employee parent and
            ' EmpID.
            If (Not (object.Equals(previousValue, value)) OrElse (Me._PR_EmployeeInfo.HasLoadedOrAssignedValue = false))  Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing)  Then
                    Me._PR_EmployeeInfo.Entity = Nothing
                    previousValue.PR_EmployeeMiscDefault.Remove(Me)
                End If
                Me._PR_EmployeeInfo.Entity = value
                If (Not (value) Is Nothing)  Then
                    value.PR_EmployeeMiscDefault.Add(Me)
                    ' Assigning an employee with Id 42 sets EmpID to 42 and bypasses the EmpID
                    ' setter's lock.
                    Me._EmpID = CType(value.Id,Long)
                Else
                    Me._EmpID = CType(Nothing,System.Nullable(Of Long))
                End If
                Me.SendPropertyChanged("PR_EmployeeInfo")
            End If
        End Set
    End Property


    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging


    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged


    ''' <summary>
    ''' Overridable, so a subclass can change or add to the notification. Every setter calls this
    ''' before it writes.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        ' A new argument object carrying the property name is created for each change, unlike the
        ' shared empty one used for PropertyChanging.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
