' Declares a ribbon-styled form that holds an OK and Cancel button pair, six FlexGrids, text
' boxes, combo boxes, date editors, check boxes and labels, along with private fields for the
' current entry and employee values. The constructor runs InitializeComponent when the form is
' created. Dispose releases the components container before the base form's own cleanup. One
' public field, g_EntriesID, lets outside code set or read a value, while the private fields start
' empty, zero or False.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class PR_EditCheck
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' InitializeComponent runs inside the constructor, so every WithEvents control field below has
    ''' been assigned by the time New returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, the call comes from the finalizer, so managed objects are left
        ' alone. The container can also be Nothing if no component was ever added to it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This call runs on every path, so the base form always releases its handle and child
        ' controls, even when the container was skipped.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets methods with Handles clauses attach to their events,
    ''' and those handlers follow whichever control is currently assigned to the field.
    ''' </summary>
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActOk As C1.Win.C1Input.C1Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents C1FlexGrid4 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents C1FlexGrid8 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents C1FlexGrid7 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents C1FlexGrid3 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents C1FlexGrid2 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents C1FlexGrid6 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents C1DateEdit1 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1DateEdit3 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1DateEdit2 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox

#Region "Barcode Om"
    ''' <summary>
    ''' This field is Public and starts as Nothing, so code outside the form can set or read it, and
    ''' readers must allow for it being unset.
    ''' </summary>
    Public g_EntriesID As String = Nothing
#End Region

    'Variable
    Private m_CurrentEntriesID As String = Nothing
    ''' <summary>
    ''' This field starts as Nothing, like the other string fields here. Code that reads any of them
    ''' before assignment must handle Nothing.
    ''' </summary>
    Private m_LastCheckNumber As String = Nothing
    ''' <summary>
    ''' The rate is a Single that starts at 0. A read before it is set gives zero rather than an
    ''' error.
    ''' </summary>
    Private m_EmployeeWCRate As Single = 0
    Private m_EmployeeDepartmentId As String = Nothing
    Private m_EmployeeSWTCode As String = Nothing
    Private m_EmployeeSUICode As String = Nothing
    Private m_EmployeeStateOtherCode As String = Nothing
    Private m_EmployeeSubjectInfo As String = Nothing
    Private m_EmployeeLocalCode As String = Nothing
    Private m_EmployeeLocalOtherCode As String = Nothing
    ''' <summary>
    ''' Both flags start False and change only when code in this class assigns them.
    ''' </summary>
    Private blnFlagCheckInfo As Boolean = False
    Private blnFlagOldPostToGL As Boolean = False

End Class
