' Part of a ribbon form: the constructor builds the designer controls, Dispose releases the
' component container, and the fields hold decimal rates, three collections and a flag.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports C1.Win.C1Command
Imports System.Math
Imports C1.Win.C1Ribbon
Imports C1.C1Pdf

Partial Friend Class PR_941_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit dispose frees the components. A finalizer call skips this step, and the
        ' container is Nothing when no components were added.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Rates"
    Dim m_dblRate1 As Decimal = 0.124D
    Dim m_dblRate2 As Decimal = 0.029D
    Dim m_dblRate3 As Decimal = 0.009D
    Dim m_dblRate4 As Decimal = 0.062D
    Dim m_dblRate5 As Decimal = 0.0145D
    Dim m_dblBox_5a As Decimal = 0D
    Dim m_dblMaxLine_10 As Decimal = 2500D
#End Region

    Dim Month_1 As New Collection
    Dim Month_2 As New Collection
    Dim Month_3 As New Collection

    Dim blnFlagCalculation As Boolean = True

End Class
