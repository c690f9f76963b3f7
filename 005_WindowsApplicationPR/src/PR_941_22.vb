' Partial ribbon-form class that keeps five fixed rates, a 2500 limit, three month collections and
' a calculation flag (set to True) as shared form state; the constructor builds the designer
' controls, and Dispose releases them.
Partial Class PR_941_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Private m_dblRate1 As Decimal = 0.124
    Private m_dblRate2 As Decimal = 0.029
    Private m_dblRate3 As Decimal = 0.009
    Private m_dblRate4 As Decimal = 0.062
    Private m_dblRate5 As Decimal = 0.0145
    Private m_dblBox_5a As Decimal = 0D 'Taxable social security wages X 12.4% (.124)
    Private m_dblMaxLine_10 As Decimal = 2500
    Private Month_1 As New Collection
    Private Month_2 As New Collection
    Private Month_3 As New Collection
    Private blnFlagCalculation As Boolean = True

    ''' <summary>
    ''' InitializeComponent must run first so the designer's controls exist before any other code
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose, not from finalization; the
        ' base form is disposed in either case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
