' Holds one row of receivables settings as a LINQ to SQL entity: the fields carry the column
' values, and each property maps one column through its ColumnAttribute. Every setter follows the
' same path: compare the incoming value with the stored one, and only on a difference raise
' PropertyChanging, write the field, then raise PropertyChanged with the property's name. A
' DataContext or a data-bound form can therefore see each real edit once, before and after it
' happens, while assigning an equal value stays silent. Id is the database-generated key, and
' every other column allows NULL, which the fields show as Nothing.
Namespace WindowsApplication_1099
''' <summary>
''' With no Name given, LINQ to SQL maps this class to a table named after the class, and each
''' property without a Name maps to a column named after the property.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()> _
Public Class AR_Setup
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
    ''' <summary>
    ''' One shared, immutable instance serves every PropertyChanging event from every object, so no
    ''' allocation happens per edit; the empty name means handlers learn only that this object is
    ''' about to change, not which property.
    ''' </summary>
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	''' <summary>
	''' Each Nullable(Of Boolean) field stands for a Bit column that allows NULL, so it has three
	''' states (Nothing, False and True) that callers must tell apart; a new object starts with all
	''' of them at Nothing.
	''' </summary>
	Private _ARIsBalanceForward As System.Nullable(Of Boolean)
	
	Private _CustomerSortNumeric As System.Nullable(Of Boolean)
	
	Private _UseAutomaticCustomerNumbering As System.Nullable(Of Boolean)
	
	Private _KeepAZipCodeIndex As System.Nullable(Of Boolean)
	
	Private _UseAutomaticInvoiceNumbering As System.Nullable(Of Boolean)
	
	''' <summary>
	''' Nothing here advances or checks this counter; it changes only through its setter or when a
	''' row is loaded.
	''' </summary>
	Private _NextInvoiceNumberToUse As System.Nullable(Of Integer)
	
	Private _AllowDuplicateInvoiceNumbers As System.Nullable(Of Boolean)
	
	Private _UseServiceStyleInvoice As System.Nullable(Of Boolean)
	
	Private _KeepARHistory As System.Nullable(Of Boolean)
	
	Private _NumberOfMonthToKeepHistory As System.Nullable(Of Integer)
	
	''' <summary>
	''' String fields start as Nothing; the column lengths in their attributes are not checked by
	''' this class, so a longer string is stored in memory until the database rejects or handles it.
	''' </summary>
	Private _DefaultSalesPerson As String
	
	Private _ItemCodeForLateFees As String
	
	Private _AgingInterval As String
	
	Private _UseCreditLimitChecking As System.Nullable(Of Boolean)
	
	Private _DefaultCountyTaxCode As String
	
	Private _TypeOfDepartmentalization As String
	
	Private _ChangeARPassword As System.Nullable(Of Boolean)
	
	Private _DisplayExtraDescription As System.Nullable(Of Boolean)
	
	Private _PreviewBeforePrint As System.Nullable(Of Boolean)
	
	Private _ShowAllInvoices As System.Nullable(Of Boolean)
	
	Private _DisplayPeriodMonth As String
	
	Private _DisplayPeriodYear As String
	
	Private _RetainDisplaySettings As System.Nullable(Of Boolean)
	
	Private _PostOnCashBasis As System.Nullable(Of Boolean)
	
	Private _PostDetailedPayments As System.Nullable(Of Boolean)
	
	''' <summary>
	''' These four map to SmallInt columns, so any Short value from -32768 to 32767 fits without
	''' narrowing.
	''' </summary>
	Private _InvoiceFile As System.Nullable(Of Short)
	
	Private _StatementFile As System.Nullable(Of Short)
	
	Private _ServiceInvoiceFile As System.Nullable(Of Short)
	
	Private _DetailedStatementFile As System.Nullable(Of Short)
	
	''' <summary>
	''' A plain Long, not Nullable, so an object that has not been inserted yet holds 0 until the
	''' database supplies the key.
	''' </summary>
	Private _Id As Long
	
	''' <summary>
	''' The two timestamps are ordinary nullable columns; nothing in this class fills them in, so
	''' they stay Nothing unless a caller or a loaded row sets them.
	''' </summary>
	Private _CreateDate As System.Nullable(Of Date)
	
	Private _ChangedDate As System.Nullable(Of Date)
	
    ''' <summary>
    ''' Sets no field, so a new row has Id 0 and every other value at Nothing until assigned.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
	
	''' <summary>
	''' Storage names the private field, so when LINQ to SQL loads a row it writes
	''' _ARIsBalanceForward directly and skips the setter; loading raises no change events, and only
	''' caller edits do.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ARIsBalanceForward", DbType:="Bit")>  _
	Public Property ARIsBalanceForward() As System.Nullable(Of Boolean)
		Get
			Return Me._ARIsBalanceForward
		End Get
		Set
			' Nullable Equals counts Nothing equal only to Nothing: Nothing to Nothing raises
			' nothing, Nothing to False raises both events, and True to True is skipped.
			If (Me._ARIsBalanceForward.Equals(value) = false) Then
				' PropertyChanging must fire while the field still holds the old value, so a
				' listener such as the change tracker can record the original before it is
				' overwritten.
				Me.SendPropertyChanging
				Me._ARIsBalanceForward = value
				' The string passed here must spell the property name exactly, because bindings
				' look properties up by this name; a mismatch leaves bound controls stale without
				' any error.
				Me.SendPropertyChanged("ARIsBalanceForward")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CustomerSortNumeric", DbType:="Bit")>  _
	Public Property CustomerSortNumeric() As System.Nullable(Of Boolean)
		Get
			Return Me._CustomerSortNumeric
		End Get
		Set
			If (Me._CustomerSortNumeric.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._CustomerSortNumeric = value
				Me.SendPropertyChanged("CustomerSortNumeric")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UseAutomaticCustomerNumbering", DbType:="Bit")>  _
	Public Property UseAutomaticCustomerNumbering() As System.Nullable(Of Boolean)
		Get
			Return Me._UseAutomaticCustomerNumbering
		End Get
		Set
			If (Me._UseAutomaticCustomerNumbering.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._UseAutomaticCustomerNumbering = value
				Me.SendPropertyChanged("UseAutomaticCustomerNumbering")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_KeepAZipCodeIndex", DbType:="Bit")>  _
	Public Property KeepAZipCodeIndex() As System.Nullable(Of Boolean)
		Get
			Return Me._KeepAZipCodeIndex
		End Get
		Set
			If (Me._KeepAZipCodeIndex.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._KeepAZipCodeIndex = value
				Me.SendPropertyChanged("KeepAZipCodeIndex")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UseAutomaticInvoiceNumbering", DbType:="Bit")>  _
	Public Property UseAutomaticInvoiceNumbering() As System.Nullable(Of Boolean)
		Get
			Return Me._UseAutomaticInvoiceNumbering
		End Get
		Set
			If (Me._UseAutomaticInvoiceNumbering.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._UseAutomaticInvoiceNumbering = value
				Me.SendPropertyChanged("UseAutomaticInvoiceNumbering")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Int column that allows NULL, so Nothing is a distinct state from 0 and has to be handled
	''' apart by whoever reads it.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NextInvoiceNumberToUse", DbType:="Int")>  _
	Public Property NextInvoiceNumberToUse() As System.Nullable(Of Integer)
		Get
			Return Me._NextInvoiceNumberToUse
		End Get
		Set
			' Going from 1000 to 1001 raises both events once, and setting 1001 again is skipped;
			' Nothing to 0 also counts as a change.
			If (Me._NextInvoiceNumberToUse.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._NextInvoiceNumberToUse = value
				Me.SendPropertyChanged("NextInvoiceNumberToUse")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AllowDuplicateInvoiceNumbers", DbType:="Bit")>  _
	Public Property AllowDuplicateInvoiceNumbers() As System.Nullable(Of Boolean)
		Get
			Return Me._AllowDuplicateInvoiceNumbers
		End Get
		Set
			If (Me._AllowDuplicateInvoiceNumbers.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._AllowDuplicateInvoiceNumbers = value
				Me.SendPropertyChanged("AllowDuplicateInvoiceNumbers")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UseServiceStyleInvoice", DbType:="Bit")>  _
	Public Property UseServiceStyleInvoice() As System.Nullable(Of Boolean)
		Get
			Return Me._UseServiceStyleInvoice
		End Get
		Set
			If (Me._UseServiceStyleInvoice.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._UseServiceStyleInvoice = value
				Me.SendPropertyChanged("UseServiceStyleInvoice")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_KeepARHistory", DbType:="Bit")>  _
	Public Property KeepARHistory() As System.Nullable(Of Boolean)
		Get
			Return Me._KeepARHistory
		End Get
		Set
			If (Me._KeepARHistory.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._KeepARHistory = value
				Me.SendPropertyChanged("KeepARHistory")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NumberOfMonthToKeepHistory", DbType:="Int")>  _
	Public Property NumberOfMonthToKeepHistory() As System.Nullable(Of Integer)
		Get
			Return Me._NumberOfMonthToKeepHistory
		End Get
		Set
			If (Me._NumberOfMonthToKeepHistory.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._NumberOfMonthToKeepHistory = value
				Me.SendPropertyChanged("NumberOfMonthToKeepHistory")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Capped at 50 characters by the column type, but only the database enforces that.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DefaultSalesPerson", DbType:="NVarChar(50)")>  _
	Public Property DefaultSalesPerson() As String
		Get
			Return Me._DefaultSalesPerson
		End Get
		Set
			' The shared String.Equals accepts Nothing on either side without throwing, and it
			' compares ordinally with case counting, so "a" to "A" raises events while Nothing to
			' Nothing does not.
			If (String.Equals(Me._DefaultSalesPerson, value) = false) Then
				Me.SendPropertyChanging
				Me._DefaultSalesPerson = value
				Me.SendPropertyChanged("DefaultSalesPerson")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ItemCodeForLateFees", DbType:="NVarChar(15)")>  _
	Public Property ItemCodeForLateFees() As String
		Get
			Return Me._ItemCodeForLateFees
		End Get
		Set
			If (String.Equals(Me._ItemCodeForLateFees, value) = false) Then
				Me.SendPropertyChanging
				Me._ItemCodeForLateFees = value
				Me.SendPropertyChanged("ItemCodeForLateFees")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AgingInterval", DbType:="NVarChar(20)")>  _
	Public Property AgingInterval() As String
		Get
			Return Me._AgingInterval
		End Get
		Set
			If (String.Equals(Me._AgingInterval, value) = false) Then
				Me.SendPropertyChanging
				Me._AgingInterval = value
				Me.SendPropertyChanged("AgingInterval")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UseCreditLimitChecking", DbType:="Bit")>  _
	Public Property UseCreditLimitChecking() As System.Nullable(Of Boolean)
		Get
			Return Me._UseCreditLimitChecking
		End Get
		Set
			If (Me._UseCreditLimitChecking.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._UseCreditLimitChecking = value
				Me.SendPropertyChanged("UseCreditLimitChecking")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DefaultCountyTaxCode", DbType:="NVarChar(10)")>  _
	Public Property DefaultCountyTaxCode() As String
		Get
			Return Me._DefaultCountyTaxCode
		End Get
		Set
			If (String.Equals(Me._DefaultCountyTaxCode, value) = false) Then
				Me.SendPropertyChanging
				Me._DefaultCountyTaxCode = value
				Me.SendPropertyChanged("DefaultCountyTaxCode")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The column holds a single character, so a value of more than one character can sit in memory
	''' but not be saved as is.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TypeOfDepartmentalization", DbType:="NVarChar(1)")>  _
	Public Property TypeOfDepartmentalization() As String
		Get
			Return Me._TypeOfDepartmentalization
		End Get
		Set
			If (String.Equals(Me._TypeOfDepartmentalization, value) = false) Then
				Me.SendPropertyChanging
				Me._TypeOfDepartmentalization = value
				Me.SendPropertyChanged("TypeOfDepartmentalization")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangeARPassword", DbType:="Bit")>  _
	Public Property ChangeARPassword() As System.Nullable(Of Boolean)
		Get
			Return Me._ChangeARPassword
		End Get
		Set
			If (Me._ChangeARPassword.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ChangeARPassword = value
				Me.SendPropertyChanged("ChangeARPassword")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DisplayExtraDescription", DbType:="Bit")>  _
	Public Property DisplayExtraDescription() As System.Nullable(Of Boolean)
		Get
			Return Me._DisplayExtraDescription
		End Get
		Set
			If (Me._DisplayExtraDescription.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._DisplayExtraDescription = value
				Me.SendPropertyChanged("DisplayExtraDescription")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PreviewBeforePrint", DbType:="Bit")>  _
	Public Property PreviewBeforePrint() As System.Nullable(Of Boolean)
		Get
			Return Me._PreviewBeforePrint
		End Get
		Set
			If (Me._PreviewBeforePrint.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PreviewBeforePrint = value
				Me.SendPropertyChanged("PreviewBeforePrint")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShowAllInvoices", DbType:="Bit")>  _
	Public Property ShowAllInvoices() As System.Nullable(Of Boolean)
		Get
			Return Me._ShowAllInvoices
		End Get
		Set
			If (Me._ShowAllInvoices.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ShowAllInvoices = value
				Me.SendPropertyChanged("ShowAllInvoices")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DisplayPeriodMonth", DbType:="NVarChar(5)")>  _
	Public Property DisplayPeriodMonth() As String
		Get
			Return Me._DisplayPeriodMonth
		End Get
		Set
			If (String.Equals(Me._DisplayPeriodMonth, value) = false) Then
				Me.SendPropertyChanging
				Me._DisplayPeriodMonth = value
				Me.SendPropertyChanged("DisplayPeriodMonth")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DisplayPeriodYear", DbType:="NVarChar(4)")>  _
	Public Property DisplayPeriodYear() As String
		Get
			Return Me._DisplayPeriodYear
		End Get
		Set
			If (String.Equals(Me._DisplayPeriodYear, value) = false) Then
				Me.SendPropertyChanging
				Me._DisplayPeriodYear = value
				Me.SendPropertyChanged("DisplayPeriodYear")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RetainDisplaySettings", DbType:="Bit")>  _
	Public Property RetainDisplaySettings() As System.Nullable(Of Boolean)
		Get
			Return Me._RetainDisplaySettings
		End Get
		Set
			If (Me._RetainDisplaySettings.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._RetainDisplaySettings = value
				Me.SendPropertyChanged("RetainDisplaySettings")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostOnCashBasis", DbType:="Bit")>  _
	Public Property PostOnCashBasis() As System.Nullable(Of Boolean)
		Get
			Return Me._PostOnCashBasis
		End Get
		Set
			If (Me._PostOnCashBasis.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PostOnCashBasis = value
				Me.SendPropertyChanged("PostOnCashBasis")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostDetailedPayments", DbType:="Bit")>  _
	Public Property PostDetailedPayments() As System.Nullable(Of Boolean)
		Get
			Return Me._PostDetailedPayments
		End Get
		Set
			If (Me._PostDetailedPayments.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PostDetailedPayments = value
				Me.SendPropertyChanged("PostDetailedPayments")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Like the other three Short properties, this is a nullable SmallInt whose setter follows the
	''' same compare, notify, assign and notify order.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceFile", DbType:="SmallInt")>  _
	Public Property InvoiceFile() As System.Nullable(Of Short)
		Get
			Return Me._InvoiceFile
		End Get
		Set
			If (Me._InvoiceFile.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._InvoiceFile = value
				Me.SendPropertyChanged("InvoiceFile")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StatementFile", DbType:="SmallInt")>  _
	Public Property StatementFile() As System.Nullable(Of Short)
		Get
			Return Me._StatementFile
		End Get
		Set
			If (Me._StatementFile.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._StatementFile = value
				Me.SendPropertyChanged("StatementFile")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ServiceInvoiceFile", DbType:="SmallInt")>  _
	Public Property ServiceInvoiceFile() As System.Nullable(Of Short)
		Get
			Return Me._ServiceInvoiceFile
		End Get
		Set
			If (Me._ServiceInvoiceFile.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ServiceInvoiceFile = value
				Me.SendPropertyChanged("ServiceInvoiceFile")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DetailedStatementFile", DbType:="SmallInt")>  _
	Public Property DetailedStatementFile() As System.Nullable(Of Short)
		Get
			Return Me._DetailedStatementFile
		End Get
		Set
			If (Me._DetailedStatementFile.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._DetailedStatementFile = value
				Me.SendPropertyChanged("DetailedStatementFile")
			End If
		End Set
	End Property
	
	''' <summary>
	''' IsDbGenerated with IDENTITY makes the database choose the key on insert, and
	''' AutoSync.OnInsert copies the new value back into _Id through Storage after the insert, so Id
	''' is only meaningful once changes have been submitted. The column name in the database is the
	''' lower-case "id".
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set
			' Id is not nullable, so a plain = compare is enough; setting 0 on a new object raises
			' nothing, while setting 5 raises both events.
			If ((Me._Id = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._Id = value
				Me.SendPropertyChanged("Id")
			End If
		End Set
	End Property
	
	''' <summary>
	''' DateTime column that allows NULL; CreateDate and ChangedDate are written only by whoever
	''' sets them.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
	Public Property CreateDate() As System.Nullable(Of Date)
		Get
			Return Me._CreateDate
		End Get
		Set
			' DateTime equality compares ticks only, so two values at the same instant number but
			' with different Kind count as equal and raise no events.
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
	
	''' <summary>
	''' Raised before any column value changes, always with the shared empty-name arguments.
	''' </summary>
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	''' <summary>
	''' Raised after a column value has changed, carrying that property's name.
	''' </summary>
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' Overridable so a subclass can add work around the notification, but every setter relies on
	''' it being called before the field is written.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		' PropertyChangingEvent is the hidden delegate field VB creates for the event; it is
		' Nothing while no handler is attached, in which case nothing is raised.
		If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
					= true) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	''' <summary>
	''' Called by every setter right after the field is assigned, with that property's name.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
					= true) Then
			' A fresh PropertyChangedEventArgs is built on each call because, unlike the changing
			' case, the property name differs per call.
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class
End Namespace
