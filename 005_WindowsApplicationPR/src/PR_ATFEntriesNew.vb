' Declares the designer half of a ribbon-style form. The form holds grids, combo boxes, date
' editors, text boxes, labels, a check box and OK and Cancel buttons as event-bound fields. It
' also keeps private state for an entries ID, a last check number, employee department, state and
' local codes, a rate, a default net amount and four display flags. The constructor builds the
' controls through InitializeComponent, and Dispose releases the components container before
' handing off to the base form.
Option Explicit On
Option Strict On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PR_ATFEntriesNew
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods elsewhere in the class attach to these controls through Handles
    ''' clauses, and Friend access lets other code in the same assembly reach them.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents C1FlexGrid6 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents C1DateEdit3 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1DateEdit2 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActOk As C1.Win.C1Input.C1Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents C1FlexGrid2 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FlexGrid8 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FlexGrid7 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FlexGrid4 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents C1DateEdit1 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1FlexGrid3 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FlexGrid5 As C1.Win.C1FlexGrid.C1FlexGrid

    ''' <summary>
    ''' This is the only public field here, and it starts as an empty string, while the private
    ''' string fields below start as Nothing, so code reading them must handle both empty and
    ''' Nothing.
    ''' </summary>
    Public g_EntriesID As String = String.Empty
    Private m_EmployeeWCRate As Decimal = 0
    Private m_CurrentEntriesID As String = Nothing
    Private m_LastCheckNumber As String = Nothing
    Private m_EmployeeDepartmentId As String = Nothing
    Private m_EmployeeSWTCode As String = Nothing
    Private m_EmployeeSUICode As String = Nothing
    Private m_EmployeeStateOtherCode As String = Nothing
    Private m_EmployeeSubjectInfo As String = Nothing
    Private m_EmployeeLocalCode As String = Nothing
    Private m_EmployeeLocalOtherCode As String = Nothing
    ''' <summary>
    ''' The starting values differ: the account and check flags begin False, while the employee and
    ''' deduction flags begin True.
    ''' </summary>
    Private blnFlagShowAccountInfo As Boolean = False
    Private blnFlagShowEmployeeInfo As Boolean = True
    Private blnFlagCheckInfo As Boolean = False
    Private m_dblDefaultNet As Decimal = 0
    Private blnFlagDeductionInfo As Boolean = True

    ''' <summary>
    ''' VB runs the field initializers above before this body, so every field already holds its
    ''' starting value when InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is released only on an explicit dispose and only when it was
        ' created, while the base call still runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
