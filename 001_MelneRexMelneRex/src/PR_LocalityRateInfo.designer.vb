Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

<Global.System.Data.Linq.Mapping.TableAttribute()>
Partial Public Class PR_LocalityRateInfo
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged


    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _Id As Long

    Private _IdLocalCode As System.Nullable(Of Long)

    Private _Year As System.Nullable(Of Integer)

    Private _Rate As System.Nullable(Of Single)

    Private _Percent As System.Nullable(Of Boolean)

    Private _CreateDate As System.Nullable(Of Date)

    Private _ChangedDate As System.Nullable(Of Date)

    Private _PR_LocalityCode As EntityRef(Of PR_LocalityCode)

#Region "Extensibility Method Definitions"
    Partial Private Sub OnLoaded()
    End Sub
    Partial Private Sub OnValidate(action As System.Data.Linq.ChangeAction)
    End Sub
    Partial Private Sub OnCreated()
    End Sub
    Partial Private Sub OnIdChanging(value As Long)
    End Sub
    Partial Private Sub OnIdChanged()
    End Sub
    Partial Private Sub OnIdLocalCodeChanging(value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnIdLocalCodeChanged()
    End Sub
    Partial Private Sub OnYearChanging(value As System.Nullable(Of Integer))
    End Sub
    Partial Private Sub OnYearChanged()
    End Sub
    Partial Private Sub OnRateChanging(value As System.Nullable(Of Single))
    End Sub
    Partial Private Sub OnRateChanged()
    End Sub
    Partial Private Sub OnPercentChanging(value As System.Nullable(Of Boolean))
    End Sub
    Partial Private Sub OnPercentChanged()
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
        Me._PR_LocalityCode = New EntityRef(Of PR_LocalityCode)()
        OnCreated()
    End Sub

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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idLocalCode", Storage:="_IdLocalCode", DbType:="BigInt")>
    Public Property IdLocalCode() As Global.System.Nullable(Of Long)
        Get
            Return Me._IdLocalCode
        End Get
        Set(value As Global.System.Nullable(Of Long))
            If Me._IdLocalCode.Equals(value) = False Then
                If Me._PR_LocalityCode.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.OnIdLocalCodeChanging(value)
                Me.SendPropertyChanging()
                Me._IdLocalCode = value
                Me.SendPropertyChanged("IdLocalCode")
                Me.OnIdLocalCodeChanged()
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Year", DbType:="Int")>
    Public Property Year() As Global.System.Nullable(Of Integer)
        Get
            Return Me._Year
        End Get
        Set(value As Global.System.Nullable(Of Integer))
            If Me._Year.Equals(value) = False Then
                Me.OnYearChanging(value)
                Me.SendPropertyChanging()
                Me._Year = value
                Me.SendPropertyChanged("Year")
                Me.OnYearChanged()
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Rate", DbType:="Real")>
    Public Property Rate() As Global.System.Nullable(Of Single)
        Get
            Return Me._Rate
        End Get
        Set(value As Global.System.Nullable(Of Single))
            If Me._Rate.Equals(value) = False Then
                Me.OnRateChanging(value)
                Me.SendPropertyChanging()
                Me._Rate = value
                Me.SendPropertyChanged("Rate")
                Me.OnRateChanged()
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Percent", DbType:="Bit")>
    Public Property Percent() As Global.System.Nullable(Of Boolean)
        Get
            Return Me._Percent
        End Get
        Set(value As Global.System.Nullable(Of Boolean))
            If Me._Percent.Equals(value) = False Then
                Me.OnPercentChanging(value)
                Me.SendPropertyChanging()
                Me._Percent = value
                Me.SendPropertyChanged("Percent")
                Me.OnPercentChanged()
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

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Storage:="_PR_LocalityCode", ThisKey:="IdLocalCode", OtherKey:="Id", Name:="LocalInformationID", IsForeignKey:=True)>
    Public Property PR_LocalityCode() As PR_LocalityCode
        Get
            Return Me._PR_LocalityCode.Entity
        End Get
        Set(value As PR_LocalityCode)
            Dim previousValue As PR_LocalityCode = Me._PR_LocalityCode.Entity
            If ((previousValue Is value) = False) Then
                Me.SendPropertyChanging()
                If (previousValue IsNot Nothing) Then
                    Me._PR_LocalityCode.Entity = Nothing
                    previousValue.PR_LocalityRateInfo.Remove(Me)
                End If
                Me._PR_LocalityCode.Entity = value

                If (value IsNot Nothing) Then
                    value.PR_LocalityRateInfo.Add(Me)
                    Me._IdLocalCode = value.Id

                Else
                    Me._IdLocalCode = Nothing

                End If
                Me.SendPropertyChanged("PR_LocalityCode")
            End If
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
End Class
