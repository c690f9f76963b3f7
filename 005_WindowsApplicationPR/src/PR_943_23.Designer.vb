Partial Class PR_943_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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


End Class
