' Maps one row of a table that, with no Name on TableAttribute, takes the class name
' PR_PayInformation. Scalar properties carry the row's columns, and five association properties
' link the row to a check register entry, a department, a description and two locality rows. When
' a scalar value differs, its setter runs the Changing hook, the shared PropertyChanging event,
' the field write, PropertyChanged with the property name, and then the Changed hook. Each
' association setter keeps three things in step: its EntityRef, the other side's collection of
' lines, and the key field that ThisKey names.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class PR_PayInformation
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared instance serves every changing event, so its property name is always empty. A
    ''' PropertyChanging listener cannot tell from these args which property is about to change,
    ''' only that this record is.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    ''' <summary>
    ''' Backing field for TaxMethod. When a row loads, LINQ to SQL fills it directly through the
    ''' Storage name on the column attribute, so loading runs no setter, hook or event. The same
    ''' holds for every field named as a Storage below.
    ''' </summary>
    Private _TaxMethod As Nullable(Of Short)
    
    Private _PayMethod As String
    
    ''' <summary>
    ''' Single in memory and Real in the database. With Option Strict Off, a Double such as 0.1
    ''' assigned through Rate is narrowed to Single first, so reading it back as a Double gives
    ''' about 0.100000001 rather than 0.1.
    ''' </summary>
    Private _Rate As Nullable(Of Single)
    
    Private _RegHours As Nullable(Of Integer)
    
    Private _OTHours As Nullable(Of Integer)
    
    Private _DTHours As Nullable(Of Integer)
    
    Private _RegAmount As Nullable(Of Decimal)
    
    Private _OTAmount As Nullable(Of Decimal)
    
    Private _DTAmount As Nullable(Of Decimal)
    
    Private _PCNumber As Nullable(Of Single)
    
    Private _PCAmount As Nullable(Of Decimal)
    
    Private _TotalAmount As Nullable(Of Decimal)
    
    Private _WorkCompRate As Nullable(Of Single)
    
    Private _StateCode As String
    
    Private _SUICode As String
    
    ''' <summary>
    ''' Key for the Main_Departments link. It has its own setter, and the Main_Departments setter
    ''' also writes this field directly, without running the DeptID hooks or events.
    ''' </summary>
    Private _DeptID As Nullable(Of Long)
    
    ''' <summary>
    ''' Key for the Main_CheckRegister link. The Main_CheckRegister setter writes it directly as
    ''' well, so it can change without any PostID hook or event running.
    ''' </summary>
    Private _PostID As Nullable(Of Long)
    
    ''' <summary>
    ''' This is the only numeric field that is not Nullable, so it can never hold Nothing. A new
    ''' instance starts at 0.
    ''' </summary>
    Private _Id As Long
    
    Private _StateOtherCode As String
    
    ''' <summary>
    ''' Key behind PR_Descriptions. The PR_Descriptions setter assigns it directly whenever a
    ''' description is set or cleared.
    ''' </summary>
    Private _IdDescription As Nullable(Of Long)
    
    Private _PayType As Nullable(Of Boolean)
    
    ''' <summary>
    ''' Key behind PR_LocalityCode. It is separate from _IdOtherLocal, and both may hold the same
    ''' locality id when both links name one row.
    ''' </summary>
    Private _IdLocal As Nullable(Of Long)
    
    ''' <summary>
    ''' Key behind OtherLocalID. The OtherLocalID setter writes it directly, and nothing compares it
    ''' with _IdLocal.
    ''' </summary>
    Private _IdOtherLocal As Nullable(Of Long)
    
    Private _EFlagInfo As Nullable(Of Integer)
    
    Private _PTFlagInfo As Nullable(Of Integer)
    
    Private _Pay09Retroactive As Nullable(Of Decimal)
    
    Private _Pay15MedicalPaid As Nullable(Of Decimal)

    Private _Pay00Regular As Nullable(Of Decimal)

    Private _Pay01Overtime As Nullable(Of Decimal)

    Private _Pay02Vacation As Nullable(Of Decimal)

    Private _Pay03Sick As Nullable(Of Decimal)

    Private _Pay04WorkersComp As Nullable(Of Decimal)

    Private _Pay05Premium As Nullable(Of Decimal)

    Private _Pay06Holiday As Nullable(Of Decimal)

    Private _Pay07Misc As Nullable(Of Decimal)

    Private _Pay08JuryDuty As Nullable(Of Decimal)

    Private _PayTypeLine As String

    Private _EmployeeSubjectInfo As String

    Private _EmployeeSubjectCdeNo As String

    Private _EmployeeSubjectID As String

    Private _CheckNumber As String

    ''' <summary>
    ''' Holds whole numbers only, next to _HourlyRateAmount, which keeps two decimal places. Nothing
    ''' in the class relates the two.
    ''' </summary>
    Private _HourlyRate As Nullable(Of Integer)

    Private _HourlyRateAmount As Nullable(Of Decimal)

    Private _Pay20NonTax As Nullable(Of Decimal)

    Private _Pay21NonTaxVendorInsurance As Nullable(Of Decimal)

    Private _PayCheckType As String

    Private _PayTitle As String

    Private _PayAddress As String

    Private _PayCity As String

    Private _PayState As String
    
    ''' <summary>
    ''' EntityRef is a structure, so these fields are usable without being assigned in the
    ''' constructor. An unloaded or unset reference returns Nothing from Entity.
    ''' </summary>
    Private _Main_CheckRegister As EntityRef(Of Main_CheckRegister)
    
    ''' <summary>
    ''' Holds the loaded or assigned department. The Main_Departments setter compares against it and
    ''' keeps DeptID equal to its Id.
    ''' </summary>
    Private _Main_Departments As EntityRef(Of Main_Departments)
    
    ''' <summary>
    ''' Holds the loaded or assigned description. It stays paired with _IdDescription through the
    ''' PR_Descriptions setter.
    ''' </summary>
    Private _PR_Descriptions As EntityRef(Of PR_Descriptions)
    
    ''' <summary>
    ''' The first of two references to a PR_LocalityCode row. It is paired with _IdLocal.
    ''' </summary>
    Private _PR_LocalityCode As EntityRef(Of PR_LocalityCode)
    
    ''' <summary>
    ''' A second reference to a PR_LocalityCode row, kept apart from _PR_LocalityCode. Each keeps
    ''' its own loaded-or-assigned state, so loading one does not load the other.
    ''' </summary>
    Private _OtherLocalID As EntityRef(Of PR_LocalityCode)
    
    #Region "Extensibility Method Definitions"
    Partial Private Sub OnLoaded()
    End Sub
    Partial Private Sub OnValidate(ByVal action As ChangeAction)
    End Sub
    Partial Private Sub OnCreated()
    End Sub
    Partial Private Sub OnTaxMethodChanging(ByVal value As Nullable(Of Short))
    End Sub
    Partial Private Sub OnTaxMethodChanged()
    End Sub
    Partial Private Sub OnPayMethodChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnPayMethodChanged()
    End Sub
    Partial Private Sub OnRateChanging(ByVal value As Nullable(Of Single))
    End Sub
    Partial Private Sub OnRateChanged()
    End Sub
    Partial Private Sub OnRegHoursChanging(ByVal value As Nullable(Of Integer))
    End Sub
    Partial Private Sub OnRegHoursChanged()
    End Sub
    Partial Private Sub OnOTHoursChanging(ByVal value As Nullable(Of Integer))
    End Sub
    Partial Private Sub OnOTHoursChanged()
    End Sub
    Partial Private Sub OnDTHoursChanging(ByVal value As Nullable(Of Integer))
    End Sub
    Partial Private Sub OnDTHoursChanged()
    End Sub
    Partial Private Sub OnRegAmountChanging(ByVal value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnRegAmountChanged()
    End Sub
    Partial Private Sub OnOTAmountChanging(ByVal value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnOTAmountChanged()
    End Sub
    Partial Private Sub OnDTAmountChanging(ByVal value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnDTAmountChanged()
    End Sub
    Partial Private Sub OnPCNumberChanging(ByVal value As Nullable(Of Single))
    End Sub
    Partial Private Sub OnPCNumberChanged()
    End Sub
    Partial Private Sub OnPCAmountChanging(ByVal value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnPCAmountChanged()
    End Sub
    Partial Private Sub OnTotalAmountChanging(ByVal value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnTotalAmountChanged()
    End Sub
    Partial Private Sub OnWorkCompRateChanging(ByVal value As Nullable(Of Single))
    End Sub
    Partial Private Sub OnWorkCompRateChanged()
    End Sub
    Partial Private Sub OnStateCodeChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnStateCodeChanged()
    End Sub
    Partial Private Sub OnSUICodeChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnSUICodeChanged()
    End Sub
    Partial Private Sub OnDeptIDChanging(ByVal value As Nullable(Of Long))
    End Sub
    Partial Private Sub OnDeptIDChanged()
    End Sub
    Partial Private Sub OnPostIDChanging(ByVal value As Nullable(Of Long))
    End Sub
    Partial Private Sub OnPostIDChanged()
    End Sub
    Partial Private Sub OnIdChanging(ByVal value As Long)
    End Sub
    Partial Private Sub OnIdChanged()
    End Sub
    Partial Private Sub OnStateOtherCodeChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnStateOtherCodeChanged()
    End Sub
    Partial Private Sub OnIdDescriptionChanging(ByVal value As Nullable(Of Long))
    End Sub
    Partial Private Sub OnIdDescriptionChanged()
    End Sub
    Partial Private Sub OnPayTypeChanging(ByVal value As Nullable(Of Boolean))
    End Sub
    Partial Private Sub OnPayTypeChanged()
    End Sub
    Partial Private Sub OnIdLocalChanging(ByVal value As Nullable(Of Long))
    End Sub
    Partial Private Sub OnIdLocalChanged()
    End Sub
    Partial Private Sub OnIdOtherLocalChanging(ByVal value As Nullable(Of Long))
    End Sub
    Partial Private Sub OnIdOtherLocalChanged()
    End Sub
    Partial Private Sub OnEFlagInfoChanging(ByVal value As Nullable(Of Integer))
    End Sub
    Partial Private Sub OnEFlagInfoChanged()
    End Sub
    Partial Private Sub OnPTFlagInfoChanging(ByVal value As Nullable(Of Integer))
    End Sub
    Partial Private Sub OnPTFlagInfoChanged()
    End Sub
    Partial Private Sub OnPay09RetroactiveChanging(ByVal value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnPay09RetroactiveChanged()
    End Sub
    Partial Private Sub OnPay15MedicalPaidChanging(ByVal value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnPay15MedicalPaidChanged()
    End Sub
    Partial Private Sub OnPay00RegularChanging(ByVal value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnPay00RegularChanged()
    End Sub
    Partial Private Sub OnPay01OvertimeChanging(ByVal value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnPay01OvertimeChanged()
    End Sub
    Partial Private Sub OnPay02VacationChanging(ByVal value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnPay02VacationChanged()
    End Sub
    Partial Private Sub OnPay03SickChanging(ByVal value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnPay03SickChanged()
    End Sub
    Partial Private Sub OnPay04WorkersCompChanging(ByVal value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnPay04WorkersCompChanged()
    End Sub
    Partial Private Sub OnPay05PremiumChanging(ByVal value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnPay05PremiumChanged()
    End Sub
    Partial Private Sub OnPay06HolidayChanging(ByVal value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnPay06HolidayChanged()
    End Sub
    Partial Private Sub OnPay07MiscChanging(ByVal value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnPay07MiscChanged()
    End Sub
    Partial Private Sub OnPay08JuryDutyChanging(ByVal value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnPay08JuryDutyChanged()
    End Sub
    Partial Private Sub OnPayTypeLineChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnPayTypeLineChanged()
    End Sub
    Partial Private Sub OnEmployeeSubjectInfoChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnEmployeeSubjectInfoChanged()
    End Sub
    Partial Private Sub OnEmployeeSubjectCdeNoChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnEmployeeSubjectCdeNoChanged()
    End Sub
    Partial Private Sub OnEmployeeSubjectIDChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnEmployeeSubjectIDChanged()
    End Sub
    Partial Private Sub OnCheckNumberChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnCheckNumberChanged()
    End Sub
    Partial Private Sub OnHourlyRateChanging(ByVal value As Nullable(Of Integer))
    End Sub
    Partial Private Sub OnHourlyRateChanged()
    End Sub
    Partial Private Sub OnHourlyRateAmountChanging(ByVal value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnHourlyRateAmountChanged()
    End Sub
    Partial Private Sub OnPay20NonTaxChanging(ByVal value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnPay20NonTaxChanged()
    End Sub
    Partial Private Sub OnPay21NonTaxVendorInsuranceChanging(ByVal value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnPay21NonTaxVendorInsuranceChanged()
    End Sub
    Partial Private Sub OnPayCheckTypeChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnPayCheckTypeChanged()
    End Sub
    Partial Private Sub OnPayTitleChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnPayTitleChanged()
    End Sub
    Partial Private Sub OnPayAddressChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnPayAddressChanged()
    End Sub
    Partial Private Sub OnPayCityChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnPayCityChanged()
    End Sub
    Partial Private Sub OnPayStateChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnPayStateChanged()
    End Sub
    #End Region
    
    ''' <summary>
    ''' OnCreated runs after all fields hold their defaults: Nothing for every nullable field and
    ''' string, and 0 for Id. An implementation can set starting values here.
    ''' </summary>
    Public Sub New()
        ' LINQ to SQL also uses this parameterless constructor when it builds an instance for a
        ' loaded row. An OnCreated implementation therefore runs before the column fields are
        ' filled, and at that point it sees only defaults.
        MyBase.New
        ' Implementations of OnCreated that assign properties go through the setters, so listeners
        ' attached later do not see those changes.
        OnCreated
    End Sub
    
    ''' <summary>
    ''' SmallInt maps to Short, so TaxMethod holds -32768 to 32767. With Option Strict Off,
    ''' assigning an Integer such as 40000 compiles but fails with an overflow at run time, during
    ''' the conversion and before this setter runs.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxMethod", DbType:="SmallInt")>  _
    Public Property TaxMethod() As Nullable(Of Short)
        Get
            Return Me._TaxMethod
        End Get
        Set
            ' Nullable equality treats two empty values as equal, so setting null over null raises
            ' nothing and does not mark the record dirty. This is the same pattern every scalar
            ' property below follows.
            If (Me._TaxMethod.Equals(value) = false) Then
                ' This hook runs before any event is raised and before the field changes. If an
                ' implementation throws, the value and the change state both stay as they were.
                Me.OnTaxMethodChanging(value)
                ' The changing event must fire before the field is written. LINQ to SQL change
                ' tracking reacts to it by keeping the record's current values as originals.
                ' Moving the assignment above it would record the new value as the original, and
                ' the update could be lost or miscompared on submit.
                Me.SendPropertyChanging
                ' Only after this write do reads of TaxMethod return the new value, including
                ' reads from PropertyChanged handlers.
                Me._TaxMethod = value
                ' The string passed must match the property name exactly. Bindings and listeners
                ' match on it, so renaming the property means changing this text as well.
                Me.SendPropertyChanged("TaxMethod")
                ' The Changed hook runs last, after listeners have seen the new value. If it
                ' throws, the field keeps the new value and the change is already recorded. A
                ' throw from the Changing hook leaves both untouched.
                Me.OnTaxMethodChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The column holds one character. A longer value is not checked here and fails only when the
    ''' database receives it on submit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PayMethod", DbType:="NVarChar(1)")>  _
    Public Property PayMethod() As String
        Get
            Return Me._PayMethod
        End Get
        Set
            ' String.Equals is ordinal and case-sensitive, so "a" over "A" counts as a change.
            ' Null and an empty string are different values here, and switching between them
            ' raises both events.
            If (String.Equals(Me._PayMethod, value) = false) Then
                ' The hook receives the proposed value while the field still holds the old one, so
                ' an implementation can compare the two. It cannot change what gets stored,
                ' because the parameter is passed ByVal.
                Me.OnPayMethodChanging(value)
                Me.SendPropertyChanging
                Me._PayMethod = value
                Me.SendPropertyChanged("PayMethod")
                Me.OnPayMethodChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Real maps to Single, which holds about seven significant digits. 15.5 is stored exactly, but
    ''' 0.1 is not, so comparing a reloaded rate with = against a Decimal or Double literal can
    ''' fail.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Rate", DbType:="Real")>  _
    Public Property Rate() As Nullable(Of Single)
        Get
            Return Me._Rate
        End Get
        Set
            ' Single.Equals compares exact values. Setting 15.5 over 15.5 raises nothing, but a
            ' value that differs only in its last bit, such as one reached by arithmetic, counts
            ' as a change and marks the record dirty.
            If (Me._Rate.Equals(value) = false) Then
                Me.OnRateChanging(value)
                Me.SendPropertyChanging
                Me._Rate = value
                Me.SendPropertyChanged("Rate")
                Me.OnRateChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Hours are whole numbers in the database and in this type. A value such as 7.5 cannot be
    ''' held, so any fractional-hour convention has to live in the code that fills this.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RegHours", DbType:="Int")>  _
    Public Property RegHours() As Nullable(Of Integer)
        Get
            Return Me._RegHours
        End Get
        Set
            ' With Option Strict Off, a Double assigned to RegHours compiles and is rounded to the
            ' nearest even whole number before this setter runs. For example, 7.5 arrives as 8 and
            ' 6.5 arrives as 6.
            If (Me._RegHours.Equals(value) = false) Then
                Me.OnRegHoursChanging(value)
                Me.SendPropertyChanging
                Me._RegHours = value
                Me.SendPropertyChanged("RegHours")
                Me.OnRegHoursChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' This is the same whole-number Int column type as RegHours. Nothing here limits it to zero or
    ''' more, so a negative count is stored and submitted as given.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OTHours", DbType:="Int")>  _
    Public Property OTHours() As Nullable(Of Integer)
        Get
            Return Me._OTHours
        End Get
        Set
            If (Me._OTHours.Equals(value) = false) Then
                Me.OnOTHoursChanging(value)
                Me.SendPropertyChanging
                Me._OTHours = value
                Me.SendPropertyChanged("OTHours")
                Me.OnOTHoursChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing ties DTHours to OTHours or RegHours. Each setter raises events for its own property
    ''' only, so a bound total built from the three must listen to all of them.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DTHours", DbType:="Int")>  _
    Public Property DTHours() As Nullable(Of Integer)
        Get
            Return Me._DTHours
        End Get
        Set
            If (Me._DTHours.Equals(value) = false) Then
                Me.OnDTHoursChanging(value)
                Me.SendPropertyChanging
                Me._DTHours = value
                Me.SendPropertyChanged("DTHours")
                Me.OnDTHoursChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The amount columns keep two decimal places. For example, 12.345 set here does not survive a
    ''' save-and-reload as 12.345, so totals compared before and after saving can differ in the last
    ''' place.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RegAmount", DbType:="Decimal(18,2)")>  _
    Public Property RegAmount() As Nullable(Of Decimal)
        Get
            Return Me._RegAmount
        End Get
        Set
            ' Decimal.Equals compares numeric value and ignores scale. Setting 1234.50 over 1234.5
            ' therefore raises no events and does not mark the record changed.
            If (Me._RegAmount.Equals(value) = false) Then
                Me.OnRegAmountChanging(value)
                Me.SendPropertyChanging
                Me._RegAmount = value
                Me.SendPropertyChanged("RegAmount")
                Me.OnRegAmountChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' No code here derives OTAmount from OTHours and a rate. The value is stored exactly as
    ''' assigned, and changing OTHours leaves it as it was.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OTAmount", DbType:="Decimal(18,2)")>  _
    Public Property OTAmount() As Nullable(Of Decimal)
        Get
            Return Me._OTAmount
        End Get
        Set
            If (Me._OTAmount.Equals(value) = false) Then
                Me.OnOTAmountChanging(value)
                Me.SendPropertyChanging
                Me._OTAmount = value
                Me.SendPropertyChanged("OTAmount")
                Me.OnOTAmountChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Decimal(18,2) holds at most 16 digits before the point. A larger amount passes the setter
    ''' but fails when it is submitted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DTAmount", DbType:="Decimal(18,2)")>  _
    Public Property DTAmount() As Nullable(Of Decimal)
        Get
            Return Me._DTAmount
        End Get
        Set
            If (Me._DTAmount.Equals(value) = false) Then
                Me.OnDTAmountChanging(value)
                Me.SendPropertyChanging
                Me._DTAmount = value
                Me.SendPropertyChanged("DTAmount")
                Me.OnDTAmountChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Stored as a Real like Rate, while PCAmount beside it is a two-place Decimal. Mixing the two
    ''' in arithmetic brings in Single rounding.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PCNumber", DbType:="Real")>  _
    Public Property PCNumber() As Nullable(Of Single)
        Get
            Return Me._PCNumber
        End Get
        Set
            ' Single.Equals counts NaN as equal to NaN. Setting NaN over NaN therefore raises no
            ' events, even though NaN = NaN is false.
            If (Me._PCNumber.Equals(value) = false) Then
                Me.OnPCNumberChanging(value)
                Me.SendPropertyChanging
                Me._PCNumber = value
                Me.SendPropertyChanged("PCNumber")
                Me.OnPCNumberChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PCAmount", DbType:="Decimal(18,2)")>  _
    Public Property PCAmount() As Nullable(Of Decimal)
        Get
            Return Me._PCAmount
        End Get
        Set
            If (Me._PCAmount.Equals(value) = false) Then
                Me.OnPCAmountChanging(value)
                Me.SendPropertyChanging
                Me._PCAmount = value
                Me.SendPropertyChanged("PCAmount")
                Me.OnPCAmountChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The setter stores the value as given and does not derive it from any other amount. Setting
    ''' RegAmount, OTAmount, DTAmount or PCAmount raises no event for TotalAmount, so a bound total
    ''' refreshes only when TotalAmount itself is set.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TotalAmount", DbType:="Decimal(18,2)")>  _
    Public Property TotalAmount() As Nullable(Of Decimal)
        Get
            Return Me._TotalAmount
        End Get
        Set
            If (Me._TotalAmount.Equals(value) = false) Then
                Me.OnTotalAmountChanging(value)
                Me.SendPropertyChanging
                Me._TotalAmount = value
                Me.SendPropertyChanged("TotalAmount")
                Me.OnTotalAmountChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' WorkCompRate is nullable like the other rates here. VB's lifted arithmetic turns any
    ''' expression that uses a Nothing WorkCompRate into Nothing, not zero.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WorkCompRate", DbType:="Real")>  _
    Public Property WorkCompRate() As Nullable(Of Single)
        Get
            Return Me._WorkCompRate
        End Get
        Set
            If (Me._WorkCompRate.Equals(value) = false) Then
                Me.OnWorkCompRateChanging(value)
                Me.SendPropertyChanging
                Me._WorkCompRate = value
                Me.SendPropertyChanged("WorkCompRate")
                Me.OnWorkCompRateChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Two characters are allowed, as in StateCode, SUICode and StateOtherCode. A longer string is
    ''' accepted by the setter and rejected by the database on submit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StateCode", DbType:="NVarChar(2)")>  _
    Public Property StateCode() As String
        Get
            Return Me._StateCode
        End Get
        Set
            If (String.Equals(Me._StateCode, value) = false) Then
                Me.OnStateCodeChanging(value)
                Me.SendPropertyChanging
                Me._StateCode = value
                Me.SendPropertyChanged("StateCode")
                Me.OnStateCodeChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' SUICode has the same two-character limit as StateCode. The two are independent fields with
    ''' separate hooks and events.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SUICode", DbType:="NVarChar(2)")>  _
    Public Property SUICode() As String
        Get
            Return Me._SUICode
        End Get
        Set
            If (String.Equals(Me._SUICode, value) = false) Then
                Me.OnSUICodeChanging(value)
                Me.SendPropertyChanging
                Me._SUICode = value
                Me.SendPropertyChanged("SUICode")
                Me.OnSUICodeChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Setting DeptID writes only the key and leaves _Main_Departments as it is. If DeptID changes
    ''' from 5 to 7, a department already held through Main_Departments still reads as the row with
    ''' Id 5.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DeptID", DbType:="BigInt")>  _
    Public Property DeptID() As Nullable(Of Long)
        Get
            Return Me._DeptID
        End Get
        Set
            If (Me._DeptID.Equals(value) = false) Then
                Me.OnDeptIDChanging(value)
                Me.SendPropertyChanging
                Me._DeptID = value
                Me.SendPropertyChanged("DeptID")
                Me.OnDeptIDChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' This is the key behind Main_CheckRegister. Assigning it here raises PostID events but no
    ''' Main_CheckRegister event, and it does not update any check register's PR_PayInformation
    ''' list.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostID", DbType:="BigInt")>  _
    Public Property PostID() As Nullable(Of Long)
        Get
            Return Me._PostID
        End Get
        Set
            If (Me._PostID.Equals(value) = false) Then
                Me.OnPostIDChanging(value)
                Me.SendPropertyChanging
                Me._PostID = value
                Me.SendPropertyChanged("PostID")
                Me.OnPostIDChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The database assigns this key on insert, and AutoSync copies it back afterwards. Before the
    ''' first submit a new record holds 0, so 0 cannot be told apart for unsaved records.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            ' Long is not nullable, so plain equality is enough here. It is the one setter that
            ' does not use Equals on a Nullable.
            If ((Me._Id = value)  _
                        = false) Then
                Me.OnIdChanging(value)
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
                Me.OnIdChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' StateOtherCode is kept separately from StateCode. Both accept the same two-character
    ''' strings, and neither setter looks at the other.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StateOtherCode", DbType:="NVarChar(2)")>  _
    Public Property StateOtherCode() As String
        Get
            Return Me._StateOtherCode
        End Get
        Set
            If (String.Equals(Me._StateOtherCode, value) = false) Then
                Me.OnStateOtherCodeChanging(value)
                Me.SendPropertyChanging
                Me._StateOtherCode = value
                Me.SendPropertyChanged("StateOtherCode")
                Me.OnStateOtherCodeChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Name ties this property to the column idDescription. Where Name is absent, as for most
    ''' properties here, the property name is used as the column name.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idDescription", Storage:="_IdDescription", DbType:="BigInt")>  _
    Public Property IdDescription() As Nullable(Of Long)
        Get
            Return Me._IdDescription
        End Get
        Set
            If (Me._IdDescription.Equals(value) = false) Then
                Me.OnIdDescriptionChanging(value)
                Me.SendPropertyChanging
                Me._IdDescription = value
                Me.SendPropertyChanged("IdDescription")
                Me.OnIdDescriptionChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A nullable Bit has three states: True, False and Nothing. Code that tests PayType must treat
    ''' Nothing separately and not as False.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PayType", DbType:="Bit")>  _
    Public Property PayType() As Nullable(Of Boolean)
        Get
            Return Me._PayType
        End Get
        Set
            ' Nullable(Of Boolean).Equals treats Nothing as unequal to False. Changing Nothing to
            ' False therefore raises both events and marks the record changed, even though both
            ' read as "not true".
            If (Me._PayType.Equals(value) = false) Then
                Me.OnPayTypeChanging(value)
                Me.SendPropertyChanging
                Me._PayType = value
                Me.SendPropertyChanged("PayType")
                Me.OnPayTypeChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Column idLocal holds the key behind PR_LocalityCode. Setting this property does not load or
    ''' replace that reference.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idLocal", Storage:="_IdLocal", DbType:="BigInt")>  _
    Public Property IdLocal() As Nullable(Of Long)
        Get
            Return Me._IdLocal
        End Get
        Set
            If (Me._IdLocal.Equals(value) = false) Then
                Me.OnIdLocalChanging(value)
                Me.SendPropertyChanging
                Me._IdLocal = value
                Me.SendPropertyChanged("IdLocal")
                Me.OnIdLocalChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Column idOtherLocal holds the key behind OtherLocalID. It may equal IdLocal when both links
    ''' name the same locality row.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idOtherLocal", Storage:="_IdOtherLocal", DbType:="BigInt")>  _
    Public Property IdOtherLocal() As Nullable(Of Long)
        Get
            Return Me._IdOtherLocal
        End Get
        Set
            If (Me._IdOtherLocal.Equals(value) = false) Then
                Me.OnIdOtherLocalChanging(value)
                Me.SendPropertyChanging
                Me._IdOtherLocal = value
                Me.SendPropertyChanged("IdOtherLocal")
                Me.OnIdOtherLocalChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' An Int column with no range or bit check here. Any Integer that is assigned is stored and
    ''' submitted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EFlagInfo", DbType:="Int")>  _
    Public Property EFlagInfo() As Nullable(Of Integer)
        Get
            Return Me._EFlagInfo
        End Get
        Set
            If (Me._EFlagInfo.Equals(value) = false) Then
                Me.OnEFlagInfoChanging(value)
                Me.SendPropertyChanging
                Me._EFlagInfo = value
                Me.SendPropertyChanged("EFlagInfo")
                Me.OnEFlagInfoChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' PTFlagInfo is independent of EFlagInfo. Each has its own hooks and events, and neither
    ''' setter reads the other.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PTFlagInfo", DbType:="Int")>  _
    Public Property PTFlagInfo() As Nullable(Of Integer)
        Get
            Return Me._PTFlagInfo
        End Get
        Set
            If (Me._PTFlagInfo.Equals(value) = false) Then
                Me.OnPTFlagInfoChanging(value)
                Me.SendPropertyChanging
                Me._PTFlagInfo = value
                Me.SendPropertyChanged("PTFlagInfo")
                Me.OnPTFlagInfoChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' No code here sums the Pay amounts or compares them with TotalAmount. Each setter touches
    ''' only its own field.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Pay09Retroactive", DbType:="Decimal(18,2)")>  _
    Public Property Pay09Retroactive() As Nullable(Of Decimal)
        Get
            Return Me._Pay09Retroactive
        End Get
        Set
            If (Me._Pay09Retroactive.Equals(value) = false) Then
                Me.OnPay09RetroactiveChanging(value)
                Me.SendPropertyChanging
                Me._Pay09Retroactive = value
                Me.SendPropertyChanged("Pay09Retroactive")
                Me.OnPay09RetroactiveChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Pay15MedicalPaid", DbType:="Decimal(18,2)")>  _
    Public Property Pay15MedicalPaid() As Nullable(Of Decimal)
        Get
            Return Me._Pay15MedicalPaid
        End Get
        Set
            If (Me._Pay15MedicalPaid.Equals(value) = false) Then
                Me.OnPay15MedicalPaidChanging(value)
                Me.SendPropertyChanging
                Me._Pay15MedicalPaid = value
                Me.SendPropertyChanged("Pay15MedicalPaid")
                Me.OnPay15MedicalPaidChanged
            End If
        End Set
    End Property

    ''' <summary>
    ''' Pay00Regular is separate from RegAmount. Setting one leaves the other unchanged and raises
    ''' no event for it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Pay00Regular", DbType:="Decimal(18,2)")>  _
    Public Property Pay00Regular() As Nullable(Of Decimal)
        Get
            Return Me._Pay00Regular
        End Get
        Set
            ' For a Nullable Decimal, Nothing and 0 are different values. Setting 0 over Nothing
            ' raises both events, and a submit then writes 0 instead of null.
            If (Me._Pay00Regular.Equals(value) = false) Then
                Me.OnPay00RegularChanging(value)
                Me.SendPropertyChanging
                Me._Pay00Regular = value
                Me.SendPropertyChanged("Pay00Regular")
                Me.OnPay00RegularChanged
            End If
        End Set
    End Property

    ''' <summary>
    ''' Pay01Overtime is likewise separate from OTAmount. The two can hold different values, and
    ''' both are submitted as given.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Pay01Overtime", DbType:="Decimal(18,2)")>  _
    Public Property Pay01Overtime() As Nullable(Of Decimal)
        Get
            Return Me._Pay01Overtime
        End Get
        Set
            If (Me._Pay01Overtime.Equals(value) = false) Then
                Me.OnPay01OvertimeChanging(value)
                Me.SendPropertyChanging
                Me._Pay01Overtime = value
                Me.SendPropertyChanged("Pay01Overtime")
                Me.OnPay01OvertimeChanged
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Pay02Vacation", DbType:="Decimal(18,2)")>  _
    Public Property Pay02Vacation() As Nullable(Of Decimal)
        Get
            Return Me._Pay02Vacation
        End Get
        Set
            If (Me._Pay02Vacation.Equals(value) = false) Then
                Me.OnPay02VacationChanging(value)
                Me.SendPropertyChanging
                Me._Pay02Vacation = value
                Me.SendPropertyChanged("Pay02Vacation")
                Me.OnPay02VacationChanged
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Pay03Sick", DbType:="Decimal(18,2)")>  _
    Public Property Pay03Sick() As Nullable(Of Decimal)
        Get
            Return Me._Pay03Sick
        End Get
        Set
            If (Me._Pay03Sick.Equals(value) = false) Then
                Me.OnPay03SickChanging(value)
                Me.SendPropertyChanging
                Me._Pay03Sick = value
                Me.SendPropertyChanged("Pay03Sick")
                Me.OnPay03SickChanged
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Pay04WorkersComp", DbType:="Decimal(18,2)")>  _
    Public Property Pay04WorkersComp() As Nullable(Of Decimal)
        Get
            Return Me._Pay04WorkersComp
        End Get
        Set
            If (Me._Pay04WorkersComp.Equals(value) = false) Then
                Me.OnPay04WorkersCompChanging(value)
                Me.SendPropertyChanging
                Me._Pay04WorkersComp = value
                Me.SendPropertyChanged("Pay04WorkersComp")
                Me.OnPay04WorkersCompChanged
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Pay05Premium", DbType:="Decimal(18,2)")>  _
    Public Property Pay05Premium() As Nullable(Of Decimal)
        Get
            Return Me._Pay05Premium
        End Get
        Set
            If (Me._Pay05Premium.Equals(value) = false) Then
                Me.OnPay05PremiumChanging(value)
                Me.SendPropertyChanging
                Me._Pay05Premium = value
                Me.SendPropertyChanged("Pay05Premium")
                Me.OnPay05PremiumChanged
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Pay06Holiday", DbType:="Decimal(18,2)")>  _
    Public Property Pay06Holiday() As Nullable(Of Decimal)
        Get
            Return Me._Pay06Holiday
        End Get
        Set
            If (Me._Pay06Holiday.Equals(value) = false) Then
                Me.OnPay06HolidayChanging(value)
                Me.SendPropertyChanging
                Me._Pay06Holiday = value
                Me.SendPropertyChanged("Pay06Holiday")
                Me.OnPay06HolidayChanged
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Pay07Misc", DbType:="Decimal(18,2)")>  _
    Public Property Pay07Misc() As Nullable(Of Decimal)
        Get
            Return Me._Pay07Misc
        End Get
        Set
            If (Me._Pay07Misc.Equals(value) = false) Then
                Me.OnPay07MiscChanging(value)
                Me.SendPropertyChanging
                Me._Pay07Misc = value
                Me.SendPropertyChanged("Pay07Misc")
                Me.OnPay07MiscChanged
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Pay08JuryDuty", DbType:="Decimal(18,2)")>  _
    Public Property Pay08JuryDuty() As Nullable(Of Decimal)
        Get
            Return Me._Pay08JuryDuty
        End Get
        Set
            If (Me._Pay08JuryDuty.Equals(value) = false) Then
                Me.OnPay08JuryDutyChanging(value)
                Me.SendPropertyChanging
                Me._Pay08JuryDuty = value
                Me.SendPropertyChanged("Pay08JuryDuty")
                Me.OnPay08JuryDutyChanged
            End If
        End Set
    End Property

    ''' <summary>
    ''' A value of 21 or more characters passes the setter and fails on submit. The limit here is
    ''' 20, unlike the 50 used by most text columns below.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PayTypeLine", DbType:="NVarChar(20)")>  _
    Public Property PayTypeLine() As String
        Get
            Return Me._PayTypeLine
        End Get
        Set
            If (String.Equals(Me._PayTypeLine, value) = false) Then
                Me.OnPayTypeLineChanging(value)
                Me.SendPropertyChanging
                Me._PayTypeLine = value
                Me.SendPropertyChanged("PayTypeLine")
                Me.OnPayTypeLineChanged
            End If
        End Set
    End Property

    ''' <summary>
    ''' At 255 characters, this is the widest text column in the record.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmployeeSubjectInfo", DbType:="NVarChar(255)")>  _
    Public Property EmployeeSubjectInfo() As String
        Get
            Return Me._EmployeeSubjectInfo
        End Get
        Set
            If (String.Equals(Me._EmployeeSubjectInfo, value) = false) Then
                Me.OnEmployeeSubjectInfoChanging(value)
                Me.SendPropertyChanging
                Me._EmployeeSubjectInfo = value
                Me.SendPropertyChanged("EmployeeSubjectInfo")
                Me.OnEmployeeSubjectInfoChanged
            End If
        End Set
    End Property

    ''' <summary>
    ''' EmployeeSubjectCdeNo has the same 50-character limit as EmployeeSubjectID. The two are
    ''' separate strings, and neither setter reads the other.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmployeeSubjectCdeNo", DbType:="NVarChar(50)")>  _
    Public Property EmployeeSubjectCdeNo() As String
        Get
            Return Me._EmployeeSubjectCdeNo
        End Get
        Set
            If (String.Equals(Me._EmployeeSubjectCdeNo, value) = false) Then
                Me.OnEmployeeSubjectCdeNoChanging(value)
                Me.SendPropertyChanging
                Me._EmployeeSubjectCdeNo = value
                Me.SendPropertyChanged("EmployeeSubjectCdeNo")
                Me.OnEmployeeSubjectCdeNoChanged
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmployeeSubjectID", DbType:="NVarChar(50)")>  _
    Public Property EmployeeSubjectID() As String
        Get
            Return Me._EmployeeSubjectID
        End Get
        Set
            If (String.Equals(Me._EmployeeSubjectID, value) = false) Then
                Me.OnEmployeeSubjectIDChanging(value)
                Me.SendPropertyChanging
                Me._EmployeeSubjectID = value
                Me.SendPropertyChanged("EmployeeSubjectID")
                Me.OnEmployeeSubjectIDChanged
            End If
        End Set
    End Property

    ''' <summary>
    ''' CheckNumber is text, not a number. "0012" and "12" are different values to the setter and to
    ''' the database, and the database orders them as text.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckNumber", DbType:="NVarChar(50)")>  _
    Public Property CheckNumber() As String
        Get
            Return Me._CheckNumber
        End Get
        Set
            If (String.Equals(Me._CheckNumber, value) = false) Then
                Me.OnCheckNumberChanging(value)
                Me.SendPropertyChanging
                Me._CheckNumber = value
                Me.SendPropertyChanged("CheckNumber")
                Me.OnCheckNumberChanged
            End If
        End Set
    End Property

    ''' <summary>
    ''' An Int holds only whole units, so a rate such as 12.75 cannot be kept here. With Option
    ''' Strict Off, assigning 12.75 rounds it to 13 before the setter runs.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_HourlyRate", DbType:="Int")>  _
    Public Property HourlyRate() As Nullable(Of Integer)
        Get
            Return Me._HourlyRate
        End Get
        Set
            If (Me._HourlyRate.Equals(value) = false) Then
                Me.OnHourlyRateChanging(value)
                Me.SendPropertyChanging
                Me._HourlyRate = value
                Me.SendPropertyChanged("HourlyRate")
                Me.OnHourlyRateChanged
            End If
        End Set
    End Property

    ''' <summary>
    ''' A two-place Decimal. No code here computes it from HourlyRate and the hours.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_HourlyRateAmount", DbType:="Decimal(18,2)")>  _
    Public Property HourlyRateAmount() As Nullable(Of Decimal)
        Get
            Return Me._HourlyRateAmount
        End Get
        Set
            If (Me._HourlyRateAmount.Equals(value) = false) Then
                Me.OnHourlyRateAmountChanging(value)
                Me.SendPropertyChanging
                Me._HourlyRateAmount = value
                Me.SendPropertyChanged("HourlyRateAmount")
                Me.OnHourlyRateAmountChanged
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Pay20NonTax", DbType:="Decimal(18,2)")>  _
    Public Property Pay20NonTax() As Nullable(Of Decimal)
        Get
            Return Me._Pay20NonTax
        End Get
        Set
            If (Me._Pay20NonTax.Equals(value) = false) Then
                Me.OnPay20NonTaxChanging(value)
                Me.SendPropertyChanging
                Me._Pay20NonTax = value
                Me.SendPropertyChanged("Pay20NonTax")
                Me.OnPay20NonTaxChanged
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like Pay20NonTax, this is a separate two-place amount, and the two are not combined anywhere
    ''' here.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Pay21NonTaxVendorInsurance", DbType:="Decimal(18,2)")>  _
    Public Property Pay21NonTaxVendorInsurance() As Nullable(Of Decimal)
        Get
            Return Me._Pay21NonTaxVendorInsurance
        End Get
        Set
            If (Me._Pay21NonTaxVendorInsurance.Equals(value) = false) Then
                Me.OnPay21NonTaxVendorInsuranceChanging(value)
                Me.SendPropertyChanging
                Me._Pay21NonTaxVendorInsurance = value
                Me.SendPropertyChanged("Pay21NonTaxVendorInsurance")
                Me.OnPay21NonTaxVendorInsuranceChanged
            End If
        End Set
    End Property

    ''' <summary>
    ''' Free text up to 50 characters. The setter accepts any string and checks it against no fixed
    ''' set of values.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PayCheckType", DbType:="NVarChar(50)")>  _
    Public Property PayCheckType() As String
        Get
            Return Me._PayCheckType
        End Get
        Set
            If (String.Equals(Me._PayCheckType, value) = false) Then
                Me.OnPayCheckTypeChanging(value)
                Me.SendPropertyChanging
                Me._PayCheckType = value
                Me.SendPropertyChanged("PayCheckType")
                Me.OnPayCheckTypeChanged
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PayTitle", DbType:="NVarChar(50)")>  _
    Public Property PayTitle() As String
        Get
            Return Me._PayTitle
        End Get
        Set
            If (String.Equals(Me._PayTitle, value) = false) Then
                Me.OnPayTitleChanging(value)
                Me.SendPropertyChanging
                Me._PayTitle = value
                Me.SendPropertyChanged("PayTitle")
                Me.OnPayTitleChanged
            End If
        End Set
    End Property

    ''' <summary>
    ''' Allows up to 100 characters, twice the limit of PayCity and PayState.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PayAddress", DbType:="NVarChar(100)")>  _
    Public Property PayAddress() As String
        Get
            Return Me._PayAddress
        End Get
        Set
            If (String.Equals(Me._PayAddress, value) = false) Then
                Me.OnPayAddressChanging(value)
                Me.SendPropertyChanging
                Me._PayAddress = value
                Me.SendPropertyChanged("PayAddress")
                Me.OnPayAddressChanged
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PayCity", DbType:="NVarChar(50)")>  _
    Public Property PayCity() As String
        Get
            Return Me._PayCity
        End Get
        Set
            If (String.Equals(Me._PayCity, value) = false) Then
                Me.OnPayCityChanging(value)
                Me.SendPropertyChanging
                Me._PayCity = value
                Me.SendPropertyChanged("PayCity")
                Me.OnPayCityChanged
            End If
        End Set
    End Property

    ''' <summary>
    ''' Allows 50 characters here, unlike the two-character StateCode and StateOtherCode. Nothing
    ''' copies or checks one against the other.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PayState", DbType:="NVarChar(50)")>  _
    Public Property PayState() As String
        Get
            Return Me._PayState
        End Get
        Set
            If (String.Equals(Me._PayState, value) = false) Then
                Me.OnPayStateChanging(value)
                Me.SendPropertyChanging
                Me._PayState = value
                Me.SendPropertyChanged("PayState")
                Me.OnPayStateChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Reading or assigning here changes only the referenced entity held in the EntityRef. Loading
    ''' goes through the DataContext that tracks this record.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.Association(Name:="CheckID", Storage:="_Main_CheckRegister", ThisKey:="PostID,PostID,PostID", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
    Public Property Main_CheckRegister() As Main_CheckRegister
        Get
            ' On a tracked record whose reference is not loaded yet, reading Entity makes the
            ' DataContext fetch the check row by PostID at this point, unless deferred loading is
            ' turned off.
            Return Me._Main_CheckRegister.Entity
        End Get
        Set(ByVal value As Main_CheckRegister)
            ' Reading Entity here can itself trigger that load, so the old check is known before
            ' it is replaced and can drop this line from its list.
            Dim previousValue As Main_CheckRegister = Me._Main_CheckRegister.Entity
            ' The body also runs when the reference has never been loaded or assigned. So
            ' assigning Nothing to a fresh line still sets PostID to null and raises both events.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Main_CheckRegister.HasLoadedOrAssignedValue = false)) Then
                ' One changing event covers the whole association change, including the PostID
                ' write below. Tracking therefore records the old PostID at this point.
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    ' The reference is cleared before the old check's list drops this line. If
                    ' Remove sets this property back to Nothing, the guard above sees an equal
                    ' value on an assigned reference and stops.
                    Me._Main_CheckRegister.Entity = Nothing
                    previousValue.PR_PayInformation.Remove(Me)
                End If
                ' The new check is stored before this line is added to its list, so a set-back
                ' from Add finds the same value and does nothing.
                Me._Main_CheckRegister.Entity = value
                If (Not (value) Is Nothing) Then
                    ' After this call the line appears in value.PR_PayInformation, so code that
                    ' walks the check's lines sees it before any submit.
                    value.PR_PayInformation.Add(Me)
                    ' The field is written directly, not through PostID. That avoids the lock on
                    ' an assigned reference and raises no separate PostID event. The key ends up
                    ' equal to value.Id.
                    Me._PostID = value.Id
                    Me._PostID = value.Id
                    Me._PostID = value.Id
                Else
                    ' With no check, the key becomes null, and the line no longer refers to any
                    ' check row.
                    Me._PostID = Nothing
                    Me._PostID = Nothing
                    Me._PostID = Nothing
                End If
                ' Only Main_CheckRegister is named in PropertyChanged. No event is raised for
                ' PostID, so a binding on PostID is not refreshed by this setter even though its
                ' value changed.
                Me.SendPropertyChanged("Main_CheckRegister")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' ThisKey and OtherKey pair their comma-separated members by position, so each pair here
    ''' matches DeptID to the department's Id. The two lists must keep the same count.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.Association(Name:="DeptID", Storage:="_Main_Departments", ThisKey:="DeptID,DeptID,DeptID", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
    Public Property Main_Departments() As Main_Departments
        Get
            Return Me._Main_Departments.Entity
        End Get
        Set(ByVal value As Main_Departments)
            Dim previousValue As Main_Departments = Me._Main_Departments.Entity
            ' Trace: suppose a line has DeptID 5 and department 5 loaded, and department 7 is
            ' assigned. The changing event fires, the reference is cleared, and the line leaves
            ' department 5's list. The reference then becomes department 7, the line joins its
            ' list, DeptID becomes 7, and one changed event named Main_Departments follows.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Main_Departments.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._Main_Departments.Entity = Nothing
                    previousValue.PR_PayInformation.Remove(Me)
                End If
                Me._Main_Departments.Entity = value
                If (Not (value) Is Nothing) Then
                    value.PR_PayInformation.Add(Me)
                    ' DeptID copies value.Id as it stands at assignment. If the department's Id
                    ' changes later, this setter does not update the field.
                    Me._DeptID = value.Id
                    Me._DeptID = value.Id
                    Me._DeptID = value.Id
                Else
                    ' Clearing the department writes Nothing to DeptID, so a submit stores null in
                    ' that column.
                    Me._DeptID = Nothing
                    Me._DeptID = Nothing
                    Me._DeptID = Nothing
                End If
                ' As with the check link, no DeptID changed event is raised here, even though
                ' DeptID may have changed.
                Me.SendPropertyChanged("Main_Departments")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Nine position-matched pairs, each matching IdDescription to the description's Id.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.Association(Name:="DescriptionID", Storage:="_PR_Descriptions", ThisKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", OtherKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property PR_Descriptions() As PR_Descriptions
        Get
            Return Me._PR_Descriptions.Entity
        End Get
        Set(ByVal value As PR_Descriptions)
            Dim previousValue As PR_Descriptions = Me._PR_Descriptions.Entity
            ' Assigning the description that is already held does nothing. Assigning it to a line
            ' whose reference was never touched runs the body once and marks the reference as
            ' assigned, so a second identical assignment is skipped.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._PR_Descriptions.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._PR_Descriptions.Entity = Nothing
                    previousValue.PR_PayInformation.Remove(Me)
                End If
                Me._PR_Descriptions.Entity = value
                If (Not (value) Is Nothing) Then
                    value.PR_PayInformation.Add(Me)
                    ' Each assignment writes the same value, so the key ends as value.Id.
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                Else
                    ' With no description, IdDescription becomes Nothing and a submit writes null
                    ' to idDescription.
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                End If
                Me.SendPropertyChanged("PR_Descriptions")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Keyed by IdLocal through column idLocal. The old and new locality lists touched below are
    ''' PR_PayInformation, the same collection name the other three links use on their own targets.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.Association(Name:="LocalID", Storage:="_PR_LocalityCode", ThisKey:="IdLocal,IdLocal,IdLocal", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
    Public Property PR_LocalityCode() As PR_LocalityCode
        Get
            Return Me._PR_LocalityCode.Entity
        End Get
        Set(ByVal value As PR_LocalityCode)
            Dim previousValue As PR_LocalityCode = Me._PR_LocalityCode.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._PR_LocalityCode.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._PR_LocalityCode.Entity = Nothing
                    previousValue.PR_PayInformation.Remove(Me)
                End If
                Me._PR_LocalityCode.Entity = value
                If (Not (value) Is Nothing) Then
                    ' This is the first of two line lists a PR_LocalityCode keeps. OtherLocalID
                    ' uses the other one, OtherLocalID1.
                    value.PR_PayInformation.Add(Me)
                    Me._IdLocal = value.Id
                    Me._IdLocal = value.Id
                    Me._IdLocal = value.Id
                Else
                    Me._IdLocal = Nothing
                    Me._IdLocal = Nothing
                    Me._IdLocal = Nothing
                End If
                Me.SendPropertyChanged("PR_LocalityCode")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' This is a second link to the same locality table, keyed by IdOtherLocal, alongside
    ''' PR_LocalityCode, which is keyed by IdLocal. The two can point at different rows or the same
    ''' row.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.Association(Name:="OtherLocalID", Storage:="_OtherLocalID", ThisKey:="IdOtherLocal,IdOtherLocal", OtherKey:="Id,Id", IsForeignKey:=true)>  _
    Public Property OtherLocalID() As PR_LocalityCode
        Get
            ' Entity reads the reference held for IdOtherLocal. On a tracked record an unloaded
            ' one is fetched by that key.
            Return Me._OtherLocalID.Entity
        End Get
        Set(ByVal value As PR_LocalityCode)
            Dim previousValue As PR_LocalityCode = Me._OtherLocalID.Entity
            ' Example: a line has IdLocal 3 and IdOtherLocal 3, and OtherLocalID is set to
            ' locality 4. The line leaves locality 3's OtherLocalID1 list and joins locality 4's,
            ' and IdOtherLocal becomes 4. IdLocal and PR_LocalityCode stay at 3.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._OtherLocalID.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._OtherLocalID.Entity = Nothing
                    ' The old locality's OtherLocalID1 list is used here, not PR_PayInformation. A
                    ' link to that same locality through PR_LocalityCode stays in place.
                    previousValue.OtherLocalID1.Remove(Me)
                End If
                Me._OtherLocalID.Entity = value
                If (Not (value) Is Nothing) Then
                    ' The line joins value.OtherLocalID1. When PR_LocalityCode points to the same
                    ' locality, that row lists the line in both of its collections.
                    value.OtherLocalID1.Add(Me)
                    Me._IdOtherLocal = value.Id
                    Me._IdOtherLocal = value.Id
                Else
                    Me._IdOtherLocal = Nothing
                    Me._IdOtherLocal = Nothing
                End If
                Me.SendPropertyChanged("OtherLocalID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Raised with the shared empty-name args before each field or reference change. LINQ to SQL
    ''' change tracking subscribes here when the record is attached to a DataContext.
    ''' </summary>
    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    ''' <summary>
    ''' Raised after each change with the property's name, which data binding uses to refresh the
    ''' matching control.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Overridable so a derived type can add to notification. An override that skips the event also
    ''' stops change tracking from recording the record's original values.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        ' RaiseEvent with no handler attached does nothing, so a record that is neither attached
        ' nor bound pays only for the call.
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub
    
    ''' <summary>
    ''' A new args object is made for each call because it carries the property name, unlike the
    ''' shared changing args.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        ' Called after the field write, so handlers that read the property get the new value. In
        ' the scalar setters it is the last step before the Changed hook.
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
    
End Class
