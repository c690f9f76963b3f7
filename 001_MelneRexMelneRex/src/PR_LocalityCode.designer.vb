Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

<Global.System.Data.Linq.Mapping.TableAttribute()>
Partial Public Class PR_LocalityCode
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged


    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _TaxCode As String

    Private _TaxType As System.Nullable(Of Boolean)

    Private _State As String

    Private _W2Name As String

    Private _LocalityName As String

    Private _Id As Long

    Private _CreateDate As System.Nullable(Of Date)

    Private _ChangedDate As System.Nullable(Of Date)

    Private _PR_DeductionInformation As EntitySet(Of PR_DeductionInformation)

    Private _PR_EmployeeInfo As EntitySet(Of PR_EmployeeInfo)

    Private _PR_PayInformation As EntitySet(Of PR_PayInformation)

    Private _PR_LocalityRateInfo As EntitySet(Of PR_LocalityRateInfo)

    Private _OtherLocalID As EntitySet(Of PR_EmployeeInfo)

    Private _OtherLocalID1 As EntitySet(Of PR_PayInformation)

#Region "Extensibility Method Definitions"
    Partial Private Sub OnLoaded()
    End Sub
    Partial Private Sub OnValidate(action As System.Data.Linq.ChangeAction)
    End Sub
    Partial Private Sub OnCreated()
    End Sub
    Partial Private Sub OnTaxCodeChanging(value As String)
    End Sub
    Partial Private Sub OnTaxCodeChanged()
    End Sub
    Partial Private Sub OnTaxTypeChanging(value As System.Nullable(Of Boolean))
    End Sub
    Partial Private Sub OnTaxTypeChanged()
    End Sub
    Partial Private Sub OnStateChanging(value As String)
    End Sub
    Partial Private Sub OnStateChanged()
    End Sub
    Partial Private Sub OnW2NameChanging(value As String)
    End Sub
    Partial Private Sub OnW2NameChanged()
    End Sub
    Partial Private Sub OnLocalityNameChanging(value As String)
    End Sub
    Partial Private Sub OnLocalityNameChanged()
    End Sub
    Partial Private Sub OnIdChanging(value As Long)
    End Sub
    Partial Private Sub OnIdChanged()
    End Sub
    Partial Private Sub OnCreateDateChanging(value As System.Nullable(Of Date))
    End Sub
    Partial Private Sub OnCreateDateChanged()
    End Sub
    Partial Private Sub OnChangedDateChanging(value As System.Nullable(Of Date))
    End Sub
    Partial Private Sub OnChangedDateChanged()
    End Sub
