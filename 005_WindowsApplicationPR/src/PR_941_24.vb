' Partial form holding fractional rates, a 2500 cap, three month collections and a calculation
' flag; construction builds its controls and disposal releases them.
Partial Class PR_941_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each rate is a percentage divided by 100 as a Double, then stored as a Decimal, so 12.4 /
    ''' 100 gives 0.124.
    ''' </summary>
    Private m_dblRate1 As Decimal = 12.4 / 100
    Private m_dblRate2 As Decimal = 2.9 / 100
    Private m_dblRate3 As Decimal = 0.9 / 100
    Private m_dblRate4 As Decimal = 6.2 / 100
    Private m_dblRate5 As Decimal = 1.45 / 100
    Private m_dblMaxLine_10 As Decimal = 2500
    Private Month_1 As New Collection
    Private Month_2 As New Collection
    Private Month_3 As New Collection
    Private blnFlagCalculation As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' Components are released only on explicit disposal, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
