' Maps one PR_EmployeeInfo row onto a LINQ to SQL entity. Each column lives in a private field
' behind a property. The setter compares the new value with the stored one and, on a difference,
' raises PropertyChanging, writes the field and raises PropertyChanged with the property name; a
' DataContext uses these events to track edits. Four single references each pair an EntityRef with
' a nullable key field, and their setters keep both ends of the link and the key in step. Eight
' child EntitySet collections are built in the constructor with callbacks that point each added
' child back at this entity, or clear that link on removal.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel
Namespace WindowsApplication_1099
''' <summary>
''' The TableAttribute carries no Name, so LINQ to SQL maps the class to a table named after the
''' class, PR_EmployeeInfo.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class PR_EmployeeInfo
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared instance serves every property of every PR_EmployeeInfo object. Its PropertyName
    ''' is String.Empty, so a PropertyChanging handler learns that the entity is about to change but
    ''' not which member. The member name arrives only through PropertyChanged. LINQ to SQL needs no
    ''' more than this notice to keep a copy of the original values.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    ''' <summary>
    ''' Each ColumnAttribute below names a field like this one as its Storage. LINQ to SQL therefore
    ''' fills these fields directly when it materializes a row, and no change events fire during
    ''' loading.
    ''' </summary>
    Private _EmpID As String
    
    Private _LName As String
    
    Private _FName As String
    
    Private _MInitial As String
    
    Private _SSN As String
    
    ''' <summary>
    ''' Nullable fields hold Nothing for a database NULL, which stays distinct from 0 or False. A
    ''' freshly constructed object starts with every one of them at Nothing.
    ''' </summary>
    Private _EmpType As System.Nullable(Of Short)
    
    Private _DeptID As System.Nullable(Of Long)
    
    Private _Class As System.Nullable(Of Short)
    
    Private _DateHired As System.Nullable(Of Date)
    
    Private _DateOfLastRaise As System.Nullable(Of Date)
    
    Private _DateOfTermination As System.Nullable(Of Date)
    
    Private _DateOfBirth As System.Nullable(Of Date)
    
    Private _DirectDeposit As System.Nullable(Of Boolean)
    
    Private _FWT As System.Nullable(Of Boolean)
    
    Private _FICA As System.Nullable(Of Boolean)
    
    Private _FUTA As System.Nullable(Of Boolean)
    
    Private _MED As System.Nullable(Of Boolean)
    
    Private _SWT As System.Nullable(Of Boolean)
    
    Private _SDI As System.Nullable(Of Boolean)
    
    Private _SUI As System.Nullable(Of Boolean)
    
    Private _Local As System.Nullable(Of Boolean)
    
    Private _OLocal As System.Nullable(Of Boolean)
    
    Private _WC As System.Nullable(Of Boolean)
    
    Private _EIC As System.Nullable(Of Boolean)
    
    Private _XFWT As System.Nullable(Of Boolean)
    
    Private _XSWT As System.Nullable(Of Boolean)
    
    Private _XLocal As System.Nullable(Of Boolean)
    
    Private _XOLocal As System.Nullable(Of Boolean)
    
    Private _PayPeriod As System.Nullable(Of Short)
    
    Private _FedExempt As System.Nullable(Of Short)
    
    Private _FWTFixedAmount As System.Nullable(Of Short)
    
    Private _FWTValue As System.Nullable(Of Decimal)
    
    Private _FWTType As System.Nullable(Of Short)
    
    Private _StateExempt As System.Nullable(Of Short)
    
    Private _SWTFixedAmount As System.Nullable(Of Short)
    
    Private _SWTValue As System.Nullable(Of Decimal)
    
    Private _SWTType As System.Nullable(Of Short)
    
    Private _LocalID As System.Nullable(Of Long)
    
    Private _OLocalID As System.Nullable(Of Long)
    
    Private _EICAmount As System.Nullable(Of Decimal)
    
    Private _WCRate As System.Nullable(Of Single)
    
    Private _AlternateAccount As System.Nullable(Of Long)
    
    Private _ExemptTipCredit As System.Nullable(Of Boolean)
    
    Private _W2_1 As System.Nullable(Of Boolean)
    
    Private _W2_2 As System.Nullable(Of Boolean)
    
    Private _W2_3 As System.Nullable(Of Boolean)
    
    Private _AddCode1 As String
    
    Private _AddCode2 As String
    
    Private _Memo As String
    
    ''' <summary>
    ''' This is a plain Long, so a new object holds 0 here until the database assigns the identity
    ''' value on insert.
    ''' </summary>
    Private _Id As Long
    
    Private _Male As System.Nullable(Of Boolean)
    
    Private _StateCode As String
    
    Private _StateOtherCode As String
    
    Private _SUICode As String
    
    Private _IdAddress As System.Nullable(Of Long)
    
    Private _BusinessName As String
    
    Private _FederalID As String
    
    Private _FederalMaritalStatus As System.Nullable(Of Short)
    
    Private _StateMaritalStatus As System.Nullable(Of Short)
    
    Private _BoxFor1099 As String
    
    Private _CreateDate As System.Nullable(Of Date)
    
    Private _ChangedDate As System.Nullable(Of Date)
    
    Private _SpecialEmpType As System.Nullable(Of Boolean)
    
    Private _EmployeeFlagInfo As System.Nullable(Of Integer)
    
    Private _UpdateVacationAndSick As System.Nullable(Of Boolean)
    
    Private _VacationAccrueType As System.Nullable(Of Short)
    
    Private _SickAccrueType As System.Nullable(Of Short)
    
    Private _VacationStartAccrualDate As System.Nullable(Of Date)
    
    Private _SickStartAccrualDate As System.Nullable(Of Date)
    
    Private _BoxW4Step2 As System.Nullable(Of Boolean)
    
    Private _FML As System.Nullable(Of Boolean)
    
    ''' <summary>
    ''' This field is not nullable, so a new object starts at 0, and the setter treats 0 as an
    ''' ordinary stored value when it compares.
    ''' </summary>
    Private _EmpIDInt As Integer
    
    Private _Field14b_1Code As String
    
    Private _Field14b_2Code As String
    
    ''' <summary>
    ''' Each EntityRef field is paired with a key field, and the reference setters rewrite that key.
    ''' The pairs are _GL_ChartOfAccounts with _AlternateAccount, _Main_AddressInfo with _IdAddress,
    ''' _PR_LocalityCode with _LocalID, and _OtherLocalID with _OLocalID.
    ''' </summary>
    Private _GL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)
    
    Private _Main_AddressInfo As EntityRef(Of Main_AddressInfo)
    
    ''' <summary>
    ''' The EntitySet fields hold the one-to-many child rows. They are created once in the
    ''' constructor and never replaced; the public setters copy into them through Assign.
    ''' </summary>
    Private _PR_DirectDepositInfo As EntitySet(Of PR_DirectDepositInfo)
    
    Private _PR_EmployeeMiscDefault As EntitySet(Of PR_EmployeeMiscDefault)
    
    Private _PR_EmployeePayDefault As EntitySet(Of PR_EmployeePayDefault)
    
    Private _PR_TimeCard As EntitySet(Of PR_TimeCard)
    
    Private _Main_CheckRegister As EntitySet(Of Main_CheckRegister)
    
    Private _PR_EmployeePreTaxDefault As EntitySet(Of PR_EmployeePreTaxDefault)
    
    Private _PR_VacationAndSick As EntitySet(Of PR_VacationAndSick)
    
    Private _PR_W2Information As EntitySet(Of PR_W2Information)
    
    ''' <summary>
    ''' Both this field and _OtherLocalID refer to PR_LocalityCode, through different key fields
    ''' (_LocalID and _OLocalID). On the locality side they are kept in two separate collections.
    ''' </summary>
    Private _PR_LocalityCode As EntityRef(Of PR_LocalityCode)
    
    Private _OtherLocalID As EntityRef(Of PR_LocalityCode)
    
    ''' <summary>
    ''' Wires up the relationship fields before any property is used. Every scalar field keeps its
    ''' language default: Nothing for nullable and String fields, 0 for _Id and _EmpIDInt.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' CType(Nothing, ...) yields the default EntityRef structure, with Entity Nothing and
        ' HasLoadedOrAssignedValue False. The matching key setter therefore accepts changes until
        ' the reference is assigned or loaded.
        Me._GL_ChartOfAccounts = CType(Nothing,EntityRef(Of GL_ChartOfAccounts))
        Me._Main_AddressInfo = CType(Nothing,EntityRef(Of Main_AddressInfo))
        ' LINQ to SQL calls the first delegate when an item is added to the set and the second
        ' when one is removed. In this way the child's back reference follows its membership in
        ' the collection.
        Me._PR_DirectDepositInfo = New EntitySet(Of PR_DirectDepositInfo)(AddressOf Me.attach_PR_DirectDepositInfo, AddressOf Me.detach_PR_DirectDepositInfo)
        Me._PR_EmployeeMiscDefault = New EntitySet(Of PR_EmployeeMiscDefault)(AddressOf Me.attach_PR_EmployeeMiscDefault, AddressOf Me.detach_PR_EmployeeMiscDefault)
        Me._PR_EmployeePayDefault = New EntitySet(Of PR_EmployeePayDefault)(AddressOf Me.attach_PR_EmployeePayDefault, AddressOf Me.detach_PR_EmployeePayDefault)
        Me._PR_TimeCard = New EntitySet(Of PR_TimeCard)(AddressOf Me.attach_PR_TimeCard, AddressOf Me.detach_PR_TimeCard)
        Me._Main_CheckRegister = New EntitySet(Of Main_CheckRegister)(AddressOf Me.attach_Main_CheckRegister, AddressOf Me.detach_Main_CheckRegister)
        Me._PR_EmployeePreTaxDefault = New EntitySet(Of PR_EmployeePreTaxDefault)(AddressOf Me.attach_PR_EmployeePreTaxDefault, AddressOf Me.detach_PR_EmployeePreTaxDefault)
        Me._PR_VacationAndSick = New EntitySet(Of PR_VacationAndSick)(AddressOf Me.attach_PR_VacationAndSick, AddressOf Me.detach_PR_VacationAndSick)
        Me._PR_W2Information = New EntitySet(Of PR_W2Information)(AddressOf Me.attach_PR_W2Information, AddressOf Me.detach_PR_W2Information)
        Me._PR_LocalityCode = CType(Nothing,EntityRef(Of PR_LocalityCode))
        Me._OtherLocalID = CType(Nothing,EntityRef(Of PR_LocalityCode))
    End Sub
    
    ''' <summary>
    ''' The setter accepts Nothing and strings of any length. The NOT NULL rule and the 15-character
    ''' limit take effect only when the row is written to the database.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmpID", DbType:="NVarChar(15) NOT NULL", CanBeNull:=false)>  _
    Public Property EmpID() As String
        Get
            Return Me._EmpID
        End Get
        Set
            ' Shared String.Equals compares ordinally, is case-sensitive and tolerates Nothing on
            ' either side. Changing "e1" to "E1" raises both events, and Nothing to "" also counts
            ' as a change. Setting the stored value again raises nothing.
            If (String.Equals(Me._EmpID, value) = false) Then
                ' PropertyChanging must fire before the field is written so a change tracker can
                ' record the original value. Raising it after the assignment would hand the
                ' tracker the new value as if it were the original.
                Me.SendPropertyChanging
                Me._EmpID = value
                ' The string passed here must match the property name exactly, or data-bound
                ' listeners will not refresh the member.
                Me.SendPropertyChanged("EmpID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' No length check happens here. A value longer than 50 characters stays in memory and fails
    ''' only when saved.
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
    ''' The Short type already confines values to -32768..32767; any narrower set of codes is not
    ''' enforced by this class.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmpType", DbType:="SmallInt")>  _
    Public Property EmpType() As System.Nullable(Of Short)
        Get
            Return Me._EmpType
        End Get
        Set
            ' Nullable.Equals treats two Nothing values as equal and Nothing versus 0 as
            ' different. Setting 0 over a stored Nothing raises both events, while setting Nothing
            ' over Nothing raises none.
            If (Me._EmpType.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._EmpType = value
                Me.SendPropertyChanged("EmpType")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DeptID", DbType:="BigInt")>  _
    Public Property DeptID() As System.Nullable(Of Long)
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
    ''' Class is a Visual Basic keyword, so the property name is bracketed. Name:="Class" keeps the
    ''' column name unchanged.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Class", Storage:="_Class", DbType:="SmallInt")>  _
    Public Property [Class]() As System.Nullable(Of Short)
        Get
            Return Me._Class
        End Get
        Set
            If (Me._Class.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Class = value
                ' The event carries "Class" without brackets, which is the name binding code sees
                ' via reflection.
                Me.SendPropertyChanged("Class")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateHired", DbType:="DateTime")>  _
    Public Property DateHired() As System.Nullable(Of Date)
        Get
            Return Me._DateHired
        End Get
        Set
            ' Date equality compares ticks only and ignores DateTimeKind. A value that differs
            ' from the stored one only in Kind raises no events and is not written.
            If (Me._DateHired.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DateHired = value
                Me.SendPropertyChanged("DateHired")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateOfLastRaise", DbType:="DateTime")>  _
    Public Property DateOfLastRaise() As System.Nullable(Of Date)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateOfTermination", DbType:="DateTime")>  _
    Public Property DateOfTermination() As System.Nullable(Of Date)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateOfBirth", DbType:="DateTime")>  _
    Public Property DateOfBirth() As System.Nullable(Of Date)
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
    ''' The Bit columns map to Nullable(Of Boolean), so each flag has three states: True, False and
    ''' Nothing. Callers testing the flag must handle Nothing separately from False.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DirectDeposit", DbType:="Bit")>  _
    Public Property DirectDeposit() As System.Nullable(Of Boolean)
        Get
            Return Me._DirectDeposit
        End Get
        Set
            If (Me._DirectDeposit.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DirectDeposit = value
                Me.SendPropertyChanged("DirectDeposit")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FWT", DbType:="Bit")>  _
    Public Property FWT() As System.Nullable(Of Boolean)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FICA", DbType:="Bit")>  _
    Public Property FICA() As System.Nullable(Of Boolean)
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
    Public Property FUTA() As System.Nullable(Of Boolean)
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
    Public Property MED() As System.Nullable(Of Boolean)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SWT", DbType:="Bit")>  _
    Public Property SWT() As System.Nullable(Of Boolean)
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
    Public Property SDI() As System.Nullable(Of Boolean)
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
    Public Property SUI() As System.Nullable(Of Boolean)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Local", DbType:="Bit")>  _
    Public Property Local() As System.Nullable(Of Boolean)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OLocal", DbType:="Bit")>  _
    Public Property OLocal() As System.Nullable(Of Boolean)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WC", DbType:="Bit")>  _
    Public Property WC() As System.Nullable(Of Boolean)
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
    Public Property EIC() As System.Nullable(Of Boolean)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_XFWT", DbType:="Bit")>  _
    Public Property XFWT() As System.Nullable(Of Boolean)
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
    Public Property XSWT() As System.Nullable(Of Boolean)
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
    Public Property XLocal() As System.Nullable(Of Boolean)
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
    Public Property XOLocal() As System.Nullable(Of Boolean)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PayPeriod", DbType:="SmallInt")>  _
    Public Property PayPeriod() As System.Nullable(Of Short)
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
    ''' Like the other SmallInt columns, this accepts any Short, including negatives; no range
    ''' beyond the type is checked here.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FedExempt", DbType:="SmallInt")>  _
    Public Property FedExempt() As System.Nullable(Of Short)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FWTFixedAmount", DbType:="SmallInt")>  _
    Public Property FWTFixedAmount() As System.Nullable(Of Short)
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
    ''' The setter keeps full Decimal precision. Assigning 12.345 stores 12.345 in the field, and
    ''' the two-place scale of Decimal(18,2) is applied only by the database.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FWTValue", DbType:="Decimal(18,2)")>  _
    Public Property FWTValue() As System.Nullable(Of Decimal)
        Get
            Return Me._FWTValue
        End Get
        Set
            ' Decimal equality is numeric. Replacing 1.5 with 1.50 counts as no change and raises
            ' nothing, even though the two values carry different scales.
            If (Me._FWTValue.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FWTValue = value
                Me.SendPropertyChanged("FWTValue")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FWTType", DbType:="SmallInt")>  _
    Public Property FWTType() As System.Nullable(Of Short)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StateExempt", DbType:="SmallInt")>  _
    Public Property StateExempt() As System.Nullable(Of Short)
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
    Public Property SWTFixedAmount() As System.Nullable(Of Short)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SWTValue", DbType:="Decimal(18,2)")>  _
    Public Property SWTValue() As System.Nullable(Of Decimal)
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
    Public Property SWTType() As System.Nullable(Of Short)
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
    ''' LocalID is the key field for the PR_LocalityCode reference, named as ThisKey in that
    ''' association.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LocalID", DbType:="BigInt")>  _
    Public Property LocalID() As System.Nullable(Of Long)
        Get
            Return Me._LocalID
        End Get
        Set
            ' The equality test runs before the reference guard. Re-assigning the current key
            ' succeeds even after the reference is loaded; only a different value reaches the
            ' throw.
            If (Me._LocalID.Equals(value) = false) Then
                ' This throws ForeignKeyReferenceAlreadyHasValueException once PR_LocalityCode has
                ' been loaded or assigned. Example: after reading PR_LocalityCode loads a
                ' locality, setting LocalID to another number throws. Change the locality through
                ' the PR_LocalityCode property instead, which rewrites _LocalID itself.
                If (Me._PR_LocalityCode.HasLoadedOrAssignedValue OrElse Me._PR_LocalityCode.HasLoadedOrAssignedValue) Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                ' This point is reached only while the reference is untouched. The EntityRef is
                ' not updated to agree with the new key here.
                Me.SendPropertyChanging
                Me._LocalID = value
                Me.SendPropertyChanged("LocalID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OLocalID", DbType:="BigInt")>  _
    Public Property OLocalID() As System.Nullable(Of Long)
        Get
            Return Me._OLocalID
        End Get
        Set
            If (Me._OLocalID.Equals(value) = false) Then
                ' The same rule applies to the second locality link: once OtherLocalID is loaded
                ' or assigned, a different OLocalID is refused.
                If (Me._OtherLocalID.HasLoadedOrAssignedValue OrElse Me._OtherLocalID.HasLoadedOrAssignedValue) Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._OLocalID = value
                Me.SendPropertyChanged("OLocalID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EICAmount", DbType:="Decimal(18,2)")>  _
    Public Property EICAmount() As System.Nullable(Of Decimal)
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
    ''' A Real column maps to Single. Single equality treats NaN as equal to NaN, so storing NaN
    ''' over NaN raises no events.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WCRate", DbType:="Real")>  _
    Public Property WCRate() As System.Nullable(Of Single)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AlternateAccount", DbType:="BigInt")>  _
    Public Property AlternateAccount() As System.Nullable(Of Long)
        Get
            Return Me._AlternateAccount
        End Get
        Set
            ' Same order as the other key setters: equal values return quietly before the
            ' GL_ChartOfAccounts reference is checked.
            If (Me._AlternateAccount.Equals(value) = false) Then
                ' A loaded or assigned GL_ChartOfAccounts blocks direct edits to AlternateAccount.
                ' Assigning GL_ChartOfAccounts writes _AlternateAccount without passing through
                ' this guard.
                If (Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue) Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._AlternateAccount = value
                Me.SendPropertyChanged("AlternateAccount")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ExemptTipCredit", DbType:="Bit")>  _
    Public Property ExemptTipCredit() As System.Nullable(Of Boolean)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_W2_1", DbType:="Bit")>  _
    Public Property W2_1() As System.Nullable(Of Boolean)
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
    Public Property W2_2() As System.Nullable(Of Boolean)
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
    Public Property W2_3() As System.Nullable(Of Boolean)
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
    ''' Id is the primary key and database-generated. With AutoSync OnInsert, LINQ to SQL reads the
    ''' identity back after insert and stores it through the _Id storage field, without calling this
    ''' setter.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            ' Long values are compared with = here, since neither side can be Nothing.
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' This is a three-state flag, so Nothing is kept apart from False.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Male", DbType:="Bit")>  _
    Public Property Male() As System.Nullable(Of Boolean)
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
    ''' Writing this key does not update the Main_AddressInfo reference, and it throws once that
    ''' reference has been loaded or assigned. The two agree only when the address is set through
    ''' Main_AddressInfo.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idAddress", Storage:="_IdAddress", DbType:="BigInt")>  _
    Public Property IdAddress() As System.Nullable(Of Long)
        Get
            Return Me._IdAddress
        End Get
        Set
            If (Me._IdAddress.Equals(value) = false) Then
                If (Me._Main_AddressInfo.HasLoadedOrAssignedValue) Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FederalMaritalStatus", DbType:="SmallInt")>  _
    Public Property FederalMaritalStatus() As System.Nullable(Of Short)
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
    Public Property StateMaritalStatus() As System.Nullable(Of Short)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
    Public Property CreateDate() As System.Nullable(Of Date)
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
    Public Property ChangedDate() As System.Nullable(Of Date)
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
    Public Property SpecialEmpType() As System.Nullable(Of Boolean)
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
    ''' A nullable Int column. The setter applies no interpretation to the stored number and
    ''' compares it as a whole.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmployeeFlagInfo", DbType:="Int")>  _
    Public Property EmployeeFlagInfo() As System.Nullable(Of Integer)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVacationAndSick", DbType:="Bit")>  _
    Public Property UpdateVacationAndSick() As System.Nullable(Of Boolean)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VacationAccrueType", DbType:="SmallInt")>  _
    Public Property VacationAccrueType() As System.Nullable(Of Short)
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
    Public Property SickAccrueType() As System.Nullable(Of Short)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VacationStartAccrualDate", DbType:="DateTime")>  _
    Public Property VacationStartAccrualDate() As System.Nullable(Of Date)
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
    Public Property SickStartAccrualDate() As System.Nullable(Of Date)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BoxW4Step2", DbType:="Bit")>  _
    Public Property BoxW4Step2() As System.Nullable(Of Boolean)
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
    Public Property FML() As System.Nullable(Of Boolean)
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
    ''' This column is NOT NULL and typed Integer, so it cannot hold Nothing. Until set, it holds 0,
    ''' which is what a save would write.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmpIDInt", DbType:="Int NOT NULL")>  _
    Public Property EmpIDInt() As Integer
        Get
            Return Me._EmpIDInt
        End Get
        Set
            If ((Me._EmpIDInt = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._EmpIDInt = value
                Me.SendPropertyChanged("EmpIDInt")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' These two codes are NOT NULL columns, but a new object holds Nothing in them until they are
    ''' assigned.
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
    ''' IsForeignKey marks this side as the owner of the key. AlternateAccount on this row matches
    ''' Id on GL_ChartOfAccounts.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AccountID", Storage:="_GL_ChartOfAccounts", ThisKey:="AlternateAccount", OtherKey:="Id", IsForeignKey:=true)>  _
    Public Property GL_ChartOfAccounts() As GL_ChartOfAccounts
        Get
            ' When this entity is attached to a DataContext with deferred loading, the first read
            ' loads the account. That load sets HasLoadedOrAssignedValue, after which changing
            ' AlternateAccount throws.
            Return Me._GL_ChartOfAccounts.Entity
        End Get
        Set
            Dim previousValue As GL_ChartOfAccounts = Me._GL_ChartOfAccounts.Entity
            ' The setter proceeds when the value differs, or when the reference was never loaded
            ' or assigned. So a first assignment of Nothing still runs and marks the reference as
            ' assigned.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing) _
                            = false) Then
                    ' The reference is cleared before the old account's collection is touched, so
                    ' any code run by Remove sees this row already unlinked.
                    Me._GL_ChartOfAccounts.Entity = Nothing
                    ' This takes this row out of the previous account's PR_EmployeeInfo
                    ' collection, so the reverse side no longer lists it.
                    previousValue.PR_EmployeeInfo.Remove(Me)
                End If
                Me._GL_ChartOfAccounts.Entity = value
                If ((value Is Nothing) _
                            = false) Then
                    ' The new account's collection gains this row, keeping both directions of the
                    ' link consistent in memory.
                    value.PR_EmployeeInfo.Add(Me)
                    ' The key is written to the field, not through AlternateAccount, whose setter
                    ' would now throw because the reference is assigned. Only the
                    ' GL_ChartOfAccounts change event is raised. Example: assigning an account
                    ' whose Id is 42 leaves AlternateAccount at 42.
                    Me._AlternateAccount = CType(value.Id,Long)
                Else
                    ' Assigning Nothing detaches the account and sets the key to Nothing, which
                    ' becomes NULL on save.
                    Me._AlternateAccount = CType(Nothing,Nullable(Of Long))
                End If
                Me.SendPropertyChanged("GL_ChartOfAccounts")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_Main_AddressInfo", ThisKey:="IdAddress,IdAddress,IdAddress,IdAddress,IdAddress,IdAddress", OtherKey:="Id,Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property Main_AddressInfo() As Main_AddressInfo
        Get
            Return Me._Main_AddressInfo.Entity
        End Get
        Set
            ' This follows the same sequence as GL_ChartOfAccounts: compare, notify, unlink from
            ' the old address's PR_EmployeeInfo collection, link the new one, then rewrite the
            ' key.
            Dim previousValue As Main_AddressInfo = Me._Main_AddressInfo.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Main_AddressInfo.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing) _
                            = false) Then
                    Me._Main_AddressInfo.Entity = Nothing
                    previousValue.PR_EmployeeInfo.Remove(Me)
                End If
                Me._Main_AddressInfo.Entity = value
                If ((value Is Nothing) _
                            = false) Then
                    value.PR_EmployeeInfo.Add(Me)
                    ' The key comes from the new address's Id. Example: an address with Id 9
                    ' leaves IdAddress at 9, and no IdAddress change event is raised.
                    Me._IdAddress = CType(value.Id,Long)
                    Me._IdAddress = CType(value.Id,Long)
                    Me._IdAddress = CType(value.Id,Long)
                    Me._IdAddress = CType(value.Id,Long)
                    Me._IdAddress = CType(value.Id,Long)
                    Me._IdAddress = CType(value.Id,Long)
                Else
                    Me._IdAddress = CType(Nothing,Nullable(Of Long))
                    Me._IdAddress = CType(Nothing,Nullable(Of Long))
                    Me._IdAddress = CType(Nothing,Nullable(Of Long))
                    Me._IdAddress = CType(Nothing,Nullable(Of Long))
                    Me._IdAddress = CType(Nothing,Nullable(Of Long))
                    Me._IdAddress = CType(Nothing,Nullable(Of Long))
                End If
                Me.SendPropertyChanged("Main_AddressInfo")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The children match this row's Id against their EmpID. DeleteRule NO ACTION means deleting
    ''' this row does not remove them.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmpID", Storage:="_PR_DirectDepositInfo", ThisKey:="Id,Id,Id,Id", OtherKey:="EmpID,EmpID,EmpID,EmpID", DeleteRule:="NO ACTION")>  _
    Public Property PR_DirectDepositInfo() As EntitySet(Of PR_DirectDepositInfo)
        Get
            Return Me._PR_DirectDepositInfo
        End Get
        Set
            ' Assign replaces the contents of the existing set rather than the set object. Removed
            ' items pass through the detach callback and added ones through attach.
            Me._PR_DirectDepositInfo.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmpID", Storage:="_PR_EmployeeMiscDefault", ThisKey:="Id,Id,Id,Id", OtherKey:="EmpID,EmpID,EmpID,EmpID", DeleteRule:="NO ACTION")>  _
    Public Property PR_EmployeeMiscDefault() As EntitySet(Of PR_EmployeeMiscDefault)
        Get
            Return Me._PR_EmployeeMiscDefault
        End Get
        Set
            Me._PR_EmployeeMiscDefault.Assign(value)
        End Set
    End Property
    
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
    ''' Time cards join on their EmployeeID column rather than EmpID.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmpID", Storage:="_PR_TimeCard", ThisKey:="Id,Id,Id,Id", OtherKey:="EmployeeID,EmployeeID,EmployeeID,EmployeeID", DeleteRule:="NO ACTION")>  _
    Public Property PR_TimeCard() As EntitySet(Of PR_TimeCard)
        Get
            Return Me._PR_TimeCard
        End Get
        Set
            Me._PR_TimeCard.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Check register rows join on their IdEmployee column.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmployeeID", Storage:="_Main_CheckRegister", ThisKey:="Id,Id,Id,Id", OtherKey:="IdEmployee,IdEmployee,IdEmployee,IdEmployee", DeleteRule:="NO ACTION")>  _
    Public Property Main_CheckRegister() As EntitySet(Of Main_CheckRegister)
        Get
            Return Me._Main_CheckRegister
        End Get
        Set
            Me._Main_CheckRegister.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmployeeID", Storage:="_PR_EmployeePreTaxDefault", ThisKey:="Id,Id,Id,Id", OtherKey:="EmpID,EmpID,EmpID,EmpID", DeleteRule:="NO ACTION")>  _
    Public Property PR_EmployeePreTaxDefault() As EntitySet(Of PR_EmployeePreTaxDefault)
        Get
            Return Me._PR_EmployeePreTaxDefault
        End Get
        Set
            Me._PR_EmployeePreTaxDefault.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmployeeID", Storage:="_PR_VacationAndSick", ThisKey:="Id,Id,Id,Id", OtherKey:="EmpID,EmpID,EmpID,EmpID", DeleteRule:="NO ACTION")>  _
    Public Property PR_VacationAndSick() As EntitySet(Of PR_VacationAndSick)
        Get
            Return Me._PR_VacationAndSick
        End Get
        Set
            Me._PR_VacationAndSick.Assign(value)
        End Set
    End Property
    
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
    ''' LocalID on this row matches Id on PR_LocalityCode.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LocalID", Storage:="_PR_LocalityCode", ThisKey:="LocalID,LocalID,LocalID", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
    Public Property PR_LocalityCode() As PR_LocalityCode
        Get
            Return Me._PR_LocalityCode.Entity
        End Get
        Set
            Dim previousValue As PR_LocalityCode = Me._PR_LocalityCode.Entity
            ' The same proceed rule as the other references applies: a different value, or a
            ' reference that has never been loaded or assigned.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._PR_LocalityCode.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing) _
                            = false) Then
                    Me._PR_LocalityCode.Entity = Nothing
                    ' Unlinking uses the locality's PR_EmployeeInfo collection, which is specific
                    ' to this LocalID link.
                    previousValue.PR_EmployeeInfo.Remove(Me)
                End If
                Me._PR_LocalityCode.Entity = value
                If ((value Is Nothing) _
                            = false) Then
                    value.PR_EmployeeInfo.Add(Me)
                    ' The key follows the new locality's Id. Example: a locality with Id 3 gives
                    ' LocalID 3; assigning Nothing gives Nothing.
                    Me._LocalID = CType(value.Id,Long)
                    Me._LocalID = CType(value.Id,Long)
                    Me._LocalID = CType(value.Id,Long)
                Else
                    Me._LocalID = CType(Nothing,Nullable(Of Long))
                    Me._LocalID = CType(Nothing,Nullable(Of Long))
                    Me._LocalID = CType(Nothing,Nullable(Of Long))
                End If
                Me.SendPropertyChanged("PR_LocalityCode")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' This association has no Name and joins OLocalID to Id on PR_LocalityCode.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Storage:="_OtherLocalID", ThisKey:="OLocalID,OLocalID", OtherKey:="Id,Id", IsForeignKey:=true)>  _
    Public Property OtherLocalID() As PR_LocalityCode
        Get
            Return Me._OtherLocalID.Entity
        End Get
        Set
            Dim previousValue As PR_LocalityCode = Me._OtherLocalID.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._OtherLocalID.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing) _
                            = false) Then
                    Me._OtherLocalID.Entity = Nothing
                    ' This link uses the locality's OtherLocalID collection, not PR_EmployeeInfo.
                    ' A row pointing at the same locality through both keys therefore appears once
                    ' in each collection, and the two links are maintained independently.
                    previousValue.OtherLocalID.Remove(Me)
                End If
                Me._OtherLocalID.Entity = value
                If ((value Is Nothing) _
                            = false) Then
                    value.OtherLocalID.Add(Me)
                    ' The key follows the new locality's Id, written to the field so the OLocalID
                    ' guard is not triggered.
                    Me._OLocalID = CType(value.Id,Long)
                    Me._OLocalID = CType(value.Id,Long)
                Else
                    Me._OLocalID = CType(Nothing,Nullable(Of Long))
                    Me._OLocalID = CType(Nothing,Nullable(Of Long))
                End If
                Me.SendPropertyChanged("OtherLocalID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' PropertyChanging always carries the shared empty-name arguments. Only PropertyChanged
    ''' identifies the member that changed.
    ''' </summary>
    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Overridable, so a subclass can add work before each change. An override should still raise
    ''' the event, or LINQ to SQL change tracking loses its notice.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub
    
    ''' <summary>
    ''' A fresh PropertyChangedEventArgs is built for each call, carrying the member name given by
    ''' the caller.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
    
    ''' <summary>
    ''' The EntitySet runs this when a PR_DirectDepositInfo is added. It announces a change on this
    ''' row, then assigns the child's PR_EmployeeInfo property to this object.
    ''' </summary>
    Private Sub attach_PR_DirectDepositInfo(ByVal entity As PR_DirectDepositInfo)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Me
    End Sub
    
    ''' <summary>
    ''' This runs on removal from the set. It announces a change on this row and sets the child's
    ''' PR_EmployeeInfo to Nothing.
    ''' </summary>
    Private Sub detach_PR_DirectDepositInfo(ByVal entity As PR_DirectDepositInfo)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Nothing
    End Sub
    
    Private Sub attach_PR_EmployeeMiscDefault(ByVal entity As PR_EmployeeMiscDefault)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Me
    End Sub
    
    Private Sub detach_PR_EmployeeMiscDefault(ByVal entity As PR_EmployeeMiscDefault)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Nothing
    End Sub
    
    Private Sub attach_PR_EmployeePayDefault(ByVal entity As PR_EmployeePayDefault)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Me
    End Sub
    
    Private Sub detach_PR_EmployeePayDefault(ByVal entity As PR_EmployeePayDefault)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Nothing
    End Sub
    
    ''' <summary>
    ''' Time cards follow the same pattern: adding one to the set assigns this row as its
    ''' PR_EmployeeInfo.
    ''' </summary>
    Private Sub attach_PR_TimeCard(ByVal entity As PR_TimeCard)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Me
    End Sub
    
    Private Sub detach_PR_TimeCard(ByVal entity As PR_TimeCard)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Nothing
    End Sub
    
    ''' <summary>
    ''' Check register rows are linked the same way when added to Main_CheckRegister.
    ''' </summary>
    Private Sub attach_Main_CheckRegister(ByVal entity As Main_CheckRegister)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Me
    End Sub
    
    Private Sub detach_Main_CheckRegister(ByVal entity As Main_CheckRegister)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Nothing
    End Sub
    
    Private Sub attach_PR_EmployeePreTaxDefault(ByVal entity As PR_EmployeePreTaxDefault)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Me
    End Sub
    
    Private Sub detach_PR_EmployeePreTaxDefault(ByVal entity As PR_EmployeePreTaxDefault)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Nothing
    End Sub
    
    Private Sub attach_PR_VacationAndSick(ByVal entity As PR_VacationAndSick)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Me
    End Sub
    
    Private Sub detach_PR_VacationAndSick(ByVal entity As PR_VacationAndSick)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Nothing
    End Sub
    
    ''' <summary>
    ''' Adding a PR_W2Information child assigns this row as its parent, keeping the child consistent
    ''' with the collection it joined.
    ''' </summary>
    Private Sub attach_PR_W2Information(ByVal entity As PR_W2Information)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Me
    End Sub
    
    ''' <summary>
    ''' Removing a PR_W2Information child from the set clears its PR_EmployeeInfo reference after
    ''' announcing the change on this row.
    ''' </summary>
    Private Sub detach_PR_W2Information(ByVal entity As PR_W2Information)
        Me.SendPropertyChanging
        entity.PR_EmployeeInfo = Nothing
    End Sub
    
End Class
End Namespace
