' Maps two database tables onto LINQ to SQL entity classes: ledger detail lines and general ledger
' master records. Both raise change notifications so that a DataContext can track edits. Every
' scalar setter follows the same order: compare with the stored value, raise PropertyChanging,
' write the backing field, then raise PropertyChanged; it does nothing when the value is
' unchanged. Association properties hold the parent entity in an EntityRef and, when reassigned,
' keep the reference, the parent's child collection and the foreign key field in step. LINQ to SQL
' reads and writes the fields named in Storage directly, so loading rows raises no events.
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Data.SqlClient
Imports C1.Win.C1Command
Imports C1.Win.C1Input

Namespace WindowsApplication_1099

    <Table()>
    Partial Public Class GL_LedgerDetails
        Implements INotifyPropertyChanging, INotifyPropertyChanged

        ''' <summary>
        ''' One shared args instance serves every PropertyChanging event of every detail row, so
        ''' these notifications allocate nothing; it carries an empty name rather than the name of
        ''' the property being changed.
        ''' </summary>
        Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

        Private _Amount As Nullable(Of Decimal)

        Private _Credit As Nullable(Of Boolean)

        Private _Cleared As Nullable(Of Boolean)

        Private _Id As Long

        Private _IdDepartment As Nullable(Of Long)

        Private _IdAccount As Nullable(Of Long)

        Private _IdLedger As Nullable(Of Long)

        Private _PostID As Nullable(Of Long)

        ''' <summary>
        ''' Holds the owning ledger; the GL_Ledger setter keeps the IdLedger foreign key in step
        ''' with it.
        ''' </summary>
        Private _GL_Ledger As EntityRef(Of GL_Ledger)

        Public Sub New()
            MyBase.New()
            ' Starts from the default EntityRef, which has no entity loaded or assigned; the
            ' association setter tests that state.
            Me._GL_Ledger = CType(Nothing, EntityRef(Of GL_Ledger))
        End Sub

        <Column(Storage:="_Amount", DbType:="Decimal(18,2)")>
        Public Property Amount() As Nullable(Of Decimal)
            Get
                Return Me._Amount
            End Get
            Set(ByVal value As Nullable(Of Decimal))
                ' Nullable Equals treats two empty values as equal, so assigning Nothing over
                ' Nothing raises no events; going from Nothing to 10.00 raises both events, while
                ' 10.00 to 10.00 raises none.
                If (Me._Amount.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Amount = value
                    ' Changed is raised only after the field is written, so listeners read the new
                    ' value; the name passed is empty rather than "Amount", and every setter in
                    ' this file does the same.
                    Me.SendPropertyChanged("")
                End If
            End Set
        End Property

        <Column(Storage:="_Credit", DbType:="Bit")>
        Public Property Credit() As Nullable(Of Boolean)
            Get
                Return Me._Credit
            End Get
            Set(ByVal value As Nullable(Of Boolean))
                If (Me._Credit.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Credit = value
                    Me.SendPropertyChanged("")
                End If
            End Set
        End Property

        <Column(Storage:="_Cleared", DbType:="Bit")>
        Public Property Cleared() As Nullable(Of Boolean)
            Get
                Return Me._Cleared
            End Get
            Set(ByVal value As Nullable(Of Boolean))
                If (Me._Cleared.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Cleared = value
                    Me.SendPropertyChanged("")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The database assigns this key; with AutoSync OnInsert, LINQ to SQL copies the generated
        ''' value back into _Id after the row is inserted, so a new detail reads 0 until then.
        ''' </summary>
        <Column(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
        Public Property Id() As Long
            Get
                Return Me._Id
            End Get
            Set(ByVal value As Long)
                ' Long is not nullable, so a plain equality test is enough here, unlike the
                ' Nullable fields.
                If ((Me._Id = value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Id = value
                    Me.SendPropertyChanged("")
                End If
            End Set
        End Property

        <Column(Name:="idDepartment", Storage:="_IdDepartment", DbType:="BigInt")>
        Public Property IdDepartment() As Nullable(Of Long)
            Get
                Return Me._IdDepartment
            End Get
            Set(ByVal value As Nullable(Of Long))
                If (Me._IdDepartment.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._IdDepartment = value
                    Me.SendPropertyChanged("")
                End If
            End Set
        End Property

        <Column(Name:="idAccount", Storage:="_IdAccount", DbType:="BigInt")>
        Public Property IdAccount() As Nullable(Of Long)
            Get
                Return Me._IdAccount
            End Get
            Set(ByVal value As Nullable(Of Long))
                If (Me._IdAccount.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._IdAccount = value
                    Me.SendPropertyChanged("")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The GL_Ledger setter writes the backing field directly instead of going through this
        ''' property, so setting the association raises only that setter's single pair of events.
        ''' </summary>
        <Column(Name:="idLedger", Storage:="_IdLedger", DbType:="BigInt")>
        Public Property IdLedger() As Nullable(Of Long)
            Get
                Return Me._IdLedger
            End Get
            Set(ByVal value As Nullable(Of Long))
                If (Me._IdLedger.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._IdLedger = value
                    Me.SendPropertyChanged("")
                End If
            End Set
        End Property

        <Column(Storage:="_PostID", DbType:="BigInt")>
        Public Property PostID() As Nullable(Of Long)
            Get
                Return Me._PostID
            End Get
            Set(ByVal value As Nullable(Of Long))
                If (Me._PostID.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._PostID = value
                    Me.SendPropertyChanged("")
                End If
            End Set
        End Property

        ''' <summary>
        ''' ThisKey IdLedger matches the ledger's Id; IsForeignKey marks this side as the child that
        ''' holds the key.
        ''' </summary>
        <Association(Name:="LedgerId", Storage:="_GL_Ledger", ThisKey:="IdLedger", OtherKey:="Id", IsForeignKey:=True)>
        Public Property GL_Ledger() As GL_Ledger
            Get
                Return Me._GL_Ledger.Entity
            End Get
            Set(ByVal value As GL_Ledger)
                Dim previousValue As GL_Ledger = Me._GL_Ledger.Entity
                ' The second test lets the first assignment through even when the value matches,
                ' so that an EntityRef that has never been loaded or assigned becomes assigned.
                If ((Object.Equals(previousValue, value) = False) OrElse (Me._GL_Ledger.HasLoadedOrAssignedValue = False)) Then
                    Me.SendPropertyChanging()
                    ' Detaches from the old ledger on both sides first: it clears the reference,
                    ' then removes this row from that ledger's collection of details.
                    If ((previousValue Is Nothing) = False) Then
                        Me._GL_Ledger.Entity = Nothing
                        previousValue.GL_LedgerDetails.Remove(Me)
                    End If
                    Me._GL_Ledger.Entity = value
                    ' Attaching adds this row to the new ledger's collection and copies that
                    ' ledger's key; a ledger with Id 42 leaves _IdLedger = 42, and setting Nothing
                    ' leaves an empty Nullable.
                    If ((value Is Nothing) = False) Then
                        value.GL_LedgerDetails.Add(Me)
                        Me._IdLedger = New Nullable(Of Long)(value.Id)
                    Else
                        Me._IdLedger = New Nullable(Of Long)()
                    End If
                    Me.SendPropertyChanged("")
                End If
            End Set
        End Property

        Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Overridable so that a derived class can add work around each notification; each setter
        ''' calls this before changing any field.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanging()
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End Sub

        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <Table()>
    Partial Public Class GL_Master
        Implements INotifyPropertyChanging, INotifyPropertyChanged

        ''' <summary>
        ''' One shared args instance is reused by every PropertyChanging event that any master
        ''' record raises.
        ''' </summary>
        Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

        Private _Id As Long

        Private _IdDepartment As Nullable(Of Long)

        Private _BeginningYear As Nullable(Of Integer)

        Private _OpeningBalance As Nullable(Of Decimal)

        Private _IdChartOfAccounts As Nullable(Of Long)

        ''' <summary>
        ''' Parent references for the chart of accounts and the department; their setters keep
        ''' IdChartOfAccounts and IdDepartment in step.
        ''' </summary>
        Private _GL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)

        Private _Main_Departments As EntityRef(Of Main_Departments)

        Public Sub New()
            MyBase.New()
            Me._GL_ChartOfAccounts = CType(Nothing, EntityRef(Of GL_ChartOfAccounts))
            ' Both references start empty and unassigned, which the association setters check
            ' through HasLoadedOrAssignedValue.
            Me._Main_Departments = CType(Nothing, EntityRef(Of Main_Departments))
        End Sub

        ''' <summary>
        ''' A database-generated key filled in after insert, with the same mapping as the detail
        ''' row's Id.
        ''' </summary>
        <Column(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
        Public Property Id() As Long
            Get
                Return Me._Id
            End Get
            Set(ByVal value As Long)
                If ((Me._Id = value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Id = value
                    Me.SendPropertyChanged("")
                End If
            End Set
        End Property

        <Column(Name:="idDepartment", Storage:="_IdDepartment", DbType:="BigInt")>
        Public Property IdDepartment() As Nullable(Of Long)
            Get
                Return Me._IdDepartment
            End Get
            Set(ByVal value As Nullable(Of Long))
                If (Me._IdDepartment.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._IdDepartment = value
                    Me.SendPropertyChanged("")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Stored as a nullable Int column; an empty value writes NULL.
        ''' </summary>
        <Column(Storage:="_BeginningYear", DbType:="Int")>
        Public Property BeginningYear() As Nullable(Of Integer)
            Get
                Return Me._BeginningYear
            End Get
            Set(ByVal value As Nullable(Of Integer))
                If (Me._BeginningYear.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._BeginningYear = value
                    Me.SendPropertyChanged("")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Maps to a Decimal(18,2) column; Nothing maps to NULL.
        ''' </summary>
        <Column(Storage:="_OpeningBalance", DbType:="Decimal(18,2)")>
        Public Property OpeningBalance() As Nullable(Of Decimal)
            Get
                Return Me._OpeningBalance
            End Get
            Set(ByVal value As Nullable(Of Decimal))
                If (Me._OpeningBalance.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._OpeningBalance = value
                    Me.SendPropertyChanged("")
                End If
            End Set
        End Property

        <Column(Name:="idChartOfAccounts", Storage:="_IdChartOfAccounts", DbType:="BigInt")>
        Public Property IdChartOfAccounts() As Nullable(Of Long)
            Get
                Return Me._IdChartOfAccounts
            End Get
            Set(ByVal value As Nullable(Of Long))
                If (Me._IdChartOfAccounts.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._IdChartOfAccounts = value
                    Me.SendPropertyChanged("")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Each listed key pair joins IdChartOfAccounts to the chart's Id; IsForeignKey marks this
        ''' record as the side that holds the key.
        ''' </summary>
        <Association(Name:="ChartOfAccountsId", Storage:="_GL_ChartOfAccounts", ThisKey:="IdChartOfAccounts,IdChartOfAccounts,IdChartOfAccounts", OtherKey:="Id,Id,Id", IsForeignKey:=True)>
        Public Property GL_ChartOfAccounts() As GL_ChartOfAccounts
            Get
                Return Me._GL_ChartOfAccounts.Entity
            End Get
            Set(ByVal value As GL_ChartOfAccounts)
                Dim previousValue As GL_ChartOfAccounts = Me._GL_ChartOfAccounts.Entity
                ' The same guard as the detail row's ledger setter: proceed on a real change, or
                ' when the reference has never been loaded or assigned.
                If ((Object.Equals(previousValue, value) = False) OrElse (Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue = False)) Then
                    Me.SendPropertyChanging()
                    If ((previousValue Is Nothing) = False) Then
                        Me._GL_ChartOfAccounts.Entity = Nothing
                        ' Removes this record from the old chart's GL_Master collection before it
                        ' is added to the new chart's collection below.
                        previousValue.GL_Master.Remove(Me)
                    End If
                    Me._GL_ChartOfAccounts.Entity = value
                    If ((value Is Nothing) = False) Then
                        value.GL_Master.Add(Me)
                        ' Copies the key from the chart, so a chart with Id 7 gives
                        ' IdChartOfAccounts = 7; writing the field rather than the property raises
                        ' no extra events.
                        Me._IdChartOfAccounts = New Nullable(Of Long)(value.Id)
                        Me._IdChartOfAccounts = New Nullable(Of Long)(value.Id)
                        Me._IdChartOfAccounts = New Nullable(Of Long)(value.Id)
                    Else
                        ' Clearing the chart leaves the foreign key empty, which is stored as
                        ' NULL.
                        Me._IdChartOfAccounts = New Nullable(Of Long)()
                        Me._IdChartOfAccounts = New Nullable(Of Long)()
                        Me._IdChartOfAccounts = New Nullable(Of Long)()
                    End If
                    Me.SendPropertyChanged("")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Joins IdDepartment to the department's Id; the setter follows the same steps as the
        ''' chart association.
        ''' </summary>
        <Association(Name:="DepartmentID", Storage:="_Main_Departments", ThisKey:="IdDepartment,IdDepartment,IdDepartment,IdDepartment,IdDepartment", OtherKey:="Id,Id,Id,Id,Id", IsForeignKey:=True)>
        Public Property Main_Departments() As Main_Departments
            Get
                Return Me._Main_Departments.Entity
            End Get
            Set(ByVal value As Main_Departments)
                Dim previousValue As Main_Departments = Me._Main_Departments.Entity
                If ((Object.Equals(previousValue, value) = False) OrElse (Me._Main_Departments.HasLoadedOrAssignedValue = False)) Then
                    Me.SendPropertyChanging()
                    If ((previousValue Is Nothing) = False) Then
                        Me._Main_Departments.Entity = Nothing
                        ' Removes this record from the old department's GL_Master collection, a
                        ' collection with the same name as the chart's.
                        previousValue.GL_Master.Remove(Me)
                    End If
                    Me._Main_Departments.Entity = value
                    If ((value Is Nothing) = False) Then
                        value.GL_Master.Add(Me)
                        ' Copies the department Id into the key, so Id 3 gives IdDepartment = 3;
                        ' the key is cleared to an empty Nullable when the department is set to
                        ' Nothing.
                        Me._IdDepartment = New Nullable(Of Long)(value.Id)
                        Me._IdDepartment = New Nullable(Of Long)(value.Id)
                        Me._IdDepartment = New Nullable(Of Long)(value.Id)
                        Me._IdDepartment = New Nullable(Of Long)(value.Id)
                        Me._IdDepartment = New Nullable(Of Long)(value.Id)
                    Else
                        Me._IdDepartment = New Nullable(Of Long)()
                        Me._IdDepartment = New Nullable(Of Long)()
                        Me._IdDepartment = New Nullable(Of Long)()
                        Me._IdDepartment = New Nullable(Of Long)()
                        Me._IdDepartment = New Nullable(Of Long)()
                    End If
                    ' One Changed event covers the reference, both collections and the key, all of
                    ' which are updated by this point.
                    Me.SendPropertyChanged("")
                End If
            End Set
        End Property

        Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Protected Overridable Sub SendPropertyChanging()
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End Sub

        ''' <summary>
        ''' Creates new args on each call because each carries the given name; callers in this file
        ''' pass an empty string.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
