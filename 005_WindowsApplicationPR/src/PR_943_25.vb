' Builds its designer controls when constructed, frees them on dispose, and holds fourteen
' Collection fields, each created empty with every new form.
Imports System.Data.SqlServerCe
Imports System.ComponentModel
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Printing
Imports C1.Win.C1Input
Imports System.Data.OleDb

Partial Class PR_943_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Dim TotalMounths_1 As New Collection
    Dim TotalMounths_2 As New Collection

    ''' <summary>
    ''' Month_1 through Month_12 are twelve separate Collection instances.
    ''' </summary>
    Dim Month_1 As New Collection
    Dim Month_2 As New Collection
    Dim Month_3 As New Collection
    Dim Month_4 As New Collection
    Dim Month_5 As New Collection
    Dim Month_6 As New Collection
    Dim Month_7 As New Collection
    Dim Month_8 As New Collection
    Dim Month_9 As New Collection
    Dim Month_10 As New Collection
    Dim Month_11 As New Collection
    Dim Month_12 As New Collection

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are disposed only when disposing is true and the container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal always runs last, after any components are released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
