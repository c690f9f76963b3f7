' Maps one row of a checking-account table to an object for LINQ to SQL, exposing each column as a
' property backed by a private field. Every setter compares the incoming value with the stored one
' and, only on a real change, raises PropertyChanging before the write and PropertyChanged after
' it, which is how the DataContext tracks edits. Two associations link the row to a parent
' chart-of-accounts record through the IdChartOfAccounts foreign key and to a set of
' check-register rows keyed back by their IdCheckingAccount. The GL_ChartOfAccounts setter and the
' EntitySet callbacks wired in the constructor keep both ends of each link in step.
Option Strict Off
Option Explicit On
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

Namespace WindowsApplication_1099
''' <summary>
''' With no Name given, LINQ to SQL maps this class to a table of the same name,
''' Main_CheckingAccounts.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class Main_CheckingAccounts
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Backing fields for the mapped columns; the ColumnAttribute Storage settings name these
    ''' fields.
    ''' </summary>
    Private _BankName As String
    Private _CheckFormatAP As System.Nullable(Of Short)
    Private _CheckFormatPR As System.Nullable(Of Short)
    Private _LastCheckNumber As System.Nullable(Of Long)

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
    ''' The mapping declares the column non-nullable and 40 characters long, but the setter checks
    ''' neither, so Nothing or longer text is accepted here and only fails when written to the
    ''' database.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankName", DbType:="NVarChar(40) NOT NULL", CanBeNull:=false)>  _
    Public Property BankName() As String
        Get
            Return Me._BankName
        End Get
        Set
            ' The shared String.Equals compares by value and accepts Nothing on either side, so
            ' assigning "X" over "X", or Nothing over Nothing, raises no events and marks nothing
            ' changed.
            If (String.Equals(Me._BankName, value) = false) Then
                ' Changing must be raised before the field is written so a change tracker
                ' listening through INotifyPropertyChanging can note the entity as modified before
                ' its state moves; raising it after the write would leave it too late.
                Me.SendPropertyChanging
                Me._BankName = value
                Me.SendPropertyChanged("BankName")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Nullable so a NULL SmallInt column reads back as Nothing rather than zero.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckFormatAP", DbType:="SmallInt")>  _
    Public Property CheckFormatAP() As System.Nullable(Of Short)
        Get
            Return Me._CheckFormatAP
        End Get
        Set
            ' Nullable Equals treats two Nothing values as equal and otherwise compares the
            ' contained numbers, so 3 over 3 is skipped, while Nothing over 3 or 3 over Nothing
            ' raises both events.
            If (Me._CheckFormatAP.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CheckFormatAP = value
                Me.SendPropertyChanged("CheckFormatAP")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckFormatPR", DbType:="SmallInt")>  _
    Public Property CheckFormatPR() As System.Nullable(Of Short)
        Get
            Return Me._CheckFormatPR
        End Get
        Set
            If (Me._CheckFormatPR.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CheckFormatPR = value
                Me.SendPropertyChanged("CheckFormatPR")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Only stores what callers assign; nothing in this class advances the number.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LastCheckNumber", DbType:="BigInt")>  _
    Public Property LastCheckNumber() As System.Nullable(Of Long)
        Get
            Return Me._LastCheckNumber
        End Get
        Set
            If (Me._LastCheckNumber.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._LastCheckNumber = value
                Me.SendPropertyChanged("LastCheckNumber")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' CompInfo1 to CompInfo5 follow one pattern: optional NVarChar(50) columns whose setters do
    ''' not check length.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CompInfo1", DbType:="NVarChar(50)")>  _
    Public Property CompInfo1() As String
        Get
            Return Me._CompInfo1
        End Get
        Set
            If (String.Equals(Me._CompInfo1, value) = false) Then
                Me.SendPropertyChanging
                Me._CompInfo1 = value
                Me.SendPropertyChanged("CompInfo1")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CompInfo2", DbType:="NVarChar(50)")>  _
    Public Property CompInfo2() As String
        Get
            Return Me._CompInfo2
        End Get
        Set
            If (String.Equals(Me._CompInfo2, value) = false) Then
                Me.SendPropertyChanging
                Me._CompInfo2 = value
                Me.SendPropertyChanged("CompInfo2")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CompInfo3", DbType:="NVarChar(50)")>  _
    Public Property CompInfo3() As String
        Get
            Return Me._CompInfo3
        End Get
        Set
            If (String.Equals(Me._CompInfo3, value) = false) Then
                Me.SendPropertyChanging
                Me._CompInfo3 = value
                Me.SendPropertyChanged("CompInfo3")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CompInfo4", DbType:="NVarChar(50)")>  _
    Public Property CompInfo4() As String
        Get
            Return Me._CompInfo4
        End Get
        Set
            If (String.Equals(Me._CompInfo4, value) = false) Then
                Me.SendPropertyChanging
                Me._CompInfo4 = value
                Me.SendPropertyChanged("CompInfo4")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CompInfo5", DbType:="NVarChar(50)")>  _
    Public Property CompInfo5() As String
        Get
            Return Me._CompInfo5
        End Get
        Set
            If (String.Equals(Me._CompInfo5, value) = false) Then
                Me.SendPropertyChanging
                Me._CompInfo5 = value
                Me.SendPropertyChanged("CompInfo5")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' BankInfo1 to BankInfo5 repeat the same string-column pattern as the CompInfo properties.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankInfo1", DbType:="NVarChar(50)")>  _
    Public Property BankInfo1() As String
        Get
            Return Me._BankInfo1
        End Get
        Set
            If (String.Equals(Me._BankInfo1, value) = false) Then
                Me.SendPropertyChanging
                Me._BankInfo1 = value
                Me.SendPropertyChanged("BankInfo1")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankInfo2", DbType:="NVarChar(50)")>  _
    Public Property BankInfo2() As String
        Get
            Return Me._BankInfo2
        End Get
        Set
            If (String.Equals(Me._BankInfo2, value) = false) Then
                Me.SendPropertyChanging
                Me._BankInfo2 = value
                Me.SendPropertyChanged("BankInfo2")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankInfo3", DbType:="NVarChar(50)")>  _
    Public Property BankInfo3() As String
        Get
            Return Me._BankInfo3
        End Get
        Set
            If (String.Equals(Me._BankInfo3, value) = false) Then
                Me.SendPropertyChanging
                Me._BankInfo3 = value
                Me.SendPropertyChanged("BankInfo3")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankInfo4", DbType:="NVarChar(50)")>  _
    Public Property BankInfo4() As String
        Get
            Return Me._BankInfo4
        End Get
        Set
            If (String.Equals(Me._BankInfo4, value) = false) Then
                Me.SendPropertyChanging
                Me._BankInfo4 = value
                Me.SendPropertyChanged("BankInfo4")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankInfo5", DbType:="NVarChar(50)")>  _
    Public Property BankInfo5() As String
        Get
            Return Me._BankInfo5
        End Get
        Set
            If (String.Equals(Me._BankInfo5, value) = false) Then
                Me.SendPropertyChanging
                Me._BankInfo5 = value
                Me.SendPropertyChanged("BankInfo5")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Held as text rather than numbers, so leading zeros and any other characters are kept as
    ''' entered; no format is checked here.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RoutingNumber", DbType:="NVarChar(50)")>  _
    Public Property RoutingNumber() As String
        Get
            Return Me._RoutingNumber
        End Get
        Set
            If (String.Equals(Me._RoutingNumber, value) = false) Then
                Me.SendPropertyChanging
                Me._RoutingNumber = value
                Me.SendPropertyChanged("RoutingNumber")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountNumber", DbType:="NVarChar(50)")>  _
    Public Property AccountNumber() As String
        Get
            Return Me._AccountNumber
        End Get
        Set
            If (String.Equals(Me._AccountNumber, value) = false) Then
                Me.SendPropertyChanging
                Me._AccountNumber = value
                Me.SendPropertyChanged("AccountNumber")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Second block of column fields, plus the association storage below.
    ''' </summary>
    Private _Id As Long
    Private _IdChartOfAccounts As System.Nullable(Of Long)
    Private _OldAccountID As String
    Private _AccountBalance As System.Nullable(Of Decimal)
    Private _AccountType As System.Nullable(Of Short)
    Private _CheckMICR As System.Nullable(Of Boolean)
    Private _CheckPrintDollarSign As System.Nullable(Of Boolean)
    Private _CreateDate As System.Nullable(Of Date)
    Private _ChangedDate As System.Nullable(Of Date)
    Private _GL_SignatureID As System.Nullable(Of Long)
    Private _PR_SignatureID As System.Nullable(Of Long)
    Private _GL_SpecialCheck As System.Nullable(Of Long)
    Private _PR_SpecialCheck As System.Nullable(Of Long)

    ''' <summary>
    ''' EntityRef holds at most one parent row and EntitySet many child rows; both are created in
    ''' the constructor, so they are never Nothing on a constructed instance.
    ''' </summary>
    Private _GL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)
    Private _Main_CheckRegister As EntitySet(Of Main_CheckRegister)

    ''' <summary>
    ''' Primary key generated by the database identity; AutoSync OnInsert makes the DataContext
    ''' write the new value back into _Id after an insert, so before submission the property still
    ''' holds zero.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idChartOfAccounts", Storage:="_IdChartOfAccounts", DbType:="BigInt")>
    Public Property IdChartOfAccounts() As System.Nullable(Of Long)
        Get
            Return Me._IdChartOfAccounts
        End Get
        Set
            ' Writes only the foreign key field; the GL_ChartOfAccounts setter is the path that
            ' updates the key and the parent object together.
            If (Me._IdChartOfAccounts.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._IdChartOfAccounts = value
                Me.SendPropertyChanged("IdChartOfAccounts")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Column holds at most two characters.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OldAccountID", DbType:="NVarChar(2)")>
    Public Property OldAccountID() As String
        Get
            Return Me._OldAccountID
        End Get
        Set
            If (String.Equals(Me._OldAccountID, value) = False) Then
                Me.SendPropertyChanging()
                Me._OldAccountID = value
                Me.SendPropertyChanged("OldAccountID")
            End If
        End Set
    End Property
        

    ''' <summary>
    ''' Scale 2 means the database keeps two decimal places.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountBalance", DbType:="Decimal(18,2)")> _
    Public Property AccountBalance() As Global.System.Nullable(Of Decimal)
                Get
                    Return Me._AccountBalance
                End Get
                Set
                    If (Me._AccountBalance.Equals(value) = false) Then
                        Me.SendPropertyChanging
                        Me._AccountBalance = value
                        Me.SendPropertyChanged("AccountBalance")
                    End If
                End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountType", DbType:="SmallInt")> _
    Public Property AccountType() As Global.System.Nullable(Of Short)
        Get
            Return Me._AccountType
        End Get
        Set
            If (Me._AccountType.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AccountType = value
                Me.SendPropertyChanged("AccountType")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Boolean gives three states: True, False, or Nothing for a NULL bit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckMICR", DbType:="Bit")> _
    Public Property CheckMICR() As Global.System.Nullable(Of Boolean)
                Get
                    Return Me._CheckMICR
                End Get
                Set
                    If (Me._CheckMICR.Equals(value) = false) Then
                        Me.SendPropertyChanging
                        Me._CheckMICR = value
                        Me.SendPropertyChanged("CheckMICR")
                    End If
                End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckPrintDollarSign", DbType:="Bit")> _
    Public Property CheckPrintDollarSign() As Global.System.Nullable(Of Boolean)
        Get
            Return Me._CheckPrintDollarSign
        End Get
        Set
            If (Me._CheckPrintDollarSign.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CheckPrintDollarSign = value
                Me.SendPropertyChanged("CheckPrintDollarSign")
            End If
        End Set
    End Property


    ''' <summary>
    ''' CreateDate and ChangedDate are plain columns; nothing in this class stamps them.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")> _
    Public Property CreateDate() As Global.System.Nullable(Of Date)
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


    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")> _
    Public Property ChangedDate() As Global.System.Nullable(Of Date)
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
    ''' The signature and special-check ids are stored as bare numbers; no association is mapped for
    ''' them here.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GL_SignatureID", DbType:="BigInt")> _
    Public Property GL_SignatureID() As Global.System.Nullable(Of Long)
        Get
            Return Me._GL_SignatureID
        End Get
        Set
            If (Me._GL_SignatureID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._GL_SignatureID = value
                Me.SendPropertyChanged("GL_SignatureID")
            End If
        End Set
    End Property


    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PR_SignatureID", DbType:="BigInt")> _
    Public Property PR_SignatureID() As Global.System.Nullable(Of Long)
        Get
            Return Me._PR_SignatureID
        End Get
        Set
            If (Me._PR_SignatureID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PR_SignatureID = value
                Me.SendPropertyChanged("PR_SignatureID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GL_SpecialCheck", DbType:="BigInt")> _
    Public Property GL_SpecialCheck() As Global.System.Nullable(Of Long)
        Get
            Return Me._GL_SpecialCheck
        End Get
        Set
            If (Me._GL_SpecialCheck.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._GL_SpecialCheck = value
                Me.SendPropertyChanged("GL_SpecialCheck")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PR_SpecialCheck", DbType:="BigInt")> _
    Public Property PR_SpecialCheck() As Global.System.Nullable(Of Long)
        Get
            Return Me._PR_SpecialCheck
        End Get
        Set
            If (Me._PR_SpecialCheck.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PR_SpecialCheck = value
                Me.SendPropertyChanged("PR_SpecialCheck")
            End If
        End Set
    End Property
        
    ''' <summary>
    ''' IsForeignKey marks this row as the child: its IdChartOfAccounts points at the parent's Id.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ChartOfAccountsId", Storage:="_GL_ChartOfAccounts", ThisKey:="IdChartOfAccounts,IdChartOfAccounts,IdChartOfAccounts", OtherKey:="Id,Id,Id", IsForeignKey:=true)> _
    Public Property GL_ChartOfAccounts() As GL_ChartOfAccounts
        Get
            ' Reading Entity lets the EntityRef load the parent on first access when deferred
            ' loading is in effect.
            Return Me._GL_ChartOfAccounts.Entity
        End Get
        Set
            Dim previousValue As GL_ChartOfAccounts = Me._GL_ChartOfAccounts.Entity
            ' Proceeds when the parent changes, or when nothing has been loaded or assigned yet,
            ' so a first assignment is honoured even if it equals the current unloaded value.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                ' The reference is cleared before removing this row from the old parent's
                ' collection; if that removal calls back into this setter with Nothing, the setter
                ' finds Nothing stored and HasLoadedOrAssignedValue true and does nothing.
                If ((previousValue Is Nothing) =false) Then
                    Me._GL_ChartOfAccounts.Entity = Nothing
                    previousValue.Main_CheckingAccounts.Remove(Me)
                End If
                ' Stored before adding to the new parent's collection, so a callback from that Add
                ' sees this value already in place.
                Me._GL_ChartOfAccounts.Entity = value
                If ((value Is Nothing) = false) Then
                    value.Main_CheckingAccounts.Add(Me)
                    ' The key field is written directly, bypassing the IdChartOfAccounts setter so
                    ' no second pair of events fires; assigning a parent with Id 7 leaves
                    ' IdChartOfAccounts at 7.
                    Me._IdChartOfAccounts = CType(value.Id,Global.System.Nullable(Of Long))
                    Me._IdChartOfAccounts = CType(value.Id,Global.System.Nullable(Of Long))
                    Me._IdChartOfAccounts = CType(value.Id,Global.System.Nullable(Of Long))
                Else
                    ' Detaching from any parent clears the foreign key to NULL.
                    Me._IdChartOfAccounts = Nothing
                    Me._IdChartOfAccounts = Nothing
                    Me._IdChartOfAccounts = Nothing
                End If
                Me.SendPropertyChanged("GL_ChartOfAccounts")
            End If
        End Set
    End Property


    ''' <summary>
    ''' One-to-many link: each register row whose IdCheckingAccount equals this Id belongs to this
    ''' set; NO ACTION is only the declared database delete rule.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CheckingAccountId", Storage:="_Main_CheckRegister", ThisKey:="Id", OtherKey:="IdCheckingAccount", DeleteRule:="NO ACTION")> _
    Public Property Main_CheckRegister() As EntitySet(Of Main_CheckRegister)
        Get
            Return Me._Main_CheckRegister
        End Get
        Set
            ' Assign replaces the set's contents with the given rows; removed rows pass through
            ' detach_Main_CheckRegister and added rows through attach_Main_CheckRegister.
            Me._Main_CheckRegister.Assign(value)
        End Set
    End Property

#Region "INotifyPropertyChanging Members"

    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    ''' <summary>
    ''' One args instance for the whole class, so raising PropertyChanging allocates nothing and
    ''' carries no property name.
    ''' </summary>
    Private Shared emptyChangingEventArgs As New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' Raises only when a handler is attached; called by every setter before its field changes.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If

    End Sub

#End Region

#Region "INotifyPropertyChanged Members"

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Unlike the changing event, a fresh args object is built per call so listeners learn which
    ''' property changed.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub

#End Region

#Region "Constructors"
    ''' <summary>
    ''' Sets up the association containers; the EntitySet is given the attach and detach callbacks
    ''' it calls whenever a row is added to or removed from it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me._GL_ChartOfAccounts = New EntityRef(Of GL_ChartOfAccounts)()
        Me._Main_CheckRegister = New EntitySet(Of Main_CheckRegister)(AddressOf Me.attach_Main_CheckRegister, AddressOf Me.detach_Main_CheckRegister)
    End Sub
    
#End Region

    ''' <summary>
    ''' Runs when a register row joins the set; pointing the row back at this account keeps both
    ''' sides consistent, and raising changing first records that this entity was touched.
    ''' </summary>
    Private Sub attach_Main_CheckRegister(ByVal entity As Main_CheckRegister)
        Me.SendPropertyChanging
        entity.Main_CheckingAccounts = Me
    End Sub

    ''' <summary>
    ''' Runs when a register row leaves the set, clearing its back-reference so it no longer points
    ''' at this account.
    ''' </summary>
    Private Sub detach_Main_CheckRegister(ByVal entity As Main_CheckRegister)
        Me.SendPropertyChanging
        entity.Main_CheckingAccounts = Nothing
    End Sub
End Class
End Namespace
