' A ribbon form holding fixed decimal rates, a 2500 cap and three month collections as instance
' state; the constructor builds its controls and Dispose frees designer components.
Partial Friend Class PR_941_21_Q2
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim m_dblRate1 As Decimal = 0.124
    Dim m_dblRate2 As Decimal = 0.029
    Dim m_dblRate3 As Decimal = 0.009
    Dim m_dblRate4 As Decimal = 0.062
    Dim m_dblRate5 As Decimal = 0.0145
    Dim m_dblBox_5a As Decimal = 0
    Dim m_dblMaxLine_10 As Decimal = 2500

    ''' <summary>
    ''' Field initializers run before InitializeComponent, so all three collections exist and are
    ''' empty once the constructor finishes.
    ''' </summary>
    Dim Month_1 As New Collection
    Dim Month_2 As New Collection
    Dim Month_3 As New Collection

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
