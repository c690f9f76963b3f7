' Holds the designer-managed fields and state of a ribbon-style form built from a split container,
' cancel and print buttons, a PDF document component, and a tab control with four tab pages,
' panels and picture boxes, plus many text boxes and check boxes. Next to the controls the class
' keeps five fixed Decimal rates, one Decimal limit, two text-box array references and a Visual
' Basic Collection, all shared by every method of the partial class. The constructor must build
' the control tree before any control field is used. Dispose frees the component container first
' and then hands off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PR_944_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is declared WithEvents, so handlers elsewhere in the partial class can
    ''' attach with Handles clauses. Assigning a new instance to such a field detaches those
    ''' handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents SplitContainer1 As Windows.Forms.SplitContainer
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActPrint As C1.Win.C1Input.C1Button
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument
    Friend WithEvents TabControl1 As Windows.Forms.TabControl
    Friend WithEvents TabPage1 As Windows.Forms.TabPage
    Friend WithEvents Panel1 As Windows.Forms.Panel
    Friend WithEvents TextBox25 As Windows.Forms.TextBox
    Friend WithEvents TextBox22 As Windows.Forms.TextBox
    Friend WithEvents TextBox21 As Windows.Forms.TextBox
    Friend WithEvents TextBox19 As Windows.Forms.TextBox
    Friend WithEvents TextBox18 As Windows.Forms.TextBox
    Friend WithEvents TextBox17 As Windows.Forms.TextBox
    Friend WithEvents TextBox16 As Windows.Forms.TextBox
    Friend WithEvents TextBox15 As Windows.Forms.TextBox
    Friend WithEvents TextBox14 As Windows.Forms.TextBox
    Friend WithEvents TextBox13 As Windows.Forms.TextBox
    Friend WithEvents TextBox12 As Windows.Forms.TextBox
    Friend WithEvents TextBox11 As Windows.Forms.TextBox
    Friend WithEvents TextBox10 As Windows.Forms.TextBox
    Friend WithEvents TextBox9 As Windows.Forms.TextBox
    Friend WithEvents TextBox7 As Windows.Forms.TextBox
    Friend WithEvents TextBox6 As Windows.Forms.TextBox
    Friend WithEvents TextBox5 As Windows.Forms.TextBox
    Friend WithEvents TextBox4 As Windows.Forms.TextBox
    Friend WithEvents TextBox3 As Windows.Forms.TextBox
    Friend WithEvents TextBox2 As Windows.Forms.TextBox
    Friend WithEvents TextBox1 As Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As Windows.Forms.CheckBox
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TabPage2 As Windows.Forms.TabPage
    Friend WithEvents Panel2 As Windows.Forms.Panel
    Friend WithEvents CheckBox5 As Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As Windows.Forms.CheckBox
    Friend WithEvents TextBox30 As Windows.Forms.TextBox
    Friend WithEvents TextBox29 As Windows.Forms.TextBox
    Friend WithEvents C1PictureBox2 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TabPage4 As Windows.Forms.TabPage
    Friend WithEvents Panel4 As Windows.Forms.Panel
    Friend WithEvents C1PictureBox4 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TextBox56 As Windows.Forms.TextBox
    Friend WithEvents TextBox55 As Windows.Forms.TextBox
    Friend WithEvents TextBox54 As Windows.Forms.TextBox
    Friend WithEvents TextBox53 As Windows.Forms.TextBox
    Friend WithEvents TextBox24 As Windows.Forms.TextBox
    Friend WithEvents TextBox23 As Windows.Forms.TextBox
    Friend WithEvents TextBox20 As Windows.Forms.TextBox
    Friend WithEvents TextBox8 As Windows.Forms.TextBox
    Friend WithEvents TextBox69 As Windows.Forms.TextBox
    Friend WithEvents TextBox66 As Windows.Forms.TextBox
    Friend WithEvents TextBox67 As Windows.Forms.TextBox
    Friend WithEvents TextBox68 As Windows.Forms.TextBox
    Friend WithEvents TextBox63 As Windows.Forms.TextBox
    Friend WithEvents TextBox64 As Windows.Forms.TextBox
    Friend WithEvents TextBox65 As Windows.Forms.TextBox
    Friend WithEvents TextBox60 As Windows.Forms.TextBox
    Friend WithEvents TextBox61 As Windows.Forms.TextBox
    Friend WithEvents TextBox62 As Windows.Forms.TextBox
    Friend WithEvents TextBox57 As Windows.Forms.TextBox
    Friend WithEvents TextBox58 As Windows.Forms.TextBox
    Friend WithEvents TextBox59 As Windows.Forms.TextBox
    Friend WithEvents TextBox154 As Windows.Forms.TextBox
    Friend WithEvents TextBox155 As Windows.Forms.TextBox
    Friend WithEvents TextBox156 As Windows.Forms.TextBox
    Friend WithEvents TextBox157 As Windows.Forms.TextBox
    Friend WithEvents TextBox158 As Windows.Forms.TextBox
    Friend WithEvents TextBox159 As Windows.Forms.TextBox
    Friend WithEvents TextBox160 As Windows.Forms.TextBox
    Friend WithEvents TextBox153 As Windows.Forms.TextBox
    Friend WithEvents TextBox72 As Windows.Forms.TextBox
    Friend WithEvents TextBox73 As Windows.Forms.TextBox
    Friend WithEvents TextBox74 As Windows.Forms.TextBox
    Friend WithEvents TextBox70 As Windows.Forms.TextBox
    Friend WithEvents TabPage3 As Windows.Forms.TabPage
    Friend WithEvents Panel3 As Windows.Forms.Panel
    Friend WithEvents C1PictureBox3 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TextBox42 As Windows.Forms.TextBox
    Friend WithEvents TextBox41 As Windows.Forms.TextBox
    Friend WithEvents TextBox40 As Windows.Forms.TextBox
    Friend WithEvents TextBox39 As Windows.Forms.TextBox
    Friend WithEvents TextBox52 As Windows.Forms.TextBox
    Friend WithEvents TextBox51 As Windows.Forms.TextBox
    Friend WithEvents TextBox50 As Windows.Forms.TextBox
    Friend WithEvents TextBox49 As Windows.Forms.TextBox
    Friend WithEvents TextBox48 As Windows.Forms.TextBox
    Friend WithEvents TextBox47 As Windows.Forms.TextBox
    Friend WithEvents TextBox46 As Windows.Forms.TextBox
    Friend WithEvents TextBox45 As Windows.Forms.TextBox
    Friend WithEvents TextBox44 As Windows.Forms.TextBox
    Friend WithEvents TextBox43 As Windows.Forms.TextBox
    Friend WithEvents CheckBox11 As Windows.Forms.CheckBox
    Friend WithEvents TextBox83 As Windows.Forms.TextBox
    Friend WithEvents TextBox82 As Windows.Forms.TextBox
    Friend WithEvents TextBox81 As Windows.Forms.TextBox
    Friend WithEvents TextBox79 As Windows.Forms.TextBox
    Friend WithEvents TextBox80 As Windows.Forms.TextBox
    Friend WithEvents TextBox78 As Windows.Forms.TextBox
    Friend WithEvents TextBox77 As Windows.Forms.TextBox
    Friend WithEvents TextBox71 As Windows.Forms.TextBox
    Friend WithEvents TextBox27 As Windows.Forms.TextBox
    Friend WithEvents TextBox28 As Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As Windows.Forms.CheckBox
    Friend WithEvents TextBox75 As Windows.Forms.TextBox
    Friend WithEvents TextBox76 As Windows.Forms.TextBox
    Friend WithEvents CheckBox8 As Windows.Forms.CheckBox
    Friend WithEvents TextBox38 As Windows.Forms.TextBox
    Friend WithEvents TextBox37 As Windows.Forms.TextBox
    Friend WithEvents TextBox36 As Windows.Forms.TextBox
    Friend WithEvents TextBox35 As Windows.Forms.TextBox
    Friend WithEvents TextBox34 As Windows.Forms.TextBox
    Friend WithEvents TextBox33 As Windows.Forms.TextBox
    Friend WithEvents TextBox32 As Windows.Forms.TextBox
    Friend WithEvents TextBox31 As Windows.Forms.TextBox
    Friend WithEvents CheckBox7 As Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As Windows.Forms.CheckBox
    Friend WithEvents TextBox89 As Windows.Forms.TextBox
    Friend WithEvents TextBox87 As Windows.Forms.TextBox
    Friend WithEvents TextBox84 As Windows.Forms.TextBox
    Friend WithEvents TextBox95 As Windows.Forms.TextBox
    Friend WithEvents TextBox92 As Windows.Forms.TextBox
    Friend WithEvents TextBox91 As Windows.Forms.TextBox
    Friend WithEvents TextBox99 As Windows.Forms.TextBox
    Friend WithEvents TextBox98 As Windows.Forms.TextBox
    Friend WithEvents TextBox105 As Windows.Forms.TextBox
    Friend WithEvents TextBox104 As Windows.Forms.TextBox
    Friend WithEvents TextBox103 As Windows.Forms.TextBox
    Friend WithEvents TextBox102 As Windows.Forms.TextBox
    Friend WithEvents TextBox101 As Windows.Forms.TextBox

    ''' <summary>
    ''' The D suffix makes each rate a Decimal literal, so products and sums with them use exact
    ''' base-ten arithmetic with no binary rounding. For example, 1000D times 0.124D gives exactly
    ''' 124.000. As field initializers, these values are set before the constructor body runs.
    ''' </summary>
    Private m_dblRate1 As Decimal = 0.124D
    Private m_dblRate2 As Decimal = 0.029D
    Private m_dblRate3 As Decimal = 0.009D
    Private m_dblRate4 As Decimal = 0.062D
    ''' <summary>
    ''' This is the only rate with four decimal places. Decimal keeps the scale of its operands, so
    ''' 1000.00D times 0.0145D gives 14.500000, not a rounded value, and any rounding for display
    ''' must be done explicitly.
    ''' </summary>
    Private m_dblRate5 As Decimal = 0.0145D
    ''' <summary>
    ''' The limit is also a Decimal, so it compares directly with amounts computed from the rates
    ''' above, with no conversion and no floating-point drift at the boundary. For example, 2500.00D
    ''' equals 2500D.
    ''' </summary>
    Private m_dblMaxLine_5 As Decimal = 2500D
    ''' <summary>
    ''' A class-level Dim is Private. Both array references start as Nothing and stay that way until
    ''' code assigns them, so indexing or looping over them before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim myTextBoxArray1 As Windows.Forms.TextBox()
    Dim myTextBoxArray4 As Windows.Forms.TextBox()

    ''' <summary>
    ''' Microsoft.VisualBasic.Collection uses 1-based indexes and optional string keys. Adding a
    ''' duplicate key throws an ArgumentException, and removing an item shifts the indexes of every
    ''' later item down by one. The instance is created with the form.
    ''' </summary>
    Dim Months As New Collection

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field is Nothing until
    ''' it creates and wires the controls. Code that reads the text boxes or check boxes belongs
    ''' after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components can be Nothing when the designer added nothing that needs a container, so the
        ' check avoids a null call. When disposing is False the call comes from finalization, and
        ' managed objects are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's window handle and child controls are
        ' released even when the component container is absent.
        MyBase.Dispose(disposing)
    End Sub
End Class
