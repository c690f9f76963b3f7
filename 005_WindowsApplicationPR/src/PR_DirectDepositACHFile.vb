' Designer half of a ribbon form that builds its controls in the constructor, keeps three
' bank-detail strings and eight flags, and frees its component container on dispose.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class PR_DirectDepositACHFile
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' All eight flags start as False.
    ''' </summary>
    Dim blnField1 As Boolean = False
    Dim blnField2 As Boolean = False
    Dim blnField3 As Boolean = False
    Dim blnField4 As Boolean = False
    Dim blnField5 As Boolean = False
    Dim blnField6 As Boolean = False
    Dim blnField7 As Boolean = False
    Dim blnField8 As Boolean = False

    ''' <summary>
    ''' These start as empty strings rather than Nothing.
    ''' </summary>
    Dim strNameOfBank As String = String.Empty
    Dim strRoutingOrTransitNumber As String = String.Empty
    Dim strAccountNumber As String = String.Empty

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skipped when finalizing or when no container was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
