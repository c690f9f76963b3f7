' Declares the controls of a ribbon-styled Windows Forms window: plain and C1 text boxes, paired
' C1 input boxes, a C1 flex grid, check boxes, radio buttons and a label. Each control is held as
' a WithEvents field so that event handlers can bind to it. The constructor builds the base ribbon
' form first and then calls InitializeComponent to set up the controls. Dispose releases the
' shared components container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PR_W2c
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit dispose, when disposing is True,
        ' because during finalization they may already be collected. The null check covers a form
        ' whose components container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base dispose runs whether or not disposing is True, so the form's own handle and
        ' resources are freed after its contained components in every case.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, Handles clauses can attach to these fields, and assigning a new control to
    ''' a field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents C1FlexGrid6 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The C1 input boxes come in _1/_2 pairs numbered 15 through 20, so any code that walks them
    ''' by name relies on this pattern staying intact.
    ''' </summary>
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
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents txtEmployeeLName As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployeeFName As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' MyBase.New must come first so the C1RibbonForm exists before InitializeComponent places
    ''' controls on it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' VB runs field initializers right after MyBase.New and before the rest of the constructor
    ''' body, so x and y are already 0 when InitializeComponent runs, and again for each new form
    ''' instance.
    ''' </summary>
    Private x As Integer = 0
    Private y As Integer = 0

End Class
