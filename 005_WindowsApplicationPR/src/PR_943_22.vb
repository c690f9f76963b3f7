' Part of a ribbon-based Windows Forms form that holds fourteen empty Collection fields, runs
' InitializeComponent on construction and releases its component container when disposed.
Imports Microsoft.Win32.Registry
Imports System
Imports C1.Win.C1Report
Imports BasicClasses.Functions.RichFuncs

Partial Class PR_943_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Two total collections and twelve per-month collections, each created empty by its field
    ''' initializer before the constructor body runs.
    ''' </summary>
    Private TotalMounths_1 As New Collection
    Private TotalMounths_2 As New Collection
    Private Month_1 As New Collection
    Private Month_2 As New Collection
    Private Month_3 As New Collection
    Private Month_4 As New Collection
    Private Month_5 As New Collection
    Private Month_6 As New Collection
    Private Month_7 As New Collection
    Private Month_8 As New Collection
    Private Month_9 As New Collection
    Private Month_10 As New Collection
    Private Month_11 As New Collection
    Private Month_12 As New Collection

    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose, and the Nothing check covers a
        ' container that was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base class dispose runs in both cases.
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

End Class
