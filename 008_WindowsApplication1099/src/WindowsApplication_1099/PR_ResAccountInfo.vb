' LINQ to SQL entity for one table row that links a code, a department and a debit and a credit
' general-ledger account, with an identity key and create/change dates. Each foreign key is kept
' twice: as a scalar column and as an EntityRef to the parent object. The association setters keep
' both in step and keep the parents' child collections in step. Once a reference has been loaded
' or assigned, the scalar key setters refuse direct changes. Every setter raises PropertyChanging
' before it writes and PropertyChanged after, so a change tracker can record the old values before
' the change.
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

Namespace WindowsApplication_1099
    <Global.System.Data.Linq.Mapping.TableAttribute()>  _
    Public Class PR_ResAccountInfo
        Implements INotifyPropertyChanging, INotifyPropertyChanged

        Public Event PropertyChanging(ByVal sender As Object, ByVal e As PropertyChangingEventArgs) Implements INotifyPropertyChanging.PropertyChanging
        Public Event PropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged
        ''' <summary>
        ''' One shared instance with an empty property name serves every changing notification on
        ''' every row, so PropertyChanging listeners are never told which property is about to
        ''' change.
        ''' </summary>
        Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

        ''' <summary>
        ''' Key of the debit account. It is paired with _DebitGL_ChartOfAccounts, and the
        ''' association setter writes it directly.
        ''' </summary>
        Private _Debit As Nullable(Of Long)

        ''' <summary>
        ''' Key of the credit account. It is paired with _GL_ChartOfAccounts, the reference without
        ''' the Debit prefix.
        ''' </summary>
        Private _Credit As Nullable(Of Long)

        Private _DepartmentID As Nullable(Of Long)

        ''' <summary>
        ''' Not nullable, so clearing PR_Descriptions stores 0 here rather than Nothing.
        ''' </summary>
        Private _CodeID As Long

        Private _Id As Long

        Private _CreateDate As Nullable(Of DateTime)

        Private _ChangeDate As Nullable(Of DateTime)

        ''' <summary>
        ''' Backs the credit association. Both this field and _DebitGL_ChartOfAccounts point at
        ''' GL_ChartOfAccounts rows, one per side of the entry.
        ''' </summary>
        Private _GL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)

        Private _DebitGL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)

        Private _Main_Departments As EntityRef(Of Main_Departments)

        Private _PR_Descriptions As EntityRef(Of PR_Descriptions)

        Public Sub New()
            MyBase.New
            ' A default EntityRef has no loaded or assigned value, so the scalar key setters stay
            ' usable until an association is read from the database or assigned.
            Me._GL_ChartOfAccounts = CType(Nothing,EntityRef(Of GL_ChartOfAccounts))
            Me._DebitGL_ChartOfAccounts = CType(Nothing,EntityRef(Of GL_ChartOfAccounts))
            Me._Main_Departments = CType(Nothing,EntityRef(Of Main_Departments))
            Me._PR_Descriptions = CType(Nothing,EntityRef(Of PR_Descriptions))
        End Sub

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Debit", DbType:="BigInt")>  _
        Public Property Debit() As Nullable(Of Long)
            Get
                Return Me._Debit
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal, so writing the current value
                ' (for example 5 over 5) raises no events and skips the guard.
                If (Me._Debit.Equals(value) = false) Then
                    ' Once the debit account object is present, a direct key change would
                    ' contradict it, so the setter throws
                    ' ForeignKeyReferenceAlreadyHasValueException. Change DebitGL_ChartOfAccounts
                    ' instead.
                    If Me._DebitGL_ChartOfAccounts.HasLoadedOrAssignedValue Then
                        Throw New ForeignKeyReferenceAlreadyHasValueException
                    End If
                    Me.SendPropertyChanging
                    Me._Debit = value
                    Me.SendPropertyChanged("Debit")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Credit", DbType:="BigInt")>  _
        Public Property Credit() As Nullable(Of Long)
            Get
                Return Me._Credit
            End Get
            Set
                If (Me._Credit.Equals(value) = false) Then
                    ' The credit key is guarded by _GL_ChartOfAccounts, the credit-side reference.
                    If Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue Then
                        Throw New ForeignKeyReferenceAlreadyHasValueException
                    End If
                    Me.SendPropertyChanging
                    Me._Credit = value
                    Me.SendPropertyChanged("Credit")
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
                    ' The three identical checks reduce to one test: whether _Main_Departments has
                    ' a loaded or assigned value.
                    If ((Me._Main_Departments.HasLoadedOrAssignedValue OrElse Me._Main_Departments.HasLoadedOrAssignedValue)  _
                                OrElse Me._Main_Departments.HasLoadedOrAssignedValue) Then
                        Throw New ForeignKeyReferenceAlreadyHasValueException
                    End If
                    Me.SendPropertyChanging
                    Me._DepartmentID = value
                    Me.SendPropertyChanged("DepartmentID")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CodeID", DbType:="BigInt NOT NULL")>  _
        Public Property CodeID() As Long
            Get
                Return Me._CodeID
            End Get
            Set
                ' Plain Long comparison, because the column is NOT NULL.
                If ((Me._CodeID = value)  _
                            = false) Then
                    If (Me._PR_Descriptions.HasLoadedOrAssignedValue OrElse Me._PR_Descriptions.HasLoadedOrAssignedValue) Then
                        Throw New ForeignKeyReferenceAlreadyHasValueException
                    End If
                    Me.SendPropertyChanging
                    Me._CodeID = value
                    Me.SendPropertyChanged("CodeID")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The database generates the identity, and AutoSync.OnInsert copies it back after an
        ''' insert. No association guards it.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, Name:="id")>  _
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
        Public Property CreateDate() As Nullable(Of DateTime)
            Get
                Return Me._CreateDate
            End Get
            Set
                ' Audit timestamp with no foreign key, so only the equality check and the
                ' notifications apply.
                If (Me._CreateDate.Equals(value)  _
                            = false) Then
                    Me.SendPropertyChanging
                    Me._CreateDate = value
                    Me.SendPropertyChanged("CreateDate")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangeDate", DbType:="DateTime")>  _
        Public Property ChangeDate() As Nullable(Of DateTime)
            Get
                Return Me._ChangeDate
            End Get
            Set
                If (Me._ChangeDate.Equals(value)  _
                            = false) Then
                    Me.SendPropertyChanging
                    Me._ChangeDate = value
                    Me.SendPropertyChanged("ChangeDate")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CreditAccountID", Storage:="_GL_ChartOfAccounts", ThisKey:="Credit", OtherKey:="Id", IsForeignKey:=true)>  _
        Public Property GL_ChartOfAccounts() As GL_ChartOfAccounts
            Get
                Return Me._GL_ChartOfAccounts.Entity
            End Get
            Set
                Dim previousValue As GL_ChartOfAccounts = Me._GL_ChartOfAccounts.Entity
                ' The body also runs when the reference was never loaded or assigned, even if the
                ' value is unchanged. Assigning Nothing to a fresh row whose Credit is 7 therefore
                ' still marks the reference assigned and resets _Credit to Nothing.
                If ((Object.Equals(previousValue, value) = false)  _
                            OrElse (Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue = false)) Then
                    Me.SendPropertyChanging
                    If (Not (previousValue) Is Nothing) Then
                        ' The reference is cleared before the row is removed from the old
                        ' account's collection, so it no longer points at that account during the
                        ' removal.
                        Me._GL_ChartOfAccounts.Entity = Nothing
                        previousValue.PR_ResAccountInfo.Remove(Me)
                    End If
                    Me._GL_ChartOfAccounts.Entity = value
                    If (Not (value) Is Nothing) Then
                        ' The row joins the new account's PR_ResAccountInfo collection, the
                        ' credit-side child list.
                        value.PR_ResAccountInfo.Add(Me)
                        ' Writes the field rather than the Credit property, because the reference
                        ' now has an assigned value and the property setter would throw.
                        Me._Credit = value.Id
                    Else
                        Me._Credit = CType(Nothing,Nullable(Of Long))
                    End If
                    ' Listeners are notified under the association's name only, not under
                    ' "Credit", although _Credit has just changed.
                    Me.SendPropertyChanged("GL_ChartOfAccounts")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DebitAccountID", Storage:="_DebitGL_ChartOfAccounts", ThisKey:="Debit", OtherKey:="Id", IsForeignKey:=true)>  _
        Public Property DebitGL_ChartOfAccounts() As GL_ChartOfAccounts
            Get
                Return Me._DebitGL_ChartOfAccounts.Entity
            End Get
            Set
                Dim previousValue As GL_ChartOfAccounts = Me._DebitGL_ChartOfAccounts.Entity
                If ((Object.Equals(previousValue, value) = false)  _
                            OrElse (Me._DebitGL_ChartOfAccounts.HasLoadedOrAssignedValue = false)) Then
                    Me.SendPropertyChanging
                    If (Not (previousValue) Is Nothing) Then
                        Me._DebitGL_ChartOfAccounts.Entity = Nothing
                        ' The debit side uses the parent's DebitAccountID collection rather than
                        ' PR_ResAccountInfo. An account used as both debit and credit therefore
                        ' lists this row in two collections.
                        previousValue.DebitAccountID.Remove(Me)
                    End If
                    Me._DebitGL_ChartOfAccounts.Entity = value
                    If (Not (value) Is Nothing) Then
                        value.DebitAccountID.Add(Me)
                        ' Copies the new account's Id into _Debit directly, bypassing the Debit
                        ' setter and its guard.
                        Me._Debit = value.Id
                    Else
                        Me._Debit = CType(Nothing,Nullable(Of Long))
                    End If
                    Me.SendPropertyChanged("DebitGL_ChartOfAccounts")
                End If
            End Set
        End Property

        ''' <summary>
        ''' ThisKey and OtherKey repeat the same column pair three times, and the setter mirrors
        ''' this with repeated writes of one field.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DeptID", Storage:="_Main_Departments", ThisKey:="DepartmentID,DepartmentID,DepartmentID", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
        Public Property Main_Departments() As Main_Departments
            Get
                Return Me._Main_Departments.Entity
            End Get
            Set
                Dim previousValue As Main_Departments = Me._Main_Departments.Entity
                If ((Object.Equals(previousValue, value) = false)  _
                            OrElse (Me._Main_Departments.HasLoadedOrAssignedValue = false)) Then
                    Me.SendPropertyChanging
                    If (Not (previousValue) Is Nothing) Then
                        Me._Main_Departments.Entity = Nothing
                        ' Moves the row out of the old department's PR_ResAccountInfo collection
                        ' before the new department is stored.
                        previousValue.PR_ResAccountInfo.Remove(Me)
                    End If
                    Me._Main_Departments.Entity = value
                    If (Not (value) Is Nothing) Then
                        value.PR_ResAccountInfo.Add(Me)
                        ' The three writes store the same value, so _DepartmentID ends up holding
                        ' value.Id once.
                        Me._DepartmentID = value.Id
                        Me._DepartmentID = value.Id
                        Me._DepartmentID = value.Id
                    Else
                        ' Clearing the department leaves DepartmentID as Nothing, which the
                        ' nullable column allows.
                        Me._DepartmentID = CType(Nothing,Nullable(Of Long))
                        Me._DepartmentID = CType(Nothing,Nullable(Of Long))
                        Me._DepartmentID = CType(Nothing,Nullable(Of Long))
                    End If
                    Me.SendPropertyChanged("Main_Departments")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="TypeID", Storage:="_PR_Descriptions", ThisKey:="CodeID,CodeID", OtherKey:="Id,Id", IsForeignKey:=true)>  _
        Public Property PR_Descriptions() As PR_Descriptions
            Get
                Return Me._PR_Descriptions.Entity
            End Get
            Set
                Dim previousValue As PR_Descriptions = Me._PR_Descriptions.Entity
                If ((Object.Equals(previousValue, value) = false)  _
                            OrElse (Me._PR_Descriptions.HasLoadedOrAssignedValue = false)) Then
                    Me.SendPropertyChanging
                    If (Not (previousValue) Is Nothing) Then
                        Me._PR_Descriptions.Entity = Nothing
                        ' Same move between parents as the other associations, here between
                        ' PR_Descriptions rows.
                        previousValue.PR_ResAccountInfo.Remove(Me)
                    End If
                    Me._PR_Descriptions.Entity = value
                    If (Not (value) Is Nothing) Then
                        value.PR_ResAccountInfo.Add(Me)
                        ' The repeated writes leave _CodeID equal to the description's Id.
                        Me._CodeID = value.Id
                        Me._CodeID = value.Id
                    Else
                        ' CodeID cannot hold Nothing, so a cleared description leaves 0 as the
                        ' key, which will only be valid if a parent with Id 0 exists.
                        Me._CodeID = 0
                        Me._CodeID = 0
                    End If
                    Me.SendPropertyChanged("PR_Descriptions")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Called before each field write, so subscribers see the row while it still has its old
        ''' value. Derived classes may override it.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanging()
            ' PropertyChangingEvent is the backing delegate field that Visual Basic generates for
            ' the event. It is Nothing when there are no subscribers.
            If ((Me.PropertyChangingEvent Is Nothing)  _
                        = false) Then
                RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
            End If
        End Sub

        ''' <summary>
        ''' Called after the field write with the public property or association name, for example
        ''' "Debit" or "Main_Departments".
        ''' </summary>
        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
            If ((Me.PropertyChangedEvent Is Nothing)  _
                        = false) Then
                ' A new argument object is built on each call because the property name differs,
                ' unlike the shared changing arguments.
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

End Namespace
