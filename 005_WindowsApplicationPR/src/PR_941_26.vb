' Holds part of a ribbon form class: Decimal rate fields, a cap value, three month collections and
' a calculation flag, plus the constructor and the disposal override.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports C1.Win.C1Command
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO.StringWriter
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports WELSANOR
Imports C1.Win.C1FlexGrid.Util
Imports C1.C1Pdf
Imports System.Drawing.Imaging
Imports System.Drawing
Imports C1.Win.C1BarCode
Partial Friend Class PR_941_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm
#Region " Variable "
    ''' <summary>
    ''' Decimal literals with the D suffix keep the rates exact in base 10, so 1000 * 0.124D gives
    ''' exactly 124.000.
    ''' </summary>
    Dim m_dblRate1 As Decimal = 0.124D
    Dim m_dblRate2 As Decimal = 0.029D
    Dim m_dblRate3 As Decimal = 0.009D
    Dim m_dblRate4 As Decimal = 0.062D
    Dim m_dblRate5 As Decimal = 0.0145D
    Dim m_dblMaxLine_10 As Decimal = 2500
    Private Month_1 As New Collection
    Private Month_2 As New Collection
    Private Month_3 As New Collection
    Private blnFlagCalculation As Boolean = True
#End Region

    ''' <summary>
    ''' InitializeComponent builds the designer controls, so no control can be used before it runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing when the designer added no container components, and disposing is
        ' False during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
