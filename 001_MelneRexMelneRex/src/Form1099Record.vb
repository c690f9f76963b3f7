' Maps one row of the Main_1099 table to an object for LINQ to SQL, with one property per column.
' Each property keeps its value in a private field. The mapping attributes name that field as
' storage, so rows loaded from the database fill the fields directly. When a caller sets a
' property to a different value, the setter raises PropertyChanging, stores the value, then raises
' PropertyChanged with the property's own name. That change-then-store-then-notify order lets a
' change tracker and data-bound controls follow edits. The Id column is generated by the database
' and copied back into the object after an insert.
Option Explicit On
Option Infer Off
Option Strict On

Imports System.ComponentModel
Imports System.Data.Linq.Mapping

''' <summary>
''' The table attribute alone makes this class a mapped entity. The class holds no reference to a
''' DataContext, so the same object can be created, filled and then attached or inserted by other
''' code.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="Main_1099")>  _
Public Class Form1099Record
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' A single shared instance, reused by every setter, so raising PropertyChanging allocates
    ''' nothing. Its property name is empty, so a PropertyChanging listener learns only that the
    ''' object is about to change, not which property.
    ''' </summary>
    Private Shared EmptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs
    
    ''' <summary>
    ''' Nullable to match the nullable Int column: Nothing is written as NULL and a NULL is read
    ''' back as Nothing.
    ''' </summary>
    Private _Year As System.Nullable(Of Integer)
    
    ''' <summary>
    ''' A plain Long, so a new instance holds 0 until assigned; the NOT NULL column never yields
    ''' Nothing here.
    ''' </summary>
    Private _VendorID As Long
    
    ''' <summary>
    ''' Starts as Nothing on a new instance, although the column is NOT NULL, so it needs a value
    ''' before the row is inserted. The setter does not check length against the NVarChar(10) size.
    ''' </summary>
    Private _Type1099 As String
    
    ''' <summary>
    ''' Same rule as the type field: starts as Nothing, needs a value before insert, and its length
    ''' is not checked against the column size of 5.
    ''' </summary>
    Private _BoxNumber As String
    
    ''' <summary>
    ''' Non-nullable flag backing a Bit NOT NULL column; False on a new instance.
    ''' </summary>
    Private _Void As Boolean
    
    ''' <summary>
    ''' Non-nullable flag like the one above, also False until set.
    ''' </summary>
    Private _Corrected As Boolean
    
    ''' <summary>
    ''' First of the numbered text fields. Each backs a nullable NVarChar(30) column named FieldN,
    ''' while its public property is named FormFieldN.
    ''' </summary>
    Private _Field1 As String
    
    Private _Field2 As String
    
    Private _Field3 As String
    
    Private _Field4 As String
    
    Private _Field5 As String
    
    Private _Field6 As String
    
    Private _Field7 As String
    
    Private _Field8 As String
    
    Private _Field9 As String
    
    Private _Field10 As String
    
    Private _Field11 As String
    
    Private _Field12 As String
    
    Private _Field13 As String
    
    Private _Field14 As String
    
    Private _Field15 As String
    
    Private _Field16 As String
    
    Private _Field17 As String
    
    Private _Field18 As String
    
    Private _Field19 As String
    
    Private _Field20 As String
    
    Private _Field21 As String
    
    Private _Field22 As String
    
    Private _Field23 As String
    
    Private _Field24 As String
    
    Private _Field25 As String
    
    Private _Field26 As String
    
    Private _Field27 As String
    
    Private _Field28 As String
    
    Private _Field29 As String
    
    Private _Field30 As String
    
    ''' <summary>
    ''' Holds the database-generated key; 0 on a new instance until an insert syncs the generated
    ''' value back.
    ''' </summary>
    Private _Id As Long
    
    ''' <summary>
    ''' Nullable so a NULL column can be told apart from an amount of zero; the Decimal(18,2) column
    ''' keeps two decimal places.
    ''' </summary>
    Private _TotalAmount As System.Nullable(Of Decimal)
    
    Private _FederalAmount As System.Nullable(Of Decimal)
    
    Private _VendorBoxAmount As System.Nullable(Of Decimal)
    
    ''' <summary>
    ''' Nothing in this class assigns either date field, so both stay Nothing until a caller or a
    ''' loaded row sets them.
    ''' </summary>
    Private _CreateDate As System.Nullable(Of Date)
    
    Private _ChangedDate As System.Nullable(Of Date)
    
    ''' <summary>
    ''' Nullable Boolean, so it has three states (Nothing, True, False) matching a nullable Bit
    ''' column.
    ''' </summary>
    Private _Payroll As System.Nullable(Of Boolean)
    
    ''' <summary>
    ''' Fields 31 to 36 are declared after the amount and date fields. Declaration order has no
    ''' effect on mapping, because each property's attribute names its column and storage field
    ''' explicitly.
    ''' </summary>
    Private _Field31 As String
    
    Private _Field32 As String
    
    Private _Field33 As String
    
    Private _Field34 As String
    
    Private _Field35 As String
    
    Private _Field36 As String
    
    ''' <summary>
    ''' Runs once, before the first use of the class, so the shared args are ready before any setter
    ''' can raise PropertyChanging.
    ''' </summary>
    Shared Sub New()
        EmptyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    End Sub
    
    ''' <summary>
    ''' A parameterless constructor is what LINQ to SQL calls to create an entity for each row it
    ''' reads. It leaves every field at its type default.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Storage names the private field, so LINQ to SQL writes loaded values straight into it. That
    ''' bypasses the setter, and materializing a row fires no change events.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Year", DbType:="Int")>  _
    Public Property Year() As System.Nullable(Of Integer)
        Get
            Return Me._Year
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            ' Nullable Equals treats two Nothings as equal and Nothing versus a value as unequal.
            ' Setting Nothing when the field is already Nothing does nothing, while moving from
            ' Nothing to 2020 raises both events.
            If (Me._Year.Equals(value) = False) Then
                ' Raised before the field changes, so a listener can still read the old value;
                ' raising it after the assignment would let a tracker see only the new one.
                Me.SendPropertyChanging()
                Me._Year = value
                ' Raised only after the new value is stored, so handlers that read the property
                ' get the updated value.
                Me.SendPropertyChanged("Year")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VendorID", DbType:="BigInt NOT NULL")>  _
    Public Property VendorID() As Long
        Get
            Return Me._VendorID
        End Get
        Set(ByVal value As Long)
            ' Compares the two Longs by value, so assigning the current ID again raises no events.
            If ((Me._VendorID = value) = False) Then
                Me.SendPropertyChanging()
                Me._VendorID = value
                Me.SendPropertyChanged("VendorID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Type1099", DbType:="NVarChar(10) NOT NULL", CanBeNull:=false)>  _
    Public Property Type1099() As String
        Get
            Return Me._Type1099
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals accepts Nothing on either side without throwing. It
            ' compares case-sensitively and ordinally, so "a" to "A" counts as a change, and
            ' Nothing to "" also counts as a change.
            If (String.Equals(Me._Type1099, value) = False) Then
                Me.SendPropertyChanging()
                Me._Type1099 = value
                Me.SendPropertyChanged("Type1099")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Same NOT NULL text pattern as Type1099, with a five-character column.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BoxNumber", DbType:="NVarChar(5) NOT NULL", CanBeNull:=false)>  _
    Public Property BoxNumber() As String
        Get
            Return Me._BoxNumber
        End Get
        Set(ByVal value As String)
            ' Same null-tolerant, case-sensitive comparison as the other text setters.
            If (String.Equals(Me._BoxNumber, value) = False) Then
                Me.SendPropertyChanging()
                Me._BoxNumber = value
                Me.SendPropertyChanged("BoxNumber")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Booleans compare by value, so setting True twice raises events only the first time.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Void", DbType:="Bit NOT NULL")>  _
    Public Property Void() As Boolean
        Get
            Return Me._Void
        End Get
        Set(ByVal value As Boolean)
            If ((Me._Void = value) = False) Then
                Me.SendPropertyChanging()
                Me._Void = value
                Me.SendPropertyChanged("Void")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Corrected", DbType:="Bit NOT NULL")>  _
    Public Property Corrected() As Boolean
        Get
            Return Me._Corrected
        End Get
        Set(ByVal value As Boolean)
            ' The flag changes, and events fire, only when the new value differs from the stored
            ' one.
            If ((Me._Corrected = value) = False) Then
                Me.SendPropertyChanging()
                Me._Corrected = value
                Me.SendPropertyChanged("Corrected")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Name maps this property to the column Field1, so the database column and the public property
    ''' have different names. Queries use the property name, and LINQ to SQL translates it to the
    ''' column.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field1", Storage:="_Field1", DbType:="NVarChar(30)")>  _
    Public Property FormField1() As String
        Get
            Return Me._Field1
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field1, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field1 = value
                ' The notification carries the property name, FormField1, not the column name,
                ' because binding code looks properties up by that name.
                Me.SendPropertyChanged("FormField1")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' FormField2 through FormField30 repeat this exact pattern. Only the number changes across the
    ''' column name, storage field and notified property name, and all three must agree when one is
    ''' edited.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field2", Storage:="_Field2", DbType:="NVarChar(30)")>  _
    Public Property FormField2() As String
        Get
            Return Me._Field2
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field2, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field2 = value
                Me.SendPropertyChanged("FormField2")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field3", Storage:="_Field3", DbType:="NVarChar(30)")>  _
    Public Property FormField3() As String
        Get
            Return Me._Field3
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field3, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field3 = value
                Me.SendPropertyChanged("FormField3")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field4", Storage:="_Field4", DbType:="NVarChar(30)")>  _
    Public Property FormField4() As String
        Get
            Return Me._Field4
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field4, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field4 = value
                Me.SendPropertyChanged("FormField4")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field5", Storage:="_Field5", DbType:="NVarChar(30)")>  _
    Public Property FormField5() As String
        Get
            Return Me._Field5
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field5, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field5 = value
                Me.SendPropertyChanged("FormField5")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field6", Storage:="_Field6", DbType:="NVarChar(30)")>  _
    Public Property FormField6() As String
        Get
            Return Me._Field6
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field6, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field6 = value
                Me.SendPropertyChanged("FormField6")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field7", Storage:="_Field7", DbType:="NVarChar(30)")>  _
    Public Property FormField7() As String
        Get
            Return Me._Field7
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field7, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field7 = value
                Me.SendPropertyChanged("FormField7")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field8", Storage:="_Field8", DbType:="NVarChar(30)")>  _
    Public Property FormField8() As String
        Get
            Return Me._Field8
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field8, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field8 = value
                Me.SendPropertyChanged("FormField8")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field9", Storage:="_Field9", DbType:="NVarChar(30)")>  _
    Public Property FormField9() As String
        Get
            Return Me._Field9
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field9, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field9 = value
                Me.SendPropertyChanged("FormField9")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field10", Storage:="_Field10", DbType:="NVarChar(30)")>  _
    Public Property FormField10() As String
        Get
            Return Me._Field10
        End Get
        Set(ByVal value As String)
            ' A change here, as in every numbered field, is detected by the same ordinal string
            ' comparison, so only real text differences mark the row dirty.
            If (String.Equals(Me._Field10, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field10 = value
                Me.SendPropertyChanged("FormField10")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field11", Storage:="_Field11", DbType:="NVarChar(30)")>  _
    Public Property FormField11() As String
        Get
            Return Me._Field11
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field11, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field11 = value
                Me.SendPropertyChanged("FormField11")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field12", Storage:="_Field12", DbType:="NVarChar(30)")>  _
    Public Property FormField12() As String
        Get
            Return Me._Field12
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field12, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field12 = value
                Me.SendPropertyChanged("FormField12")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field13", Storage:="_Field13", DbType:="NVarChar(30)")>  _
    Public Property FormField13() As String
        Get
            Return Me._Field13
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field13, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field13 = value
                Me.SendPropertyChanged("FormField13")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field14", Storage:="_Field14", DbType:="NVarChar(30)")>  _
    Public Property FormField14() As String
        Get
            Return Me._Field14
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field14, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field14 = value
                Me.SendPropertyChanged("FormField14")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field15", Storage:="_Field15", DbType:="NVarChar(30)")>  _
    Public Property FormField15() As String
        Get
            Return Me._Field15
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field15, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field15 = value
                Me.SendPropertyChanged("FormField15")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field16", Storage:="_Field16", DbType:="NVarChar(30)")>  _
    Public Property FormField16() As String
        Get
            Return Me._Field16
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field16, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field16 = value
                Me.SendPropertyChanged("FormField16")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field17", Storage:="_Field17", DbType:="NVarChar(30)")>  _
    Public Property FormField17() As String
        Get
            Return Me._Field17
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field17, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field17 = value
                Me.SendPropertyChanged("FormField17")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field18", Storage:="_Field18", DbType:="NVarChar(30)")>  _
    Public Property FormField18() As String
        Get
            Return Me._Field18
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field18, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field18 = value
                Me.SendPropertyChanged("FormField18")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field19", Storage:="_Field19", DbType:="NVarChar(30)")>  _
    Public Property FormField19() As String
        Get
            Return Me._Field19
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field19, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field19 = value
                Me.SendPropertyChanged("FormField19")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Like its neighbours, this column allows NULL, so leaving the property as Nothing writes NULL
    ''' rather than an empty string.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field20", Storage:="_Field20", DbType:="NVarChar(30)")>  _
    Public Property FormField20() As String
        Get
            Return Me._Field20
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field20, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field20 = value
                Me.SendPropertyChanged("FormField20")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field21", Storage:="_Field21", DbType:="NVarChar(30)")>  _
    Public Property FormField21() As String
        Get
            Return Me._Field21
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field21, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field21 = value
                Me.SendPropertyChanged("FormField21")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field22", Storage:="_Field22", DbType:="NVarChar(30)")>  _
    Public Property FormField22() As String
        Get
            Return Me._Field22
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field22, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field22 = value
                Me.SendPropertyChanged("FormField22")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field23", Storage:="_Field23", DbType:="NVarChar(30)")>  _
    Public Property FormField23() As String
        Get
            Return Me._Field23
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field23, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field23 = value
                Me.SendPropertyChanged("FormField23")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field24", Storage:="_Field24", DbType:="NVarChar(30)")>  _
    Public Property FormField24() As String
        Get
            Return Me._Field24
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field24, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field24 = value
                Me.SendPropertyChanged("FormField24")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field25", Storage:="_Field25", DbType:="NVarChar(30)")>  _
    Public Property FormField25() As String
        Get
            Return Me._Field25
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field25, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field25 = value
                Me.SendPropertyChanged("FormField25")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field26", Storage:="_Field26", DbType:="NVarChar(30)")>  _
    Public Property FormField26() As String
        Get
            Return Me._Field26
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field26, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field26 = value
                Me.SendPropertyChanged("FormField26")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field27", Storage:="_Field27", DbType:="NVarChar(30)")>  _
    Public Property FormField27() As String
        Get
            Return Me._Field27
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field27, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field27 = value
                Me.SendPropertyChanged("FormField27")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field28", Storage:="_Field28", DbType:="NVarChar(30)")>  _
    Public Property FormField28() As String
        Get
            Return Me._Field28
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field28, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field28 = value
                Me.SendPropertyChanged("FormField28")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field29", Storage:="_Field29", DbType:="NVarChar(30)")>  _
    Public Property FormField29() As String
        Get
            Return Me._Field29
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field29, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field29 = value
                Me.SendPropertyChanged("FormField29")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Last numbered field before the key and amounts; the numbering resumes at 31 further down.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field30", Storage:="_Field30", DbType:="NVarChar(30)")>  _
    Public Property FormField30() As String
        Get
            Return Me._Field30
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field30, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field30 = value
                Me.SendPropertyChanged("FormField30")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Marked as a database-generated identity primary key. LINQ to SQL leaves it out of the insert
    ''' statement, and AutoSync.OnInsert reads the generated value back into _Id once the insert
    ''' completes.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set(ByVal value As Long)
            ' A write through this setter still raises both events, even though the key is
            ' normally filled by the database on insert.
            If ((Me._Id = value) = False) Then
                Me.SendPropertyChanging()
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Nullable amount backing a Decimal(18,2) column; Nothing maps to NULL.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TotalAmount", DbType:="Decimal(18,2)")>  _
    Public Property TotalAmount() As System.Nullable(Of Decimal)
        Get
            Return Me._TotalAmount
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Decimal equality compares numeric value, not scale. Replacing 1.0 with 1.00 is no
            ' change and raises no events, but Nothing to 0 is a change.
            If (Me._TotalAmount.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._TotalAmount = value
                Me.SendPropertyChanged("TotalAmount")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FederalAmount", DbType:="Decimal(18,2)")>  _
    Public Property FederalAmount() As System.Nullable(Of Decimal)
        Get
            Return Me._FederalAmount
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Uses the same value-based Nullable comparison as the total amount.
            If (Me._FederalAmount.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._FederalAmount = value
                Me.SendPropertyChanged("FederalAmount")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VendorBoxAmount", DbType:="Decimal(18,2)")>  _
    Public Property VendorBoxAmount() As System.Nullable(Of Decimal)
        Get
            Return Me._VendorBoxAmount
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Uses the same rule again: only a numeric difference or a switch to or from Nothing
            ' raises events.
            If (Me._VendorBoxAmount.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._VendorBoxAmount = value
                Me.SendPropertyChanged("VendorBoxAmount")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Nullable timestamp for a DateTime column. The class never fills it in itself.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
    Public Property CreateDate() As System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            ' Two dates are equal only if their tick counts match, so a value differing by a
            ' fraction of a second counts as a change.
            If (Me._CreateDate.Equals(value) = False) Then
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
        Set(ByVal value As System.Nullable(Of Date))
            ' Uses the same tick-level comparison as the creation date.
            If (Me._ChangedDate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Payroll", DbType:="Bit")>  _
    Public Property Payroll() As System.Nullable(Of Boolean)
        Get
            Return Me._Payroll
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            ' All three states are distinct here: Nothing to False is a change, and so is False to
            ' Nothing.
            If (Me._Payroll.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._Payroll = value
                Me.SendPropertyChanged("Payroll")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Numbered text fields 31 to 36 continue the FormFieldN-to-FieldN mapping and use the same
    ''' setter rule as 1 to 30.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field31", Storage:="_Field31", DbType:="NVarChar(30)")>  _
    Public Property FormField31() As String
        Get
            Return Me._Field31
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field31, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field31 = value
                Me.SendPropertyChanged("FormField31")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field32", Storage:="_Field32", DbType:="NVarChar(30)")>  _
    Public Property FormField32() As String
        Get
            Return Me._Field32
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field32, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field32 = value
                Me.SendPropertyChanged("FormField32")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field33", Storage:="_Field33", DbType:="NVarChar(30)")>  _
    Public Property FormField33() As String
        Get
            Return Me._Field33
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field33, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field33 = value
                Me.SendPropertyChanged("FormField33")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field34", Storage:="_Field34", DbType:="NVarChar(30)")>  _
    Public Property FormField34() As String
        Get
            Return Me._Field34
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field34, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field34 = value
                Me.SendPropertyChanged("FormField34")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field35", Storage:="_Field35", DbType:="NVarChar(30)")>  _
    Public Property FormField35() As String
        Get
            Return Me._Field35
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field35, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field35 = value
                Me.SendPropertyChanged("FormField35")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Field36", Storage:="_Field36", DbType:="NVarChar(30)")>  _
    Public Property FormField36() As String
        Get
            Return Me._Field36
        End Get
        Set(ByVal value As String)
            ' Uses the same ordinal, null-tolerant comparison as every other text setter.
            If (String.Equals(Me._Field36, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field36 = value
                Me.SendPropertyChanged("FormField36")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Raised before a value changes. Every raise passes the shared args with an empty property
    ''' name.
    ''' </summary>
    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    ''' <summary>
    ''' Raised after a value changes, with the actual property name, which binding and other
    ''' listeners can use to refresh only that property.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Overridable, so a derived class can add work around every pre-change notification without
    ''' editing each setter.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        ' In VB, RaiseEvent with no subscribed handlers does nothing, so no null check is needed
        ' before raising.
        RaiseEvent PropertyChanging(Me, EmptyChangingEventArgs)
    End Sub
    
    ''' <summary>
    ''' Each call allocates new args holding the given name. The name must match the property
    ''' exactly, or listeners keyed on property names will miss the change.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
