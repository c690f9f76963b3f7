' Ribbon-styled form whose constructor builds its controls through InitializeComponent and whose
' Dispose frees the component container before the base form's cleanup.
Partial Class PR_940_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private components As System.ComponentModel.IContainer
    Dim myDoubleMonthArray() As Decimal = {0D, 0D, 0D, 0D}

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on explicit disposal, not from a finalizer, and only if
        ' it was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
