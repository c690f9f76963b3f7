' Maps a general-ledger entry to the GL_Ledger table for LINQ to SQL and ties it to related rows.
' It holds references to its journal, vendor and check-register entry, and collections of AP
' ledger rows, AP payments, recurring entries and ledger detail lines that point back to it.
' Column setters raise PropertyChanging, store the value and raise PropertyChanged only on a real
' change. Each reference setter keeps its key column and the parent's GL_Ledger collection in
' step. Each collection gets attach and detach callbacks that set or clear the child's GL_Ledger
' reference, so adding or removing a child through either side updates both.
#Disable Warning BC42030 ' Property is passed by reference
#Disable Warning BC42016 ' Conversion from string to type 'Long' is not valid. 

''' <summary>
''' The attribute gives no Name, so the mapped table name is the class name, which matches
''' TableName.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()> _
Public Class GL_Ledger
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    ''' <summary>The table's name, for code that writes to it in bulk.</summary>
    Public Const TableName As String = "GL_Ledger"

    ''' <summary>
    ''' One shared instance; the empty property name announces a change to the whole entry, so no
    ''' argument object is built per setter call.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _CheckNumber As String

    Private _TotalAmount As System.Nullable(Of Decimal)

    Private _VendorItemDesc As String

    Private _AdditionalEntryDesc As String

    Private _Id As Long

    Private _EntryDate As System.Nullable(Of Date)

    Private _IdVendor As System.Nullable(Of Long)

    Private _IdJournal As System.Nullable(Of Long)

    Private _InvoiceNumber As String

    Private _InvoiceDate As System.Nullable(Of Date)

    Private _IdMainCheckRegister As System.Nullable(Of Long)

    Private _LedgerTypeEntries As System.Nullable(Of Short)

    Private _PostID As System.Nullable(Of Long)

    Private _CreateDate As System.Nullable(Of Date)

    Private _ChangedDate As System.Nullable(Of Date)

    Private _UserID As System.Nullable(Of Short)

    ''' <summary>
    ''' The EntitySet fields hold the child rows whose key points at this entry; each is built in
    ''' the constructor with callbacks that run as children are added or removed.
    ''' </summary>
    Private _AP_Ledger As EntitySet(Of AP_Ledger)

    Private _AP_Payments As EntitySet(Of AP_Payments)

    Private _GL_RecurringEntries As EntitySet(Of GL_RecurringEntries)

    ''' <summary>
    ''' The EntityRef fields hold the single rows this entry points to; they start neither loaded
    ''' nor assigned.
    ''' </summary>
    Private _GL_Journal As EntityRef(Of GL_Journal)

    Private _GL_LedgerDetails As EntitySet(Of GL_LedgerDetails)

    Private _Main_CheckRegister As EntityRef(Of Main_CheckRegister)

    Private _Main_Vendors As EntityRef(Of Main_Vendors)

    Public Sub New()
        MyBase.New()
        ' Each EntitySet receives this entry's attach and detach methods, which run as a child is
        ' added to or removed from the set. Without them, a child added on this side would keep
        ' its own GL_Ledger reference unchanged.
        Me._AP_Ledger = New EntitySet(Of AP_Ledger)(AddressOf Me.attach_AP_Ledger, AddressOf Me.detach_AP_Ledger)
        Me._AP_Payments = New EntitySet(Of AP_Payments)(AddressOf Me.attach_AP_Payments, AddressOf Me.detach_AP_Payments)
        Me._GL_RecurringEntries = New EntitySet(Of GL_RecurringEntries)(AddressOf Me.attach_GL_RecurringEntries, AddressOf Me.detach_GL_RecurringEntries)
        Me._GL_Journal = New EntityRef(Of GL_Journal)()
        Me._GL_LedgerDetails = New EntitySet(Of GL_LedgerDetails)(AddressOf Me.attach_GL_LedgerDetails, AddressOf Me.detach_GL_LedgerDetails)
        Me._Main_CheckRegister = New EntityRef(Of Main_CheckRegister)()
        Me._Main_Vendors = New EntityRef(Of Main_Vendors)()
    End Sub

    ''' <summary>
    ''' Kept as text of up to 20 characters, so leading zeros survive. Nothing in this class links
    ''' it to Main_CheckRegister.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckNumber", DbType:="NVarChar(20)")> _
    Public Property CheckNumber() As String
        Get
            Return Me._CheckNumber
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CheckNumber, value) = False) Then
                Me.SendPropertyChanging()
                Me._CheckNumber = value
                Me.SendPropertyChanged("CheckNumber")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Two decimal places in the column. Nothing in this class sums GL_LedgerDetails into it, so it
    ''' changes only when assigned.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TotalAmount", DbType:="Decimal(18,2)")> _
    Public Property TotalAmount() As System.Nullable(Of Decimal)
        Get
            Return Me._TotalAmount
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If (Me._TotalAmount.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._TotalAmount = value
                Me.SendPropertyChanged("TotalAmount")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VendorItemDesc", DbType:="NVarChar(50)")> _
    Public Property VendorItemDesc() As String
        Get
            Return Me._VendorItemDesc
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._VendorItemDesc, value) = False) Then
                Me.SendPropertyChanging()
                Me._VendorItemDesc = value
                Me.SendPropertyChanged("VendorItemDesc")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdditionalEntryDesc", DbType:="NVarChar(70)")> _
    Public Property AdditionalEntryDesc() As String
        Get
            Return Me._AdditionalEntryDesc
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._AdditionalEntryDesc, value) = False) Then
                Me.SendPropertyChanging()
                Me._AdditionalEntryDesc = value
                Me.SendPropertyChanged("AdditionalEntryDesc")
            End If
        End Set
    End Property

    ''' <summary>
    ''' After insert, AutoSync.OnInsert copies the generated key back; this is the value that
    ''' children's IdLedger columns refer to. A new entry reads 0 until then.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set(ByVal value As Long)
            If ((Me._Id = value) _
                         = False) Then
                Me.SendPropertyChanging()
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    ''' <summary>
    ''' SQL DateTime has a narrower range and coarser precision than Date, so Date.MinValue cannot
    ''' be written. No value is stored as NULL.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EntryDate", DbType:="DateTime")> _
    Public Property EntryDate() As System.Nullable(Of Date)
        Get
            Return Me._EntryDate
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._EntryDate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._EntryDate = value
                Me.SendPropertyChanged("EntryDate")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike the association keys in the invoice line classes, this setter has no loaded-reference
    ''' check. Writing a new number changes only the column and leaves any loaded Main_Vendors
    ''' object as it was; assigning Main_Vendors updates both.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idVendor", Storage:="_IdVendor", DbType:="BigInt")> _
    Public Property IdVendor() As System.Nullable(Of Long)
        Get
            Return Me._IdVendor
        End Get
        Set(ByVal value As System.Nullable(Of Long))
            If (Me._IdVendor.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._IdVendor = value
                Me.SendPropertyChanged("IdVendor")
            End If
        End Set
    End Property

    ''' <summary>
    ''' As with IdVendor, a direct write does not touch a loaded GL_Journal, so the key and the
    ''' reference can name different journals.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idJournal", Storage:="_IdJournal", DbType:="BigInt")> _
    Public Property IdJournal() As System.Nullable(Of Long)
        Get
            Return Me._IdJournal
        End Get
        Set(ByVal value As System.Nullable(Of Long))
            If (Me._IdJournal.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._IdJournal = value
                Me.SendPropertyChanged("IdJournal")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceNumber", DbType:="NVarChar(20)")> _
    Public Property InvoiceNumber() As String
        Get
            Return Me._InvoiceNumber
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._InvoiceNumber, value) = False) Then
                Me.SendPropertyChanging()
                Me._InvoiceNumber = value
                Me.SendPropertyChanged("InvoiceNumber")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceDate", DbType:="DateTime")> _
    Public Property InvoiceDate() As System.Nullable(Of Date)
        Get
            Return Me._InvoiceDate
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._InvoiceDate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._InvoiceDate = value
                Me.SendPropertyChanged("InvoiceDate")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Also written directly without a check; assigning Main_CheckRegister is the way to change the
    ''' key and the reference together.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idMainCheckRegister", Storage:="_IdMainCheckRegister", DbType:="BigInt")> _
    Public Property IdMainCheckRegister() As System.Nullable(Of Long)
        Get
            Return Me._IdMainCheckRegister
        End Get
        Set(ByVal value As System.Nullable(Of Long))
            If (Me._IdMainCheckRegister.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._IdMainCheckRegister = value
                Me.SendPropertyChanged("IdMainCheckRegister")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A SmallInt column, so values must fit a Short, from -32768 to 32767. The setter checks no
    ''' other range.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LedgerTypeEntries", DbType:="SmallInt")> _
    Public Property LedgerTypeEntries() As System.Nullable(Of Short)
        Get
            Return Me._LedgerTypeEntries
        End Get
        Set(ByVal value As System.Nullable(Of Short))
            If (Me._LedgerTypeEntries.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._LedgerTypeEntries = value
                Me.SendPropertyChanged("LedgerTypeEntries")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostID", DbType:="BigInt")> _
    Public Property PostID() As System.Nullable(Of Long)
        Get
            Return Me._PostID
        End Get
        Set(ByVal value As System.Nullable(Of Long))
            If (Me._PostID.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._PostID = value
                Me.SendPropertyChanged("PostID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' CreateDate and ChangedDate are plain columns; nothing in this class sets them when the entry
    ''' is created or changed.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")> _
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")> _
    Public Property ChangedDate() As System.Nullable(Of Date)
        Get
            Return Me._ChangedDate
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._ChangedDate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A SmallInt column, held as a Short.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="SmallInt")> _
    Public Property UserID() As System.Nullable(Of Short)
        Get
            Return Me._UserID
        End Get
        Set(ByVal value As System.Nullable(Of Short))
            If (Me._UserID.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The mapping declares NO ACTION for deletes; nothing in this class removes or detaches
    ''' AP_Ledger children when the entry itself is deleted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="IdLedger", Storage:="_AP_Ledger", ThisKey:="Id,Id,Id", OtherKey:="IdLedger,IdLedger,IdLedger", DeleteRule:="NO ACTION")> _
    Public Property AP_Ledger() As EntitySet(Of AP_Ledger)
        Get
            Return Me._AP_Ledger
        End Get
        Set(ByVal value As EntitySet(Of AP_Ledger))
            ' The EntitySet instance is never replaced. Assign moves the given items into the
            ' existing set, so the attach and detach callbacks still run for each child.
            Me._AP_Ledger.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="IdLedger", Storage:="_AP_Payments", ThisKey:="Id,Id,Id", OtherKey:="IdLedger,IdLedger,IdLedger", DeleteRule:="NO ACTION")> _
    Public Property AP_Payments() As EntitySet(Of AP_Payments)
        Get
            Return Me._AP_Payments
        End Get
        Set(ByVal value As EntitySet(Of AP_Payments))
            Me._AP_Payments.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="IdLedger", Storage:="_GL_RecurringEntries", ThisKey:="Id,Id,Id", OtherKey:="IdLedger,IdLedger,IdLedger", DeleteRule:="NO ACTION")> _
    Public Property GL_RecurringEntries() As EntitySet(Of GL_RecurringEntries)
        Get
            Return Me._GL_RecurringEntries
        End Get
        Set(ByVal value As EntitySet(Of GL_RecurringEntries))
            Me._GL_RecurringEntries.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="JournalId", Storage:="_GL_Journal", ThisKey:="IdJournal,IdJournal", OtherKey:="Id,Id", IsForeignKey:=True)> _
    Public Property GL_Journal() As GL_Journal
        Get
            Return Me._GL_Journal.Entity
        End Get
        Set(ByVal value As GL_Journal)
            Dim previousValue As GL_Journal = Me._GL_Journal.Entity
            ' The second condition admits an equal value while the reference is unloaded, so the
            ' first assignment is recorded even when it changes nothing.
            If ((Object.Equals(previousValue, value) = False) _
                        OrElse (Me._GL_Journal.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                If ((previousValue Is Nothing) _
                            = False) Then
                    ' The reference is cleared before the old journal's collection removes this
                    ' entry. If the removal calls back into this setter, it finds no change and
                    ' returns instead of recursing.
                    Me._GL_Journal.Entity = Nothing
                    previousValue.GL_Ledger.Remove(Me)
                End If
                Me._GL_Journal.Entity = value
                If ((value Is Nothing) _
                            = False) Then
                    ' The reference is already set when the new journal's collection adds this
                    ' entry, so a callback that assigns this property back finds it equal.
                    value.GL_Ledger.Add(Me)
                    ' Writing the field rather than IdJournal raises no separate IdJournal change.
                    ' Assigning a journal whose Id is 7 leaves IdJournal at 7, while clearing the
                    ' journal leaves no value.
                    Me._IdJournal = value.Id
                    Me._IdJournal = value.Id
                Else
                    Me._IdJournal = Nothing
                    Me._IdJournal = Nothing
                End If
                Me.SendPropertyChanged("GL_Journal")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A one-column link: every detail row whose IdLedger equals this entry's Id belongs to this
    ''' set.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LedgerId", Storage:="_GL_LedgerDetails", ThisKey:="Id", OtherKey:="IdLedger", DeleteRule:="NO ACTION")> _
    Public Property GL_LedgerDetails() As EntitySet(Of GL_LedgerDetails)
        Get
            Return Me._GL_LedgerDetails
        End Get
        Set(ByVal value As EntitySet(Of GL_LedgerDetails))
            ' Same as AP_Ledger: Assign refills the existing set, so each detail row passes
            ' through the attach and detach callbacks.
            Me._GL_LedgerDetails.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="MainCheckRegisterId", Storage:="_Main_CheckRegister", ThisKey:="IdMainCheckRegister", OtherKey:="Id", IsForeignKey:=True)> _
    Public Property Main_CheckRegister() As Main_CheckRegister
        Get
            Return Me._Main_CheckRegister.Entity
        End Get
        Set(ByVal value As Main_CheckRegister)
            Dim previousValue As Main_CheckRegister = Me._Main_CheckRegister.Entity
            ' Follows the same steps as GL_Journal, with the check register's GL_Ledger collection
            ' and IdMainCheckRegister as the key.
            If ((Object.Equals(previousValue, value) = False) _
                        OrElse (Me._Main_CheckRegister.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                If ((previousValue Is Nothing) _
                            = False) Then
                    Me._Main_CheckRegister.Entity = Nothing
                    previousValue.GL_Ledger.Remove(Me)
                End If
                Me._Main_CheckRegister.Entity = value
                If ((value Is Nothing) _
                            = False) Then
                    value.GL_Ledger.Add(Me)
                    Me._IdMainCheckRegister = value.Id
                Else
                    Me._IdMainCheckRegister = Nothing
                End If
                Me.SendPropertyChanged("Main_CheckRegister")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="VendorId", Storage:="_Main_Vendors", ThisKey:="IdVendor,IdVendor,IdVendor", OtherKey:="Id,Id,Id", IsForeignKey:=True)> _
    Public Property Main_Vendors() As Main_Vendors
        Get
            Return Me._Main_Vendors.Entity
        End Get
        Set(ByVal value As Main_Vendors)
            Dim previousValue As Main_Vendors = Me._Main_Vendors.Entity
            ' Follows the same steps as GL_Journal. A vendor whose Id is 15 leaves IdVendor at 15,
            ' and Nothing leaves IdVendor without a value.
            If ((Object.Equals(previousValue, value) = False) _
                        OrElse (Me._Main_Vendors.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                If ((previousValue Is Nothing) _
                            = False) Then
                    Me._Main_Vendors.Entity = Nothing
                    previousValue.GL_Ledger.Remove(Me)
                End If
                Me._Main_Vendors.Entity = value
                If ((value Is Nothing) _
                            = False) Then
                    value.GL_Ledger.Add(Me)
                    Me._IdVendor = value.Id
                    Me._IdVendor = value.Id
                    Me._IdVendor = value.Id
                Else
                    Me._IdVendor = Nothing
                    Me._IdVendor = Nothing
                    Me._IdVendor = Nothing
                End If
                Me.SendPropertyChanged("Main_Vendors")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the field Visual Basic creates behind the event; it is Nothing
        ' until a handler such as a tracking DataContext attaches.
        If ((Me.PropertyChangingEvent Is Nothing) _
                    = False) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing) _
                    = False) Then
            ' The argument carries the property's name, so listeners can tell which column or
            ' reference changed.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    ''' <summary>
    ''' Runs when an AP_Ledger row is added to the set. It raises PropertyChanging for this entry
    ''' first, so a tracker snapshots it before the change, then points the child's GL_Ledger at
    ''' this entry so both sides agree.
    ''' </summary>
    Private Sub attach_AP_Ledger(ByVal entity As AP_Ledger)
        Me.SendPropertyChanging()
        entity.GL_Ledger = Me
    End Sub

    ''' <summary>
    ''' Runs on removal and clears the child's GL_Ledger reference; the child itself is not deleted
    ''' here.
    ''' </summary>
    Private Sub detach_AP_Ledger(ByVal entity As AP_Ledger)
        Me.SendPropertyChanging()
        entity.GL_Ledger = Nothing
    End Sub

    ''' <summary>
    ''' The same attach step for AP_Payments rows.
    ''' </summary>
    Private Sub attach_AP_Payments(ByVal entity As AP_Payments)
        Me.SendPropertyChanging()
        entity.GL_Ledger = Me
    End Sub

    Private Sub detach_AP_Payments(ByVal entity As AP_Payments)
        Me.SendPropertyChanging()
        entity.GL_Ledger = Nothing
    End Sub

    ''' <summary>
    ''' The same attach step for GL_RecurringEntries rows.
    ''' </summary>
    Private Sub attach_GL_RecurringEntries(ByVal entity As GL_RecurringEntries)
        Me.SendPropertyChanging()
        entity.GL_Ledger = Me
    End Sub

    Private Sub detach_GL_RecurringEntries(ByVal entity As GL_RecurringEntries)
        Me.SendPropertyChanging()
        entity.GL_Ledger = Nothing
    End Sub

    ''' <summary>
    ''' The same attach step for GL_LedgerDetails rows. Together with the detach below, this keeps
    ''' the detail's reference consistent with membership in this set.
    ''' </summary>
    Private Sub attach_GL_LedgerDetails(ByVal entity As GL_LedgerDetails)
        Me.SendPropertyChanging()
        entity.GL_Ledger = Me
    End Sub

    Private Sub detach_GL_LedgerDetails(ByVal entity As GL_LedgerDetails)
        Me.SendPropertyChanging()
        entity.GL_Ledger = Nothing
    End Sub
End Class
