' Declares the designer half of a ribbon form: the control fields, the constructor and disposal.
' The form holds a split container, cancel and print buttons, a PDF document component, and a tab
' control whose tab pages each carry a panel, a picture box, text boxes and check boxes. The
' constructor only calls InitializeComponent. Five decimal rates, a 2500 limit, two text-box
' arrays and a Collection of months are kept as form state for the rest of the class to read.
Imports System.Data.SqlClient
Imports C1.C1Pdf

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PR_944_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' InitializeComponent is the constructor's only step. The two text-box arrays are not filled
    ''' here, so they stay Nothing, and Months stays an empty Collection.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only when Dispose is called explicitly. On the finalizer path
        ' it is False, so the components container is left alone. The Nothing check covers a form
        ' whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths and whether or not components exists, so the ribbon
        ' form base always gets to release its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the rest of the class attach to these controls. Friend
    ''' lets other code in the same assembly reach them directly.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActPrint As C1.Win.C1Input.C1Button
    ''' <summary>
    ''' The C1.C1Pdf import lets code in this class name the PDF types of this component without
    ''' qualifying them.
    ''' </summary>
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TextBox72 As TextBox
    Friend WithEvents TextBox73 As TextBox
    Friend WithEvents TextBox74 As TextBox
    Friend WithEvents TextBox70 As TextBox
    Friend WithEvents TextBox56 As TextBox
    Friend WithEvents TextBox55 As TextBox
    Friend WithEvents TextBox54 As TextBox
    Friend WithEvents TextBox53 As TextBox
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents TextBox23 As TextBox
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Panel2 As Panel
    Friend WithEvents TextBox69 As TextBox
    Friend WithEvents TextBox66 As TextBox
    Friend WithEvents TextBox67 As TextBox
    Friend WithEvents TextBox68 As TextBox
    Friend WithEvents TextBox63 As TextBox
    Friend WithEvents TextBox64 As TextBox
    Friend WithEvents TextBox65 As TextBox
    Friend WithEvents TextBox60 As TextBox
    Friend WithEvents TextBox61 As TextBox
    Friend WithEvents TextBox62 As TextBox
    Friend WithEvents TextBox57 As TextBox
    Friend WithEvents TextBox58 As TextBox
    Friend WithEvents TextBox59 As TextBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents TextBox30 As TextBox
    Friend WithEvents TextBox29 As TextBox
    Friend WithEvents C1PictureBox2 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents Panel4 As Panel
    Friend WithEvents TextBox154 As TextBox
    Friend WithEvents TextBox155 As TextBox
    Friend WithEvents TextBox156 As TextBox
    Friend WithEvents TextBox157 As TextBox
    Friend WithEvents TextBox158 As TextBox
    Friend WithEvents TextBox159 As TextBox
    Friend WithEvents TextBox160 As TextBox
    Friend WithEvents TextBox153 As TextBox
    Friend WithEvents C1PictureBox4 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TextBox71 As TextBox
    Friend WithEvents TextBox89 As TextBox
    Friend WithEvents TextBox27 As TextBox
    Friend WithEvents TextBox28 As TextBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox7 As CheckBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents TextBox35 As TextBox
    Friend WithEvents TextBox38 As TextBox
    Friend WithEvents TextBox37 As TextBox
    Friend WithEvents TextBox36 As TextBox
    Friend WithEvents TextBox34 As TextBox
    Friend WithEvents TextBox33 As TextBox
    Friend WithEvents TextBox32 As TextBox
    Friend WithEvents TextBox31 As TextBox
    Friend WithEvents TextBox42 As TextBox
    Friend WithEvents TextBox41 As TextBox
    Friend WithEvents TextBox40 As TextBox
    Friend WithEvents TextBox39 As TextBox
    Friend WithEvents TextBox52 As TextBox
    Friend WithEvents TextBox51 As TextBox
    Friend WithEvents TextBox50 As TextBox
    Friend WithEvents TextBox49 As TextBox
    Friend WithEvents TextBox48 As TextBox
    Friend WithEvents TextBox47 As TextBox
    Friend WithEvents TextBox46 As TextBox
    Friend WithEvents TextBox45 As TextBox
    Friend WithEvents TextBox44 As TextBox
    Friend WithEvents TextBox43 As TextBox
    Friend WithEvents CheckBox11 As CheckBox

    ''' <summary>
    ''' These fields are Decimal despite the dbl prefix, so products with them stay exact. For
    ''' example, 1000 * 0.124D gives exactly 124.000, with no binary rounding.
    ''' </summary>
    Dim m_dblRate1 As Decimal = 0.124D
    Dim m_dblRate2 As Decimal = 0.029D
    Dim m_dblRate3 As Decimal = 0.009D
    Dim m_dblRate4 As Decimal = 0.062D
    Dim m_dblRate5 As Decimal = 0.0145D
    ''' <summary>
    ''' Also Decimal, so comparisons of Decimal amounts against 2500 need no conversion.
    ''' </summary>
    Dim m_dblMaxLine_5 As Decimal = 2500
    ''' <summary>
    ''' Both arrays are declared without a size, so they are Nothing until assigned. Indexing or
    ''' taking Length before assignment throws NullReferenceException.
    ''' </summary>
    Dim myTextBoxArray1() As TextBox
    Dim myTextBoxArray4() As TextBox
    ''' <summary>
    ''' Months is a Visual Basic Collection, created when the form is constructed. Its positional
    ''' indexes start at 1, not 0.
    ''' </summary>
    Dim Months As New Collection
End Class
