' Maps one tax information row to a LINQ to SQL table and lets a DataContext track edits to it.
' Every scalar setter runs the same sequence: compare with the current field, call the partial
' Changing hook, raise PropertyChanging, store the value, raise PropertyChanged, then call the
' partial Changed hook. The three association properties keep both ends of a link in step by
' removing this row from the old parent's PR_TaxInformation collection and adding it to the new
' one. They also copy the parent's Id into a foreign key field. PostID, IdDescription and IdPayee
' are therefore written by two paths: their own setters and the matching association setters.
Imports System.Data.Linq.Mapping
Imports System.ComponentModel
Imports System.Data.Linq

<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class PR_TaxInformation
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared instance with an empty property name is raised for every PropertyChanging, so
    ''' listeners cannot tell which property is about to change. LINQ to SQL only needs the signal
    ''' to copy the original values before the first edit.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    ''' <summary>
    ''' The Storage names on the column attributes point at these fields, so LINQ to SQL fills them
    ''' directly when it loads a row. Loading never runs the setters, their hooks or the change
    ''' events.
    ''' </summary>
    Private _Quarter As System.Nullable(Of Short)
    
    Private _Year As System.Nullable(Of Short)
    
    Private _State As String
    
    ''' <summary>
    ''' Written by the PostID setter and directly by the Main_CheckRegister setter. The second path
    ''' skips the PostID hooks and its PropertyChanged event.
    ''' </summary>
    Private _PostID As Long
    
    Private _Id As Long
    
    ''' <summary>
    ''' Holds the key of the PR_Descriptions association and is overwritten by that property's
    ''' setter without running the IdDescription hooks.
    ''' </summary>
    Private _IdDescription As System.Nullable(Of Long)
    
    ''' <summary>
    ''' Holds the key of the PR_TaxDepositPayeeInformation association and is overwritten by that
    ''' setter in the same way.
    ''' </summary>
    Private _IdPayee As System.Nullable(Of Long)
    
    Private _TaxAmount As System.Nullable(Of Decimal)
    
    Private _CombinedStateElectronicDeposit As System.Nullable(Of Boolean)
    
    ''' <summary>
    ''' EntityRef is a structure, so these three fields start as empty references even though the
    ''' constructor does not create them.
    ''' </summary>
    Private _Main_CheckRegister As EntityRef(Of Main_CheckRegister)
    
    Private _PR_Descriptions As EntityRef(Of PR_Descriptions)
    
    Private _PR_TaxDepositPayeeInformation As EntityRef(Of PR_TaxDepositPayeeInformation)
    
    #Region "Extensibility Method Definitions"
    Partial Private Sub OnLoaded()
    End Sub
    Partial Private Sub OnValidate(ByVal action As System.Data.Linq.ChangeAction)
    End Sub
    Partial Private Sub OnCreated()
    End Sub
    Partial Private Sub OnQuarterChanging(ByVal value As System.Nullable(Of Short))
    End Sub
    Partial Private Sub OnQuarterChanged()
    End Sub
    Partial Private Sub OnYearChanging(ByVal value As System.Nullable(Of Short))
    End Sub
    Partial Private Sub OnYearChanged()
    End Sub
    Partial Private Sub OnStateChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnStateChanged()
    End Sub
    Partial Private Sub OnPostIDChanging(ByVal value As Long)
    End Sub
    Partial Private Sub OnPostIDChanged()
    End Sub
    Partial Private Sub OnIdChanging(ByVal value As Long)
    End Sub
    Partial Private Sub OnIdChanged()
    End Sub
    Partial Private Sub OnIdDescriptionChanging(ByVal value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnIdDescriptionChanged()
    End Sub
    Partial Private Sub OnIdPayeeChanging(ByVal value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnIdPayeeChanged()
    End Sub
    Partial Private Sub OnTaxAmountChanging(ByVal value As System.Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnTaxAmountChanged()
    End Sub
    Partial Private Sub OnCombinedStateElectronicDepositChanging(ByVal value As System.Nullable(Of Boolean))
    End Sub
    Partial Private Sub OnCombinedStateElectronicDepositChanged()
    End Sub
    #End Region
    
    ''' <summary>
    ''' OnCreated runs only for objects built with New. Rows that LINQ to SQL materializes from a
    ''' query also pass through here. A partial method with no implementing body does nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me.OnCreated
    End Sub
    
    ''' <summary>
    ''' SmallInt maps to Short, so any value from -32768 to 32767 is accepted. Nothing stands for a
    ''' NULL column.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Quarter", DbType:="SmallInt")>  _
    Public Property Quarter() As System.Nullable(Of Short)
        Get
            Return Me._Quarter
        End Get
        Set
            ' Nullable Equals treats two Nothing values as equal, but Nothing and 0 as different.
            ' Setting 0 over Nothing therefore raises both events.
            If (Me._Quarter.Equals(value) = false) Then
                Me.OnQuarterChanging(value)
                ' PropertyChanging must fire while the old value is still in the field. Moving the
                ' assignment above it would let the change tracker record the new value as the
                ' original.
                Me.SendPropertyChanging
                Me._Quarter = value
                Me.SendPropertyChanged("Quarter")
                Me.OnQuarterChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Year", DbType:="SmallInt")>  _
    Public Property Year() As System.Nullable(Of Short)
        Get
            Return Me._Year
        End Get
        Set
            ' Year uses the same Nullable equality as Quarter, so Nothing and 0 are different
            ' values here too.
            If (Me._Year.Equals(value) = false) Then
                Me.OnYearChanging(value)
                Me.SendPropertyChanging
                Me._Year = value
                Me.SendPropertyChanged("Year")
                Me.OnYearChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The setter does not enforce the two-character limit. A longer value is only rejected when
    ''' the database column is written.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_State", DbType:="NVarChar(2)")>  _
    Public Property State() As String
        Get
            Return Me._State
        End Get
        Set
            ' String.Equals is ordinal and case-sensitive, so "ca" over "CA" counts as a change.
            ' Nothing and "" also count as different.
            If (String.Equals(Me._State, value) = false) Then
                Me.OnStateChanging(value)
                Me.SendPropertyChanging
                Me._State = value
                Me.SendPropertyChanged("State")
                Me.OnStateChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostID", DbType:="BigInt NOT NULL")>  _
    Public Property PostID() As Long
        Get
            Return Me._PostID
        End Get
        Set
            ' PostID cannot be Nothing. A new object starts at 0 until this setter or the
            ' Main_CheckRegister setter changes it.
            If ((Me._PostID = value)  _
                        = false) Then
                Me.OnPostIDChanging(value)
                Me.SendPropertyChanging
                Me._PostID = value
                Me.SendPropertyChanged("PostID")
                Me.OnPostIDChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The database generates this key and it is read back after insert. Before SubmitChanges a new
    ''' row has Id 0.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            ' With AutoSync.OnInsert, LINQ to SQL writes the generated value back through the _Id
            ' field after the insert. That write-back does not pass through this setter, so
            ' OnIdChanging and OnIdChanged do not fire for it.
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idDescription", Storage:="_IdDescription", DbType:="BigInt")>  _
    Public Property IdDescription() As System.Nullable(Of Long)
        Get
            Return Me._IdDescription
        End Get
        Set
            ' Changing the key here leaves _PR_Descriptions untouched. The PR_Descriptions getter
            ' keeps returning whatever entity it already held until that reference is set or
            ' reloaded.
            If (Me._IdDescription.Equals(value) = false) Then
                Me.OnIdDescriptionChanging(value)
                Me.SendPropertyChanging
                Me._IdDescription = value
                Me.SendPropertyChanged("IdDescription")
                Me.OnIdDescriptionChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idPayee", Storage:="_IdPayee", DbType:="BigInt")>  _
    Public Property IdPayee() As System.Nullable(Of Long)
        Get
            Return Me._IdPayee
        End Get
        Set
            ' As with IdDescription, this setter does not touch _PR_TaxDepositPayeeInformation.
            ' The key and the loaded payee can disagree until the association is set.
            If (Me._IdPayee.Equals(value) = false) Then
                Me.OnIdPayeeChanging(value)
                Me.SendPropertyChanging
                Me._IdPayee = value
                Me.SendPropertyChanged("IdPayee")
                Me.OnIdPayeeChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The setter does not round to the column's two decimal places. A value such as 10.005 is
    ''' stored by the database at scale 2 and reads back different from what was set.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxAmount", DbType:="Decimal(18,2)")>  _
    Public Property TaxAmount() As System.Nullable(Of Decimal)
        Get
            Return Me._TaxAmount
        End Get
        Set
            ' Decimal equality compares numeric value and ignores scale. For example, setting 1.00
            ' over 1.0 is not a change and raises no events.
            If (Me._TaxAmount.Equals(value) = false) Then
                Me.OnTaxAmountChanging(value)
                Me.SendPropertyChanging
                Me._TaxAmount = value
                Me.SendPropertyChanged("TaxAmount")
                Me.OnTaxAmountChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CombinedStateElectronicDeposit", DbType:="Bit")>  _
    Public Property CombinedStateElectronicDeposit() As System.Nullable(Of Boolean)
        Get
            Return Me._CombinedStateElectronicDeposit
        End Get
        Set
            ' Nothing, False and True are three distinct states. Setting False over Nothing fires
            ' the hooks and both events.
            If (Me._CombinedStateElectronicDeposit.Equals(value) = false) Then
                Me.OnCombinedStateElectronicDepositChanging(value)
                Me.SendPropertyChanging
                Me._CombinedStateElectronicDeposit = value
                Me.SendPropertyChanged("CombinedStateElectronicDeposit")
                Me.OnCombinedStateElectronicDepositChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' This links PostID to Main_CheckRegister.Id.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CheckID", Storage:="_Main_CheckRegister", ThisKey:="PostID,PostID,PostID", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
    Public Property Main_CheckRegister() As Main_CheckRegister
        Get
            Return Me._Main_CheckRegister.Entity
        End Get
        Set
            ' The body also runs when the reference has never been loaded or assigned, even if
            ' both sides are Nothing. In that case, assigning Nothing still sets PostID to 0 and
            ' raises both events.
            Dim previousValue As Main_CheckRegister = Me._Main_CheckRegister.Entity
            If ((Object.Equals(previousValue, value)  _
                        = false)  _
                        OrElse (Me._Main_CheckRegister.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    ' Entity is cleared before Remove. If Remove leads back into this setter with
                    ' Nothing, previousValue and value are then both Nothing, and the test at the
                    ' top stops a second pass.
                    Me._Main_CheckRegister.Entity = Nothing
                    previousValue.PR_TaxInformation.Remove(Me)
                End If

                ' The new entity is stored before Add for the same reason. A call back into this
                ' setter with the same register compares equal and returns at once.
                Me._Main_CheckRegister.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.PR_TaxInformation.Add(Me)
                    ' The parent's key is copied straight into the field. For a register whose Id
                    ' is 42, PostID becomes 42, but only Main_CheckRegister is announced, not
                    ' PostID.
                    Me._PostID = value.Id
                    Me._PostID = value.Id
                    Me._PostID = value.Id
                Else
                    ' PostID is a NOT NULL Long and cannot hold Nothing. Detaching the register
                    ' therefore leaves 0 as the stored key.
                    Me._PostID = CType(0,Long)
                    Me._PostID = CType(0,Long)
                    Me._PostID = CType(0,Long)
                End If

                Me.SendPropertyChanged("Main_CheckRegister")
            End If

        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_Descriptions", ThisKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", OtherKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property PR_Descriptions() As PR_Descriptions
        Get
            Return Me._PR_Descriptions.Entity
        End Get
        Set
            Dim previousValue As PR_Descriptions = Me._PR_Descriptions.Entity
            If ((Object.Equals(previousValue, value)  _
                        = false)  _
                        OrElse (Me._PR_Descriptions.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    Me._PR_Descriptions.Entity = Nothing
                    previousValue.PR_TaxInformation.Remove(Me)
                End If

                Me._PR_Descriptions.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.PR_TaxInformation.Add(Me)
                    ' The description's Id becomes this row's IdDescription without calling the
                    ' IdDescription setter or its hooks.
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
                    ' IdDescription is nullable. Detaching the description clears it to Nothing,
                    ' where PostID falls back to 0.
                    Me._IdDescription = CType(Nothing,Long?)
                    Me._IdDescription = CType(Nothing,Long?)
                    Me._IdDescription = CType(Nothing,Long?)
                    Me._IdDescription = CType(Nothing,Long?)
                    Me._IdDescription = CType(Nothing,Long?)
                    Me._IdDescription = CType(Nothing,Long?)
                    Me._IdDescription = CType(Nothing,Long?)
                    Me._IdDescription = CType(Nothing,Long?)
                    Me._IdDescription = CType(Nothing,Long?)
                End If

                Me.SendPropertyChanged("PR_Descriptions")
            End If

        End Set
    End Property
    
    ''' <summary>
    ''' This association pairs the single key IdPayee with the payee's Id, and its setter follows
    ''' the same remove, store, add order as the two above.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="PayeeID", Storage:="_PR_TaxDepositPayeeInformation", ThisKey:="IdPayee", OtherKey:="Id", IsForeignKey:=true)>  _
    Public Property PR_TaxDepositPayeeInformation() As PR_TaxDepositPayeeInformation
        Get
            Return Me._PR_TaxDepositPayeeInformation.Entity
        End Get
        Set
            Dim previousValue As PR_TaxDepositPayeeInformation = Me._PR_TaxDepositPayeeInformation.Entity
            If ((Object.Equals(previousValue, value)  _
                        = false)  _
                        OrElse (Me._PR_TaxDepositPayeeInformation.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    Me._PR_TaxDepositPayeeInformation.Entity = Nothing
                    previousValue.PR_TaxInformation.Remove(Me)
                End If

                Me._PR_TaxDepositPayeeInformation.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.PR_TaxInformation.Add(Me)
                    ' Copies the payee's Id into the field. The only event raised names the
                    ' association, not IdPayee.
                    Me._IdPayee = value.Id
                Else
                    ' Detaching the payee leaves IdPayee as Nothing, which writes NULL to the
                    ' column.
                    Me._IdPayee = CType(Nothing,Long?)
                End If

                ' Listeners watching IdPayee get no notice of this change. Only this property name
                ' is reported.
                Me.SendPropertyChanged("PR_TaxDepositPayeeInformation")
            End If

        End Set
    End Property
    
    ''' <summary>
    ''' The DataContext listens to this event on entities that implement INotifyPropertyChanging, so
    ''' it can copy original values only when an edit starts.
    ''' </summary>
    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Every setter calls this before writing its field, and all calls share one args object. The
    ''' event therefore carries no property name.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub
    
    ''' <summary>
    ''' Setters pass the property name as a string literal. Renaming a property means changing its
    ''' literal too, or bound listeners will watch a name that is never raised.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        ' A new args object is built on every change, unlike the shared changing args, because
        ' each one carries a property name.
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
