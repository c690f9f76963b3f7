' Declares part of a ribbon form class that holds fourteen empty Collection fields, builds its
' controls in the constructor, and frees the designer's component container when the form is
' disposed.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Util
Imports C1.Win.C1Report
Imports C1.Win.C1List
Imports System.Data.SqlServerCe
Imports Microsoft.VisualBasic
Partial Class PR_943_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Each collection is created empty with every form instance, and nothing in this part adds to
    ''' them.
    ''' </summary>
    Dim TotalMounths_1 As New Collection
    Dim TotalMounths_2 As New Collection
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

    ''' <summary>
    ''' The constructor's only step is InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form сбрасывает переопределение dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, not finalization, and only if the
        ' container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in either case.
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

End Class
