' Windows Forms ribbon form that holds fourteen Collection fields, two totals and twelve monthly
' ones, all created empty with the instance, and that releases its designer component container
' when disposed.
Partial Class PR_943_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Field initializers run before the constructor body, so both collections already exist,
    ''' empty, when InitializeComponent runs.
    ''' </summary>
    Dim TotalMounths_1 As Collection = New Collection
    Dim TotalMounths_2 As Collection = New Collection
    ''' <summary>
    ''' Each of the twelve monthly collections is its own separate instance.
    ''' </summary>
    Dim Month_1 As Collection = New Collection
    Dim Month_2 As Collection = New Collection
    Dim Month_3 As Collection = New Collection
    Dim Month_4 As Collection = New Collection
    Dim Month_5 As Collection = New Collection
    Dim Month_6 As Collection = New Collection
    Dim Month_7 As Collection = New Collection
    Dim Month_8 As Collection = New Collection
    Dim Month_9 As Collection = New Collection
    Dim Month_10 As Collection = New Collection
    Dim Month_11 As Collection = New Collection
    Dim Month_12 As Collection = New Collection

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skipped when called from a finalizer (disposing False) or when no designer components
        ' were created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always reached, so the base form releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