#End Region

    Public Sub New()
        MyBase.New()
        Me._PR_DeductionInformation = New EntitySet(Of PR_DeductionInformation)(AddressOf Me.attach_PR_DeductionInformation, AddressOf Me.detach_PR_DeductionInformation)
        Me._PR_EmployeeInfo = New EntitySet(Of PR_EmployeeInfo)(AddressOf Me.attach_PR_EmployeeInfo, AddressOf Me.detach_PR_EmployeeInfo)
        Me._PR_PayInformation = New EntitySet(Of PR_PayInformation)(AddressOf Me.attach_PR_PayInformation, AddressOf Me.detach_PR_PayInformation)
        Me._PR_LocalityRateInfo = New EntitySet(Of PR_LocalityRateInfo)(AddressOf Me.attach_PR_LocalityRateInfo, AddressOf Me.detach_PR_LocalityRateInfo)
        Me._OtherLocalID = New EntitySet(Of PR_EmployeeInfo)(AddressOf Me.attach_OtherLocalID, AddressOf Me.detach_OtherLocalID)
        Me._OtherLocalID1 = New EntitySet(Of PR_PayInformation)(AddressOf Me.attach_OtherLocalID1, AddressOf Me.detach_OtherLocalID1)
        OnCreated()
    End Sub

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxCode", DbType:="NVarChar(8)")>
    Public Property TaxCode() As String
        Get
            Return Me._TaxCode
        End Get
        Set(value As String)
            If String.Equals(Me._TaxCode, value) = False Then
                Me.OnTaxCodeChanging(value)
                Me.SendPropertyChanging()
                Me._TaxCode = value
                Me.SendPropertyChanged("TaxCode")
                Me.OnTaxCodeChanged()
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxType", DbType:="Bit")>
    Public Property TaxType() As Global.System.Nullable(Of Boolean)
        Get
            Return Me._TaxType
        End Get
        Set(value As Global.System.Nullable(Of Boolean))
            If Me._TaxType.Equals(value) = False Then
                Me.OnTaxTypeChanging(value)
                Me.SendPropertyChanging()
                Me._TaxType = value
                Me.SendPropertyChanged("TaxType")
                Me.OnTaxTypeChanged()
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_State", DbType:="NVarChar(2)")>
    Public Property State() As String
        Get
            Return Me._State
        End Get
        Set(value As String)
            If String.Equals(Me._State, value) = False Then
                Me.OnStateChanging(value)
                Me.SendPropertyChanging()
                Me._State = value
                Me.SendPropertyChanged("State")
                Me.OnStateChanged()
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_W2Name", DbType:="NVarChar(20)")>
    Public Property W2Name() As String
        Get
            Return Me._W2Name
        End Get
        Set(value As String)
            If String.Equals(Me._W2Name, value) = False Then
                Me.OnW2NameChanging(value)
                Me.SendPropertyChanging()
                Me._W2Name = value
                Me.SendPropertyChanged("W2Name")
                Me.OnW2NameChanged()
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LocalityName", DbType:="NVarChar(50)")>
    Public Property LocalityName() As String
        Get
            Return Me._LocalityName
        End Get
        Set(value As String)
            If String.Equals(Me._LocalityName, value) = False Then
                Me.OnLocalityNameChanging(value)
                Me.SendPropertyChanging()
                Me._LocalityName = value
                Me.SendPropertyChanged("LocalityName")
                Me.OnLocalityNameChanged()
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute([Storage]:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, Name:="id")>
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set(value As Long)
            If Me._Id.Equals(value) = False Then
                Me.OnIdChanging(value)
                Me.SendPropertyChanging()
                Me._Id = value
                Me.SendPropertyChanged("Id")
                Me.OnIdChanged()
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>
    Public Property CreateDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set(value As Global.System.Nullable(Of Date))
            If Me._CreateDate.Equals(value) = False Then
                Me.OnCreateDateChanging(value)
                Me.SendPropertyChanging()
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
                Me.OnCreateDateChanged()
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>
    Public Property ChangedDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._ChangedDate
        End Get
        Set(value As Global.System.Nullable(Of Date))
            If Me._ChangedDate.Equals(value) = False Then
                Me.OnChangedDateChanging(value)
                Me.SendPropertyChanging()
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
                Me.OnChangedDateChanged()
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Storage:="_PR_DeductionInformation", OtherKey:="LocalID,LocalID,LocalID", ThisKey:="Id,Id,Id", Name:="LocalID", DeleteRule:="NO ACTION")>
    Public Property PR_DeductionInformation() As EntitySet(Of PR_DeductionInformation)
        Get
            Return Me._PR_DeductionInformation
        End Get
        Set(value As EntitySet(Of PR_DeductionInformation))
            Me._PR_DeductionInformation.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Storage:="_PR_EmployeeInfo", OtherKey:="LocalID,LocalID,LocalID", ThisKey:="Id,Id,Id", Name:="LocalID", DeleteRule:="NO ACTION")>
    Public Property PR_EmployeeInfo() As EntitySet(Of PR_EmployeeInfo)
        Get
            Return Me._PR_EmployeeInfo
        End Get
        Set(value As EntitySet(Of PR_EmployeeInfo))
            Me._PR_EmployeeInfo.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Storage:="_PR_PayInformation", OtherKey:="IdLocal,IdLocal,IdLocal", ThisKey:="Id,Id,Id", Name:="LocalID", DeleteRule:="NO ACTION")>
    Public Property PR_PayInformation() As EntitySet(Of PR_PayInformation)
        Get
            Return Me._PR_PayInformation
        End Get
        Set(value As EntitySet(Of PR_PayInformation))
            Me._PR_PayInformation.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Storage:="_PR_LocalityRateInfo", OtherKey:="IdLocalCode", ThisKey:="Id", Name:="LocalInformationID", DeleteRule:="NO ACTION")>
    Public Property PR_LocalityRateInfo() As EntitySet(Of PR_LocalityRateInfo)
        Get
            Return Me._PR_LocalityRateInfo
        End Get
        Set(value As EntitySet(Of PR_LocalityRateInfo))
            Me._PR_LocalityRateInfo.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Storage:="_OtherLocalID", OtherKey:="OLocalID,OLocalID", ThisKey:="Id,Id", DeleteRule:="NO ACTION")>
    Public Property OtherLocalID() As EntitySet(Of PR_EmployeeInfo)
        Get
            Return Me._OtherLocalID
        End Get
        Set(value As EntitySet(Of PR_EmployeeInfo))
            Me._OtherLocalID.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Storage:="_OtherLocalID1", OtherKey:="IdOtherLocal,IdOtherLocal", ThisKey:="Id,Id", Name:="OtherLocalID", DeleteRule:="NO ACTION")>
    Public Property OtherLocalID1() As EntitySet(Of PR_PayInformation)
        Get
            Return Me._OtherLocalID1
        End Get
        Set(value As EntitySet(Of PR_PayInformation))
            Me._OtherLocalID1.Assign(value)
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub

    Protected Overridable Sub SendPropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

    Private Sub attach_PR_DeductionInformation(entity As PR_DeductionInformation)
        Me.SendPropertyChanging()
        entity.PR_LocalityCode = Me
    End Sub

    Private Sub detach_PR_DeductionInformation(entity As PR_DeductionInformation)
        Me.SendPropertyChanging()
        entity.PR_LocalityCode = Nothing
    End Sub

    Private Sub attach_PR_EmployeeInfo(entity As PR_EmployeeInfo)
        Me.SendPropertyChanging()
        entity.PR_LocalityCode = Me
    End Sub

    Private Sub detach_PR_EmployeeInfo(entity As PR_EmployeeInfo)
        Me.SendPropertyChanging()
        entity.PR_LocalityCode = Nothing
    End Sub

    Private Sub attach_PR_PayInformation(entity As PR_PayInformation)
        Me.SendPropertyChanging()
        entity.PR_LocalityCode = Me
    End Sub

    Private Sub detach_PR_PayInformation(entity As PR_PayInformation)
        Me.SendPropertyChanging()
        entity.PR_LocalityCode = Nothing
    End Sub

    Private Sub attach_PR_LocalityRateInfo(entity As PR_LocalityRateInfo)
        Me.SendPropertyChanging()
        entity.PR_LocalityCode = Me
    End Sub

    Private Sub detach_PR_LocalityRateInfo(entity As PR_LocalityRateInfo)
        Me.SendPropertyChanging()
        entity.PR_LocalityCode = Nothing
    End Sub

    Private Sub attach_OtherLocalID(entity As PR_EmployeeInfo)
        Me.SendPropertyChanging()
        entity.OtherLocalID = Me
    End Sub

    Private Sub detach_OtherLocalID(entity As PR_EmployeeInfo)
        Me.SendPropertyChanging()
        entity.OtherLocalID = Nothing
    End Sub

    Private Sub attach_OtherLocalID1(entity As PR_PayInformation)
        Me.SendPropertyChanging()
        entity.OtherLocalID = Me
    End Sub

    Private Sub detach_OtherLocalID1(entity As PR_PayInformation)
        Me.SendPropertyChanging()
        entity.OtherLocalID = Nothing
    End Sub
End Class
