' Maps one row of the AR_SalesItems table for LINQ to SQL, with each column held in a private
' field behind a property that records changes. Every column setter compares the old and new
' values, raises PropertyChanging, stores the value and then raises PropertyChanged with the
' property name, so the change tracker is warned before the value moves. The GL_ChartOfAccounts
' association keeps the GLAccount key and that account's AR_SalesItems collection in step. The
' AR_InvoiceDetails set calls back into this item whenever a detail is added or removed. Once the
' account reference has been loaded or assigned, GLAccount can no longer be set directly and must
' change through GL_ChartOfAccounts.
Imports System.Data.Linq.Mapping
Imports System.ComponentModel
Imports System.Data.SqlServerCe
Imports C1.Win.C1FlexGrid
Imports System.Data.Linq
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports C1.C1Pdf
Namespace WindowsApplication_1099
    <Table(Name:="AR_SalesItems")>
    Public Class AR_SalesItems
        Implements INotifyPropertyChanging, INotifyPropertyChanged

        ''' <summary>
        ''' One shared instance with an empty property name serves every PropertyChanging event, so
        ''' no allocation happens per change, but listeners learn only that something is about to
        ''' change, not which property.
        ''' </summary>
        Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

        Private _SalesItemID As String

        Private _UnitPrice As Nullable(Of Decimal)

        Private _GLAccount As Nullable(Of Long)

        Private _Taxable As Nullable(Of Boolean)

        Private _Description As String

        Private _ExtraDescription As String

        Private _Id As Long

        Private _DepartmentID As Nullable(Of Long)

        Private _CreateDate As Nullable(Of Date)

        Private _ChangedDate As Nullable(Of Date)

        ''' <summary>
        ''' Holds the related account and reports through HasLoadedOrAssignedValue whether it has
        ''' been loaded or set; the GLAccount setter depends on that flag.
        ''' </summary>
        Private _GL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)

        Private _AR_InvoiceDetails As EntitySet(Of AR_InvoiceDetails)

        ''' <summary>
        ''' Both relation holders must exist before any setter runs, because the GLAccount,
        ''' GL_ChartOfAccounts and AR_InvoiceDetails members all use them without a Nothing check.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me._GL_ChartOfAccounts = New EntityRef(Of GL_ChartOfAccounts)
            ' The two callbacks passed here run whenever a detail is added to or removed from the
            ' set.
            Me._AR_InvoiceDetails = New EntitySet(Of AR_InvoiceDetails)(AddressOf Me.attach_AR_InvoiceDetails, AddressOf Me.detach_AR_InvoiceDetails)
        End Sub

        <Column(Storage:="_SalesItemID", DbType:="NVarChar(20) NOT NULL", CanBeNull:=False)>
        Public Property SalesItemID As String
            Get
                Return Me._SalesItemID
            End Get
            Set

                ' The shared String.Equals accepts Nothing on either side; writing the same text
                ' raises no events, so an unchanged row is not marked as modified.
                If Not String.Equals(Me._SalesItemID, value) Then
                    Me.SendPropertyChanging()
                    Me._SalesItemID = value
                    Me.SendPropertyChanged("SalesItemID")
                End If


            End Set
        End Property

        <Column(Storage:="_UnitPrice", DbType:="Decimal(18,2)")>
        Public Property UnitPrice As Nullable(Of Decimal)
            Get
                Return Me._UnitPrice
            End Get
            Set
                ' Nullable Equals treats two empty values as equal but an empty value and 0 as
                ' different, so changing a price from 0.00 to Nothing still raises both events.
                If (Me._UnitPrice.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._UnitPrice = value
                    Me.SendPropertyChanged("UnitPrice")
                End If

            End Set
        End Property

        <Column(Storage:="_GLAccount", DbType:="BigInt")>
        Public Property GLAccount As Nullable(Of Long)
            Get
                Return Me._GLAccount
            End Get
            Set

                If Not Me._GLAccount.Equals(value) Then

                    ' Once the account object is loaded or assigned, a differing key would
                    ' contradict it, so the setter throws instead. Writing the same key skips this
                    ' check entirely.
                    If Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue Then

                        Throw New ForeignKeyReferenceAlreadyHasValueException()

                    End If

                    Me.SendPropertyChanging()
                    Me._GLAccount = value
                    Me.SendPropertyChanged("GLAccount")
                End If


            End Set
        End Property

        <Column(Storage:="_Taxable", DbType:="Bit")>
        Public Property Taxable As Nullable(Of Boolean)
            Get
                Return Me._Taxable
            End Get
            Set

                If Not Me._Taxable.Equals(value) Then
                    Me.SendPropertyChanging()
                    Me._Taxable = value
                    Me.SendPropertyChanged("Taxable")
                End If
            End Set
        End Property

        <Column(Storage:="_Description", DbType:="NVarChar(50)")>
        Public Property Description As String
            Get
                Return Me._Description
            End Get
            Set

                If Not String.Equals(Me._Description, value) Then
                    Me.SendPropertyChanging()
                    Me._Description = value
                    Me.SendPropertyChanged("Description")
                End If
            End Set
        End Property

        <Column(Storage:="_ExtraDescription", DbType:="NVarChar(255)")>
        Public Property ExtraDescription As String
            Get
                Return Me._ExtraDescription
            End Get
            Set

                If Not String.Equals(Me._ExtraDescription, value) Then
                    Me.SendPropertyChanging()
                    Me._ExtraDescription = value
                    Me.SendPropertyChanged("ExtraDescription")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The database generates this identity value, and AutoSync.OnInsert copies it back after
        ''' insert; until then it holds 0.
        ''' </summary>
        <Column(Storage:="_Id", Name:="id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
        Public Property Id As Long
            Get
                Return Me._Id
            End Get
            Set

                If (Me._Id = value) = False Then
                    Me.SendPropertyChanging()
                    Me._Id = value
                    Me.SendPropertyChanged("Id")
                End If

            End Set
        End Property
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DepartmentID", DbType:="BigInt")> _
        Public Property DepartmentID() As System.Nullable(Of Long)
            Get
                Return Me._DepartmentID
            End Get
            Set(value As System.Nullable(Of Long))
                If (Me._DepartmentID.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._DepartmentID = value
                    Me.SendPropertyChanged("DepartmentID")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>
        Public Property CreateDate() As Nullable(Of Date)
            Get
                Return Me._CreateDate
            End Get
            Set(value As Nullable(Of Date))
                If (Me._CreateDate.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._CreateDate = value
                    Me.SendPropertyChanged("CreateDate")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>
        Public Property ChangedDate() As Nullable(Of Date)
            Get
                Return Me._ChangedDate
            End Get
            Set(value As Nullable(Of Date))
                If (Me._ChangedDate.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._ChangedDate = value
                    Me.SendPropertyChanged("ChangedDate")
                End If
            End Set
        End Property

        <Association(Name:="AR_GLAccountID", Storage:="_GL_ChartOfAccounts", ThisKey:="GLAccount", OtherKey:="Id", IsForeignKey:=True)>
        Public Property GL_ChartOfAccounts As GL_ChartOfAccounts
            Get
                Return Me._GL_ChartOfAccounts.Entity
            End Get
            Set

                Dim previousValue As GL_ChartOfAccounts = Me._GL_ChartOfAccounts.Entity

                ' The second test lets the first assignment through even when the new value equals
                ' the current one (for example Nothing on a fresh item), so the reference still
                ' counts as assigned.
                If ((Object.Equals(previousValue, value) = False) _
                        OrElse (Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue = False)) Then

                    Me.SendPropertyChanging()

                    ' The item is taken out of the previous account's AR_SalesItems collection, so
                    ' that account no longer lists it.
                    If (previousValue IsNot Nothing) Then

                        Me._GL_ChartOfAccounts.Entity = Nothing

                        previousValue.AR_SalesItems.Remove(Me)

                    End If

                    Me._GL_ChartOfAccounts.Entity = value

                    If (value IsNot Nothing) Then

                        value.AR_SalesItems.Add(Me)

                        ' Writing the field directly bypasses the GLAccount setter, which would
                        ' throw now that the reference holds an assigned value. Assigning an
                        ' account whose Id is 42 makes GLAccount 42, while assigning Nothing
                        ' empties the key.
                        Me._GLAccount = value.Id

                    Else

                        Me._GLAccount = New Nullable(Of Long)()

                    End If

                    Me.SendPropertyChanged("GL_ChartOfAccounts")

                End If

            End Set
        End Property

        ''' <summary>
        ''' Details link on this row's numeric Id, not on the string SalesItemID property, even
        ''' though the detail's key is named SalesItemID.
        ''' </summary>
        <Association(Name:="idSalesItem", Storage:="_AR_InvoiceDetails", ThisKey:="Id", OtherKey:="SalesItemID", DeleteRule:="NO ACTION")>
        Public Property AR_InvoiceDetails As EntitySet(Of AR_InvoiceDetails)
            Get
                Return Me._AR_InvoiceDetails
            End Get
            Set
                ' Assign replaces the contents of the existing set rather than swapping in a new
                ' object, so the attach and detach callbacks given in the constructor keep firing.
                Me._AR_InvoiceDetails.Assign(value)
            End Set
        End Property

        Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' PropertyChanging is raised only when a handler is attached, always with the shared
        ''' empty-name arguments.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanging()

            If (Me.PropertyChangingEvent IsNot Nothing) Then
                RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
            End If

        End Sub

        ''' <summary>
        ''' A new PropertyChangedEventArgs carries the property name, so a bound view can refresh
        ''' just the field that changed.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanged(propertyName As [String])
            If (Me.PropertyChangedEvent IsNot Nothing) Then
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
            End If

        End Sub

#Region "Attachment handlers"

        ''' <summary>
        ''' This runs when a detail joins the set. The item first signals that it is changing, then
        ''' points the detail's AR_SalesItems property back at itself, so both sides of the link
        ''' agree.
        ''' </summary>
        Private Sub attach_AR_InvoiceDetails(ByVal entity As AR_InvoiceDetails)
            Me.SendPropertyChanging()
            entity.AR_SalesItems = Me
        End Sub

        ''' <summary>
        ''' This runs when a detail leaves the set. It clears the detail's AR_SalesItems reference,
        ''' again after signalling that the item is changing.
        ''' </summary>
        Private Sub detach_AR_InvoiceDetails(ByVal entity As AR_InvoiceDetails)
            Me.SendPropertyChanging()
            entity.AR_SalesItems = Nothing
        End Sub

#End Region

    End Class

End Namespace
