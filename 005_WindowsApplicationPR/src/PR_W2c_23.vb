' Declares part of a form class built on the C1 ribbon form: its constructor, its disposal and the
' controls it holds as fields. The constructor hands setup to InitializeComponent. Dispose
' releases the components container before passing control to the base form. The controls are
' Friend WithEvents fields, so other code in the assembly can reach them and handlers can attach
' to them through Handles clauses. Two integer fields, x and y, carry per-form state that starts
' at zero.
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Printing
Imports System.Windows.Forms.PrintDialog
Imports System.Drawing.Drawing2D
Imports WELSANOR
Imports System.Collections.Generic
Imports System.Data.Linq
Imports System.ComponentModel


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PR_W2c_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Designer-style constructor: InitializeComponent runs first, and any setup added here belongs
    ''' after that call so the designer's initialization stays the first step.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose, when disposing is True. During
        ' finalization, managed objects are left alone. A Nothing container is skipped by the
        ' check rather than raising an error.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on every path, whether or not a container existed, so the base form always performs
        ' its own cleanup.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is Friend and WithEvents. Code anywhere in the assembly may use it, and
    ''' assigning a new instance moves any Handles-clause handlers over to that instance.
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
    ''' These C1 input boxes come in pairs ending _1 and _2 that share a number, declared from 20
    ''' down to 15.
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
    ''' Instance fields, so each open copy of the form keeps its own x and y, and both start at zero
    ''' when the form is created.
    ''' </summary>
    Dim x As Integer = 0
    Dim y As Integer = 0

End Class
