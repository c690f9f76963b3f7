' Maps a row of the PR_StateTaxInfo table to an object for LINQ to SQL, exposing each column as a
' property and an optional link to a PR_Descriptions row. Every column setter follows the same
' order: compare with the stored value, raise PropertyChanging, store the value, then raise
' PropertyChanged with the property name, so a change tracker sees the old state before any write.
' TaxID is the foreign-key column behind the PR_Descriptions reference. Once that reference is
' loaded or assigned, TaxID can only change through the PR_Descriptions setter, which also keeps
' the other side's PR_StateTaxInfo collection in step.
Imports System.ComponentModel
Imports System.Data.Linq
Imports WindowsApplication_1099.WindowsApplication_1099

Namespace WindowsApplication_1099
    <Global.System.Data.Linq.Mapping.TableAttribute()>
    Public Class PR_StateTaxInfo
        Implements INotifyPropertyChanging, INotifyPropertyChanged

        ''' <summary>
        ''' One shared instance is reused for every PropertyChanging notification; its empty
        ''' property name means listeners are not told which property is about to change.
        ''' </summary>
        Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

        Private _State As String

        ''' <summary>
        ''' Foreign-key value copied from the linked PR_Descriptions.Id; Nothing means no linked
        ''' description.
        ''' </summary>
        Private _TaxID As System.Nullable(Of Long)

        Private _Id As Long

        Private _Description As String

        Private _CreateDate As System.Nullable(Of Date)

        Private _ChangedDate As System.Nullable(Of Date)

        ''' <summary>
        ''' Holds the PR_Descriptions entity that TaxID points to, whether loaded from the database
        ''' or assigned in code.
        ''' </summary>
        Private _PR_Descriptions As EntityRef(Of PR_Descriptions)

        Public Sub New()
            MyBase.New()
            ' Starts from the default EntityRef, which holds no entity and reports
            ' HasLoadedOrAssignedValue as False, so TaxID may be set directly until the reference
            ' is used.
            Me._PR_Descriptions = CType(Nothing, EntityRef(Of PR_Descriptions))
        End Sub

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_State", DbType:="NVarChar(2)")>
        Public Property State() As String
            Get
                Return Me._State
            End Get
            Set(ByVal value As String)
                ' The shared String.Equals compares by value and accepts Nothing on either side,
                ' so setting the same text again raises no events.
                If (String.Equals(Me._State, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._State = value
                    Me.SendPropertyChanged("State")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxID", DbType:="BigInt")>
        Public Property TaxID() As System.Nullable(Of Long)
            Get
                Return Me._TaxID
            End Get
            Set(ByVal value As System.Nullable(Of Long))
                ' Nullable Equals treats two Nothing values as equal and Nothing versus a number
                ' as different, so only a real change passes.
                If (Me._TaxID.Equals(value) = False) Then
                    ' Once the reference is loaded or assigned, changing the key directly would
                    ' leave it pointing at a different row than the entity, so the change is
                    ' refused; assign PR_Descriptions instead.
                    If (Me._PR_Descriptions.HasLoadedOrAssignedValue = True) Then
                        Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
                    End If
                    Me.SendPropertyChanging()
                    Me._TaxID = value
                    Me.SendPropertyChanged("TaxID")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The database generates this identity value, and AutoSync OnInsert copies it back after
        ''' the row is inserted, so a new object reads 0 until then.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
        Public Property Id() As Long
            Get
                Return Me._Id
            End Get
            Set(ByVal value As Long)
                If ((Me._Id = value) _
                            = False) Then
                    Me.SendPropertyChanging()
                    Me._Id = value
                    Me.SendPropertyChanged("Id")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Description", DbType:="NVarChar(50)")>
        Public Property Description() As String
            Get
                Return Me._Description
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._Description, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Description = value
                    Me.SendPropertyChanged("Description")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>
        Public Property CreateDate() As System.Nullable(Of Date)
            Get
                Return Me._CreateDate
            End Get
            Set(ByVal value As System.Nullable(Of Date))
                If (Me._CreateDate.Equals(value) = False) Then
                    Me.SendPropertyChanging()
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
            Set(ByVal value As System.Nullable(Of Date))
                If (Me._ChangedDate.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._ChangedDate = value
                    Me.SendPropertyChanged("ChangedDate")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="TypeID", Storage:="_PR_Descriptions", ThisKey:="TaxID,TaxID", OtherKey:="Id,Id", IsForeignKey:=True)>
        Public Property PR_Descriptions() As PR_Descriptions
            Get
                Return Me._PR_Descriptions.Entity
            End Get
            Set(ByVal value As PR_Descriptions)
                Dim previousValue As PR_Descriptions = Me._PR_Descriptions.Entity
                ' Proceeds when the entity differs, or when nothing was loaded or assigned yet, so
                ' assigning Nothing to an untouched reference still runs and clears TaxID.
                If ((Object.Equals(previousValue, value) = False) _
                            OrElse (Me._PR_Descriptions.HasLoadedOrAssignedValue = False)) Then
                    Me.SendPropertyChanging()
                    If ((previousValue Is Nothing) _
                                = False) Then
                        ' The reference is cleared before this object is removed from the old
                        ' parent's collection, so if that removal calls back into this setter, the
                        ' values already match and the guard stops the repeat.
                        Me._PR_Descriptions.Entity = Nothing
                        previousValue.PR_StateTaxInfo.Remove(Me)
                    End If
                    Me._PR_Descriptions.Entity = value
                    If ((value Is Nothing) _
                                = False) Then
                        ' Adds this object to the new parent's collection and writes the parent's
                        ' Id straight into the key field, bypassing the TaxID setter and its
                        ' exception. Example: assigning a description whose Id is 7 makes TaxID 7,
                        ' and assigning Nothing makes TaxID Nothing.
                        value.PR_StateTaxInfo.Add(Me)
                        Me._TaxID = value.Id
                        Me._TaxID = value.Id
                    Else
                        Me._TaxID = Nothing
                        Me._TaxID = Nothing
                    End If
                    Me.SendPropertyChanged("PR_Descriptions")
                End If
            End Set
        End Property

        Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Raises PropertyChanging only when a handler is attached; each setter calls it before
        ''' writing its field.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanging()
            If ((Me.PropertyChangingEvent Is Nothing) _
                        = False) Then
                RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
            End If
        End Sub

        ''' <summary>
        ''' Raises PropertyChanged with the changed property's name after the field has been
        ''' written.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
            If ((Me.PropertyChangedEvent Is Nothing) _
                        = False) Then
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
End Namespace
