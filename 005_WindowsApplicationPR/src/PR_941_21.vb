' Ribbon form holding rate fractions, a line limit and four collections as per-instance state; the
' constructor builds its controls and disposal frees the designer container.
Partial Class PR_941_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Rates are stored as fractions of the percentage shown in the UI, for example 0.124 × 100 =
    ''' 12.4.
    ''' </summary>
    Private m_dblRate1 As Decimal = 0.124D                                                                                      'Line 5a(1) UI: 12.4
    Private m_dblRate2 As Decimal = 0.029D                                                                                      'UI: 2.9
    Private m_dblRate3 As Decimal = 0.009D                                                                                      'UI: 0.9
    Private m_dblRate4 As Decimal = 0.062D                                                                                      'Line 5a(2) UI: 6.2
    Private m_dblRate5 As Decimal = 0.0145D                                                                                     'Line 5b & 5c   UI: 1.45
    Private m_dblBox_5a As Decimal = 0                                                                                          'Box 5a
    Private m_dblMaxLine_10 As Decimal = 2500                                                                                   'Line 10

    ''' <summary>
    ''' These are created with the form, so they start empty but are never Nothing.
    ''' </summary>
    Private Month_1 As New Collection
    Private Month_2 As New Collection
    Private Month_3 As New Collection
    Private Worksheet_1 As New Collection

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only on explicit disposal, and only when a container
        ' was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs on both paths, so the form's own handles are always released.
        MyBase.Dispose(disposing)
    End Sub

End Class
