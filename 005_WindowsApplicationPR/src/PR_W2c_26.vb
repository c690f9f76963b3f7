' Designer-generated partial form built on a C1 ribbon form that declares the text boxes, C1 input
' boxes, a C1 flex grid, check boxes and radio buttons used by the rest of the class. Each control
' is a WithEvents field, so event handlers elsewhere in the partial class can bind to it with
' Handles clauses. The constructor only calls InitializeComponent, so the controls must not be
' used before that call returns. Dispose releases the shared components container and then always
' defers to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class PR_W2c_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that assigning a new control to any of these fields detaches the
    ''' Handles-bound handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents TextBox46 As TextBox
    Friend WithEvents TextBox39 As TextBox
    Friend WithEvents TextBox38 As TextBox
    Friend WithEvents TextBox37 As TextBox
    Friend WithEvents TextBox36 As TextBox
    Friend WithEvents TextBox35 As TextBox
    Friend WithEvents TextBox34 As TextBox
    Friend WithEvents TextBox33 As TextBox
    Friend WithEvents TextBox31 As TextBox
    Friend WithEvents TextBox32 As TextBox
    Friend WithEvents TextBox29 As TextBox
    Friend WithEvents TextBox30 As TextBox
    Friend WithEvents TextBox26 As TextBox
    Friend WithEvents TextBox27 As TextBox
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents TextBox23 As TextBox
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox28 As TextBox
    Friend WithEvents C1FlexGrid6 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents txtField20_2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField20_1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField19_2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField19_1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField18_2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField18_1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField17_2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField17_1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField16_2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField16_1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField15_2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField15_1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents CheckBox7 As CheckBox
    Friend WithEvents txtEmployeeLName As TextBox
    Friend WithEvents txtEmployeeFName As TextBox
    Friend WithEvents RadioButton6 As RadioButton
    Friend WithEvents RadioButton5 As RadioButton
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton7 As RadioButton

    ''' <summary>
    ''' Both counters start at zero for every new instance of the form.
    ''' </summary>
    Private x As Integer = 0

    Private y As Integer = 0

    ''' <summary>
    ''' InitializeComponent is the only step here, so any setup that depends on the controls must
    ''' run after this constructor returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose. It may be Nothing, and the null
        ' check skips it in that case. On the finalizer path, disposing is False and managed
        ' objects are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs in every case, so the ribbon form's own cleanup happens even when the
        ' container is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
