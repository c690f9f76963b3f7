Imports WELSANOR
Imports C1.Win.C1FlexGrid
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Drawing.Printing
Imports C1.C1Pdf
Imports C1.C1Report

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PR_NTGEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label

    Private m_CurrentEntriesID As String = Nothing 'Current details screen id
    Private m_EmployeeSSN As String = Nothing 'Employee current ssn
    Private m_EmployeeSubjectInfo As String = Nothing 'employee subject info group by id
    Private m_LastCheckNumber As String = Nothing 'last check number paid
    Private m_EmployeeDepartmentId As String = Nothing 'employee department id
    Private m_EmployeeLocalCode As String = Nothing 'Employee local code
    Private m_EmployeeLocalOtherCode As String = Nothing 'Employee number used as other code
    ''' <summary>
    ''' This starts as an empty string, unlike the other employee fields, so an IsNothing test never
    ''' treats it as unset.
    ''' </summary>
    Private m_EmployeeDOH As String = "" 'Employee date of hire
    Private blnFlagShowAccountInfo As Boolean = False 'Flag show account info
    ''' <summary>
    ''' Assigning Nothing to a Decimal gives 0D, so an unloaded rate and a real rate of zero look
    ''' the same.
    ''' </summary>
    Private m_EmployeeWCRate As Decimal = Nothing 'Employee workers comp rate
    ''' <summary>
    ''' Nothing on a Long is 0, so an unset state ID reads as 0 rather than as a missing value.
    ''' </summary>
    Private m_StateOR_STT_ID As Long = Nothing ' Employee State 
    ''' <summary>
    ''' Employee details are shown by default, while account details start hidden.
    ''' </summary>
    Private blnFlagShowEmployeeInfo As Boolean = True 'Show employee 
    ''' <summary>
    ''' A non-generic Hashtable holds Object keys and values, so reads need a cast, and a missing
    ''' key returns Nothing instead of throwing.
    ''' </summary>
    Private htAmount As New Hashtable

    ''' <summary>
    ''' InitializeComponent creates every WithEvents control above, so any code that touches a
    ''' control must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from the finalizer, and managed components must
        ' not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This stays outside the If so the base form is released on both the disposing and the
        ' finalizer paths.
        MyBase.Dispose(disposing)
    End Sub

End Class
