' A LINQ to SQL entity for one table row linking an employee (EmpID) to a pre-tax item (PreTaxID),
' with an amount, a type code and create/change dates. Each mapped setter compares the new value
' with the stored one. Only on a real change does it raise PropertyChanging, store the value, then
' raise PropertyChanged with the property name. A DataContext tracking the object can use that
' order to note the row before the change. Two EntityRef fields hold the related description and
' employee objects, loaded through the association mappings.
Imports System.ComponentModel
Imports System.Data.Linq

<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class PR_EmployeePreTaxDefault
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared, nameless argument object is reused for every PropertyChanging event, so
    ''' listeners learn that something is about to change but not which property.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _EmpID As System.Nullable(Of Long)
    
    Private _PreTaxID As System.Nullable(Of Long)
    
    Private _Amount As System.Nullable(Of Decimal)
    
    Private _PreTaxType As System.Nullable(Of Short)
    
    ''' <summary>
    ''' Primary key filled by the database identity; AutoSync.OnInsert makes LINQ to SQL read the
    ''' generated value back into this field after an insert.
    ''' </summary>
    Private _Id As Long
    
    Private _CreateDate As System.Nullable(Of Date)
    
    Private _ChangedDate As System.Nullable(Of Date)
    
    ''' <summary>
    ''' Holds the related description row matched on PreTaxID; the property below reads and writes
    ''' its Entity.
    ''' </summary>
    Private _PR_Descriptions As EntityRef(Of PR_Descriptions)
    
    Private _PR_EmployeeInfo As EntityRef(Of PR_EmployeeInfo)
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmpID", DbType:="BigInt")>  _
    Public Property EmpID() As System.Nullable(Of Long)
        Get
            Return Me._EmpID
        End Get
        Set
            ' Nullable Equals treats two Nothing values as equal and compares values otherwise.
            ' Nothing to Nothing, or 7 to 7, raises no events; Nothing to 7 raises both.
            If (Me._EmpID.Equals(value) = false) Then
                ' Changing is raised before the field is written, so a handler still sees the old
                ' value.
                Me.SendPropertyChanging()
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
                Me.SendPropertyChanging()
                Me._PreTaxID = value
                Me.SendPropertyChanged("PreTaxID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Mapped as Decimal(18,2), so the database keeps two decimal places for this value.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Amount", DbType:="Decimal(18,2)")>  _
    Public Property Amount() As System.Nullable(Of Decimal)
        Get
            Return Me._Amount
        End Get
        Set
            If (Me._Amount.Equals(value) = false) Then
                Me.SendPropertyChanging()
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
                Me.SendPropertyChanging()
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
            ' Plain Long comparison; setting the same Id again does nothing and raises no events.
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging()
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
                Me.SendPropertyChanging()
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
                Me.SendPropertyChanging()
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
            ' The old entity is captured first so the check below is by reference: assigning the
            ' same object again raises nothing, while a different object with the same key still
            ' counts as a change.
            Dim previousValue As PR_Descriptions = Me._PR_Descriptions.Entity
            If ((previousValue Is value)  _
                        = false) Then
                Me.SendPropertyChanging()
                ' The old reference is cleared before the new one is set. Assigning Nothing
                ' therefore leaves the relation empty. Only the EntityRef changes here; PreTaxID
                ' keeps its value.
                If (Not (previousValue) Is Nothing) Then
                    Me._PR_Descriptions.Entity = Nothing
                End If
                If (Not (value) Is Nothing) Then
                    Me._PR_Descriptions.Entity = value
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
            ' Same pattern as the description relation, matched on EmpID: compare by reference,
            ' clear the old employee, then set the new one if it is not Nothing.
            Dim previousValue As PR_EmployeeInfo = Me._PR_EmployeeInfo.Entity
            If ((previousValue Is value)  _
                        = false) Then
                Me.SendPropertyChanging()
                If (Not (previousValue) Is Nothing) Then
                    ' Clearing first means a Nothing assignment ends with no related employee;
                    ' EmpID itself is not touched by this setter.
                    Me._PR_EmployeeInfo.Entity = Nothing
                End If
                If (Not (value) Is Nothing) Then
                    Me._PR_EmployeeInfo.Entity = value
                End If
                Me.SendPropertyChanged("PR_EmployeeInfo")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Overridable so a derived class can hook the notice sent before each change.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        ' A new argument object is built on each call so it carries the name of the property that
        ' changed.
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
