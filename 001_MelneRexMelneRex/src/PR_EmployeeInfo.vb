' Maps one employee row for LINQ to SQL. Each scalar property reads and writes a private field.
' Its setter compares the new value with the stored one, and only when they differ does it raise
' PropertyChanging, write the field, then raise PropertyChanged with the property's name. Because
' every ColumnAttribute names its Storage field, LINQ to SQL loads and saves those fields directly
' without running the setters. Four single-entity references keep a key field in step with the
' object they point to. Eight EntitySet collections of child rows call back into this object
' through attach and detach handlers wired up in the constructor, and every event goes through
' SendPropertyChanging and SendPropertyChanged.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel
''' <summary>
''' TableAttribute has no Name, so LINQ to SQL maps the class to a table with the same name as the
''' class, PR_EmployeeInfo.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class PR_EmployeeInfo
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared instance serves every employee object and every property, so no allocation
    ''' happens per change. Because its property name is empty, a PropertyChanging listener learns
    ''' only that this object is about to change, not which member.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    ''' <summary>
    ''' Backs a NOT NULL column, yet a newly constructed object holds Nothing here until EmpID is
    ''' assigned.
    ''' </summary>
    Private _EmpID As String
    
    Private _LName As String
    
    Private _FName As String
    
    Private _MInitial As String
    
    Private _SSN As String
    
    ''' <summary>
    ''' Nullable fields map nullable columns: Nothing is stored as NULL, and a value is stored as
    ''' is. Reading .Value while the field is Nothing throws InvalidOperationException, so readers
    ''' need HasValue or GetValueOrDefault.
    ''' </summary>
    Private _EmpType As Nullable(Of Short)
    
    Private _DeptID As Nullable(Of Long)
    
    Private _Class As Nullable(Of Short)
    
    Private _DateHired As Nullable(Of DateTime)
    
    Private _DateOfLastRaise As Nullable(Of DateTime)
    
    Private _DateOfTermination As Nullable(Of DateTime)
    
    Private _DateOfBirth As Nullable(Of DateTime)
    
    ''' <summary>
    ''' The Bit columns are three-state on this side. Nothing (NULL) is a distinct value from False,
    ''' and the setters treat a change between the two as a real change.
    ''' </summary>
    Private _DirectDeposit As Nullable(Of Boolean)
    
    Private _FWT As Nullable(Of Boolean)
    
    Private _FICA As Nullable(Of Boolean)
    
    Private _FUTA As Nullable(Of Boolean)
    
    Private _MED As Nullable(Of Boolean)
    
    Private _SWT As Nullable(Of Boolean)
    
    Private _SDI As Nullable(Of Boolean)
    
    Private _SUI As Nullable(Of Boolean)
    
    Private _Local As Nullable(Of Boolean)
    
    Private _OLocal As Nullable(Of Boolean)
    
    Private _WC As Nullable(Of Boolean)
    
    Private _EIC As Nullable(Of Boolean)
    
    Private _XFWT As Nullable(Of Boolean)
    
    Private _XSWT As Nullable(Of Boolean)
    
    Private _XLocal As Nullable(Of Boolean)
    
    Private _XOLocal As Nullable(Of Boolean)
    
    Private _PayPeriod As Nullable(Of Short)
    
    Private _FedExempt As Nullable(Of Short)
    
    Private _FWTFixedAmount As Nullable(Of Short)
    
    Private _FWTValue As Nullable(Of Decimal)
    
    Private _FWTType As Nullable(Of Short)
    
    Private _StateExempt As Nullable(Of Short)
    
    Private _SWTFixedAmount As Nullable(Of Short)
    
    Private _SWTValue As Nullable(Of Decimal)
    
    Private _SWTType As Nullable(Of Short)
    
    Private _LocalID As Nullable(Of Long)
    
    Private _OLocalID As Nullable(Of Long)
    
    Private _EICAmount As Nullable(Of Decimal)
    
    Private _WCRate As Nullable(Of Single)
    
    Private _AlternateAccount As Nullable(Of Long)
    
    Private _ExemptTipCredit As Nullable(Of Boolean)
    
    Private _W2_1 As Nullable(Of Boolean)
    
    Private _W2_2 As Nullable(Of Boolean)
    
    Private _W2_3 As Nullable(Of Boolean)
    
    Private _AddCode1 As String
    
    Private _AddCode2 As String
    
    Private _Memo As String
    
    ''' <summary>
    ''' Stays 0 on a new object until an insert returns the database-generated identity and writes
    ''' it here.
    ''' </summary>
    Private _Id As Long
    
    Private _Male As Nullable(Of Boolean)
    
    Private _StateCode As String
    
    Private _StateOtherCode As String
    
    Private _SUICode As String
    
    Private _IdAddress As Nullable(Of Long)
    
    Private _BusinessName As String
    
    Private _FederalID As String
    
    Private _FederalMaritalStatus As Nullable(Of Short)
    
    Private _StateMaritalStatus As Nullable(Of Short)
    
    Private _BoxFor1099 As String
    
    Private _CreateDate As Nullable(Of DateTime)
    
    Private _ChangedDate As Nullable(Of DateTime)
    
    Private _SpecialEmpType As Nullable(Of Boolean)
    
    Private _EmployeeFlagInfo As Nullable(Of Integer)
    
    Private _UpdateVacationAndSick As Nullable(Of Boolean)
    
    Private _VacationAccrueType As Nullable(Of Short)
    
    Private _SickAccrueType As Nullable(Of Short)
    
    Private _VacationStartAccrualDate As Nullable(Of DateTime)
    
    Private _SickStartAccrualDate As Nullable(Of DateTime)
    
    Private _BoxW4Step2 As Nullable(Of Boolean)
    
    Private _FML As Nullable(Of Boolean)
    
    ''' <summary>
    ''' A plain Integer rather than a Nullable, so a new object carries 0 until EmpIDInt is set.
    ''' </summary>
    Private _EmpIDInt As Integer
    
    Private _Field14b_1Code As String
    
    Private _Field14b_2Code As String
    
    ''' <summary>
    ''' EntityRef is a structure, so this field needs no initialisation. Its default state has
    ''' HasLoadedOrAssignedValue False, which the association setter below relies on.
    ''' </summary>
    Private _GL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)
    
    Private _Main_AddressInfo As EntityRef(Of Main_AddressInfo)
    
    ''' <summary>
    ''' Created once in the constructor and never reassigned anywhere in this class, so the getter
    ''' never returns Nothing.
    ''' </summary>
    Private _PR_DirectDepositInfo As EntitySet(Of PR_DirectDepositInfo)
    
    Private _PR_EmployeeMiscDefault As EntitySet(Of PR_EmployeeMiscDefault)
    
    Private _PR_EmployeePayDefault As EntitySet(Of PR_EmployeePayDefault)
    
    Private _PR_TimeCard As EntitySet(Of PR_TimeCard)
    
    Private _Main_CheckRegister As EntitySet(Of Main_CheckRegister)
    
    Private _PR_EmployeePreTaxDefault As EntitySet(Of PR_EmployeePreTaxDefault)
    
    Private _PR_VacationAndSick As EntitySet(Of PR_VacationAndSick)
    
    Private _PR_W2Information As EntitySet(Of PR_W2Information)
    
    Private _PR_LocalityCode As EntityRef(Of PR_LocalityCode)
    
    ''' <summary>
    ''' A second reference to PR_LocalityCode, keyed by OLocalID instead of LocalID.
    ''' </summary>
    Private _OtherLocalID As EntityRef(Of PR_LocalityCode)
    
    ''' <summary>
    ''' LINQ to SQL change tracking subscribes to this event to learn that the object is about to be
    ''' modified.
    ''' </summary>
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Only the eight EntitySet fields need building here. The EntityRef fields are structures, and
    ''' the scalar fields start at their type defaults: Nothing for strings and Nullables, 0 for Id
    ''' and EmpIDInt.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' Each EntitySet is given two callbacks. The collection calls the first when an entity is
        ' added and the second when one is removed, and that is how each child's back reference to
        ' this employee stays in step with membership.
        Me._PR_DirectDepositInfo = New EntitySet(Of PR_DirectDepositInfo)(AddressOf Me.attach_PR_DirectDepositInfo, AddressOf Me.detach_PR_DirectDepositInfo)
        Me._PR_EmployeeMiscDefault = New EntitySet(Of PR_EmployeeMiscDefault)(AddressOf Me.attach_PR_EmployeeMiscDefault, AddressOf Me.detach_PR_EmployeeMiscDefault)
        Me._PR_EmployeePayDefault = New EntitySet(Of PR_EmployeePayDefault)(AddressOf Me.attach_PR_EmployeePayDefault, AddressOf Me.detach_PR_EmployeePayDefault)
        Me._PR_TimeCard = New EntitySet(Of PR_TimeCard)(AddressOf Me.attach_PR_TimeCard, AddressOf Me.detach_PR_TimeCard)
        Me._Main_CheckRegister = New EntitySet(Of Main_CheckRegister)(AddressOf Me.attach_Main_CheckRegister, AddressOf Me.detach_Main_CheckRegister)
        Me._PR_EmployeePreTaxDefault = New EntitySet(Of PR_EmployeePreTaxDefault)(AddressOf Me.attach_PR_EmployeePreTaxDefault, AddressOf Me.detach_PR_EmployeePreTaxDefault)
        Me._PR_VacationAndSick = New EntitySet(Of PR_VacationAndSick)(AddressOf Me.attach_PR_VacationAndSick, AddressOf Me.detach_PR_VacationAndSick)
        Me._PR_W2Information = New EntitySet(Of PR_W2Information)(AddressOf Me.attach_PR_W2Information, AddressOf Me.detach_PR_W2Information)
    End Sub
    
    ''' <summary>
    ''' CanBeNull false and the NVarChar(15) length live only in the mapping. The setter checks
    ''' neither null nor length, so an oversized or missing value first meets resistance when the
    ''' row is saved.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmpID", DbType:="NVarChar(15) NOT NULL", CanBeNull:=false)>  _
    Public Property EmpID() As String
        Get
            Return Me._EmpID
        End Get
        Set
            ' String.Equals (the shared overload) accepts Nothing on either side and compares
            ' ordinally. For example, Nothing versus "" counts as different and raises both
            ' events, as does "A12" versus "a12".
            If (String.Equals(Me._EmpID, value) = false) Then
                ' Raised before the field changes, so a listener can still read the old value at
                ' this point.
                Me.SendPropertyChanging
                Me._EmpID = value
                ' Raised after the write, so handlers that read EmpID see the new value.
                Me.SendPropertyChanged("EmpID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' No NOT NULL in the DbType, so Nothing here is saved as NULL.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LName", DbType:="NVarChar(50)")>  _
    Public Property LName() As String
        Get
            Return Me._LName
        End Get
        Set
            If (String.Equals(Me._LName, value) = false) Then
                Me.SendPropertyChanging
                Me._LName = value
                Me.SendPropertyChanged("LName")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The NVarChar(30) limit is not enforced in the setter.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FName", DbType:="NVarChar(30)")>  _
    Public Property FName() As String
        Get
            Return Me._FName
        End Get
        Set
            If (String.Equals(Me._FName, value) = false) Then
                Me.SendPropertyChanging
                Me._FName = value
                Me.SendPropertyChanged("FName")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The column holds one character. A longer string is accepted by the setter and only meets the
    ''' limit when saved.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MInitial", DbType:="NVarChar(1)")>  _
    Public Property MInitial() As String
        Get
            Return Me._MInitial
        End Get
        Set
            If (String.Equals(Me._MInitial, value) = false) Then
                Me.SendPropertyChanging
                Me._MInitial = value
                Me.SendPropertyChanged("MInitial")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Stored exactly as given. Nothing in this class formats or validates the string.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SSN", DbType:="NVarChar(30)")>  _
    Public Property SSN() As String
        Get
            Return Me._SSN
        End Get
        Set
            If (String.Equals(Me._SSN, value) = false) Then
                Me.SendPropertyChanging
                Me._SSN = value
                Me.SendPropertyChanged("SSN")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' SmallInt maps to Short, so the range is -32768 to 32767, and Nothing stands for NULL.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmpType", DbType:="SmallInt")>  _
    Public Property EmpType() As Nullable(Of Short)
        Get
            Return Me._EmpType
        End Get
        Set
            ' Nullable.Equals treats two empty values as equal and compares contents otherwise.
            ' Going from Nothing to 0 differs in HasValue, so both events fire. Setting 5 over 5
            ' fires nothing.
            If (Me._EmpType.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._EmpType = value
                Me.SendPropertyChanged("EmpType")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' BigInt maps to Long. Nothing in this class links DeptID to any entity reference.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DeptID", DbType:="BigInt")>  _
    Public Property DeptID() As Nullable(Of Long)
        Get
            Return Me._DeptID
        End Get
        Set
            If (Me._DeptID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DeptID = value
                Me.SendPropertyChanged("DeptID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Class is a Visual Basic keyword, so the property is bracketed. The explicit Name keeps the
    ''' column name Class.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Class", Storage:="_Class", DbType:="SmallInt")>  _
    Public Property [Class]() As Nullable(Of Short)
        Get
            Return Me._Class
        End Get
        Set
            If (Me._Class.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Class = value
                ' The name passed is Class without brackets, which is what bindings by name will
                ' see.
                Me.SendPropertyChanged("Class")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' DateTime equality compares ticks only and ignores Kind. The same ticks stamped Local and Utc
    ''' count as equal, so no events fire.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateHired", DbType:="DateTime")>  _
    Public Property DateHired() As Nullable(Of DateTime)
        Get
            Return Me._DateHired
        End Get
        Set
            ' A value saved to a DateTime column comes back rounded to SQL Server's datetime steps
            ' of about 3 milliseconds. For example, 10:00:00.001 reads back as 10:00:00.000, which
            ' this comparison then sees as a change if written again.
            If (Me._DateHired.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DateHired = value
                Me.SendPropertyChanged("DateHired")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateOfLastRaise", DbType:="DateTime")>  _
    Public Property DateOfLastRaise() As Nullable(Of DateTime)
        Get
            Return Me._DateOfLastRaise
        End Get
        Set
            If (Me._DateOfLastRaise.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DateOfLastRaise = value
                Me.SendPropertyChanged("DateOfLastRaise")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Another nullable date. The class does not compare it with DateHired or any other date.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateOfTermination", DbType:="DateTime")>  _
    Public Property DateOfTermination() As Nullable(Of DateTime)
        Get
            Return Me._DateOfTermination
        End Get
        Set
            If (Me._DateOfTermination.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DateOfTermination = value
                Me.SendPropertyChanged("DateOfTermination")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Plain nullable date with the same change check as the other DateTime columns.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateOfBirth", DbType:="DateTime")>  _
    Public Property DateOfBirth() As Nullable(Of DateTime)
        Get
            Return Me._DateOfBirth
        End Get
        Set
            If (Me._DateOfBirth.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DateOfBirth = value
                Me.SendPropertyChanged("DateOfBirth")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Bit column read as a three-state Boolean.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DirectDeposit", DbType:="Bit")>  _
    Public Property DirectDeposit() As Nullable(Of Boolean)
        Get
            Return Me._DirectDeposit
        End Get
        Set
            ' Changing Nothing to False counts as a change and raises both events, because
            ' HasValue differs.
            If (Me._DirectDeposit.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DirectDeposit = value
                Me.SendPropertyChanged("DirectDeposit")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FWT", DbType:="Bit")>  _
    Public Property FWT() As Nullable(Of Boolean)
        Get
            Return Me._FWT
        End Get
        Set
            If (Me._FWT.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FWT = value
                Me.SendPropertyChanged("FWT")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Same Bit-to-Nullable pattern as DirectDeposit. Each flag is independent, and the class ties
    ''' none of them to another.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FICA", DbType:="Bit")>  _
    Public Property FICA() As Nullable(Of Boolean)
        Get
            Return Me._FICA
        End Get
        Set
            If (Me._FICA.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FICA = value
                Me.SendPropertyChanged("FICA")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FUTA", DbType:="Bit")>  _
    Public Property FUTA() As Nullable(Of Boolean)
        Get
            Return Me._FUTA
        End Get
        Set
            If (Me._FUTA.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FUTA = value
                Me.SendPropertyChanged("FUTA")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MED", DbType:="Bit")>  _
    Public Property MED() As Nullable(Of Boolean)
        Get
            Return Me._MED
        End Get
        Set
            If (Me._MED.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._MED = value
                Me.SendPropertyChanged("MED")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The setter writes only this flag. It does not touch SWTValue or SWTType.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SWT", DbType:="Bit")>  _
    Public Property SWT() As Nullable(Of Boolean)
        Get
            Return Me._SWT
        End Get
        Set
            If (Me._SWT.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SWT = value
                Me.SendPropertyChanged("SWT")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SDI", DbType:="Bit")>  _
    Public Property SDI() As Nullable(Of Boolean)
        Get
            Return Me._SDI
        End Get
        Set
            If (Me._SDI.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SDI = value
                Me.SendPropertyChanged("SDI")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SUI", DbType:="Bit")>  _
    Public Property SUI() As Nullable(Of Boolean)
        Get
            Return Me._SUI
        End Get
        Set
            If (Me._SUI.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SUI = value
                Me.SendPropertyChanged("SUI")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A property named Local, mapped to a Bit column of the same name.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Local", DbType:="Bit")>  _
    Public Property Local() As Nullable(Of Boolean)
        Get
            Return Me._Local
        End Get
        Set
            If (Me._Local.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Local = value
                Me.SendPropertyChanged("Local")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Separate from Local. The setter changes only its own field.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OLocal", DbType:="Bit")>  _
    Public Property OLocal() As Nullable(Of Boolean)
        Get
            Return Me._OLocal
        End Get
        Set
            If (Me._OLocal.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._OLocal = value
                Me.SendPropertyChanged("OLocal")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A Bit column, stored and compared like the other flags.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WC", DbType:="Bit")>  _
    Public Property WC() As Nullable(Of Boolean)
        Get
            Return Me._WC
        End Get
        Set
            If (Me._WC.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._WC = value
                Me.SendPropertyChanged("WC")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EIC", DbType:="Bit")>  _
    Public Property EIC() As Nullable(Of Boolean)
        Get
            Return Me._EIC
        End Get
        Set
            If (Me._EIC.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._EIC = value
                Me.SendPropertyChanged("EIC")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Stored independently of FWT. No setter here updates one from the other.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_XFWT", DbType:="Bit")>  _
    Public Property XFWT() As Nullable(Of Boolean)
        Get
            Return Me._XFWT
        End Get
        Set
            If (Me._XFWT.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._XFWT = value
                Me.SendPropertyChanged("XFWT")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_XSWT", DbType:="Bit")>  _
    Public Property XSWT() As Nullable(Of Boolean)
        Get
            Return Me._XSWT
        End Get
        Set
            If (Me._XSWT.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._XSWT = value
                Me.SendPropertyChanged("XSWT")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_XLocal", DbType:="Bit")>  _
    Public Property XLocal() As Nullable(Of Boolean)
        Get
            Return Me._XLocal
        End Get
        Set
            If (Me._XLocal.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._XLocal = value
                Me.SendPropertyChanged("XLocal")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_XOLocal", DbType:="Bit")>  _
    Public Property XOLocal() As Nullable(Of Boolean)
        Get
            Return Me._XOLocal
        End Get
        Set
            If (Me._XOLocal.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._XOLocal = value
                Me.SendPropertyChanged("XOLocal")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' SmallInt code with no range check in the setter. Any Short value is accepted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PayPeriod", DbType:="SmallInt")>  _
    Public Property PayPeriod() As Nullable(Of Short)
        Get
            Return Me._PayPeriod
        End Get
        Set
            If (Me._PayPeriod.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PayPeriod = value
                Me.SendPropertyChanged("PayPeriod")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Nullable Short, compared by value and stored as is.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FedExempt", DbType:="SmallInt")>  _
    Public Property FedExempt() As Nullable(Of Short)
        Get
            Return Me._FedExempt
        End Get
        Set
            If (Me._FedExempt.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FedExempt = value
                Me.SendPropertyChanged("FedExempt")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Held as a Short although FWTValue beside it is Decimal, so only whole numbers from -32768 to
    ''' 32767 fit here.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FWTFixedAmount", DbType:="SmallInt")>  _
    Public Property FWTFixedAmount() As Nullable(Of Short)
        Get
            Return Me._FWTFixedAmount
        End Get
        Set
            If (Me._FWTFixedAmount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FWTFixedAmount = value
                Me.SendPropertyChanged("FWTFixedAmount")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Decimal(18,2) holds two fractional digits in the database, while the in-memory Decimal keeps
    ''' whatever precision was assigned until the row is reloaded.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FWTValue", DbType:="Decimal(18,2)")>  _
    Public Property FWTValue() As Nullable(Of Decimal)
        Get
            Return Me._FWTValue
        End Get
        Set
            ' Decimal equality is numeric, so assigning 12.340 over a stored 12.34 counts as equal
            ' and raises nothing.
            If (Me._FWTValue.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FWTValue = value
                Me.SendPropertyChanged("FWTValue")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FWTType", DbType:="SmallInt")>  _
    Public Property FWTType() As Nullable(Of Short)
        Get
            Return Me._FWTType
        End Get
        Set
            If (Me._FWTType.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FWTType = value
                Me.SendPropertyChanged("FWTType")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' SmallInt, stored and compared like FedExempt.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StateExempt", DbType:="SmallInt")>  _
    Public Property StateExempt() As Nullable(Of Short)
        Get
            Return Me._StateExempt
        End Get
        Set
            If (Me._StateExempt.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._StateExempt = value
                Me.SendPropertyChanged("StateExempt")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SWTFixedAmount", DbType:="SmallInt")>  _
    Public Property SWTFixedAmount() As Nullable(Of Short)
        Get
            Return Me._SWTFixedAmount
        End Get
        Set
            If (Me._SWTFixedAmount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SWTFixedAmount = value
                Me.SendPropertyChanged("SWTFixedAmount")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Same Decimal(18,2) mapping as FWTValue.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SWTValue", DbType:="Decimal(18,2)")>  _
    Public Property SWTValue() As Nullable(Of Decimal)
        Get
            Return Me._SWTValue
        End Get
        Set
            If (Me._SWTValue.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SWTValue = value
                Me.SendPropertyChanged("SWTValue")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SWTType", DbType:="SmallInt")>  _
    Public Property SWTType() As Nullable(Of Short)
        Get
            Return Me._SWTType
        End Get
        Set
            If (Me._SWTType.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SWTType = value
                Me.SendPropertyChanged("SWTType")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Foreign key behind the PR_LocalityCode reference. That reference's setter writes the field
    ''' directly, so no LocalID events fire from that path.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LocalID", DbType:="BigInt")>  _
    Public Property LocalID() As Nullable(Of Long)
        Get
            Return Me._LocalID
        End Get
        Set
            ' Setting the key here changes only the number. An already loaded PR_LocalityCode
            ' entity stays as it was.
            If (Me._LocalID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._LocalID = value
                Me.SendPropertyChanged("LocalID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Key behind OtherLocalID. The OtherLocalID setter writes _OLocalID directly, bypassing this
    ''' setter.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OLocalID", DbType:="BigInt")>  _
    Public Property OLocalID() As Nullable(Of Long)
        Get
            Return Me._OLocalID
        End Get
        Set
            If (Me._OLocalID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._OLocalID = value
                Me.SendPropertyChanged("OLocalID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Decimal(18,2), like the other money-style columns, with numeric equality in the setter.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EICAmount", DbType:="Decimal(18,2)")>  _
    Public Property EICAmount() As Nullable(Of Decimal)
        Get
            Return Me._EICAmount
        End Get
        Set
            If (Me._EICAmount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._EICAmount = value
                Me.SendPropertyChanged("EICAmount")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Real maps to Single, which holds about seven significant digits. Writing a Decimal-like rate
    ''' such as 0.1 stores the nearest Single value.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WCRate", DbType:="Real")>  _
    Public Property WCRate() As Nullable(Of Single)
        Get
            Return Me._WCRate
        End Get
        Set
            If (Me._WCRate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._WCRate = value
                Me.SendPropertyChanged("WCRate")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Foreign key behind the GL_ChartOfAccounts reference, matched against that entity's Id.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AlternateAccount", DbType:="BigInt")>  _
    Public Property AlternateAccount() As Nullable(Of Long)
        Get
            Return Me._AlternateAccount
        End Get
        Set
            ' Assigning this key leaves any loaded GL_ChartOfAccounts entity untouched. Assigning
            ' the reference instead updates both the entity and this field.
            If (Me._AlternateAccount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AlternateAccount = value
                Me.SendPropertyChanged("AlternateAccount")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ExemptTipCredit", DbType:="Bit")>  _
    Public Property ExemptTipCredit() As Nullable(Of Boolean)
        Get
            Return Me._ExemptTipCredit
        End Get
        Set
            If (Me._ExemptTipCredit.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ExemptTipCredit = value
                Me.SendPropertyChanged("ExemptTipCredit")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The W2 flags are three separate Bit columns with no shared logic.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_W2_1", DbType:="Bit")>  _
    Public Property W2_1() As Nullable(Of Boolean)
        Get
            Return Me._W2_1
        End Get
        Set
            If (Me._W2_1.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._W2_1 = value
                Me.SendPropertyChanged("W2_1")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_W2_2", DbType:="Bit")>  _
    Public Property W2_2() As Nullable(Of Boolean)
        Get
            Return Me._W2_2
        End Get
        Set
            If (Me._W2_2.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._W2_2 = value
                Me.SendPropertyChanged("W2_2")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_W2_3", DbType:="Bit")>  _
    Public Property W2_3() As Nullable(Of Boolean)
        Get
            Return Me._W2_3
        End Get
        Set
            If (Me._W2_3.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._W2_3 = value
                Me.SendPropertyChanged("W2_3")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NVarChar(10), nullable, stored without trimming or checks.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AddCode1", DbType:="NVarChar(10)")>  _
    Public Property AddCode1() As String
        Get
            Return Me._AddCode1
        End Get
        Set
            If (String.Equals(Me._AddCode1, value) = false) Then
                Me.SendPropertyChanging
                Me._AddCode1 = value
                Me.SendPropertyChanged("AddCode1")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AddCode2", DbType:="NVarChar(10)")>  _
    Public Property AddCode2() As String
        Get
            Return Me._AddCode2
        End Get
        Set
            If (String.Equals(Me._AddCode2, value) = false) Then
                Me.SendPropertyChanging
                Me._AddCode2 = value
                Me.SendPropertyChanged("AddCode2")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Free text up to 250 characters in the column. The setter does not enforce that limit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Memo", DbType:="NVarChar(250)")>  _
    Public Property Memo() As String
        Get
            Return Me._Memo
        End Get
        Set
            If (String.Equals(Me._Memo, value) = false) Then
                Me.SendPropertyChanging
                Me._Memo = value
                Me.SendPropertyChanged("Memo")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Primary key filled by the database. IsDbGenerated keeps it out of the INSERT, and AutoSync
    ''' OnInsert reads the generated identity back into _Id after the insert.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            ' Long is not nullable, so a plain = comparison is enough here. Setting an equal value
            ' raises nothing.
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging
                ' Writing Id by hand marks the object as changed like any other column.
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Three-state Bit column: True, False or NULL.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Male", DbType:="Bit")>  _
    Public Property Male() As Nullable(Of Boolean)
        Get
            Return Me._Male
        End Get
        Set
            If (Me._Male.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Male = value
                Me.SendPropertyChanged("Male")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NVarChar(2) column. Any string length is accepted until the row is saved.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StateCode", DbType:="NVarChar(2)")>  _
    Public Property StateCode() As String
        Get
            Return Me._StateCode
        End Get
        Set
            If (String.Equals(Me._StateCode, value) = false) Then
                Me.SendPropertyChanging
                Me._StateCode = value
                Me.SendPropertyChanged("StateCode")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StateOtherCode", DbType:="NVarChar(2)")>  _
    Public Property StateOtherCode() As String
        Get
            Return Me._StateOtherCode
        End Get
        Set
            If (String.Equals(Me._StateOtherCode, value) = false) Then
                Me.SendPropertyChanging
                Me._StateOtherCode = value
                Me.SendPropertyChanged("StateOtherCode")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SUICode", DbType:="NVarChar(2)")>  _
    Public Property SUICode() As String
        Get
            Return Me._SUICode
        End Get
        Set
            If (String.Equals(Me._SUICode, value) = false) Then
                Me.SendPropertyChanging
                Me._SUICode = value
                Me.SendPropertyChanged("SUICode")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The column is named idAddress, so the mapping sets Name explicitly while the property keeps
    ''' the capitalised IdAddress.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idAddress", Storage:="_IdAddress", DbType:="BigInt")>  _
    Public Property IdAddress() As Nullable(Of Long)
        Get
            Return Me._IdAddress
        End Get
        Set
            ' The Main_AddressInfo setter assigns _IdAddress directly, so those changes arrive
            ' without IdAddress events.
            If (Me._IdAddress.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._IdAddress = value
                Me.SendPropertyChanged("IdAddress")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BusinessName", DbType:="NVarChar(100)")>  _
    Public Property BusinessName() As String
        Get
            Return Me._BusinessName
        End Get
        Set
            If (String.Equals(Me._BusinessName, value) = false) Then
                Me.SendPropertyChanging
                Me._BusinessName = value
                Me.SendPropertyChanged("BusinessName")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NVarChar(30), stored exactly as given.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FederalID", DbType:="NVarChar(30)")>  _
    Public Property FederalID() As String
        Get
            Return Me._FederalID
        End Get
        Set
            If (String.Equals(Me._FederalID, value) = false) Then
                Me.SendPropertyChanging
                Me._FederalID = value
                Me.SendPropertyChanged("FederalID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' SmallInt code, separate from StateMaritalStatus. Neither setter updates the other.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FederalMaritalStatus", DbType:="SmallInt")>  _
    Public Property FederalMaritalStatus() As Nullable(Of Short)
        Get
            Return Me._FederalMaritalStatus
        End Get
        Set
            If (Me._FederalMaritalStatus.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FederalMaritalStatus = value
                Me.SendPropertyChanged("FederalMaritalStatus")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StateMaritalStatus", DbType:="SmallInt")>  _
    Public Property StateMaritalStatus() As Nullable(Of Short)
        Get
            Return Me._StateMaritalStatus
        End Get
        Set
            If (Me._StateMaritalStatus.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._StateMaritalStatus = value
                Me.SendPropertyChanged("StateMaritalStatus")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Five-character column, nullable, with no checks in the setter.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BoxFor1099", DbType:="NVarChar(5)")>  _
    Public Property BoxFor1099() As String
        Get
            Return Me._BoxFor1099
        End Get
        Set
            If (String.Equals(Me._BoxFor1099, value) = false) Then
                Me.SendPropertyChanging
                Me._BoxFor1099 = value
                Me.SendPropertyChanged("BoxFor1099")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing in this class stamps CreateDate or ChangedDate. They change only when a caller
    ''' assigns them or a loaded row supplies them.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
    Public Property CreateDate() As Nullable(Of DateTime)
        Get
            Return Me._CreateDate
        End Get
        Set
            If (Me._CreateDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>  _
    Public Property ChangedDate() As Nullable(Of DateTime)
        Get
            Return Me._ChangedDate
        End Get
        Set
            If (Me._ChangedDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SpecialEmpType", DbType:="Bit")>  _
    Public Property SpecialEmpType() As Nullable(Of Boolean)
        Get
            Return Me._SpecialEmpType
        End Get
        Set
            If (Me._SpecialEmpType.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SpecialEmpType = value
                Me.SendPropertyChanged("SpecialEmpType")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Compared and stored as one Int. Changing any part of the number counts as a single change to
    ''' EmployeeFlagInfo.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmployeeFlagInfo", DbType:="Int")>  _
    Public Property EmployeeFlagInfo() As Nullable(Of Integer)
        Get
            Return Me._EmployeeFlagInfo
        End Get
        Set
            If (Me._EmployeeFlagInfo.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._EmployeeFlagInfo = value
                Me.SendPropertyChanged("EmployeeFlagInfo")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Bit flag stored like the others. This class does not act on it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVacationAndSick", DbType:="Bit")>  _
    Public Property UpdateVacationAndSick() As Nullable(Of Boolean)
        Get
            Return Me._UpdateVacationAndSick
        End Get
        Set
            If (Me._UpdateVacationAndSick.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._UpdateVacationAndSick = value
                Me.SendPropertyChanged("UpdateVacationAndSick")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' SmallInt code, independent of SickAccrueType.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VacationAccrueType", DbType:="SmallInt")>  _
    Public Property VacationAccrueType() As Nullable(Of Short)
        Get
            Return Me._VacationAccrueType
        End Get
        Set
            If (Me._VacationAccrueType.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._VacationAccrueType = value
                Me.SendPropertyChanged("VacationAccrueType")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SickAccrueType", DbType:="SmallInt")>  _
    Public Property SickAccrueType() As Nullable(Of Short)
        Get
            Return Me._SickAccrueType
        End Get
        Set
            If (Me._SickAccrueType.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SickAccrueType = value
                Me.SendPropertyChanged("SickAccrueType")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Nullable date with the same tick-based comparison as the other DateTime setters.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VacationStartAccrualDate", DbType:="DateTime")>  _
    Public Property VacationStartAccrualDate() As Nullable(Of DateTime)
        Get
            Return Me._VacationStartAccrualDate
        End Get
        Set
            If (Me._VacationStartAccrualDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._VacationStartAccrualDate = value
                Me.SendPropertyChanged("VacationStartAccrualDate")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SickStartAccrualDate", DbType:="DateTime")>  _
    Public Property SickStartAccrualDate() As Nullable(Of DateTime)
        Get
            Return Me._SickStartAccrualDate
        End Get
        Set
            If (Me._SickStartAccrualDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SickStartAccrualDate = value
                Me.SendPropertyChanged("SickStartAccrualDate")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Bit column, three-state in memory.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BoxW4Step2", DbType:="Bit")>  _
    Public Property BoxW4Step2() As Nullable(Of Boolean)
        Get
            Return Me._BoxW4Step2
        End Get
        Set
            If (Me._BoxW4Step2.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._BoxW4Step2 = value
                Me.SendPropertyChanged("BoxW4Step2")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FML", DbType:="Bit")>  _
    Public Property FML() As Nullable(Of Boolean)
        Get
            Return Me._FML
        End Get
        Set
            If (Me._FML.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FML = value
                Me.SendPropertyChanged("FML")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NOT NULL Int stored separately from the string EmpID. Nothing here keeps the two in step.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmpIDInt", DbType:="Int NOT NULL")>  _
    Public Property EmpIDInt() As Integer
        Get
            Return Me._EmpIDInt
        End Get
        Set
            ' A plain = comparison suffices for a non-nullable Integer.
            If ((Me._EmpIDInt = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._EmpIDInt = value
                Me.SendPropertyChanged("EmpIDInt")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NOT NULL and CanBeNull false, but the constructor leaves the field Nothing. The value must
    ''' be assigned before an insert, or the row breaks the column rule.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14b_1Code", DbType:="NVarChar(5) NOT NULL", CanBeNull:=false)>  _
    Public Property Field14b_1Code() As String
        Get
            Return Me._Field14b_1Code
        End Get
        Set
            If (String.Equals(Me._Field14b_1Code, value) = false) Then
                Me.SendPropertyChanging
                Me._Field14b_1Code = value
                Me.SendPropertyChanged("Field14b_1Code")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Same NOT NULL rule as Field14b_1Code. Both start as Nothing on a new object.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Field14b_2Code", DbType:="NVarChar(5) NOT NULL", CanBeNull:=false)>  _
    Public Property Field14b_2Code() As String
        Get
            Return Me._Field14b_2Code
        End Get
        Set
            If (String.Equals(Me._Field14b_2Code, value) = false) Then
                Me.SendPropertyChanging
                Me._Field14b_2Code = value
                Me.SendPropertyChanged("Field14b_2Code")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Child side of the AccountID association. AlternateAccount on this row is matched to Id on
    ''' GL_ChartOfAccounts, and IsForeignKey marks this class as the one holding the key.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AccountID", Storage:="_GL_ChartOfAccounts", ThisKey:="AlternateAccount", OtherKey:="Id", IsForeignKey:=true)>  _
    Public Property GL_ChartOfAccounts() As GL_ChartOfAccounts
        Get
            ' Reading Entity can trigger a deferred load through the DataContext that materialised
            ' this row, when deferred loading is on.
            Return Me._GL_ChartOfAccounts.Entity
        End Get
        Set
            ' Captured before anything changes, so the old entity can still be detached after the
            ' field is overwritten.
            Dim previousValue As GL_ChartOfAccounts = Me._GL_ChartOfAccounts.Entity
            ' The body runs when the entity changes or when the reference has never been loaded or
            ' assigned. For example, assigning Nothing to a fresh object with both sides Nothing
            ' still runs, which marks the reference as assigned and clears AlternateAccount.
            If (((previousValue Is value)  _
                        = false)  _
                        OrElse (Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                ' The reference is cleared before Remove is called. If removal on the other side
                ' assigns this property back to Nothing, the re-entrant call finds previousValue
                ' already Nothing and exits instead of looping.
                If (Not (previousValue) Is Nothing) Then
                    Me._GL_ChartOfAccounts.Entity = Nothing
                    previousValue.PR_EmployeeInfo.Remove(Me)
                End If
                ' The reference is set before Add. An Add that calls back with Me then sees
                ' previousValue Is value and stops.
                Me._GL_ChartOfAccounts.Entity = value
                If (Not (value) Is Nothing) Then
                    value.PR_EmployeeInfo.Add(Me)
                    ' Written to the field, not the AlternateAccount property, so the only
                    ' PropertyChanged raised is the one for GL_ChartOfAccounts below.
                    Me._AlternateAccount = value.Id
                Else
                    ' Assigning Nothing clears the key, so the saved row gets NULL in
                    ' AlternateAccount.
                    Me._AlternateAccount = CType(Nothing,Nullable(Of Long))
                End If
                ' Listeners bound to AlternateAccount receive no event for this key change. Only
                ' this association name is reported.
                Me.SendPropertyChanged("GL_ChartOfAccounts")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Child side of the AddressID association. IdAddress on this row pairs with Id on
    ''' Main_AddressInfo.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_Main_AddressInfo", ThisKey:="IdAddress,IdAddress,IdAddress,IdAddress,IdAddress,IdAddress", OtherKey:="Id,Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property Main_AddressInfo() As Main_AddressInfo
        Get
            Return Me._Main_AddressInfo.Entity
        End Get
        Set
            ' Holds the old address so this employee can be taken out of its PR_EmployeeInfo
            ' collection.
            Dim previousValue As Main_AddressInfo = Me._Main_AddressInfo.Entity
            If (((previousValue Is value)  _
                        = false)  _
                        OrElse (Me._Main_AddressInfo.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    ' Clearing the entity first means that a nested assignment of Nothing during
                    ' Remove exits at the guard above.
                    Me._Main_AddressInfo.Entity = Nothing
                    previousValue.PR_EmployeeInfo.Remove(Me)
                End If
                Me._Main_AddressInfo.Entity = value
                If (Not (value) Is Nothing) Then
                    ' This employee joins the new address's PR_EmployeeInfo collection before the
                    ' key is copied.
                    value.PR_EmployeeInfo.Add(Me)
                    ' Copied straight into the field, so no IdAddress event fires. Readers of
                    ' IdAddress see the new key as soon as this line runs.
                    Me._IdAddress = value.Id
                Else
                    ' Assigning Nothing leaves IdAddress as Nothing, which is NULL in the row.
                    Me._IdAddress = CType(Nothing,Nullable(Of Long))
                End If
                Me.SendPropertyChanged("Main_AddressInfo")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Parent side: Id on this row pairs with EmpID on each PR_DirectDepositInfo. DeleteRule NO
    ''' ACTION declares no cascade for those child rows.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmpID", Storage:="_PR_DirectDepositInfo", ThisKey:="Id,Id,Id,Id", OtherKey:="EmpID,EmpID,EmpID,EmpID", DeleteRule:="NO ACTION")>  _
    Public Property PR_DirectDepositInfo() As EntitySet(Of PR_DirectDepositInfo)
        Get
            ' Always returns the one EntitySet made in the constructor, never a copy.
            Return Me._PR_DirectDepositInfo
        End Get
        Set
            ' Assign fills the existing set with the items of value instead of swapping the
            ' instance. The attach and detach callbacks therefore run for items that enter or
            ' leave.
            Me._PR_DirectDepositInfo.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Parent side of the EmpID association for PR_EmployeeMiscDefault, matched on that child's
    ''' EmpID.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmpID", Storage:="_PR_EmployeeMiscDefault", ThisKey:="Id,Id,Id,Id", OtherKey:="EmpID,EmpID,EmpID,EmpID", DeleteRule:="NO ACTION")>  _
    Public Property PR_EmployeeMiscDefault() As EntitySet(Of PR_EmployeeMiscDefault)
        Get
            Return Me._PR_EmployeeMiscDefault
        End Get
        Set
            ' Replacing the contents this way keeps the constructor's callbacks attached to the
            ' collection.
            Me._PR_EmployeeMiscDefault.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Same parent-side mapping for PR_EmployeePayDefault rows, keyed by their EmpID.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmpID", Storage:="_PR_EmployeePayDefault", ThisKey:="Id,Id,Id,Id", OtherKey:="EmpID,EmpID,EmpID,EmpID", DeleteRule:="NO ACTION")>  _
    Public Property PR_EmployeePayDefault() As EntitySet(Of PR_EmployeePayDefault)
        Get
            Return Me._PR_EmployeePayDefault
        End Get
        Set
            Me._PR_EmployeePayDefault.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Here the child key is named EmployeeID on PR_TimeCard, not EmpID, though it still pairs with
    ''' this row's Id.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmpID", Storage:="_PR_TimeCard", ThisKey:="Id,Id,Id,Id", OtherKey:="EmployeeID,EmployeeID,EmployeeID,EmployeeID", DeleteRule:="NO ACTION")>  _
    Public Property PR_TimeCard() As EntitySet(Of PR_TimeCard)
        Get
            Return Me._PR_TimeCard
        End Get
        Set
            ' Time cards added through Assign pass through attach_PR_TimeCard, and those removed
            ' pass through detach_PR_TimeCard.
            Me._PR_TimeCard.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Check register rows link to this employee through their IdEmployee column.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmployeeID", Storage:="_Main_CheckRegister", ThisKey:="Id,Id,Id,Id", OtherKey:="IdEmployee,IdEmployee,IdEmployee,IdEmployee", DeleteRule:="NO ACTION")>  _
    Public Property Main_CheckRegister() As EntitySet(Of Main_CheckRegister)
        Get
            Return Me._Main_CheckRegister
        End Get
        Set
            ' Same Assign-based replacement as the other collections, so the attach and detach
            ' callbacks for Main_CheckRegister run.
            Me._Main_CheckRegister.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Pre-tax default rows match on EmpID against this row's Id.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmployeeID", Storage:="_PR_EmployeePreTaxDefault", ThisKey:="Id,Id,Id,Id", OtherKey:="EmpID,EmpID,EmpID,EmpID", DeleteRule:="NO ACTION")>  _
    Public Property PR_EmployeePreTaxDefault() As EntitySet(Of PR_EmployeePreTaxDefault)
        Get
            Return Me._PR_EmployeePreTaxDefault
        End Get
        Set
            Me._PR_EmployeePreTaxDefault.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Vacation and sick rows are keyed by EmpID, like most of the child sets here.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmployeeID", Storage:="_PR_VacationAndSick", ThisKey:="Id,Id,Id,Id", OtherKey:="EmpID,EmpID,EmpID,EmpID", DeleteRule:="NO ACTION")>  _
    Public Property PR_VacationAndSick() As EntitySet(Of PR_VacationAndSick)
        Get
            Return Me._PR_VacationAndSick
        End Get
        Set
            Me._PR_VacationAndSick.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' W2 information rows are the last child collection, also keyed by EmpID.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmployeeID", Storage:="_PR_W2Information", ThisKey:="Id,Id,Id,Id", OtherKey:="EmpID,EmpID,EmpID,EmpID", DeleteRule:="NO ACTION")>  _
    Public Property PR_W2Information() As EntitySet(Of PR_W2Information)
        Get
            Return Me._PR_W2Information
        End Get
        Set
            Me._PR_W2Information.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Child side of the LocalID association. LocalID on this row pairs with Id on PR_LocalityCode.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LocalID", Storage:="_PR_LocalityCode", ThisKey:="LocalID,LocalID,LocalID", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
    Public Property PR_LocalityCode() As PR_LocalityCode
        Get
            Return Me._PR_LocalityCode.Entity
        End Get
        Set
            ' Kept so the old locality's PR_EmployeeInfo collection can drop this employee.
            Dim previousValue As PR_LocalityCode = Me._PR_LocalityCode.Entity
            If (((previousValue Is value)  _
                        = false)  _
                        OrElse (Me._PR_LocalityCode.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    ' Cleared before Remove so that any re-entrant assignment of Nothing stops at
                    ' the guard.
                    Me._PR_LocalityCode.Entity = Nothing
                    previousValue.PR_EmployeeInfo.Remove(Me)
                End If
                Me._PR_LocalityCode.Entity = value
                If (Not (value) Is Nothing) Then
                    value.PR_EmployeeInfo.Add(Me)
                    ' The key goes into _LocalID directly, so the LocalID setter and its events
                    ' are skipped.
                    Me._LocalID = value.Id
                Else
                    Me._LocalID = CType(Nothing,Nullable(Of Long))
                End If
                Me.SendPropertyChanged("PR_LocalityCode")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Second child-side reference to PR_LocalityCode, joined through OLocalID. The association has
    ''' no Name in its attribute.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Storage:="_OtherLocalID", ThisKey:="OLocalID,OLocalID", OtherKey:="Id,Id", IsForeignKey:=true)>  _
    Public Property OtherLocalID() As PR_LocalityCode
        Get
            Return Me._OtherLocalID.Entity
        End Get
        Set
            ' Same sequence as PR_LocalityCode: capture, detach old, attach new, copy key.
            Dim previousValue As PR_LocalityCode = Me._OtherLocalID.Entity
            If (((previousValue Is value)  _
                        = false)  _
                        OrElse (Me._OtherLocalID.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._OtherLocalID.Entity = Nothing
                    previousValue.PR_EmployeeInfo.Remove(Me)
                End If
                Me._OtherLocalID.Entity = value
                If (Not (value) Is Nothing) Then
                    ' This employee is added to the same-named PR_EmployeeInfo collection on the
                    ' locality that the LocalID reference uses.
                    value.PR_EmployeeInfo.Add(Me)
                    ' OLocalID receives the locality's Id without raising its own property events.
                    Me._OLocalID = value.Id
                Else
                    ' Assigning Nothing here leaves OLocalID as NULL when the row is saved.
                    Me._OLocalID = CType(Nothing,Nullable(Of Long))
                End If
                Me.SendPropertyChanged("OtherLocalID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Protected Overridable, so a derived class can intercept every pre-change notification. Every
    ''' setter, association setter and child callback calls it before modifying state.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        ' The shared empty-name args are reused on every call.
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub
    
    ''' <summary>
    ''' Receives the property or association name from each setter and builds fresh args for every
    ''' call.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
    
    ''' <summary>
    ''' Runs when a PR_DirectDepositInfo is added to this employee's set. It raises PropertyChanging
    ''' on this parent first, then points the child's PR_EmployeeInfo back here.
    ''' </summary>
    Private Sub attach_PR_DirectDepositInfo(ByVal entity As PR_DirectDepositInfo)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Me
    End Sub
    
    ''' <summary>
    ''' Runs when a PR_DirectDepositInfo leaves the set. Setting the child's PR_EmployeeInfo to
    ''' Nothing drops its link to this employee.
    ''' </summary>
    Private Sub detach_PR_DirectDepositInfo(ByVal entity As PR_DirectDepositInfo)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Nothing
    End Sub
    
    ''' <summary>
    ''' Same attach pattern for misc default rows: notify first, then set the child's back reference
    ''' to Me.
    ''' </summary>
    Private Sub attach_PR_EmployeeMiscDefault(ByVal entity As PR_EmployeeMiscDefault)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Me
    End Sub
    
    ''' <summary>
    ''' Detaching a misc default row clears its back reference.
    ''' </summary>
    Private Sub detach_PR_EmployeeMiscDefault(ByVal entity As PR_EmployeeMiscDefault)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Nothing
    End Sub
    
    ''' <summary>
    ''' Pay default rows gain their back reference to this employee here.
    ''' </summary>
    Private Sub attach_PR_EmployeePayDefault(ByVal entity As PR_EmployeePayDefault)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Me
    End Sub
    
    ''' <summary>
    ''' A removed pay default row has its PR_EmployeeInfo set to Nothing.
    ''' </summary>
    Private Sub detach_PR_EmployeePayDefault(ByVal entity As PR_EmployeePayDefault)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Nothing
    End Sub
    
    ''' <summary>
    ''' Time cards are attached the same way even though their key column is EmployeeID.
    ''' </summary>
    Private Sub attach_PR_TimeCard(ByVal entity As PR_TimeCard)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Me
    End Sub
    
    ''' <summary>
    ''' Time cards removed from the set lose their link here.
    ''' </summary>
    Private Sub detach_PR_TimeCard(ByVal entity As PR_TimeCard)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Nothing
    End Sub
    
    ''' <summary>
    ''' Check register rows added to the set point their PR_EmployeeInfo at this employee.
    ''' </summary>
    Private Sub attach_Main_CheckRegister(ByVal entity As Main_CheckRegister)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Me
    End Sub
    
    ''' <summary>
    ''' A check register row leaving the set gets its PR_EmployeeInfo cleared.
    ''' </summary>
    Private Sub detach_Main_CheckRegister(ByVal entity As Main_CheckRegister)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Nothing
    End Sub
    
    ''' <summary>
    ''' Attach for pre-tax defaults: a change notice on this object, then the child's back
    ''' reference.
    ''' </summary>
    Private Sub attach_PR_EmployeePreTaxDefault(ByVal entity As PR_EmployeePreTaxDefault)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Me
    End Sub
    
    ''' <summary>
    ''' Pre-tax default rows leaving the collection are unlinked from this employee.
    ''' </summary>
    Private Sub detach_PR_EmployeePreTaxDefault(ByVal entity As PR_EmployeePreTaxDefault)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Nothing
    End Sub
    
    ''' <summary>
    ''' Vacation and sick rows added to the set are linked back to this employee.
    ''' </summary>
    Private Sub attach_PR_VacationAndSick(ByVal entity As PR_VacationAndSick)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Me
    End Sub
    
    ''' <summary>
    ''' Removing a vacation and sick row clears its employee reference.
    ''' </summary>
    Private Sub detach_PR_VacationAndSick(ByVal entity As PR_VacationAndSick)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Nothing
    End Sub
    
    ''' <summary>
    ''' W2 information rows join through the same notify-then-link sequence.
    ''' </summary>
    Private Sub attach_PR_W2Information(ByVal entity As PR_W2Information)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Me
    End Sub
    
    ''' <summary>
    ''' The last detach callback. A removed W2 information row has its PR_EmployeeInfo set to
    ''' Nothing.
    ''' </summary>
    Private Sub detach_PR_W2Information(ByVal entity As PR_W2Information)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Nothing
    End Sub
End Class
