''' <summary>
''' Holds one row of the AR_Setup table for LINQ to SQL, which maps the class to a table of the same
''' name because the attribute gives no Name. Each column is backed by a private field that the
''' mapping reads and writes directly through its Storage name. Every setter follows the same path:
''' it compares the new value with the stored one, and only if they differ it raises
''' PropertyChanging, assigns the field, then raises PropertyChanged with the property's name. The
''' changing notification comes before the assignment so a change tracker listening to it can still
''' see the old value. Rows loaded from the database are written through the fields, not the
''' setters, so loading them raises no events.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
    Public Class AR_Setup
        Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' One shared instance is passed with every PropertyChanging event, so no argument object
        ''' is allocated per change. Its empty property name means listeners learn only that
        ''' something on this row is about to change, not which property.
        ''' </summary>
        Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
        
        ''' <summary>
        ''' A Nullable Boolean backs a Bit column that allows NULL, so each flag like this one has
        ''' three states, True, False and Nothing. A new instance starts with all of them at
        ''' Nothing.
        ''' </summary>
        Private _ARIsBalanceForward As System.Nullable(Of Boolean)
        
        Private _CustomerSortNumeric As System.Nullable(Of Boolean)
        
        Private _UseAutomaticCustomerNumbering As System.Nullable(Of Boolean)
        
        Private _KeepAZipCodeIndex As System.Nullable(Of Boolean)
        
        Private _UseAutomaticInvoiceNumbering As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Nothing and 0 are distinct values here, so assigning 0 on a new instance counts as a
        ''' change and raises both events.
        ''' </summary>
        Private _NextInvoiceNumberToUse As System.Nullable(Of Integer)
        
        Private _AllowDuplicateInvoiceNumbers As System.Nullable(Of Boolean)
        
        Private _UseServiceStyleInvoice As System.Nullable(Of Boolean)
        
        Private _KeepARHistory As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' The field accepts any Integer, including zero or negative counts; nothing in this class
        ''' limits the range.
        ''' </summary>
        Private _NumberOfMonthToKeepHistory As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' String fields start as Nothing. The NVarChar length of each column is declared only in
        ''' its mapping attribute, and nothing in this class trims text or checks its length.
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
        ''' SmallInt maps to Short, so this and the next three file fields hold only -32768 to
        ''' 32767; converting a larger number such as 40000 into them overflows.
        ''' </summary>
        Private _InvoiceFile As System.Nullable(Of Short)
        
        Private _StatementFile As System.Nullable(Of Short)
        
        Private _ServiceInvoiceFile As System.Nullable(Of Short)
        
        Private _DetailedStatementFile As System.Nullable(Of Short)
        
        ''' <summary>
        ''' Non-nullable, so a new instance holds 0 until the database assigns the identity on
        ''' insert.
        ''' </summary>
        Private _Id As Long
        
        ''' <summary>
        ''' Nothing in this class fills CreateDate or ChangedDate; they stay Nothing unless calling
        ''' code or the loaded row sets them.
        ''' </summary>
        Private _CreateDate As System.Nullable(Of Date)
        
        Private _ChangedDate As System.Nullable(Of Date)
        
        ''' <summary>
        ''' A public parameterless constructor lets LINQ to SQL create instances when it
        ''' materializes query results; it leaves every field at its default.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Storage points the mapping at the field, so rows read from the database are written
        ''' straight into _ARIsBalanceForward without running this setter or raising any event.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ARIsBalanceForward", DbType:="Bit")>  _
        Public Property ARIsBalanceForward() As System.Nullable(Of Boolean)
            Get
                Return Me._ARIsBalanceForward
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal and treats Nothing versus
                ' False as different. A stored Nothing with a new Nothing skips both events, while
                ' a stored Nothing with a new False raises them.
                If (Me._ARIsBalanceForward.Equals(value) = false) Then
                    ' Raised before the assignment so a listener such as the DataContext tracker
                    ' can record the original value while it is still in the field; moving it
                    ' after the assignment would hand the tracker the new value instead.
                    Me.SendPropertyChanging
                    Me._ARIsBalanceForward = value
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
                ' Assigning True twice in a row notifies only the first time, because the second
                ' call finds the stored True equal and returns without raising anything.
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
                ' The value is boxed for Equals, and a boxed Nothing is a null reference, which
                ' Nullable Equals counts as equal only to a stored Nothing.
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
                ' False and Nothing are not interchangeable: clearing a stored False to Nothing is
                ' a change and notifies, and the column then carries NULL when the row is
                ' submitted.
                If (Me._UseAutomaticInvoiceNumbering.Equals(value) = false) Then
                    Me.SendPropertyChanging
                    Me._UseAutomaticInvoiceNumbering = value
                    Me.SendPropertyChanged("UseAutomaticInvoiceNumbering")
                End If
            End Set
        End Property
        
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NextInvoiceNumberToUse", DbType:="Int")>  _
        Public Property NextInvoiceNumberToUse() As System.Nullable(Of Integer)
            Get
                Return Me._NextInvoiceNumberToUse
            End Get
            Set
                ' With a stored 1000, assigning 1000 again skips the events; assigning 1001 raises
                ' PropertyChanging, stores 1001, then raises PropertyChanged named
                ' NextInvoiceNumberToUse. The setter only stores the number and nothing here
                ' advances it.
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
                ' No range check is made, so a value such as -3 is stored and notified like any
                ' other change.
                If (Me._NumberOfMonthToKeepHistory.Equals(value) = false) Then
                    Me.SendPropertyChanging
                    Me._NumberOfMonthToKeepHistory = value
                    Me.SendPropertyChanged("NumberOfMonthToKeepHistory")
                End If
            End Set
        End Property
        
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DefaultSalesPerson", DbType:="NVarChar(50)")>  _
        Public Property DefaultSalesPerson() As String
            Get
                Return Me._DefaultSalesPerson
            End Get
            Set
                ' String.Equals here is ordinal and case-sensitive and accepts Nothing on either
                ' side. Nothing versus Nothing is equal, and changing only letter case, such as
                ' from "abc" to "ABC", counts as a change and notifies.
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
                ' Text longer than the declared 15 characters is stored and notified unchanged;
                ' only the column mapping carries the limit.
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
                ' The compare is exact, so a trailing space, as in "30 " versus "30", counts as a
                ' different value and raises both events.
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
                ' Assigning an empty string to a property that was never set replaces Nothing with
                ' "" and notifies, because the ordinal compare sees those two as different.
                If (String.Equals(Me._DefaultCountyTaxCode, value) = false) Then
                    Me.SendPropertyChanging
                    Me._DefaultCountyTaxCode = value
                    Me.SendPropertyChanged("DefaultCountyTaxCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The column is declared as one character, but the property is typed String, so it can
        ''' hold text of any length in memory.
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
                ' Month and year are kept as text, so "3" and "03" compare as different values and
                ' each assignment between them raises both events.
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
                ' The declared column length of 4 is not checked here, so longer text is stored in
                ' memory as given.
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
        
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceFile", DbType:="SmallInt")>  _
        Public Property InvoiceFile() As System.Nullable(Of Short)
            Get
                Return Me._InvoiceFile
            End Get
            Set
                ' Short values compare through Nullable Equals the same way as the flags: a stored
                ' 5 with a new 5 skips the events, and Nothing equals only Nothing.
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
        ''' Name maps this property to the column id. IsDbGenerated leaves the value out of the
        ''' insert, and AutoSync OnInsert has the DataContext read the generated identity back into
        ''' _Id afterwards, through Storage, so that write raises no events. IsPrimaryKey makes this
        ''' value the identity the DataContext uses to match rows for updates and deletes.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
        Public Property Id() As Long
            Get
                Return Me._Id
            End Get
            Set
                ' Plain equality works because Long cannot be Nothing; assigning 0 to a new
                ' instance is no change and raises nothing.
                If ((Me._Id = value)  _
                            = false) Then
                    Me.SendPropertyChanging
                    Me._Id = value
                    Me.SendPropertyChanged("Id")
                End If
            End Set
        End Property
        
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
        Public Property CreateDate() As System.Nullable(Of Date)
            Get
                Return Me._CreateDate
            End Get
            Set
                ' Equals on Date compares ticks only, so two values with the same ticks but a
                ' different Kind count as equal and raise no events.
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
                ' Setting other properties does not touch ChangedDate; it only changes when
                ' assigned here.
                If (Me._ChangedDate.Equals(value) = false) Then
                    Me.SendPropertyChanging
                    Me._ChangedDate = value
                    Me.SendPropertyChanged("ChangedDate")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A DataContext that tracks this entity can subscribe here to learn of a change before it
        ''' happens. RaiseEvent does nothing when there are no handlers, so setters work on detached
        ''' instances too.
        ''' </summary>
        Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
        
        ''' <summary>
        ''' Unlike PropertyChanging, this event carries the property name, so data-bound code can
        ''' refresh only the property that changed.
        ''' </summary>
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Overridable so a derived class can hook every change in one place. Every setter calls it
        ''' before assigning, so an override that throws stops both the assignment and the
        ''' PropertyChanged call.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanging()
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End Sub
        
        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
            ' A new argument object is made per call because the name differs for each property.
            ' The string a setter passes must match its property name exactly for bindings to
            ' react to it.
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
