' Maps one row of the checking-account table to an object for LINQ to SQL. It holds the bank and
' company text lines, check-format and check-number settings, a balance, and links to one
' chart-of-accounts row and to many check-register rows. Each column setter compares the new value
' with the stored one and acts only when they differ. It then runs the partial Changing hook,
' raises PropertyChanging, writes the field, raises PropertyChanged with the property name, and
' runs the partial Changed hook. The DataContext change tracker listens to PropertyChanging to
' copy original values, so that event must fire before the write.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions

<Table()>  _
Partial Public Class Main_CheckingAccounts
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	''' <summary>
	''' One shared instance with an empty property name is reused for every PropertyChanging raise,
	''' so no allocation happens per set. Listeners therefore cannot tell from these args which
	''' property is about to change, only that this object is.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _BankName As String
	
	Private _CheckFormatAP As Nullable(Of Short)
	
	Private _CheckFormatPR As Nullable(Of Short)
	
	Private _LastCheckNumber As Nullable(Of Long)
	
	Private _CompInfo1 As String
	
	Private _CompInfo2 As String
	
	Private _CompInfo3 As String
	
	Private _CompInfo4 As String
	
	Private _CompInfo5 As String
	
	Private _BankInfo1 As String
	
	Private _BankInfo2 As String
	
	Private _BankInfo3 As String
	
	Private _BankInfo4 As String
	
	Private _BankInfo5 As String
	
	Private _RoutingNumber As String
	
	Private _AccountNumber As String
	
	''' <summary>
	''' Identity key. It stays 0 for a new object until the row is inserted, after which the
	''' database-generated value is copied into this field.
	''' </summary>
	Private _Id As Long
	
	''' <summary>
	''' Raw foreign-key value. It is kept in step with _GL_ChartOfAccounts: assigning that entity
	''' overwrites this field, and setting this field directly is refused once the entity is loaded
	''' or assigned.
	''' </summary>
	Private _IdChartOfAccounts As Nullable(Of Long)
	
	Private _OldAccountID As String
	
	''' <summary>
	''' The mapped column keeps two fractional digits, so a value carrying more decimals is not
	''' stored in the database exactly as held here.
	''' </summary>
	Private _AccountBalance As Nullable(Of Decimal)
	
	Private _AccountType As Nullable(Of Short)
	
	Private _CheckMICR As Nullable(Of Boolean)
	
	Private _CheckPrintDollarSign As Nullable(Of Boolean)
	
	Private _CreateDate As Nullable(Of Date)
	
	Private _ChangedDate As Nullable(Of Date)
	
	Private _GL_SignatureID As Nullable(Of Long)
	
	Private _PR_SignatureID As Nullable(Of Long)
	
	Private _GL_SpecialCheck As Nullable(Of Long)
	
	Private _PR_SpecialCheck As Nullable(Of Long)
	
	''' <summary>
	''' Holds the related chart-of-accounts entity, which may be loaded on first access or assigned
	''' in code. Its HasLoadedOrAssignedValue flag guards the IdChartOfAccounts setter.
	''' </summary>
	Private _GL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)
	
	''' <summary>
	''' Collection of register rows whose IdCheckingAccount matches this Id. Adding to or removing
	''' from it calls attach_Main_CheckRegister or detach_Main_CheckRegister.
	''' </summary>
	Private _Main_CheckRegister As EntitySet(Of Main_CheckRegister)
	
   #Region "Extensibility Method Definitions"
   Partial Private Sub OnLoaded()
   End Sub
   Partial Private Sub OnValidate(action As System.Data.Linq.ChangeAction)
   End Sub
   Partial Private Sub OnCreated()
   End Sub
   Partial Private Sub OnBankNameChanging(value As String)
   End Sub
   Partial Private Sub OnBankNameChanged()
   End Sub
   Partial Private Sub OnCheckFormatAPChanging(value As System.Nullable(Of Short))
   End Sub
   Partial Private Sub OnCheckFormatAPChanged()
   End Sub
   Partial Private Sub OnCheckFormatPRChanging(value As System.Nullable(Of Short))
   End Sub
   Partial Private Sub OnCheckFormatPRChanged()
   End Sub
   Partial Private Sub OnLastCheckNumberChanging(value As System.Nullable(Of Long))
   End Sub
   Partial Private Sub OnLastCheckNumberChanged()
   End Sub
   Partial Private Sub OnCompInfo1Changing(value As String)
   End Sub
   Partial Private Sub OnCompInfo1Changed()
   End Sub
   Partial Private Sub OnCompInfo2Changing(value As String)
   End Sub
   Partial Private Sub OnCompInfo2Changed()
   End Sub
   Partial Private Sub OnCompInfo3Changing(value As String)
   End Sub
   Partial Private Sub OnCompInfo3Changed()
   End Sub
   Partial Private Sub OnCompInfo4Changing(value As String)
   End Sub
   Partial Private Sub OnCompInfo4Changed()
   End Sub
   Partial Private Sub OnCompInfo5Changing(value As String)
   End Sub
   Partial Private Sub OnCompInfo5Changed()
   End Sub
   Partial Private Sub OnBankInfo1Changing(value As String)
   End Sub
   Partial Private Sub OnBankInfo1Changed()
   End Sub
   Partial Private Sub OnBankInfo2Changing(value As String)
   End Sub
   Partial Private Sub OnBankInfo2Changed()
   End Sub
   Partial Private Sub OnBankInfo3Changing(value As String)
   End Sub
   Partial Private Sub OnBankInfo3Changed()
   End Sub
   Partial Private Sub OnBankInfo4Changing(value As String)
   End Sub
   Partial Private Sub OnBankInfo4Changed()
   End Sub
   Partial Private Sub OnBankInfo5Changing(value As String)
   End Sub
   Partial Private Sub OnBankInfo5Changed()
   End Sub
   Partial Private Sub OnRoutingNumberChanging(value As String)
   End Sub
   Partial Private Sub OnRoutingNumberChanged()
   End Sub
   Partial Private Sub OnAccountNumberChanging(value As String)
   End Sub
   Partial Private Sub OnAccountNumberChanged()
   End Sub
   Partial Private Sub OnIdChanging(value As Long)
   End Sub
   Partial Private Sub OnIdChanged()
   End Sub
   Partial Private Sub OnIdChartOfAccountsChanging(value As System.Nullable(Of Long))
   End Sub
   Partial Private Sub OnIdChartOfAccountsChanged()
   End Sub
   Partial Private Sub OnOldAccountIDChanging(value As String)
   End Sub
   Partial Private Sub OnOldAccountIDChanged()
   End Sub
   Partial Private Sub OnAccountBalanceChanging(value As System.Nullable(Of Decimal))
   End Sub
   Partial Private Sub OnAccountBalanceChanged()
   End Sub
   Partial Private Sub OnAccountTypeChanging(value As System.Nullable(Of Short))
   End Sub
   Partial Private Sub OnAccountTypeChanged()
   End Sub
   Partial Private Sub OnCheckMICRChanging(value As System.Nullable(Of Boolean))
   End Sub
   Partial Private Sub OnCheckMICRChanged()
   End Sub
   Partial Private Sub OnCheckPrintDollarSignChanging(value As System.Nullable(Of Boolean))
   End Sub
   Partial Private Sub OnCheckPrintDollarSignChanged()
   End Sub
   Partial Private Sub OnCreateDateChanging(value As System.Nullable(Of Date))
   End Sub
   Partial Private Sub OnCreateDateChanged()
   End Sub
   Partial Private Sub OnChangedDateChanging(value As System.Nullable(Of Date))
   End Sub
   Partial Private Sub OnChangedDateChanged()
   End Sub
   Partial Private Sub OnGL_SignatureIDChanging(value As System.Nullable(Of Long))
   End Sub
   Partial Private Sub OnGL_SignatureIDChanged()
   End Sub
   Partial Private Sub OnPR_SignatureIDChanging(value As System.Nullable(Of Long))
   End Sub
   Partial Private Sub OnPR_SignatureIDChanged()
   End Sub
   Partial Private Sub OnGL_SpecialCheckChanging(value As System.Nullable(Of Long))
   End Sub
   Partial Private Sub OnGL_SpecialCheckChanged()
   End Sub
   Partial Private Sub OnPR_SpecialCheckChanging(value As System.Nullable(Of Long))
   End Sub
   Partial Private Sub OnPR_SpecialCheckChanged()
   End Sub
   #End Region
	
	Public Sub New()
		MyBase.New
		' Resets the reference to its empty default, so HasLoadedOrAssignedValue is False until
		' the related row is loaded or assigned.
		Me._GL_ChartOfAccounts = CType(Nothing,EntityRef(Of GL_ChartOfAccounts))
		' The two delegates are wired here once. Replacing this EntitySet object elsewhere would
		' lose the callbacks that keep each register row's back reference pointing at this
		' account.
		Me._Main_CheckRegister = New EntitySet(Of Main_CheckRegister)(AddressOf Me.attach_Main_CheckRegister, AddressOf Me.detach_Main_CheckRegister)
		' Runs last so a partial OnCreated implementation sees the association fields already
		' initialized.
		Me.OnCreated
	End Sub
	
	''' <summary>
	''' The mapped column is NOT NULL and at most 40 characters. The setter does not check either
	''' limit, so a violating value is only rejected when the row is written to the database.
	''' </summary>
	<Column(Storage:="_BankName", DbType:="NVarChar(40) NOT NULL", CanBeNull:=false)>  _
	Public Property BankName() As String
		Get
			Return Me._BankName
		End Get
		Set
			' Shared String.Equals accepts Nothing on either side and compares ordinally and
			' case-sensitively. So "Bank" to "bank" counts as a change, and Nothing to "" also
			' counts as a change and raises both events.
			If (String.Equals(Me._BankName, value) = false) Then
				' The Changing hook runs before any event or write. If a partial implementation
				' throws, the field and listeners are left untouched.
				Me.OnBankNameChanging(value)
				' Raised before the field is overwritten so the change tracker can snapshot the
				' original value. Moving it after the assignment would record the new value as the
				' original.
				Me.SendPropertyChanging
				Me._BankName = value
				' PropertyChanged carries the exact property name, unlike PropertyChanging, so
				' bound controls can refresh just this member.
				Me.SendPropertyChanged("BankName")
				Me.OnBankNameChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_CheckFormatAP", DbType:="SmallInt")>  _
	Public Property CheckFormatAP() As Nullable(Of Short)
		Get
			Return Me._CheckFormatAP
		End Get
		Set
			' Nullable Equals treats Nothing and Nothing as equal but Nothing and 0 as different.
			' Setting 0 on a NULL column therefore fires the events and marks the row changed.
			If (Me._CheckFormatAP.Equals(value) = false) Then
				Me.OnCheckFormatAPChanging(value)
				Me.SendPropertyChanging
				Me._CheckFormatAP = value
				Me.SendPropertyChanged("CheckFormatAP")
				Me.OnCheckFormatAPChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_CheckFormatPR", DbType:="SmallInt")>  _
	Public Property CheckFormatPR() As Nullable(Of Short)
		Get
			Return Me._CheckFormatPR
		End Get
		Set
			If (Me._CheckFormatPR.Equals(value) = false) Then
				Me.OnCheckFormatPRChanging(value)
				Me.SendPropertyChanging
				Me._CheckFormatPR = value
				Me.SendPropertyChanged("CheckFormatPR")
				Me.OnCheckFormatPRChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_LastCheckNumber", DbType:="BigInt")>  _
	Public Property LastCheckNumber() As Nullable(Of Long)
		Get
			Return Me._LastCheckNumber
		End Get
		Set
			' The value is only stored here. Nothing in this class advances or validates the
			' number, so callers own the sequence.
			If (Me._LastCheckNumber.Equals(value) = false) Then
				Me.OnLastCheckNumberChanging(value)
				Me.SendPropertyChanging
				Me._LastCheckNumber = value
				Me.SendPropertyChanged("LastCheckNumber")
				Me.OnLastCheckNumberChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_CompInfo1", DbType:="NVarChar(50)")>  _
	Public Property CompInfo1() As String
		Get
			Return Me._CompInfo1
		End Get
		Set
			If (String.Equals(Me._CompInfo1, value) = false) Then
				Me.OnCompInfo1Changing(value)
				Me.SendPropertyChanging
				Me._CompInfo1 = value
				Me.SendPropertyChanged("CompInfo1")
				Me.OnCompInfo1Changed
			End If
		End Set
	End Property
	
	<Column(Storage:="_CompInfo2", DbType:="NVarChar(50)")>  _
	Public Property CompInfo2() As String
		Get
			Return Me._CompInfo2
		End Get
		Set
			If (String.Equals(Me._CompInfo2, value) = false) Then
				Me.OnCompInfo2Changing(value)
				Me.SendPropertyChanging
				Me._CompInfo2 = value
				Me.SendPropertyChanged("CompInfo2")
				Me.OnCompInfo2Changed
			End If
		End Set
	End Property
	
	<Column(Storage:="_CompInfo3", DbType:="NVarChar(50)")>  _
	Public Property CompInfo3() As String
		Get
			Return Me._CompInfo3
		End Get
		Set
			If (String.Equals(Me._CompInfo3, value) = false) Then
				Me.OnCompInfo3Changing(value)
				Me.SendPropertyChanging
				Me._CompInfo3 = value
				Me.SendPropertyChanged("CompInfo3")
				Me.OnCompInfo3Changed
			End If
		End Set
	End Property
	
	<Column(Storage:="_CompInfo4", DbType:="NVarChar(50)")>  _
	Public Property CompInfo4() As String
		Get
			Return Me._CompInfo4
		End Get
		Set
			If (String.Equals(Me._CompInfo4, value) = false) Then
				Me.OnCompInfo4Changing(value)
				Me.SendPropertyChanging
				Me._CompInfo4 = value
				Me.SendPropertyChanged("CompInfo4")
				Me.OnCompInfo4Changed
			End If
		End Set
	End Property
	
	<Column(Storage:="_CompInfo5", DbType:="NVarChar(50)")>  _
	Public Property CompInfo5() As String
		Get
			Return Me._CompInfo5
		End Get
		Set
			If (String.Equals(Me._CompInfo5, value) = false) Then
				Me.OnCompInfo5Changing(value)
				Me.SendPropertyChanging
				Me._CompInfo5 = value
				Me.SendPropertyChanged("CompInfo5")
				Me.OnCompInfo5Changed
			End If
		End Set
	End Property
	
	<Column(Storage:="_BankInfo1", DbType:="NVarChar(50)")>  _
	Public Property BankInfo1() As String
		Get
			Return Me._BankInfo1
		End Get
		Set
			If (String.Equals(Me._BankInfo1, value) = false) Then
				Me.OnBankInfo1Changing(value)
				Me.SendPropertyChanging
				Me._BankInfo1 = value
				Me.SendPropertyChanged("BankInfo1")
				Me.OnBankInfo1Changed
			End If
		End Set
	End Property
	
	<Column(Storage:="_BankInfo2", DbType:="NVarChar(50)")>  _
	Public Property BankInfo2() As String
		Get
			Return Me._BankInfo2
		End Get
		Set
			If (String.Equals(Me._BankInfo2, value) = false) Then
				Me.OnBankInfo2Changing(value)
				Me.SendPropertyChanging
				Me._BankInfo2 = value
				Me.SendPropertyChanged("BankInfo2")
				Me.OnBankInfo2Changed
			End If
		End Set
	End Property
	
	<Column(Storage:="_BankInfo3", DbType:="NVarChar(50)")>  _
	Public Property BankInfo3() As String
		Get
			Return Me._BankInfo3
		End Get
		Set
			If (String.Equals(Me._BankInfo3, value) = false) Then
				Me.OnBankInfo3Changing(value)
				Me.SendPropertyChanging
				Me._BankInfo3 = value
				Me.SendPropertyChanged("BankInfo3")
				Me.OnBankInfo3Changed
			End If
		End Set
	End Property
	
	<Column(Storage:="_BankInfo4", DbType:="NVarChar(50)")>  _
	Public Property BankInfo4() As String
		Get
			Return Me._BankInfo4
		End Get
		Set
			If (String.Equals(Me._BankInfo4, value) = false) Then
				Me.OnBankInfo4Changing(value)
				Me.SendPropertyChanging
				Me._BankInfo4 = value
				Me.SendPropertyChanged("BankInfo4")
				Me.OnBankInfo4Changed
			End If
		End Set
	End Property
	
	<Column(Storage:="_BankInfo5", DbType:="NVarChar(50)")>  _
	Public Property BankInfo5() As String
		Get
			Return Me._BankInfo5
		End Get
		Set
			If (String.Equals(Me._BankInfo5, value) = false) Then
				Me.OnBankInfo5Changing(value)
				Me.SendPropertyChanging
				Me._BankInfo5 = value
				Me.SendPropertyChanged("BankInfo5")
				Me.OnBankInfo5Changed
			End If
		End Set
	End Property
	
	<Column(Storage:="_RoutingNumber", DbType:="NVarChar(50)")>  _
	Public Property RoutingNumber() As String
		Get
			Return Me._RoutingNumber
		End Get
		Set
			If (String.Equals(Me._RoutingNumber, value) = false) Then
				Me.OnRoutingNumberChanging(value)
				Me.SendPropertyChanging
				Me._RoutingNumber = value
				Me.SendPropertyChanged("RoutingNumber")
				Me.OnRoutingNumberChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_AccountNumber", DbType:="NVarChar(50)")>  _
	Public Property AccountNumber() As String
		Get
			Return Me._AccountNumber
		End Get
		Set
			If (String.Equals(Me._AccountNumber, value) = false) Then
				Me.OnAccountNumberChanging(value)
				Me.SendPropertyChanging
				Me._AccountNumber = value
				Me.SendPropertyChanged("AccountNumber")
				Me.OnAccountNumberChanged
			End If
		End Set
	End Property
	
	''' <summary>
	''' IsDbGenerated with AutoSync.OnInsert makes LINQ to SQL read the new identity back after an
	''' insert. Storage points it at _Id directly, so that refresh bypasses this setter and its
	''' events.
	''' </summary>
	<Column(Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, Name:="id")>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set
			' Long is not nullable, so a plain value comparison suffices here, unlike the
			' Nullable.Equals checks used elsewhere.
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
	
	<Column(Storage:="_IdChartOfAccounts", DbType:="BigInt", Name:="idChartOfAccounts")>  _
	Public Property IdChartOfAccounts() As Nullable(Of Long)
		Get
			Return Me._IdChartOfAccounts
		End Get
		Set
			' The guard below sits inside the inequality test, so assigning the value the key
			' already holds never throws, even when the entity is loaded.
			If (Me._IdChartOfAccounts.Equals(value) = false) Then
				' Once the chart-of-accounts reference has been read or set, the key may only
				' change through the GL_ChartOfAccounts property. For example, reading
				' account.GL_ChartOfAccounts and then setting IdChartOfAccounts = 5 (when it holds
				' 3) throws ForeignKeyReferenceAlreadyHasValueException.
				If Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.OnIdChartOfAccountsChanging(value)
				Me.SendPropertyChanging
				Me._IdChartOfAccounts = value
				Me.SendPropertyChanged("IdChartOfAccounts")
				Me.OnIdChartOfAccountsChanged
			End If
		End Set
	End Property
	
	''' <summary>
	''' The column allows at most two characters. A longer string is accepted here but fails when
	''' written to the database.
	''' </summary>
	<Column(Storage:="_OldAccountID", DbType:="NVarChar(2)")>  _
	Public Property OldAccountID() As String
		Get
			Return Me._OldAccountID
		End Get
		Set
			If (String.Equals(Me._OldAccountID, value) = false) Then
				Me.OnOldAccountIDChanging(value)
				Me.SendPropertyChanging
				Me._OldAccountID = value
				Me.SendPropertyChanged("OldAccountID")
				Me.OnOldAccountIDChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_AccountBalance", DbType:="Decimal(18,2)")>  _
	Public Property AccountBalance() As Nullable(Of Decimal)
		Get
			Return Me._AccountBalance
		End Get
		Set
			If (Me._AccountBalance.Equals(value) = false) Then
				Me.OnAccountBalanceChanging(value)
				Me.SendPropertyChanging
				Me._AccountBalance = value
				Me.SendPropertyChanged("AccountBalance")
				Me.OnAccountBalanceChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_AccountType", DbType:="SmallInt")>  _
	Public Property AccountType() As Nullable(Of Short)
		Get
			Return Me._AccountType
		End Get
		Set
			If (Me._AccountType.Equals(value) = false) Then
				Me.OnAccountTypeChanging(value)
				Me.SendPropertyChanging
				Me._AccountType = value
				Me.SendPropertyChanged("AccountType")
				Me.OnAccountTypeChanged
			End If
		End Set
	End Property
	
	''' <summary>
	''' Nullable Boolean gives three states: True, False, and Nothing for a NULL column. Code
	''' reading it must decide how to treat Nothing.
	''' </summary>
	<Column(Storage:="_CheckMICR", DbType:="Bit")>  _
	Public Property CheckMICR() As Nullable(Of Boolean)
		Get
			Return Me._CheckMICR
		End Get
		Set
			If (Me._CheckMICR.Equals(value) = false) Then
				Me.OnCheckMICRChanging(value)
				Me.SendPropertyChanging
				Me._CheckMICR = value
				Me.SendPropertyChanged("CheckMICR")
				Me.OnCheckMICRChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_CheckPrintDollarSign", DbType:="Bit")>  _
	Public Property CheckPrintDollarSign() As Nullable(Of Boolean)
		Get
			Return Me._CheckPrintDollarSign
		End Get
		Set
			If (Me._CheckPrintDollarSign.Equals(value) = false) Then
				Me.OnCheckPrintDollarSignChanging(value)
				Me.SendPropertyChanging
				Me._CheckPrintDollarSign = value
				Me.SendPropertyChanged("CheckPrintDollarSign")
				Me.OnCheckPrintDollarSignChanged
			End If
		End Set
	End Property
	
	''' <summary>
	''' Both date columns are stored only as assigned. No code in this class stamps CreateDate or
	''' ChangedDate on insert or update.
	''' </summary>
	<Column(Storage:="_CreateDate", DbType:="DateTime")>  _
	Public Property CreateDate() As Nullable(Of Date)
		Get
			Return Me._CreateDate
		End Get
		Set
			If (Me._CreateDate.Equals(value) = false) Then
				Me.OnCreateDateChanging(value)
				Me.SendPropertyChanging
				Me._CreateDate = value
				Me.SendPropertyChanged("CreateDate")
				Me.OnCreateDateChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_ChangedDate", DbType:="DateTime")>  _
	Public Property ChangedDate() As Nullable(Of Date)
		Get
			Return Me._ChangedDate
		End Get
		Set
			If (Me._ChangedDate.Equals(value) = false) Then
				Me.OnChangedDateChanging(value)
				Me.SendPropertyChanging
				Me._ChangedDate = value
				Me.SendPropertyChanged("ChangedDate")
				Me.OnChangedDateChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_GL_SignatureID", DbType:="BigInt")>  _
	Public Property GL_SignatureID() As Nullable(Of Long)
		Get
			Return Me._GL_SignatureID
		End Get
		Set
			If (Me._GL_SignatureID.Equals(value) = false) Then
				Me.OnGL_SignatureIDChanging(value)
				Me.SendPropertyChanging
				Me._GL_SignatureID = value
				Me.SendPropertyChanged("GL_SignatureID")
				Me.OnGL_SignatureIDChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_PR_SignatureID", DbType:="BigInt")>  _
	Public Property PR_SignatureID() As Nullable(Of Long)
		Get
			Return Me._PR_SignatureID
		End Get
		Set
			If (Me._PR_SignatureID.Equals(value) = false) Then
				Me.OnPR_SignatureIDChanging(value)
				Me.SendPropertyChanging
				Me._PR_SignatureID = value
				Me.SendPropertyChanged("PR_SignatureID")
				Me.OnPR_SignatureIDChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_GL_SpecialCheck", DbType:="BigInt")>  _
	Public Property GL_SpecialCheck() As Nullable(Of Long)
		Get
			Return Me._GL_SpecialCheck
		End Get
		Set
			If (Me._GL_SpecialCheck.Equals(value) = false) Then
				Me.OnGL_SpecialCheckChanging(value)
				Me.SendPropertyChanging
				Me._GL_SpecialCheck = value
				Me.SendPropertyChanged("GL_SpecialCheck")
				Me.OnGL_SpecialCheckChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_PR_SpecialCheck", DbType:="BigInt")>  _
	Public Property PR_SpecialCheck() As Nullable(Of Long)
		Get
			Return Me._PR_SpecialCheck
		End Get
		Set
			If (Me._PR_SpecialCheck.Equals(value) = false) Then
				Me.OnPR_SpecialCheckChanging(value)
				Me.SendPropertyChanging
				Me._PR_SpecialCheck = value
				Me.SendPropertyChanged("PR_SpecialCheck")
				Me.OnPR_SpecialCheckChanged
			End If
		End Set
	End Property
	
	<Association(Name:="ChartOfAccountsId", Storage:="_GL_ChartOfAccounts", ThisKey:="IdChartOfAccounts,IdChartOfAccounts,IdChartOfAccounts", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
	Public Property GL_ChartOfAccounts() As GL_ChartOfAccounts
		Get
			' Reading Entity may trigger a deferred load of the related row when the owning
			' DataContext permits it. This is why reading this property can set
			' HasLoadedOrAssignedValue.
			Return Me._GL_ChartOfAccounts.Entity
		End Get
		Set
			' The old entity is captured first so it can be unlinked after the reference is
			' cleared.
			Dim previousValue As GL_ChartOfAccounts = Me._GL_ChartOfAccounts.Entity
			' This compares references, not keys. Assigning the same object is a no-op, while a
			' different object with the same Id still runs the full relink.
			If ((previousValue Is value)  _
						= false) Then
				' A single PropertyChanging is raised before any part of the link is altered, so
				' the tracker sees the state before both sides change.
				Me.SendPropertyChanging
				If (previousValue Is Nothing) = false Then
					' The reference is cleared before removing this account from the old parent's
					' collection. If that removal calls back and sets this property to Nothing, it
					' finds Nothing already stored and returns at the reference check instead of
					' recursing.
					Me._GL_ChartOfAccounts.Entity = Nothing
					previousValue.Main_CheckingAccounts.Remove(Me)
				End If
				' The new entity is stored before adding to its collection. A callback that
				' assigns this same object back therefore sees an identical reference and stops.
				Me._GL_ChartOfAccounts.Entity = value
				If (value Is Nothing) = false Then
					value.Main_CheckingAccounts.Add(Me)
					' The key field is written directly, not through IdChartOfAccounts, so its
					' foreign-key guard is not hit and no IdChartOfAccounts events fire. For
					' example, assigning an entity whose Id is 12 sets the key to 12, and
					' assigning Nothing sets it to NULL.
					Me._IdChartOfAccounts = value.Id
				Else
					Me._IdChartOfAccounts = CType(Nothing,Nullable(Of Long))
				End If
				' Only the GL_ChartOfAccounts name is announced, even though the key field changed
				' too.
				Me.SendPropertyChanged("GL_ChartOfAccounts")
			End If
		End Set
	End Property
	
	<Association(Name:="CheckingAccountId", Storage:="_Main_CheckRegister", ThisKey:="Id", OtherKey:="IdCheckingAccount", DeleteRule:="NO ACTION")>  _
	Public Property Main_CheckRegister() As EntitySet(Of Main_CheckRegister)
		Get
			Return Me._Main_CheckRegister
		End Get
		Set
			' Assign replaces the contents of the existing EntitySet rather than the set itself.
			' Rows dropped and added pass through detach_Main_CheckRegister and
			' attach_Main_CheckRegister, and the callbacks wired in the constructor remain in
			' place.
			Me._Main_CheckRegister.Assign(value)
		End Set
	End Property
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		' Every PropertyChanging raise uses the shared empty-name args, so the event signals only
		' that this object is about to change.
		RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		' A new args object is built on each raise because it carries the specific property name.
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
	End Sub
	
	''' <summary>
	''' Runs when a register row is added to Main_CheckRegister. PropertyChanging is raised first so
	''' the tracker registers this account as modified before the row's back reference is pointed
	''' here.
	''' </summary>
	Private Sub attach_Main_CheckRegister(ByVal entity As Main_CheckRegister)
		Me.SendPropertyChanging
		entity.Main_CheckingAccounts = Me
	End Sub
	
	''' <summary>
	''' Runs when a register row is removed from the collection. It clears the row's back reference
	''' to Nothing, so the row no longer points at this account.
	''' </summary>
	Private Sub detach_Main_CheckRegister(ByVal entity As Main_CheckRegister)
		Me.SendPropertyChanging
		entity.Main_CheckingAccounts = Nothing
	End Sub
End Class
