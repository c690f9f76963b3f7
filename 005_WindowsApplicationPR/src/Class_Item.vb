''' <summary>
''' Pairs a string identifier with a display name, both set in the constructor.
''' </summary>
Public Class Class_Item
    Public Property [ID] As String
    Public Property Name As String
    Public Sub New(ByVal id As String, ByVal name As String)
        Me.ID = id
        Me.Name = name
    End Sub
End Class
