''' <summary>
''' Maps one database table row to an object through LINQ to SQL attributes, and reports edits
''' through INotifyPropertyChanging and INotifyPropertyChanged. Each property setter compares the
''' incoming value with its private storage field and, only when they differ, calls
''' SendPropertyChanging, writes the field, then calls SendPropertyChanged with the property's name.
''' Those two Send methods are where the events are raised, so every setter-made change follows the
''' same before-write, after-write order. The Id column is the primary key; the database generates
''' it on insert and LINQ to SQL copies it back afterward. With no Name given in TableAttribute,
''' LINQ to SQL uses the class name as the table name.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()> _
Public Class Main_1099
    Implements System.ComponentModel.INotifyPropertyChanging
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' A single shared instance serves every PropertyChanging notification of every Main_1099
    ''' object. Its PropertyName is String.Empty, so handlers are told that something is about to
    ''' change but not which property.
    ''' </summary>
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

#Region "Public Properties"
    ''' <summary>
    ''' Storage names the private field LINQ to SQL reads and writes directly when loading or saving
    ''' rows. Values coming from the database therefore skip this setter and raise no events; only
    ''' code that assigns the property does.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Year", DbType:="Int")> _
    Public Property [Year]() As Global.System.Nullable(Of Integer)
        Get
            Return Me._Year
        End Get
        Set(ByVal value As Global.System.Nullable(Of Integer))
            ' Nullable(Of Integer).Equals boxes the argument, so Nothing compared with Nothing
            ' counts as equal and no events fire. Going from Nothing to 2020, or from 2020 to
            ' 2021, counts as a change.
            If (Me._Year.Equals(value) = False) Then
                ' PropertyChanging is raised while _Year still holds the old value, so a change
                ' tracker listening to it can capture the row's state before the edit.
                Me.SendPropertyChanging()
                Me._Year = value
                ' The string passed here must match the property name exactly, because binding and
                ' tracking code look the property up by this name; renaming the property requires
                ' updating the literal too.
                Me.SendPropertyChanged("Year")
            End If
        End Set
    End Property

    ''' <summary>
    ''' BigInt NOT NULL maps to a plain Long, so this column can never hold Nothing; a newly
    ''' constructed object carries 0 until something assigns it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VendorID", DbType:="BigInt NOT NULL")> _
    Public Property VendorID() As Long
        Get
            Return Me._VendorID
        End Get
        Set(ByVal value As Long)
            ' This is a value comparison on Long. Assigning 42 when _VendorID is already 42 makes
            ' the If false, so the field is left alone and neither event fires.
            If ((Me._VendorID = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._VendorID = value
                Me.SendPropertyChanged("VendorID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The NVarChar(10) length and CanBeNull:=False exist only in the mapping. The setter checks
    ''' neither, so an 11-character string or Nothing is stored in memory and raises the usual
    ''' events.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Type1099", DbType:="NVarChar(10) NOT NULL", CanBeNull:=False)> _
    Public Property Type1099() As String
        Get
            Return Me._Type1099
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals is ordinal and case-sensitive, and it accepts Nothing on
            ' either side. "A" versus "a" counts as a change; Nothing versus Nothing does not.
            If (String.Equals(Me._Type1099, value) = False) Then
                Me.SendPropertyChanging()
                Me._Type1099 = value
                Me.SendPropertyChanged("Type1099")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like Type1099, this column is declared non-null and limited to 5 characters in the mapping
    ''' alone; no check here enforces either rule.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BoxNumber", DbType:="NVarChar(5) NOT NULL", CanBeNull:=False)> _
    Public Property BoxNumber() As String
        Get
            Return Me._BoxNumber
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._BoxNumber, value) = False) Then
                Me.SendPropertyChanging()
                Me._BoxNumber = value
                Me.SendPropertyChanged("BoxNumber")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Bit NOT NULL maps to a plain Boolean, so only True or False can be held, and a new object
    ''' starts at False.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Void", DbType:="Bit NOT NULL")> _
    Public Property Void() As Boolean
        Get
            Return Me._Void
        End Get
        Set(ByVal value As Boolean)
            ' Assigning the value already held, such as False over False, skips both events. Only
            ' an actual flip raises PropertyChanging and then PropertyChanged.
            If ((Me._Void = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._Void = value
                Me.SendPropertyChanged("Void")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same shape as Void: a non-null Bit column, a Boolean that defaults to False, and events only
    ''' when the value flips.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Corrected", DbType:="Bit NOT NULL")> _
    Public Property Corrected() As Boolean
        Get
            Return Me._Corrected
        End Get
        Set(ByVal value As Boolean)
            If ((Me._Corrected = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._Corrected = value
                Me.SendPropertyChanged("Corrected")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Field1 through Field30, and Field31 through Field36 further on, all share this mapping:
    ''' NVarChar(30) without NOT NULL, so Nothing is a legal value. Each follows the same compare,
    ''' notify, write, notify setter.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field1", DbType:="NVarChar(30)")> _
    Public Property Field1() As String
        Get
            Return Me._Field1
        End Get
        Set(ByVal value As String)
            ' Nothing and the empty string are distinct to String.Equals, so assigning "" to a
            ' field that holds Nothing raises both events and stores "".
            If (String.Equals(Me._Field1, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field1 = value
                Me.SendPropertyChanged("Field1")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field2", DbType:="NVarChar(30)")> _
    Public Property Field2() As String
        Get
            Return Me._Field2
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field2, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field2 = value
                Me.SendPropertyChanged("Field2")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field3", DbType:="NVarChar(30)")> _
    Public Property Field3() As String
        Get
            Return Me._Field3
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field3, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field3 = value
                Me.SendPropertyChanged("Field3")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field4", DbType:="NVarChar(30)")> _
    Public Property Field4() As String
        Get
            Return Me._Field4
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field4, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field4 = value
                Me.SendPropertyChanged("Field4")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field5", DbType:="NVarChar(30)")> _
    Public Property Field5() As String
        Get
            Return Me._Field5
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field5, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field5 = value
                Me.SendPropertyChanged("Field5")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field6", DbType:="NVarChar(30)")> _
    Public Property Field6() As String
        Get
            Return Me._Field6
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field6, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field6 = value
                Me.SendPropertyChanged("Field6")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field7", DbType:="NVarChar(30)")> _
    Public Property Field7() As String
        Get
            Return Me._Field7
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field7, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field7 = value
                Me.SendPropertyChanged("Field7")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field8", DbType:="NVarChar(30)")> _
    Public Property Field8() As String
        Get
            Return Me._Field8
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field8, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field8 = value
                Me.SendPropertyChanged("Field8")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field9", DbType:="NVarChar(30)")> _
    Public Property Field9() As String
        Get
            Return Me._Field9
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field9, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field9 = value
                Me.SendPropertyChanged("Field9")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field10", DbType:="NVarChar(30)")> _
    Public Property Field10() As String
        Get
            Return Me._Field10
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field10, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field10 = value
                Me.SendPropertyChanged("Field10")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field11", DbType:="NVarChar(30)")> _
    Public Property Field11() As String
        Get
            Return Me._Field11
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field11, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field11 = value
                Me.SendPropertyChanged("Field11")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field12", DbType:="NVarChar(30)")> _
    Public Property Field12() As String
        Get
            Return Me._Field12
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field12, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field12 = value
                Me.SendPropertyChanged("Field12")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field13", DbType:="NVarChar(30)")> _
    Public Property Field13() As String
        Get
            Return Me._Field13
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field13, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field13 = value
                Me.SendPropertyChanged("Field13")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14", DbType:="NVarChar(30)")> _
    Public Property Field14() As String
        Get
            Return Me._Field14
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field14, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field14 = value
                Me.SendPropertyChanged("Field14")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field15", DbType:="NVarChar(30)")> _
    Public Property Field15() As String
        Get
            Return Me._Field15
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field15, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field15 = value
                Me.SendPropertyChanged("Field15")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field16", DbType:="NVarChar(30)")> _
    Public Property Field16() As String
        Get
            Return Me._Field16
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field16, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field16 = value
                Me.SendPropertyChanged("Field16")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field17", DbType:="NVarChar(30)")> _
    Public Property Field17() As String
        Get
            Return Me._Field17
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field17, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field17 = value
                Me.SendPropertyChanged("Field17")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field18", DbType:="NVarChar(30)")> _
    Public Property Field18() As String
        Get
            Return Me._Field18
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field18, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field18 = value
                Me.SendPropertyChanged("Field18")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field19", DbType:="NVarChar(30)")> _
    Public Property Field19() As String
        Get
            Return Me._Field19
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field19, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field19 = value
                Me.SendPropertyChanged("Field19")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field20", DbType:="NVarChar(30)")> _
    Public Property Field20() As String
        Get
            Return Me._Field20
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field20, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field20 = value
                Me.SendPropertyChanged("Field20")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field21", DbType:="NVarChar(30)")> _
    Public Property Field21() As String
        Get
            Return Me._Field21
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field21, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field21 = value
                Me.SendPropertyChanged("Field21")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field22", DbType:="NVarChar(30)")> _
    Public Property Field22() As String
        Get
            Return Me._Field22
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field22, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field22 = value
                Me.SendPropertyChanged("Field22")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field23", DbType:="NVarChar(30)")> _
    Public Property Field23() As String
        Get
            Return Me._Field23
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field23, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field23 = value
                Me.SendPropertyChanged("Field23")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field24", DbType:="NVarChar(30)")> _
    Public Property Field24() As String
        Get
            Return Me._Field24
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field24, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field24 = value
                Me.SendPropertyChanged("Field24")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field25", DbType:="NVarChar(30)")> _
    Public Property Field25() As String
        Get
            Return Me._Field25
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field25, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field25 = value
                Me.SendPropertyChanged("Field25")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field26", DbType:="NVarChar(30)")> _
    Public Property Field26() As String
        Get
            Return Me._Field26
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field26, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field26 = value
                Me.SendPropertyChanged("Field26")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field27", DbType:="NVarChar(30)")> _
    Public Property Field27() As String
        Get
            Return Me._Field27
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field27, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field27 = value
                Me.SendPropertyChanged("Field27")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field28", DbType:="NVarChar(30)")> _
    Public Property Field28() As String
        Get
            Return Me._Field28
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field28, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field28 = value
                Me.SendPropertyChanged("Field28")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field29", DbType:="NVarChar(30)")> _
    Public Property Field29() As String
        Get
            Return Me._Field29
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field29, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field29 = value
                Me.SendPropertyChanged("Field29")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field30", DbType:="NVarChar(30)")> _
    Public Property Field30() As String
        Get
            Return Me._Field30
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field30, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field30 = value
                Me.SendPropertyChanged("Field30")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Name:="id" maps this property to a column called id rather than Id. IsDbGenerated means
    ''' inserts leave the value to the database's identity, and AutoSync.OnInsert makes LINQ to SQL
    ''' read the generated value back into _Id after the insert.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, _
        DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set(ByVal value As Long)
            ' Assigning Id from code raises both events like any other column. The value synced
            ' back after an insert goes through the Storage field, so the setter and its events
            ' are skipped then.
            If ((Me._Id = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal(18,2) allows two decimal places in the database column, but the setter does no
    ''' rounding, so a value such as 10.555 is held at full precision in memory.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TotalAmount", DbType:="Decimal(18,2)")> _
    Public Property TotalAmount() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._TotalAmount
        End Get
        Set(ByVal value As Global.System.Nullable(Of Decimal))
            ' Decimal equality ignores trailing zeros, so assigning 1.50 over 1.5 counts as equal
            ' and raises no events. Nothing over 1.5, or 1.5 over Nothing, does count as a change.
            If (Me._TotalAmount.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._TotalAmount = value
                Me.SendPropertyChanged("TotalAmount")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same mapping and setter behavior as TotalAmount: a nullable Decimal(18,2) column that is
    ''' never rounded here.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FederalAmount", DbType:="Decimal(18,2)")> _
    Public Property FederalAmount() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._FederalAmount
        End Get
        Set(ByVal value As Global.System.Nullable(Of Decimal))
            If (Me._FederalAmount.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._FederalAmount = value
                Me.SendPropertyChanged("FederalAmount")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Also a nullable Decimal(18,2) column; nothing in this class computes it from TotalAmount or
    ''' FederalAmount.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VendorBoxAmount", DbType:="Decimal(18,2)")> _
    Public Property VendorBoxAmount() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._VendorBoxAmount
        End Get
        Set(ByVal value As Global.System.Nullable(Of Decimal))
            If (Me._VendorBoxAmount.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._VendorBoxAmount = value
                Me.SendPropertyChanged("VendorBoxAmount")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing in this class sets CreateDate or ChangedDate automatically; they only change when
    ''' assigned or loaded.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")> _
    Public Property CreateDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set(ByVal value As Global.System.Nullable(Of Date))
            ' DateTime equality compares ticks only, so two values at the same instant but with
            ' different DateTimeKind count as equal and raise no events.
            If (Me._CreateDate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Assigning other properties does not touch ChangedDate; it only changes through this setter
    ''' or by loading from the database.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")> _
    Public Property ChangedDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._ChangedDate
        End Get
        Set(ByVal value As Global.System.Nullable(Of Date))
            If (Me._ChangedDate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A nullable Bit column, so three states are possible: Nothing, False and True.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Payroll", DbType:="Bit")> _
    Public Property Payroll() As Global.System.Nullable(Of Boolean)
        Get
            Return Me._Payroll
        End Get
        Set(ByVal value As Global.System.Nullable(Of Boolean))
            ' Nothing and False are different here: going from Nothing to False raises both
            ' events, while False to False does not.
            If (Me._Payroll.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._Payroll = value
                Me.SendPropertyChanged("Payroll")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Field31 through Field36 use the same NVarChar(30) nullable mapping and setter shape as
    ''' Field1 through Field30, although they sit after Payroll in the class.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field31", DbType:="NVarChar(30)")> _
    Public Property Field31() As String
        Get
            Return Me._Field31
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field31, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field31 = value
                Me.SendPropertyChanged("Field31")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field32", DbType:="NVarChar(30)")> _
   Public Property Field32() As String
        Get
            Return Me._Field32
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field32, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field32 = value
                Me.SendPropertyChanged("Field32")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field33", DbType:="NVarChar(30)")> _
  Public Property Field33() As String
        Get
            Return Me._Field33
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field33, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field33 = value
                Me.SendPropertyChanged("Field33")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field34", DbType:="NVarChar(30)")> _
 Public Property Field34() As String
        Get
            Return Me._Field34
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field34, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field34 = value
                Me.SendPropertyChanged("Field34")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field35", DbType:="NVarChar(30)")> _
Public Property Field35() As String
        Get
            Return Me._Field35
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field35, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field35 = value
                Me.SendPropertyChanged("Field35")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field36", DbType:="NVarChar(30)")> _
Public Property Field36() As String
        Get
            Return Me._Field36
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Field36, value) = False) Then
                Me.SendPropertyChanging()
                Me._Field36 = value
                Me.SendPropertyChanged("Field36")
            End If
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Every property setter calls this method before it writes its field. Because it is
    ''' Overridable, a subclass can intercept the moment before a change, though it must still raise
    ''' the event if listeners depend on it.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the delegate field Visual Basic creates behind the
        ' PropertyChanging event. It is Nothing when there are no subscribers, and then no event
        ' is raised.
        If Not (Me.PropertyChangingEvent Is Nothing) Then
            ' Passing the shared args means no allocation per change. Because PropertyName is
            ' empty, handlers that need to know which property is changing have to wait for
            ' PropertyChanged.
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' The backing fields below are the Storage targets named in the ColumnAttributes. LINQ to SQL
    ''' fills them directly when it loads a row, and the getters return them as they are.
    ''' </summary>
    Private _Year As Global.System.Nullable(Of Integer)

    Private _VendorID As Long

    ''' <summary>
    ''' String fields start as Nothing, even for columns mapped NOT NULL, until they are assigned or
    ''' loaded.
    ''' </summary>
    Private _Type1099 As String

    Private _BoxNumber As String

    Private _Void As Boolean

    Private _Corrected As Boolean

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
    ''' _Id stays 0 on a new object until an insert's AutoSync copies the database-generated
    ''' identity into it.
    ''' </summary>
    Private _Id As Long

    Private _TotalAmount As Global.System.Nullable(Of Decimal)

    Private _FederalAmount As Global.System.Nullable(Of Decimal)

    Private _VendorBoxAmount As Global.System.Nullable(Of Decimal)

    Private _CreateDate As Global.System.Nullable(Of Date)

    Private _ChangedDate As Global.System.Nullable(Of Date)

    Private _Payroll As Global.System.Nullable(Of Boolean)

    Private _Field31 As String

    Private _Field32 As String

    Private _Field33 As String

    Private _Field34 As String

    Private _Field35 As String

    Private _Field36 As String

    ''' <summary>
    ''' This is the INotifyPropertyChanging event raised by SendPropertyChanging. It fires before a
    ''' field is overwritten, and each time its args carry an empty property name.
    ''' </summary>
    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    ''' <summary>
    ''' This is the INotifyPropertyChanged event raised by SendPropertyChanged. It fires after the
    ''' field holds its new value, with the changed property's name.
    ''' </summary>
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Every property setter calls this method after writing its field, passing the property name
    ''' as a literal. Being Overridable, it lets a subclass react after any change, for example to
    ''' update derived values.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If Not (Me.PropertyChangedEvent Is Nothing) Then
            ' Unlike the changing notification, a new PropertyChangedEventArgs is built for each
            ' call so that it can carry the specific property name given by the setter.
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub

End Class
