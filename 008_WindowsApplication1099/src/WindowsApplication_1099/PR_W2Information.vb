' Maps one row of a database table to a LINQ to SQL entity made of nullable columns, a
' database-generated key, and a link to a single PR_EmployeeInfo through EmpID. Each column setter
' first compares the new value with the stored one. When they differ, it raises PropertyChanging,
' writes the backing field, then raises PropertyChanged with the property's name. When they are
' equal, it does nothing. These events let a DataContext snapshot original values before the first
' edit. EmpID and the PR_EmployeeInfo reference share one key field, and once the reference has
' been loaded or assigned, the key can only change through the reference.
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports System.Data.Linq.Mapping
Imports System.Data.Linq

Namespace WindowsApplication_1099

    ''' <summary>
    ''' TableAttribute has no Name here, so LINQ to SQL uses the class name as the table name. The
    ''' two notification interfaces are what a DataContext listens to for change tracking, so every
    ''' column write must go through the property setters rather than the fields.
    ''' </summary>
    <global.System.Data.Linq.Mapping.TableAttribute()>
    Public Class PR_W2Information
        Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' One shared instance serves every PropertyChanging event from every object of this class.
        ''' Its property name is empty, so a PropertyChanging listener learns only that something on
        ''' the sender is about to change, not which property; only PropertyChanged carries the
        ''' name.
        ''' </summary>
        Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

        ''' <summary>
        ''' Nothing in any of these Nullable fields is written to and read from the database as
        ''' NULL. A freshly constructed object therefore has every nullable column unset rather than
        ''' zero or False.
        ''' </summary>
        Private _Year As System.Nullable(Of Integer)

        ''' <summary>
        ''' Backing store for the foreign key. It is written either through the EmpID setter or
        ''' directly by the PR_EmployeeInfo setter, which bypasses the EmpID setter's check and
        ''' notifications.
        ''' </summary>
        Private _EmpID As System.Nullable(Of Long)

        ''' <summary>
        ''' Stays 0 on a new object until the row is inserted and the generated identity is copied
        ''' back (see the Id mapping).
        ''' </summary>
        Private _Id As Long

        Private _ChangedDate As System.Nullable(Of Date)

        Private _FieldVoid As System.Nullable(Of Boolean)

        ''' <summary>
        ''' Each decimal field backs a Decimal(18,2) column, so up to 16 digits can sit before the
        ''' point and two after it; 1234.5 comes back from the database as 1234.50.
        ''' </summary>
        Private _Field1 As System.Nullable(Of Decimal)

        Private _Field2 As System.Nullable(Of Decimal)

        Private _Field3 As System.Nullable(Of Decimal)

        Private _Field4 As System.Nullable(Of Decimal)

        Private _Field5 As System.Nullable(Of Decimal)

        Private _Field6 As System.Nullable(Of Decimal)

        Private _Field7 As System.Nullable(Of Decimal)

        Private _Field8 As System.Nullable(Of Decimal)

        Private _Field9 As System.Nullable(Of Decimal)

        Private _Field10 As System.Nullable(Of Decimal)

        Private _Field11 As System.Nullable(Of Decimal)

        Private _Field12_1 As System.Nullable(Of Decimal)

        Private _Field12_2 As System.Nullable(Of Decimal)

        Private _Field12_3 As System.Nullable(Of Decimal)

        Private _Field12_4 As System.Nullable(Of Decimal)

        ''' <summary>
        ''' Backs a Bit column through Nullable(Of Boolean), so the property has three states: True,
        ''' False and Nothing for NULL.
        ''' </summary>
        Private _Field13_1 As System.Nullable(Of Boolean)

        Private _Field13_2 As System.Nullable(Of Boolean)

        Private _Field13_3 As System.Nullable(Of Boolean)

        Private _Field14_1 As System.Nullable(Of Decimal)

        Private _Field14_2 As System.Nullable(Of Decimal)

        Private _Field14_3 As System.Nullable(Of Decimal)

        Private _Field14_4 As System.Nullable(Of Decimal)

        ''' <summary>
        ''' String fields start as Nothing, which maps to NULL. The setters do not check length
        ''' against the column's NVarChar size, so an over-long string is only caught when the
        ''' database receives it.
        ''' </summary>
        Private _Field15_1 As String

        Private _Field15_2 As String

        Private _Field16_1 As System.Nullable(Of Decimal)

        Private _Field16_2 As System.Nullable(Of Decimal)

        Private _Field17_1 As System.Nullable(Of Decimal)

        Private _Field17_2 As System.Nullable(Of Decimal)

        Private _Field18_1 As System.Nullable(Of Decimal)

        Private _Field18_2 As System.Nullable(Of Decimal)

        Private _Field19_1 As System.Nullable(Of Decimal)

        Private _Field19_2 As System.Nullable(Of Decimal)

        Private _Field20_1 As String

        Private _Field20_2 As String

        Private _CreateDate As System.Nullable(Of Date)

        Private _Field12_1Code As String

        Private _Field12_2Code As String

        Private _Field12_3Code As String

        Private _Field12_4Code As String

        Private _Field14_1Code As String

        Private _Field14_2Code As String

        Private _Field14_3Code As String

        Private _Field14_4Code As String

        ''' <summary>
        ''' Another three-state Bit column, with Nothing meaning NULL.
        ''' </summary>
        Private _AUXW2 As System.Nullable(Of Boolean)

        ''' <summary>
        ''' These two code fields start as Nothing after construction, but their columns are
        ''' declared NOT NULL. A new object must have both assigned before its row is inserted.
        ''' </summary>
        Private _Field14b_1Code As String

        Private _Field14b_2Code As String

        ''' <summary>
        ''' EntityRef is a structure that holds the related employee, either loaded on demand by the
        ''' DataContext or assigned by code. HasLoadedOrAssignedValue on it gates the EmpID setter.
        ''' </summary>
        Private _PR_EmployeeInfo As EntityRef(Of PR_EmployeeInfo)

        Public Sub New()
            MyBase.New()
            ' Resets the reference to an empty EntityRef with no entity and
            ' HasLoadedOrAssignedValue False. That is why EmpID can be set freely on a new object
            ' until PR_EmployeeInfo is read or assigned.
            Me._PR_EmployeeInfo = CType(Nothing, EntityRef(Of PR_EmployeeInfo))
        End Sub

        ''' <summary>
        ''' Int column; Nothing is stored as NULL.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Year", DbType:="Int")>
        Public Property Year() As System.Nullable(Of Integer)
            Get
                Return Me._Year
            End Get
            Set(ByVal value As System.Nullable(Of Integer))
                ' Nullable Equals treats two Nothing values as equal, so setting Nothing over
                ' Nothing raises no events. Nothing and 0 are unequal, so setting 0 over Nothing
                ' counts as a change.
                If (Me._Year.Equals(value) = False) Then
                    ' PropertyChanging must fire before the field is written so that a tracking
                    ' DataContext can copy the old value as the original. Raising it after the
                    ' write would record the new value as original and lose the change.
                    Me.SendPropertyChanging()
                    Me._Year = value
                    ' The name passed must match the property name exactly, because
                    ' PropertyChanged listeners such as data bindings use it to find the property
                    ' to refresh.
                    Me.SendPropertyChanged("Year")
                End If
            End Set
        End Property

        ''' <summary>
        ''' BigInt column holding the employee key; the association at the end of the class joins it
        ''' to PR_EmployeeInfo.Id.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmpID", DbType:="BigInt")>
        Public Property EmpID() As System.Nullable(Of Long)
            Get
                Return Me._EmpID
            End Get
            Set(ByVal value As System.Nullable(Of Long))
                ' The foreign-key check sits inside the inequality test, so assigning the current
                ' value again never throws, even when the reference is loaded.
                If (Me._EmpID.Equals(value) = False) Then
                    ' Once the reference has been read (which may load it) or assigned, even to
                    ' Nothing, changing the raw key is refused. This prevents EmpID and the loaded
                    ' employee from disagreeing; to move the row to another employee, assign
                    ' PR_EmployeeInfo instead.
                    If Me._PR_EmployeeInfo.HasLoadedOrAssignedValue Then
                        Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                    End If
                    Me.SendPropertyChanging()
                    ' Only the key field changes here; the EntityRef is untouched. Because this
                    ' path requires the reference not to have been loaded or assigned, a later
                    ' read of PR_EmployeeInfo resolves using the new key.
                    Me._EmpID = value
                    Me.SendPropertyChanged("EmpID")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Maps to the column named id, which the database fills as an identity. Because
        ''' IsDbGenerated is set, LINQ to SQL leaves the column out of the INSERT. AutoSync OnInsert
        ''' then writes the generated value back into _Id through Storage, bypassing this setter.
        ''' For example, a new object reads 0 here before SubmitChanges and the assigned identity
        ''' afterwards.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
        Public Property Id() As Long
            Get
                Return Me._Id
            End Get
            Set(ByVal value As Long)
                ' Id is a plain Long, so an ordinary equality test replaces the Nullable Equals
                ' used elsewhere; setting 0 over 0 raises nothing.
                If ((Me._Id = value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Id = value
                    Me.SendPropertyChanged("Id")
                End If
            End Set
        End Property

        ''' <summary>
        ''' DateTime column. Nothing in this class fills it automatically, and it is not marked
        ''' database-generated, so it stays NULL unless a caller assigns it.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>
        Public Property ChangedDate() As System.Nullable(Of Date)
            Get
                Return Me._ChangedDate
            End Get
            Set(ByVal value As System.Nullable(Of Date))
                ' Nullable(Of Date) equality compares the date values, so assigning an equal date
                ' again raises no events.
                If (Me._ChangedDate.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._ChangedDate = value
                    Me.SendPropertyChanged("ChangedDate")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Three-state Bit column; Nothing is stored as NULL, distinct from False.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FieldVoid", DbType:="Bit")>
        Public Property FieldVoid() As System.Nullable(Of Boolean)
            Get
                Return Me._FieldVoid
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me._FieldVoid.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._FieldVoid = value
                    Me.SendPropertyChanged("FieldVoid")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Decimal(18,2) column: the database keeps two decimal places, so a value set here with
        ''' more places may not round-trip exactly.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field1", DbType:="Decimal(18,2)")>
        Public Property Field1() As System.Nullable(Of Decimal)
            Get
                Return Me._Field1
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                ' Same compare, notify, write, notify sequence as the other columns. Decimal
                ' equality ignores trailing zeros, so setting 5.00 over 5 raises nothing.
                If (Me._Field1.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field1 = value
                    Me.SendPropertyChanged("Field1")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field2", DbType:="Decimal(18,2)")>
        Public Property Field2() As System.Nullable(Of Decimal)
            Get
                Return Me._Field2
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field2.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field2 = value
                    Me.SendPropertyChanged("Field2")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field3", DbType:="Decimal(18,2)")>
        Public Property Field3() As System.Nullable(Of Decimal)
            Get
                Return Me._Field3
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field3.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field3 = value
                    Me.SendPropertyChanged("Field3")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field4", DbType:="Decimal(18,2)")>
        Public Property Field4() As System.Nullable(Of Decimal)
            Get
                Return Me._Field4
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field4.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field4 = value
                    Me.SendPropertyChanged("Field4")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field5", DbType:="Decimal(18,2)")>
        Public Property Field5() As System.Nullable(Of Decimal)
            Get
                Return Me._Field5
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field5.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field5 = value
                    Me.SendPropertyChanged("Field5")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field6", DbType:="Decimal(18,2)")>
        Public Property Field6() As System.Nullable(Of Decimal)
            Get
                Return Me._Field6
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field6.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field6 = value
                    Me.SendPropertyChanged("Field6")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field7", DbType:="Decimal(18,2)")>
        Public Property Field7() As System.Nullable(Of Decimal)
            Get
                Return Me._Field7
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field7.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field7 = value
                    Me.SendPropertyChanged("Field7")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field8", DbType:="Decimal(18,2)")>
        Public Property Field8() As System.Nullable(Of Decimal)
            Get
                Return Me._Field8
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field8.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field8 = value
                    Me.SendPropertyChanged("Field8")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field9", DbType:="Decimal(18,2)")>
        Public Property Field9() As System.Nullable(Of Decimal)
            Get
                Return Me._Field9
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field9.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field9 = value
                    Me.SendPropertyChanged("Field9")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field10", DbType:="Decimal(18,2)")>
        Public Property Field10() As System.Nullable(Of Decimal)
            Get
                Return Me._Field10
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field10.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field10 = value
                    Me.SendPropertyChanged("Field10")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field11", DbType:="Decimal(18,2)")>
        Public Property Field11() As System.Nullable(Of Decimal)
            Get
                Return Me._Field11
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field11.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field11 = value
                    Me.SendPropertyChanged("Field11")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Numeric column stored as Decimal(18,2); this class does not link it in code to the
        ''' similarly named Field12_1Code string column.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field12_1", DbType:="Decimal(18,2)")>
        Public Property Field12_1() As System.Nullable(Of Decimal)
            Get
                Return Me._Field12_1
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field12_1.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field12_1 = value
                    Me.SendPropertyChanged("Field12_1")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field12_2", DbType:="Decimal(18,2)")>
        Public Property Field12_2() As System.Nullable(Of Decimal)
            Get
                Return Me._Field12_2
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field12_2.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field12_2 = value
                    Me.SendPropertyChanged("Field12_2")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field12_3", DbType:="Decimal(18,2)")>
        Public Property Field12_3() As System.Nullable(Of Decimal)
            Get
                Return Me._Field12_3
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field12_3.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field12_3 = value
                    Me.SendPropertyChanged("Field12_3")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field12_4", DbType:="Decimal(18,2)")>
        Public Property Field12_4() As System.Nullable(Of Decimal)
            Get
                Return Me._Field12_4
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field12_4.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field12_4 = value
                    Me.SendPropertyChanged("Field12_4")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Bit column in a group of three; each member is independent, and nothing here requires
        ''' any combination of values among them.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field13_1", DbType:="Bit")>
        Public Property Field13_1() As System.Nullable(Of Boolean)
            Get
                Return Me._Field13_1
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me._Field13_1.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field13_1 = value
                    Me.SendPropertyChanged("Field13_1")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field13_2", DbType:="Bit")>
        Public Property Field13_2() As System.Nullable(Of Boolean)
            Get
                Return Me._Field13_2
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me._Field13_2.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field13_2 = value
                    Me.SendPropertyChanged("Field13_2")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field13_3", DbType:="Bit")>
        Public Property Field13_3() As System.Nullable(Of Boolean)
            Get
                Return Me._Field13_3
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me._Field13_3.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field13_3 = value
                    Me.SendPropertyChanged("Field13_3")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Decimal(18,2) column, nullable like the other numeric columns; nothing in this class
        ''' computes it from other fields.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14_1", DbType:="Decimal(18,2)")>
        Public Property Field14_1() As System.Nullable(Of Decimal)
            Get
                Return Me._Field14_1
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field14_1.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field14_1 = value
                    Me.SendPropertyChanged("Field14_1")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14_2", DbType:="Decimal(18,2)")>
        Public Property Field14_2() As System.Nullable(Of Decimal)
            Get
                Return Me._Field14_2
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field14_2.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field14_2 = value
                    Me.SendPropertyChanged("Field14_2")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14_3", DbType:="Decimal(18,2)")>
        Public Property Field14_3() As System.Nullable(Of Decimal)
            Get
                Return Me._Field14_3
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field14_3.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field14_3 = value
                    Me.SendPropertyChanged("Field14_3")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14_4", DbType:="Decimal(18,2)")>
        Public Property Field14_4() As System.Nullable(Of Decimal)
            Get
                Return Me._Field14_4
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field14_4.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field14_4 = value
                    Me.SendPropertyChanged("Field14_4")
                End If
            End Set
        End Property

        ''' <summary>
        ''' NVarChar(2) column, so the database holds at most two characters.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field15_1", DbType:="NVarChar(2)")>
        Public Property Field15_1() As String
            Get
                Return Me._Field15_1
            End Get
            Set(ByVal value As String)
                ' The shared String.Equals accepts Nothing on either side and compares ordinally.
                ' Nothing and an empty string count as different, as do "ab" and "AB", so either
                ' assignment raises both events.
                If (String.Equals(Me._Field15_1, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field15_1 = value
                    Me.SendPropertyChanged("Field15_1")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field15_2", DbType:="NVarChar(2)")>
        Public Property Field15_2() As String
            Get
                Return Me._Field15_2
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._Field15_2, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field15_2 = value
                    Me.SendPropertyChanged("Field15_2")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field16_1", DbType:="Decimal(18,2)")>
        Public Property Field16_1() As System.Nullable(Of Decimal)
            Get
                Return Me._Field16_1
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field16_1.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field16_1 = value
                    Me.SendPropertyChanged("Field16_1")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field16_2", DbType:="Decimal(18,2)")>
        Public Property Field16_2() As System.Nullable(Of Decimal)
            Get
                Return Me._Field16_2
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field16_2.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field16_2 = value
                    Me.SendPropertyChanged("Field16_2")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field17_1", DbType:="Decimal(18,2)")>
        Public Property Field17_1() As System.Nullable(Of Decimal)
            Get
                Return Me._Field17_1
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field17_1.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field17_1 = value
                    Me.SendPropertyChanged("Field17_1")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field17_2", DbType:="Decimal(18,2)")>
        Public Property Field17_2() As System.Nullable(Of Decimal)
            Get
                Return Me._Field17_2
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field17_2.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field17_2 = value
                    Me.SendPropertyChanged("Field17_2")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Decimal(18,2) column; Nothing is stored as NULL rather than 0.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field18_1", DbType:="Decimal(18,2)")>
        Public Property Field18_1() As System.Nullable(Of Decimal)
            Get
                Return Me._Field18_1
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field18_1.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field18_1 = value
                    Me.SendPropertyChanged("Field18_1")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field18_2", DbType:="Decimal(18,2)")>
        Public Property Field18_2() As System.Nullable(Of Decimal)
            Get
                Return Me._Field18_2
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field18_2.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field18_2 = value
                    Me.SendPropertyChanged("Field18_2")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field19_1", DbType:="Decimal(18,2)")>
        Public Property Field19_1() As System.Nullable(Of Decimal)
            Get
                Return Me._Field19_1
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field19_1.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field19_1 = value
                    Me.SendPropertyChanged("Field19_1")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field19_2", DbType:="Decimal(18,2)")>
        Public Property Field19_2() As System.Nullable(Of Decimal)
            Get
                Return Me._Field19_2
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Field19_2.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field19_2 = value
                    Me.SendPropertyChanged("Field19_2")
                End If
            End Set
        End Property

        ''' <summary>
        ''' NVarChar(20) column; the setter accepts any length, and the database enforces the limit
        ''' when the row is saved.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field20_1", DbType:="NVarChar(20)")>
        Public Property Field20_1() As String
            Get
                Return Me._Field20_1
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._Field20_1, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field20_1 = value
                    Me.SendPropertyChanged("Field20_1")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field20_2", DbType:="NVarChar(20)")>
        Public Property Field20_2() As String
            Get
                Return Me._Field20_2
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._Field20_2, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field20_2 = value
                    Me.SendPropertyChanged("Field20_2")
                End If
            End Set
        End Property

        ''' <summary>
        ''' DateTime column set only by callers, like ChangedDate; the class does not stamp it on
        ''' creation or insert.
        ''' </summary>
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

        ''' <summary>
        ''' NVarChar(2) column holding a short code; Nothing maps to NULL.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field12_1Code", DbType:="NVarChar(2)")>
        Public Property Field12_1Code() As String
            Get
                Return Me._Field12_1Code
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._Field12_1Code, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field12_1Code = value
                    Me.SendPropertyChanged("Field12_1Code")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field12_2Code", DbType:="NVarChar(2)")>
        Public Property Field12_2Code() As String
            Get
                Return Me._Field12_2Code
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._Field12_2Code, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field12_2Code = value
                    Me.SendPropertyChanged("Field12_2Code")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field12_3Code", DbType:="NVarChar(2)")>
        Public Property Field12_3Code() As String
            Get
                Return Me._Field12_3Code
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._Field12_3Code, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field12_3Code = value
                    Me.SendPropertyChanged("Field12_3Code")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field12_4Code", DbType:="NVarChar(2)")>
        Public Property Field12_4Code() As String
            Get
                Return Me._Field12_4Code
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._Field12_4Code, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field12_4Code = value
                    Me.SendPropertyChanged("Field12_4Code")
                End If
            End Set
        End Property

        ''' <summary>
        ''' NVarChar(12) column; a longer value passes this setter and is only checked when it
        ''' reaches the database.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14_1Code", DbType:="NVarChar(12)")>
        Public Property Field14_1Code() As String
            Get
                Return Me._Field14_1Code
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._Field14_1Code, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field14_1Code = value
                    Me.SendPropertyChanged("Field14_1Code")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14_2Code", DbType:="NVarChar(12)")>
        Public Property Field14_2Code() As String
            Get
                Return Me._Field14_2Code
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._Field14_2Code, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field14_2Code = value
                    Me.SendPropertyChanged("Field14_2Code")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14_3Code", DbType:="NVarChar(12)")>
        Public Property Field14_3Code() As String
            Get
                Return Me._Field14_3Code
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._Field14_3Code, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field14_3Code = value
                    Me.SendPropertyChanged("Field14_3Code")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14_4Code", DbType:="NVarChar(12)")>
        Public Property Field14_4Code() As String
            Get
                Return Me._Field14_4Code
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._Field14_4Code, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field14_4Code = value
                    Me.SendPropertyChanged("Field14_4Code")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Three-state Bit column; Nothing is stored as NULL.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AUXW2", DbType:="Bit")>
        Public Property AUXW2() As System.Nullable(Of Boolean)
            Get
                Return Me._AUXW2
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me._AUXW2.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._AUXW2 = value
                    Me.SendPropertyChanged("AUXW2")
                End If
            End Set
        End Property

        ''' <summary>
        ''' NOT NULL column with CanBeNull False: Nothing is not a valid stored value. The field
        ''' starts as Nothing, so assign it before inserting. The column holds at most five
        ''' characters.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14b_1Code", DbType:="NVarChar(5) NOT NULL", CanBeNull:=False)>
        Public Property Field14b_1Code() As String
            Get
                Return Me._Field14b_1Code
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._Field14b_1Code, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field14b_1Code = value
                    Me.SendPropertyChanged("Field14b_1Code")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same rules as Field14b_1Code: required, at most five characters, and Nothing on a fresh
        ''' object until assigned.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14b_2Code", DbType:="NVarChar(5) NOT NULL", CanBeNull:=False)>
        Public Property Field14b_2Code() As String
            Get
                Return Me._Field14b_2Code
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._Field14b_2Code, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Field14b_2Code = value
                    Me.SendPropertyChanged("Field14b_2Code")
                End If
            End Set
        End Property

        ''' <summary>
        ''' IsForeignKey marks this side as the one holding the key. ThisKey lists EmpID and
        ''' OtherKey lists Id, each four times, pairing this row's EmpID with the employee's Id.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmployeeID", Storage:="_PR_EmployeeInfo", ThisKey:="EmpID,EmpID,EmpID,EmpID", OtherKey:="Id,Id,Id,Id", IsForeignKey:=True)>
        Public Property PR_EmployeeInfo() As PR_EmployeeInfo
            Get
                ' Reading Entity lets LINQ to SQL load the employee on demand when the object came
                ' from a DataContext. After that, HasLoadedOrAssignedValue is True and the EmpID
                ' setter refuses changes.
                Return Me._PR_EmployeeInfo.Entity
            End Get
            Set(ByVal value As PR_EmployeeInfo)
                ' Reading the current entity here may itself trigger the deferred load before the
                ' comparison.
                Dim previousValue As PR_EmployeeInfo = Me._PR_EmployeeInfo.Entity
                ' Runs when the employee actually changes, or when the reference was never loaded
                ' or assigned. So assigning Nothing to an untouched reference still passes and
                ' marks it as assigned. When the reference is already assigned and the value is
                ' the same object, including Nothing over Nothing, the setter exits at once.
                If ((Object.Equals(previousValue, value) = False) OrElse (Me._PR_EmployeeInfo.HasLoadedOrAssignedValue = False)) Then
                    Me.SendPropertyChanging()
                    ' Detaches from the old employee first. Entity is cleared before calling
                    ' Remove, so any re-entry into this setter with Nothing during Remove finds
                    ' previous and new values both Nothing with the reference assigned, and the
                    ' guard above skips it.
                    If (Not (previousValue) Is Nothing) Then
                        Me._PR_EmployeeInfo.Entity = Nothing
                        previousValue.PR_W2Information.Remove(Me)
                    End If
                    ' Entity is set before Add, so a re-entry with the same employee during Add
                    ' also matches previousValue and returns without a second Add.
                    Me._PR_EmployeeInfo.Entity = value
                    If (Not (value) Is Nothing) Then
                        ' Registers this row in the new employee's PR_W2Information collection,
                        ' keeping both sides of the link consistent in memory.
                        value.PR_W2Information.Add(Me)
                        ' Copies the employee's key straight into the field, not through EmpID, so
                        ' no EmpID events fire and the foreign-key check is not hit. The key is
                        ' listed four times in the mapping and each listing gets one write of the
                        ' same value. For example, an employee whose Id is 42 leaves EmpID reading
                        ' 42.
                        Me._EmpID = CType(value.Id, Long)
                        Me._EmpID = CType(value.Id, Long)
                        Me._EmpID = CType(value.Id, Long)
                        Me._EmpID = CType(value.Id, Long)
                    Else
                        ' Clearing the reference also clears the key, so EmpID reads Nothing
                        ' afterwards; no EmpID change event is raised, only the PR_EmployeeInfo
                        ' one below.
                        Me._EmpID = CType(Nothing, System.Nullable(Of Long))
                        Me._EmpID = CType(Nothing, System.Nullable(Of Long))
                        Me._EmpID = CType(Nothing, System.Nullable(Of Long))
                        Me._EmpID = CType(Nothing, System.Nullable(Of Long))
                    End If
                    ' Only the association's name is reported; listeners watching EmpID are not
                    ' told that it changed through this path.
                    Me.SendPropertyChanged("PR_EmployeeInfo")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Its subscribers receive the shared empty-name arguments from SendPropertyChanging,
        ''' raised before each column or association write.
        ''' </summary>
        Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

        ''' <summary>
        ''' Carries the changed property's name, raised after the write completes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Overridable, so a subclass can add behavior before each change; it is called before
        ''' every field write that passes its setter's guard.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanging()
            ' PropertyChangingEvent is the backing delegate that Visual Basic creates for the
            ' event; it is Nothing while no handler is attached.
            If (Not (Me.PropertyChangingEvent) Is Nothing) Then
                ' Reuses the shared arguments, so raising this event allocates nothing per call.
                RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
            End If
        End Sub

        ''' <summary>
        ''' Called after each field write with the property's name; overriding it lets a subclass
        ''' react to completed changes.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
            ' Skipping when no handler is attached avoids building a new arguments object on every
            ' set.
            If (Not (Me.PropertyChangedEvent) Is Nothing) Then
                ' A fresh arguments object is built for each call, because each one carries a
                ' different property name.
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

End Namespace
