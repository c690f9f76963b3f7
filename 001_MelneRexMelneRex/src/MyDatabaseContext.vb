' Exposes every mapped entity type of the database as a queryable table on one LINQ to SQL
' context. A caller builds the context from a connection string, reads table properties to compose
' queries or to queue inserts and deletes, and then calls SubmitChanges on that same instance to
' write the queued work. The static mapping source is the only state shared between instances;
' tracked entities, cached tables and pending changes all belong to a single context. Nothing here
' orders calls beyond that: construct, query or queue, submit, dispose.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

''' <summary>
''' This name is only the database name in the mapping model. Every instance is built from the
''' connection passed to New, so that string decides which file is opened at run time.
''' </summary>
<Database(Name:="C:\Projects\MelneRex\MelneRex\Resources\MyDatabase.sdf")>
Public Class MyDatabaseContext
    Inherits System.Data.Linq.DataContext

    ''' <summary>
    ''' One attribute mapping source is shared by all instances because it reflects over the entity
    ''' attributes and caches the model it builds. A fresh source per context would rebuild that
    ''' model every time a context is created.
    ''' </summary>
    Private Shared mappingSource As System.Data.Linq.Mapping.MappingSource = New AttributeMappingSource()

    ''' <summary>
    ''' Each instance tracks the entities it loads and writes the changes back on SubmitChanges.
    ''' Keep one instance per unit of work and dispose it afterwards, since a DataContext is not
    ''' safe to share across threads. A context given a connection string opens and closes its own
    ''' connection.
    ''' </summary>
    Public Sub New(ByVal connection As String)
        ' The base constructor that takes only a string would create its own attribute mapping
        ' source. Passing the shared one here lets every context reuse the cached model.
        MyBase.New(connection, mappingSource)
    End Sub

    ''' <summary>
    ''' Every property below follows this pattern. GetTable returns the table object the context
    ''' caches for that entity type, so repeated reads of a property within one context give the
    ''' same table. Queries against it are deferred and reach the database only when enumerated.
    ''' Rows added with InsertOnSubmit or removed with DeleteOnSubmit are held until SubmitChanges
    ''' is called on this same context.
    ''' </summary>
    Public ReadOnly Property AP_Ledger() As System.Data.Linq.Table(Of AP_Ledger)
        Get
            ' GetTable throws InvalidOperationException when the entity class is not mapped as a
            ' table. A new property here needs its class mapped first.
            Return Me.GetTable(Of AP_Ledger)()
        End Get
    End Property

    ''' <summary>
    ''' A query that joins this table with AP_Ledger runs as one SQL statement only when both tables
    ''' come from the same context. A query mixing tables from two contexts throws when it is
    ''' enumerated.
    ''' </summary>
    Public ReadOnly Property AP_LedgerDetails() As System.Data.Linq.Table(Of AP_LedgerDetails)
        Get
            Return Me.GetTable(Of AP_LedgerDetails)()
        End Get
    End Property

    Public ReadOnly Property AP_PaymentDetails() As System.Data.Linq.Table(Of AP_PaymentDetails)
        Get
            ' Rows read here are tracked by primary key, so reading the same row twice in one
            ' context returns the same object. Edits already made to that object are kept rather
            ' than overwritten by the database values.
            Return Me.GetTable(Of AP_PaymentDetails)()
        End Get
    End Property

    Public ReadOnly Property AP_Payments() As System.Data.Linq.Table(Of AP_Payments)
        Get
            ' If an entity type has no member mapped as primary key, it can still be read through
            ' its table. InsertOnSubmit, DeleteOnSubmit and updates on it are rejected with
            ' InvalidOperationException.
            Return Me.GetTable(Of AP_Payments)()
        End Get
    End Property

    Public ReadOnly Property AP_Setup() As System.Data.Linq.Table(Of AP_Setup)
        Get
            ' First on a query with no rows throws InvalidOperationException, while FirstOrDefault
            ' returns Nothing. A caller reading a single row from here must decide which of the
            ' two it needs on an empty table.
            Return Me.GetTable(Of AP_Setup)()
        End Get
    End Property

    Public ReadOnly Property AP_SysInfo() As System.Data.Linq.Table(Of AP_SysInfo)
        Get
            ' Setting ObjectTrackingEnabled to False on the context makes reads lighter, but
            ' SubmitChanges then throws. The setting must be made before the first query on any
            ' table, or it throws too.
            Return Me.GetTable(Of AP_SysInfo)()
        End Get
    End Property

    Public ReadOnly Property AR_AccountsGL() As System.Data.Linq.Table(Of AR_AccountsGL)
        Get
            ' DeleteOnSubmit accepts only an entity this context already tracks. An object built
            ' by hand, or loaded by another context, must be attached first, or the call throws.
            Return Me.GetTable(Of AR_AccountsGL)()
        End Get
    End Property

    Public ReadOnly Property AR_CreditDetails() As System.Data.Linq.Table(Of AR_CreditDetails)
        Get
            ' Changes queued on several tables are written by one SubmitChanges call. When no
            ' transaction is open, that call runs in a single transaction, so a failure partway
            ' rolls back rows already written by the call.
            Return Me.GetTable(Of AR_CreditDetails)()
        End Get
    End Property

    Public ReadOnly Property AR_Credits() As System.Data.Linq.Table(Of AR_Credits)
        Get
            ' A .NET method used inside a Where clause with no SQL translation fails only when the
            ' query is enumerated, with NotSupportedException, not when the query is built.
            Return Me.GetTable(Of AR_Credits)()
        End Get
    End Property

    Public ReadOnly Property AR_Customers() As System.Data.Linq.Table(Of AR_Customers)
        Get
            ' Each enumeration of the same query sends it to the database again. Call ToList once
            ' when the rows are needed more than once.
            Return Me.GetTable(Of AR_Customers)()
        End Get
    End Property

    Public ReadOnly Property AR_InvoiceDetails() As System.Data.Linq.Table(Of AR_InvoiceDetails)
        Get
            ' When a row has changed in the database since it was read, SubmitChanges throws
            ' ChangeConflictException for the update. This applies to members that take part in
            ' the update check, which by default is all of them.
            Return Me.GetTable(Of AR_InvoiceDetails)()
        End Get
    End Property

    Public ReadOnly Property AR_Invoices() As System.Data.Linq.Table(Of AR_Invoices)
        Get
            ' Rows queued with InsertOnSubmit do not appear in queries against this table until
            ' SubmitChanges writes them, because queries read the database, not the pending set.
            Return Me.GetTable(Of AR_Invoices)()
        End Get
    End Property

    Public ReadOnly Property AR_PaymentDetails() As System.Data.Linq.Table(Of AR_PaymentDetails)
        Get
            Return Me.GetTable(Of AR_PaymentDetails)()
        End Get
    End Property

    Public ReadOnly Property AR_Payments() As System.Data.Linq.Table(Of AR_Payments)
        Get
            ' Database-generated values, such as identity keys, are copied into inserted entity
            ' objects only after SubmitChanges returns. This happens only for members mapped as
            ' generated by the database.
            Return Me.GetTable(Of AR_Payments)()
        End Get
    End Property

    Public ReadOnly Property AR_RecurringChargesDetails() As System.Data.Linq.Table(Of AR_RecurringChargesDetails)
        Get
            ' Assigning a TextWriter to the context's Log property shows the SQL that each query
            ' against this table sends.
            Return Me.GetTable(Of AR_RecurringChargesDetails)()
        End Get
    End Property

    Public ReadOnly Property AR_RecurringChargesInfo() As System.Data.Linq.Table(Of AR_RecurringChargesInfo)
        Get
            Return Me.GetTable(Of AR_RecurringChargesInfo)()
        End Get
    End Property

    Public ReadOnly Property AR_SalesItems() As System.Data.Linq.Table(Of AR_SalesItems)
        Get
            ' Attach with asModified set to True throws unless the entity declares a version
            ' member or has no update check. Without either, the context cannot tell which
            ' original values to compare.
            Return Me.GetTable(Of AR_SalesItems)()
        End Get
    End Property

    Public ReadOnly Property AR_SalesPeople() As System.Data.Linq.Table(Of AR_SalesPeople)
        Get
            Return Me.GetTable(Of AR_SalesPeople)()
        End Get
    End Property

    Public ReadOnly Property AR_SalesTaxes() As System.Data.Linq.Table(Of AR_SalesTaxes)
        Get
            ' Skip and Take need an OrderBy before them to give repeatable pages, since SQL
            ' returns rows in no fixed order without one.
            Return Me.GetTable(Of AR_SalesTaxes)()
        End Get
    End Property

    Public ReadOnly Property AR_SecondLocation() As System.Data.Linq.Table(Of AR_SecondLocation)
        Get
            Return Me.GetTable(Of AR_SecondLocation)()
        End Get
    End Property

    Public ReadOnly Property AR_Setup() As System.Data.Linq.Table(Of AR_Setup)
        Get
            ' Refresh with RefreshMode.OverwriteCurrentValues reloads a tracked row from the
            ' database. Use it when another context or a direct command may have changed that row.
            Return Me.GetTable(Of AR_Setup)()
        End Get
    End Property

    Public ReadOnly Property AR_Shippers() As System.Data.Linq.Table(Of AR_Shippers)
        Get
            Return Me.GetTable(Of AR_Shippers)()
        End Get
    End Property

    Public ReadOnly Property GL_Assets() As System.Data.Linq.Table(Of GL_Assets)
        Get
            ' When an entity declares association properties, their child rows load lazily by
            ' default, with one query per parent. DataLoadOptions.LoadWith, set on the context
            ' before its first query, loads them together instead.
            Return Me.GetTable(Of GL_Assets)()
        End Get
    End Property

    Public ReadOnly Property GL_Budget() As System.Data.Linq.Table(Of GL_Budget)
        Get
            Return Me.GetTable(Of GL_Budget)()
        End Get
    End Property

    Public ReadOnly Property GL_ChartOfAccounts() As System.Data.Linq.Table(Of GL_ChartOfAccounts)
        Get
            ' GetChangeSet on the context lists the rows of this table and every other table that
            ' the next SubmitChanges would insert, update or delete.
            Return Me.GetTable(Of GL_ChartOfAccounts)()
        End Get
    End Property

    Public ReadOnly Property GL_GroupChartOfAccounts() As System.Data.Linq.Table(Of GL_GroupChartOfAccounts)
        Get
            Return Me.GetTable(Of GL_GroupChartOfAccounts)()
        End Get
    End Property

    Public ReadOnly Property GL_Journal() As System.Data.Linq.Table(Of GL_Journal)
        Get
            ' InsertAllOnSubmit queues a whole sequence of new rows at once. Where associations
            ' are mapped, SubmitChanges inserts parent rows before their children, whatever order
            ' they were queued in.
            Return Me.GetTable(Of GL_Journal)()
        End Get
    End Property

    Public ReadOnly Property GL_Ledger() As System.Data.Linq.Table(Of GL_Ledger)
        Get
            ' Entities read here stay usable after the context is disposed. Deferred association
            ' loads on them then throw ObjectDisposedException.
            Return Me.GetTable(Of GL_Ledger)()
        End Get
    End Property

    Public ReadOnly Property GL_LedgerDetails() As System.Data.Linq.Table(Of GL_LedgerDetails)
        Get
            Return Me.GetTable(Of GL_LedgerDetails)()
        End Get
    End Property

    Public ReadOnly Property GL_Master() As System.Data.Linq.Table(Of GL_Master)
        Get
            ' CompiledQuery.Compile can take this context type as a parameter and reuse one
            ' translation across instances. That works because every instance uses the same shared
            ' mapping source.
            Return Me.GetTable(Of GL_Master)()
        End Get
    End Property

    Public ReadOnly Property GL_RangeOfAccounts() As System.Data.Linq.Table(Of GL_RangeOfAccounts)
        Get
            Return Me.GetTable(Of GL_RangeOfAccounts)()
        End Get
    End Property

    Public ReadOnly Property GL_RecurringEntries() As System.Data.Linq.Table(Of GL_RecurringEntries)
        Get
            ' Selecting into an anonymous or other unmapped type returns untracked values, so
            ' changes made to those results are never written by SubmitChanges.
            Return Me.GetTable(Of GL_RecurringEntries)()
        End Get
    End Property

    Public ReadOnly Property GL_RecurringEntriesDetails() As System.Data.Linq.Table(Of GL_RecurringEntriesDetails)
        Get
            Return Me.GetTable(Of GL_RecurringEntriesDetails)()
        End Get
    End Property

    Public ReadOnly Property GL_ReservedAccountsGL() As System.Data.Linq.Table(Of GL_ReservedAccountsGL)
        Get
            Return Me.GetTable(Of GL_ReservedAccountsGL)()
        End Get
    End Property

    Public ReadOnly Property GL_ReservedAccountsPR() As System.Data.Linq.Table(Of GL_ReservedAccountsPR)
        Get
            Return Me.GetTable(Of GL_ReservedAccountsPR)()
        End Get
    End Property

    Public ReadOnly Property GL_Setup() As System.Data.Linq.Table(Of GL_Setup)
        Get
            Return Me.GetTable(Of GL_Setup)()
        End Get
    End Property

    Public ReadOnly Property GL_SysInfo() As System.Data.Linq.Table(Of GL_SysInfo)
        Get
            Return Me.GetTable(Of GL_SysInfo)()
        End Get
    End Property

    Public ReadOnly Property GL_YearEndClose() As System.Data.Linq.Table(Of GL_YearEndClose)
        Get
            ' ExecuteCommand on the context writes straight to the database and bypasses the
            ' change tracking of this table. Objects already loaded from here keep their old
            ' values until refreshed.
            Return Me.GetTable(Of GL_YearEndClose)()
        End Get
    End Property

    ''' <summary>
    ''' The property name and the entity class name differ here. The table this reads is set by the
    ''' Table attribute on Form1099Record, or by the class name when it has none, so renaming this
    ''' property does not change the mapping.
    ''' </summary>
    Public ReadOnly Property Main_1099() As System.Data.Linq.Table(Of Form1099Record)
        Get
            Return Me.GetTable(Of Form1099Record)()
        End Get
    End Property

    Public ReadOnly Property Main_AddressInfo() As System.Data.Linq.Table(Of Main_AddressInfo)
        Get
            Return Me.GetTable(Of Main_AddressInfo)()
        End Get
    End Property

    Public ReadOnly Property Main_BusinessInfo() As System.Data.Linq.Table(Of Main_BusinessInfo)
        Get
            Return Me.GetTable(Of Main_BusinessInfo)()
        End Get
    End Property

    Public ReadOnly Property Main_CheckingAccounts() As System.Data.Linq.Table(Of Main_CheckingAccounts)
        Get
            Return Me.GetTable(Of Main_CheckingAccounts)()
        End Get
    End Property

    Public ReadOnly Property Main_CheckRegister() As System.Data.Linq.Table(Of Main_CheckRegister)
        Get
            Return Me.GetTable(Of Main_CheckRegister)()
        End Get
    End Property

    Public ReadOnly Property Main_DeleteHistory() As System.Data.Linq.Table(Of Main_DeleteHistory)
        Get
            ' DeleteOnSubmit removes the row only when SubmitChanges runs. The object stays usable
            ' in memory, but the context stops tracking it after the submit.
            Return Me.GetTable(Of Main_DeleteHistory)()
        End Get
    End Property

    Public ReadOnly Property Main_Departments() As System.Data.Linq.Table(Of Main_Departments)
        Get
            Return Me.GetTable(Of Main_Departments)()
        End Get
    End Property

    Public ReadOnly Property Main_PostToGL() As System.Data.Linq.Table(Of Main_PostToGL)
        Get
            Return Me.GetTable(Of Main_PostToGL)()
        End Get
    End Property

    Public ReadOnly Property Main_Signature() As System.Data.Linq.Table(Of Main_Signature)
        Get
            Return Me.GetTable(Of Main_Signature)()
        End Get
    End Property

    Public ReadOnly Property Main_SpecialFiles() As System.Data.Linq.Table(Of Main_SpecialFiles)
        Get
            Return Me.GetTable(Of Main_SpecialFiles)()
        End Get
    End Property

    Public ReadOnly Property Main_SystemInfo() As System.Data.Linq.Table(Of Main_SystemInfo)
        Get
            Return Me.GetTable(Of Main_SystemInfo)()
        End Get
    End Property

    Public ReadOnly Property Main_VendorDetails() As System.Data.Linq.Table(Of Main_VendorDetails)
        Get
            Return Me.GetTable(Of Main_VendorDetails)()
        End Get
    End Property

    Public ReadOnly Property Main_Vendors() As System.Data.Linq.Table(Of Main_Vendors)
        Get
            ' Any on a query here is translated to an EXISTS test, so checking for a match reads
            ' no rows into memory.
            Return Me.GetTable(Of Main_Vendors)()
        End Get
    End Property

    Public ReadOnly Property PR_DeductionInformation() As System.Data.Linq.Table(Of PR_DeductionInformation)
        Get
            Return Me.GetTable(Of PR_DeductionInformation)()
        End Get
    End Property

    Public ReadOnly Property PR_Descriptions() As System.Data.Linq.Table(Of PR_Descriptions)
        Get
            Return Me.GetTable(Of PR_Descriptions)()
        End Get
    End Property

    Public ReadOnly Property PR_DirectDepositInfo() As System.Data.Linq.Table(Of PR_DirectDepositInfo)
        Get
            Return Me.GetTable(Of PR_DirectDepositInfo)()
        End Get
    End Property

    Public ReadOnly Property PR_EmployeeInfo() As System.Data.Linq.Table(Of PR_EmployeeInfo)
        Get
            ' A query taken from this property and handed to code that enumerates it after the
            ' context is disposed throws ObjectDisposedException. Materialize it with ToList while
            ' the context is alive.
            Return Me.GetTable(Of PR_EmployeeInfo)()
        End Get
    End Property

    Public ReadOnly Property PR_EmployeeMiscDefault() As System.Data.Linq.Table(Of PR_EmployeeMiscDefault)
        Get
            Return Me.GetTable(Of PR_EmployeeMiscDefault)()
        End Get
    End Property

    Public ReadOnly Property PR_EmployeePayDefault() As System.Data.Linq.Table(Of PR_EmployeePayDefault)
        Get
            Return Me.GetTable(Of PR_EmployeePayDefault)()
        End Get
    End Property

    Public ReadOnly Property PR_EmployeePreTaxDefault() As System.Data.Linq.Table(Of PR_EmployeePreTaxDefault)
        Get
            Return Me.GetTable(Of PR_EmployeePreTaxDefault)()
        End Get
    End Property

    Public ReadOnly Property PR_LocalityCode() As System.Data.Linq.Table(Of PR_LocalityCode)
        Get
            Return Me.GetTable(Of PR_LocalityCode)()
        End Get
    End Property

    Public ReadOnly Property PR_LocalityRateInfo() As System.Data.Linq.Table(Of PR_LocalityRateInfo)
        Get
            ' Sum, Max or Min over an empty query throws InvalidOperationException when the result
            ' type is not nullable, because SQL returns NULL for them. Cast the selected member to
            ' a nullable type to get Nothing instead.
            Return Me.GetTable(Of PR_LocalityRateInfo)()
        End Get
    End Property

    Public ReadOnly Property PR_MiscDeduction() As System.Data.Linq.Table(Of PR_MiscDeduction)
        Get
            Return Me.GetTable(Of PR_MiscDeduction)()
        End Get
    End Property

    Public ReadOnly Property PR_PayInformation() As System.Data.Linq.Table(Of PR_PayInformation)
        Get
            Return Me.GetTable(Of PR_PayInformation)()
        End Get
    End Property

    Public ReadOnly Property PR_PayType() As System.Data.Linq.Table(Of PR_PayType)
        Get
            Return Me.GetTable(Of PR_PayType)()
        End Get
    End Property

    Public ReadOnly Property PR_PreTaxDeduction() As System.Data.Linq.Table(Of PR_PreTaxDeduction)
        Get
            Return Me.GetTable(Of PR_PreTaxDeduction)()
        End Get
    End Property

    Public ReadOnly Property PR_ResAccountInfo() As System.Data.Linq.Table(Of PR_ResAccountInfo)
        Get
            Return Me.GetTable(Of PR_ResAccountInfo)()
        End Get
    End Property

    Public ReadOnly Property PR_RiskClass() As System.Data.Linq.Table(Of PR_RiskClass)
        Get
            Return Me.GetTable(Of PR_RiskClass)()
        End Get
    End Property

    Public ReadOnly Property PR_Setup() As System.Data.Linq.Table(Of PR_Setup)
        Get
            Return Me.GetTable(Of PR_Setup)()
        End Get
    End Property

    Public ReadOnly Property PR_StateID() As System.Data.Linq.Table(Of PR_StateID)
        Get
            Return Me.GetTable(Of PR_StateID)()
        End Get
    End Property

    Public ReadOnly Property PR_StateTaxes() As System.Data.Linq.Table(Of PR_StateTaxes)
        Get
            ' String comparisons in a Where clause follow the database collation, not .NET rules,
            ' so the database decides whether matches on this table are case sensitive.
            Return Me.GetTable(Of PR_StateTaxes)()
        End Get
    End Property

    Public ReadOnly Property PR_StateTaxInfo() As System.Data.Linq.Table(Of PR_StateTaxInfo)
        Get
            Return Me.GetTable(Of PR_StateTaxInfo)()
        End Get
    End Property

    Public ReadOnly Property PR_TaxDepositPayeeInformation() As System.Data.Linq.Table(Of PR_TaxDepositPayeeInformation)
        Get
            Return Me.GetTable(Of PR_TaxDepositPayeeInformation)()
        End Get
    End Property

    Public ReadOnly Property PR_TaxDirectDepositInfo() As System.Data.Linq.Table(Of PR_TaxDirectDepositInfo)
        Get
            Return Me.GetTable(Of PR_TaxDirectDepositInfo)()
        End Get
    End Property

    Public ReadOnly Property PR_TaxInformation() As System.Data.Linq.Table(Of PR_TaxInformation)
        Get
            Return Me.GetTable(Of PR_TaxInformation)()
        End Get
    End Property

    Public ReadOnly Property PR_TimeCard() As System.Data.Linq.Table(Of PR_TimeCard)
        Get
            ' Contains against a local list inside a query becomes a SQL IN list with one
            ' parameter per item, so the list size grows the statement.
            Return Me.GetTable(Of PR_TimeCard)()
        End Get
    End Property

    Public ReadOnly Property PR_TimeCardDetails() As System.Data.Linq.Table(Of PR_TimeCardDetails)
        Get
            Return Me.GetTable(Of PR_TimeCardDetails)()
        End Get
    End Property

    Public ReadOnly Property PR_VacationAndSick() As System.Data.Linq.Table(Of PR_VacationAndSick)
        Get
            Return Me.GetTable(Of PR_VacationAndSick)()
        End Get
    End Property

    Public ReadOnly Property PR_W2Information() As System.Data.Linq.Table(Of PR_W2Information)
        Get
            Return Me.GetTable(Of PR_W2Information)()
        End Get
    End Property

    Public ReadOnly Property PR_W2LocalAndStateAdditionalInfo() As System.Data.Linq.Table(Of PR_W2LocalAndStateAdditionalInfo)
        Get
            ' A new table needs only its mapped entity class and a property that follows this same
            ' pattern. The shared attribute mapping source picks up the new type from its
            ' attributes, with no other registration.
            Return Me.GetTable(Of PR_W2LocalAndStateAdditionalInfo)()
        End Get
    End Property
End Class
